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
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.tab1 = New System.Windows.Forms.TabPage()
        Me.tab2 = New System.Windows.Forms.TabPage()
        Me.txtUsername = New System.Windows.Forms.TextBox()
        Me.txtLastname = New System.Windows.Forms.TextBox()
        Me.txtFirstname = New System.Windows.Forms.TextBox()
        Me.txtMiddlename = New System.Windows.Forms.TextBox()
        Me.txtSignature = New System.Windows.Forms.TextBox()
        Me.txtLoginName = New System.Windows.Forms.TextBox()
        Me.cbbBranchAccess = New System.Windows.Forms.ComboBox()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.txtPass = New System.Windows.Forms.MaskedTextBox()
        Me.txtEmployeeID = New System.Windows.Forms.MaskedTextBox()
        Me.txtcityTown = New System.Windows.Forms.MaskedTextBox()
        Me.txtHouseStreet = New System.Windows.Forms.MaskedTextBox()
        Me.chkStatus = New System.Windows.Forms.CheckBox()
        Me.txtBarangay = New System.Windows.Forms.MaskedTextBox()
        Me.txtZip = New System.Windows.Forms.TextBox()
        Me.txtBranch = New System.Windows.Forms.TextBox()
        Me.txtProvince = New System.Windows.Forms.TextBox()
        Me.txtMobile = New System.Windows.Forms.TextBox()
        Me.txtFax = New System.Windows.Forms.MaskedTextBox()
        Me.cboGroup = New System.Windows.Forms.ComboBox()
        Me.clstListGroupAccess = New System.Windows.Forms.CheckedListBox()
        Me.clstListBranchAccess = New System.Windows.Forms.CheckedListBox()
        Me.tabUnit = New System.Windows.Forms.TabControl()
        Me.tab_User = New System.Windows.Forms.TabPage()
        Me.tab_Users = New System.Windows.Forms.TabPage()
        Me.cbo_UserGroup = New System.Windows.Forms.ComboBox()
        Me.chk_OnSchedule = New System.Windows.Forms.CheckedListBox()
        Me.txtSign_on = New System.Windows.Forms.TextBox()
        Me.txt_Password = New System.Windows.Forms.TextBox()
        Me.dgvUsers = New DevExpress.XtraGrid.GridControl()
        Me.dgvwUsers = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.tcUserProfile = New System.Windows.Forms.TabControl()
        Me.tpProfile = New System.Windows.Forms.TabPage()
        Me.txtIDNumber = New System.Windows.Forms.TextBox()
        Me.c636045057bdf995133fff3634ca91d80 = New System.Windows.Forms.MaskedTextBox()
        Me.ce38624b37cdb6ec5a8ff4e2139b8b35f = New System.Windows.Forms.MaskedTextBox()
        Me.c233723b2bdfca0a3a3d1d0cf7385d86f = New System.Windows.Forms.MaskedTextBox()
        Me.txtUserText = New System.Windows.Forms.TextBox()
        Me.txtRole = New System.Windows.Forms.TextBox()
        Me.cf4912f7d48cf0f78323e603b386bb7e6 = New System.Windows.Forms.MaskedTextBox()
        Me.cbbe464355e6451e56a27b21d08b83a25 = New System.Windows.Forms.MaskedTextBox()
        Me.chkCurrentlyActive = New System.Windows.Forms.CheckBox()
        Me.c06abaa8602996480fbfe77fabeaaa8ea = New System.Windows.Forms.ComboBox()
        Me.c1a0e2e7c6f57544ea0ae6e6fd220c05e = New System.Windows.Forms.TextBox()
        Me.txtUserLastName = New System.Windows.Forms.TextBox()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.txtProfileName = New System.Windows.Forms.TextBox()
        Me.cboUserList = New System.Windows.Forms.ComboBox()
        Me.lbxUserProviders = New System.Windows.Forms.CheckedListBox()
        Me.txtUserMiddleInitial = New System.Windows.Forms.TextBox()
        Me.txtUserFirstName = New System.Windows.Forms.TextBox()
        Me.cbb39bf5d13ec75bef7990bd4e6f3d73d = New System.Windows.Forms.TextBox()
        Me.TabControl3 = New System.Windows.Forms.TabControl()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.txtClinicName = New System.Windows.Forms.TextBox()
        Me.txtClinicArea = New System.Windows.Forms.MaskedTextBox()
        Me.txtClinicFax = New System.Windows.Forms.MaskedTextBox()
        Me.txtLocPhone = New System.Windows.Forms.MaskedTextBox()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.txtState = New System.Windows.Forms.TextBox()
        Me.txtClinicZip = New System.Windows.Forms.MaskedTextBox()
        Me.txtClinicPhone = New System.Windows.Forms.MaskedTextBox()
        Me.chkUseLocGroup = New System.Windows.Forms.CheckBox()
        Me.cbLocation = New System.Windows.Forms.ComboBox()
        Me.txtNPI = New System.Windows.Forms.TextBox()
        Me.txtTaxonomy = New System.Windows.Forms.TextBox()
        Me.txtMedLicNum = New System.Windows.Forms.TextBox()
        Me.cbProviders = New System.Windows.Forms.ComboBox()
        Me.txtMedLicExp = New System.Windows.Forms.TextBox()
        Me.txtCAQHLoginID = New System.Windows.Forms.TextBox()
        Me.txtCAQHExp = New System.Windows.Forms.TextBox()
        Me.txtCAZUtil = New System.Windows.Forms.TextBox()
        Me.tabbedUsers = New System.Windows.Forms.TabControl()
        Me.tbpgProvider = New System.Windows.Forms.TabPage()
        Me.tbFNAME = New System.Windows.Forms.TextBox()
        Me.tbLNAME = New System.Windows.Forms.TextBox()
        Me.tbSSN = New System.Windows.Forms.TextBox()
        Me.tbINITIALS = New System.Windows.Forms.TextBox()
        Me.tbGRADUATED = New System.Windows.Forms.TextBox()
        Me.tbSCHOOL = New System.Windows.Forms.TextBox()
        Me.tbLICENSE = New System.Windows.Forms.TextBox()
        Me.tbCERTIFICATE = New System.Windows.Forms.TextBox()
        Me.tbBIRTHDATE = New System.Windows.Forms.TextBox()
        Me.tbLICENSE_STATE = New System.Windows.Forms.MaskedTextBox()
        Me.tbCERTIFICATE_EXPIRE = New System.Windows.Forms.MaskedTextBox()
        Me.tbUSERFIELD3 = New System.Windows.Forms.MaskedTextBox()
        Me.tbLICENSE_EXPIRE = New System.Windows.Forms.MaskedTextBox()
        Me.tbUSERFIELD1 = New System.Windows.Forms.MaskedTextBox()
        Me.tbUSERFIELD2 = New System.Windows.Forms.MaskedTextBox()
        Me.tbIpadNo = New System.Windows.Forms.MaskedTextBox()
        Me.tbTerminationDate = New System.Windows.Forms.TextBox()
        Me.cboGENDER = New System.Windows.Forms.ComboBox()
        Me.chkShowEnrollmentInvite = New System.Windows.Forms.CheckBox()
        Me.cboProviders = New System.Windows.Forms.ComboBox()
        Me.cbxUsers = New System.Windows.Forms.ComboBox()
        Me.txtLogon = New System.Windows.Forms.TextBox()
        Me.lbxLocs = New System.Windows.Forms.CheckedListBox()
        Me.lbxQualifers = New System.Windows.Forms.CheckedListBox()
        Me.gridUserLogout = New DevExpress.XtraGrid.GridControl()
        Me.gvUserLogout = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.txtFind = New System.Windows.Forms.TextBox()
        Me.chkOffices = New System.Windows.Forms.CheckedListBox()
        Me.txtLicence = New System.Windows.Forms.TextBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.txtConfirmPwd = New System.Windows.Forms.TextBox()
        Me.txtReportHead = New System.Windows.Forms.TextBox()
        Me.txtPager = New System.Windows.Forms.TextBox()
        Me.cboRegisteredName = New System.Windows.Forms.ComboBox()
        Me.cboAreaLicence = New System.Windows.Forms.ComboBox()
        Me.btnOpenConfig = New System.Windows.Forms.Button()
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
        Me.TabControl1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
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
        Me.AutoScroll = True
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
        '
        'tabMain
        '
        Me.tabMain.Location = New System.Drawing.Point(8, 547)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.Size = New System.Drawing.Size(640, 150)
        '
        'tab1
        '
        Me.tab1.Name = "tab1"
        Me.tab1.Text = "1"
        '
        'tab2
        '
        Me.tab2.Name = "tab2"
        Me.tab2.Text = "2"
        '
        'txtUsername
        '
        Me.txtUsername.Location = New System.Drawing.Point(8, 6)
        Me.txtUsername.Name = "txtUsername"
        '
        'txtLastname
        '
        Me.txtLastname.Location = New System.Drawing.Point(116, 6)
        Me.txtLastname.Name = "txtLastname"
        '
        'txtFirstname
        '
        Me.txtFirstname.Location = New System.Drawing.Point(224, 6)
        Me.txtFirstname.Name = "txtFirstname"
        '
        'txtMiddlename
        '
        Me.txtMiddlename.Location = New System.Drawing.Point(332, 6)
        Me.txtMiddlename.Name = "txtMiddlename"
        '
        'txtSignature
        '
        Me.txtSignature.Location = New System.Drawing.Point(440, 6)
        Me.txtSignature.Name = "txtSignature"
        '
        'txtLoginName
        '
        Me.txtLoginName.Location = New System.Drawing.Point(8, 32)
        Me.txtLoginName.Name = "txtLoginName"
        '
        'cbbBranchAccess
        '
        Me.cbbBranchAccess.Location = New System.Drawing.Point(116, 32)
        Me.cbbBranchAccess.Name = "cbbBranchAccess"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(245, 32)
        Me.txtEmail.Name = "txtEmail"
        '
        'txtPass
        '
        Me.txtPass.Location = New System.Drawing.Point(353, 32)
        Me.txtPass.Name = "txtPass"
        '
        'txtEmployeeID
        '
        Me.txtEmployeeID.Location = New System.Drawing.Point(461, 32)
        Me.txtEmployeeID.Name = "txtEmployeeID"
        '
        'txtcityTown
        '
        Me.txtcityTown.Location = New System.Drawing.Point(8, 59)
        Me.txtcityTown.Name = "txtcityTown"
        '
        'txtHouseStreet
        '
        Me.txtHouseStreet.Location = New System.Drawing.Point(116, 59)
        Me.txtHouseStreet.Name = "txtHouseStreet"
        '
        'chkStatus
        '
        Me.chkStatus.Location = New System.Drawing.Point(224, 59)
        Me.chkStatus.Name = "chkStatus"
        Me.chkStatus.Text = "Status"
        '
        'txtBarangay
        '
        Me.txtBarangay.Location = New System.Drawing.Point(336, 59)
        Me.txtBarangay.Name = "txtBarangay"
        '
        'txtZip
        '
        Me.txtZip.Location = New System.Drawing.Point(444, 59)
        Me.txtZip.Name = "txtZip"
        '
        'txtBranch
        '
        Me.txtBranch.Location = New System.Drawing.Point(8, 89)
        Me.txtBranch.Name = "txtBranch"
        '
        'txtProvince
        '
        Me.txtProvince.Location = New System.Drawing.Point(116, 89)
        Me.txtProvince.Name = "txtProvince"
        '
        'txtMobile
        '
        Me.txtMobile.Location = New System.Drawing.Point(224, 89)
        Me.txtMobile.Name = "txtMobile"
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(332, 89)
        Me.txtFax.Name = "txtFax"
        '
        'cboGroup
        '
        Me.cboGroup.Location = New System.Drawing.Point(440, 89)
        Me.cboGroup.Name = "cboGroup"
        '
        'clstListGroupAccess
        '
        Me.clstListGroupAccess.Location = New System.Drawing.Point(8, 6)
        Me.clstListGroupAccess.Name = "clstListGroupAccess"
        Me.clstListGroupAccess.Size = New System.Drawing.Size(140, 94)
        '
        'clstListBranchAccess
        '
        Me.clstListBranchAccess.Location = New System.Drawing.Point(156, 6)
        Me.clstListBranchAccess.Name = "clstListBranchAccess"
        Me.clstListBranchAccess.Size = New System.Drawing.Size(140, 94)
        '
        'tabUnit
        '
        Me.tabUnit.Location = New System.Drawing.Point(8, 703)
        Me.tabUnit.Name = "tabUnit"
        Me.tabUnit.Size = New System.Drawing.Size(640, 236)
        '
        'tab_User
        '
        Me.tab_User.Name = "tab_User"
        Me.tab_User.Text = "User"
        '
        'tab_Users
        '
        Me.tab_Users.Name = "tab_Users"
        Me.tab_Users.Text = "Users"
        '
        'cbo_UserGroup
        '
        Me.cbo_UserGroup.Location = New System.Drawing.Point(8, 6)
        Me.cbo_UserGroup.Name = "cbo_UserGroup"
        '
        'chk_OnSchedule
        '
        Me.chk_OnSchedule.Location = New System.Drawing.Point(137, 6)
        Me.chk_OnSchedule.Name = "chk_OnSchedule"
        Me.chk_OnSchedule.Size = New System.Drawing.Size(140, 94)
        '
        'txtSign_on
        '
        Me.txtSign_on.Location = New System.Drawing.Point(285, 6)
        Me.txtSign_on.Name = "txtSign_on"
        '
        'txt_Password
        '
        Me.txt_Password.Location = New System.Drawing.Point(393, 6)
        Me.txt_Password.Name = "txt_Password"
        '
        'dgvUsers
        '
        Me.dgvUsers.Location = New System.Drawing.Point(8, 6)
        Me.dgvUsers.Name = "dgvUsers"
        Me.dgvUsers.Size = New System.Drawing.Size(600, 190)
        Me.dgvUsers.MainView = Me.dgvwUsers
        '
        'dgvwUsers
        '
        Me.dgvwUsers.Name = "dgvwUsers"
        '
        'tcUserProfile
        '
        Me.tcUserProfile.Location = New System.Drawing.Point(8, 945)
        Me.tcUserProfile.Name = "tcUserProfile"
        Me.tcUserProfile.Size = New System.Drawing.Size(640, 223)
        '
        'tpProfile
        '
        Me.tpProfile.Name = "tpProfile"
        Me.tpProfile.Text = "tpProfile"
        '
        'txtIDNumber
        '
        Me.txtIDNumber.Location = New System.Drawing.Point(8, 6)
        Me.txtIDNumber.Name = "txtIDNumber"
        '
        'c636045057bdf995133fff3634ca91d80
        '
        Me.c636045057bdf995133fff3634ca91d80.Location = New System.Drawing.Point(116, 6)
        Me.c636045057bdf995133fff3634ca91d80.Name = "c636045057bdf995133fff3634ca91d80"
        '
        'ce38624b37cdb6ec5a8ff4e2139b8b35f
        '
        Me.ce38624b37cdb6ec5a8ff4e2139b8b35f.Location = New System.Drawing.Point(224, 6)
        Me.ce38624b37cdb6ec5a8ff4e2139b8b35f.Name = "ce38624b37cdb6ec5a8ff4e2139b8b35f"
        '
        'c233723b2bdfca0a3a3d1d0cf7385d86f
        '
        Me.c233723b2bdfca0a3a3d1d0cf7385d86f.Location = New System.Drawing.Point(332, 6)
        Me.c233723b2bdfca0a3a3d1d0cf7385d86f.Name = "c233723b2bdfca0a3a3d1d0cf7385d86f"
        '
        'txtUserText
        '
        Me.txtUserText.Location = New System.Drawing.Point(440, 6)
        Me.txtUserText.Name = "txtUserText"
        '
        'txtRole
        '
        Me.txtRole.Location = New System.Drawing.Point(8, 32)
        Me.txtRole.Name = "txtRole"
        '
        'cf4912f7d48cf0f78323e603b386bb7e6
        '
        Me.cf4912f7d48cf0f78323e603b386bb7e6.Location = New System.Drawing.Point(116, 32)
        Me.cf4912f7d48cf0f78323e603b386bb7e6.Name = "cf4912f7d48cf0f78323e603b386bb7e6"
        '
        'cbbe464355e6451e56a27b21d08b83a25
        '
        Me.cbbe464355e6451e56a27b21d08b83a25.Location = New System.Drawing.Point(224, 32)
        Me.cbbe464355e6451e56a27b21d08b83a25.Name = "cbbe464355e6451e56a27b21d08b83a25"
        '
        'chkCurrentlyActive
        '
        Me.chkCurrentlyActive.Location = New System.Drawing.Point(332, 32)
        Me.chkCurrentlyActive.Name = "chkCurrentlyActive"
        Me.chkCurrentlyActive.Text = "chkCurrentlyActive"
        '
        'c06abaa8602996480fbfe77fabeaaa8ea
        '
        Me.c06abaa8602996480fbfe77fabeaaa8ea.Location = New System.Drawing.Point(444, 32)
        Me.c06abaa8602996480fbfe77fabeaaa8ea.Name = "c06abaa8602996480fbfe77fabeaaa8ea"
        '
        'c1a0e2e7c6f57544ea0ae6e6fd220c05e
        '
        Me.c1a0e2e7c6f57544ea0ae6e6fd220c05e.Location = New System.Drawing.Point(8, 62)
        Me.c1a0e2e7c6f57544ea0ae6e6fd220c05e.Name = "c1a0e2e7c6f57544ea0ae6e6fd220c05e"
        '
        'txtUserLastName
        '
        Me.txtUserLastName.Location = New System.Drawing.Point(116, 62)
        Me.txtUserLastName.Name = "txtUserLastName"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(224, 62)
        Me.txtPassword.Name = "txtPassword"
        '
        'txtProfileName
        '
        Me.txtProfileName.Location = New System.Drawing.Point(332, 62)
        Me.txtProfileName.Name = "txtProfileName"
        '
        'cboUserList
        '
        Me.cboUserList.Location = New System.Drawing.Point(440, 62)
        Me.cboUserList.Name = "cboUserList"
        '
        'lbxUserProviders
        '
        Me.lbxUserProviders.Location = New System.Drawing.Point(8, 89)
        Me.lbxUserProviders.Name = "lbxUserProviders"
        Me.lbxUserProviders.Size = New System.Drawing.Size(140, 94)
        '
        'txtUserMiddleInitial
        '
        Me.txtUserMiddleInitial.Location = New System.Drawing.Point(156, 89)
        Me.txtUserMiddleInitial.Name = "txtUserMiddleInitial"
        '
        'txtUserFirstName
        '
        Me.txtUserFirstName.Location = New System.Drawing.Point(264, 89)
        Me.txtUserFirstName.Name = "txtUserFirstName"
        '
        'cbb39bf5d13ec75bef7990bd4e6f3d73d
        '
        Me.cbb39bf5d13ec75bef7990bd4e6f3d73d.Location = New System.Drawing.Point(480, 89)
        Me.cbb39bf5d13ec75bef7990bd4e6f3d73d.Name = "cbb39bf5d13ec75bef7990bd4e6f3d73d"
        '
        'TabControl3
        '
        Me.TabControl3.Location = New System.Drawing.Point(8, 1174)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.Size = New System.Drawing.Size(640, 149)
        '
        'TabPage4
        '
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Text = "TabPage4"
        '
        'txtClinicName
        '
        Me.txtClinicName.Location = New System.Drawing.Point(8, 6)
        Me.txtClinicName.Name = "txtClinicName"
        '
        'txtClinicArea
        '
        Me.txtClinicArea.Location = New System.Drawing.Point(116, 6)
        Me.txtClinicArea.Name = "txtClinicArea"
        '
        'txtClinicFax
        '
        Me.txtClinicFax.Location = New System.Drawing.Point(224, 6)
        Me.txtClinicFax.Name = "txtClinicFax"
        '
        'txtLocPhone
        '
        Me.txtLocPhone.Location = New System.Drawing.Point(332, 6)
        Me.txtLocPhone.Name = "txtLocPhone"
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(440, 6)
        Me.txtAddress.Name = "txtAddress"
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(8, 32)
        Me.txtCity.Name = "txtCity"
        '
        'txtState
        '
        Me.txtState.Location = New System.Drawing.Point(116, 32)
        Me.txtState.Name = "txtState"
        '
        'txtClinicZip
        '
        Me.txtClinicZip.Location = New System.Drawing.Point(224, 32)
        Me.txtClinicZip.Name = "txtClinicZip"
        '
        'txtClinicPhone
        '
        Me.txtClinicPhone.Location = New System.Drawing.Point(332, 32)
        Me.txtClinicPhone.Name = "txtClinicPhone"
        '
        'chkUseLocGroup
        '
        Me.chkUseLocGroup.Location = New System.Drawing.Point(440, 32)
        Me.chkUseLocGroup.Name = "chkUseLocGroup"
        Me.chkUseLocGroup.Text = "UseLocGroup"
        '
        'cbLocation
        '
        Me.cbLocation.Location = New System.Drawing.Point(8, 62)
        Me.cbLocation.Name = "cbLocation"
        '
        'txtNPI
        '
        Me.txtNPI.Location = New System.Drawing.Point(137, 62)
        Me.txtNPI.Name = "txtNPI"
        '
        'txtTaxonomy
        '
        Me.txtTaxonomy.Location = New System.Drawing.Point(245, 62)
        Me.txtTaxonomy.Name = "txtTaxonomy"
        '
        'txtMedLicNum
        '
        Me.txtMedLicNum.Location = New System.Drawing.Point(353, 62)
        Me.txtMedLicNum.Name = "txtMedLicNum"
        '
        'cbProviders
        '
        Me.cbProviders.Location = New System.Drawing.Point(461, 62)
        Me.cbProviders.Name = "cbProviders"
        '
        'txtMedLicExp
        '
        Me.txtMedLicExp.Location = New System.Drawing.Point(8, 89)
        Me.txtMedLicExp.Name = "txtMedLicExp"
        '
        'txtCAQHLoginID
        '
        Me.txtCAQHLoginID.Location = New System.Drawing.Point(116, 89)
        Me.txtCAQHLoginID.Name = "txtCAQHLoginID"
        '
        'txtCAQHExp
        '
        Me.txtCAQHExp.Location = New System.Drawing.Point(224, 89)
        Me.txtCAQHExp.Name = "txtCAQHExp"
        '
        'txtCAZUtil
        '
        Me.txtCAZUtil.Location = New System.Drawing.Point(332, 89)
        Me.txtCAZUtil.Name = "txtCAZUtil"
        '
        'tabbedUsers
        '
        Me.tabbedUsers.Location = New System.Drawing.Point(8, 1329)
        Me.tabbedUsers.Name = "tabbedUsers"
        Me.tabbedUsers.Size = New System.Drawing.Size(640, 148)
        '
        'tbpgProvider
        '
        Me.tbpgProvider.Name = "tbpgProvider"
        Me.tbpgProvider.Text = "Provider"
        '
        'tbFNAME
        '
        Me.tbFNAME.Location = New System.Drawing.Point(8, 6)
        Me.tbFNAME.Name = "tbFNAME"
        '
        'tbLNAME
        '
        Me.tbLNAME.Location = New System.Drawing.Point(116, 6)
        Me.tbLNAME.Name = "tbLNAME"
        '
        'tbSSN
        '
        Me.tbSSN.Location = New System.Drawing.Point(224, 6)
        Me.tbSSN.Name = "tbSSN"
        '
        'tbINITIALS
        '
        Me.tbINITIALS.Location = New System.Drawing.Point(332, 6)
        Me.tbINITIALS.Name = "tbINITIALS"
        '
        'tbGRADUATED
        '
        Me.tbGRADUATED.Location = New System.Drawing.Point(440, 6)
        Me.tbGRADUATED.Name = "tbGRADUATED"
        '
        'tbSCHOOL
        '
        Me.tbSCHOOL.Location = New System.Drawing.Point(8, 32)
        Me.tbSCHOOL.Name = "tbSCHOOL"
        '
        'tbLICENSE
        '
        Me.tbLICENSE.Location = New System.Drawing.Point(116, 32)
        Me.tbLICENSE.Name = "tbLICENSE"
        '
        'tbCERTIFICATE
        '
        Me.tbCERTIFICATE.Location = New System.Drawing.Point(224, 32)
        Me.tbCERTIFICATE.Name = "tbCERTIFICATE"
        '
        'tbBIRTHDATE
        '
        Me.tbBIRTHDATE.Location = New System.Drawing.Point(332, 32)
        Me.tbBIRTHDATE.Name = "tbBIRTHDATE"
        '
        'tbLICENSE_STATE
        '
        Me.tbLICENSE_STATE.Location = New System.Drawing.Point(440, 32)
        Me.tbLICENSE_STATE.Name = "tbLICENSE_STATE"
        '
        'tbCERTIFICATE_EXPIRE
        '
        Me.tbCERTIFICATE_EXPIRE.Location = New System.Drawing.Point(8, 58)
        Me.tbCERTIFICATE_EXPIRE.Name = "tbCERTIFICATE_EXPIRE"
        '
        'tbUSERFIELD3
        '
        Me.tbUSERFIELD3.Location = New System.Drawing.Point(116, 58)
        Me.tbUSERFIELD3.Name = "tbUSERFIELD3"
        '
        'tbLICENSE_EXPIRE
        '
        Me.tbLICENSE_EXPIRE.Location = New System.Drawing.Point(224, 58)
        Me.tbLICENSE_EXPIRE.Name = "tbLICENSE_EXPIRE"
        '
        'tbUSERFIELD1
        '
        Me.tbUSERFIELD1.Location = New System.Drawing.Point(332, 58)
        Me.tbUSERFIELD1.Name = "tbUSERFIELD1"
        '
        'tbUSERFIELD2
        '
        Me.tbUSERFIELD2.Location = New System.Drawing.Point(440, 58)
        Me.tbUSERFIELD2.Name = "tbUSERFIELD2"
        '
        'tbIpadNo
        '
        Me.tbIpadNo.Location = New System.Drawing.Point(8, 84)
        Me.tbIpadNo.Name = "tbIpadNo"
        '
        'tbTerminationDate
        '
        Me.tbTerminationDate.Location = New System.Drawing.Point(116, 84)
        Me.tbTerminationDate.Name = "tbTerminationDate"
        '
        'cboGENDER
        '
        Me.cboGENDER.Location = New System.Drawing.Point(224, 84)
        Me.cboGENDER.Name = "cboGENDER"
        '
        'chkShowEnrollmentInvite
        '
        Me.chkShowEnrollmentInvite.Location = New System.Drawing.Point(353, 84)
        Me.chkShowEnrollmentInvite.Name = "chkShowEnrollmentInvite"
        Me.chkShowEnrollmentInvite.Text = "ShowEnrollmentInvite"
        '
        'cboProviders
        '
        Me.cboProviders.Location = New System.Drawing.Point(465, 84)
        Me.cboProviders.Name = "cboProviders"
        '
        'cbxUsers
        '
        Me.cbxUsers.Location = New System.Drawing.Point(8, 1483)
        Me.cbxUsers.Name = "cbxUsers"
        '
        'txtLogon
        '
        Me.txtLogon.Location = New System.Drawing.Point(137, 1483)
        Me.txtLogon.Name = "txtLogon"
        '
        'lbxLocs
        '
        Me.lbxLocs.Location = New System.Drawing.Point(245, 1483)
        Me.lbxLocs.Name = "lbxLocs"
        Me.lbxLocs.Size = New System.Drawing.Size(140, 94)
        '
        'lbxQualifers
        '
        Me.lbxQualifers.Location = New System.Drawing.Point(393, 1483)
        Me.lbxQualifers.Name = "lbxQualifers"
        Me.lbxQualifers.Size = New System.Drawing.Size(140, 94)
        '
        'gridUserLogout
        '
        Me.gridUserLogout.Location = New System.Drawing.Point(8, 1583)
        Me.gridUserLogout.Name = "gridUserLogout"
        Me.gridUserLogout.Size = New System.Drawing.Size(640, 120)
        Me.gridUserLogout.MainView = Me.gvUserLogout
        '
        'gvUserLogout
        '
        Me.gvUserLogout.Name = "gvUserLogout"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(8, 1709)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Text = "Cancel"
        '
        'txtFind
        '
        Me.txtFind.Location = New System.Drawing.Point(91, 1709)
        Me.txtFind.Name = "txtFind"
        '
        'chkOffices
        '
        Me.chkOffices.Location = New System.Drawing.Point(199, 1709)
        Me.chkOffices.Name = "chkOffices"
        Me.chkOffices.Size = New System.Drawing.Size(140, 94)
        '
        'txtLicence
        '
        Me.txtLicence.Location = New System.Drawing.Point(347, 1709)
        Me.txtLicence.Name = "txtLicence"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(455, 1709)
        Me.txtName.Name = "txtName"
        '
        'txtConfirmPwd
        '
        Me.txtConfirmPwd.Location = New System.Drawing.Point(8, 1809)
        Me.txtConfirmPwd.Name = "txtConfirmPwd"
        '
        'txtReportHead
        '
        Me.txtReportHead.Location = New System.Drawing.Point(116, 1809)
        Me.txtReportHead.Name = "txtReportHead"
        '
        'txtPager
        '
        Me.txtPager.Location = New System.Drawing.Point(224, 1809)
        Me.txtPager.Name = "txtPager"
        '
        'cboRegisteredName
        '
        Me.cboRegisteredName.Location = New System.Drawing.Point(332, 1809)
        Me.cboRegisteredName.Name = "cboRegisteredName"
        '
        'cboAreaLicence
        '
        Me.cboAreaLicence.Location = New System.Drawing.Point(461, 1809)
        Me.cboAreaLicence.Name = "cboAreaLicence"
        '
        'btnOpenConfig
        '
        Me.btnOpenConfig.Location = New System.Drawing.Point(8, 1836)
        Me.btnOpenConfig.Name = "btnOpenConfig"
        Me.btnOpenConfig.Text = "OpenConfig"
        Me.Controls.Add(Me.tabMain)
        Me.tabMain.Controls.Add(Me.tab1)
        Me.tabMain.Controls.Add(Me.tab2)
        Me.tab1.Controls.Add(Me.txtUsername)
        Me.tab1.Controls.Add(Me.txtLastname)
        Me.tab1.Controls.Add(Me.txtFirstname)
        Me.tab1.Controls.Add(Me.txtMiddlename)
        Me.tab1.Controls.Add(Me.txtSignature)
        Me.tab1.Controls.Add(Me.txtLoginName)
        Me.tab1.Controls.Add(Me.cbbBranchAccess)
        Me.tab1.Controls.Add(Me.txtEmail)
        Me.tab1.Controls.Add(Me.txtPass)
        Me.tab1.Controls.Add(Me.txtEmployeeID)
        Me.tab1.Controls.Add(Me.txtcityTown)
        Me.tab1.Controls.Add(Me.txtHouseStreet)
        Me.tab1.Controls.Add(Me.chkStatus)
        Me.tab1.Controls.Add(Me.txtBarangay)
        Me.tab1.Controls.Add(Me.txtZip)
        Me.tab1.Controls.Add(Me.txtBranch)
        Me.tab1.Controls.Add(Me.txtProvince)
        Me.tab1.Controls.Add(Me.txtMobile)
        Me.tab1.Controls.Add(Me.txtFax)
        Me.tab1.Controls.Add(Me.cboGroup)
        Me.tab2.Controls.Add(Me.clstListGroupAccess)
        Me.tab2.Controls.Add(Me.clstListBranchAccess)
        Me.Controls.Add(Me.tabUnit)
        Me.tabUnit.Controls.Add(Me.tab_User)
        Me.tabUnit.Controls.Add(Me.tab_Users)
        Me.tab_User.Controls.Add(Me.cbo_UserGroup)
        Me.tab_User.Controls.Add(Me.chk_OnSchedule)
        Me.tab_User.Controls.Add(Me.txtSign_on)
        Me.tab_User.Controls.Add(Me.txt_Password)
        Me.tab_Users.Controls.Add(Me.dgvUsers)
        Me.Controls.Add(Me.tcUserProfile)
        Me.tcUserProfile.Controls.Add(Me.tpProfile)
        Me.tpProfile.Controls.Add(Me.txtIDNumber)
        Me.tpProfile.Controls.Add(Me.c636045057bdf995133fff3634ca91d80)
        Me.tpProfile.Controls.Add(Me.ce38624b37cdb6ec5a8ff4e2139b8b35f)
        Me.tpProfile.Controls.Add(Me.c233723b2bdfca0a3a3d1d0cf7385d86f)
        Me.tpProfile.Controls.Add(Me.txtUserText)
        Me.tpProfile.Controls.Add(Me.txtRole)
        Me.tpProfile.Controls.Add(Me.cf4912f7d48cf0f78323e603b386bb7e6)
        Me.tpProfile.Controls.Add(Me.cbbe464355e6451e56a27b21d08b83a25)
        Me.tpProfile.Controls.Add(Me.chkCurrentlyActive)
        Me.tpProfile.Controls.Add(Me.c06abaa8602996480fbfe77fabeaaa8ea)
        Me.tpProfile.Controls.Add(Me.c1a0e2e7c6f57544ea0ae6e6fd220c05e)
        Me.tpProfile.Controls.Add(Me.txtUserLastName)
        Me.tpProfile.Controls.Add(Me.txtPassword)
        Me.tpProfile.Controls.Add(Me.txtProfileName)
        Me.tpProfile.Controls.Add(Me.cboUserList)
        Me.tpProfile.Controls.Add(Me.lbxUserProviders)
        Me.tpProfile.Controls.Add(Me.txtUserMiddleInitial)
        Me.tpProfile.Controls.Add(Me.txtUserFirstName)
        Me.tpProfile.Controls.Add(Me.cbb39bf5d13ec75bef7990bd4e6f3d73d)
        Me.Controls.Add(Me.TabControl3)
        Me.TabControl3.Controls.Add(Me.TabPage4)
        Me.TabPage4.Controls.Add(Me.txtClinicName)
        Me.TabPage4.Controls.Add(Me.txtClinicArea)
        Me.TabPage4.Controls.Add(Me.txtClinicFax)
        Me.TabPage4.Controls.Add(Me.txtLocPhone)
        Me.TabPage4.Controls.Add(Me.txtAddress)
        Me.TabPage4.Controls.Add(Me.txtCity)
        Me.TabPage4.Controls.Add(Me.txtState)
        Me.TabPage4.Controls.Add(Me.txtClinicZip)
        Me.TabPage4.Controls.Add(Me.txtClinicPhone)
        Me.TabPage4.Controls.Add(Me.chkUseLocGroup)
        Me.TabPage4.Controls.Add(Me.cbLocation)
        Me.TabPage4.Controls.Add(Me.txtNPI)
        Me.TabPage4.Controls.Add(Me.txtTaxonomy)
        Me.TabPage4.Controls.Add(Me.txtMedLicNum)
        Me.TabPage4.Controls.Add(Me.cbProviders)
        Me.TabPage4.Controls.Add(Me.txtMedLicExp)
        Me.TabPage4.Controls.Add(Me.txtCAQHLoginID)
        Me.TabPage4.Controls.Add(Me.txtCAQHExp)
        Me.TabPage4.Controls.Add(Me.txtCAZUtil)
        Me.Controls.Add(Me.tabbedUsers)
        Me.tabbedUsers.Controls.Add(Me.tbpgProvider)
        Me.tbpgProvider.Controls.Add(Me.tbFNAME)
        Me.tbpgProvider.Controls.Add(Me.tbLNAME)
        Me.tbpgProvider.Controls.Add(Me.tbSSN)
        Me.tbpgProvider.Controls.Add(Me.tbINITIALS)
        Me.tbpgProvider.Controls.Add(Me.tbGRADUATED)
        Me.tbpgProvider.Controls.Add(Me.tbSCHOOL)
        Me.tbpgProvider.Controls.Add(Me.tbLICENSE)
        Me.tbpgProvider.Controls.Add(Me.tbCERTIFICATE)
        Me.tbpgProvider.Controls.Add(Me.tbBIRTHDATE)
        Me.tbpgProvider.Controls.Add(Me.tbLICENSE_STATE)
        Me.tbpgProvider.Controls.Add(Me.tbCERTIFICATE_EXPIRE)
        Me.tbpgProvider.Controls.Add(Me.tbUSERFIELD3)
        Me.tbpgProvider.Controls.Add(Me.tbLICENSE_EXPIRE)
        Me.tbpgProvider.Controls.Add(Me.tbUSERFIELD1)
        Me.tbpgProvider.Controls.Add(Me.tbUSERFIELD2)
        Me.tbpgProvider.Controls.Add(Me.tbIpadNo)
        Me.tbpgProvider.Controls.Add(Me.tbTerminationDate)
        Me.tbpgProvider.Controls.Add(Me.cboGENDER)
        Me.tbpgProvider.Controls.Add(Me.chkShowEnrollmentInvite)
        Me.tbpgProvider.Controls.Add(Me.cboProviders)
        Me.Controls.Add(Me.cbxUsers)
        Me.Controls.Add(Me.txtLogon)
        Me.Controls.Add(Me.lbxLocs)
        Me.Controls.Add(Me.lbxQualifers)
        Me.Controls.Add(Me.gridUserLogout)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtFind)
        Me.Controls.Add(Me.chkOffices)
        Me.Controls.Add(Me.txtLicence)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.txtConfirmPwd)
        Me.Controls.Add(Me.txtReportHead)
        Me.Controls.Add(Me.txtPager)
        Me.Controls.Add(Me.cboRegisteredName)
        Me.Controls.Add(Me.cboAreaLicence)
        Me.Controls.Add(Me.btnOpenConfig)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents cmdClearPwd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtUsrPassword As System.Windows.Forms.TextBox
    Friend WithEvents btnSignature As System.Windows.Forms.Button
    Friend WithEvents txtTelExt As System.Windows.Forms.TextBox
    Friend WithEvents txtUsrID As System.Windows.Forms.TextBox
    Friend WithEvents txtUsrDesignation As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents chlstDb As System.Windows.Forms.CheckedListBox
    Friend WithEvents chlstSBU As System.Windows.Forms.CheckedListBox
    Friend WithEvents ctxtMRes2BankAcc As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents ctxtMRes2PhoneOff As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents ctxtMRes1PhoneOff As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents ctxtMZoneCode As System.Windows.Forms.MaskedTextBox
    Friend WithEvents ctxtMAddr1 As System.Windows.Forms.TextBox
    Friend WithEvents ctxtMCivicNo As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents ctxtMUnitNo As System.Windows.Forms.MaskedTextBox
    Friend WithEvents ctxtMLevelNo As System.Windows.Forms.MaskedTextBox
    Friend WithEvents chkSame As System.Windows.Forms.CheckBox
    Friend WithEvents cboMCity As System.Windows.Forms.ComboBox
    Friend WithEvents txtMZip As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents ctxtMRes2PhoneMobile As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents txtMRes2Email As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents txtRem As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents uixGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents uixView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents clmBankIDNew As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents clmBankNew As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents clmBankAccNoNew As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents clmBankAccNameNew As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents tmpBankID As System.Windows.Forms.ComboBox
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnAddNew As System.Windows.Forms.Button
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents tabUnit As System.Windows.Forms.TabControl
    Friend WithEvents tabbedUsers As System.Windows.Forms.TabControl
    Friend WithEvents tbpgProvider As System.Windows.Forms.TabPage
    Friend WithEvents tbFNAME As System.Windows.Forms.TextBox
    Friend WithEvents tbLNAME As System.Windows.Forms.TextBox
    Friend WithEvents tbSSN As System.Windows.Forms.TextBox
    Friend WithEvents tbINITIALS As System.Windows.Forms.TextBox
    Friend WithEvents tbGRADUATED As System.Windows.Forms.TextBox
    Friend WithEvents tbSCHOOL As System.Windows.Forms.TextBox
    Friend WithEvents tbLICENSE As System.Windows.Forms.TextBox
    Friend WithEvents tbCERTIFICATE As System.Windows.Forms.TextBox
    Friend WithEvents tbBIRTHDATE As System.Windows.Forms.TextBox
    Friend WithEvents tbLICENSE_STATE As System.Windows.Forms.MaskedTextBox
    Friend WithEvents tbCERTIFICATE_EXPIRE As System.Windows.Forms.MaskedTextBox
    Friend WithEvents tbUSERFIELD3 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents tbLICENSE_EXPIRE As System.Windows.Forms.MaskedTextBox
    Friend WithEvents tbUSERFIELD1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents tbUSERFIELD2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents tbIpadNo As System.Windows.Forms.MaskedTextBox
    Friend WithEvents tbTerminationDate As System.Windows.Forms.TextBox
    Friend WithEvents cboGENDER As System.Windows.Forms.ComboBox
    Friend WithEvents chkShowEnrollmentInvite As System.Windows.Forms.CheckBox
    Friend WithEvents cboProviders As System.Windows.Forms.ComboBox
    Friend WithEvents txtFind As System.Windows.Forms.TextBox
    Friend WithEvents chkOffices As System.Windows.Forms.CheckedListBox
    Friend WithEvents txtLicence As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents txtConfirmPwd As System.Windows.Forms.TextBox
    Friend WithEvents txtReportHead As System.Windows.Forms.TextBox
    Friend WithEvents txtPager As System.Windows.Forms.TextBox
    Friend WithEvents cboRegisteredName As System.Windows.Forms.ComboBox
    Friend WithEvents cboAreaLicence As System.Windows.Forms.ComboBox
    Friend WithEvents btnOpenConfig As System.Windows.Forms.Button
End Class
