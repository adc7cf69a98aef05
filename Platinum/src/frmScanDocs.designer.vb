<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScanDocs
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmScanDocs))
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar3 = New DevExpress.XtraBars.Bar
        Me.barStaticItem2 = New DevExpress.XtraBars.BarStaticItem
        Me.barSelectScannerItem = New DevExpress.XtraBars.BarStaticItem
        Me.barOpenItem = New DevExpress.XtraBars.BarButtonItem
        Me.barSaveAsItem = New DevExpress.XtraBars.BarButtonItem
        Me.barPrintItem = New DevExpress.XtraBars.BarButtonItem
        Me.barStaticItem4 = New DevExpress.XtraBars.BarStaticItem
        Me.barSpareButtonItem = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem6 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem7 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem8 = New DevExpress.XtraBars.BarButtonItem
        Me.Bar2 = New DevExpress.XtraBars.Bar
        Me.barStaticItem3 = New DevExpress.XtraBars.BarStaticItem
        Me.barEditItem12 = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemComboBox2 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.barStaticItem6 = New DevExpress.XtraBars.BarStaticItem
        Me.barEditItem1 = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemComboBox6 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.barStaticItem7 = New DevExpress.XtraBars.BarStaticItem
        Me.barEditItem2 = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemCheckedComboBoxEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem
        Me.barEditItem3 = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemComboBox7 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.Bar1 = New DevExpress.XtraBars.Bar
        Me.barStaticItem1b = New DevExpress.XtraBars.BarStaticItem
        Me.BarButtonItem10 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem11 = New DevExpress.XtraBars.BarButtonItem
        Me.barStaticItem5b = New DevExpress.XtraBars.BarStaticItem
        Me.barStaticItem2b = New DevExpress.XtraBars.BarStaticItem
        Me.barStaticItem3b = New DevExpress.XtraBars.BarStaticItem
        Me.BarButtonItem14 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem15 = New DevExpress.XtraBars.BarButtonItem
        Me.barDockControl1 = New DevExpress.XtraBars.BarDockControl
        Me.barDockControl2 = New DevExpress.XtraBars.BarDockControl
        Me.barDockControl3 = New DevExpress.XtraBars.BarDockControl
        Me.barDockControl4 = New DevExpress.XtraBars.BarDockControl
        Me.RepositoryItemCheckedComboBoxEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
        Me.RepositoryItemCheckEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.RepositoryItemTextEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.RepositoryItemTextEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.RepositoryItemTextEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.RepositoryItemComboBox3 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.RepositoryItemComboBox4 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.barStaticItem2a = New DevExpress.XtraBars.BarStaticItem
        Me.btnFirstPage = New DevExpress.XtraEditors.SimpleButton
        Me.trkZoom = New DevExpress.XtraEditors.ZoomTrackBarControl
        Me.SelectPartyGroupBox = New DevExpress.XtraEditors.GroupControl
        Me.cboScanDocType = New DevExpress.XtraEditors.ComboBoxEdit
        Me.FirstPageChkBx = New System.Windows.Forms.CheckBox
        Me.AcceptScanned = New DevExpress.XtraEditors.SimpleButton
        Me.LastPageChkBx = New System.Windows.Forms.CheckBox
        Me.DisplayGB = New DevExpress.XtraEditors.GroupControl
        Me.btnSendSelectedEmail = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.DisplayEmailTxBx = New System.Windows.Forms.TextBox
        Me.btnSendEmail = New DevExpress.XtraEditors.SimpleButton
        Me.cboEmail = New System.Windows.Forms.ComboBox
        Me.scnDocs = New AxSCANNERLib.AxScanner
        Me.openFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.btnOptions = New System.Windows.Forms.Button
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.cmbClientName = New DevExpress.XtraEditors.ComboBoxEdit
        Me.txtDocDescr = New System.Windows.Forms.TextBox
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.txtClientSurname = New System.Windows.Forms.TextBox
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.cboUserLogin = New System.Windows.Forms.ComboBox
        Me.LabelControl180 = New DevExpress.XtraEditors.LabelControl
        Me.cmbClientType = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl179 = New DevExpress.XtraEditors.LabelControl
        Me.cmbAgentName = New DevExpress.XtraEditors.ComboBoxEdit
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckedComboBoxEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckedComboBoxEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trkZoom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trkZoom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SelectPartyGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SelectPartyGroupBox.SuspendLayout()
        CType(Me.cboScanDocType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DisplayGB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DisplayGB.SuspendLayout()
        CType(Me.scnDocs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbClientName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbClientType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbAgentName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar3, Me.Bar2, Me.Bar1})
        Me.BarManager1.DockControls.Add(Me.barDockControl1)
        Me.BarManager1.DockControls.Add(Me.barDockControl2)
        Me.BarManager1.DockControls.Add(Me.barDockControl3)
        Me.BarManager1.DockControls.Add(Me.barDockControl4)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.barEditItem12, Me.barStaticItem3, Me.barEditItem1, Me.barStaticItem6, Me.BarStaticItem1, Me.barEditItem3, Me.barEditItem2, Me.barStaticItem7, Me.barSelectScannerItem, Me.barOpenItem, Me.barSaveAsItem, Me.barPrintItem, Me.barStaticItem4, Me.barStaticItem2, Me.barSpareButtonItem, Me.BarButtonItem1, Me.BarButtonItem2, Me.BarButtonItem3, Me.BarButtonItem4, Me.BarButtonItem5, Me.BarButtonItem6, Me.BarButtonItem7, Me.BarButtonItem8, Me.barStaticItem1b, Me.barStaticItem5b, Me.BarButtonItem10, Me.BarButtonItem11, Me.barStaticItem2b, Me.BarButtonItem15, Me.barStaticItem3b, Me.BarButtonItem14})
        Me.BarManager1.MainMenu = Me.Bar2
        Me.BarManager1.MaxItemId = 48
        Me.BarManager1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemComboBox2, Me.RepositoryItemComboBox6, Me.RepositoryItemComboBox7, Me.RepositoryItemCheckedComboBoxEdit1, Me.RepositoryItemCheckedComboBoxEdit3, Me.RepositoryItemCheckEdit2, Me.RepositoryItemComboBox1, Me.RepositoryItemTextEdit2, Me.RepositoryItemTextEdit1, Me.RepositoryItemTextEdit3, Me.RepositoryItemTextEdit4, Me.RepositoryItemComboBox3, Me.RepositoryItemComboBox4})
        Me.BarManager1.StatusBar = Me.Bar1
        '
        'Bar3
        '
        Me.Bar3.BarName = "Main menu"
        Me.Bar3.DockCol = 0
        Me.Bar3.DockRow = 1
        Me.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barStaticItem2), New DevExpress.XtraBars.LinkPersistInfo(Me.barSelectScannerItem, True), New DevExpress.XtraBars.LinkPersistInfo(Me.barOpenItem), New DevExpress.XtraBars.LinkPersistInfo(Me.barSaveAsItem), New DevExpress.XtraBars.LinkPersistInfo(Me.barPrintItem), New DevExpress.XtraBars.LinkPersistInfo(Me.barStaticItem4, True), New DevExpress.XtraBars.LinkPersistInfo(Me.barSpareButtonItem), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem2), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem3), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem4), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem5), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem6), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem7), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem8)})
        Me.Bar3.OptionsBar.AllowQuickCustomization = False
        Me.Bar3.OptionsBar.DrawDragBorder = False
        Me.Bar3.OptionsBar.RotateWhenVertical = False
        Me.Bar3.OptionsBar.UseWholeRow = True
        Me.Bar3.Text = "Main menu"
        '
        'barStaticItem2
        '
        Me.barStaticItem2.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.barStaticItem2.Caption = "Select Factsheet:"
        Me.barStaticItem2.Id = 27
        Me.barStaticItem2.LeftIndent = 10
        Me.barStaticItem2.Name = "barStaticItem2"
        Me.barStaticItem2.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'barSelectScannerItem
        '
        Me.barSelectScannerItem.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.barSelectScannerItem.Caption = "Select Scanner:"
        Me.barSelectScannerItem.Id = 21
        Me.barSelectScannerItem.LeftIndent = 10
        Me.barSelectScannerItem.Name = "barStaticItem1"
        Me.barSelectScannerItem.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'barOpenItem
        '
        Me.barOpenItem.Caption = "&Open"
        Me.barOpenItem.Id = 22
        Me.barOpenItem.Name = "barButtonItem2"
        '
        'barSaveAsItem
        '
        Me.barSaveAsItem.Caption = "&Save As..."
        Me.barSaveAsItem.Id = 23
        Me.barSaveAsItem.Name = "barButtonItem3"
        '
        'barPrintItem
        '
        Me.barPrintItem.Caption = "&Print..."
        Me.barPrintItem.Id = 24
        Me.barPrintItem.Name = "barButtonItem4"
        '
        'barStaticItem4
        '
        Me.barStaticItem4.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.barStaticItem4.Caption = "Delete Pages"
        Me.barStaticItem4.Id = 25
        Me.barStaticItem4.LeftIndent = 10
        Me.barStaticItem4.Name = "barStaticItem4"
        Me.barStaticItem4.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'barSpareButtonItem
        '
        Me.barSpareButtonItem.Caption = "BarButtonItem5"
        Me.barSpareButtonItem.Id = 31
        Me.barSpareButtonItem.Name = "barButtonItem5"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "Rotate Image Left"
        Me.BarButtonItem1.Id = 32
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "Rotate Image Right"
        Me.BarButtonItem2.Id = 33
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "Zoom"
        Me.BarButtonItem3.Id = 34
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'BarButtonItem4
        '
        Me.BarButtonItem4.Caption = "Find"
        Me.BarButtonItem4.Id = 35
        Me.BarButtonItem4.Name = "BarButtonItem4"
        '
        'BarButtonItem5
        '
        Me.BarButtonItem5.Caption = "Annotate"
        Me.BarButtonItem5.Id = 36
        Me.BarButtonItem5.Name = "BarButtonItem5"
        '
        'BarButtonItem6
        '
        Me.BarButtonItem6.Caption = "Scan"
        Me.BarButtonItem6.Id = 37
        Me.BarButtonItem6.Name = "BarButtonItem6"
        '
        'BarButtonItem7
        '
        Me.BarButtonItem7.Caption = "Attach Scanned Files"
        Me.BarButtonItem7.Id = 38
        Me.BarButtonItem7.Name = "BarButtonItem7"
        '
        'BarButtonItem8
        '
        Me.BarButtonItem8.Caption = "Scan"
        Me.BarButtonItem8.Id = 39
        Me.BarButtonItem8.Name = "BarButtonItem8"
        '
        'Bar2
        '
        Me.Bar2.BarName = "Main menu"
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barStaticItem3), New DevExpress.XtraBars.LinkPersistInfo(Me.barEditItem12), New DevExpress.XtraBars.LinkPersistInfo(Me.barStaticItem6), New DevExpress.XtraBars.LinkPersistInfo(Me.barEditItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.barStaticItem7), New DevExpress.XtraBars.LinkPersistInfo(Me.barEditItem2), New DevExpress.XtraBars.LinkPersistInfo(Me.BarStaticItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.barEditItem3)})
        Me.Bar2.OptionsBar.AllowQuickCustomization = False
        Me.Bar2.OptionsBar.DrawDragBorder = False
        Me.Bar2.OptionsBar.MultiLine = True
        Me.Bar2.OptionsBar.RotateWhenVertical = False
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Main menu"
        '
        'barStaticItem3
        '
        Me.barStaticItem3.Caption = "Choose Party"
        Me.barStaticItem3.Id = 1
        Me.barStaticItem3.LeftIndent = 10
        Me.barStaticItem3.Name = "barStaticItem3"
        Me.barStaticItem3.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'barEditItem12
        '
        Me.barEditItem12.Caption = "Party:"
        Me.barEditItem12.Edit = Me.RepositoryItemComboBox2
        Me.barEditItem12.Id = 0
        Me.barEditItem12.Name = "barEditItem12"
        Me.barEditItem12.Width = 200
        '
        'RepositoryItemComboBox2
        '
        Me.RepositoryItemComboBox2.AutoHeight = False
        Me.RepositoryItemComboBox2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox2.Name = "RepositoryItemComboBox2"
        Me.RepositoryItemComboBox2.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'barStaticItem6
        '
        Me.barStaticItem6.Caption = "Choose Agent :"
        Me.barStaticItem6.Id = 3
        Me.barStaticItem6.LeftIndent = 10
        Me.barStaticItem6.Name = "barStaticItem6"
        Me.barStaticItem6.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'barEditItem1
        '
        Me.barEditItem1.Caption = "Party:"
        Me.barEditItem1.Edit = Me.RepositoryItemComboBox6
        Me.barEditItem1.Id = 2
        Me.barEditItem1.Name = "barEditItem1"
        Me.barEditItem1.Width = 140
        '
        'RepositoryItemComboBox6
        '
        Me.RepositoryItemComboBox6.AutoHeight = False
        Me.RepositoryItemComboBox6.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox6.Name = "RepositoryItemComboBox6"
        Me.RepositoryItemComboBox6.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'barStaticItem7
        '
        Me.barStaticItem7.Caption = "Choose Branch :"
        Me.barStaticItem7.Id = 8
        Me.barStaticItem7.LeftIndent = 10
        Me.barStaticItem7.Name = "barStaticItem7"
        Me.barStaticItem7.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'barEditItem2
        '
        Me.barEditItem2.Caption = "Party:"
        Me.barEditItem2.Edit = Me.RepositoryItemCheckedComboBoxEdit1
        Me.barEditItem2.Id = 7
        Me.barEditItem2.Name = "barEditItem2"
        Me.barEditItem2.Width = 200
        '
        'RepositoryItemCheckedComboBoxEdit1
        '
        Me.RepositoryItemCheckedComboBoxEdit1.AutoHeight = False
        Me.RepositoryItemCheckedComboBoxEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCheckedComboBoxEdit1.Name = "RepositoryItemCheckedComboBoxEdit1"
        '
        'BarStaticItem1
        '
        Me.BarStaticItem1.Caption = "Choose User :"
        Me.BarStaticItem1.Id = 4
        Me.BarStaticItem1.LeftIndent = 10
        Me.BarStaticItem1.Name = "BarStaticItem1"
        Me.BarStaticItem1.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'barEditItem3
        '
        Me.barEditItem3.Caption = "Party:"
        Me.barEditItem3.Edit = Me.RepositoryItemComboBox7
        Me.barEditItem3.Id = 5
        Me.barEditItem3.Name = "barEditItem3"
        Me.barEditItem3.Width = 140
        '
        'RepositoryItemComboBox7
        '
        Me.RepositoryItemComboBox7.AutoHeight = False
        Me.RepositoryItemComboBox7.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox7.Name = "RepositoryItemComboBox7"
        Me.RepositoryItemComboBox7.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'Bar1
        '
        Me.Bar1.BarName = "Main menu"
        Me.Bar1.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barStaticItem1b), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem10), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem11), New DevExpress.XtraBars.LinkPersistInfo(Me.barStaticItem5b), New DevExpress.XtraBars.LinkPersistInfo(Me.barStaticItem2b), New DevExpress.XtraBars.LinkPersistInfo(Me.barStaticItem3b), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem14, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem15)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Main menu"
        '
        'barStaticItem1b
        '
        Me.barStaticItem1b.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.barStaticItem1b.Appearance.Options.UseFont = True
        Me.barStaticItem1b.AutoSize = DevExpress.XtraBars.BarStaticItemSize.None
        Me.barStaticItem1b.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.barStaticItem1b.Id = 40
        Me.barStaticItem1b.Name = "barStaticItem1b"
        Me.barStaticItem1b.TextAlignment = System.Drawing.StringAlignment.Near
        Me.barStaticItem1b.Width = 140
        '
        'BarButtonItem10
        '
        Me.BarButtonItem10.Caption = "Rotate Image Right"
        Me.BarButtonItem10.Id = 42
        Me.BarButtonItem10.Name = "BarButtonItem10"
        '
        'BarButtonItem11
        '
        Me.BarButtonItem11.Caption = "Rotate Image Left"
        Me.BarButtonItem11.Id = 43
        Me.BarButtonItem11.Name = "BarButtonItem11"
        '
        'barStaticItem5b
        '
        Me.barStaticItem5b.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.barStaticItem5b.Caption = "Pages in Doc:"
        Me.barStaticItem5b.Id = 41
        Me.barStaticItem5b.Name = "barStaticItem5b"
        Me.barStaticItem5b.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'barStaticItem2b
        '
        Me.barStaticItem2b.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.barStaticItem2b.Caption = "Current Page:"
        Me.barStaticItem2b.Id = 44
        Me.barStaticItem2b.Name = "barStaticItem2b"
        Me.barStaticItem2b.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'barStaticItem3b
        '
        Me.barStaticItem3b.AutoSize = DevExpress.XtraBars.BarStaticItemSize.None
        Me.barStaticItem3b.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.barStaticItem3b.Id = 46
        Me.barStaticItem3b.Name = "barStaticItem3b"
        Me.barStaticItem3b.TextAlignment = System.Drawing.StringAlignment.Near
        Me.barStaticItem3b.Width = 20
        '
        'BarButtonItem14
        '
        Me.BarButtonItem14.Caption = "Import scans into selected folder"
        Me.BarButtonItem14.Id = 47
        Me.BarButtonItem14.Name = "BarButtonItem14"
        '
        'BarButtonItem15
        '
        Me.BarButtonItem15.Caption = "Multipage TIFF Import"
        Me.BarButtonItem15.Id = 45
        Me.BarButtonItem15.Name = "BarButtonItem15"
        '
        'barDockControl1
        '
        Me.barDockControl1.CausesValidation = False
        Me.barDockControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControl1.Location = New System.Drawing.Point(0, 0)
        Me.barDockControl1.Size = New System.Drawing.Size(999, 49)
        '
        'barDockControl2
        '
        Me.barDockControl2.CausesValidation = False
        Me.barDockControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControl2.Location = New System.Drawing.Point(0, 684)
        Me.barDockControl2.Size = New System.Drawing.Size(999, 28)
        '
        'barDockControl3
        '
        Me.barDockControl3.CausesValidation = False
        Me.barDockControl3.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControl3.Location = New System.Drawing.Point(0, 49)
        Me.barDockControl3.Size = New System.Drawing.Size(0, 635)
        '
        'barDockControl4
        '
        Me.barDockControl4.CausesValidation = False
        Me.barDockControl4.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControl4.Location = New System.Drawing.Point(999, 49)
        Me.barDockControl4.Size = New System.Drawing.Size(0, 635)
        '
        'RepositoryItemCheckedComboBoxEdit3
        '
        Me.RepositoryItemCheckedComboBoxEdit3.AutoHeight = False
        Me.RepositoryItemCheckedComboBoxEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCheckedComboBoxEdit3.Name = "RepositoryItemCheckedComboBoxEdit3"
        '
        'RepositoryItemCheckEdit2
        '
        Me.RepositoryItemCheckEdit2.AutoHeight = False
        Me.RepositoryItemCheckEdit2.Name = "RepositoryItemCheckEdit2"
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.AutoHeight = False
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        '
        'RepositoryItemTextEdit2
        '
        Me.RepositoryItemTextEdit2.Appearance.Options.UseTextOptions = True
        Me.RepositoryItemTextEdit2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.RepositoryItemTextEdit2.AutoHeight = False
        Me.RepositoryItemTextEdit2.Name = "RepositoryItemTextEdit2"
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.Appearance.Options.UseTextOptions = True
        Me.RepositoryItemTextEdit1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'RepositoryItemTextEdit3
        '
        Me.RepositoryItemTextEdit3.Appearance.Options.UseTextOptions = True
        Me.RepositoryItemTextEdit3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.RepositoryItemTextEdit3.AutoHeight = False
        Me.RepositoryItemTextEdit3.Name = "RepositoryItemTextEdit3"
        '
        'RepositoryItemTextEdit4
        '
        Me.RepositoryItemTextEdit4.Appearance.Options.UseTextOptions = True
        Me.RepositoryItemTextEdit4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.RepositoryItemTextEdit4.AutoHeight = False
        Me.RepositoryItemTextEdit4.Name = "RepositoryItemTextEdit4"
        '
        'RepositoryItemComboBox3
        '
        Me.RepositoryItemComboBox3.AutoHeight = False
        Me.RepositoryItemComboBox3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox3.DropDownRows = 9
        Me.RepositoryItemComboBox3.Name = "RepositoryItemComboBox3"
        Me.RepositoryItemComboBox3.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'RepositoryItemComboBox4
        '
        Me.RepositoryItemComboBox4.AutoHeight = False
        Me.RepositoryItemComboBox4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox4.Name = "RepositoryItemComboBox4"
        Me.RepositoryItemComboBox4.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'barStaticItem2a
        '
        Me.barStaticItem2a.AutoSize = DevExpress.XtraBars.BarStaticItemSize.None
        Me.barStaticItem2a.Id = 29
        Me.barStaticItem2a.Name = "barStaticItem2a"
        Me.barStaticItem2a.TextAlignment = System.Drawing.StringAlignment.Near
        Me.barStaticItem2a.Width = 50
        '
        'btnFirstPage
        '
        Me.btnFirstPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFirstPage.Location = New System.Drawing.Point(901, 67)
        Me.btnFirstPage.Name = "btnFirstPage"
        Me.btnFirstPage.Size = New System.Drawing.Size(86, 25)
        Me.btnFirstPage.TabIndex = 9
        Me.btnFirstPage.Text = "First Page"
        '
        'trkZoom
        '
        Me.trkZoom.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.trkZoom.EditValue = 1
        Me.trkZoom.Location = New System.Drawing.Point(12, 664)
        Me.trkZoom.MenuManager = Me.BarManager1
        Me.trkZoom.Name = "trkZoom"
        Me.trkZoom.Properties.Maximum = 7
        Me.trkZoom.Properties.Minimum = 1
        Me.trkZoom.Properties.ScrollThumbStyle = DevExpress.XtraEditors.Repository.ScrollThumbStyle.ArrowDownRight
        Me.trkZoom.Size = New System.Drawing.Size(671, 18)
        Me.trkZoom.TabIndex = 14
        Me.trkZoom.Value = 1
        '
        'SelectPartyGroupBox
        '
        Me.SelectPartyGroupBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SelectPartyGroupBox.Controls.Add(Me.LabelControl180)
        Me.SelectPartyGroupBox.Controls.Add(Me.cboScanDocType)
        Me.SelectPartyGroupBox.Controls.Add(Me.FirstPageChkBx)
        Me.SelectPartyGroupBox.Controls.Add(Me.cmbClientType)
        Me.SelectPartyGroupBox.Controls.Add(Me.LabelControl179)
        Me.SelectPartyGroupBox.Controls.Add(Me.AcceptScanned)
        Me.SelectPartyGroupBox.Controls.Add(Me.cmbAgentName)
        Me.SelectPartyGroupBox.Location = New System.Drawing.Point(701, 235)
        Me.SelectPartyGroupBox.Name = "SelectPartyGroupBox"
        Me.SelectPartyGroupBox.Size = New System.Drawing.Size(286, 143)
        Me.SelectPartyGroupBox.TabIndex = 36
        Me.SelectPartyGroupBox.Text = "Select Document Type and Accept Document"
        '
        'cboScanDocType
        '
        Me.cboScanDocType.Enabled = False
        Me.cboScanDocType.Location = New System.Drawing.Point(195, 39)
        Me.cboScanDocType.MenuManager = Me.BarManager1
        Me.cboScanDocType.Name = "cboScanDocType"
        Me.cboScanDocType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboScanDocType.Properties.Sorted = True
        Me.cboScanDocType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboScanDocType.Size = New System.Drawing.Size(71, 20)
        Me.cboScanDocType.TabIndex = 6
        '
        'FirstPageChkBx
        '
        Me.FirstPageChkBx.Location = New System.Drawing.Point(44, 37)
        Me.FirstPageChkBx.Name = "FirstPageChkBx"
        Me.FirstPageChkBx.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FirstPageChkBx.Size = New System.Drawing.Size(123, 25)
        Me.FirstPageChkBx.TabIndex = 172
        Me.FirstPageChkBx.Text = "First Page of Document"
        '
        'AcceptScanned
        '
        Me.AcceptScanned.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AcceptScanned.Location = New System.Drawing.Point(200, 82)
        Me.AcceptScanned.Name = "AcceptScanned"
        Me.AcceptScanned.Size = New System.Drawing.Size(71, 25)
        Me.AcceptScanned.TabIndex = 7
        Me.AcceptScanned.Text = "Accept"
        '
        'LastPageChkBx
        '
        Me.LastPageChkBx.Location = New System.Drawing.Point(709, 384)
        Me.LastPageChkBx.Name = "LastPageChkBx"
        Me.LastPageChkBx.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LastPageChkBx.Size = New System.Drawing.Size(123, 25)
        Me.LastPageChkBx.TabIndex = 173
        Me.LastPageChkBx.Text = "Last Page of Document"
        Me.LastPageChkBx.UseVisualStyleBackColor = False
        Me.LastPageChkBx.Visible = False
        '
        'DisplayGB
        '
        Me.DisplayGB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DisplayGB.Controls.Add(Me.btnSendSelectedEmail)
        Me.DisplayGB.Controls.Add(Me.LabelControl9)
        Me.DisplayGB.Controls.Add(Me.DisplayEmailTxBx)
        Me.DisplayGB.Controls.Add(Me.btnSendEmail)
        Me.DisplayGB.Location = New System.Drawing.Point(701, 467)
        Me.DisplayGB.Name = "DisplayGB"
        Me.DisplayGB.Size = New System.Drawing.Size(286, 193)
        Me.DisplayGB.TabIndex = 41
        Me.DisplayGB.Text = "Display Image in Email"
        '
        'btnSendSelectedEmail
        '
        Me.btnSendSelectedEmail.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSendSelectedEmail.Location = New System.Drawing.Point(200, 143)
        Me.btnSendSelectedEmail.Name = "btnSendSelectedEmail"
        Me.btnSendSelectedEmail.Size = New System.Drawing.Size(71, 25)
        Me.btnSendSelectedEmail.TabIndex = 9
        Me.btnSendSelectedEmail.Text = "Send"
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(11, 49)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(89, 13)
        Me.LabelControl9.TabIndex = 176
        Me.LabelControl9.Text = "Send Current Image"
        '
        'DisplayEmailTxBx
        '
        Me.DisplayEmailTxBx.BackColor = System.Drawing.SystemColors.Window
        Me.DisplayEmailTxBx.Location = New System.Drawing.Point(11, 68)
        Me.DisplayEmailTxBx.Multiline = True
        Me.DisplayEmailTxBx.Name = "DisplayEmailTxBx"
        Me.DisplayEmailTxBx.ReadOnly = True
        Me.DisplayEmailTxBx.Size = New System.Drawing.Size(263, 46)
        Me.DisplayEmailTxBx.TabIndex = 38
        '
        'btnSendEmail
        '
        Me.btnSendEmail.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSendEmail.Location = New System.Drawing.Point(200, 37)
        Me.btnSendEmail.Name = "btnSendEmail"
        Me.btnSendEmail.Size = New System.Drawing.Size(71, 25)
        Me.btnSendEmail.TabIndex = 8
        Me.btnSendEmail.Text = "Email"
        '
        'cboEmail
        '
        Me.cboEmail.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboEmail.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboEmail.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboEmail.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEmail.DropDownWidth = 290
        Me.cboEmail.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboEmail.FormattingEnabled = True
        Me.cboEmail.Location = New System.Drawing.Point(701, 67)
        Me.cboEmail.MaxDropDownItems = 10
        Me.cboEmail.Name = "cboEmail"
        Me.cboEmail.Size = New System.Drawing.Size(193, 23)
        Me.cboEmail.TabIndex = 0
        Me.cboEmail.Tag = "Do not tick"
        '
        'scnDocs
        '
        Me.scnDocs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.scnDocs.Enabled = True
        Me.scnDocs.Location = New System.Drawing.Point(12, 67)
        Me.scnDocs.Name = "scnDocs"
        Me.scnDocs.OcxState = CType(resources.GetObject("scnDocs.OcxState"), System.Windows.Forms.AxHost.State)
        Me.scnDocs.Size = New System.Drawing.Size(671, 593)
        Me.scnDocs.TabIndex = 98
        '
        'openFileDialog1
        '
        Me.openFileDialog1.FileName = "openFileDialog1"
        '
        'btnOptions
        '
        Me.btnOptions.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOptions.AutoSize = True
        Me.btnOptions.Image = Global.Platinum.My.Resources.Resources.Add
        Me.btnOptions.Location = New System.Drawing.Point(963, 135)
        Me.btnOptions.Name = "btnOptions"
        Me.btnOptions.Size = New System.Drawing.Size(24, 24)
        Me.btnOptions.TabIndex = 174
        Me.btnOptions.TabStop = False
        Me.btnOptions.UseVisualStyleBackColor = True
        '
        'LabelControl11
        '
        Me.LabelControl11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl11.Location = New System.Drawing.Point(709, 141)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(49, 13)
        Me.LabelControl11.TabIndex = 173
        Me.LabelControl11.Text = "Client Ref"
        '
        'cmbClientName
        '
        Me.cmbClientName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbClientName.Location = New System.Drawing.Point(764, 138)
        Me.cmbClientName.MenuManager = Me.BarManager1
        Me.cmbClientName.Name = "cmbClientName"
        Me.cmbClientName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbClientName.Properties.Sorted = True
        Me.cmbClientName.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbClientName.Size = New System.Drawing.Size(186, 20)
        Me.cmbClientName.TabIndex = 1
        '
        'txtDocDescr
        '
        Me.txtDocDescr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDocDescr.Location = New System.Drawing.Point(764, 191)
        Me.txtDocDescr.MaxLength = 100
        Me.txtDocDescr.Name = "txtDocDescr"
        Me.txtDocDescr.Size = New System.Drawing.Size(223, 21)
        Me.txtDocDescr.TabIndex = 3
        '
        'LabelControl2
        '
        Me.LabelControl2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl2.Location = New System.Drawing.Point(713, 198)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(45, 13)
        Me.LabelControl2.TabIndex = 177
        Me.LabelControl2.Text = "Comment"
        '
        'txtClientSurname
        '
        Me.txtClientSurname.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtClientSurname.Location = New System.Drawing.Point(764, 164)
        Me.txtClientSurname.MaxLength = 100
        Me.txtClientSurname.Name = "txtClientSurname"
        Me.txtClientSurname.Size = New System.Drawing.Size(223, 21)
        Me.txtClientSurname.TabIndex = 2
        '
        'LabelControl1
        '
        Me.LabelControl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl1.Location = New System.Drawing.Point(727, 171)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(31, 13)
        Me.LabelControl1.TabIndex = 183
        Me.LabelControl1.Text = "Name"
        '
        'cboUserLogin
        '
        Me.cboUserLogin.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboUserLogin.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboUserLogin.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboUserLogin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUserLogin.DropDownWidth = 290
        Me.cboUserLogin.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboUserLogin.FormattingEnabled = True
        Me.cboUserLogin.Location = New System.Drawing.Point(701, 96)
        Me.cboUserLogin.MaxDropDownItems = 10
        Me.cboUserLogin.Name = "cboUserLogin"
        Me.cboUserLogin.Size = New System.Drawing.Size(193, 23)
        Me.cboUserLogin.TabIndex = 188
        Me.cboUserLogin.Tag = "Do not tick"
        Me.cboUserLogin.Visible = False
        '
        'LabelControl180
        '
        Me.LabelControl180.Location = New System.Drawing.Point(25, 107)
        Me.LabelControl180.Name = "LabelControl180"
        Me.LabelControl180.Size = New System.Drawing.Size(65, 13)
        Me.LabelControl180.TabIndex = 196
        Me.LabelControl180.Text = "Party Group:"
        '
        'cmbClientType
        '
        Me.cmbClientType.Enabled = False
        Me.cmbClientType.Location = New System.Drawing.Point(96, 104)
        Me.cmbClientType.MenuManager = Me.BarManager1
        Me.cmbClientType.Name = "cmbClientType"
        Me.cmbClientType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbClientType.Properties.Sorted = True
        Me.cmbClientType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbClientType.Size = New System.Drawing.Size(71, 20)
        Me.cmbClientType.TabIndex = 194
        '
        'LabelControl179
        '
        Me.LabelControl179.Location = New System.Drawing.Point(25, 81)
        Me.LabelControl179.Name = "LabelControl179"
        Me.LabelControl179.Size = New System.Drawing.Size(65, 13)
        Me.LabelControl179.TabIndex = 195
        Me.LabelControl179.Text = "Party Name:"
        '
        'cmbAgentName
        '
        Me.cmbAgentName.Location = New System.Drawing.Point(96, 78)
        Me.cmbAgentName.MenuManager = Me.BarManager1
        Me.cmbAgentName.Name = "cmbAgentName"
        Me.cmbAgentName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbAgentName.Properties.Sorted = True
        Me.cmbAgentName.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbAgentName.Size = New System.Drawing.Size(71, 20)
        Me.cmbAgentName.TabIndex = 193
        '
        'scan settings bar: source, pixel type, DPI and shown options
        '
        Me.BarScanSettings = New DevExpress.XtraBars.Bar
        Me.rpiSource = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.rpiPixelType = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.rpiDPI = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.rpiShow = New DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
        Me.cboSource = New DevExpress.XtraBars.BarEditItem
        Me.cboSource.Caption = "Source:"
        Me.cboSource.Edit = Me.rpiSource
        Me.cboSource.Id = 48
        Me.cboSource.Width = 150
        Me.cboPixelType = New DevExpress.XtraBars.BarEditItem
        Me.cboPixelType.Caption = "Pixel Type:"
        Me.cboPixelType.Edit = Me.rpiPixelType
        Me.cboPixelType.Id = 49
        Me.cboDPI = New DevExpress.XtraBars.BarEditItem
        Me.cboDPI.Caption = "DPI:"
        Me.cboDPI.Edit = Me.rpiDPI
        Me.cboDPI.Id = 50
        Me.cboShow = New DevExpress.XtraBars.BarEditItem
        Me.cboShow.Caption = "Options:"
        Me.cboShow.Edit = Me.rpiShow
        Me.cboShow.Id = 51
        Me.cboShow.Width = 150
        Me.BarScanSettings.BarName = "Scan settings"
        Me.BarScanSettings.DockCol = 0
        Me.BarScanSettings.DockRow = 3
        Me.BarScanSettings.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.BarScanSettings.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.cboSource), New DevExpress.XtraBars.LinkPersistInfo(Me.cboPixelType), New DevExpress.XtraBars.LinkPersistInfo(Me.cboDPI), New DevExpress.XtraBars.LinkPersistInfo(Me.cboShow)})
        Me.BarScanSettings.Text = "Scan settings"
        '
        'view bar: pages shown, rotation and page counter
        '
        Me.BarScanView = New DevExpress.XtraBars.Bar
        Me.mnuSingle = New DevExpress.XtraBars.BarButtonItem
        Me.mnuSingle.Caption = "1 Page"
        Me.mnuSingle.Id = 52
        Me.mnuDouble = New DevExpress.XtraBars.BarButtonItem
        Me.mnuDouble.Caption = "2 Pages"
        Me.mnuDouble.Id = 53
        Me.mnuThree = New DevExpress.XtraBars.BarButtonItem
        Me.mnuThree.Caption = "3 Pages"
        Me.mnuThree.Id = 54
        Me.mnuFour = New DevExpress.XtraBars.BarButtonItem
        Me.mnuFour.Caption = "4 Pages"
        Me.mnuFour.Id = 55
        Me.mnuFive = New DevExpress.XtraBars.BarButtonItem
        Me.mnuFive.Caption = "5 Pages"
        Me.mnuFive.Id = 56
        Me.btnView = New DevExpress.XtraBars.BarButtonItem
        Me.btnView.Caption = "View"
        Me.btnView.Id = 57
        Me.BtnPreview = New DevExpress.XtraBars.BarButtonItem
        Me.BtnPreview.Caption = "Preview"
        Me.BtnPreview.Id = 58
        Me.Button15 = New DevExpress.XtraBars.BarButtonItem
        Me.Button15.Caption = "Fit Page"
        Me.Button15.Id = 59
        Me.btnWidth = New DevExpress.XtraBars.BarButtonItem
        Me.btnWidth.Caption = "Fit Width"
        Me.btnWidth.Id = 60
        Me.Button13 = New DevExpress.XtraBars.BarButtonItem
        Me.Button13.Caption = "Rotate 180"
        Me.Button13.Id = 61
        Me.lblPage = New DevExpress.XtraBars.BarStaticItem
        Me.lblPage.Id = 62
        Me.lblPresentPage = New DevExpress.XtraBars.BarStaticItem
        Me.lblPresentPage.Id = 63
        Me.BarScanView.BarName = "View"
        Me.BarScanView.DockCol = 0
        Me.BarScanView.DockRow = 4
        Me.BarScanView.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.BarScanView.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuSingle), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuDouble), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuThree), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuFour), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuFive), New DevExpress.XtraBars.LinkPersistInfo(Me.btnView), New DevExpress.XtraBars.LinkPersistInfo(Me.BtnPreview), New DevExpress.XtraBars.LinkPersistInfo(Me.Button15), New DevExpress.XtraBars.LinkPersistInfo(Me.btnWidth), New DevExpress.XtraBars.LinkPersistInfo(Me.Button13), New DevExpress.XtraBars.LinkPersistInfo(Me.lblPage, True), New DevExpress.XtraBars.LinkPersistInfo(Me.lblPresentPage)})
        Me.BarScanView.Text = "View"
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.BarScanSettings, Me.BarScanView})
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.cboSource, Me.cboPixelType, Me.cboDPI, Me.cboShow, Me.mnuSingle, Me.mnuDouble, Me.mnuThree, Me.mnuFour, Me.mnuFive, Me.btnView, Me.BtnPreview, Me.Button15, Me.btnWidth, Me.Button13, Me.lblPage, Me.lblPresentPage})
        Me.BarManager1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.rpiSource, Me.rpiPixelType, Me.rpiDPI, Me.rpiShow})
        Me.BarManager1.MaxItemId = 64
        '
        'save panel: patient, category, format, compression, annotation, title and description
        '
        Me.cmb_Physicians = New System.Windows.Forms.ComboBox
        Me.cmb_Physicians.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Physicians.Location = New System.Drawing.Point(1000, 67)
        Me.cmb_Physicians.Name = "cmb_Physicians"
        Me.cmb_Physicians.Size = New System.Drawing.Size(228, 21)
        Me.cmbsearchName = New System.Windows.Forms.ComboBox
        Me.cmbsearchName.Name = "cmbsearchName"
        Me.cmbsearchName.Visible = False
        Me.cmbSCategory = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cmbSCategory.Location = New System.Drawing.Point(1000, 96)
        Me.cmbSCategory.Name = "cmbSCategory"
        Me.cmbSCategory.Size = New System.Drawing.Size(228, 21)
        Me.cmbScanForm = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cmbScanForm.Location = New System.Drawing.Point(1000, 125)
        Me.cmbScanForm.Name = "cmbScanForm"
        Me.cmbScanForm.Size = New System.Drawing.Size(110, 21)
        Me.cmbScanForm.Properties.Items.AddRange(New Object() {"tif", "pdf", "docx"})
        Me.cboOutput = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cboOutput.Location = New System.Drawing.Point(1118, 125)
        Me.cboOutput.Name = "cboOutput"
        Me.cboOutput.Size = New System.Drawing.Size(110, 21)
        Me.cboTIFCompression = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cboTIFCompression.Location = New System.Drawing.Point(1000, 154)
        Me.cboTIFCompression.Name = "cboTIFCompression"
        Me.cboTIFCompression.Size = New System.Drawing.Size(110, 21)
        Me.ckbDownScale = New System.Windows.Forms.CheckBox
        Me.ckbDownScale.Location = New System.Drawing.Point(1118, 154)
        Me.ckbDownScale.Name = "ckbDownScale"
        Me.ckbDownScale.Size = New System.Drawing.Size(110, 21)
        Me.ckbDownScale.Text = "Down scale"
        Me.cboAnnotationAlign = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cboAnnotationAlign.Location = New System.Drawing.Point(1000, 183)
        Me.cboAnnotationAlign.Name = "cboAnnotationAlign"
        Me.cboAnnotationAlign.Size = New System.Drawing.Size(110, 21)
        Me.chkAnnotationAdd = New DevExpress.XtraEditors.CheckEdit
        Me.chkAnnotationAdd.Location = New System.Drawing.Point(1118, 183)
        Me.chkAnnotationAdd.Name = "chkAnnotationAdd"
        Me.chkAnnotationAdd.Size = New System.Drawing.Size(110, 21)
        Me.chkAnnotationAdd.Text = "Annotation"
        Me.txtSFileName = New System.Windows.Forms.TextBox
        Me.txtSFileName.Location = New System.Drawing.Point(1000, 212)
        Me.txtSFileName.Name = "txtSFileName"
        Me.txtSFileName.Size = New System.Drawing.Size(228, 21)
        Me.txtSDesc = New System.Windows.Forms.TextBox
        Me.txtSDesc.Location = New System.Drawing.Point(1000, 241)
        Me.txtSDesc.Multiline = True
        Me.txtSDesc.Name = "txtSDesc"
        Me.txtSDesc.Size = New System.Drawing.Size(228, 60)
        Me.Controls.Add(Me.cmb_Physicians)
        Me.Controls.Add(Me.cmbsearchName)
        Me.Controls.Add(Me.cmbSCategory)
        Me.Controls.Add(Me.cmbScanForm)
        Me.Controls.Add(Me.cboOutput)
        Me.Controls.Add(Me.cboTIFCompression)
        Me.Controls.Add(Me.ckbDownScale)
        Me.Controls.Add(Me.cboAnnotationAlign)
        Me.Controls.Add(Me.chkAnnotationAdd)
        Me.Controls.Add(Me.txtSFileName)
        Me.Controls.Add(Me.txtSDesc)
        '
        'frmScanDocs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1240, 712)
        Me.Controls.Add(Me.LastPageChkBx)
        Me.Controls.Add(Me.cboUserLogin)
        Me.Controls.Add(Me.txtClientSurname)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.txtDocDescr)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.btnOptions)
        Me.Controls.Add(Me.LabelControl11)
        Me.Controls.Add(Me.cmbClientName)
        Me.Controls.Add(Me.scnDocs)
        Me.Controls.Add(Me.cboEmail)
        Me.Controls.Add(Me.DisplayGB)
        Me.Controls.Add(Me.SelectPartyGroupBox)
        Me.Controls.Add(Me.trkZoom)
        Me.Controls.Add(Me.btnFirstPage)
        Me.Controls.Add(Me.barDockControl3)
        Me.Controls.Add(Me.barDockControl4)
        Me.Controls.Add(Me.barDockControl2)
        Me.Controls.Add(Me.barDockControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(1015, 750)
        Me.Name = "frmScanDocs"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Document Scan"
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckedComboBoxEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckedComboBoxEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trkZoom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trkZoom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SelectPartyGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SelectPartyGroupBox.ResumeLayout(False)
        Me.SelectPartyGroupBox.PerformLayout()
        CType(Me.cboScanDocType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DisplayGB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DisplayGB.ResumeLayout(False)
        Me.DisplayGB.PerformLayout()
        CType(Me.scnDocs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbClientName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbClientType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbAgentName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents barStaticItem2 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents barSelectScannerItem As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents barOpenItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barSaveAsItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barPrintItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barStaticItem4 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents barSpareButtonItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem5 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem6 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem7 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem8 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barStaticItem3 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents barEditItem12 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemComboBox2 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents barStaticItem6 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents barEditItem1 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemComboBox6 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents barStaticItem7 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents barEditItem2 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemCheckedComboBoxEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
    Friend WithEvents BarStaticItem1 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents barEditItem3 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemComboBox7 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents barStaticItem1b As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarButtonItem10 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem11 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barStaticItem5b As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents barStaticItem2b As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents barStaticItem3b As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarButtonItem14 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem15 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControl1 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControl2 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControl3 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControl4 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents RepositoryItemCheckedComboBoxEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
    Friend WithEvents RepositoryItemCheckEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents RepositoryItemComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemTextEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemTextEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemTextEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemComboBox3 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemComboBox4 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents barStaticItem2a As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents btnFirstPage As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents trkZoom As DevExpress.XtraEditors.ZoomTrackBarControl
    Friend WithEvents SelectPartyGroupBox As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cboScanDocType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents FirstPageChkBx As System.Windows.Forms.CheckBox
    Friend WithEvents AcceptScanned As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LastPageChkBx As System.Windows.Forms.CheckBox
    Friend WithEvents DisplayGB As DevExpress.XtraEditors.GroupControl
    Friend WithEvents btnSendSelectedEmail As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents DisplayEmailTxBx As System.Windows.Forms.TextBox
    Friend WithEvents btnSendEmail As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cboEmail As System.Windows.Forms.ComboBox
    Friend WithEvents scnDocs As AxSCANNERLib.AxScanner
    Friend WithEvents btnOptions As System.Windows.Forms.Button
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbClientName As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtDocDescr As System.Windows.Forms.TextBox
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtClientSurname As System.Windows.Forms.TextBox
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboUserLogin As System.Windows.Forms.ComboBox
    Friend WithEvents LabelControl180 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbClientType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl179 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbAgentName As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents BarScanSettings As DevExpress.XtraBars.Bar
    Friend WithEvents BarScanView As DevExpress.XtraBars.Bar
    Friend WithEvents rpiSource As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents rpiPixelType As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents rpiDPI As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents rpiShow As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
    Friend WithEvents cboSource As DevExpress.XtraBars.BarEditItem
    Friend WithEvents cboPixelType As DevExpress.XtraBars.BarEditItem
    Friend WithEvents cboDPI As DevExpress.XtraBars.BarEditItem
    Friend WithEvents cboShow As DevExpress.XtraBars.BarEditItem
    Friend WithEvents mnuSingle As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuDouble As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuThree As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuFour As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuFive As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnView As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BtnPreview As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Button15 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnWidth As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Button13 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cboOutput As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboTIFCompression As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboAnnotationAlign As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents chkAnnotationAdd As DevExpress.XtraEditors.CheckEdit
End Class
