Partial Class frmViewer
    Inherits DevExpress.XtraEditors.XtraForm


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmViewer))
        Me.AxImageViewer1 = New AxSCRIBBLELib.AxImageViewer
        Me.treeImage = New DevExpress.XtraTreeList.TreeList
        Me.cmsTree = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuDeleteImage = New System.Windows.Forms.ToolStripMenuItem
        Me.cboTechnician2 = New System.Windows.Forms.ComboBox
        Me.barManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.bar2 = New DevExpress.XtraBars.Bar
        Me.lblPatientName = New DevExpress.XtraBars.BarStaticItem
        Me.btnPatientHistory = New DevExpress.XtraBars.BarStaticItem
        Me.btnOpenImage = New DevExpress.XtraBars.BarButtonItem
        Me.btnSaveImage = New DevExpress.XtraBars.BarButtonItem
        Me.btnPrint = New DevExpress.XtraBars.BarButtonItem
        Me.lblTechnician = New DevExpress.XtraBars.BarStaticItem
        Me.btnPrevTest = New DevExpress.XtraBars.BarButtonItem
        Me.btnNextTest = New DevExpress.XtraBars.BarButtonItem
        Me.btnPrevExam = New DevExpress.XtraBars.BarButtonItem
        Me.btnNextExam = New DevExpress.XtraBars.BarButtonItem
        Me.btnPrevImage = New DevExpress.XtraBars.BarButtonItem
        Me.btnNextImage = New DevExpress.XtraBars.BarButtonItem
        Me.btnZoomIn = New DevExpress.XtraBars.BarButtonItem
        Me.btnZoomOut = New DevExpress.XtraBars.BarButtonItem
        Me.btnHome = New DevExpress.XtraBars.BarButtonItem
        Me.btnPrevPage = New DevExpress.XtraBars.BarButtonItem
        Me.btnNextPage = New DevExpress.XtraBars.BarButtonItem
        Me.btnHelp = New DevExpress.XtraBars.BarButtonItem
        Me.btnClose = New DevExpress.XtraBars.BarButtonItem
        Me.bar1 = New DevExpress.XtraBars.Bar
        Me.lblPatientTitle = New DevExpress.XtraBars.BarStaticItem
        Me.btnCustomPrint = New DevExpress.XtraBars.BarButtonItem
        Me.bar3 = New DevExpress.XtraBars.Bar
        Me.lblTimeDate = New DevExpress.XtraBars.BarStaticItem
        Me.btnProperties = New DevExpress.XtraBars.BarButtonItem
        Me.bsAge = New DevExpress.XtraBars.BarButtonItem
        Me.lblAge = New DevExpress.XtraBars.BarButtonItem
        Me.bsSex = New DevExpress.XtraBars.BarButtonItem
        Me.lblSex = New DevExpress.XtraBars.BarStaticItem
        Me.lblPH = New DevExpress.XtraBars.BarStaticItem
        Me.lblHPI = New DevExpress.XtraBars.BarStaticItem
        Me.lblGI = New DevExpress.XtraBars.BarStaticItem
        Me.lblPE = New DevExpress.XtraBars.BarStaticItem
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.repositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.ZoomTrackBarControl1 = New DevExpress.XtraEditors.ZoomTrackBarControl
        Me.cboTechnician1 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.openFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.imageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lbl1 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.cboPhysicians = New DevExpress.XtraEditors.ComboBoxEdit
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton
        Me.lblImages = New System.Windows.Forms.Label
        Me.lblSOAP = New System.Windows.Forms.Label
        Me.lblGeneralExam = New System.Windows.Forms.Label
        Me.lblExamDetail = New System.Windows.Forms.Label
        Me.lblResults = New System.Windows.Forms.Label
        Me.lblTests = New System.Windows.Forms.Label
        Me.cboVersions = New System.Windows.Forms.ComboBox
        CType(Me.AxImageViewer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.treeImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsTree.SuspendLayout()
        CType(Me.barManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ZoomTrackBarControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ZoomTrackBarControl1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTechnician1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPhysicians.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AxImageViewer1
        '
        Me.AxImageViewer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AxImageViewer1.Enabled = True
        Me.AxImageViewer1.Location = New System.Drawing.Point(289, 77)
        Me.AxImageViewer1.Name = "AxImageViewer1"
        Me.AxImageViewer1.OcxState = CType(resources.GetObject("AxImageViewer1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxImageViewer1.Size = New System.Drawing.Size(698, 568)
        Me.AxImageViewer1.TabIndex = 0
        '
        'treeImage
        '
        Me.treeImage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.treeImage.Appearance.Empty.BackColor = System.Drawing.Color.Transparent
        Me.treeImage.Appearance.Empty.Options.UseBackColor = True
        Me.treeImage.Appearance.FocusedCell.BackColor = System.Drawing.SystemColors.HotTrack
        Me.treeImage.Appearance.FocusedCell.ForeColor = System.Drawing.Color.White
        Me.treeImage.Appearance.FocusedCell.Options.UseBackColor = True
        Me.treeImage.Appearance.FocusedCell.Options.UseForeColor = True
        Me.treeImage.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.Transparent
        Me.treeImage.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.treeImage.Appearance.Row.BackColor = System.Drawing.Color.Transparent
        Me.treeImage.Appearance.Row.Options.UseBackColor = True
        Me.treeImage.Appearance.SelectedRow.BackColor = System.Drawing.Color.Transparent
        Me.treeImage.Appearance.SelectedRow.Options.UseBackColor = True
        Me.treeImage.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.treeImage.ContextMenuStrip = Me.cmsTree
        Me.treeImage.Location = New System.Drawing.Point(12, 77)
        Me.treeImage.Name = "treeImage"
        Me.treeImage.OptionsBehavior.AutoChangeParent = False
        Me.treeImage.OptionsBehavior.Editable = False
        Me.treeImage.OptionsLayout.AddNewColumns = False
        Me.treeImage.OptionsMenu.EnableColumnMenu = False
        Me.treeImage.OptionsView.ShowColumns = False
        Me.treeImage.OptionsView.ShowHorzLines = False
        Me.treeImage.OptionsView.ShowIndicator = False
        Me.treeImage.OptionsView.ShowVertLines = False
        Me.treeImage.Size = New System.Drawing.Size(262, 386)
        Me.treeImage.TabIndex = 2
        Me.treeImage.TabStop = False
        '
        'cmsTree
        '
        Me.cmsTree.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDeleteImage})
        Me.cmsTree.Name = "cmsTree"
        Me.cmsTree.Size = New System.Drawing.Size(197, 26)
        '
        'mnuDeleteImage
        '
        Me.mnuDeleteImage.Name = "mnuDeleteImage"
        Me.mnuDeleteImage.Size = New System.Drawing.Size(196, 22)
        Me.mnuDeleteImage.Text = "Delete image from record"
        '
        'cboTechnician2
        '
        Me.cboTechnician2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboTechnician2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboTechnician2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTechnician2.DropDownWidth = 290
        Me.cboTechnician2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTechnician2.FormattingEnabled = True
        Me.cboTechnician2.Location = New System.Drawing.Point(12, 651)
        Me.cboTechnician2.MaxDropDownItems = 10
        Me.cboTechnician2.Name = "cboTechnician2"
        Me.cboTechnician2.Size = New System.Drawing.Size(64, 23)
        Me.cboTechnician2.TabIndex = 3
        Me.cboTechnician2.Tag = "skipMe"
        Me.cboTechnician2.Visible = False
        '
        'barManager1
        '
        Me.barManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.bar2, Me.bar1, Me.bar3})
        Me.barManager1.DockControls.Add(Me.barDockControlTop)
        Me.barManager1.DockControls.Add(Me.barDockControlBottom)
        Me.barManager1.DockControls.Add(Me.barDockControlLeft)
        Me.barManager1.DockControls.Add(Me.barDockControlRight)
        Me.barManager1.Form = Me
        Me.barManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.lblPatientName, Me.btnPatientHistory, Me.btnOpenImage, Me.btnSaveImage, Me.btnPrint, Me.lblTechnician, Me.btnPrevTest, Me.btnNextTest, Me.btnPrevExam, Me.btnNextExam, Me.btnPrevImage, Me.btnNextImage, Me.btnZoomIn, Me.btnZoomOut, Me.btnHome, Me.lblPatientTitle, Me.lblAge, Me.lblSex, Me.lblPH, Me.lblHPI, Me.lblGI, Me.lblPE, Me.bsAge, Me.bsSex, Me.btnProperties, Me.btnPrevPage, Me.btnNextPage, Me.btnHelp, Me.btnClose, Me.btnCustomPrint, Me.lblTimeDate})
        Me.barManager1.MainMenu = Me.bar1
        Me.barManager1.MaxItemId = 34
        Me.barManager1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.repositoryItemComboBox1})
        Me.barManager1.StatusBar = Me.bar3
        '
        'bar2
        '
        Me.bar2.BarName = "aa"
        Me.bar2.DockCol = 0
        Me.bar2.DockRow = 1
        Me.bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.lblPatientName), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPatientHistory, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnOpenImage), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSaveImage), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPrint), New DevExpress.XtraBars.LinkPersistInfo(Me.lblTechnician, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPrevTest), New DevExpress.XtraBars.LinkPersistInfo(Me.btnNextTest), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPrevExam), New DevExpress.XtraBars.LinkPersistInfo(Me.btnNextExam), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPrevImage), New DevExpress.XtraBars.LinkPersistInfo(Me.btnNextImage), New DevExpress.XtraBars.LinkPersistInfo(Me.btnZoomIn), New DevExpress.XtraBars.LinkPersistInfo(Me.btnZoomOut), New DevExpress.XtraBars.LinkPersistInfo(Me.btnHome), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPrevPage, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnNextPage), New DevExpress.XtraBars.LinkPersistInfo(Me.btnHelp), New DevExpress.XtraBars.LinkPersistInfo(Me.btnClose)})
        Me.bar2.OptionsBar.AllowQuickCustomization = False
        Me.bar2.OptionsBar.DisableClose = True
        Me.bar2.OptionsBar.DisableCustomization = True
        Me.bar2.OptionsBar.DrawDragBorder = False
        Me.bar2.OptionsBar.UseWholeRow = True
        Me.bar2.Text = "aa"
        '
        'lblPatientName
        '
        Me.lblPatientName.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblPatientName.Caption = "Patient:"
        Me.lblPatientName.Id = 0
        Me.lblPatientName.LeftIndent = 10
        Me.lblPatientName.Name = "lblPatientName"
        Me.lblPatientName.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'btnPatientHistory
        '
        Me.btnPatientHistory.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnPatientHistory.Caption = "Patient History"
        Me.btnPatientHistory.Id = 1
        Me.btnPatientHistory.LeftIndent = 10
        Me.btnPatientHistory.Name = "btnPatientHistory"
        Me.btnPatientHistory.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'btnOpenImage
        '
        Me.btnOpenImage.Caption = "b"
        Me.btnOpenImage.Id = 2
        Me.btnOpenImage.Name = "btnOpenImage"
        '
        'btnSaveImage
        '
        Me.btnSaveImage.Caption = "m"
        Me.btnSaveImage.Id = 3
        Me.btnSaveImage.Name = "btnSaveImage"
        '
        'btnPrint
        '
        Me.btnPrint.Caption = "n"
        Me.btnPrint.Id = 4
        Me.btnPrint.Name = "btnPrint"
        '
        'lblTechnician
        '
        Me.lblTechnician.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblTechnician.Caption = "Technician:"
        Me.lblTechnician.Id = 5
        Me.lblTechnician.LeftIndent = 10
        Me.lblTechnician.Name = "lblTechnician"
        Me.lblTechnician.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'btnPrevTest
        '
        Me.btnPrevTest.Caption = "r"
        Me.btnPrevTest.Id = 6
        Me.btnPrevTest.Name = "btnPrevTest"
        '
        'btnNextTest
        '
        Me.btnNextTest.Caption = "s"
        Me.btnNextTest.Id = 7
        Me.btnNextTest.Name = "btnNextTest"
        '
        'btnPrevExam
        '
        Me.btnPrevExam.Caption = "p"
        Me.btnPrevExam.Id = 8
        Me.btnPrevExam.Name = "btnPrevExam"
        '
        'btnNextExam
        '
        Me.btnNextExam.Caption = "q"
        Me.btnNextExam.Id = 9
        Me.btnNextExam.Name = "btnNextExam"
        '
        'btnPrevImage
        '
        Me.btnPrevImage.Caption = "Previous image"
        Me.btnPrevImage.Id = 10
        Me.btnPrevImage.Name = "btnPrevImage"
        '
        'btnNextImage
        '
        Me.btnNextImage.Caption = "Next image"
        Me.btnNextImage.Id = 11
        Me.btnNextImage.Name = "btnNextImage"
        '
        'btnZoomIn
        '
        Me.btnZoomIn.Caption = "+"
        Me.btnZoomIn.Id = 14
        Me.btnZoomIn.Name = "btnZoomIn"
        '
        'btnZoomOut
        '
        Me.btnZoomOut.Caption = "-"
        Me.btnZoomOut.Id = 15
        Me.btnZoomOut.Name = "btnZoomOut"
        '
        'btnHome
        '
        Me.btnHome.Caption = "h"
        Me.btnHome.Id = 16
        Me.btnHome.Name = "btnHome"
        '
        'btnPrevPage
        '
        Me.btnPrevPage.Caption = "Previous page"
        Me.btnPrevPage.Id = 28
        Me.btnPrevPage.Name = "btnPrevPage"
        '
        'btnNextPage
        '
        Me.btnNextPage.Caption = "Next page"
        Me.btnNextPage.Id = 29
        Me.btnNextPage.Name = "btnNextPage"
        '
        'btnHelp
        '
        Me.btnHelp.Caption = "Help"
        Me.btnHelp.Id = 30
        Me.btnHelp.Name = "btnHelp"
        '
        'btnClose
        '
        Me.btnClose.Caption = "Close"
        Me.btnClose.Id = 31
        Me.btnClose.Name = "btnClose"
        '
        'bar1
        '
        Me.bar1.Appearance.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.bar1.Appearance.Options.UseFont = True
        Me.bar1.BarName = "bb"
        Me.bar1.DockCol = 0
        Me.bar1.DockRow = 0
        Me.bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.lblPatientTitle), New DevExpress.XtraBars.LinkPersistInfo(Me.btnCustomPrint)})
        Me.bar1.OptionsBar.AllowQuickCustomization = False
        Me.bar1.OptionsBar.DisableClose = True
        Me.bar1.OptionsBar.DisableCustomization = True
        Me.bar1.OptionsBar.DrawDragBorder = False
        Me.bar1.OptionsBar.UseWholeRow = True
        Me.bar1.Text = "bb"
        '
        'lblPatientTitle
        '
        Me.lblPatientTitle.Appearance.Font = New System.Drawing.Font("Arial", 16.0!)
        Me.lblPatientTitle.Appearance.Options.UseFont = True
        Me.lblPatientTitle.AutoSize = DevExpress.XtraBars.BarStaticItemSize.None
        Me.lblPatientTitle.Id = 17
        Me.lblPatientTitle.Name = "lblPatientTitle"
        Me.lblPatientTitle.TextAlignment = System.Drawing.StringAlignment.Near
        Me.lblPatientTitle.Width = 50
        '
        'btnCustomPrint
        '
        Me.btnCustomPrint.Appearance.Options.UseTextOptions = True
        Me.btnCustomPrint.Caption = "Custom Print"
        Me.btnCustomPrint.Glyph = My.Resources.Printer24
        Me.btnCustomPrint.Id = 32
        Me.btnCustomPrint.Name = "btnCustomPrint"
        '
        'bar3
        '
        Me.bar3.BarName = "Custom 3"
        Me.bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.bar3.DockCol = 0
        Me.bar3.DockRow = 0
        Me.bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.bar3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.lblTimeDate), New DevExpress.XtraBars.LinkPersistInfo(Me.btnProperties), New DevExpress.XtraBars.LinkPersistInfo(Me.bsAge), New DevExpress.XtraBars.LinkPersistInfo(Me.lblAge), New DevExpress.XtraBars.LinkPersistInfo(Me.bsSex), New DevExpress.XtraBars.LinkPersistInfo(Me.lblSex), New DevExpress.XtraBars.LinkPersistInfo(Me.lblPH), New DevExpress.XtraBars.LinkPersistInfo(Me.lblHPI), New DevExpress.XtraBars.LinkPersistInfo(Me.lblGI), New DevExpress.XtraBars.LinkPersistInfo(Me.lblPE)})
        Me.bar3.OptionsBar.AllowQuickCustomization = False
        Me.bar3.OptionsBar.DrawDragBorder = False
        Me.bar3.OptionsBar.UseWholeRow = True
        Me.bar3.Text = "Custom 3"
        '
        'lblTimeDate
        '
        Me.lblTimeDate.AutoSize = DevExpress.XtraBars.BarStaticItemSize.None
        Me.lblTimeDate.Id = 33
        Me.lblTimeDate.Name = "lblTimeDate"
        Me.lblTimeDate.TextAlignment = System.Drawing.StringAlignment.Near
        Me.lblTimeDate.Width = 540
        '
        'btnProperties
        '
        Me.btnProperties.Appearance.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.btnProperties.Appearance.Options.UseFont = True
        Me.btnProperties.Caption = "Patient information"
        Me.btnProperties.Id = 27
        Me.btnProperties.Name = "btnProperties"
        '
        'bsAge
        '
        Me.bsAge.Appearance.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.bsAge.Appearance.Options.UseFont = True
        Me.bsAge.Caption = "Age:"
        Me.bsAge.Id = 25
        Me.bsAge.Name = "bsAge"
        '
        'lblAge
        '
        Me.lblAge.Appearance.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.lblAge.Appearance.Options.UseFont = True
        Me.lblAge.Caption = "lblCenter"
        Me.lblAge.Id = 18
        Me.lblAge.Name = "lblAge"
        '
        'bsSex
        '
        Me.bsSex.Appearance.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.bsSex.Appearance.Options.UseFont = True
        Me.bsSex.Caption = "Sex:"
        Me.bsSex.Id = 26
        Me.bsSex.Name = "bsSex"
        '
        'lblSex
        '
        Me.lblSex.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblSex.Caption = "lblCenter"
        Me.lblSex.Id = 19
        Me.lblSex.Name = "lblSex"
        Me.lblSex.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'lblPH
        '
        Me.lblPH.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblPH.Caption = "lblPH"
        Me.lblPH.Id = 20
        Me.lblPH.LeftIndent = 5
        Me.lblPH.Name = "lblPH"
        Me.lblPH.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'lblHPI
        '
        Me.lblHPI.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblHPI.Caption = "lblHPI"
        Me.lblHPI.Id = 21
        Me.lblHPI.Name = "lblHPI"
        Me.lblHPI.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'lblGI
        '
        Me.lblGI.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblGI.Caption = "lblPH"
        Me.lblGI.Id = 22
        Me.lblGI.LeftIndent = 2
        Me.lblGI.Name = "lblGI"
        Me.lblGI.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'lblPE
        '
        Me.lblPE.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblPE.Caption = "lblPE"
        Me.lblPE.Id = 23
        Me.lblPE.Name = "lblPE"
        Me.lblPE.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(999, 59)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 684)
        Me.barDockControlBottom.Size = New System.Drawing.Size(999, 28)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 59)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 625)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(999, 59)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 625)
        '
        'repositoryItemComboBox1
        '
        Me.repositoryItemComboBox1.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.repositoryItemComboBox1.Appearance.Options.UseFont = True
        Me.repositoryItemComboBox1.AppearanceDropDown.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.repositoryItemComboBox1.AppearanceDropDown.Options.UseFont = True
        Me.repositoryItemComboBox1.AppearanceFocused.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.repositoryItemComboBox1.AppearanceFocused.Options.UseFont = True
        Me.repositoryItemComboBox1.AppearanceReadOnly.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.repositoryItemComboBox1.AppearanceReadOnly.Options.UseFont = True
        Me.repositoryItemComboBox1.AutoHeight = False
        Me.repositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repositoryItemComboBox1.DropDownRows = 10
        Me.repositoryItemComboBox1.Name = "repositoryItemComboBox1"
        Me.repositoryItemComboBox1.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'ZoomTrackBarControl1
        '
        Me.ZoomTrackBarControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ZoomTrackBarControl1.EditValue = 1
        Me.ZoomTrackBarControl1.Location = New System.Drawing.Point(289, 651)
        Me.ZoomTrackBarControl1.MenuManager = Me.barManager1
        Me.ZoomTrackBarControl1.Name = "ZoomTrackBarControl1"
        CType(Me.ZoomTrackBarControl1.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTrackBar).Maximum = 7
        CType(Me.ZoomTrackBarControl1.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTrackBar).Minimum = 1
        Me.ZoomTrackBarControl1.Properties.ScrollThumbStyle = DevExpress.XtraEditors.Repository.ScrollThumbStyle.ArrowDownRight
        Me.ZoomTrackBarControl1.Size = New System.Drawing.Size(698, 18)
        Me.ZoomTrackBarControl1.TabIndex = 15
        Me.ZoomTrackBarControl1.Value = 1
        '
        'cboTechnician1
        '
        Me.cboTechnician1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboTechnician1.Location = New System.Drawing.Point(740, 5)
        Me.cboTechnician1.MenuManager = Me.barManager1
        Me.cboTechnician1.Name = "cboTechnician1"
        Me.cboTechnician1.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.cboTechnician1.Properties.Appearance.Options.UseFont = True
        Me.cboTechnician1.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTechnician1.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cboTechnician1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboTechnician1.Properties.DropDownRows = 15
        Me.cboTechnician1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboTechnician1.Size = New System.Drawing.Size(220, 21)
        Me.cboTechnician1.TabIndex = 20
        '
        'openFileDialog1
        '
        Me.openFileDialog1.FileName = "openFileDialog1"
        '
        'imageList1
        '
        Me.imageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.imageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.imageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'lbl1
        '
        Me.lbl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl1.AutoSize = True
        Me.lbl1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1.Location = New System.Drawing.Point(12, 572)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(136, 14)
        Me.lbl1.TabIndex = 25
        Me.lbl1.Text = "Physician:"
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.BackColor = System.Drawing.Color.Black
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Font = New System.Drawing.Font("Arial", 3.0!)
        Me.TextBox1.Location = New System.Drawing.Point(10, 555)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(266, 5)
        Me.TextBox1.TabIndex = 26
        '
        'cboPhysicians
        '
        Me.cboPhysicians.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cboPhysicians.Location = New System.Drawing.Point(154, 569)
        Me.cboPhysicians.MenuManager = Me.barManager1
        Me.cboPhysicians.Name = "cboPhysicians"
        Me.cboPhysicians.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboPhysicians.Properties.Sorted = True
        Me.cboPhysicians.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboPhysicians.Size = New System.Drawing.Size(120, 20)
        Me.cboPhysicians.TabIndex = 31
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(154, 595)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(120, 22)
        Me.Button1.TabIndex = 36
        Me.Button1.Text = "Email"
        Me.Button1.ToolTip = "Email the patient results (placeholder)"
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button2.Location = New System.Drawing.Point(154, 623)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(120, 22)
        Me.Button2.TabIndex = 41
        Me.Button2.Text = "Fax"
        Me.Button2.ToolTip = "Fax and email the results (placeholder)"
        '
        'lblImages
        '
        Me.lblImages.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblImages.AutoSize = True
        Me.lblImages.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblImages.Location = New System.Drawing.Point(9, 472)
        Me.lblImages.Name = "lblImages"
        Me.lblImages.Size = New System.Drawing.Size(60, 14)
        Me.lblImages.TabIndex = 53
        Me.lblImages.Text = "Images:"
        '
        'lblSOAP
        '
        Me.lblSOAP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblSOAP.AutoSize = True
        Me.lblSOAP.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSOAP.Location = New System.Drawing.Point(88, 472)
        Me.lblSOAP.Name = "lblSOAP"
        Me.lblSOAP.Size = New System.Drawing.Size(0, 14)
        Me.lblSOAP.TabIndex = 54
        '
        'lblGeneralExam
        '
        Me.lblGeneralExam.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblGeneralExam.AutoSize = True
        Me.lblGeneralExam.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGeneralExam.Location = New System.Drawing.Point(9, 486)
        Me.lblGeneralExam.Name = "lblGeneralExam"
        Me.lblGeneralExam.Size = New System.Drawing.Size(69, 14)
        Me.lblGeneralExam.TabIndex = 55
        Me.lblGeneralExam.Text = "General Exam:"
        '
        'lblExamDetail
        '
        Me.lblExamDetail.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblExamDetail.AutoSize = True
        Me.lblExamDetail.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExamDetail.Location = New System.Drawing.Point(88, 486)
        Me.lblExamDetail.Name = "lblExamDetail"
        Me.lblExamDetail.Size = New System.Drawing.Size(0, 14)
        Me.lblExamDetail.TabIndex = 56
        '
        'lblResults
        '
        Me.lblResults.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblResults.AutoSize = True
        Me.lblResults.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResults.Location = New System.Drawing.Point(9, 500)
        Me.lblResults.Name = "lblResults"
        Me.lblResults.Size = New System.Drawing.Size(52, 14)
        Me.lblResults.TabIndex = 57
        Me.lblResults.Text = "Results:"
        '
        'lblTests
        '
        Me.lblTests.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTests.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTests.Location = New System.Drawing.Point(88, 500)
        Me.lblTests.Name = "lblTests"
        Me.lblTests.Size = New System.Drawing.Size(195, 52)
        Me.lblTests.TabIndex = 58
        '
        'cboVersions
        '
        Me.cboVersions.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboVersions.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboVersions.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboVersions.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVersions.DropDownWidth = 290
        Me.cboVersions.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboVersions.FormattingEnabled = True
        Me.cboVersions.Location = New System.Drawing.Point(10, 622)
        Me.cboVersions.MaxDropDownItems = 10
        Me.cboVersions.Name = "cboVersions"
        Me.cboVersions.Size = New System.Drawing.Size(73, 23)
        Me.cboVersions.TabIndex = 189
        Me.cboVersions.Tag = "skipMe"
        Me.cboVersions.Visible = False
        '
        'cboPatient
        '
        Me.cboPatient = New System.Windows.Forms.ComboBox
        Me.cboPatient.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPatient.Location = New System.Drawing.Point(12, 50)
        Me.cboPatient.Name = "cboPatient"
        Me.cboPatient.Size = New System.Drawing.Size(262, 21)
        '
        'DescSearchCombo
        '
        Me.DescSearchCombo = New DevExpress.XtraEditors.ComboBoxEdit
        Me.RepositoryItemComboBox6 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.DescSearchCombo.Location = New System.Drawing.Point(289, 50)
        Me.DescSearchCombo.Name = "DescSearchCombo"
        Me.DescSearchCombo.Size = New System.Drawing.Size(262, 21)
        '
        'ImagePatientLabel
        '
        Me.ImagePatientLabel = New System.Windows.Forms.ComboBox
        Me.ImagePatientLabel.Name = "ImagePatientLabel"
        Me.ImagePatientLabel.Visible = False
        '
        'cboOutputType
        '
        Me.cboOutputType = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cboOutputType.Location = New System.Drawing.Point(565, 50)
        Me.cboOutputType.Name = "cboOutputType"
        Me.cboOutputType.Size = New System.Drawing.Size(120, 21)
        '
        'btnCopyToClipboard
        '
        Me.btnCopyToClipboard = New DevExpress.XtraEditors.SimpleButton
        Me.btnCopyToClipboard.Location = New System.Drawing.Point(700, 49)
        Me.btnCopyToClipboard.Name = "btnCopyToClipboard"
        Me.btnCopyToClipboard.Size = New System.Drawing.Size(120, 23)
        Me.btnCopyToClipboard.Text = "Copy to Clipboard"
        '
        'lblTitle, ImageCategoryLabel, ImageDescLabel
        '
        Me.lblTitle = New System.Windows.Forms.Label
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Location = New System.Drawing.Point(12, 495)
        Me.lblTitle.Name = "lblTitle"
        Me.ImageCategoryLabel = New System.Windows.Forms.Label
        Me.ImageCategoryLabel.AutoSize = True
        Me.ImageCategoryLabel.Location = New System.Drawing.Point(12, 515)
        Me.ImageCategoryLabel.Name = "ImageCategoryLabel"
        Me.ImageDescLabel = New System.Windows.Forms.Label
        Me.ImageDescLabel.AutoSize = True
        Me.ImageDescLabel.Location = New System.Drawing.Point(12, 535)
        Me.ImageDescLabel.Name = "ImageDescLabel"
        '
        'EditImageNameDescriptionToolStripMenuItem
        '
        Me.EditImageNameDescriptionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditImageNameDescriptionToolStripMenuItem.Name = "EditImageNameDescriptionToolStripMenuItem"
        Me.EditImageNameDescriptionToolStripMenuItem.Text = "Edit image name / description"
        Me.cmsTree.Items.Add(Me.EditImageNameDescriptionToolStripMenuItem)
        '
        'page counter and page / view buttons
        '
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem
        Me.BarStaticItem1.Caption = "0"
        Me.BarStaticItem1.Id = 34
        Me.BarStaticItem2 = New DevExpress.XtraBars.BarStaticItem
        Me.BarStaticItem2.Caption = "0"
        Me.BarStaticItem2.Id = 35
        Me.btnFirst = New DevExpress.XtraBars.BarButtonItem
        Me.btnFirst.Caption = "First page"
        Me.btnFirst.Id = 36
        Me.btnLast = New DevExpress.XtraBars.BarButtonItem
        Me.btnLast.Caption = "Last page"
        Me.btnLast.Id = 37
        Me.btnRotate = New DevExpress.XtraBars.BarButtonItem
        Me.btnRotate.Caption = "Rotate"
        Me.btnRotate.Id = 38
        Me.btnFitToPage = New DevExpress.XtraBars.BarButtonItem
        Me.btnFitToPage.Caption = "Fit to page"
        Me.btnFitToPage.Id = 39
        Me.btnFitToWindow = New DevExpress.XtraBars.BarButtonItem
        Me.btnFitToWindow.Caption = "Fit to window"
        Me.btnFitToWindow.Id = 40
        Me.barManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarStaticItem1, Me.BarStaticItem2, Me.btnFirst, Me.btnLast, Me.btnRotate, Me.btnFitToPage, Me.btnFitToWindow})
        Me.barManager1.MaxItemId = 41
        Me.bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnFirst), New DevExpress.XtraBars.LinkPersistInfo(Me.btnLast), New DevExpress.XtraBars.LinkPersistInfo(Me.btnRotate), New DevExpress.XtraBars.LinkPersistInfo(Me.btnFitToPage), New DevExpress.XtraBars.LinkPersistInfo(Me.btnFitToWindow)})
        Me.bar3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarStaticItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.BarStaticItem2)})
        Me.Controls.Add(Me.cboPatient)
        Me.Controls.Add(Me.DescSearchCombo)
        Me.Controls.Add(Me.ImagePatientLabel)
        Me.Controls.Add(Me.cboOutputType)
        Me.Controls.Add(Me.btnCopyToClipboard)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.ImageCategoryLabel)
        Me.Controls.Add(Me.ImageDescLabel)
        '
        'frmViewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(999, 712)
        Me.Controls.Add(Me.cboVersions)
        Me.Controls.Add(Me.lblTests)
        Me.Controls.Add(Me.lblResults)
        Me.Controls.Add(Me.lblExamDetail)
        Me.Controls.Add(Me.lblGeneralExam)
        Me.Controls.Add(Me.lblSOAP)
        Me.Controls.Add(Me.lblImages)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.cboPhysicians)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.lbl1)
        Me.Controls.Add(Me.cboTechnician1)
        Me.Controls.Add(Me.ZoomTrackBarControl1)
        Me.Controls.Add(Me.cboTechnician2)
        Me.Controls.Add(Me.treeImage)
        Me.Controls.Add(Me.AxImageViewer1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(1015, 750)
        Me.Name = "frmViewer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Treatment Report Images"
        CType(Me.AxImageViewer1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.treeImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsTree.ResumeLayout(False)
        CType(Me.barManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ZoomTrackBarControl1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ZoomTrackBarControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTechnician1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPhysicians.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents AxImageViewer1 As AxSCRIBBLELib.AxImageViewer
    Friend WithEvents treeImage As DevExpress.XtraTreeList.TreeList
    Friend WithEvents cmsTree As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuDeleteImage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cboTechnician2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblPatientName As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents btnPatientHistory As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents btnOpenImage As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSaveImage As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents lblTechnician As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents btnPrevTest As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnNextTest As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPrevExam As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnNextExam As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPrevImage As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnNextImage As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnZoomIn As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnZoomOut As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHome As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPrevPage As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnNextPage As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnClose As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents lblPatientTitle As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents btnCustomPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents lblTimeDate As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents btnProperties As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bsAge As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents lblAge As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bsSex As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents lblSex As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents lblPH As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents lblHPI As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents lblGI As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents lblPE As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents cboTechnician1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents cboPhysicians As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblImages As System.Windows.Forms.Label
    Friend WithEvents lblSOAP As System.Windows.Forms.Label
    Friend WithEvents lblGeneralExam As System.Windows.Forms.Label
    Friend WithEvents lblExamDetail As System.Windows.Forms.Label
    Friend WithEvents lblResults As System.Windows.Forms.Label
    Friend WithEvents lblTests As System.Windows.Forms.Label
    Friend WithEvents cboVersions As System.Windows.Forms.ComboBox
    Friend WithEvents btnFirst As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnLast As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnRotate As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnFitToPage As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnFitToWindow As DevExpress.XtraBars.BarButtonItem
End Class
