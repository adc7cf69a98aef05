Imports DevExpress.Utils
Imports System.Math
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Partial Public Class frmTreatmentPlan
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Designer"
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTreatmentPlan))
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.cboDiscipline = New System.Windows.Forms.ComboBox
        Me.lblDiscipline = New System.Windows.Forms.Label
        Me.dgvData = New System.Windows.Forms.DataGridView
        Me.GoalColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ObjColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ObjectiveTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FrequencyTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DescriptionTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FilterTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.barManagerTxPlan = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barCustomizeMain = New DevExpress.XtraBars.Bar
        Me.barSubItemView = New DevExpress.XtraBars.BarSubItem
        Me.barBtnDisciplineNotes = New DevExpress.XtraBars.BarButtonItem
        Me.barBtnTxPlan = New DevExpress.XtraBars.BarButtonItem
        Me.barSubItemNewTxNote = New DevExpress.XtraBars.BarSubItem
        Me.barBtnNewDiscNote = New DevExpress.XtraBars.BarButtonItem
        Me.barBtnNewGoals = New DevExpress.XtraBars.BarButtonItem
        Me.barSubItemPrint = New DevExpress.XtraBars.BarSubItem
        Me.barBtnAllNotes = New DevExpress.XtraBars.BarButtonItem
        Me.barBtnSigFigGoals = New DevExpress.XtraBars.BarButtonItem
        Me.barSubItemNewDocNote = New DevExpress.XtraBars.BarSubItem
        Me.barBtnDictation = New DevExpress.XtraBars.BarButtonItem
        Me.barBtnTranscription = New DevExpress.XtraBars.BarButtonItem
        Me.barSubItemSummary = New DevExpress.XtraBars.BarSubItem
        Me.barBtnNewDischargeNote = New DevExpress.XtraBars.BarButtonItem
        Me.barBtnCompleteCreate = New DevExpress.XtraBars.BarButtonItem
        Me.barSubItem2 = New DevExpress.XtraBars.BarSubItem
        Me.barBtnNewSupnote = New DevExpress.XtraBars.BarButtonItem
        Me.barBtnEditDocNote = New DevExpress.XtraBars.BarButtonItem
        Me.barLblCurrentUser = New DevExpress.XtraBars.BarStaticItem
        Me.cmbDocNoteFilenames = New DevExpress.XtraBars.BarEditItem
        Me.repositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.barBtnDelete = New DevExpress.XtraBars.BarButtonItem
        Me.barLblPGroup = New DevExpress.XtraBars.BarStaticItem
        Me.barLblInitialType = New DevExpress.XtraBars.BarStaticItem
        Me.barStaticItem3 = New DevExpress.XtraBars.BarStaticItem
        Me.barStatusBar = New DevExpress.XtraBars.Bar
        Me.barDockControl1 = New DevExpress.XtraBars.BarDockControl
        Me.barDockControl2 = New DevExpress.XtraBars.BarDockControl
        Me.barDockControl3 = New DevExpress.XtraBars.BarDockControl
        Me.barDockControl4 = New DevExpress.XtraBars.BarDockControl
        Me.barStaticItem1 = New DevExpress.XtraBars.BarStaticItem
        Me.barSubItem1 = New DevExpress.XtraBars.BarSubItem
        Me.repositoryItemComboBox = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.dtpDate = New DevExpress.XtraEditors.DateEdit
        Me.btnChartNote = New System.Windows.Forms.Button
        Me.cboProvider = New System.Windows.Forms.ComboBox
        Me.cboInitials = New System.Windows.Forms.ComboBox
        Me.cboSLPDiag = New System.Windows.Forms.ComboBox
        Me.cboOT = New System.Windows.Forms.ComboBox
        Me.cboPT = New System.Windows.Forms.ComboBox
        Me.btnDiagnosis = New DevExpress.XtraEditors.SimpleButton
        Me.btnDelete = New DevExpress.XtraEditors.SimpleButton
        Me.btnEndNote = New DevExpress.XtraEditors.SimpleButton
        Me.btnEval = New System.Windows.Forms.Button
        CType(Me.dgvData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.barManagerTxPlan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repositoryItemComboBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cboDiscipline
        '
        Me.cboDiscipline.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDiscipline.FormattingEnabled = True
        Me.cboDiscipline.Location = New System.Drawing.Point(107, 51)
        Me.cboDiscipline.Name = "cboDiscipline"
        Me.cboDiscipline.Size = New System.Drawing.Size(167, 21)
        Me.cboDiscipline.Sorted = True
        Me.cboDiscipline.TabIndex = 5
        '
        'lblDiscipline
        '
        Me.lblDiscipline.AutoSize = True
        Me.lblDiscipline.Location = New System.Drawing.Point(27, 54)
        Me.lblDiscipline.Name = "lblDiscipline"
        Me.lblDiscipline.Size = New System.Drawing.Size(61, 13)
        Me.lblDiscipline.TabIndex = 4
        Me.lblDiscipline.Text = "Discipline: "
        '
        'dgvData
        '
        Me.dgvData.AllowUserToAddRows = False
        Me.dgvData.AllowUserToDeleteRows = False
        Me.dgvData.AllowUserToResizeColumns = False
        Me.dgvData.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgvData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvData.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GoalColumn, Me.ObjColumn, Me.DataGridViewTextBoxColumn1, Me.ObjectiveTextBoxColumn, Me.FrequencyTextBoxColumn1, Me.DescriptionTextBoxColumn1, Me.FilterTextBoxColumn1, Me.DataGridViewTextBoxColumn3})
        Me.dgvData.Enabled = False
        Me.dgvData.Location = New System.Drawing.Point(12, 78)
        Me.dgvData.Name = "dgvData"
        Me.dgvData.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvData.Size = New System.Drawing.Size(975, 499)
        Me.dgvData.TabIndex = 10
        '
        'GoalColumn
        '
        Me.GoalColumn.HeaderText = "Goal"
        Me.GoalColumn.Name = "GoalColumn"
        Me.GoalColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'ObjColumn
        '
        Me.ObjColumn.HeaderText = "Objective"
        Me.ObjColumn.Name = "ObjColumn"
        Me.ObjColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ObjColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ObjColumn.Width = 175
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle6.Format = "M/d/yyyy"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn1.HeaderText = "Initiated"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'ObjectiveTextBoxColumn
        '
        Me.ObjectiveTextBoxColumn.HeaderText = "Measurement"
        Me.ObjectiveTextBoxColumn.Name = "ObjectiveTextBoxColumn"
        Me.ObjectiveTextBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ObjectiveTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'FrequencyTextBoxColumn1
        '
        Me.FrequencyTextBoxColumn1.HeaderText = "Frequency"
        Me.FrequencyTextBoxColumn1.Name = "FrequencyTextBoxColumn1"
        Me.FrequencyTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FrequencyTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FrequencyTextBoxColumn1.Width = 120
        '
        'DescriptionTextBoxColumn1
        '
        Me.DescriptionTextBoxColumn1.HeaderText = "Duration"
        Me.DescriptionTextBoxColumn1.Name = "DescriptionTextBoxColumn1"
        Me.DescriptionTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DescriptionTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DescriptionTextBoxColumn1.Width = 120
        '
        'FilterTextBoxColumn1
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FilterTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle7
        Me.FilterTextBoxColumn1.HeaderText = "Responsibilities"
        Me.FilterTextBoxColumn1.Name = "FilterTextBoxColumn1"
        Me.FilterTextBoxColumn1.Width = 220
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Discontinued"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Visible = False
        '
        'barManagerTxPlan
        '
        Me.barManagerTxPlan.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.barCustomizeMain, Me.barStatusBar})
        Me.barManagerTxPlan.DockControls.Add(Me.barDockControl1)
        Me.barManagerTxPlan.DockControls.Add(Me.barDockControl2)
        Me.barManagerTxPlan.DockControls.Add(Me.barDockControl3)
        Me.barManagerTxPlan.DockControls.Add(Me.barDockControl4)
        Me.barManagerTxPlan.Form = Me
        Me.barManagerTxPlan.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.barStaticItem1, Me.barLblPGroup, Me.barLblInitialType, Me.barStaticItem3, Me.barSubItemView, Me.barBtnDisciplineNotes, Me.barBtnTxPlan, Me.barSubItem1, Me.barSubItemNewTxNote, Me.barBtnNewDiscNote, Me.barBtnNewGoals, Me.barSubItemPrint, Me.barBtnAllNotes, Me.barBtnSigFigGoals, Me.barSubItemNewDocNote, Me.barBtnDictation, Me.barBtnTranscription, Me.barSubItemSummary, Me.barBtnNewDischargeNote, Me.barBtnCompleteCreate, Me.barSubItem2, Me.barBtnNewSupnote, Me.barBtnEditDocNote, Me.cmbDocNoteFilenames, Me.barLblCurrentUser, Me.barBtnDelete})
        Me.barManagerTxPlan.MainMenu = Me.barCustomizeMain
        Me.barManagerTxPlan.MaxItemId = 28
        Me.barManagerTxPlan.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.repositoryItemComboBox, Me.repositoryItemComboBox1})
        Me.barManagerTxPlan.StatusBar = Me.barStatusBar
        '
        'barCustomizeMain
        '
        Me.barCustomizeMain.BarName = "Customize Main Menu"
        Me.barCustomizeMain.DockCol = 0
        Me.barCustomizeMain.DockRow = 0
        Me.barCustomizeMain.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barCustomizeMain.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barSubItemView), New DevExpress.XtraBars.LinkPersistInfo(Me.barSubItemNewTxNote), New DevExpress.XtraBars.LinkPersistInfo(Me.barSubItemPrint), New DevExpress.XtraBars.LinkPersistInfo(Me.barSubItemNewDocNote), New DevExpress.XtraBars.LinkPersistInfo(Me.barSubItemSummary), New DevExpress.XtraBars.LinkPersistInfo(Me.barSubItem2), New DevExpress.XtraBars.LinkPersistInfo(Me.barLblCurrentUser), New DevExpress.XtraBars.LinkPersistInfo(Me.cmbDocNoteFilenames), New DevExpress.XtraBars.LinkPersistInfo(Me.barBtnDelete), New DevExpress.XtraBars.LinkPersistInfo(Me.barLblPGroup), New DevExpress.XtraBars.LinkPersistInfo(Me.barLblInitialType), New DevExpress.XtraBars.LinkPersistInfo(Me.barStaticItem3)})
        Me.barCustomizeMain.OptionsBar.AllowQuickCustomization = False
        Me.barCustomizeMain.OptionsBar.DisableCustomization = True
        Me.barCustomizeMain.OptionsBar.DrawDragBorder = False
        Me.barCustomizeMain.OptionsBar.MultiLine = True
        Me.barCustomizeMain.OptionsBar.UseWholeRow = True
        Me.barCustomizeMain.Text = "Customize Main Menu"
        '
        'barSubItemView
        '
        Me.barSubItemView.Caption = "View Note"
        Me.barSubItemView.Id = 5
        Me.barSubItemView.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barBtnDisciplineNotes), New DevExpress.XtraBars.LinkPersistInfo(Me.barBtnTxPlan)})
        Me.barSubItemView.Name = "barSubItemView"
        '
        'barBtnDisciplineNotes
        '
        Me.barBtnDisciplineNotes.Caption = "Discipline Note"
        Me.barBtnDisciplineNotes.Id = 6
        Me.barBtnDisciplineNotes.Name = "barBtnDisciplineNotes"
        '
        'barBtnTxPlan
        '
        Me.barBtnTxPlan.Caption = "Treatment Plan"
        Me.barBtnTxPlan.Id = 7
        Me.barBtnTxPlan.Name = "barBtnTxPlan"
        '
        'barSubItemNewTxNote
        '
        Me.barSubItemNewTxNote.Caption = "Goal"
        Me.barSubItemNewTxNote.Id = 9
        Me.barSubItemNewTxNote.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barBtnNewDiscNote), New DevExpress.XtraBars.LinkPersistInfo(Me.barBtnNewGoals)})
        Me.barSubItemNewTxNote.Name = "barSubItemNewTxNote"
        '
        'barBtnNewDiscNote
        '
        Me.barBtnNewDiscNote.Caption = "Discipline Note"
        Me.barBtnNewDiscNote.Id = 10
        Me.barBtnNewDiscNote.Name = "barBtnNewDiscNote"
        '
        'barBtnNewGoals
        '
        Me.barBtnNewGoals.Caption = "Treatment Plan"
        Me.barBtnNewGoals.Id = 11
        Me.barBtnNewGoals.Name = "barBtnNewGoals"
        '
        'barSubItemPrint
        '
        Me.barSubItemPrint.Caption = "Objective"
        Me.barSubItemPrint.Id = 12
        Me.barSubItemPrint.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barBtnAllNotes), New DevExpress.XtraBars.LinkPersistInfo(Me.barBtnSigFigGoals)})
        Me.barSubItemPrint.Name = "barSubItemPrint"
        '
        'barBtnAllNotes
        '
        Me.barBtnAllNotes.Caption = "All Notes"
        Me.barBtnAllNotes.Id = 13
        Me.barBtnAllNotes.Name = "barBtnAllNotes"
        '
        'barBtnSigFigGoals
        '
        Me.barBtnSigFigGoals.Caption = "Sign Figure Goals"
        Me.barBtnSigFigGoals.Id = 14
        Me.barBtnSigFigGoals.Name = "barBtnSigFigGoals"
        '
        'barSubItemNewDocNote
        '
        Me.barSubItemNewDocNote.Caption = "Measurement"
        Me.barSubItemNewDocNote.Id = 15
        Me.barSubItemNewDocNote.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barBtnDictation), New DevExpress.XtraBars.LinkPersistInfo(Me.barBtnTranscription)})
        Me.barSubItemNewDocNote.Name = "barSubItemNewDocNote"
        '
        'barBtnDictation
        '
        Me.barBtnDictation.Caption = "Dictation"
        Me.barBtnDictation.Id = 16
        Me.barBtnDictation.Name = "barBtnDictation"
        '
        'barBtnTranscription
        '
        Me.barBtnTranscription.Caption = "Transcription"
        Me.barBtnTranscription.Id = 17
        Me.barBtnTranscription.Name = "barBtnTranscription"
        '
        'barSubItemSummary
        '
        Me.barSubItemSummary.Caption = "Frequency"
        Me.barSubItemSummary.Id = 18
        Me.barSubItemSummary.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barBtnNewDischargeNote), New DevExpress.XtraBars.LinkPersistInfo(Me.barBtnCompleteCreate)})
        Me.barSubItemSummary.Name = "barSubItemSummary"
        '
        'barBtnNewDischargeNote
        '
        Me.barBtnNewDischargeNote.Caption = "Discharge Note"
        Me.barBtnNewDischargeNote.Id = 19
        Me.barBtnNewDischargeNote.Name = "barBtnNewDischargeNote"
        '
        'barBtnCompleteCreate
        '
        Me.barBtnCompleteCreate.Caption = "Complete / Create Doc"
        Me.barBtnCompleteCreate.Id = 20
        Me.barBtnCompleteCreate.Name = "barBtnCompleteCreate"
        '
        'barSubItem2
        '
        Me.barSubItem2.Caption = "Duration"
        Me.barSubItem2.Id = 21
        Me.barSubItem2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barBtnNewSupnote), New DevExpress.XtraBars.LinkPersistInfo(Me.barBtnEditDocNote)})
        Me.barSubItem2.Name = "barSubItem2"
        '
        'barBtnNewSupnote
        '
        Me.barBtnNewSupnote.Caption = "Supervision Note"
        Me.barBtnNewSupnote.Id = 22
        Me.barBtnNewSupnote.Name = "barBtnNewSupnote"
        '
        'barBtnEditDocNote
        '
        Me.barBtnEditDocNote.Caption = "Edit Note"
        Me.barBtnEditDocNote.Id = 23
        Me.barBtnEditDocNote.Name = "barBtnEditDocNote"
        '
        'barLblCurrentUser
        '
        Me.barLblCurrentUser.Caption = "barLblCurrentUser"
        Me.barLblCurrentUser.Id = 26
        Me.barLblCurrentUser.Name = "barLblCurrentUser"
        Me.barLblCurrentUser.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'cmbDocNoteFilenames
        '
        Me.cmbDocNoteFilenames.Caption = "Saved Notes:"
        Me.cmbDocNoteFilenames.Edit = Me.repositoryItemComboBox1
        Me.cmbDocNoteFilenames.EditValue = ""
        Me.cmbDocNoteFilenames.Id = 25
        Me.cmbDocNoteFilenames.Name = "cmbDocNoteFilenames"
        Me.cmbDocNoteFilenames.Width = 225
        '
        'repositoryItemComboBox1
        '
        Me.repositoryItemComboBox1.AutoHeight = False
        Me.repositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repositoryItemComboBox1.Name = "repositoryItemComboBox1"
        Me.repositoryItemComboBox1.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'barBtnDelete
        '
        Me.barBtnDelete.Border = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.barBtnDelete.Caption = "Delete"
        Me.barBtnDelete.Id = 27
        Me.barBtnDelete.Name = "barBtnDelete"
        '
        'barLblPGroup
        '
        Me.barLblPGroup.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.barLblPGroup.Appearance.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold)
        Me.barLblPGroup.Appearance.Options.UseFont = True
        Me.barLblPGroup.Caption = "Copy Left"
        Me.barLblPGroup.Id = 2
        Me.barLblPGroup.LeftIndent = 15
        Me.barLblPGroup.Name = "barLblPGroup"
        Me.barLblPGroup.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'barLblInitialType
        '
        Me.barLblInitialType.Caption = "MH"
        Me.barLblInitialType.Id = 3
        Me.barLblInitialType.Name = "barLblInitialType"
        Me.barLblInitialType.TextAlignment = System.Drawing.StringAlignment.Near
        Me.barLblInitialType.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'barStaticItem3
        '
        Me.barStaticItem3.AutoSize = DevExpress.XtraBars.BarStaticItemSize.None
        Me.barStaticItem3.Id = 4
        Me.barStaticItem3.Name = "barStaticItem3"
        Me.barStaticItem3.TextAlignment = System.Drawing.StringAlignment.Near
        Me.barStaticItem3.Width = 32
        '
        'barStatusBar
        '
        Me.barStatusBar.BarName = "Status bar"
        Me.barStatusBar.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.barStatusBar.DockCol = 0
        Me.barStatusBar.DockRow = 0
        Me.barStatusBar.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.barStatusBar.OptionsBar.AllowQuickCustomization = False
        Me.barStatusBar.OptionsBar.DrawDragBorder = False
        Me.barStatusBar.OptionsBar.UseWholeRow = True
        Me.barStatusBar.Text = "Status bar"
        '
        'barDockControl1
        '
        Me.barDockControl1.CausesValidation = False
        Me.barDockControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControl1.Location = New System.Drawing.Point(0, 0)
        Me.barDockControl1.Size = New System.Drawing.Size(999, 52)
        '
        'barDockControl2
        '
        Me.barDockControl2.CausesValidation = False
        Me.barDockControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControl2.Location = New System.Drawing.Point(0, 649)
        Me.barDockControl2.Size = New System.Drawing.Size(999, 22)
        '
        'barDockControl3
        '
        Me.barDockControl3.CausesValidation = False
        Me.barDockControl3.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControl3.Location = New System.Drawing.Point(0, 52)
        Me.barDockControl3.Size = New System.Drawing.Size(0, 597)
        '
        'barDockControl4
        '
        Me.barDockControl4.CausesValidation = False
        Me.barDockControl4.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControl4.Location = New System.Drawing.Point(999, 52)
        Me.barDockControl4.Size = New System.Drawing.Size(0, 597)
        '
        'barStaticItem1
        '
        Me.barStaticItem1.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.barStaticItem1.Caption = " "
        Me.barStaticItem1.Id = 1
        Me.barStaticItem1.Name = "barStaticItem1"
        Me.barStaticItem1.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'barSubItem1
        '
        Me.barSubItem1.Caption = "Goal"
        Me.barSubItem1.Id = 8
        Me.barSubItem1.Name = "barSubItem1"
        '
        'repositoryItemComboBox
        '
        Me.repositoryItemComboBox.AutoHeight = False
        Me.repositoryItemComboBox.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repositoryItemComboBox.DropDownRows = 20
        Me.repositoryItemComboBox.Name = "repositoryItemComboBox"
        Me.repositoryItemComboBox.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'dtpDate
        '
        Me.dtpDate.EditValue = Nothing
        Me.dtpDate.Location = New System.Drawing.Point(222, 612)
        Me.dtpDate.MenuManager = Me.barManagerTxPlan
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpDate.Size = New System.Drawing.Size(100, 20)
        Me.dtpDate.TabIndex = 15
        Me.dtpDate.Visible = False
        '
        'btnChartNote
        '
        Me.btnChartNote.Location = New System.Drawing.Point(870, 49)
        Me.btnChartNote.Name = "btnChartNote"
        Me.btnChartNote.Size = New System.Drawing.Size(117, 23)
        Me.btnChartNote.TabIndex = 20
        Me.btnChartNote.Text = "Chart Treatment note"
        Me.btnChartNote.UseVisualStyleBackColor = True
        '
        'cboProvider
        '
        Me.cboProvider.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProvider.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboProvider.FormattingEnabled = True
        Me.cboProvider.Location = New System.Drawing.Point(222, 594)
        Me.cboProvider.Name = "cboProvider"
        Me.cboProvider.Size = New System.Drawing.Size(99, 21)
        Me.cboProvider.TabIndex = 25
        Me.cboProvider.Visible = False
        '
        'cboInitials
        '
        Me.cboInitials.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboInitials.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboInitials.FormattingEnabled = True
        Me.cboInitials.Location = New System.Drawing.Point(117, 611)
        Me.cboInitials.Name = "cboInitials"
        Me.cboInitials.Size = New System.Drawing.Size(99, 21)
        Me.cboInitials.TabIndex = 30
        Me.cboInitials.Visible = False
        '
        'cboSLPDiag
        '
        Me.cboSLPDiag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSLPDiag.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboSLPDiag.FormattingEnabled = True
        Me.cboSLPDiag.Location = New System.Drawing.Point(12, 594)
        Me.cboSLPDiag.Name = "cboSLPDiag"
        Me.cboSLPDiag.Size = New System.Drawing.Size(99, 21)
        Me.cboSLPDiag.TabIndex = 35
        Me.cboSLPDiag.Visible = False
        '
        'cboOT
        '
        Me.cboOT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOT.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboOT.FormattingEnabled = True
        Me.cboOT.Location = New System.Drawing.Point(12, 611)
        Me.cboOT.Name = "cboOT"
        Me.cboOT.Size = New System.Drawing.Size(99, 21)
        Me.cboOT.TabIndex = 40
        Me.cboOT.Visible = False
        '
        'cboPT
        '
        Me.cboPT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPT.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cboPT.FormattingEnabled = True
        Me.cboPT.Location = New System.Drawing.Point(117, 594)
        Me.cboPT.Name = "cboPT"
        Me.cboPT.Size = New System.Drawing.Size(99, 21)
        Me.cboPT.TabIndex = 41
        Me.cboPT.Visible = False
        '
        'btnDiagnosis
        '
        Me.btnDiagnosis.Location = New System.Drawing.Point(540, 605)
        Me.btnDiagnosis.Name = "btnDiagnosis"
        Me.btnDiagnosis.Size = New System.Drawing.Size(160, 23)
        Me.btnDiagnosis.TabIndex = 46
        Me.btnDiagnosis.Text = "Diagnosis"
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(328, 605)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(167, 23)
        Me.btnDelete.TabIndex = 51
        Me.btnDelete.Text = "Delete Saved Document(s)"
        Me.btnDelete.Visible = False
        '
        'btnEndNote
        '
        Me.btnEndNote.Location = New System.Drawing.Point(801, 605)
        Me.btnEndNote.Name = "btnEndNote"
        Me.btnEndNote.Size = New System.Drawing.Size(160, 23)
        Me.btnEndNote.TabIndex = 56
        Me.btnEndNote.Text = "Treatment Note Creation"
        '
        'btnEval
        '
        Me.btnEval.Location = New System.Drawing.Point(289, 49)
        Me.btnEval.Name = "btnEval"
        Me.btnEval.Size = New System.Drawing.Size(117, 23)
        Me.btnEval.TabIndex = 61
        Me.btnEval.Text = "Evaluation"
        Me.btnEval.UseVisualStyleBackColor = True
        Me.btnEval.Visible = False
        '
        'frmTreatmentPlan
        '
        'pnlPlans: the plan grids and their editors
        '
        Me.pnlPlans = New System.Windows.Forms.Panel
        Me.pnlPlans.AutoScroll = True
        Me.pnlPlans.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlPlans.Name = "pnlPlans"
        Me.pnlPlans.Size = New System.Drawing.Size(999, 255)
        Me.dgvPlanItems = New System.Windows.Forms.DataGridView
        Me.colItemComment = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colItemCommentBy = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colItemDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colItemGroup = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colItemAssessment = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colItemInterventionPlan = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colItemServiceSource = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.c0e2da7c9e9649594be842b07bc2faca1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgvPlanItems.AllowUserToAddRows = False
        Me.dgvPlanItems.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colItemComment, Me.colItemCommentBy, Me.colItemDate, Me.colItemGroup, Me.colItemAssessment, Me.colItemInterventionPlan, Me.colItemServiceSource, Me.c0e2da7c9e9649594be842b07bc2faca1})
        Me.dgvPlanItems.Location = New System.Drawing.Point(12, 30)
        Me.dgvPlanItems.Name = "dgvPlanItems"
        Me.dgvPlanItems.Size = New System.Drawing.Size(600, 190)
        Me.cboTitle = New System.Windows.Forms.ComboBox
        Me.cboTitle.Location = New System.Drawing.Point(12, 5)
        Me.cboTitle.Name = "cboTitle"
        Me.cboTitle.Size = New System.Drawing.Size(300, 21)
        Me.btnAddItemRow = New DevExpress.XtraEditors.SimpleButton
        Me.btnAddItemRow.Location = New System.Drawing.Point(320, 4)
        Me.btnAddItemRow.Name = "btnAddItemRow"
        Me.btnAddItemRow.Size = New System.Drawing.Size(90, 23)
        Me.btnAddItemRow.Text = "Add Row"
        Me.btnSaveTreatmentPlan = New DevExpress.XtraEditors.SimpleButton
        Me.btnSaveTreatmentPlan.Location = New System.Drawing.Point(416, 4)
        Me.btnSaveTreatmentPlan.Name = "btnSaveTreatmentPlan"
        Me.btnSaveTreatmentPlan.Size = New System.Drawing.Size(90, 23)
        Me.btnSaveTreatmentPlan.Text = "Save"
        Me.cboItemComment = New System.Windows.Forms.ComboBox
        Me.cboItemComment.Name = "cboItemComment"
        Me.cboItemComment.Visible = False
        Me.cboItemCommentBy = New System.Windows.Forms.ComboBox
        Me.cboItemCommentBy.Name = "cboItemCommentBy"
        Me.cboItemCommentBy.Visible = False
        Me.cboItemGroup = New System.Windows.Forms.ComboBox
        Me.cboItemGroup.Name = "cboItemGroup"
        Me.cboItemGroup.Visible = False
        Me.cboItemInterventionPlan = New System.Windows.Forms.ComboBox
        Me.cboItemInterventionPlan.Name = "cboItemInterventionPlan"
        Me.cboItemInterventionPlan.Visible = False
        Me.cboItemAssessment = New System.Windows.Forms.ComboBox
        Me.cboItemAssessment.Name = "cboItemAssessment"
        Me.cboItemAssessment.Visible = False
        Me.deItemDate = New DevExpress.XtraEditors.DateEdit
        Me.deItemDate.Name = "deItemDate"
        Me.deItemDate.Visible = False
        Me.cboPlanNames = New System.Windows.Forms.ComboBox
        Me.cboPlanNames.Location = New System.Drawing.Point(625, 5)
        Me.cboPlanNames.Name = "cboPlanNames"
        Me.cboPlanNames.Size = New System.Drawing.Size(200, 21)
        Me.btnPrintTreatmentPlan = New DevExpress.XtraEditors.SimpleButton
        Me.btnPrintTreatmentPlan.Location = New System.Drawing.Point(835, 4)
        Me.btnPrintTreatmentPlan.Name = "btnPrintTreatmentPlan"
        Me.btnPrintTreatmentPlan.Size = New System.Drawing.Size(150, 23)
        Me.btnPrintTreatmentPlan.Text = "Print Treatment Plan"
        Me.gridNotes = New System.Windows.Forms.DataGridView
        Me.gridNotes.AllowUserToAddRows = False
        Me.gridNotes.ColumnCount = 7
        Me.gridNotes.Location = New System.Drawing.Point(625, 30)
        Me.gridNotes.Name = "gridNotes"
        Me.gridNotes.Size = New System.Drawing.Size(360, 92)
        Me.lblPlanNameLabel = New System.Windows.Forms.Label
        Me.lblPlanNameLabel.Location = New System.Drawing.Point(515, 8)
        Me.lblPlanNameLabel.Name = "lblPlanNameLabel"
        Me.lblPlanNameLabel.Size = New System.Drawing.Size(105, 18)
        Me.lblPlanNameLabel.Text = "Treatment Sheet:"
        Me.cboPlanComboBoxEdit = New System.Windows.Forms.ComboBox
        Me.cboPlanComboBoxEdit.Name = "cboPlanComboBoxEdit"
        Me.cboPlanComboBoxEdit.Visible = False
        Me.btnSavePlan = New DevExpress.XtraEditors.SimpleButton
        Me.btnSavePlan.Location = New System.Drawing.Point(625, 225)
        Me.btnSavePlan.Name = "btnSavePlan"
        Me.btnSavePlan.Size = New System.Drawing.Size(90, 23)
        Me.btnSavePlan.Text = "Save Sheet"
        Me.btnNewPlan = New System.Windows.Forms.Button
        Me.btnNewPlan.Location = New System.Drawing.Point(720, 225)
        Me.btnNewPlan.Name = "btnNewPlan"
        Me.btnNewPlan.Size = New System.Drawing.Size(90, 23)
        Me.btnNewPlan.Text = "New Sheet"
        Me.btnSelectAll = New System.Windows.Forms.Button
        Me.btnSelectAll.Location = New System.Drawing.Point(815, 225)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(90, 23)
        Me.btnSelectAll.Text = "Select All"
        Me.gridTreatment = New System.Windows.Forms.DataGridView
        ' The columns frmPrintForm copies; the new-row line starts a row for the pick lists to fill.
        Me.colGroup = New System.Windows.Forms.DataGridViewTextBoxColumn With {.Name = "colGroup", .HeaderText = "Category"}
        Me.colTreatmentType = New System.Windows.Forms.DataGridViewTextBoxColumn With {.Name = "colTreatmentType", .HeaderText = "Treatment"}
        Me.colStartDate = New System.Windows.Forms.DataGridViewTextBoxColumn With {.Name = "colStartDate", .HeaderText = "Start Date"}
        Me.colDosage = New System.Windows.Forms.DataGridViewTextBoxColumn With {.Name = "colDosage", .HeaderText = "Why Needed"}
        Me.colFrequency = New System.Windows.Forms.DataGridViewTextBoxColumn With {.Name = "colFrequency", .HeaderText = "Frequency"}
        Me.colDuration = New System.Windows.Forms.DataGridViewTextBoxColumn With {.Name = "colDuration", .HeaderText = "Duration"}
        Me.colComments = New System.Windows.Forms.DataGridViewTextBoxColumn With {.Name = "colComments", .HeaderText = "Comments"}
        Me.colTreatmentId = New System.Windows.Forms.DataGridViewTextBoxColumn With {.Name = "colTreatmentId", .HeaderText = "colTreatmentId", .Visible = False}
        Me.gridTreatment.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colGroup, Me.colTreatmentType, Me.colStartDate, Me.colDosage, Me.colFrequency, Me.colDuration, Me.colComments, Me.colTreatmentId})
        Me.gridTreatment.Location = New System.Drawing.Point(625, 128)
        Me.gridTreatment.Name = "gridTreatment"
        Me.gridTreatment.Size = New System.Drawing.Size(360, 92)
        Me.cmbGroup = New System.Windows.Forms.ComboBox
        Me.cmbGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGroup.Location = New System.Drawing.Point(12, 226)
        Me.cmbGroup.Name = "cmbGroup"
        Me.cmbGroup.Size = New System.Drawing.Size(115, 21)
        Me.cmbTreatment = New System.Windows.Forms.ComboBox
        Me.cmbTreatment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTreatment.Location = New System.Drawing.Point(132, 226)
        Me.cmbTreatment.Name = "cmbTreatment"
        Me.cmbTreatment.Size = New System.Drawing.Size(115, 21)
        Me.cmbDosage = New System.Windows.Forms.ComboBox
        Me.cmbDosage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDosage.Location = New System.Drawing.Point(252, 226)
        Me.cmbDosage.Name = "cmbDosage"
        Me.cmbDosage.Size = New System.Drawing.Size(115, 21)
        Me.cmbFrequency = New System.Windows.Forms.ComboBox
        Me.cmbFrequency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFrequency.Location = New System.Drawing.Point(372, 226)
        Me.cmbFrequency.Name = "cmbFrequency"
        Me.cmbFrequency.Size = New System.Drawing.Size(115, 21)
        Me.cmbDuration = New System.Windows.Forms.ComboBox
        Me.cmbDuration.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDuration.Location = New System.Drawing.Point(492, 226)
        Me.cmbDuration.Name = "cmbDuration"
        Me.cmbDuration.Size = New System.Drawing.Size(115, 21)
        Me.RichEditControl1 = New DevExpress.XtraEditors.DateEdit
        Me.RichEditControl1.Name = "RichEditControl1"
        Me.RichEditControl1.Visible = False
        Me.pnlPlans.Controls.Add(Me.cboItemComment)
        Me.pnlPlans.Controls.Add(Me.cboItemCommentBy)
        Me.pnlPlans.Controls.Add(Me.cboItemGroup)
        Me.pnlPlans.Controls.Add(Me.cboItemInterventionPlan)
        Me.pnlPlans.Controls.Add(Me.cboItemAssessment)
        Me.pnlPlans.Controls.Add(Me.deItemDate)
        Me.pnlPlans.Controls.Add(Me.dgvPlanItems)
        Me.pnlPlans.Controls.Add(Me.cboTitle)
        Me.pnlPlans.Controls.Add(Me.btnAddItemRow)
        Me.pnlPlans.Controls.Add(Me.btnSaveTreatmentPlan)
        Me.pnlPlans.Controls.Add(Me.cboPlanNames)
        Me.pnlPlans.Controls.Add(Me.btnPrintTreatmentPlan)
        Me.pnlPlans.Controls.Add(Me.gridNotes)
        Me.pnlPlans.Controls.Add(Me.gridTreatment)
        Me.pnlPlans.Controls.Add(Me.cmbGroup)
        Me.pnlPlans.Controls.Add(Me.cmbTreatment)
        Me.pnlPlans.Controls.Add(Me.cmbDosage)
        Me.pnlPlans.Controls.Add(Me.cmbFrequency)
        Me.pnlPlans.Controls.Add(Me.cmbDuration)
        Me.pnlPlans.Controls.Add(Me.RichEditControl1)
        Me.pnlPlans.Controls.Add(Me.lblPlanNameLabel)
        Me.pnlPlans.Controls.Add(Me.cboPlanComboBoxEdit)
        Me.pnlPlans.Controls.Add(Me.btnSavePlan)
        Me.pnlPlans.Controls.Add(Me.btnNewPlan)
        Me.pnlPlans.Controls.Add(Me.btnSelectAll)
        '
        'plan bar: plan list, patient, and the add / delete items of the plan lists
        '
        Me.barPlans = New DevExpress.XtraBars.Bar
        Me.ricboPatientPlans = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.cboPatientPlans = New DevExpress.XtraBars.BarEditItem
        Me.cboPatientPlans.Caption = "Plans:"
        Me.cboPatientPlans.Edit = Me.ricboPatientPlans
        Me.cboPatientPlans.Id = 28
        Me.cboPatientPlans.Width = 200
        Me.barPlansToolBar = New DevExpress.XtraBars.BarEditItem
        Me.barPlansToolBar.Caption = "Treatment Sheets:"
        Me.barPlansToolBar.Edit = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.barPlansToolBar.Id = 43
        Me.barPlansToolBar.Width = 200
        Me.barLblPatientId = New DevExpress.XtraBars.BarStaticItem
        Me.barLblPatientId.Caption = "0"
        Me.barLblPatientId.Id = 29
        Me.barLblPatientId.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        Me.lblPatient = New DevExpress.XtraBars.BarStaticItem
        Me.lblPatient.Id = 30
        Me.mnuAddPlan = New DevExpress.XtraBars.BarButtonItem
        Me.mnuAddPlan.Caption = "New Plan"
        Me.mnuAddPlan.Id = 31
        Me.btnNewTreatment = New DevExpress.XtraBars.BarButtonItem
        Me.btnNewTreatment.Caption = "New Treatment"
        Me.btnNewTreatment.Id = 32
        Me.btnNewDosage = New DevExpress.XtraBars.BarButtonItem
        Me.btnNewDosage.Caption = "New Dosage"
        Me.btnNewDosage.Id = 33
        Me.btnNewFrequency = New DevExpress.XtraBars.BarButtonItem
        Me.btnNewFrequency.Caption = "New Frequency"
        Me.btnNewFrequency.Id = 34
        Me.btnNewDuration = New DevExpress.XtraBars.BarButtonItem
        Me.btnNewDuration.Caption = "New Duration"
        Me.btnNewDuration.Id = 35
        Me.btnDeleteGroup = New DevExpress.XtraBars.BarButtonItem
        Me.btnDeleteGroup.Caption = "Delete Group"
        Me.btnDeleteGroup.Id = 36
        Me.btnDeleteAssessment = New DevExpress.XtraBars.BarButtonItem
        Me.btnDeleteAssessment.Caption = "Delete Assessment"
        Me.btnDeleteAssessment.Id = 37
        Me.btnDeleteObjective = New DevExpress.XtraBars.BarButtonItem
        Me.btnDeleteObjective.Caption = "Delete Objective"
        Me.btnDeleteObjective.Id = 38
        Me.btnDeleteIntervention = New DevExpress.XtraBars.BarButtonItem
        Me.btnDeleteIntervention.Caption = "Delete Intervention"
        Me.btnDeleteIntervention.Id = 39
        Me.btnDeleteServiceSource = New DevExpress.XtraBars.BarButtonItem
        Me.btnDeleteServiceSource.Caption = "Delete Service Source"
        Me.btnDeleteServiceSource.Id = 40
        Me.btnDeleteTitle = New DevExpress.XtraBars.BarButtonItem
        Me.btnDeleteTitle.Caption = "Delete Title"
        Me.btnDeleteTitle.Id = 41
        Me.btnServiceSen = New DevExpress.XtraBars.BarButtonItem
        Me.btnServiceSen.Caption = "Service Sen"
        Me.btnServiceSen.Id = 42
        Me.barPlans.BarName = "Plans"
        Me.barPlans.DockCol = 0
        Me.barPlans.DockRow = 1
        Me.barPlans.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.barPlans.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.cboPatientPlans), New DevExpress.XtraBars.LinkPersistInfo(Me.lblPatient), New DevExpress.XtraBars.LinkPersistInfo(Me.barPlansToolBar), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuAddPlan, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnNewTreatment), New DevExpress.XtraBars.LinkPersistInfo(Me.btnNewDosage), New DevExpress.XtraBars.LinkPersistInfo(Me.btnNewFrequency), New DevExpress.XtraBars.LinkPersistInfo(Me.btnNewDuration), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDeleteGroup, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDeleteAssessment), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDeleteObjective), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDeleteIntervention), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDeleteServiceSource), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDeleteTitle), New DevExpress.XtraBars.LinkPersistInfo(Me.btnServiceSen)})
        Me.barPlans.Text = "Plans"
        Me.barManagerTxPlan.Bars.Add(Me.barPlans)
        Me.barManagerTxPlan.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.cboPatientPlans, Me.barLblPatientId, Me.lblPatient, Me.barPlansToolBar, Me.mnuAddPlan, Me.btnNewTreatment, Me.btnNewDosage, Me.btnNewFrequency, Me.btnNewDuration, Me.btnDeleteGroup, Me.btnDeleteAssessment, Me.btnDeleteObjective, Me.btnDeleteIntervention, Me.btnDeleteServiceSource, Me.btnDeleteTitle, Me.btnServiceSen})
        Me.barManagerTxPlan.RepositoryItems.Add(Me.ricboPatientPlans)
        Me.barManagerTxPlan.RepositoryItems.Add(Me.barPlansToolBar.Edit)
        Me.barManagerTxPlan.MaxItemId = 44
        Me.Controls.Add(Me.pnlPlans)
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(999, 901)
        Me.Controls.Add(Me.btnEval)
        Me.Controls.Add(Me.btnEndNote)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnDiagnosis)
        Me.Controls.Add(Me.cboPT)
        Me.Controls.Add(Me.cboOT)
        Me.Controls.Add(Me.cboSLPDiag)
        Me.Controls.Add(Me.cboInitials)
        Me.Controls.Add(Me.cboProvider)
        Me.Controls.Add(Me.btnChartNote)
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.dgvData)
        Me.Controls.Add(Me.cboDiscipline)
        Me.Controls.Add(Me.lblDiscipline)
        Me.Controls.Add(Me.barDockControl3)
        Me.Controls.Add(Me.barDockControl4)
        Me.Controls.Add(Me.barDockControl2)
        Me.Controls.Add(Me.barDockControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTreatmentPlan"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Treatment Plan"
        CType(Me.dgvData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.barManagerTxPlan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repositoryItemComboBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
