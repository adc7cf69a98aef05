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
        Me.barManager = New DevExpress.XtraBars.BarManager(Me.components)
        Me.bar1 = New DevExpress.XtraBars.Bar
        Me.barbtnLoadText = New DevExpress.XtraBars.BarButtonItem
        Me.bar2 = New DevExpress.XtraBars.Bar
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.OpenFileDialog3 = New System.Windows.Forms.OpenFileDialog
        Me.lstToFields = New System.Windows.Forms.ListBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.dgvFields = New System.Windows.Forms.DataGridView
        Me.FieldName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FromTextFile = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToPlatinumTable = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.simpleButton3 = New DevExpress.XtraEditors.SimpleButton
        Me.simpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.dataGridView4 = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn90 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn91 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn92 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn93 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn94 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn95 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn96 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn97 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn98 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn99 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn100 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn101 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn102 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn103 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn104 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn105 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn106 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn107 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn108 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn109 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn110 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn111 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn112 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn113 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn114 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn115 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn116 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn117 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn118 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn119 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn120 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn121 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn122 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn123 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn124 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn125 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn126 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn127 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn128 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn129 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn130 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn131 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn132 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn133 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.radioButton4 = New System.Windows.Forms.RadioButton
        Me.radioButton3 = New System.Windows.Forms.RadioButton
        CType(Me.barManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFields, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataGridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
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
        'barManager
        '
        Me.barManager.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.bar1, Me.bar2})
        Me.barManager.DockControls.Add(Me.barDockControlTop)
        Me.barManager.DockControls.Add(Me.barDockControlBottom)
        Me.barManager.DockControls.Add(Me.barDockControlLeft)
        Me.barManager.DockControls.Add(Me.barDockControlRight)
        Me.barManager.Form = Me
        Me.barManager.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.barbtnLoadText, Me.BarStaticItem1})
        Me.barManager.MaxItemId = 2
        Me.barManager.StatusBar = Me.bar2
        '
        'bar1
        '
        Me.bar1.BarName = Global.[GlobalValueResources].StringTable.GetString(97320)
        Me.bar1.DockCol = 0
        Me.bar1.DockRow = 0
        Me.bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barbtnLoadText)})
        Me.bar1.OptionsBar.AllowQuickCustomization = False
        Me.bar1.OptionsBar.DisableCustomization = True
        Me.bar1.OptionsBar.DrawDragBorder = False
        Me.bar1.OptionsBar.UseWholeRow = True
        Me.bar1.Text = Global.[GlobalValueResources].StringTable.GetString(97320)
        '
        'barbtnLoadText
        '
        Me.barbtnLoadText.Caption = Global.[GlobalValueResources].StringTable.GetString(97331)
        Me.barbtnLoadText.Id = 0
        Me.barbtnLoadText.Name = Global.[GlobalValueResources].StringTable.GetString(97366)
        '
        'bar2
        '
        Me.bar2.BarName = Global.[GlobalValueResources].StringTable.GetString(70749)
        Me.bar2.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.bar2.DockCol = 0
        Me.bar2.DockRow = 0
        Me.bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarStaticItem1)})
        Me.bar2.OptionsBar.AllowQuickCustomization = False
        Me.bar2.OptionsBar.DrawDragBorder = False
        Me.bar2.OptionsBar.UseWholeRow = True
        Me.bar2.Text = Global.[GlobalValueResources].StringTable.GetString(70749)
        '
        'BarStaticItem1
        '
        Me.BarStaticItem1.Border = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.BarStaticItem1.Caption = Global.[GlobalValueResources].StringTable.GetString(97385)
        Me.BarStaticItem1.Id = 1
        Me.BarStaticItem1.LeftIndent = 15
        Me.BarStaticItem1.Name = Global.[GlobalValueResources].StringTable.GetString(97440)
        Me.BarStaticItem1.TextAlignment = System.Drawing.StringAlignment.Near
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
        'OpenFileDialog3
        '
        Me.OpenFileDialog3.FileName = Global.[GlobalValueResources].StringTable.GetString(97477)
        '
        'lstToFields
        '
        Me.lstToFields.FormattingEnabled = True
        Me.lstToFields.ItemHeight = 14
        Me.lstToFields.Location = New System.Drawing.Point(13, 354)
        Me.lstToFields.Name = Global.[GlobalValueResources].StringTable.GetString(97508)
        Me.lstToFields.Size = New System.Drawing.Size(139, 200)
        Me.lstToFields.TabIndex = 12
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
        'dgvFields
        '
        Me.dgvFields.AllowDrop = True
        Me.dgvFields.AllowUserToAddRows = False
        Me.dgvFields.AllowUserToDeleteRows = False
        Me.dgvFields.AllowUserToResizeColumns = False
        Me.dgvFields.AllowUserToResizeRows = False
        Me.dgvFields.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFields.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FieldName, Me.FromTextFile, Me.ToPlatinumTable})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font(Global.[GlobalValueResources].StringTable.GetString(2931), 8.25!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(53, Byte), Integer))
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvFields.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgvFields.Location = New System.Drawing.Point(196, 354)
        Me.dgvFields.MultiSelect = False
        Me.dgvFields.Name = Global.[GlobalValueResources].StringTable.GetString(97568)
        Me.dgvFields.ReadOnly = True
        Me.dgvFields.RowHeadersVisible = False
        Me.dgvFields.Size = New System.Drawing.Size(326, 200)
        Me.dgvFields.TabIndex = 22
        '
        'FieldName
        '
        Me.FieldName.HeaderText = Global.[GlobalValueResources].StringTable.GetString(97603)
        Me.FieldName.Name = Global.[GlobalValueResources].StringTable.GetString(97634)
        Me.FieldName.ReadOnly = True
        Me.FieldName.Width = 150
        '
        'FromTextFile
        '
        Me.FromTextFile.HeaderText = Global.[GlobalValueResources].StringTable.GetString(97669)
        Me.FromTextFile.Name = Global.[GlobalValueResources].StringTable.GetString(97698)
        Me.FromTextFile.ReadOnly = True
        Me.FromTextFile.Width = 150
        '
        'ToPlatinumTable
        '
        Me.ToPlatinumTable.HeaderText = Global.[GlobalValueResources].StringTable.GetString(97731)
        Me.ToPlatinumTable.Name = Global.[GlobalValueResources].StringTable.GetString(97754)
        Me.ToPlatinumTable.ReadOnly = True
        Me.ToPlatinumTable.Visible = False
        '
        'simpleButton3
        '
        Me.simpleButton3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.simpleButton3.Image = Global.Platinum.My.Resources.Button_Cancel
        Me.simpleButton3.Location = New System.Drawing.Point(751, 585)
        Me.simpleButton3.Name = Global.[GlobalValueResources].StringTable.GetString(57065)
        Me.simpleButton3.Size = New System.Drawing.Size(86, 30)
        Me.simpleButton3.TabIndex = 116
        Me.simpleButton3.Text = Global.[GlobalValueResources].StringTable.GetString(40564)
        '
        'simpleButton2
        '
        Me.simpleButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.simpleButton2.Image = Global.Platinum.My.Resources.Button_Accept
        Me.simpleButton2.Location = New System.Drawing.Point(554, 585)
        Me.simpleButton2.Name = Global.[GlobalValueResources].StringTable.GetString(57092)
        Me.simpleButton2.Size = New System.Drawing.Size(177, 30)
        Me.simpleButton2.TabIndex = 115
        Me.simpleButton2.Text = Global.[GlobalValueResources].StringTable.GetString(97777)
        '
        'dataGridView4
        '
        Me.dataGridView4.AllowUserToAddRows = False
        Me.dataGridView4.AllowUserToDeleteRows = False
        Me.dataGridView4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dataGridView4.ColumnHeadersVisible = False
        Me.dataGridView4.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn90, Me.DataGridViewTextBoxColumn91, Me.DataGridViewTextBoxColumn92, Me.DataGridViewTextBoxColumn93, Me.DataGridViewTextBoxColumn94, Me.DataGridViewTextBoxColumn95, Me.DataGridViewTextBoxColumn96, Me.DataGridViewTextBoxColumn97, Me.DataGridViewTextBoxColumn98, Me.DataGridViewTextBoxColumn99, Me.DataGridViewTextBoxColumn100, Me.DataGridViewTextBoxColumn101, Me.DataGridViewTextBoxColumn102, Me.DataGridViewTextBoxColumn103, Me.DataGridViewTextBoxColumn104, Me.DataGridViewTextBoxColumn105, Me.DataGridViewTextBoxColumn106, Me.DataGridViewTextBoxColumn107, Me.DataGridViewTextBoxColumn108, Me.DataGridViewTextBoxColumn109, Me.DataGridViewTextBoxColumn110, Me.DataGridViewTextBoxColumn111, Me.DataGridViewTextBoxColumn112, Me.DataGridViewTextBoxColumn113, Me.DataGridViewTextBoxColumn114, Me.DataGridViewTextBoxColumn115, Me.DataGridViewTextBoxColumn116, Me.DataGridViewTextBoxColumn117, Me.DataGridViewTextBoxColumn118, Me.DataGridViewTextBoxColumn119, Me.DataGridViewTextBoxColumn120, Me.DataGridViewTextBoxColumn121, Me.DataGridViewTextBoxColumn122, Me.DataGridViewTextBoxColumn123, Me.DataGridViewTextBoxColumn124, Me.DataGridViewTextBoxColumn125, Me.DataGridViewTextBoxColumn126, Me.DataGridViewTextBoxColumn127, Me.DataGridViewTextBoxColumn128, Me.DataGridViewTextBoxColumn129, Me.DataGridViewTextBoxColumn130, Me.DataGridViewTextBoxColumn131, Me.DataGridViewTextBoxColumn132, Me.DataGridViewTextBoxColumn133})
        Me.dataGridView4.Location = New System.Drawing.Point(12, 30)
        Me.dataGridView4.Name = Global.[GlobalValueResources].StringTable.GetString(97830)
        Me.dataGridView4.RowHeadersVisible = False
        Me.dataGridView4.Size = New System.Drawing.Size(825, 293)
        Me.dataGridView4.TabIndex = 121
        '
        'DataGridViewTextBoxColumn90
        '
        Me.DataGridViewTextBoxColumn90.HeaderText = Global.[GlobalValueResources].StringTable.GetString(97857)
        Me.DataGridViewTextBoxColumn90.Name = Global.[GlobalValueResources].StringTable.GetString(97857)
        '
        'DataGridViewTextBoxColumn91
        '
        Me.DataGridViewTextBoxColumn91.HeaderText = Global.[GlobalValueResources].StringTable.GetString(97872)
        Me.DataGridViewTextBoxColumn91.Name = Global.[GlobalValueResources].StringTable.GetString(97872)
        '
        'DataGridViewTextBoxColumn92
        '
        Me.DataGridViewTextBoxColumn92.HeaderText = Global.[GlobalValueResources].StringTable.GetString(97887)
        Me.DataGridViewTextBoxColumn92.Name = Global.[GlobalValueResources].StringTable.GetString(97887)
        '
        'DataGridViewTextBoxColumn93
        '
        Me.DataGridViewTextBoxColumn93.HeaderText = Global.[GlobalValueResources].StringTable.GetString(97902)
        Me.DataGridViewTextBoxColumn93.Name = Global.[GlobalValueResources].StringTable.GetString(97902)
        '
        'DataGridViewTextBoxColumn94
        '
        Me.DataGridViewTextBoxColumn94.HeaderText = Global.[GlobalValueResources].StringTable.GetString(97917)
        Me.DataGridViewTextBoxColumn94.Name = Global.[GlobalValueResources].StringTable.GetString(97917)
        '
        'DataGridViewTextBoxColumn95
        '
        Me.DataGridViewTextBoxColumn95.HeaderText = Global.[GlobalValueResources].StringTable.GetString(97932)
        Me.DataGridViewTextBoxColumn95.Name = Global.[GlobalValueResources].StringTable.GetString(97932)
        '
        'DataGridViewTextBoxColumn96
        '
        Me.DataGridViewTextBoxColumn96.HeaderText = Global.[GlobalValueResources].StringTable.GetString(97947)
        Me.DataGridViewTextBoxColumn96.Name = Global.[GlobalValueResources].StringTable.GetString(97947)
        '
        'DataGridViewTextBoxColumn97
        '
        Me.DataGridViewTextBoxColumn97.HeaderText = Global.[GlobalValueResources].StringTable.GetString(97962)
        Me.DataGridViewTextBoxColumn97.Name = Global.[GlobalValueResources].StringTable.GetString(97962)
        '
        'DataGridViewTextBoxColumn98
        '
        Me.DataGridViewTextBoxColumn98.HeaderText = Global.[GlobalValueResources].StringTable.GetString(97977)
        Me.DataGridViewTextBoxColumn98.Name = Global.[GlobalValueResources].StringTable.GetString(97977)
        '
        'DataGridViewTextBoxColumn99
        '
        Me.DataGridViewTextBoxColumn99.HeaderText = Global.[GlobalValueResources].StringTable.GetString(97992)
        Me.DataGridViewTextBoxColumn99.Name = Global.[GlobalValueResources].StringTable.GetString(97992)
        '
        'DataGridViewTextBoxColumn100
        '
        Me.DataGridViewTextBoxColumn100.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98009)
        Me.DataGridViewTextBoxColumn100.Name = Global.[GlobalValueResources].StringTable.GetString(98009)
        '
        'DataGridViewTextBoxColumn101
        '
        Me.DataGridViewTextBoxColumn101.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98026)
        Me.DataGridViewTextBoxColumn101.Name = Global.[GlobalValueResources].StringTable.GetString(98026)
        '
        'DataGridViewTextBoxColumn102
        '
        Me.DataGridViewTextBoxColumn102.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98043)
        Me.DataGridViewTextBoxColumn102.Name = Global.[GlobalValueResources].StringTable.GetString(98043)
        '
        'DataGridViewTextBoxColumn103
        '
        Me.DataGridViewTextBoxColumn103.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98060)
        Me.DataGridViewTextBoxColumn103.Name = Global.[GlobalValueResources].StringTable.GetString(98060)
        '
        'DataGridViewTextBoxColumn104
        '
        Me.DataGridViewTextBoxColumn104.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98077)
        Me.DataGridViewTextBoxColumn104.Name = Global.[GlobalValueResources].StringTable.GetString(98077)
        '
        'DataGridViewTextBoxColumn105
        '
        Me.DataGridViewTextBoxColumn105.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98094)
        Me.DataGridViewTextBoxColumn105.Name = Global.[GlobalValueResources].StringTable.GetString(98094)
        '
        'DataGridViewTextBoxColumn106
        '
        Me.DataGridViewTextBoxColumn106.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98111)
        Me.DataGridViewTextBoxColumn106.Name = Global.[GlobalValueResources].StringTable.GetString(98111)
        '
        'DataGridViewTextBoxColumn107
        '
        Me.DataGridViewTextBoxColumn107.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98128)
        Me.DataGridViewTextBoxColumn107.Name = Global.[GlobalValueResources].StringTable.GetString(98128)
        '
        'DataGridViewTextBoxColumn108
        '
        Me.DataGridViewTextBoxColumn108.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98145)
        Me.DataGridViewTextBoxColumn108.Name = Global.[GlobalValueResources].StringTable.GetString(98145)
        '
        'DataGridViewTextBoxColumn109
        '
        Me.DataGridViewTextBoxColumn109.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98162)
        Me.DataGridViewTextBoxColumn109.Name = Global.[GlobalValueResources].StringTable.GetString(98162)
        '
        'DataGridViewTextBoxColumn110
        '
        Me.DataGridViewTextBoxColumn110.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98179)
        Me.DataGridViewTextBoxColumn110.Name = Global.[GlobalValueResources].StringTable.GetString(98179)
        '
        'DataGridViewTextBoxColumn111
        '
        Me.DataGridViewTextBoxColumn111.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98196)
        Me.DataGridViewTextBoxColumn111.Name = Global.[GlobalValueResources].StringTable.GetString(98196)
        '
        'DataGridViewTextBoxColumn112
        '
        Me.DataGridViewTextBoxColumn112.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98213)
        Me.DataGridViewTextBoxColumn112.Name = Global.[GlobalValueResources].StringTable.GetString(98213)
        '
        'DataGridViewTextBoxColumn113
        '
        Me.DataGridViewTextBoxColumn113.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98230)
        Me.DataGridViewTextBoxColumn113.Name = Global.[GlobalValueResources].StringTable.GetString(98230)
        '
        'DataGridViewTextBoxColumn114
        '
        Me.DataGridViewTextBoxColumn114.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98247)
        Me.DataGridViewTextBoxColumn114.Name = Global.[GlobalValueResources].StringTable.GetString(98247)
        '
        'DataGridViewTextBoxColumn115
        '
        Me.DataGridViewTextBoxColumn115.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98264)
        Me.DataGridViewTextBoxColumn115.Name = Global.[GlobalValueResources].StringTable.GetString(98264)
        '
        'DataGridViewTextBoxColumn116
        '
        Me.DataGridViewTextBoxColumn116.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98281)
        Me.DataGridViewTextBoxColumn116.Name = Global.[GlobalValueResources].StringTable.GetString(98281)
        '
        'DataGridViewTextBoxColumn117
        '
        Me.DataGridViewTextBoxColumn117.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98298)
        Me.DataGridViewTextBoxColumn117.Name = Global.[GlobalValueResources].StringTable.GetString(98298)
        '
        'DataGridViewTextBoxColumn118
        '
        Me.DataGridViewTextBoxColumn118.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98315)
        Me.DataGridViewTextBoxColumn118.Name = Global.[GlobalValueResources].StringTable.GetString(98315)
        '
        'DataGridViewTextBoxColumn119
        '
        Me.DataGridViewTextBoxColumn119.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98332)
        Me.DataGridViewTextBoxColumn119.Name = Global.[GlobalValueResources].StringTable.GetString(98332)
        '
        'DataGridViewTextBoxColumn120
        '
        Me.DataGridViewTextBoxColumn120.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98349)
        Me.DataGridViewTextBoxColumn120.Name = Global.[GlobalValueResources].StringTable.GetString(98349)
        '
        'DataGridViewTextBoxColumn121
        '
        Me.DataGridViewTextBoxColumn121.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98366)
        Me.DataGridViewTextBoxColumn121.Name = Global.[GlobalValueResources].StringTable.GetString(98366)
        '
        'DataGridViewTextBoxColumn122
        '
        Me.DataGridViewTextBoxColumn122.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98383)
        Me.DataGridViewTextBoxColumn122.Name = Global.[GlobalValueResources].StringTable.GetString(98383)
        '
        'DataGridViewTextBoxColumn123
        '
        Me.DataGridViewTextBoxColumn123.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98400)
        Me.DataGridViewTextBoxColumn123.Name = Global.[GlobalValueResources].StringTable.GetString(98400)
        '
        'DataGridViewTextBoxColumn124
        '
        Me.DataGridViewTextBoxColumn124.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98417)
        Me.DataGridViewTextBoxColumn124.Name = Global.[GlobalValueResources].StringTable.GetString(98417)
        '
        'DataGridViewTextBoxColumn125
        '
        Me.DataGridViewTextBoxColumn125.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98434)
        Me.DataGridViewTextBoxColumn125.Name = Global.[GlobalValueResources].StringTable.GetString(98434)
        '
        'DataGridViewTextBoxColumn126
        '
        Me.DataGridViewTextBoxColumn126.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98451)
        Me.DataGridViewTextBoxColumn126.Name = Global.[GlobalValueResources].StringTable.GetString(98451)
        '
        'DataGridViewTextBoxColumn127
        '
        Me.DataGridViewTextBoxColumn127.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98468)
        Me.DataGridViewTextBoxColumn127.Name = Global.[GlobalValueResources].StringTable.GetString(98468)
        '
        'DataGridViewTextBoxColumn128
        '
        Me.DataGridViewTextBoxColumn128.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98485)
        Me.DataGridViewTextBoxColumn128.Name = Global.[GlobalValueResources].StringTable.GetString(98485)
        '
        'DataGridViewTextBoxColumn129
        '
        Me.DataGridViewTextBoxColumn129.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98502)
        Me.DataGridViewTextBoxColumn129.Name = Global.[GlobalValueResources].StringTable.GetString(98502)
        '
        'DataGridViewTextBoxColumn130
        '
        Me.DataGridViewTextBoxColumn130.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98519)
        Me.DataGridViewTextBoxColumn130.Name = Global.[GlobalValueResources].StringTable.GetString(98519)
        '
        'DataGridViewTextBoxColumn131
        '
        Me.DataGridViewTextBoxColumn131.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98536)
        Me.DataGridViewTextBoxColumn131.Name = Global.[GlobalValueResources].StringTable.GetString(98536)
        '
        'DataGridViewTextBoxColumn132
        '
        Me.DataGridViewTextBoxColumn132.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98553)
        Me.DataGridViewTextBoxColumn132.Name = Global.[GlobalValueResources].StringTable.GetString(98553)
        '
        'DataGridViewTextBoxColumn133
        '
        Me.DataGridViewTextBoxColumn133.HeaderText = Global.[GlobalValueResources].StringTable.GetString(98570)
        Me.DataGridViewTextBoxColumn133.Name = Global.[GlobalValueResources].StringTable.GetString(98570)
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.radioButton4)
        Me.GroupControl3.Controls.Add(Me.radioButton3)
        Me.GroupControl3.Location = New System.Drawing.Point(554, 459)
        Me.GroupControl3.Name = Global.[GlobalValueResources].StringTable.GetString(98587)
        Me.GroupControl3.Size = New System.Drawing.Size(283, 95)
        Me.GroupControl3.TabIndex = 126
        Me.GroupControl3.Text = Global.[GlobalValueResources].StringTable.GetString(98618)
        '
        'radioButton4
        '
        Me.radioButton4.AutoSize = True
        Me.radioButton4.Location = New System.Drawing.Point(16, 59)
        Me.radioButton4.Name = Global.[GlobalValueResources].StringTable.GetString(98647)
        Me.radioButton4.Size = New System.Drawing.Size(163, 18)
        Me.radioButton4.TabIndex = 1
        Me.radioButton4.TabStop = True
        Me.radioButton4.Text = Global.[GlobalValueResources].StringTable.GetString(98666)
        Me.radioButton4.UseVisualStyleBackColor = True
        '
        'radioButton3
        '
        Me.radioButton3.AutoSize = True
        Me.radioButton3.Location = New System.Drawing.Point(16, 35)
        Me.radioButton3.Name = Global.[GlobalValueResources].StringTable.GetString(98727)
        Me.radioButton3.Size = New System.Drawing.Size(193, 18)
        Me.radioButton3.TabIndex = 0
        Me.radioButton3.TabStop = True
        Me.radioButton3.Text = Global.[GlobalValueResources].StringTable.GetString(98746)
        Me.radioButton3.UseVisualStyleBackColor = True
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
        Me.Controls.Add(Me.GroupControl3)
        Me.Controls.Add(Me.dataGridView4)
        Me.Controls.Add(Me.simpleButton3)
        Me.Controls.Add(Me.simpleButton2)
        Me.Controls.Add(Me.dgvFields)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lstToFields)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Icon = CType(resources.GetObject(Global.[GlobalValueResources].StringTable.GetString(40575)), System.Drawing.Icon)
        Me.Name = Global.[GlobalValueResources].StringTable.GetString(98811)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = Global.[GlobalValueResources].StringTable.GetString(98830)
        CType(Me.barManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFields, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataGridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
