Partial Public Class frmUsers
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUsers))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.cmdClearPwd = New DevExpress.XtraEditors.SimpleButton
        Me.txtUsrPassword = New System.Windows.Forms.TextBox
        Me.btnSignature = New System.Windows.Forms.Button
        Me.txtTelExt = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtUsrID = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.txtUsrDesignation = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.chlstDb = New System.Windows.Forms.CheckedListBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.chlstSBU = New System.Windows.Forms.CheckedListBox
        Me.ctxtMRes2BankAcc = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.ctxtMRes2PhoneOff = New System.Windows.Forms.MaskedTextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.ctxtMRes1PhoneOff = New System.Windows.Forms.MaskedTextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.ctxtMZoneCode = New System.Windows.Forms.MaskedTextBox
        Me.ctxtMAddr1 = New System.Windows.Forms.TextBox
        Me.ctxtMCivicNo = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.ctxtMUnitNo = New System.Windows.Forms.MaskedTextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.ctxtMLevelNo = New System.Windows.Forms.MaskedTextBox
        Me.chkSame = New System.Windows.Forms.CheckBox
        Me.cboMCity = New System.Windows.Forms.ComboBox
        Me.txtMZip = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.ctxtMRes2PhoneMobile = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.txtMRes2Email = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.txtRem = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.uixGrid = New DevExpress.XtraGrid.GridControl
        Me.uixView = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.clmBankIDNew = New DevExpress.XtraGrid.Columns.GridColumn
        Me.clmBankNew = New DevExpress.XtraGrid.Columns.GridColumn
        Me.clmBankAccNoNew = New DevExpress.XtraGrid.Columns.GridColumn
        Me.clmBankAccNameNew = New DevExpress.XtraGrid.Columns.GridColumn
        Me.tmpBankID = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnAddNew = New System.Windows.Forms.Button
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.uixGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uixView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(200, 19)
        Me.TabControl1.Location = New System.Drawing.Point(30, 59)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(623, 424)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 56
        Me.TabControl1.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.cmdClearPwd)
        Me.TabPage1.Controls.Add(Me.txtUsrPassword)
        Me.TabPage1.Controls.Add(Me.btnSignature)
        Me.TabPage1.Controls.Add(Me.txtTelExt)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.txtUsrID)
        Me.TabPage1.Controls.Add(Me.Label46)
        Me.TabPage1.Controls.Add(Me.txtUsrDesignation)
        Me.TabPage1.Controls.Add(Me.Label45)
        Me.TabPage1.Controls.Add(Me.Label47)
        Me.TabPage1.Controls.Add(Me.chlstDb)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.chlstSBU)
        Me.TabPage1.Controls.Add(Me.ctxtMRes2BankAcc)
        Me.TabPage1.Controls.Add(Me.Label35)
        Me.TabPage1.Controls.Add(Me.Label36)
        Me.TabPage1.Controls.Add(Me.ctxtMRes2PhoneOff)
        Me.TabPage1.Controls.Add(Me.Label37)
        Me.TabPage1.Controls.Add(Me.ctxtMRes1PhoneOff)
        Me.TabPage1.Controls.Add(Me.Label38)
        Me.TabPage1.Controls.Add(Me.ctxtMZoneCode)
        Me.TabPage1.Controls.Add(Me.ctxtMAddr1)
        Me.TabPage1.Controls.Add(Me.ctxtMCivicNo)
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.TabPage1.Controls.Add(Me.Label28)
        Me.TabPage1.Controls.Add(Me.ctxtMUnitNo)
        Me.TabPage1.Controls.Add(Me.Label31)
        Me.TabPage1.Controls.Add(Me.ctxtMLevelNo)
        Me.TabPage1.Controls.Add(Me.chkSame)
        Me.TabPage1.Controls.Add(Me.cboMCity)
        Me.TabPage1.Controls.Add(Me.txtMZip)
        Me.TabPage1.Controls.Add(Me.Label43)
        Me.TabPage1.Controls.Add(Me.Label42)
        Me.TabPage1.Controls.Add(Me.ctxtMRes2PhoneMobile)
        Me.TabPage1.Controls.Add(Me.Label40)
        Me.TabPage1.Controls.Add(Me.Label48)
        Me.TabPage1.Controls.Add(Me.txtMRes2Email)
        Me.TabPage1.Controls.Add(Me.Label41)
        Me.TabPage1.Controls.Add(Me.TextBox1)
        Me.TabPage1.Controls.Add(Me.Label49)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(615, 397)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = ""
        '
        'cmdClearPwd
        '
        Me.cmdClearPwd.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.cmdClearPwd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmdClearPwd.Image = My.Resources.Add
        Me.cmdClearPwd.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.cmdClearPwd.Location = New System.Drawing.Point(219, 126)
        Me.cmdClearPwd.Name = "cmdClearPwd"
        Me.cmdClearPwd.Size = New System.Drawing.Size(22, 22)
        Me.cmdClearPwd.TabIndex = 146
        Me.cmdClearPwd.TabStop = False
        Me.cmdClearPwd.ToolTip = ""
        '
        'txtUsrPassword
        '
        Me.txtUsrPassword.Location = New System.Drawing.Point(100, 126)
        Me.txtUsrPassword.MaxLength = 5
        Me.txtUsrPassword.Name = "txtUsrPassword"
        Me.txtUsrPassword.Size = New System.Drawing.Size(85, 20)
        Me.txtUsrPassword.TabIndex = 6
        '
        'btnSignature
        '
        Me.btnSignature.Location = New System.Drawing.Point(350, 352)
        Me.btnSignature.Name = "btnSignature"
        Me.btnSignature.Size = New System.Drawing.Size(211, 23)
        Me.btnSignature.TabIndex = 105
        Me.btnSignature.Text = ""
        Me.btnSignature.UseVisualStyleBackColor = True
        '
        'txtTelExt
        '
        Me.txtTelExt.Location = New System.Drawing.Point(100, 62)
        Me.txtTelExt.Margin = New System.Windows.Forms.Padding(1)
        Me.txtTelExt.MaxLength = 30
        Me.txtTelExt.Name = "txtTelExt"
        Me.txtTelExt.Size = New System.Drawing.Size(112, 20)
        Me.txtTelExt.TabIndex = 3
        Me.txtTelExt.Tag = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(33, 63)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 14)
        Me.Label1.TabIndex = 104
        Me.Label1.Tag = ""
        Me.Label1.Text = ""
        '
        'txtUsrID
        '
        Me.txtUsrID.Location = New System.Drawing.Point(247, 18)
        Me.txtUsrID.Margin = New System.Windows.Forms.Padding(1)
        Me.txtUsrID.MaxLength = 1
        Me.txtUsrID.Name = "txtUsrID"
        Me.txtUsrID.Size = New System.Drawing.Size(41, 20)
        Me.txtUsrID.TabIndex = 1
        Me.txtUsrID.Tag = ""
        Me.txtUsrID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(225, 21)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(17, 14)
        Me.Label46.TabIndex = 102
        Me.Label46.Tag = ""
        Me.Label46.Text = ""
        '
        'txtUsrDesignation
        '
        Me.txtUsrDesignation.Location = New System.Drawing.Point(100, 40)
        Me.txtUsrDesignation.Margin = New System.Windows.Forms.Padding(1)
        Me.txtUsrDesignation.MaxLength = 20
        Me.txtUsrDesignation.Name = "txtUsrDesignation"
        Me.txtUsrDesignation.Size = New System.Drawing.Size(188, 20)
        Me.txtUsrDesignation.TabIndex = 2
        Me.txtUsrDesignation.Tag = ""
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(68, 41)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(28, 14)
        Me.Label45.TabIndex = 100
        Me.Label45.Tag = ""
        Me.Label45.Text = ""
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(332, 134)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(109, 14)
        Me.Label47.TabIndex = 98
        Me.Label47.Tag = ""
        Me.Label47.Text = ""
        '
        'chlstDb
        '
        Me.chlstDb.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.chlstDb.FormattingEnabled = True
        Me.chlstDb.Location = New System.Drawing.Point(330, 153)
        Me.chlstDb.Name = "chlstDb"
        Me.chlstDb.Size = New System.Drawing.Size(197, 79)
        Me.chlstDb.TabIndex = 97
        Me.chlstDb.TabStop = False
        Me.chlstDb.Tag = ""
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(332, 249)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(49, 14)
        Me.Label9.TabIndex = 96
        Me.Label9.Tag = ""
        Me.Label9.Text = ""
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(332, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(103, 14)
        Me.Label8.TabIndex = 95
        Me.Label8.Tag = ""
        Me.Label8.Text = ""
        '
        'chlstSBU
        '
        Me.chlstSBU.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.chlstSBU.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chlstSBU.FormattingEnabled = True
        Me.chlstSBU.Location = New System.Drawing.Point(330, 37)
        Me.chlstSBU.Name = "chlstSBU"
        Me.chlstSBU.Size = New System.Drawing.Size(197, 79)
        Me.chlstSBU.TabIndex = 15
        Me.chlstSBU.TabStop = False
        Me.chlstSBU.Tag = ""
        '
        'ctxtMRes2BankAcc
        '
        Me.ctxtMRes2BankAcc.Location = New System.Drawing.Point(100, 317)
        Me.ctxtMRes2BankAcc.Margin = New System.Windows.Forms.Padding(1)
        Me.ctxtMRes2BankAcc.MaxLength = 50
        Me.ctxtMRes2BankAcc.Name = "ctxtMRes2BankAcc"
        Me.ctxtMRes2BankAcc.Size = New System.Drawing.Size(188, 20)
        Me.ctxtMRes2BankAcc.TabIndex = 16
        Me.ctxtMRes2BankAcc.Tag = ""
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(65, 318)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(31, 14)
        Me.Label35.TabIndex = 93
        Me.Label35.Tag = ""
        Me.Label35.Text = ""
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(29, 296)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(67, 14)
        Me.Label36.TabIndex = 91
        Me.Label36.Tag = ""
        Me.Label36.Text = ""
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ctxtMRes2PhoneOff
        '
        Me.ctxtMRes2PhoneOff.Location = New System.Drawing.Point(100, 295)
        Me.ctxtMRes2PhoneOff.Margin = New System.Windows.Forms.Padding(1)
        Me.ctxtMRes2PhoneOff.Mask = ""
        Me.ctxtMRes2PhoneOff.Name = "ctxtMRes2PhoneOff"
        Me.ctxtMRes2PhoneOff.Size = New System.Drawing.Size(94, 20)
        Me.ctxtMRes2PhoneOff.TabIndex = 15
        Me.ctxtMRes2PhoneOff.Tag = ""
        Me.ctxtMRes2PhoneOff.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(39, 276)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(57, 14)
        Me.Label37.TabIndex = 89
        Me.Label37.Tag = ""
        Me.Label37.Text = ""
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ctxtMRes1PhoneOff
        '
        Me.ctxtMRes1PhoneOff.Location = New System.Drawing.Point(100, 273)
        Me.ctxtMRes1PhoneOff.Margin = New System.Windows.Forms.Padding(1)
        Me.ctxtMRes1PhoneOff.Mask = ""
        Me.ctxtMRes1PhoneOff.Name = "ctxtMRes1PhoneOff"
        Me.ctxtMRes1PhoneOff.Size = New System.Drawing.Size(94, 20)
        Me.ctxtMRes1PhoneOff.TabIndex = 14
        Me.ctxtMRes1PhoneOff.Tag = ""
        Me.ctxtMRes1PhoneOff.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(29, 252)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(67, 14)
        Me.Label38.TabIndex = 87
        Me.Label38.Tag = ""
        Me.Label38.Text = ""
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ctxtMZoneCode
        '
        Me.ctxtMZoneCode.Location = New System.Drawing.Point(100, 251)
        Me.ctxtMZoneCode.Margin = New System.Windows.Forms.Padding(1)
        Me.ctxtMZoneCode.Mask = ""
        Me.ctxtMZoneCode.Name = "ctxtMZoneCode"
        Me.ctxtMZoneCode.Size = New System.Drawing.Size(94, 20)
        Me.ctxtMZoneCode.TabIndex = 13
        Me.ctxtMZoneCode.Tag = ""
        Me.ctxtMZoneCode.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'ctxtMAddr1
        '
        Me.ctxtMAddr1.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.ctxtMAddr1.Location = New System.Drawing.Point(330, 264)
        Me.ctxtMAddr1.Margin = New System.Windows.Forms.Padding(1)
        Me.ctxtMAddr1.MaxLength = 500
        Me.ctxtMAddr1.Multiline = True
        Me.ctxtMAddr1.Name = "ctxtMAddr1"
        Me.ctxtMAddr1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.ctxtMAddr1.Size = New System.Drawing.Size(256, 73)
        Me.ctxtMAddr1.TabIndex = 17
        Me.ctxtMAddr1.Tag = ""
        '
        'ctxtMCivicNo
        '
        Me.ctxtMCivicNo.Location = New System.Drawing.Point(231, 207)
        Me.ctxtMCivicNo.Margin = New System.Windows.Forms.Padding(1)
        Me.ctxtMCivicNo.MaxLength = 10
        Me.ctxtMCivicNo.Name = "ctxtMCivicNo"
        Me.ctxtMCivicNo.Size = New System.Drawing.Size(57, 20)
        Me.ctxtMCivicNo.TabIndex = 11
        Me.ctxtMCivicNo.Tag = ""
        Me.ctxtMCivicNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(205, 210)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(22, 14)
        Me.Label29.TabIndex = 82
        Me.Label29.Tag = ""
        Me.Label29.Text = ""
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(71, 230)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(25, 14)
        Me.Label28.TabIndex = 81
        Me.Label28.Tag = ""
        Me.Label28.Text = ""
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ctxtMUnitNo
        '
        Me.ctxtMUnitNo.Location = New System.Drawing.Point(100, 229)
        Me.ctxtMUnitNo.Margin = New System.Windows.Forms.Padding(1)
        Me.ctxtMUnitNo.Mask = ""
        Me.ctxtMUnitNo.Name = "ctxtMUnitNo"
        Me.ctxtMUnitNo.Size = New System.Drawing.Size(94, 20)
        Me.ctxtMUnitNo.TabIndex = 12
        Me.ctxtMUnitNo.Tag = ""
        Me.ctxtMUnitNo.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(26, 208)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(70, 14)
        Me.Label31.TabIndex = 80
        Me.Label31.Tag = ""
        Me.Label31.Text = ""
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ctxtMLevelNo
        '
        Me.ctxtMLevelNo.Location = New System.Drawing.Point(100, 207)
        Me.ctxtMLevelNo.Margin = New System.Windows.Forms.Padding(1)
        Me.ctxtMLevelNo.Mask = ""
        Me.ctxtMLevelNo.Name = "ctxtMLevelNo"
        Me.ctxtMLevelNo.Size = New System.Drawing.Size(94, 20)
        Me.ctxtMLevelNo.TabIndex = 10
        Me.ctxtMLevelNo.Tag = ""
        Me.ctxtMLevelNo.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'chkSame
        '
        Me.chkSame.AutoSize = True
        Me.chkSame.Checked = True
        Me.chkSame.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSame.Location = New System.Drawing.Point(231, 181)
        Me.chkSame.Margin = New System.Windows.Forms.Padding(1)
        Me.chkSame.Name = "chkSame"
        Me.chkSame.Size = New System.Drawing.Size(57, 18)
        Me.chkSame.TabIndex = 9
        Me.chkSame.Tag = ""
        Me.chkSame.Text = ""
        Me.chkSame.UseVisualStyleBackColor = True
        '
        'cboMCity
        '
        Me.cboMCity.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboMCity.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboMCity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMCity.FormattingEnabled = True
        Me.cboMCity.Location = New System.Drawing.Point(100, 152)
        Me.cboMCity.Margin = New System.Windows.Forms.Padding(1)
        Me.cboMCity.MaxLength = 20
        Me.cboMCity.Name = "cboMCity"
        Me.cboMCity.Size = New System.Drawing.Size(188, 22)
        Me.cboMCity.TabIndex = 7
        Me.cboMCity.Tag = ""
        '
        'txtMZip
        '
        Me.txtMZip.BackColor = System.Drawing.SystemColors.Control
        Me.txtMZip.Location = New System.Drawing.Point(100, 176)
        Me.txtMZip.Margin = New System.Windows.Forms.Padding(1)
        Me.txtMZip.MaxLength = 2
        Me.txtMZip.Name = "txtMZip"
        Me.txtMZip.ReadOnly = True
        Me.txtMZip.Size = New System.Drawing.Size(68, 20)
        Me.txtMZip.TabIndex = 8
        Me.txtMZip.Tag = ""
        Me.txtMZip.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(64, 179)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(32, 14)
        Me.Label43.TabIndex = 78
        Me.Label43.Tag = ""
        Me.Label43.Text = ""
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(74, 129)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(22, 14)
        Me.Label42.TabIndex = 75
        Me.Label42.Tag = ""
        Me.Label42.Text = ""
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ctxtMRes2PhoneMobile
        '
        Me.ctxtMRes2PhoneMobile.Location = New System.Drawing.Point(100, 18)
        Me.ctxtMRes2PhoneMobile.Margin = New System.Windows.Forms.Padding(1)
        Me.ctxtMRes2PhoneMobile.MaxLength = 20
        Me.ctxtMRes2PhoneMobile.Name = "ctxtMRes2PhoneMobile"
        Me.ctxtMRes2PhoneMobile.Size = New System.Drawing.Size(112, 20)
        Me.ctxtMRes2PhoneMobile.TabIndex = 0
        Me.ctxtMRes2PhoneMobile.Tag = ""
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(68, 21)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(28, 14)
        Me.Label40.TabIndex = 71
        Me.Label40.Tag = ""
        Me.Label40.Text = ""
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(71, 153)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(25, 14)
        Me.Label48.TabIndex = 68
        Me.Label48.Tag = ""
        Me.Label48.Text = ""
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMRes2Email
        '
        Me.txtMRes2Email.Location = New System.Drawing.Point(100, 106)
        Me.txtMRes2Email.Margin = New System.Windows.Forms.Padding(1)
        Me.txtMRes2Email.MaxLength = 50
        Me.txtMRes2Email.Name = "txtMRes2Email"
        Me.txtMRes2Email.Size = New System.Drawing.Size(188, 20)
        Me.txtMRes2Email.TabIndex = 5
        Me.txtMRes2Email.Tag = ""
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(38, 107)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(58, 14)
        Me.Label41.TabIndex = 65
        Me.Label41.Tag = ""
        Me.Label41.Text = ""
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(100, 84)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox1.MaxLength = 50
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(188, 20)
        Me.TextBox1.TabIndex = 4
        Me.TextBox1.Tag = ""
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(38, 87)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(58, 14)
        Me.Label49.TabIndex = 62
        Me.Label49.Tag = ""
        Me.Label49.Text = ""
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.txtRem)
        Me.TabPage2.Controls.Add(Me.Label39)
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(615, 397)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = ""
        '
        'txtRem
        '
        Me.txtRem.Location = New System.Drawing.Point(106, 49)
        Me.txtRem.Margin = New System.Windows.Forms.Padding(1)
        Me.txtRem.MaxLength = 100
        Me.txtRem.Name = "txtRem"
        Me.txtRem.Size = New System.Drawing.Size(112, 20)
        Me.txtRem.TabIndex = 74
        Me.txtRem.Tag = ""
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(24, 51)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(65, 14)
        Me.Label39.TabIndex = 75
        Me.Label39.Tag = ""
        Me.Label39.Text = ""
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.uixGrid)
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(615, 397)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = ""
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'uixGrid
        '
        Me.uixGrid.Location = New System.Drawing.Point(6, 6)
        Me.uixGrid.MainView = Me.uixView
        Me.uixGrid.Name = "uixGrid"
        Me.uixGrid.Size = New System.Drawing.Size(597, 385)
        Me.uixGrid.TabIndex = 0
        Me.uixGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.uixView})
        '
        'uixView
        '
        Me.uixView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.clmBankIDNew, Me.clmBankNew, Me.clmBankAccNoNew, Me.clmBankAccNameNew})
        Me.uixView.GridControl = Me.uixGrid
        Me.uixView.Name = "uixView"
        Me.uixView.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.uixView.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.uixView.OptionsBehavior.Editable = False
        Me.uixView.OptionsCustomization.AllowColumnMoving = False
        Me.uixView.OptionsCustomization.AllowFilter = False
        Me.uixView.OptionsCustomization.AllowGroup = False
        Me.uixView.OptionsCustomization.AllowQuickHideColumns = False
        Me.uixView.OptionsMenu.EnableColumnMenu = False
        Me.uixView.OptionsMenu.EnableFooterMenu = False
        Me.uixView.OptionsMenu.EnableGroupPanelMenu = False
        Me.uixView.OptionsMenu.ShowAutoFilterRowItem = False
        Me.uixView.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.uixView.OptionsView.ShowGroupExpandCollapseButtons = False
        Me.uixView.OptionsView.ShowGroupPanel = False
        '
        'clmBankIDNew
        '
        Me.clmBankIDNew.Caption = ""
        Me.clmBankIDNew.FieldName = ""
        Me.clmBankIDNew.Name = "clmBankIDNew"
        Me.clmBankIDNew.Visible = True
        Me.clmBankIDNew.VisibleIndex = 0
        Me.clmBankIDNew.Width = 140
        '
        'clmBankNew
        '
        Me.clmBankNew.Caption = ""
        Me.clmBankNew.FieldName = ""
        Me.clmBankNew.Name = "clmBankNew"
        Me.clmBankNew.Visible = True
        Me.clmBankNew.VisibleIndex = 1
        Me.clmBankNew.Width = 179
        '
        'clmBankAccNoNew
        '
        Me.clmBankAccNoNew.AppearanceHeader.Options.UseTextOptions = True
        Me.clmBankAccNoNew.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.clmBankAccNoNew.Caption = ""
        Me.clmBankAccNoNew.FieldName = ""
        Me.clmBankAccNoNew.Name = "clmBankAccNoNew"
        Me.clmBankAccNoNew.Visible = True
        Me.clmBankAccNoNew.VisibleIndex = 2
        Me.clmBankAccNoNew.Width = 127
        '
        'clmBankAccNameNew
        '
        Me.clmBankAccNameNew.AppearanceHeader.Options.UseTextOptions = True
        Me.clmBankAccNameNew.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.clmBankAccNameNew.Caption = ""
        Me.clmBankAccNameNew.FieldName = ""
        Me.clmBankAccNameNew.Name = "clmBankAccNameNew"
        Me.clmBankAccNameNew.Visible = True
        Me.clmBankAccNameNew.VisibleIndex = 3
        Me.clmBankAccNameNew.Width = 130
        '
        'tmpBankID
        '
        Me.tmpBankID.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.tmpBankID.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.tmpBankID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tmpBankID.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tmpBankID.FormattingEnabled = True
        Me.tmpBankID.Location = New System.Drawing.Point(253, 12)
        Me.tmpBankID.Name = "tmpBankID"
        Me.tmpBankID.Size = New System.Drawing.Size(198, 22)
        Me.tmpBankID.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(217, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 14)
        Me.Label3.TabIndex = 58
        Me.Label3.Text = ""
        '
        'btnUpdate
        '
        Me.btnUpdate.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.btnUpdate.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdate.Image = My.Resources.Button_Cancel
        Me.btnUpdate.Location = New System.Drawing.Point(557, 497)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(80, 30)
        Me.btnUpdate.TabIndex = 60
        Me.btnUpdate.Tag = ""
        Me.btnUpdate.Text = ""
        Me.btnUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUpdate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.btnDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnDelete.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.Image = My.Resources.Button_Accept
        Me.btnDelete.Location = New System.Drawing.Point(409, 497)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(80, 30)
        Me.btnDelete.TabIndex = 59
        Me.btnDelete.Tag = ""
        Me.btnDelete.Text = ""
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnAddNew
        '
        Me.btnAddNew.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.btnAddNew.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddNew.Image = My.Resources.Button_Cancel
        Me.btnAddNew.Location = New System.Drawing.Point(45, 497)
        Me.btnAddNew.Name = "btnAddNew"
        Me.btnAddNew.Size = New System.Drawing.Size(96, 30)
        Me.btnAddNew.TabIndex = 61
        Me.btnAddNew.Tag = ""
        Me.btnAddNew.Text = ""
        Me.btnAddNew.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAddNew.UseVisualStyleBackColor = True
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(37, 43)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(257, 13)
        Me.LabelControl1.TabIndex = 62
        Me.LabelControl1.Text = ""
        '
        'frmUsers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(684, 539)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.btnAddNew)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tmpBankID)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmUsers"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.uixGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uixView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
