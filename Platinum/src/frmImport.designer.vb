Partial Class frmImport
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImport))
        Me.bar3 = New DevExpress.XtraBars.Bar
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.bar1 = New DevExpress.XtraBars.Bar
        Me.mnuOpenFile = New DevExpress.XtraBars.BarButtonItem
        Me.Bar4 = New DevExpress.XtraBars.Bar
        Me.statusTotalRecords = New DevExpress.XtraBars.BarStaticItem
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.ofdChooseFile = New System.Windows.Forms.OpenFileDialog
        Me.lbFileColumns = New System.Windows.Forms.ListBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.dgvFieldMapping = New System.Windows.Forms.DataGridView
        Me.colDatabaseFields = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colImportedField = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colColIndex = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column18 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column19 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column20 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column21 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column22 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column23 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column24 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column25 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column26 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column27 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column28 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column29 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column30 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column31 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column32 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column33 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column34 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column35 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column36 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column37 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column38 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column39 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column40 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column41 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column42 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column43 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column44 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.gcImportOptions = New DevExpress.XtraEditors.GroupControl
        Me.optAppend = New System.Windows.Forms.RadioButton
        Me.optInsert = New System.Windows.Forms.RadioButton
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFieldMapping, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcImportOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcImportOptions.SuspendLayout()
        Me.SuspendLayout()
        '
        'bar3
        '
        Me.bar3.BarName = Global.[GlobalValueResources].StringTable.GetString(97320)
        Me.bar3.DockCol = 0
        Me.bar3.DockRow = 1
        Me.bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.bar3.OptionsBar.AllowQuickCustomization = False
        Me.bar3.OptionsBar.DisableClose = True
        Me.bar3.OptionsBar.DrawDragBorder = False
        Me.bar3.OptionsBar.UseWholeRow = True
        Me.bar3.Text = Global.[GlobalValueResources].StringTable.GetString(97320)
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.bar1, Me.Bar4})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.mnuOpenFile, Me.statusTotalRecords})
        Me.BarManager1.MaxItemId = 2
        Me.BarManager1.StatusBar = Me.Bar4
        '
        'bar1
        '
        Me.bar1.BarName = Global.[GlobalValueResources].StringTable.GetString(97320)
        Me.bar1.DockCol = 0
        Me.bar1.DockRow = 0
        Me.bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuOpenFile)})
        Me.bar1.OptionsBar.AllowQuickCustomization = False
        Me.bar1.OptionsBar.DisableCustomization = True
        Me.bar1.OptionsBar.DrawDragBorder = False
        Me.bar1.OptionsBar.UseWholeRow = True
        Me.bar1.Text = Global.[GlobalValueResources].StringTable.GetString(97320)
        '
        'mnuOpenFile
        '
        Me.mnuOpenFile.Caption = Global.[GlobalValueResources].StringTable.GetString(97331)
        Me.mnuOpenFile.Id = 0
        Me.mnuOpenFile.Name = Global.[GlobalValueResources].StringTable.GetString(97366)
        '
        'Bar4
        '
        Me.Bar4.BarName = Global.[GlobalValueResources].StringTable.GetString(70749)
        Me.Bar4.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.Bar4.DockCol = 0
        Me.Bar4.DockRow = 0
        Me.Bar4.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.Bar4.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.statusTotalRecords)})
        Me.Bar4.OptionsBar.AllowQuickCustomization = False
        Me.Bar4.OptionsBar.DrawDragBorder = False
        Me.Bar4.OptionsBar.UseWholeRow = True
        Me.Bar4.Text = Global.[GlobalValueResources].StringTable.GetString(70749)
        '
        'statusTotalRecords
        '
        Me.statusTotalRecords.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.statusTotalRecords.Caption = Global.[GlobalValueResources].StringTable.GetString(97385)
        Me.statusTotalRecords.Id = 1
        Me.statusTotalRecords.LeftIndent = 15
        Me.statusTotalRecords.Name = Global.[GlobalValueResources].StringTable.GetString(97440)
        Me.statusTotalRecords.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(859, 24)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 632)
        Me.barDockControlBottom.Size = New System.Drawing.Size(859, 24)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 24)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 608)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(859, 24)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 608)
        '
        'ofdChooseFile
        '
        Me.ofdChooseFile.FileName = Global.[GlobalValueResources].StringTable.GetString(97477)
        '
        'lbFileColumns
        '
        Me.lbFileColumns.FormattingEnabled = True
        Me.lbFileColumns.ItemHeight = 14
        Me.lbFileColumns.Location = New System.Drawing.Point(13, 354)
        Me.lbFileColumns.Name = Global.[GlobalValueResources].StringTable.GetString(97508)
        Me.lbFileColumns.Size = New System.Drawing.Size(139, 200)
        Me.lbFileColumns.TabIndex = 12
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, 337)
        Me.Label1.Name = Global.[GlobalValueResources].StringTable.GetString(40212)
        Me.Label1.Size = New System.Drawing.Size(79, 14)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = Global.[GlobalValueResources].StringTable.GetString(97537)
        '
        'dgvFieldMapping
        '
        Me.dgvFieldMapping.AllowDrop = True
        Me.dgvFieldMapping.AllowUserToAddRows = False
        Me.dgvFieldMapping.AllowUserToDeleteRows = False
        Me.dgvFieldMapping.AllowUserToResizeColumns = False
        Me.dgvFieldMapping.AllowUserToResizeRows = False
        Me.dgvFieldMapping.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFieldMapping.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDatabaseFields, Me.colImportedField, Me.colColIndex})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font(Global.[GlobalValueResources].StringTable.GetString(2931), 8.25!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(53, Byte), Integer))
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvFieldMapping.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgvFieldMapping.Location = New System.Drawing.Point(196, 354)
        Me.dgvFieldMapping.MultiSelect = False
        Me.dgvFieldMapping.Name = Global.[GlobalValueResources].StringTable.GetString(97568)
        Me.dgvFieldMapping.ReadOnly = True
        Me.dgvFieldMapping.RowHeadersVisible = False
        Me.dgvFieldMapping.Size = New System.Drawing.Size(326, 200)
        Me.dgvFieldMapping.TabIndex = 22
        '
        'colDatabaseFields
        '
        Me.colDatabaseFields.HeaderText = Global.[GlobalValueResources].StringTable.GetString(97603)
        Me.colDatabaseFields.Name = Global.[GlobalValueResources].StringTable.GetString(97634)
        Me.colDatabaseFields.ReadOnly = True
        Me.colDatabaseFields.Width = 150
        '
        'colImportedField
        '
        Me.colImportedField.HeaderText = Global.[GlobalValueResources].StringTable.GetString(97669)
        Me.colImportedField.Name = Global.[GlobalValueResources].StringTable.GetString(97698)
        Me.colImportedField.ReadOnly = True
        Me.colImportedField.Width = 150
        '
        'colColIndex
        '
        Me.colColIndex.HeaderText = Global.[GlobalValueResources].StringTable.GetString(97731)
        Me.colColIndex.Name = Global.[GlobalValueResources].StringTable.GetString(97754)
        Me.colColIndex.ReadOnly = True
        Me.colColIndex.Visible = False
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Image = Global.Platinum.My.Resources.Button_Cancel
        Me.btnCancel.Location = New System.Drawing.Point(751, 585)
        Me.btnCancel.Name = Global.[GlobalValueResources].StringTable.GetString(57065)
        Me.btnCancel.Size = New System.Drawing.Size(86, 30)
        Me.btnCancel.TabIndex = 116
        Me.btnCancel.Text = Global.[GlobalValueResources].StringTable.GetString(40564)
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Image = Global.Platinum.My.Resources.Button_Accept
        Me.btnSave.Location = New System.Drawing.Point(554, 585)
        Me.btnSave.Name = Global.[GlobalValueResources].StringTable.GetString(57092)
        Me.btnSave.Size = New System.Drawing.Size(177, 30)
        Me.btnSave.TabIndex = 115
        Me.btnSave.Text = Global.[GlobalValueResources].StringTable.GetString(97777)
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.ColumnHeadersVisible = False
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column8, Me.Column9, Me.Column10, Me.Column11, Me.Column12, Me.Column13, Me.Column14, Me.Column15, Me.Column16, Me.Column17, Me.Column18, Me.Column19, Me.Column20, Me.Column21, Me.Column22, Me.Column23, Me.Column24, Me.Column25, Me.Column26, Me.Column27, Me.Column28, Me.Column29, Me.Column30, Me.Column31, Me.Column32, Me.Column33, Me.Column34, Me.Column35, Me.Column36, Me.Column37, Me.Column38, Me.Column39, Me.Column40, Me.Column41, Me.Column42, Me.Column43, Me.Column44})
        Me.DataGridView1.Location = New System.Drawing.Point(12, 30)
        Me.DataGridView1.Name = Global.[GlobalValueResources].StringTable.GetString(97830)
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.Size = New System.Drawing.Size(825, 293)
        Me.DataGridView1.TabIndex = 121
        '
        'Column1
        '
        Me.Column1.HeaderText = Global.[GlobalValueResources].StringTable.GetString(97857)
        Me.Column1.Name = Global.[GlobalValueResources].StringTable.GetString(97857)
        '
        'Column2
        '
        Me.Column2.HeaderText = Global.[GlobalValueResources].StringTable.GetString(97872)
        Me.Column2.Name = Global.[GlobalValueResources].StringTable.GetString(97872)
        '
        'Column3
        '
        Me.Column3.HeaderText = Global.[GlobalValueResources].StringTable.GetString(97887)
        Me.Column3.Name = Global.[GlobalValueResources].StringTable.GetString(97887)
        '
        'Column4
        '
        Me.Column4.HeaderText = Global.[GlobalValueResources].StringTable.GetString(97902)
        Me.Column4.Name = Global.[GlobalValueResources].StringTable.GetString(97902)
        '
        'Column5
        '
        Me.Column5.HeaderText = Global.[GlobalValueResources].StringTable.GetString(97917)
        Me.Column5.Name = Global.[GlobalValueResources].StringTable.GetString(97917)
        '
        'Column6
        '
        Me.Column6.HeaderText = Global.[GlobalValueResources].StringTable.GetString(97932)
        Me.Column6.Name = Global.[GlobalValueResources].StringTable.GetString(97932)
        '
        'Column7
        '
        Me.Column7.HeaderText = Global.[GlobalValueResources].StringTable.GetString(97947)
        Me.Column7.Name = Global.[GlobalValueResources].StringTable.GetString(97947)
        '
        'Column8
        '
        Me.Column8.HeaderText = Global.[GlobalValueResources].StringTable.GetString(97962)
        Me.Column8.Name = Global.[GlobalValueResources].StringTable.GetString(97962)
        '
        'Column9
        '
        Me.Column9.HeaderText = Global.[GlobalValueResources].StringTable.GetString(97977)
        Me.Column9.Name = Global.[GlobalValueResources].StringTable.GetString(97977)
        '
        'Column10
        '
        Me.Column10.HeaderText = Global.[GlobalValueResources].StringTable.GetString(97992)
        Me.Column10.Name = Global.[GlobalValueResources].StringTable.GetString(97992)
        '
        'Column11
        '
        Me.Column11.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98009)
        Me.Column11.Name = Global.[GlobalValueResources].StringTable.GetString(98009)
        '
        'Column12
        '
        Me.Column12.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98026)
        Me.Column12.Name = Global.[GlobalValueResources].StringTable.GetString(98026)
        '
        'Column13
        '
        Me.Column13.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98043)
        Me.Column13.Name = Global.[GlobalValueResources].StringTable.GetString(98043)
        '
        'Column14
        '
        Me.Column14.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98060)
        Me.Column14.Name = Global.[GlobalValueResources].StringTable.GetString(98060)
        '
        'Column15
        '
        Me.Column15.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98077)
        Me.Column15.Name = Global.[GlobalValueResources].StringTable.GetString(98077)
        '
        'Column16
        '
        Me.Column16.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98094)
        Me.Column16.Name = Global.[GlobalValueResources].StringTable.GetString(98094)
        '
        'Column17
        '
        Me.Column17.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98111)
        Me.Column17.Name = Global.[GlobalValueResources].StringTable.GetString(98111)
        '
        'Column18
        '
        Me.Column18.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98128)
        Me.Column18.Name = Global.[GlobalValueResources].StringTable.GetString(98128)
        '
        'Column19
        '
        Me.Column19.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98145)
        Me.Column19.Name = Global.[GlobalValueResources].StringTable.GetString(98145)
        '
        'Column20
        '
        Me.Column20.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98162)
        Me.Column20.Name = Global.[GlobalValueResources].StringTable.GetString(98162)
        '
        'Column21
        '
        Me.Column21.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98179)
        Me.Column21.Name = Global.[GlobalValueResources].StringTable.GetString(98179)
        '
        'Column22
        '
        Me.Column22.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98196)
        Me.Column22.Name = Global.[GlobalValueResources].StringTable.GetString(98196)
        '
        'Column23
        '
        Me.Column23.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98213)
        Me.Column23.Name = Global.[GlobalValueResources].StringTable.GetString(98213)
        '
        'Column24
        '
        Me.Column24.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98230)
        Me.Column24.Name = Global.[GlobalValueResources].StringTable.GetString(98230)
        '
        'Column25
        '
        Me.Column25.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98247)
        Me.Column25.Name = Global.[GlobalValueResources].StringTable.GetString(98247)
        '
        'Column26
        '
        Me.Column26.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98264)
        Me.Column26.Name = Global.[GlobalValueResources].StringTable.GetString(98264)
        '
        'Column27
        '
        Me.Column27.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98281)
        Me.Column27.Name = Global.[GlobalValueResources].StringTable.GetString(98281)
        '
        'Column28
        '
        Me.Column28.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98298)
        Me.Column28.Name = Global.[GlobalValueResources].StringTable.GetString(98298)
        '
        'Column29
        '
        Me.Column29.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98315)
        Me.Column29.Name = Global.[GlobalValueResources].StringTable.GetString(98315)
        '
        'Column30
        '
        Me.Column30.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98332)
        Me.Column30.Name = Global.[GlobalValueResources].StringTable.GetString(98332)
        '
        'Column31
        '
        Me.Column31.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98349)
        Me.Column31.Name = Global.[GlobalValueResources].StringTable.GetString(98349)
        '
        'Column32
        '
        Me.Column32.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98366)
        Me.Column32.Name = Global.[GlobalValueResources].StringTable.GetString(98366)
        '
        'Column33
        '
        Me.Column33.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98383)
        Me.Column33.Name = Global.[GlobalValueResources].StringTable.GetString(98383)
        '
        'Column34
        '
        Me.Column34.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98400)
        Me.Column34.Name = Global.[GlobalValueResources].StringTable.GetString(98400)
        '
        'Column35
        '
        Me.Column35.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98417)
        Me.Column35.Name = Global.[GlobalValueResources].StringTable.GetString(98417)
        '
        'Column36
        '
        Me.Column36.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98434)
        Me.Column36.Name = Global.[GlobalValueResources].StringTable.GetString(98434)
        '
        'Column37
        '
        Me.Column37.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98451)
        Me.Column37.Name = Global.[GlobalValueResources].StringTable.GetString(98451)
        '
        'Column38
        '
        Me.Column38.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98468)
        Me.Column38.Name = Global.[GlobalValueResources].StringTable.GetString(98468)
        '
        'Column39
        '
        Me.Column39.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98485)
        Me.Column39.Name = Global.[GlobalValueResources].StringTable.GetString(98485)
        '
        'Column40
        '
        Me.Column40.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98502)
        Me.Column40.Name = Global.[GlobalValueResources].StringTable.GetString(98502)
        '
        'Column41
        '
        Me.Column41.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98519)
        Me.Column41.Name = Global.[GlobalValueResources].StringTable.GetString(98519)
        '
        'Column42
        '
        Me.Column42.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98536)
        Me.Column42.Name = Global.[GlobalValueResources].StringTable.GetString(98536)
        '
        'Column43
        '
        Me.Column43.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98553)
        Me.Column43.Name = Global.[GlobalValueResources].StringTable.GetString(98553)
        '
        'Column44
        '
        Me.Column44.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98570)
        Me.Column44.Name = Global.[GlobalValueResources].StringTable.GetString(98570)
        '
        'gcImportOptions
        '
        Me.gcImportOptions.Controls.Add(Me.optAppend)
        Me.gcImportOptions.Controls.Add(Me.optInsert)
        Me.gcImportOptions.Location = New System.Drawing.Point(554, 459)
        Me.gcImportOptions.Name = Global.[GlobalValueResources].StringTable.GetString(98587)
        Me.gcImportOptions.Size = New System.Drawing.Size(283, 95)
        Me.gcImportOptions.TabIndex = 126
        Me.gcImportOptions.Text = Global.[GlobalValueResources].StringTable.GetString(98618)
        '
        'optAppend
        '
        Me.optAppend.AutoSize = True
        Me.optAppend.Location = New System.Drawing.Point(16, 59)
        Me.optAppend.Name = Global.[GlobalValueResources].StringTable.GetString(98647)
        Me.optAppend.Size = New System.Drawing.Size(163, 18)
        Me.optAppend.TabIndex = 1
        Me.optAppend.TabStop = True
        Me.optAppend.Text = Global.[GlobalValueResources].StringTable.GetString(98666)
        Me.optAppend.UseVisualStyleBackColor = True
        '
        'optInsert
        '
        Me.optInsert.AutoSize = True
        Me.optInsert.Location = New System.Drawing.Point(16, 35)
        Me.optInsert.Name = Global.[GlobalValueResources].StringTable.GetString(98727)
        Me.optInsert.Size = New System.Drawing.Size(193, 18)
        Me.optInsert.TabIndex = 0
        Me.optInsert.TabStop = True
        Me.optInsert.Text = Global.[GlobalValueResources].StringTable.GetString(98746)
        Me.optInsert.UseVisualStyleBackColor = True
        '
        'Appearance
        '
        Me.Appearance.Font = New System.Drawing.Font(Global.[GlobalValueResources].StringTable.GetString(2931), 8.25!)
        Me.Appearance.Options.UseFont = True
        '
        'frmImport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(859, 656)
        Me.Controls.Add(Me.gcImportOptions)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.dgvFieldMapping)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbFileColumns)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Icon = CType(resources.GetObject(Global.[GlobalValueResources].StringTable.GetString(40575)), System.Drawing.Icon)
        Me.Name = Global.[GlobalValueResources].StringTable.GetString(98811)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = Global.[GlobalValueResources].StringTable.GetString(98830)
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFieldMapping, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcImportOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcImportOptions.ResumeLayout(False)
        Me.gcImportOptions.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
