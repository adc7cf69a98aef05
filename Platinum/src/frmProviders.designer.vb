Partial Class frmProviders
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProviders))
        Me.tcProvidersDetails = New System.Windows.Forms.TabControl
        Me.tpApplicant = New System.Windows.Forms.TabPage
        Me.btnAddAffiliations = New DevExpress.XtraEditors.SimpleButton
        Me.txtAffiliations = New System.Windows.Forms.TextBox
        Me.lblAffiliations = New System.Windows.Forms.Label
        Me.lblTaxonomyCodes = New System.Windows.Forms.Label
        Me.lstTaxonomyCodes = New System.Windows.Forms.CheckedListBox
        Me.txtStartTime = New System.Windows.Forms.TextBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.lblEndTime = New System.Windows.Forms.Label
        Me.txtZipStartTime = New System.Windows.Forms.MaskedTextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtZipEndTime = New System.Windows.Forms.MaskedTextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.txtExtendRadius = New System.Windows.Forms.MaskedTextBox
        Me.txtEthnicity = New System.Windows.Forms.TextBox
        Me.txtLanguages = New System.Windows.Forms.TextBox
        Me.lblLanguages = New System.Windows.Forms.Label
        Me.lblEthnicityCode = New System.Windows.Forms.Label
        Me.txtproviderFEDTAX = New System.Windows.Forms.MaskedTextBox
        Me.lblSSN = New System.Windows.Forms.Label
        Me.txtproviderEIN = New System.Windows.Forms.MaskedTextBox
        Me.chkproviderSSN = New System.Windows.Forms.CheckBox
        Me.cbProviderEnabled = New System.Windows.Forms.ComboBox
        Me.txtProviderHousehold = New System.Windows.Forms.TextBox
        Me.lblProviderHousehold = New System.Windows.Forms.Label
        Me.lblproviderRate = New System.Windows.Forms.Label
        Me.txtproviderLName = New System.Windows.Forms.TextBox
        Me.lblproviderLName = New System.Windows.Forms.Label
        Me.lblEndDate = New System.Windows.Forms.Label
        Me.txtproviderFName = New System.Windows.Forms.TextBox
        Me.lblProviderName = New System.Windows.Forms.Label
        Me.txtproviderFirm = New System.Windows.Forms.TextBox
        Me.lblProviderFirm = New System.Windows.Forms.Label
        Me.tpOtherExpenses = New System.Windows.Forms.TabPage
        Me.gbMalaria = New System.Windows.Forms.GroupBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.chkM12 = New System.Windows.Forms.CheckBox
        Me.chkMar = New System.Windows.Forms.CheckBox
        Me.chkFeb = New System.Windows.Forms.CheckBox
        Me.chkApr = New System.Windows.Forms.CheckBox
        Me.chkJuly = New System.Windows.Forms.CheckBox
        Me.chkJune = New System.Windows.Forms.CheckBox
        Me.chkMay = New System.Windows.Forms.CheckBox
        Me.dtpM12PrvEndDate = New System.Windows.Forms.DateTimePicker
        Me.dtpM12PrvStartDate = New System.Windows.Forms.DateTimePicker
        Me.dtpMarPrvEndDate = New System.Windows.Forms.DateTimePicker
        Me.dtpMarPrvStartDate = New System.Windows.Forms.DateTimePicker
        Me.dtpAprPrvEndDate = New System.Windows.Forms.DateTimePicker
        Me.dtpAprPrvStartDate = New System.Windows.Forms.DateTimePicker
        Me.dtpFebPrvEndDate = New System.Windows.Forms.DateTimePicker
        Me.dtpFebPrvStartDate = New System.Windows.Forms.DateTimePicker
        Me.dtpJulyPrvEndDate = New System.Windows.Forms.DateTimePicker
        Me.dtpJulyPrvStartDate = New System.Windows.Forms.DateTimePicker
        Me.dtpJunePrvEndDate = New System.Windows.Forms.DateTimePicker
        Me.dtpJunePrvStartDate = New System.Windows.Forms.DateTimePicker
        Me.dtpMayPrvEndDate = New System.Windows.Forms.DateTimePicker
        Me.dtpMayPrvStartDate = New System.Windows.Forms.DateTimePicker
        Me.dctpNovPrvEndDate = New System.Windows.Forms.DateTimePicker
        Me.dtpNovPrvStartDate = New System.Windows.Forms.DateTimePicker
        Me.dtpDecPrvEndDate = New System.Windows.Forms.DateTimePicker
        Me.dtpDecPrvStartDate = New System.Windows.Forms.DateTimePicker
        Me.dtpOctPrvEndDate = New System.Windows.Forms.DateTimePicker
        Me.dtpOctPrvStartDate = New System.Windows.Forms.DateTimePicker
        Me.dtpSeptPrvEndDate = New System.Windows.Forms.DateTimePicker
        Me.dtpSeptPrvStartDate = New System.Windows.Forms.DateTimePicker
        Me.dtpAugPrvEndDate = New System.Windows.Forms.DateTimePicker
        Me.dtpAugPrvStartDate = New System.Windows.Forms.DateTimePicker
        Me.dtpNovDate = New System.Windows.Forms.DateTimePicker
        Me.dtpJanDate = New System.Windows.Forms.DateTimePicker
        Me.dtpOctDate = New System.Windows.Forms.DateTimePicker
        Me.dtpSeptDate = New System.Windows.Forms.DateTimePicker
        Me.chkAug = New System.Windows.Forms.CheckBox
        Me.chkNov = New System.Windows.Forms.CheckBox
        Me.chkJan = New System.Windows.Forms.CheckBox
        Me.chkOct = New System.Windows.Forms.CheckBox
        Me.chkSept = New System.Windows.Forms.CheckBox
        Me.chkDec = New System.Windows.Forms.CheckBox
        Me.chkM1 = New System.Windows.Forms.CheckBox
        Me.rbnQuantity = New System.Windows.Forms.RadioButton
        Me.rbnDollars = New System.Windows.Forms.RadioButton
        Me.lblMileageCost = New System.Windows.Forms.Label
        Me.cbCostType = New System.Windows.Forms.ComboBox
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.btnAddNew = New System.Windows.Forms.Button
        Me.btnUnassign = New System.Windows.Forms.Button
        Me.BtnClose = New System.Windows.Forms.Button
        Me.rdoInactive = New System.Windows.Forms.RadioButton()
        Me.btnZipCodes = New System.Windows.Forms.Button()
        Me.btnChangeLocation = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.tcProviderProfile = New System.Windows.Forms.TabControl()
        Me.tpProfile = New System.Windows.Forms.TabPage()
        Me.grpActive = New System.Windows.Forms.GroupBox()
        Me.tctProviders = New System.Windows.Forms.TabControl()
        Me.ProviderTab = New System.Windows.Forms.TabPage()
        Me.tabControlNewProvider = New System.Windows.Forms.TabControl()
        Me.tabProviderDemographic = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtNPINumber = New System.Windows.Forms.TextBox()
        Me.cboProviderLocationCode = New System.Windows.Forms.ComboBox()
        Me.txtProviderName = New System.Windows.Forms.TextBox()
        Me.cboScope = New System.Windows.Forms.ComboBox()
        Me.lstLocationWorksAt = New System.Windows.Forms.CheckedListBox()
        Me.rdoActive = New System.Windows.Forms.RadioButton()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.cmbLocation = New System.Windows.Forms.ComboBox()
        Me.txtFax = New System.Windows.Forms.MaskedTextBox()
        Me.txtZipCode = New System.Windows.Forms.TextBox()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.cboProvider = New System.Windows.Forms.ComboBox()
        Me.ErrorProviderProfile = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.c1a0e2e7c6f57544ea0ae6e6fd220c05e = New System.Windows.Forms.TextBox()
        Me.c1fe1e4ba48e1f0e40369b96abe505575 = New System.Windows.Forms.TextBox()
        Me.txtUserText = New System.Windows.Forms.TextBox()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.txtProfileName = New System.Windows.Forms.TextBox()
        Me.txtRole = New System.Windows.Forms.TextBox()
        Me.cboProviderList = New System.Windows.Forms.ComboBox()
        Me.c06abaa8602996480fbfe77fabeaaa8ea = New System.Windows.Forms.ComboBox()
        Me.txtIDNumber = New System.Windows.Forms.TextBox()
        Me.cbb39bf5d13ec75bef7990bd4e6f3d73d = New System.Windows.Forms.TextBox()
        Me.cbbe464355e6451e56a27b21d08b83a25 = New System.Windows.Forms.MaskedTextBox()
        Me.cf4912f7d48cf0f78323e603b386bb7e6 = New System.Windows.Forms.MaskedTextBox()
        Me.c233723b2bdfca0a3a3d1d0cf7385d86f = New System.Windows.Forms.MaskedTextBox()
        Me.c636045057bdf995133fff3634ca91d80 = New System.Windows.Forms.MaskedTextBox()
        Me.ce38624b37cdb6ec5a8ff4e2139b8b35f = New System.Windows.Forms.MaskedTextBox()
        Me.clbProviderLocations = New System.Windows.Forms.CheckedListBox()
        Me.CboMonWorkHrsTo = New System.Windows.Forms.DateTimePicker()
        Me.cbCM = New System.Windows.Forms.CheckBox()
        Me.cbDirect = New System.Windows.Forms.CheckBox()
        Me.cbFLBC = New System.Windows.Forms.CheckBox()
        Me.cbGroup = New System.Windows.Forms.CheckBox()
        Me.cbHMO = New System.Windows.Forms.CheckBox()
        Me.cbMC = New System.Windows.Forms.CheckBox()
        Me.cbMed = New System.Windows.Forms.CheckBox()
        Me.cbNPI = New System.Windows.Forms.ComboBox()
        Me.cbOP = New System.Windows.Forms.CheckBox()
        Me.cbOth = New System.Windows.Forms.CheckBox()
        Me.cbPPO = New System.Windows.Forms.CheckBox()
        Me.cbPS = New System.Windows.Forms.CheckBox()
        Me.cbSNF = New System.Windows.Forms.CheckBox()
        Me.cbTaxonomy = New System.Windows.Forms.ComboBox()
        Me.cbTerm = New System.Windows.Forms.CheckBox()
        Me.cbTri = New System.Windows.Forms.CheckBox()
        Me.cboAffiliation = New System.Windows.Forms.ComboBox()
        Me.cboAffiliationCity = New System.Windows.Forms.ComboBox()
        Me.cboAgreementRecvd = New System.Windows.Forms.ComboBox()
        Me.cboContrReqSent = New System.Windows.Forms.ComboBox()
        Me.cboContractStatus = New System.Windows.Forms.ComboBox()
        Me.cboContractType = New System.Windows.Forms.ComboBox()
        Me.cboContractingOrg = New System.Windows.Forms.ComboBox()
        Me.cboFriBreakHoursFrom = New System.Windows.Forms.DateTimePicker()
        Me.cboFriBreakHoursTo = New System.Windows.Forms.DateTimePicker()
        Me.cboFriWorkHrsFrom = New System.Windows.Forms.DateTimePicker()
        Me.cboFriWorkHrsTo = New System.Windows.Forms.DateTimePicker()
        Me.cboMonBreakHoursFrom = New System.Windows.Forms.DateTimePicker()
        Me.cboMonBreakHoursTo = New System.Windows.Forms.DateTimePicker()
        Me.cboMonWorkHrsFrom = New System.Windows.Forms.DateTimePicker()
        Me.cboPayer = New System.Windows.Forms.ComboBox()
        Me.cboProviders = New System.Windows.Forms.ComboBox()
        Me.cboSatBreakHoursFrom = New System.Windows.Forms.DateTimePicker()
        Me.cboSatBreakHoursTo = New System.Windows.Forms.DateTimePicker()
        Me.cboSatWorkHrsFrom = New System.Windows.Forms.DateTimePicker()
        Me.cboSatWorkHrsTo = New System.Windows.Forms.DateTimePicker()
        Me.cboState = New System.Windows.Forms.ComboBox()
        Me.cboSunBreakHoursFrom = New System.Windows.Forms.DateTimePicker()
        Me.cboSunBreakHoursTo = New System.Windows.Forms.DateTimePicker()
        Me.cboSunWorkHrsFrom = New System.Windows.Forms.DateTimePicker()
        Me.cboSunWorkHrsTo = New System.Windows.Forms.DateTimePicker()
        Me.cboThuBreakHoursFrom = New System.Windows.Forms.DateTimePicker()
        Me.cboThuBreakHoursTo = New System.Windows.Forms.DateTimePicker()
        Me.cboThuWorkHrsFrom = New System.Windows.Forms.DateTimePicker()
        Me.cboThuWorkHrsTo = New System.Windows.Forms.DateTimePicker()
        Me.cboTueBreakHoursFrom = New System.Windows.Forms.DateTimePicker()
        Me.cboTueBreakHoursTo = New System.Windows.Forms.DateTimePicker()
        Me.cboTueWorkHrsFrom = New System.Windows.Forms.DateTimePicker()
        Me.cboTueWorkHrsTo = New System.Windows.Forms.DateTimePicker()
        Me.cboWedBreakHoursFrom = New System.Windows.Forms.DateTimePicker()
        Me.cboWedBreakHoursTo = New System.Windows.Forms.DateTimePicker()
        Me.cboWedWorkHrsFrom = New System.Windows.Forms.DateTimePicker()
        Me.cboWedWorkHrsTo = New System.Windows.Forms.DateTimePicker()
        Me.chkActive = New System.Windows.Forms.CheckBox()
        Me.chkAffiliationIsActive = New System.Windows.Forms.CheckBox()
        Me.chkAllowWebDisplay = New System.Windows.Forms.CheckBox()
        Me.chkAssMain = New System.Windows.Forms.CheckBox()
        Me.chkAssisted = New System.Windows.Forms.CheckBox()
        Me.chkCred = New System.Windows.Forms.CheckBox()
        Me.chkECFOnly = New System.Windows.Forms.CheckBox()
        Me.chkEmergency = New System.Windows.Forms.CheckBox()
        Me.chkFacIsUnknown = New System.Windows.Forms.CheckBox()
        Me.chkFriBreak = New System.Windows.Forms.CheckBox()
        Me.chkFriWork = New System.Windows.Forms.CheckBox()
        Me.chkFullPanel = New System.Windows.Forms.CheckBox()
        Me.chkGPNotContract = New System.Windows.Forms.CheckBox()
        Me.chkHead = New System.Windows.Forms.CheckBox()
        Me.chkInternal = New System.Windows.Forms.CheckBox()
        Me.chkIsConsumer = New System.Windows.Forms.CheckBox()
        Me.chkIsCritic = New System.Windows.Forms.CheckBox()
        Me.chkIsNewEmployee = New System.Windows.Forms.CheckBox()
        Me.chkIsReinstatement = New System.Windows.Forms.CheckBox()
        Me.chkIsTraveler = New System.Windows.Forms.CheckBox()
        Me.chkMedicalStaff = New System.Windows.Forms.CheckBox()
        Me.chkMonBreak = New System.Windows.Forms.CheckBox()
        Me.chkMonWork = New System.Windows.Forms.CheckBox()
        Me.chkNoAuth = New System.Windows.Forms.CheckBox()
        Me.chkNoECF = New System.Windows.Forms.CheckBox()
        Me.chkNoStaffingPrivilege = New System.Windows.Forms.CheckBox()
        Me.chkOpcAdmin = New System.Windows.Forms.CheckBox()
        Me.chkProviderOnly = New System.Windows.Forms.CheckBox()
        Me.chkResus = New System.Windows.Forms.CheckBox()
        Me.chkSIM = New System.Windows.Forms.CheckBox()
        Me.chkSatBreak = New System.Windows.Forms.CheckBox()
        Me.chkSatWork = New System.Windows.Forms.CheckBox()
        Me.chkSingleSource = New System.Windows.Forms.CheckBox()
        Me.chkStaffingPrivilege = New System.Windows.Forms.CheckBox()
        Me.chkSterile = New System.Windows.Forms.CheckBox()
        Me.chkSunBreak = New System.Windows.Forms.CheckBox()
        Me.chkSunWork = New System.Windows.Forms.CheckBox()
        Me.chkThuBreak = New System.Windows.Forms.CheckBox()
        Me.chkThuWork = New System.Windows.Forms.CheckBox()
        Me.chkTueBreak = New System.Windows.Forms.CheckBox()
        Me.chkTueWork = New System.Windows.Forms.CheckBox()
        Me.chkWCA = New System.Windows.Forms.CheckBox()
        Me.chkWalk = New System.Windows.Forms.CheckBox()
        Me.chkWedBreak = New System.Windows.Forms.CheckBox()
        Me.chkWedWork = New System.Windows.Forms.CheckBox()
        Me.clbAffiliationGeneric = New System.Windows.Forms.CheckedListBox()
        Me.clbProviderGroups = New System.Windows.Forms.CheckedListBox()
        Me.edtValue10 = New System.Windows.Forms.NumericUpDown()
        Me.edtValue11 = New System.Windows.Forms.NumericUpDown()
        Me.edtValue12 = New System.Windows.Forms.NumericUpDown()
        Me.edtValue13 = New System.Windows.Forms.NumericUpDown()
        Me.edtValue14 = New System.Windows.Forms.NumericUpDown()
        Me.edtValue15 = New System.Windows.Forms.NumericUpDown()
        Me.edtValue16 = New System.Windows.Forms.NumericUpDown()
        Me.edtValue17 = New System.Windows.Forms.NumericUpDown()
        Me.edtValue18 = New System.Windows.Forms.NumericUpDown()
        Me.edtValue19 = New System.Windows.Forms.NumericUpDown()
        Me.edtValue20 = New System.Windows.Forms.NumericUpDown()
        Me.edtValue21 = New System.Windows.Forms.NumericUpDown()
        Me.edtValue22 = New System.Windows.Forms.NumericUpDown()
        Me.edtValue23 = New System.Windows.Forms.NumericUpDown()
        Me.edtValue24 = New System.Windows.Forms.NumericUpDown()
        Me.edtValue25 = New System.Windows.Forms.NumericUpDown()
        Me.edtValue26 = New System.Windows.Forms.NumericUpDown()
        Me.edtValue27 = New System.Windows.Forms.NumericUpDown()
        Me.edtValue28 = New System.Windows.Forms.NumericUpDown()
        Me.rbLocationNA = New System.Windows.Forms.RadioButton()
        Me.rbProfessional = New System.Windows.Forms.RadioButton()
        Me.rdBCCompany = New System.Windows.Forms.RadioButton()
        Me.rdBCContact = New System.Windows.Forms.RadioButton()
        Me.rdo_IsPrimary = New System.Windows.Forms.RadioButton()
        Me.rdo_IsSecondary = New System.Windows.Forms.RadioButton()
        Me.txtAcceptsAssignment = New System.Windows.Forms.TextBox()
        Me.txtAccountsComments = New System.Windows.Forms.NumericUpDown()
        Me.txtActiveComments = New System.Windows.Forms.NumericUpDown()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.txtAdminComments = New System.Windows.Forms.NumericUpDown()
        Me.txtAffiliationAddress = New System.Windows.Forms.TextBox()
        Me.txtAffiliationAgreementType = New System.Windows.Forms.TextBox()
        Me.txtAffiliationContact = New System.Windows.Forms.TextBox()
        Me.txtAffiliationContactTitle = New System.Windows.Forms.TextBox()
        Me.txtAffiliationContractType = New System.Windows.Forms.TextBox()
        Me.txtAffiliationEmail = New System.Windows.Forms.TextBox()
        Me.txtAffiliationFax = New System.Windows.Forms.TextBox()
        Me.txtAffiliationName = New System.Windows.Forms.TextBox()
        Me.txtAffiliationNotes = New System.Windows.Forms.TextBox()
        Me.txtAffiliationPhone = New System.Windows.Forms.TextBox()
        Me.txtAffiliationStaffRatio = New System.Windows.Forms.TextBox()
        Me.txtAffiliationState = New System.Windows.Forms.TextBox()
        Me.txtAffiliationZip = New System.Windows.Forms.TextBox()
        Me.txtAgreementRecvdDate = New System.Windows.Forms.TextBox()
        Me.txtAppToContrDate = New System.Windows.Forms.TextBox()
        Me.txtAttDueDate = New System.Windows.Forms.TextBox()
        Me.txtBADDEBT = New System.Windows.Forms.TextBox()
        Me.txtBillAddress = New System.Windows.Forms.TextBox()
        Me.txtBillCityStZip = New System.Windows.Forms.TextBox()
        Me.txtBillFax = New System.Windows.Forms.TextBox()
        Me.txtBillName = New System.Windows.Forms.TextBox()
        Me.txtBillPhone = New System.Windows.Forms.TextBox()
        Me.txtCase1 = New System.Windows.Forms.TextBox()
        Me.txtCase2 = New System.Windows.Forms.TextBox()
        Me.txtCase3 = New System.Windows.Forms.TextBox()
        Me.txtCase4 = New System.Windows.Forms.TextBox()
        Me.txtCell = New System.Windows.Forms.TextBox()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.txtComments = New System.Windows.Forms.TextBox()
        Me.txtConsumablesComments = New System.Windows.Forms.NumericUpDown()
        Me.txtContact = New System.Windows.Forms.TextBox()
        Me.txtContactEmail = New System.Windows.Forms.TextBox()
        Me.txtContactPhone = New System.Windows.Forms.TextBox()
        Me.txtContrSentDate = New System.Windows.Forms.TextBox()
        Me.txtContrSignedDate = New System.Windows.Forms.TextBox()
        Me.txtDescription = New System.Windows.Forms.NumericUpDown()
        Me.txtECFOnly = New System.Windows.Forms.TextBox()
        Me.txtHomeTel = New System.Windows.Forms.TextBox()
        Me.txtIDNo = New System.Windows.Forms.TextBox()
        Me.txtImportantNote = New System.Windows.Forms.NumericUpDown()
        Me.txtLastLicVerification = New System.Windows.Forms.TextBox()
        Me.txtLicLevel = New System.Windows.Forms.TextBox()
        Me.txtLicense = New System.Windows.Forms.TextBox()
        Me.txtMediCalID = New System.Windows.Forms.TextBox()
        Me.txtMedicalStaff = New System.Windows.Forms.TextBox()
        Me.txtMedicalStaffOnly = New System.Windows.Forms.TextBox()
        Me.txtMedicareID = New System.Windows.Forms.TextBox()
        Me.txtModNum = New System.Windows.Forms.TextBox()
        Me.txtNextLicExpiration = New System.Windows.Forms.TextBox()
        Me.txtNextLicRenewDate = New System.Windows.Forms.TextBox()
        Me.txtNoECF = New System.Windows.Forms.TextBox()
        Me.txtNoStaffPrivilegeDate = New System.Windows.Forms.TextBox()
        Me.txtNote = New System.Windows.Forms.TextBox()
        Me.txtNursingComments = New System.Windows.Forms.NumericUpDown()
        Me.txtOfficeHours = New System.Windows.Forms.TextBox()
        Me.txtOpcComments = New System.Windows.Forms.NumericUpDown()
        Me.txtPayer = New System.Windows.Forms.TextBox()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.txtPrevAddress = New System.Windows.Forms.TextBox()
        Me.txtPrevCityStZip = New System.Windows.Forms.TextBox()
        Me.txtPrevFirm = New System.Windows.Forms.TextBox()
        Me.txtPrevID = New System.Windows.Forms.TextBox()
        Me.txtPrevName = New System.Windows.Forms.TextBox()
        Me.txtPrevPhone = New System.Windows.Forms.TextBox()
        Me.txtProfEmpContrDate = New System.Windows.Forms.TextBox()
        Me.txtProvInitials = New System.Windows.Forms.TextBox()
        Me.txtProvName = New System.Windows.Forms.TextBox()
        Me.txtProvServOffDate = New System.Windows.Forms.TextBox()
        Me.txtProvSurname = New System.Windows.Forms.TextBox()
        Me.txtProvTitle = New System.Windows.Forms.TextBox()
        Me.txtProviderCompany = New System.Windows.Forms.TextBox()
        Me.txtProviderDegree = New System.Windows.Forms.TextBox()
        Me.txtProviderDepartment = New System.Windows.Forms.TextBox()
        Me.txtProviderExamPassed = New System.Windows.Forms.TextBox()
        Me.txtProviderFirstName = New System.Windows.Forms.TextBox()
        Me.txtProviderLastName = New System.Windows.Forms.TextBox()
        Me.txtProviderNPI = New System.Windows.Forms.TextBox()
        Me.txtProviderOnly = New System.Windows.Forms.TextBox()
        Me.txtProviderOtherInformation = New System.Windows.Forms.TextBox()
        Me.txtProviderTitle = New System.Windows.Forms.TextBox()
        Me.txtSANO = New System.Windows.Forms.TextBox()
        Me.txtSingleSiteDate = New System.Windows.Forms.TextBox()
        Me.txtSingleSource = New System.Windows.Forms.TextBox()
        Me.txtSingleView = New System.Windows.Forms.TextBox()
        Me.txtSpecialty = New System.Windows.Forms.TextBox()
        Me.txtStaffContrDate = New System.Windows.Forms.TextBox()
        Me.txtStaffingPrivilege = New System.Windows.Forms.TextBox()
        Me.txtSupplementalDate = New System.Windows.Forms.TextBox()
        Me.txtTDDate = New System.Windows.Forms.TextBox()
        Me.txtTaxID = New System.Windows.Forms.TextBox()
        Me.txtTransactional = New System.Windows.Forms.NumericUpDown()
        Me.txtUPIN = New System.Windows.Forms.TextBox()
        Me.txtWebsite = New System.Windows.Forms.TextBox()
        Me.txtWorkTel = New System.Windows.Forms.TextBox()
        Me.txtaddress1 = New System.Windows.Forms.TextBox()
        Me.txtaddress2 = New System.Windows.Forms.TextBox()
        Me.txtcontactNo = New System.Windows.Forms.TextBox()
        Me.txtmobile = New System.Windows.Forms.TextBox()
        Me.rbFacility = New System.Windows.Forms.RadioButton()
        Me.tcProvidersDetails.SuspendLayout()
        Me.tpApplicant.SuspendLayout()
        Me.tpOtherExpenses.SuspendLayout()
        Me.gbMalaria.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tcProvidersDetails
        '
        Me.tcProvidersDetails.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tcProvidersDetails.Controls.Add(Me.tpApplicant)
        Me.tcProvidersDetails.Controls.Add(Me.tpOtherExpenses)
        Me.tcProvidersDetails.Font = New System.Drawing.Font(A.NumberedStrings.GetString(2931), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcProvidersDetails.ItemSize = New System.Drawing.Size(300, 19)
        Me.tcProvidersDetails.Location = New System.Drawing.Point(26, 73)
        Me.tcProvidersDetails.Name = A.NumberedStrings.GetString(194772)
        Me.tcProvidersDetails.SelectedIndex = 0
        Me.tcProvidersDetails.Size = New System.Drawing.Size(646, 392)
        Me.tcProvidersDetails.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tcProvidersDetails.TabIndex = 55
        Me.tcProvidersDetails.TabStop = False
        '
        'tpApplicant
        '
        Me.tpApplicant.BackColor = System.Drawing.SystemColors.Control
        Me.tpApplicant.Controls.Add(Me.btnAddAffiliations)
        Me.tpApplicant.Controls.Add(Me.txtAffiliations)
        Me.tpApplicant.Controls.Add(Me.lblAffiliations)
        Me.tpApplicant.Controls.Add(Me.lblTaxonomyCodes)
        Me.tpApplicant.Controls.Add(Me.lstTaxonomyCodes)
        Me.tpApplicant.Controls.Add(Me.txtStartTime)
        Me.tpApplicant.Controls.Add(Me.Label47)
        Me.tpApplicant.Controls.Add(Me.lblEndTime)
        Me.tpApplicant.Controls.Add(Me.txtZipStartTime)
        Me.tpApplicant.Controls.Add(Me.Label25)
        Me.tpApplicant.Controls.Add(Me.txtZipEndTime)
        Me.tpApplicant.Controls.Add(Me.Label42)
        Me.tpApplicant.Controls.Add(Me.txtExtendRadius)
        Me.tpApplicant.Controls.Add(Me.txtEthnicity)
        Me.tpApplicant.Controls.Add(Me.txtLanguages)
        Me.tpApplicant.Controls.Add(Me.lblLanguages)
        Me.tpApplicant.Controls.Add(Me.lblEthnicityCode)
        Me.tpApplicant.Controls.Add(Me.txtproviderFEDTAX)
        Me.tpApplicant.Controls.Add(Me.lblSSN)
        Me.tpApplicant.Controls.Add(Me.txtproviderEIN)
        Me.tpApplicant.Controls.Add(Me.chkproviderSSN)
        Me.tpApplicant.Controls.Add(Me.cbProviderEnabled)
        Me.tpApplicant.Controls.Add(Me.txtProviderHousehold)
        Me.tpApplicant.Controls.Add(Me.lblProviderHousehold)
        Me.tpApplicant.Controls.Add(Me.lblproviderRate)
        Me.tpApplicant.Controls.Add(Me.txtproviderLName)
        Me.tpApplicant.Controls.Add(Me.lblproviderLName)
        Me.tpApplicant.Controls.Add(Me.lblEndDate)
        Me.tpApplicant.Controls.Add(Me.txtproviderFName)
        Me.tpApplicant.Controls.Add(Me.lblProviderName)
        Me.tpApplicant.Controls.Add(Me.txtproviderFirm)
        Me.tpApplicant.Controls.Add(Me.lblProviderFirm)
        Me.tpApplicant.Location = New System.Drawing.Point(4, 23)
        Me.tpApplicant.Name = A.NumberedStrings.GetString(194795)
        Me.tpApplicant.Padding = New System.Windows.Forms.Padding(3)
        Me.tpApplicant.Size = New System.Drawing.Size(638, 365)
        Me.tpApplicant.TabIndex = 0
        Me.tpApplicant.Text = A.NumberedStrings.GetString(194804)
        '
        'btnAddAffiliations
        '
        Me.btnAddAffiliations.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddAffiliations.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnAddAffiliations.Image = Global.Platinum.My.Resources.Resources.Add
        Me.btnAddAffiliations.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.btnAddAffiliations.Location = New System.Drawing.Point(205, 106)
        Me.btnAddAffiliations.Name = A.NumberedStrings.GetString(104534)
        Me.btnAddAffiliations.Size = New System.Drawing.Size(22, 22)
        Me.btnAddAffiliations.TabIndex = 146
        Me.btnAddAffiliations.TabStop = False
        Me.btnAddAffiliations.ToolTip = A.NumberedStrings.GetString(104561)
        '
        'txtAffiliations
        '
        Me.txtAffiliations.Location = New System.Drawing.Point(92, 106)
        Me.txtAffiliations.MaxLength = 5
        Me.txtAffiliations.Name = A.NumberedStrings.GetString(104513)
        Me.txtAffiliations.Size = New System.Drawing.Size(85, 20)
        Me.txtAffiliations.TabIndex = 4
        '
        'lblAffiliations
        '
        Me.lblAffiliations.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAffiliations.AutoSize = True
        Me.lblAffiliations.Location = New System.Drawing.Point(327, 210)
        Me.lblAffiliations.Name = A.NumberedStrings.GetString(128634)
        Me.lblAffiliations.Size = New System.Drawing.Size(49, 14)
        Me.lblAffiliations.TabIndex = 96
        Me.lblAffiliations.Tag = A.NumberedStrings.GetString(41306)
        Me.lblAffiliations.Text = A.NumberedStrings.GetString(56724)
        '
        'lblTaxonomyCodes
        '
        Me.lblTaxonomyCodes.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTaxonomyCodes.AutoSize = True
        Me.lblTaxonomyCodes.Location = New System.Drawing.Point(327, 31)
        Me.lblTaxonomyCodes.Name = A.NumberedStrings.GetString(51393)
        Me.lblTaxonomyCodes.Size = New System.Drawing.Size(103, 14)
        Me.lblTaxonomyCodes.TabIndex = 95
        Me.lblTaxonomyCodes.Tag = A.NumberedStrings.GetString(41306)
        Me.lblTaxonomyCodes.Text = A.NumberedStrings.GetString(194845)
        '
        'lstTaxonomyCodes
        '
        Me.lstTaxonomyCodes.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstTaxonomyCodes.FormattingEnabled = True
        Me.lstTaxonomyCodes.Location = New System.Drawing.Point(330, 50)
        Me.lstTaxonomyCodes.Name = A.NumberedStrings.GetString(194882)
        Me.lstTaxonomyCodes.Size = New System.Drawing.Size(289, 139)
        Me.lstTaxonomyCodes.TabIndex = 15
        Me.lstTaxonomyCodes.Tag = A.NumberedStrings.GetString(41306)
        '
        'txtStartTime
        '
        Me.txtStartTime.Location = New System.Drawing.Point(92, 321)
        Me.txtStartTime.Margin = New System.Windows.Forms.Padding(1)
        Me.txtStartTime.MaxLength = 50
        Me.txtStartTime.Name = A.NumberedStrings.GetString(51876)
        Me.txtStartTime.Size = New System.Drawing.Size(212, 20)
        Me.txtStartTime.TabIndex = 14
        Me.txtStartTime.Tag = A.NumberedStrings.GetString(41306)
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(57, 325)
        Me.Label47.Name = A.NumberedStrings.GetString(51475)
        Me.Label47.Size = New System.Drawing.Size(31, 14)
        Me.Label47.TabIndex = 93
        Me.Label47.Tag = A.NumberedStrings.GetString(41306)
        Me.Label47.Text = A.NumberedStrings.GetString(8882)
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEndTime
        '
        Me.lblEndTime.AutoSize = True
        Me.lblEndTime.Location = New System.Drawing.Point(21, 298)
        Me.lblEndTime.Name = A.NumberedStrings.GetString(51495)
        Me.lblEndTime.Size = New System.Drawing.Size(67, 14)
        Me.lblEndTime.TabIndex = 91
        Me.lblEndTime.Tag = A.NumberedStrings.GetString(41306)
        Me.lblEndTime.Text = A.NumberedStrings.GetString(99091)
        Me.lblEndTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtZipStartTime
        '
        Me.txtZipStartTime.Location = New System.Drawing.Point(92, 295)
        Me.txtZipStartTime.Margin = New System.Windows.Forms.Padding(1)
        Me.txtZipStartTime.Mask = A.NumberedStrings.GetString(51742)
        Me.txtZipStartTime.Name = A.NumberedStrings.GetString(104128)
        Me.txtZipStartTime.Size = New System.Drawing.Size(97, 20)
        Me.txtZipStartTime.TabIndex = 13
        Me.txtZipStartTime.Tag = A.NumberedStrings.GetString(41306)
        Me.txtZipStartTime.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(31, 272)
        Me.Label25.Name = A.NumberedStrings.GetString(104222)
        Me.Label25.Size = New System.Drawing.Size(57, 14)
        Me.Label25.TabIndex = 89
        Me.Label25.Tag = A.NumberedStrings.GetString(41306)
        Me.Label25.Text = A.NumberedStrings.GetString(99032)
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtZipEndTime
        '
        Me.txtZipEndTime.Location = New System.Drawing.Point(92, 269)
        Me.txtZipEndTime.Margin = New System.Windows.Forms.Padding(1)
        Me.txtZipEndTime.Mask = A.NumberedStrings.GetString(51742)
        Me.txtZipEndTime.Name = A.NumberedStrings.GetString(51814)
        Me.txtZipEndTime.Size = New System.Drawing.Size(97, 20)
        Me.txtZipEndTime.TabIndex = 12
        Me.txtZipEndTime.Tag = A.NumberedStrings.GetString(41306)
        Me.txtZipEndTime.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(21, 246)
        Me.Label42.Name = A.NumberedStrings.GetString(69173)
        Me.Label42.Size = New System.Drawing.Size(67, 14)
        Me.Label42.TabIndex = 87
        Me.Label42.Tag = A.NumberedStrings.GetString(41306)
        Me.Label42.Text = A.NumberedStrings.GetString(99011)
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtExtendRadius
        '
        Me.txtExtendRadius.Location = New System.Drawing.Point(92, 243)
        Me.txtExtendRadius.Margin = New System.Windows.Forms.Padding(1)
        Me.txtExtendRadius.Mask = A.NumberedStrings.GetString(51742)
        Me.txtExtendRadius.Name = A.NumberedStrings.GetString(51857)
        Me.txtExtendRadius.Size = New System.Drawing.Size(97, 20)
        Me.txtExtendRadius.TabIndex = 11
        Me.txtExtendRadius.Tag = A.NumberedStrings.GetString(41306)
        Me.txtExtendRadius.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txtEthnicity
        '
        Me.txtEthnicity.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEthnicity.Location = New System.Drawing.Point(330, 226)
        Me.txtEthnicity.Margin = New System.Windows.Forms.Padding(1)
        Me.txtEthnicity.MaxLength = 500
        Me.txtEthnicity.Multiline = True
        Me.txtEthnicity.Name = A.NumberedStrings.GetString(53876)
        Me.txtEthnicity.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtEthnicity.Size = New System.Drawing.Size(289, 105)
        Me.txtEthnicity.TabIndex = 16
        Me.txtEthnicity.Tag = A.NumberedStrings.GetString(41306)
        '
        'txtLanguages
        '
        Me.txtLanguages.BackColor = System.Drawing.SystemColors.Window
        Me.txtLanguages.Location = New System.Drawing.Point(245, 194)
        Me.txtLanguages.Margin = New System.Windows.Forms.Padding(1)
        Me.txtLanguages.MaxLength = 10
        Me.txtLanguages.Name = A.NumberedStrings.GetString(194905)
        Me.txtLanguages.Size = New System.Drawing.Size(59, 20)
        Me.txtLanguages.TabIndex = 9
        Me.txtLanguages.Tag = A.NumberedStrings.GetString(41306)
        Me.txtLanguages.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblLanguages
        '
        Me.lblLanguages.AutoSize = True
        Me.lblLanguages.Location = New System.Drawing.Point(216, 197)
        Me.lblLanguages.Name = A.NumberedStrings.GetString(51532)
        Me.lblLanguages.Size = New System.Drawing.Size(22, 14)
        Me.lblLanguages.TabIndex = 82
        Me.lblLanguages.Tag = A.NumberedStrings.GetString(41306)
        Me.lblLanguages.Text = A.NumberedStrings.GetString(51678)
        Me.lblLanguages.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEthnicityCode
        '
        Me.lblEthnicityCode.AutoSize = True
        Me.lblEthnicityCode.Location = New System.Drawing.Point(63, 221)
        Me.lblEthnicityCode.Name = A.NumberedStrings.GetString(59709)
        Me.lblEthnicityCode.Size = New System.Drawing.Size(25, 14)
        Me.lblEthnicityCode.TabIndex = 81
        Me.lblEthnicityCode.Tag = A.NumberedStrings.GetString(41306)
        Me.lblEthnicityCode.Text = A.NumberedStrings.GetString(99114)
        Me.lblEthnicityCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtproviderFEDTAX
        '
        Me.txtproviderFEDTAX.Location = New System.Drawing.Point(92, 217)
        Me.txtproviderFEDTAX.Margin = New System.Windows.Forms.Padding(1)
        Me.txtproviderFEDTAX.Mask = A.NumberedStrings.GetString(51742)
        Me.txtproviderFEDTAX.Name = A.NumberedStrings.GetString(104162)
        Me.txtproviderFEDTAX.Size = New System.Drawing.Size(97, 20)
        Me.txtproviderFEDTAX.TabIndex = 10
        Me.txtproviderFEDTAX.Tag = A.NumberedStrings.GetString(41306)
        Me.txtproviderFEDTAX.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'lblSSN
        '
        Me.lblSSN.AutoSize = True
        Me.lblSSN.Location = New System.Drawing.Point(18, 197)
        Me.lblSSN.Name = A.NumberedStrings.GetString(58957)
        Me.lblSSN.Size = New System.Drawing.Size(70, 14)
        Me.lblSSN.TabIndex = 80
        Me.lblSSN.Tag = A.NumberedStrings.GetString(41306)
        Me.lblSSN.Text = A.NumberedStrings.GetString(194920)
        Me.lblSSN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtproviderEIN
        '
        Me.txtproviderEIN.Location = New System.Drawing.Point(92, 193)
        Me.txtproviderEIN.Margin = New System.Windows.Forms.Padding(1)
        Me.txtproviderEIN.Mask = A.NumberedStrings.GetString(51742)
        Me.txtproviderEIN.Name = A.NumberedStrings.GetString(194945)
        Me.txtproviderEIN.Size = New System.Drawing.Size(97, 20)
        Me.txtproviderEIN.TabIndex = 8
        Me.txtproviderEIN.Tag = A.NumberedStrings.GetString(41306)
        Me.txtproviderEIN.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'chkproviderSSN
        '
        Me.chkproviderSSN.AutoSize = True
        Me.chkproviderSSN.Checked = True
        Me.chkproviderSSN.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkproviderSSN.Location = New System.Drawing.Point(244, 160)
        Me.chkproviderSSN.Margin = New System.Windows.Forms.Padding(1)
        Me.chkproviderSSN.Name = A.NumberedStrings.GetString(104252)
        Me.chkproviderSSN.Size = New System.Drawing.Size(57, 18)
        Me.chkproviderSSN.TabIndex = 7
        Me.chkproviderSSN.Tag = A.NumberedStrings.GetString(41306)
        Me.chkproviderSSN.Text = A.NumberedStrings.GetString(5872)
        Me.chkproviderSSN.UseVisualStyleBackColor = True
        '
        'cbProviderEnabled
        '
        Me.cbProviderEnabled.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbProviderEnabled.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbProviderEnabled.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbProviderEnabled.FormattingEnabled = True
        Me.cbProviderEnabled.Location = New System.Drawing.Point(92, 131)
        Me.cbProviderEnabled.Margin = New System.Windows.Forms.Padding(1)
        Me.cbProviderEnabled.MaxLength = 20
        Me.cbProviderEnabled.Name = A.NumberedStrings.GetString(104269)
        Me.cbProviderEnabled.Size = New System.Drawing.Size(212, 22)
        Me.cbProviderEnabled.TabIndex = 5
        Me.cbProviderEnabled.Tag = A.NumberedStrings.GetString(41306)
        '
        'txtProviderHousehold
        '
        Me.txtProviderHousehold.BackColor = System.Drawing.SystemColors.Control
        Me.txtProviderHousehold.Location = New System.Drawing.Point(92, 158)
        Me.txtProviderHousehold.Margin = New System.Windows.Forms.Padding(1)
        Me.txtProviderHousehold.MaxLength = 2
        Me.txtProviderHousehold.Name = A.NumberedStrings.GetString(104085)
        Me.txtProviderHousehold.ReadOnly = True
        Me.txtProviderHousehold.Size = New System.Drawing.Size(59, 20)
        Me.txtProviderHousehold.TabIndex = 6
        Me.txtProviderHousehold.Tag = A.NumberedStrings.GetString(41306)
        Me.txtProviderHousehold.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblProviderHousehold
        '
        Me.lblProviderHousehold.AutoSize = True
        Me.lblProviderHousehold.Location = New System.Drawing.Point(56, 164)
        Me.lblProviderHousehold.Name = A.NumberedStrings.GetString(49691)
        Me.lblProviderHousehold.Size = New System.Drawing.Size(32, 14)
        Me.lblProviderHousehold.TabIndex = 78
        Me.lblProviderHousehold.Tag = A.NumberedStrings.GetString(41306)
        Me.lblProviderHousehold.Text = A.NumberedStrings.GetString(99000)
        Me.lblProviderHousehold.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblproviderRate
        '
        Me.lblproviderRate.AutoSize = True
        Me.lblproviderRate.Location = New System.Drawing.Point(66, 111)
        Me.lblproviderRate.Name = A.NumberedStrings.GetString(49616)
        Me.lblproviderRate.Size = New System.Drawing.Size(22, 14)
        Me.lblproviderRate.TabIndex = 75
        Me.lblproviderRate.Tag = A.NumberedStrings.GetString(41306)
        Me.lblproviderRate.Text = A.NumberedStrings.GetString(51408)
        Me.lblproviderRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtproviderLName
        '
        Me.txtproviderLName.Location = New System.Drawing.Point(92, 29)
        Me.txtproviderLName.Margin = New System.Windows.Forms.Padding(1)
        Me.txtproviderLName.MaxLength = 50
        Me.txtproviderLName.Name = A.NumberedStrings.GetString(194974)
        Me.txtproviderLName.Size = New System.Drawing.Size(212, 20)
        Me.txtproviderLName.TabIndex = 1
        Me.txtproviderLName.Tag = A.NumberedStrings.GetString(41306)
        '
        'lblproviderLName
        '
        Me.lblproviderLName.AutoSize = True
        Me.lblproviderLName.Location = New System.Drawing.Point(54, 32)
        Me.lblproviderLName.Name = A.NumberedStrings.GetString(40473)
        Me.lblproviderLName.Size = New System.Drawing.Size(34, 14)
        Me.lblproviderLName.TabIndex = 71
        Me.lblproviderLName.Tag = A.NumberedStrings.GetString(41306)
        Me.lblproviderLName.Text = A.NumberedStrings.GetString(54268)
        '
        'lblEndDate
        '
        Me.lblEndDate.AutoSize = True
        Me.lblEndDate.Location = New System.Drawing.Point(63, 138)
        Me.lblEndDate.Name = A.NumberedStrings.GetString(40431)
        Me.lblEndDate.Size = New System.Drawing.Size(25, 14)
        Me.lblEndDate.TabIndex = 68
        Me.lblEndDate.Tag = A.NumberedStrings.GetString(41306)
        Me.lblEndDate.Text = A.NumberedStrings.GetString(51510)
        Me.lblEndDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtproviderFName
        '
        Me.txtproviderFName.Location = New System.Drawing.Point(92, 80)
        Me.txtproviderFName.Margin = New System.Windows.Forms.Padding(1)
        Me.txtproviderFName.MaxLength = 50
        Me.txtproviderFName.Name = A.NumberedStrings.GetString(104323)
        Me.txtproviderFName.Size = New System.Drawing.Size(212, 20)
        Me.txtproviderFName.TabIndex = 3
        Me.txtproviderFName.Tag = A.NumberedStrings.GetString(41306)
        '
        'lblProviderName
        '
        Me.lblProviderName.AutoSize = True
        Me.lblProviderName.Location = New System.Drawing.Point(30, 87)
        Me.lblProviderName.Name = A.NumberedStrings.GetString(40401)
        Me.lblProviderName.Size = New System.Drawing.Size(58, 14)
        Me.lblProviderName.TabIndex = 65
        Me.lblProviderName.Tag = A.NumberedStrings.GetString(41306)
        Me.lblProviderName.Text = A.NumberedStrings.GetString(104340)
        Me.lblProviderName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtproviderFirm
        '
        Me.txtproviderFirm.Location = New System.Drawing.Point(92, 55)
        Me.txtproviderFirm.Margin = New System.Windows.Forms.Padding(1)
        Me.txtproviderFirm.MaxLength = 50
        Me.txtproviderFirm.Name = A.NumberedStrings.GetString(104359)
        Me.txtproviderFirm.Size = New System.Drawing.Size(212, 20)
        Me.txtproviderFirm.TabIndex = 2
        Me.txtproviderFirm.Tag = A.NumberedStrings.GetString(41306)
        '
        'lblProviderFirm
        '
        Me.lblProviderFirm.AutoSize = True
        Me.lblProviderFirm.Location = New System.Drawing.Point(30, 59)
        Me.lblProviderFirm.Name = A.NumberedStrings.GetString(40305)
        Me.lblProviderFirm.Size = New System.Drawing.Size(58, 14)
        Me.lblProviderFirm.TabIndex = 62
        Me.lblProviderFirm.Tag = A.NumberedStrings.GetString(41306)
        Me.lblProviderFirm.Text = A.NumberedStrings.GetString(104376)
        Me.lblProviderFirm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tpOtherExpenses
        '
        Me.tpOtherExpenses.BackColor = System.Drawing.SystemColors.Control
        Me.tpOtherExpenses.Controls.Add(Me.gbMalaria)
        Me.tpOtherExpenses.Controls.Add(Me.rbnQuantity)
        Me.tpOtherExpenses.Controls.Add(Me.rbnDollars)
        Me.tpOtherExpenses.Location = New System.Drawing.Point(4, 23)
        Me.tpOtherExpenses.Name = A.NumberedStrings.GetString(194997)
        Me.tpOtherExpenses.Padding = New System.Windows.Forms.Padding(3)
        Me.tpOtherExpenses.Size = New System.Drawing.Size(638, 365)
        Me.tpOtherExpenses.TabIndex = 1
        Me.tpOtherExpenses.Text = A.NumberedStrings.GetString(195006)
        '
        'gbMalaria
        '
        Me.gbMalaria.Controls.Add(Me.Label31)
        Me.gbMalaria.Controls.Add(Me.Label32)
        Me.gbMalaria.Controls.Add(Me.Label33)
        Me.gbMalaria.Controls.Add(Me.Label34)
        Me.gbMalaria.Controls.Add(Me.Label35)
        Me.gbMalaria.Controls.Add(Me.Label56)
        Me.gbMalaria.Controls.Add(Me.chkM12)
        Me.gbMalaria.Controls.Add(Me.chkMar)
        Me.gbMalaria.Controls.Add(Me.chkFeb)
        Me.gbMalaria.Controls.Add(Me.chkApr)
        Me.gbMalaria.Controls.Add(Me.chkJuly)
        Me.gbMalaria.Controls.Add(Me.chkJune)
        Me.gbMalaria.Controls.Add(Me.chkMay)
        Me.gbMalaria.Controls.Add(Me.dtpM12PrvEndDate)
        Me.gbMalaria.Controls.Add(Me.dtpM12PrvStartDate)
        Me.gbMalaria.Controls.Add(Me.dtpMarPrvEndDate)
        Me.gbMalaria.Controls.Add(Me.dtpMarPrvStartDate)
        Me.gbMalaria.Controls.Add(Me.dtpAprPrvEndDate)
        Me.gbMalaria.Controls.Add(Me.dtpAprPrvStartDate)
        Me.gbMalaria.Controls.Add(Me.dtpFebPrvEndDate)
        Me.gbMalaria.Controls.Add(Me.dtpFebPrvStartDate)
        Me.gbMalaria.Controls.Add(Me.dtpJulyPrvEndDate)
        Me.gbMalaria.Controls.Add(Me.dtpJulyPrvStartDate)
        Me.gbMalaria.Controls.Add(Me.dtpJunePrvEndDate)
        Me.gbMalaria.Controls.Add(Me.dtpJunePrvStartDate)
        Me.gbMalaria.Controls.Add(Me.dtpMayPrvEndDate)
        Me.gbMalaria.Controls.Add(Me.dtpMayPrvStartDate)
        Me.gbMalaria.Controls.Add(Me.dctpNovPrvEndDate)
        Me.gbMalaria.Controls.Add(Me.dtpNovPrvStartDate)
        Me.gbMalaria.Controls.Add(Me.dtpDecPrvEndDate)
        Me.gbMalaria.Controls.Add(Me.dtpDecPrvStartDate)
        Me.gbMalaria.Controls.Add(Me.dtpOctPrvEndDate)
        Me.gbMalaria.Controls.Add(Me.dtpOctPrvStartDate)
        Me.gbMalaria.Controls.Add(Me.dtpSeptPrvEndDate)
        Me.gbMalaria.Controls.Add(Me.dtpSeptPrvStartDate)
        Me.gbMalaria.Controls.Add(Me.dtpAugPrvEndDate)
        Me.gbMalaria.Controls.Add(Me.dtpAugPrvStartDate)
        Me.gbMalaria.Controls.Add(Me.dtpNovDate)
        Me.gbMalaria.Controls.Add(Me.dtpJanDate)
        Me.gbMalaria.Controls.Add(Me.dtpOctDate)
        Me.gbMalaria.Controls.Add(Me.dtpSeptDate)
        Me.gbMalaria.Controls.Add(Me.chkAug)
        Me.gbMalaria.Controls.Add(Me.chkNov)
        Me.gbMalaria.Controls.Add(Me.chkJan)
        Me.gbMalaria.Controls.Add(Me.chkOct)
        Me.gbMalaria.Controls.Add(Me.chkSept)
        Me.gbMalaria.Controls.Add(Me.chkDec)
        Me.gbMalaria.Controls.Add(Me.chkM1)
        Me.gbMalaria.Enabled = False
        Me.gbMalaria.Location = New System.Drawing.Point(14, 51)
        Me.gbMalaria.Name = A.NumberedStrings.GetString(130807)
        Me.gbMalaria.Size = New System.Drawing.Size(604, 296)
        Me.gbMalaria.TabIndex = 16
        Me.gbMalaria.TabStop = False
        Me.gbMalaria.Text = A.NumberedStrings.GetString(195047)
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font(A.NumberedStrings.GetString(2931), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label31.Location = New System.Drawing.Point(469, 29)
        Me.Label31.Name = A.NumberedStrings.GetString(104102)
        Me.Label31.Size = New System.Drawing.Size(39, 14)
        Me.Label31.TabIndex = 60
        Me.Label31.Text = A.NumberedStrings.GetString(195100)
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font(A.NumberedStrings.GetString(2931), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(527, 52)
        Me.Label32.Name = A.NumberedStrings.GetString(104147)
        Me.Label32.Size = New System.Drawing.Size(27, 14)
        Me.Label32.TabIndex = 59
        Me.Label32.Text = A.NumberedStrings.GetString(63441)
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font(A.NumberedStrings.GetString(2931), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(214, 52)
        Me.Label33.Name = A.NumberedStrings.GetString(51718)
        Me.Label33.Size = New System.Drawing.Size(27, 14)
        Me.Label33.TabIndex = 58
        Me.Label33.Text = A.NumberedStrings.GetString(63441)
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font(A.NumberedStrings.GetString(2931), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(413, 52)
        Me.Label34.Name = A.NumberedStrings.GetString(51790)
        Me.Label34.Size = New System.Drawing.Size(33, 14)
        Me.Label34.TabIndex = 58
        Me.Label34.Text = A.NumberedStrings.GetString(63405)
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font(A.NumberedStrings.GetString(2931), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(98, 52)
        Me.Label35.Name = A.NumberedStrings.GetString(51833)
        Me.Label35.Size = New System.Drawing.Size(33, 14)
        Me.Label35.TabIndex = 57
        Me.Label35.Text = A.NumberedStrings.GetString(63405)
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font(A.NumberedStrings.GetString(2931), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label56.Location = New System.Drawing.Point(149, 29)
        Me.Label56.Name = A.NumberedStrings.GetString(128619)
        Me.Label56.Size = New System.Drawing.Size(58, 14)
        Me.Label56.TabIndex = 56
        Me.Label56.Text = A.NumberedStrings.GetString(195111)
        '
        'chkM12
        '
        Me.chkM12.AutoSize = True
        Me.chkM12.Location = New System.Drawing.Point(331, 200)
        Me.chkM12.Name = A.NumberedStrings.GetString(195128)
        Me.chkM12.Size = New System.Drawing.Size(54, 18)
        Me.chkM12.TabIndex = 28
        Me.chkM12.Tag = A.NumberedStrings.GetString(41306)
        Me.chkM12.Text = A.NumberedStrings.GetString(195100)
        Me.chkM12.UseVisualStyleBackColor = True
        '
        'chkMar
        '
        Me.chkMar.AutoSize = True
        Me.chkMar.Location = New System.Drawing.Point(331, 230)
        Me.chkMar.Name = A.NumberedStrings.GetString(195143)
        Me.chkMar.Size = New System.Drawing.Size(54, 18)
        Me.chkMar.TabIndex = 34
        Me.chkMar.Tag = A.NumberedStrings.GetString(41306)
        Me.chkMar.Text = A.NumberedStrings.GetString(195100)
        Me.chkMar.UseVisualStyleBackColor = True
        '
        'chkFeb
        '
        Me.chkFeb.AutoSize = True
        Me.chkFeb.Location = New System.Drawing.Point(331, 260)
        Me.chkFeb.Name = A.NumberedStrings.GetString(195156)
        Me.chkFeb.Size = New System.Drawing.Size(54, 18)
        Me.chkFeb.TabIndex = 40
        Me.chkFeb.Tag = A.NumberedStrings.GetString(41306)
        Me.chkFeb.Text = A.NumberedStrings.GetString(195100)
        Me.chkFeb.UseVisualStyleBackColor = True
        '
        'chkApr
        '
        Me.chkApr.AutoSize = True
        Me.chkApr.Location = New System.Drawing.Point(331, 170)
        Me.chkApr.Name = A.NumberedStrings.GetString(195169)
        Me.chkApr.Size = New System.Drawing.Size(54, 18)
        Me.chkApr.TabIndex = 22
        Me.chkApr.Tag = A.NumberedStrings.GetString(41306)
        Me.chkApr.Text = A.NumberedStrings.GetString(195100)
        Me.chkApr.UseVisualStyleBackColor = True
        '
        'chkJuly
        '
        Me.chkJuly.AutoSize = True
        Me.chkJuly.Location = New System.Drawing.Point(331, 140)
        Me.chkJuly.Name = A.NumberedStrings.GetString(195182)
        Me.chkJuly.Size = New System.Drawing.Size(54, 18)
        Me.chkJuly.TabIndex = 16
        Me.chkJuly.Tag = A.NumberedStrings.GetString(41306)
        Me.chkJuly.Text = A.NumberedStrings.GetString(195100)
        Me.chkJuly.UseVisualStyleBackColor = True
        '
        'chkJune
        '
        Me.chkJune.AutoSize = True
        Me.chkJune.Location = New System.Drawing.Point(331, 110)
        Me.chkJune.Name = A.NumberedStrings.GetString(195195)
        Me.chkJune.Size = New System.Drawing.Size(54, 18)
        Me.chkJune.TabIndex = 10
        Me.chkJune.Tag = A.NumberedStrings.GetString(41306)
        Me.chkJune.Text = A.NumberedStrings.GetString(195100)
        Me.chkJune.UseVisualStyleBackColor = True
        '
        'chkMay
        '
        Me.chkMay.AutoSize = True
        Me.chkMay.Location = New System.Drawing.Point(331, 80)
        Me.chkMay.Name = A.NumberedStrings.GetString(195208)
        Me.chkMay.Size = New System.Drawing.Size(54, 18)
        Me.chkMay.TabIndex = 4
        Me.chkMay.Tag = A.NumberedStrings.GetString(41306)
        Me.chkMay.Text = A.NumberedStrings.GetString(195100)
        Me.chkMay.UseVisualStyleBackColor = True
        '
        'dtpM12PrvEndDate
        '
        Me.dtpM12PrvEndDate.CustomFormat = A.NumberedStrings.GetString(176553)
        Me.dtpM12PrvEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpM12PrvEndDate.Location = New System.Drawing.Point(507, 110)
        Me.dtpM12PrvEndDate.Name = A.NumberedStrings.GetString(195221)
        Me.dtpM12PrvEndDate.ShowUpDown = True
        Me.dtpM12PrvEndDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpM12PrvEndDate.TabIndex = 12
        Me.dtpM12PrvEndDate.Tag = A.NumberedStrings.GetString(41306)
        '
        'dtpM12PrvStartDate
        '
        Me.dtpM12PrvStartDate.CustomFormat = A.NumberedStrings.GetString(176553)
        Me.dtpM12PrvStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpM12PrvStartDate.Location = New System.Drawing.Point(507, 140)
        Me.dtpM12PrvStartDate.Name = A.NumberedStrings.GetString(195238)
        Me.dtpM12PrvStartDate.ShowUpDown = True
        Me.dtpM12PrvStartDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpM12PrvStartDate.TabIndex = 18
        Me.dtpM12PrvStartDate.Tag = A.NumberedStrings.GetString(41306)
        '
        'dtpMarPrvEndDate
        '
        Me.dtpMarPrvEndDate.CustomFormat = A.NumberedStrings.GetString(176553)
        Me.dtpMarPrvEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpMarPrvEndDate.Location = New System.Drawing.Point(507, 170)
        Me.dtpMarPrvEndDate.Name = A.NumberedStrings.GetString(195255)
        Me.dtpMarPrvEndDate.ShowUpDown = True
        Me.dtpMarPrvEndDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpMarPrvEndDate.TabIndex = 24
        Me.dtpMarPrvEndDate.Tag = A.NumberedStrings.GetString(41306)
        '
        'dtpMarPrvStartDate
        '
        Me.dtpMarPrvStartDate.CustomFormat = A.NumberedStrings.GetString(176553)
        Me.dtpMarPrvStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpMarPrvStartDate.Location = New System.Drawing.Point(506, 200)
        Me.dtpMarPrvStartDate.Name = A.NumberedStrings.GetString(195272)
        Me.dtpMarPrvStartDate.ShowUpDown = True
        Me.dtpMarPrvStartDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpMarPrvStartDate.TabIndex = 30
        Me.dtpMarPrvStartDate.Tag = A.NumberedStrings.GetString(41306)
        '
        'dtpAprPrvEndDate
        '
        Me.dtpAprPrvEndDate.CustomFormat = A.NumberedStrings.GetString(176553)
        Me.dtpAprPrvEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAprPrvEndDate.Location = New System.Drawing.Point(506, 230)
        Me.dtpAprPrvEndDate.Name = A.NumberedStrings.GetString(195291)
        Me.dtpAprPrvEndDate.ShowUpDown = True
        Me.dtpAprPrvEndDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpAprPrvEndDate.TabIndex = 36
        Me.dtpAprPrvEndDate.Tag = A.NumberedStrings.GetString(41306)
        '
        'dtpAprPrvStartDate
        '
        Me.dtpAprPrvStartDate.CustomFormat = A.NumberedStrings.GetString(176553)
        Me.dtpAprPrvStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAprPrvStartDate.Location = New System.Drawing.Point(506, 260)
        Me.dtpAprPrvStartDate.Name = A.NumberedStrings.GetString(195308)
        Me.dtpAprPrvStartDate.ShowUpDown = True
        Me.dtpAprPrvStartDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpAprPrvStartDate.TabIndex = 42
        Me.dtpAprPrvStartDate.Tag = A.NumberedStrings.GetString(41306)
        '
        'dtpFebPrvEndDate
        '
        Me.dtpFebPrvEndDate.CustomFormat = A.NumberedStrings.GetString(176553)
        Me.dtpFebPrvEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFebPrvEndDate.Location = New System.Drawing.Point(507, 80)
        Me.dtpFebPrvEndDate.Name = A.NumberedStrings.GetString(195325)
        Me.dtpFebPrvEndDate.ShowUpDown = True
        Me.dtpFebPrvEndDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpFebPrvEndDate.TabIndex = 6
        Me.dtpFebPrvEndDate.Tag = A.NumberedStrings.GetString(41306)
        '
        'dtpFebPrvStartDate
        '
        Me.dtpFebPrvStartDate.CustomFormat = A.NumberedStrings.GetString(176553)
        Me.dtpFebPrvStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFebPrvStartDate.Location = New System.Drawing.Point(394, 110)
        Me.dtpFebPrvStartDate.Name = A.NumberedStrings.GetString(195342)
        Me.dtpFebPrvStartDate.ShowUpDown = True
        Me.dtpFebPrvStartDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpFebPrvStartDate.TabIndex = 11
        Me.dtpFebPrvStartDate.Tag = A.NumberedStrings.GetString(41306)
        '
        'dtpJulyPrvEndDate
        '
        Me.dtpJulyPrvEndDate.CustomFormat = A.NumberedStrings.GetString(176553)
        Me.dtpJulyPrvEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpJulyPrvEndDate.Location = New System.Drawing.Point(394, 140)
        Me.dtpJulyPrvEndDate.Name = A.NumberedStrings.GetString(195359)
        Me.dtpJulyPrvEndDate.ShowUpDown = True
        Me.dtpJulyPrvEndDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpJulyPrvEndDate.TabIndex = 17
        Me.dtpJulyPrvEndDate.Tag = A.NumberedStrings.GetString(41306)
        '
        'dtpJulyPrvStartDate
        '
        Me.dtpJulyPrvStartDate.CustomFormat = A.NumberedStrings.GetString(176553)
        Me.dtpJulyPrvStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpJulyPrvStartDate.Location = New System.Drawing.Point(394, 170)
        Me.dtpJulyPrvStartDate.Name = A.NumberedStrings.GetString(195376)
        Me.dtpJulyPrvStartDate.ShowUpDown = True
        Me.dtpJulyPrvStartDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpJulyPrvStartDate.TabIndex = 23
        Me.dtpJulyPrvStartDate.Tag = A.NumberedStrings.GetString(41306)
        '
        'dtpJunePrvEndDate
        '
        Me.dtpJunePrvEndDate.CustomFormat = A.NumberedStrings.GetString(176553)
        Me.dtpJunePrvEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpJunePrvEndDate.Location = New System.Drawing.Point(393, 200)
        Me.dtpJunePrvEndDate.Name = A.NumberedStrings.GetString(195393)
        Me.dtpJunePrvEndDate.ShowUpDown = True
        Me.dtpJunePrvEndDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpJunePrvEndDate.TabIndex = 29
        Me.dtpJunePrvEndDate.Tag = A.NumberedStrings.GetString(41306)
        '
        'dtpJunePrvStartDate
        '
        Me.dtpJunePrvStartDate.CustomFormat = A.NumberedStrings.GetString(176553)
        Me.dtpJunePrvStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpJunePrvStartDate.Location = New System.Drawing.Point(393, 230)
        Me.dtpJunePrvStartDate.Name = A.NumberedStrings.GetString(195412)
        Me.dtpJunePrvStartDate.ShowUpDown = True
        Me.dtpJunePrvStartDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpJunePrvStartDate.TabIndex = 35
        Me.dtpJunePrvStartDate.Tag = A.NumberedStrings.GetString(41306)
        '
        'dtpMayPrvEndDate
        '
        Me.dtpMayPrvEndDate.CustomFormat = A.NumberedStrings.GetString(176553)
        Me.dtpMayPrvEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpMayPrvEndDate.Location = New System.Drawing.Point(393, 260)
        Me.dtpMayPrvEndDate.Name = A.NumberedStrings.GetString(195429)
        Me.dtpMayPrvEndDate.ShowUpDown = True
        Me.dtpMayPrvEndDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpMayPrvEndDate.TabIndex = 41
        Me.dtpMayPrvEndDate.Tag = A.NumberedStrings.GetString(41306)
        '
        'dtpMayPrvStartDate
        '
        Me.dtpMayPrvStartDate.CustomFormat = A.NumberedStrings.GetString(176553)
        Me.dtpMayPrvStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpMayPrvStartDate.Location = New System.Drawing.Point(394, 80)
        Me.dtpMayPrvStartDate.Name = A.NumberedStrings.GetString(195446)
        Me.dtpMayPrvStartDate.ShowUpDown = True
        Me.dtpMayPrvStartDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpMayPrvStartDate.TabIndex = 5
        Me.dtpMayPrvStartDate.Tag = A.NumberedStrings.GetString(41306)
        '
        'dctpNovPrvEndDate
        '
        Me.dctpNovPrvEndDate.CustomFormat = A.NumberedStrings.GetString(176553)
        Me.dctpNovPrvEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dctpNovPrvEndDate.Location = New System.Drawing.Point(194, 110)
        Me.dctpNovPrvEndDate.Name = A.NumberedStrings.GetString(195463)
        Me.dctpNovPrvEndDate.ShowUpDown = True
        Me.dctpNovPrvEndDate.Size = New System.Drawing.Size(87, 20)
        Me.dctpNovPrvEndDate.TabIndex = 9
        Me.dctpNovPrvEndDate.Tag = A.NumberedStrings.GetString(41306)
        '
        'dtpNovPrvStartDate
        '
        Me.dtpNovPrvStartDate.CustomFormat = A.NumberedStrings.GetString(176553)
        Me.dtpNovPrvStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpNovPrvStartDate.Location = New System.Drawing.Point(194, 140)
        Me.dtpNovPrvStartDate.Name = A.NumberedStrings.GetString(195478)
        Me.dtpNovPrvStartDate.ShowUpDown = True
        Me.dtpNovPrvStartDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpNovPrvStartDate.TabIndex = 15
        Me.dtpNovPrvStartDate.Tag = A.NumberedStrings.GetString(41306)
        '
        'dtpDecPrvEndDate
        '
        Me.dtpDecPrvEndDate.CustomFormat = A.NumberedStrings.GetString(176553)
        Me.dtpDecPrvEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDecPrvEndDate.Location = New System.Drawing.Point(194, 170)
        Me.dtpDecPrvEndDate.Name = A.NumberedStrings.GetString(195493)
        Me.dtpDecPrvEndDate.ShowUpDown = True
        Me.dtpDecPrvEndDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpDecPrvEndDate.TabIndex = 21
        Me.dtpDecPrvEndDate.Tag = A.NumberedStrings.GetString(41306)
        '
        'dtpDecPrvStartDate
        '
        Me.dtpDecPrvStartDate.CustomFormat = A.NumberedStrings.GetString(176553)
        Me.dtpDecPrvStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDecPrvStartDate.Location = New System.Drawing.Point(193, 200)
        Me.dtpDecPrvStartDate.Name = A.NumberedStrings.GetString(195508)
        Me.dtpDecPrvStartDate.ShowUpDown = True
        Me.dtpDecPrvStartDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpDecPrvStartDate.TabIndex = 27
        Me.dtpDecPrvStartDate.Tag = A.NumberedStrings.GetString(41306)
        '
        'dtpOctPrvEndDate
        '
        Me.dtpOctPrvEndDate.CustomFormat = A.NumberedStrings.GetString(176553)
        Me.dtpOctPrvEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpOctPrvEndDate.Location = New System.Drawing.Point(193, 230)
        Me.dtpOctPrvEndDate.Name = A.NumberedStrings.GetString(195525)
        Me.dtpOctPrvEndDate.ShowUpDown = True
        Me.dtpOctPrvEndDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpOctPrvEndDate.TabIndex = 33
        Me.dtpOctPrvEndDate.Tag = A.NumberedStrings.GetString(41306)
        '
        'dtpOctPrvStartDate
        '
        Me.dtpOctPrvStartDate.CustomFormat = A.NumberedStrings.GetString(176553)
        Me.dtpOctPrvStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpOctPrvStartDate.Location = New System.Drawing.Point(193, 260)
        Me.dtpOctPrvStartDate.Name = A.NumberedStrings.GetString(195540)
        Me.dtpOctPrvStartDate.ShowUpDown = True
        Me.dtpOctPrvStartDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpOctPrvStartDate.TabIndex = 39
        Me.dtpOctPrvStartDate.Tag = A.NumberedStrings.GetString(41306)
        '
        'dtpSeptPrvEndDate
        '
        Me.dtpSeptPrvEndDate.CustomFormat = A.NumberedStrings.GetString(176553)
        Me.dtpSeptPrvEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSeptPrvEndDate.Location = New System.Drawing.Point(194, 80)
        Me.dtpSeptPrvEndDate.Name = A.NumberedStrings.GetString(195555)
        Me.dtpSeptPrvEndDate.ShowUpDown = True
        Me.dtpSeptPrvEndDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpSeptPrvEndDate.TabIndex = 3
        Me.dtpSeptPrvEndDate.Tag = A.NumberedStrings.GetString(41306)
        '
        'dtpSeptPrvStartDate
        '
        Me.dtpSeptPrvStartDate.CustomFormat = A.NumberedStrings.GetString(176553)
        Me.dtpSeptPrvStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSeptPrvStartDate.Location = New System.Drawing.Point(81, 110)
        Me.dtpSeptPrvStartDate.Name = A.NumberedStrings.GetString(195570)
        Me.dtpSeptPrvStartDate.ShowUpDown = True
        Me.dtpSeptPrvStartDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpSeptPrvStartDate.TabIndex = 8
        Me.dtpSeptPrvStartDate.Tag = A.NumberedStrings.GetString(41306)
        '
        'dtpAugPrvEndDate
        '
        Me.dtpAugPrvEndDate.CustomFormat = A.NumberedStrings.GetString(176553)
        Me.dtpAugPrvEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAugPrvEndDate.Location = New System.Drawing.Point(81, 140)
        Me.dtpAugPrvEndDate.Name = A.NumberedStrings.GetString(195585)
        Me.dtpAugPrvEndDate.ShowUpDown = True
        Me.dtpAugPrvEndDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpAugPrvEndDate.TabIndex = 14
        Me.dtpAugPrvEndDate.Tag = A.NumberedStrings.GetString(41306)
        '
        'dtpAugPrvStartDate
        '
        Me.dtpAugPrvStartDate.CustomFormat = A.NumberedStrings.GetString(176553)
        Me.dtpAugPrvStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAugPrvStartDate.Location = New System.Drawing.Point(81, 170)
        Me.dtpAugPrvStartDate.Name = A.NumberedStrings.GetString(195600)
        Me.dtpAugPrvStartDate.ShowUpDown = True
        Me.dtpAugPrvStartDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpAugPrvStartDate.TabIndex = 20
        Me.dtpAugPrvStartDate.Tag = A.NumberedStrings.GetString(41306)
        '
        'dtpNovDate
        '
        Me.dtpNovDate.CustomFormat = A.NumberedStrings.GetString(176553)
        Me.dtpNovDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpNovDate.Location = New System.Drawing.Point(80, 200)
        Me.dtpNovDate.Name = A.NumberedStrings.GetString(195615)
        Me.dtpNovDate.ShowUpDown = True
        Me.dtpNovDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpNovDate.TabIndex = 26
        Me.dtpNovDate.Tag = A.NumberedStrings.GetString(41306)
        '
        'dtpJanDate
        '
        Me.dtpJanDate.CustomFormat = A.NumberedStrings.GetString(176553)
        Me.dtpJanDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpJanDate.Location = New System.Drawing.Point(80, 230)
        Me.dtpJanDate.Name = A.NumberedStrings.GetString(195632)
        Me.dtpJanDate.ShowUpDown = True
        Me.dtpJanDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpJanDate.TabIndex = 32
        Me.dtpJanDate.Tag = A.NumberedStrings.GetString(41306)
        '
        'dtpOctDate
        '
        Me.dtpOctDate.CustomFormat = A.NumberedStrings.GetString(176553)
        Me.dtpOctDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpOctDate.Location = New System.Drawing.Point(80, 260)
        Me.dtpOctDate.Name = A.NumberedStrings.GetString(195647)
        Me.dtpOctDate.ShowUpDown = True
        Me.dtpOctDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpOctDate.TabIndex = 38
        Me.dtpOctDate.Tag = A.NumberedStrings.GetString(41306)
        '
        'dtpSeptDate
        '
        Me.dtpSeptDate.CustomFormat = A.NumberedStrings.GetString(176553)
        Me.dtpSeptDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSeptDate.Location = New System.Drawing.Point(81, 80)
        Me.dtpSeptDate.Name = A.NumberedStrings.GetString(195662)
        Me.dtpSeptDate.ShowUpDown = True
        Me.dtpSeptDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpSeptDate.TabIndex = 2
        Me.dtpSeptDate.Tag = A.NumberedStrings.GetString(41306)
        '
        'chkAug
        '
        Me.chkAug.AutoSize = True
        Me.chkAug.Location = New System.Drawing.Point(23, 200)
        Me.chkAug.Name = A.NumberedStrings.GetString(176326)
        Me.chkAug.Size = New System.Drawing.Size(48, 18)
        Me.chkAug.TabIndex = 25
        Me.chkAug.Tag = A.NumberedStrings.GetString(41306)
        Me.chkAug.Text = A.NumberedStrings.GetString(195677)
        Me.chkAug.UseVisualStyleBackColor = True
        '
        'chkNov
        '
        Me.chkNov.AutoSize = True
        Me.chkNov.Location = New System.Drawing.Point(23, 230)
        Me.chkNov.Name = A.NumberedStrings.GetString(176315)
        Me.chkNov.Size = New System.Drawing.Size(38, 18)
        Me.chkNov.TabIndex = 31
        Me.chkNov.Tag = A.NumberedStrings.GetString(41306)
        Me.chkNov.Text = A.NumberedStrings.GetString(195686)
        Me.chkNov.UseVisualStyleBackColor = True
        '
        'chkJan
        '
        Me.chkJan.AutoSize = True
        Me.chkJan.Location = New System.Drawing.Point(23, 260)
        Me.chkJan.Name = A.NumberedStrings.GetString(176304)
        Me.chkJan.Size = New System.Drawing.Size(42, 18)
        Me.chkJan.TabIndex = 37
        Me.chkJan.Tag = A.NumberedStrings.GetString(41306)
        Me.chkJan.Text = A.NumberedStrings.GetString(195693)
        Me.chkJan.UseVisualStyleBackColor = True
        '
        'chkOct
        '
        Me.chkOct.AutoSize = True
        Me.chkOct.Location = New System.Drawing.Point(23, 170)
        Me.chkOct.Name = A.NumberedStrings.GetString(176339)
        Me.chkOct.Size = New System.Drawing.Size(48, 18)
        Me.chkOct.TabIndex = 19
        Me.chkOct.Tag = A.NumberedStrings.GetString(41306)
        Me.chkOct.Text = A.NumberedStrings.GetString(195700)
        Me.chkOct.UseVisualStyleBackColor = True
        '
        'chkSept
        '
        Me.chkSept.AutoSize = True
        Me.chkSept.Location = New System.Drawing.Point(23, 140)
        Me.chkSept.Name = A.NumberedStrings.GetString(176350)
        Me.chkSept.Size = New System.Drawing.Size(44, 18)
        Me.chkSept.TabIndex = 13
        Me.chkSept.Tag = A.NumberedStrings.GetString(41306)
        Me.chkSept.Text = A.NumberedStrings.GetString(195707)
        Me.chkSept.UseVisualStyleBackColor = True
        '
        'chkDec
        '
        Me.chkDec.AutoSize = True
        Me.chkDec.Location = New System.Drawing.Point(23, 110)
        Me.chkDec.Name = A.NumberedStrings.GetString(176361)
        Me.chkDec.Size = New System.Drawing.Size(46, 18)
        Me.chkDec.TabIndex = 7
        Me.chkDec.Tag = A.NumberedStrings.GetString(41306)
        Me.chkDec.Text = A.NumberedStrings.GetString(195714)
        Me.chkDec.UseVisualStyleBackColor = True
        '
        'chkM1
        '
        Me.chkM1.AutoSize = True
        Me.chkM1.Location = New System.Drawing.Point(23, 80)
        Me.chkM1.Name = A.NumberedStrings.GetString(176372)
        Me.chkM1.Size = New System.Drawing.Size(45, 18)
        Me.chkM1.TabIndex = 1
        Me.chkM1.Tag = A.NumberedStrings.GetString(41306)
        Me.chkM1.Text = A.NumberedStrings.GetString(195721)
        Me.chkM1.UseVisualStyleBackColor = True
        '
        'rbnQuantity
        '
        Me.rbnQuantity.AutoSize = True
        Me.rbnQuantity.Location = New System.Drawing.Point(341, 17)
        Me.rbnQuantity.Name = A.NumberedStrings.GetString(195728)
        Me.rbnQuantity.Size = New System.Drawing.Size(205, 18)
        Me.rbnQuantity.TabIndex = 15
        Me.rbnQuantity.Tag = A.NumberedStrings.GetString(41306)
        Me.rbnQuantity.Text = A.NumberedStrings.GetString(195747)
        Me.rbnQuantity.UseVisualStyleBackColor = True
        '
        'rbnDollars
        '
        Me.rbnDollars.AutoSize = True
        Me.rbnDollars.Checked = True
        Me.rbnDollars.Location = New System.Drawing.Point(54, 17)
        Me.rbnDollars.Name = A.NumberedStrings.GetString(195814)
        Me.rbnDollars.Size = New System.Drawing.Size(214, 18)
        Me.rbnDollars.TabIndex = 14
        Me.rbnDollars.TabStop = True
        Me.rbnDollars.Tag = A.NumberedStrings.GetString(41306)
        Me.rbnDollars.Text = A.NumberedStrings.GetString(195835)
        Me.rbnDollars.UseVisualStyleBackColor = True
        '
        'lblMileageCost
        '
        Me.lblMileageCost.AutoSize = True
        Me.lblMileageCost.Font = New System.Drawing.Font(A.NumberedStrings.GetString(2931), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMileageCost.Location = New System.Drawing.Point(188, 33)
        Me.lblMileageCost.Name = A.NumberedStrings.GetString(40212)
        Me.lblMileageCost.Size = New System.Drawing.Size(54, 14)
        Me.lblMileageCost.TabIndex = 60
        Me.lblMileageCost.Tag = A.NumberedStrings.GetString(41306)
        Me.lblMileageCost.Text = A.NumberedStrings.GetString(54497)
        Me.lblMileageCost.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbCostType
        '
        Me.cbCostType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbCostType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbCostType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbCostType.Font = New System.Drawing.Font(A.NumberedStrings.GetString(2931), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbCostType.FormattingEnabled = True
        Me.cbCostType.Location = New System.Drawing.Point(248, 30)
        Me.cbCostType.Name = A.NumberedStrings.GetString(141453)
        Me.cbCostType.Size = New System.Drawing.Size(212, 22)
        Me.cbCostType.TabIndex = 0
        Me.cbCostType.TabStop = False
        Me.cbCostType.Tag = A.NumberedStrings.GetString(41306)
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'btnAddNew
        '
        Me.btnAddNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddNew.Font = New System.Drawing.Font(A.NumberedStrings.GetString(2931), 8.0!)
        Me.btnAddNew.Image = Global.Platinum.My.Resources.Resources.Button_Cancel
        Me.btnAddNew.Location = New System.Drawing.Point(584, 484)
        Me.btnAddNew.Name = A.NumberedStrings.GetString(41287)
        Me.btnAddNew.Size = New System.Drawing.Size(80, 30)
        Me.btnAddNew.TabIndex = 18
        Me.btnAddNew.Tag = A.NumberedStrings.GetString(41306)
        Me.btnAddNew.Text = A.NumberedStrings.GetString(41309)
        Me.btnAddNew.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAddNew.UseVisualStyleBackColor = True
        '
        'btnUnassign
        '
        Me.btnUnassign.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUnassign.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnUnassign.Font = New System.Drawing.Font(A.NumberedStrings.GetString(2931), 8.0!)
        Me.btnUnassign.Image = Global.Platinum.My.Resources.Resources.Button_Accept
        Me.btnUnassign.Location = New System.Drawing.Point(457, 484)
        Me.btnUnassign.Name = A.NumberedStrings.GetString(41324)
        Me.btnUnassign.Size = New System.Drawing.Size(80, 30)
        Me.btnUnassign.TabIndex = 17
        Me.btnUnassign.Tag = A.NumberedStrings.GetString(41306)
        Me.btnUnassign.Text = A.NumberedStrings.GetString(41343)
        Me.btnUnassign.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUnassign.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnUnassign.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Font = New System.Drawing.Font(A.NumberedStrings.GetString(2931), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClose.Image = Global.Platinum.My.Resources.Resources.Button_Cancel
        Me.BtnClose.Location = New System.Drawing.Point(26, 484)
        Me.BtnClose.Name = A.NumberedStrings.GetString(74241)
        Me.BtnClose.Size = New System.Drawing.Size(125, 30)
        Me.BtnClose.TabIndex = 148
        Me.BtnClose.Tag = A.NumberedStrings.GetString(41306)
        Me.BtnClose.Text = A.NumberedStrings.GetString(195910)
        Me.BtnClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'frmProviders
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(684, 539)
        Me.AutoScroll = True
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.tcProvidersDetails)
        Me.Controls.Add(Me.btnAddNew)
        Me.Controls.Add(Me.btnUnassign)
        Me.Controls.Add(Me.cbCostType)
        Me.Controls.Add(Me.lblMileageCost)
        Me.Font = New System.Drawing.Font(A.NumberedStrings.GetString(2931), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject(A.NumberedStrings.GetString(40575)), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = A.NumberedStrings.GetString(195941)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = A.NumberedStrings.GetString(195966)
        Me.tcProvidersDetails.ResumeLayout(False)
        Me.tpApplicant.ResumeLayout(False)
        Me.tpApplicant.PerformLayout()
        Me.tpOtherExpenses.ResumeLayout(False)
        Me.tpOtherExpenses.PerformLayout()
        Me.gbMalaria.ResumeLayout(False)
        Me.gbMalaria.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        '
        'rdoInactive
        '
        Me.rdoInactive.Location = New System.Drawing.Point(8, 547)
        Me.rdoInactive.Name = "rdoInactive"
        Me.rdoInactive.Text = "Inactive"
        '
        'btnZipCodes
        '
        Me.btnZipCodes.Location = New System.Drawing.Point(120, 547)
        Me.btnZipCodes.Name = "btnZipCodes"
        Me.btnZipCodes.Text = "btnZipCodes"
        '
        'btnChangeLocation
        '
        Me.btnChangeLocation.Location = New System.Drawing.Point(203, 547)
        Me.btnChangeLocation.Name = "btnChangeLocation"
        Me.btnChangeLocation.Text = "ChangeLocation"
        Me.Controls.Add(Me.rdoInactive)
        Me.Controls.Add(Me.btnZipCodes)
        Me.Controls.Add(Me.btnChangeLocation)
        '
        'TabControl1
        '
        Me.TabControl1.Location = New System.Drawing.Point(8, 577)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New System.Drawing.Size(640, 67)
        '
        'TabPage2
        '
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Text = "TabPage2"
        '
        'tcProviderProfile
        '
        Me.tcProviderProfile.Location = New System.Drawing.Point(8, 650)
        Me.tcProviderProfile.Name = "tcProviderProfile"
        Me.tcProviderProfile.Size = New System.Drawing.Size(640, 219)
        '
        'tpProfile
        '
        Me.tpProfile.Name = "tpProfile"
        Me.tpProfile.Text = "tpProfile"
        '
        'grpActive
        '
        Me.grpActive.Location = New System.Drawing.Point(8, 875)
        Me.grpActive.Name = "grpActive"
        Me.grpActive.Size = New System.Drawing.Size(640, 60)
        Me.grpActive.Text = "Active"
        '
        'tctProviders
        '
        Me.tctProviders.Location = New System.Drawing.Point(8, 941)
        Me.tctProviders.Name = "tctProviders"
        Me.tctProviders.Size = New System.Drawing.Size(640, 372)
        '
        'ProviderTab
        '
        Me.ProviderTab.Name = "ProviderTab"
        Me.ProviderTab.Text = "ProviderTab"
        '
        'tabControlNewProvider
        '
        Me.tabControlNewProvider.Location = New System.Drawing.Point(8, 1319)
        Me.tabControlNewProvider.Name = "tabControlNewProvider"
        Me.tabControlNewProvider.Size = New System.Drawing.Size(640, 469)
        '
        'tabProviderDemographic
        '
        Me.tabProviderDemographic.Name = "tabProviderDemographic"
        Me.tabProviderDemographic.Text = "ProviderDemographic"
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(8, 1794)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(640, 416)
        '
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(8, 2216)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(640, 192)
        '
        'txtNPINumber
        '
        Me.txtNPINumber.Location = New System.Drawing.Point(8, 6)
        Me.txtNPINumber.Name = "txtNPINumber"
        '
        'cboProviderLocationCode
        '
        Me.cboProviderLocationCode.Location = New System.Drawing.Point(116, 6)
        Me.cboProviderLocationCode.Name = "cboProviderLocationCode"
        '
        'txtProviderName
        '
        Me.txtProviderName.Location = New System.Drawing.Point(8, 2414)
        Me.txtProviderName.Name = "txtProviderName"
        '
        'cboScope
        '
        Me.cboScope.Location = New System.Drawing.Point(116, 2414)
        Me.cboScope.Name = "cboScope"
        '
        'lstLocationWorksAt
        '
        Me.lstLocationWorksAt.Location = New System.Drawing.Point(245, 2414)
        Me.lstLocationWorksAt.Name = "lstLocationWorksAt"
        Me.lstLocationWorksAt.Size = New System.Drawing.Size(140, 94)
        '
        'rdoActive
        '
        Me.rdoActive.Location = New System.Drawing.Point(393, 2414)
        Me.rdoActive.Name = "rdoActive"
        Me.rdoActive.Text = "Active"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(505, 2414)
        Me.txtName.Name = "txtName"
        '
        'cmbLocation
        '
        Me.cmbLocation.Location = New System.Drawing.Point(8, 2514)
        Me.cmbLocation.Name = "cmbLocation"
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(8, 6)
        Me.txtFax.Name = "txtFax"
        '
        'txtZipCode
        '
        Me.txtZipCode.Location = New System.Drawing.Point(137, 2514)
        Me.txtZipCode.Name = "txtZipCode"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(245, 2514)
        Me.txtEmail.Name = "txtEmail"
        '
        'cboProvider
        '
        Me.cboProvider.Location = New System.Drawing.Point(353, 2514)
        Me.cboProvider.Name = "cboProvider"
        '
        'ErrorProviderProfile
        '
        Me.ErrorProviderProfile.ContainerControl = Me
        '
        'c1a0e2e7c6f57544ea0ae6e6fd220c05e
        '
        Me.c1a0e2e7c6f57544ea0ae6e6fd220c05e.Location = New System.Drawing.Point(8, 6)
        Me.c1a0e2e7c6f57544ea0ae6e6fd220c05e.Name = "c1a0e2e7c6f57544ea0ae6e6fd220c05e"
        '
        'c1fe1e4ba48e1f0e40369b96abe505575
        '
        Me.c1fe1e4ba48e1f0e40369b96abe505575.Location = New System.Drawing.Point(116, 6)
        Me.c1fe1e4ba48e1f0e40369b96abe505575.Name = "c1fe1e4ba48e1f0e40369b96abe505575"
        '
        'txtUserText
        '
        Me.txtUserText.Location = New System.Drawing.Point(224, 6)
        Me.txtUserText.Name = "txtUserText"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(332, 6)
        Me.txtPassword.Name = "txtPassword"
        '
        'txtProfileName
        '
        Me.txtProfileName.Location = New System.Drawing.Point(440, 6)
        Me.txtProfileName.Name = "txtProfileName"
        '
        'txtRole
        '
        Me.txtRole.Location = New System.Drawing.Point(8, 32)
        Me.txtRole.Name = "txtRole"
        '
        'cboProviderList
        '
        Me.cboProviderList.Location = New System.Drawing.Point(116, 32)
        Me.cboProviderList.Name = "cboProviderList"
        '
        'c06abaa8602996480fbfe77fabeaaa8ea
        '
        Me.c06abaa8602996480fbfe77fabeaaa8ea.Location = New System.Drawing.Point(245, 32)
        Me.c06abaa8602996480fbfe77fabeaaa8ea.Name = "c06abaa8602996480fbfe77fabeaaa8ea"
        '
        'txtIDNumber
        '
        Me.txtIDNumber.Location = New System.Drawing.Point(374, 32)
        Me.txtIDNumber.Name = "txtIDNumber"
        '
        'cbb39bf5d13ec75bef7990bd4e6f3d73d
        '
        Me.cbb39bf5d13ec75bef7990bd4e6f3d73d.Location = New System.Drawing.Point(482, 32)
        Me.cbb39bf5d13ec75bef7990bd4e6f3d73d.Name = "cbb39bf5d13ec75bef7990bd4e6f3d73d"
        '
        'cbbe464355e6451e56a27b21d08b83a25
        '
        Me.cbbe464355e6451e56a27b21d08b83a25.Location = New System.Drawing.Point(8, 59)
        Me.cbbe464355e6451e56a27b21d08b83a25.Name = "cbbe464355e6451e56a27b21d08b83a25"
        '
        'cf4912f7d48cf0f78323e603b386bb7e6
        '
        Me.cf4912f7d48cf0f78323e603b386bb7e6.Location = New System.Drawing.Point(116, 59)
        Me.cf4912f7d48cf0f78323e603b386bb7e6.Name = "cf4912f7d48cf0f78323e603b386bb7e6"
        '
        'c233723b2bdfca0a3a3d1d0cf7385d86f
        '
        Me.c233723b2bdfca0a3a3d1d0cf7385d86f.Location = New System.Drawing.Point(224, 59)
        Me.c233723b2bdfca0a3a3d1d0cf7385d86f.Name = "c233723b2bdfca0a3a3d1d0cf7385d86f"
        '
        'c636045057bdf995133fff3634ca91d80
        '
        Me.c636045057bdf995133fff3634ca91d80.Location = New System.Drawing.Point(332, 59)
        Me.c636045057bdf995133fff3634ca91d80.Name = "c636045057bdf995133fff3634ca91d80"
        '
        'ce38624b37cdb6ec5a8ff4e2139b8b35f
        '
        Me.ce38624b37cdb6ec5a8ff4e2139b8b35f.Location = New System.Drawing.Point(440, 59)
        Me.ce38624b37cdb6ec5a8ff4e2139b8b35f.Name = "ce38624b37cdb6ec5a8ff4e2139b8b35f"
        '
        'clbProviderLocations
        '
        Me.clbProviderLocations.Location = New System.Drawing.Point(8, 85)
        Me.clbProviderLocations.Name = "clbProviderLocations"
        Me.clbProviderLocations.Size = New System.Drawing.Size(140, 94)
        '
        'CboMonWorkHrsTo
        '
        Me.CboMonWorkHrsTo.Location = New System.Drawing.Point(8, 6)
        Me.CboMonWorkHrsTo.Name = "CboMonWorkHrsTo"
        Me.CboMonWorkHrsTo.Size = New System.Drawing.Size(140, 20)
        '
        'cbCM
        '
        Me.cbCM.Location = New System.Drawing.Point(8, 6)
        Me.cbCM.Name = "cbCM"
        Me.cbCM.Text = "CM"
        '
        'cbDirect
        '
        Me.cbDirect.Location = New System.Drawing.Point(120, 6)
        Me.cbDirect.Name = "cbDirect"
        Me.cbDirect.Text = "Direct"
        '
        'cbFLBC
        '
        Me.cbFLBC.Location = New System.Drawing.Point(232, 6)
        Me.cbFLBC.Name = "cbFLBC"
        Me.cbFLBC.Text = "FLBC"
        '
        'cbGroup
        '
        Me.cbGroup.Location = New System.Drawing.Point(344, 6)
        Me.cbGroup.Name = "cbGroup"
        Me.cbGroup.Text = "Group"
        '
        'cbHMO
        '
        Me.cbHMO.Location = New System.Drawing.Point(456, 6)
        Me.cbHMO.Name = "cbHMO"
        Me.cbHMO.Text = "HMO"
        '
        'cbMC
        '
        Me.cbMC.Location = New System.Drawing.Point(8, 36)
        Me.cbMC.Name = "cbMC"
        Me.cbMC.Text = "MC"
        '
        'cbMed
        '
        Me.cbMed.Location = New System.Drawing.Point(120, 36)
        Me.cbMed.Name = "cbMed"
        Me.cbMed.Text = "Med"
        '
        'cbNPI
        '
        Me.cbNPI.Location = New System.Drawing.Point(232, 36)
        Me.cbNPI.Name = "cbNPI"
        '
        'cbOP
        '
        Me.cbOP.Location = New System.Drawing.Point(361, 36)
        Me.cbOP.Name = "cbOP"
        Me.cbOP.Text = "OP"
        '
        'cbOth
        '
        Me.cbOth.Location = New System.Drawing.Point(473, 36)
        Me.cbOth.Name = "cbOth"
        Me.cbOth.Text = "Oth"
        '
        'cbPPO
        '
        Me.cbPPO.Location = New System.Drawing.Point(8, 66)
        Me.cbPPO.Name = "cbPPO"
        Me.cbPPO.Text = "PPO"
        '
        'cbPS
        '
        Me.cbPS.Location = New System.Drawing.Point(120, 66)
        Me.cbPS.Name = "cbPS"
        Me.cbPS.Text = "PS"
        '
        'cbSNF
        '
        Me.cbSNF.Location = New System.Drawing.Point(232, 66)
        Me.cbSNF.Name = "cbSNF"
        Me.cbSNF.Text = "SNF"
        '
        'cbTaxonomy
        '
        Me.cbTaxonomy.Location = New System.Drawing.Point(344, 66)
        Me.cbTaxonomy.Name = "cbTaxonomy"
        '
        'cbTerm
        '
        Me.cbTerm.Location = New System.Drawing.Point(473, 66)
        Me.cbTerm.Name = "cbTerm"
        Me.cbTerm.Text = "Term"
        '
        'cbTri
        '
        Me.cbTri.Location = New System.Drawing.Point(8, 96)
        Me.cbTri.Name = "cbTri"
        Me.cbTri.Text = "Tri"
        '
        'cboAffiliation
        '
        Me.cboAffiliation.Location = New System.Drawing.Point(8, 6)
        Me.cboAffiliation.Name = "cboAffiliation"
        '
        'cboAffiliationCity
        '
        Me.cboAffiliationCity.Location = New System.Drawing.Point(137, 6)
        Me.cboAffiliationCity.Name = "cboAffiliationCity"
        '
        'cboAgreementRecvd
        '
        Me.cboAgreementRecvd.Location = New System.Drawing.Point(266, 6)
        Me.cboAgreementRecvd.Name = "cboAgreementRecvd"
        '
        'cboContrReqSent
        '
        Me.cboContrReqSent.Location = New System.Drawing.Point(395, 6)
        Me.cboContrReqSent.Name = "cboContrReqSent"
        '
        'cboContractStatus
        '
        Me.cboContractStatus.Location = New System.Drawing.Point(8, 33)
        Me.cboContractStatus.Name = "cboContractStatus"
        '
        'cboContractType
        '
        Me.cboContractType.Location = New System.Drawing.Point(137, 33)
        Me.cboContractType.Name = "cboContractType"
        '
        'cboContractingOrg
        '
        Me.cboContractingOrg.Location = New System.Drawing.Point(266, 33)
        Me.cboContractingOrg.Name = "cboContractingOrg"
        '
        'cboFriBreakHoursFrom
        '
        Me.cboFriBreakHoursFrom.Location = New System.Drawing.Point(156, 6)
        Me.cboFriBreakHoursFrom.Name = "cboFriBreakHoursFrom"
        Me.cboFriBreakHoursFrom.Size = New System.Drawing.Size(140, 20)
        '
        'cboFriBreakHoursTo
        '
        Me.cboFriBreakHoursTo.Location = New System.Drawing.Point(304, 6)
        Me.cboFriBreakHoursTo.Name = "cboFriBreakHoursTo"
        Me.cboFriBreakHoursTo.Size = New System.Drawing.Size(140, 20)
        '
        'cboFriWorkHrsFrom
        '
        Me.cboFriWorkHrsFrom.Location = New System.Drawing.Point(452, 6)
        Me.cboFriWorkHrsFrom.Name = "cboFriWorkHrsFrom"
        Me.cboFriWorkHrsFrom.Size = New System.Drawing.Size(140, 20)
        '
        'cboFriWorkHrsTo
        '
        Me.cboFriWorkHrsTo.Location = New System.Drawing.Point(8, 32)
        Me.cboFriWorkHrsTo.Name = "cboFriWorkHrsTo"
        Me.cboFriWorkHrsTo.Size = New System.Drawing.Size(140, 20)
        '
        'cboMonBreakHoursFrom
        '
        Me.cboMonBreakHoursFrom.Location = New System.Drawing.Point(156, 32)
        Me.cboMonBreakHoursFrom.Name = "cboMonBreakHoursFrom"
        Me.cboMonBreakHoursFrom.Size = New System.Drawing.Size(140, 20)
        '
        'cboMonBreakHoursTo
        '
        Me.cboMonBreakHoursTo.Location = New System.Drawing.Point(304, 32)
        Me.cboMonBreakHoursTo.Name = "cboMonBreakHoursTo"
        Me.cboMonBreakHoursTo.Size = New System.Drawing.Size(140, 20)
        '
        'cboMonWorkHrsFrom
        '
        Me.cboMonWorkHrsFrom.Location = New System.Drawing.Point(452, 32)
        Me.cboMonWorkHrsFrom.Name = "cboMonWorkHrsFrom"
        Me.cboMonWorkHrsFrom.Size = New System.Drawing.Size(140, 20)
        '
        'cboPayer
        '
        Me.cboPayer.Location = New System.Drawing.Point(120, 96)
        Me.cboPayer.Name = "cboPayer"
        '
        'cboProviders
        '
        Me.cboProviders.Location = New System.Drawing.Point(116, 6)
        Me.cboProviders.Name = "cboProviders"
        '
        'cboSatBreakHoursFrom
        '
        Me.cboSatBreakHoursFrom.Location = New System.Drawing.Point(8, 58)
        Me.cboSatBreakHoursFrom.Name = "cboSatBreakHoursFrom"
        Me.cboSatBreakHoursFrom.Size = New System.Drawing.Size(140, 20)
        '
        'cboSatBreakHoursTo
        '
        Me.cboSatBreakHoursTo.Location = New System.Drawing.Point(156, 58)
        Me.cboSatBreakHoursTo.Name = "cboSatBreakHoursTo"
        Me.cboSatBreakHoursTo.Size = New System.Drawing.Size(140, 20)
        '
        'cboSatWorkHrsFrom
        '
        Me.cboSatWorkHrsFrom.Location = New System.Drawing.Point(304, 58)
        Me.cboSatWorkHrsFrom.Name = "cboSatWorkHrsFrom"
        Me.cboSatWorkHrsFrom.Size = New System.Drawing.Size(140, 20)
        '
        'cboSatWorkHrsTo
        '
        Me.cboSatWorkHrsTo.Location = New System.Drawing.Point(452, 58)
        Me.cboSatWorkHrsTo.Name = "cboSatWorkHrsTo"
        Me.cboSatWorkHrsTo.Size = New System.Drawing.Size(140, 20)
        '
        'cboState
        '
        Me.cboState.Location = New System.Drawing.Point(249, 96)
        Me.cboState.Name = "cboState"
        '
        'cboSunBreakHoursFrom
        '
        Me.cboSunBreakHoursFrom.Location = New System.Drawing.Point(8, 84)
        Me.cboSunBreakHoursFrom.Name = "cboSunBreakHoursFrom"
        Me.cboSunBreakHoursFrom.Size = New System.Drawing.Size(140, 20)
        '
        'cboSunBreakHoursTo
        '
        Me.cboSunBreakHoursTo.Location = New System.Drawing.Point(156, 84)
        Me.cboSunBreakHoursTo.Name = "cboSunBreakHoursTo"
        Me.cboSunBreakHoursTo.Size = New System.Drawing.Size(140, 20)
        '
        'cboSunWorkHrsFrom
        '
        Me.cboSunWorkHrsFrom.Location = New System.Drawing.Point(304, 84)
        Me.cboSunWorkHrsFrom.Name = "cboSunWorkHrsFrom"
        Me.cboSunWorkHrsFrom.Size = New System.Drawing.Size(140, 20)
        '
        'cboSunWorkHrsTo
        '
        Me.cboSunWorkHrsTo.Location = New System.Drawing.Point(452, 84)
        Me.cboSunWorkHrsTo.Name = "cboSunWorkHrsTo"
        Me.cboSunWorkHrsTo.Size = New System.Drawing.Size(140, 20)
        '
        'cboThuBreakHoursFrom
        '
        Me.cboThuBreakHoursFrom.Location = New System.Drawing.Point(8, 110)
        Me.cboThuBreakHoursFrom.Name = "cboThuBreakHoursFrom"
        Me.cboThuBreakHoursFrom.Size = New System.Drawing.Size(140, 20)
        '
        'cboThuBreakHoursTo
        '
        Me.cboThuBreakHoursTo.Location = New System.Drawing.Point(156, 110)
        Me.cboThuBreakHoursTo.Name = "cboThuBreakHoursTo"
        Me.cboThuBreakHoursTo.Size = New System.Drawing.Size(140, 20)
        '
        'cboThuWorkHrsFrom
        '
        Me.cboThuWorkHrsFrom.Location = New System.Drawing.Point(304, 110)
        Me.cboThuWorkHrsFrom.Name = "cboThuWorkHrsFrom"
        Me.cboThuWorkHrsFrom.Size = New System.Drawing.Size(140, 20)
        '
        'cboThuWorkHrsTo
        '
        Me.cboThuWorkHrsTo.Location = New System.Drawing.Point(452, 110)
        Me.cboThuWorkHrsTo.Name = "cboThuWorkHrsTo"
        Me.cboThuWorkHrsTo.Size = New System.Drawing.Size(140, 20)
        '
        'cboTueBreakHoursFrom
        '
        Me.cboTueBreakHoursFrom.Location = New System.Drawing.Point(8, 136)
        Me.cboTueBreakHoursFrom.Name = "cboTueBreakHoursFrom"
        Me.cboTueBreakHoursFrom.Size = New System.Drawing.Size(140, 20)
        '
        'cboTueBreakHoursTo
        '
        Me.cboTueBreakHoursTo.Location = New System.Drawing.Point(156, 136)
        Me.cboTueBreakHoursTo.Name = "cboTueBreakHoursTo"
        Me.cboTueBreakHoursTo.Size = New System.Drawing.Size(140, 20)
        '
        'cboTueWorkHrsFrom
        '
        Me.cboTueWorkHrsFrom.Location = New System.Drawing.Point(304, 136)
        Me.cboTueWorkHrsFrom.Name = "cboTueWorkHrsFrom"
        Me.cboTueWorkHrsFrom.Size = New System.Drawing.Size(140, 20)
        '
        'cboTueWorkHrsTo
        '
        Me.cboTueWorkHrsTo.Location = New System.Drawing.Point(452, 136)
        Me.cboTueWorkHrsTo.Name = "cboTueWorkHrsTo"
        Me.cboTueWorkHrsTo.Size = New System.Drawing.Size(140, 20)
        '
        'cboWedBreakHoursFrom
        '
        Me.cboWedBreakHoursFrom.Location = New System.Drawing.Point(8, 162)
        Me.cboWedBreakHoursFrom.Name = "cboWedBreakHoursFrom"
        Me.cboWedBreakHoursFrom.Size = New System.Drawing.Size(140, 20)
        '
        'cboWedBreakHoursTo
        '
        Me.cboWedBreakHoursTo.Location = New System.Drawing.Point(156, 162)
        Me.cboWedBreakHoursTo.Name = "cboWedBreakHoursTo"
        Me.cboWedBreakHoursTo.Size = New System.Drawing.Size(140, 20)
        '
        'cboWedWorkHrsFrom
        '
        Me.cboWedWorkHrsFrom.Location = New System.Drawing.Point(304, 162)
        Me.cboWedWorkHrsFrom.Name = "cboWedWorkHrsFrom"
        Me.cboWedWorkHrsFrom.Size = New System.Drawing.Size(140, 20)
        '
        'cboWedWorkHrsTo
        '
        Me.cboWedWorkHrsTo.Location = New System.Drawing.Point(452, 162)
        Me.cboWedWorkHrsTo.Name = "cboWedWorkHrsTo"
        Me.cboWedWorkHrsTo.Size = New System.Drawing.Size(140, 20)
        '
        'chkActive
        '
        Me.chkActive.Location = New System.Drawing.Point(482, 2514)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Text = "Active"
        '
        'chkAffiliationIsActive
        '
        Me.chkAffiliationIsActive.Location = New System.Drawing.Point(395, 33)
        Me.chkAffiliationIsActive.Name = "chkAffiliationIsActive"
        Me.chkAffiliationIsActive.Text = "AffiliationIsActive"
        '
        'chkAllowWebDisplay
        '
        Me.chkAllowWebDisplay.Location = New System.Drawing.Point(245, 6)
        Me.chkAllowWebDisplay.Name = "chkAllowWebDisplay"
        Me.chkAllowWebDisplay.Text = "AllowWebDisplay"
        '
        'chkAssMain
        '
        Me.chkAssMain.Location = New System.Drawing.Point(357, 6)
        Me.chkAssMain.Name = "chkAssMain"
        Me.chkAssMain.Text = "AssMain"
        '
        'chkAssisted
        '
        Me.chkAssisted.Location = New System.Drawing.Point(469, 6)
        Me.chkAssisted.Name = "chkAssisted"
        Me.chkAssisted.Text = "Assisted"
        '
        'chkCred
        '
        Me.chkCred.Location = New System.Drawing.Point(507, 33)
        Me.chkCred.Name = "chkCred"
        Me.chkCred.Text = "Cred"
        '
        'chkECFOnly
        '
        Me.chkECFOnly.Location = New System.Drawing.Point(8, 63)
        Me.chkECFOnly.Name = "chkECFOnly"
        Me.chkECFOnly.Text = "ECFOnly"
        '
        'chkEmergency
        '
        Me.chkEmergency.Location = New System.Drawing.Point(8, 36)
        Me.chkEmergency.Name = "chkEmergency"
        Me.chkEmergency.Text = "Emergency"
        '
        'chkFacIsUnknown
        '
        Me.chkFacIsUnknown.Location = New System.Drawing.Point(120, 36)
        Me.chkFacIsUnknown.Name = "chkFacIsUnknown"
        Me.chkFacIsUnknown.Text = "FacIsUnknown"
        '
        'chkFriBreak
        '
        Me.chkFriBreak.Location = New System.Drawing.Point(8, 2544)
        Me.chkFriBreak.Name = "chkFriBreak"
        Me.chkFriBreak.Text = "FriBreak"
        '
        'chkFriWork
        '
        Me.chkFriWork.Location = New System.Drawing.Point(120, 2544)
        Me.chkFriWork.Name = "chkFriWork"
        Me.chkFriWork.Text = "FriWork"
        '
        'chkFullPanel
        '
        Me.chkFullPanel.Location = New System.Drawing.Point(120, 63)
        Me.chkFullPanel.Name = "chkFullPanel"
        Me.chkFullPanel.Text = "FullPanel"
        '
        'chkGPNotContract
        '
        Me.chkGPNotContract.Location = New System.Drawing.Point(232, 36)
        Me.chkGPNotContract.Name = "chkGPNotContract"
        Me.chkGPNotContract.Text = "GPNotContract"
        '
        'chkHead
        '
        Me.chkHead.Location = New System.Drawing.Point(344, 36)
        Me.chkHead.Name = "chkHead"
        Me.chkHead.Text = "Head"
        '
        'chkInternal
        '
        Me.chkInternal.Location = New System.Drawing.Point(456, 36)
        Me.chkInternal.Name = "chkInternal"
        Me.chkInternal.Text = "Internal"
        '
        'chkIsConsumer
        '
        Me.chkIsConsumer.Location = New System.Drawing.Point(232, 63)
        Me.chkIsConsumer.Name = "chkIsConsumer"
        Me.chkIsConsumer.Text = "IsConsumer"
        '
        'chkIsCritic
        '
        Me.chkIsCritic.Location = New System.Drawing.Point(344, 63)
        Me.chkIsCritic.Name = "chkIsCritic"
        Me.chkIsCritic.Text = "IsCritic"
        '
        'chkIsNewEmployee
        '
        Me.chkIsNewEmployee.Location = New System.Drawing.Point(456, 63)
        Me.chkIsNewEmployee.Name = "chkIsNewEmployee"
        Me.chkIsNewEmployee.Text = "IsNewEmployee"
        '
        'chkIsReinstatement
        '
        Me.chkIsReinstatement.Location = New System.Drawing.Point(8, 93)
        Me.chkIsReinstatement.Name = "chkIsReinstatement"
        Me.chkIsReinstatement.Text = "IsReinstatement"
        '
        'chkIsTraveler
        '
        Me.chkIsTraveler.Location = New System.Drawing.Point(120, 93)
        Me.chkIsTraveler.Name = "chkIsTraveler"
        Me.chkIsTraveler.Text = "IsTraveler"
        '
        'chkMedicalStaff
        '
        Me.chkMedicalStaff.Location = New System.Drawing.Point(232, 93)
        Me.chkMedicalStaff.Name = "chkMedicalStaff"
        Me.chkMedicalStaff.Text = "MedicalStaff"
        '
        'chkMonBreak
        '
        Me.chkMonBreak.Location = New System.Drawing.Point(232, 2544)
        Me.chkMonBreak.Name = "chkMonBreak"
        Me.chkMonBreak.Text = "MonBreak"
        '
        'chkMonWork
        '
        Me.chkMonWork.Location = New System.Drawing.Point(344, 2544)
        Me.chkMonWork.Name = "chkMonWork"
        Me.chkMonWork.Text = "MonWork"
        '
        'chkNoAuth
        '
        Me.chkNoAuth.Location = New System.Drawing.Point(8, 66)
        Me.chkNoAuth.Name = "chkNoAuth"
        Me.chkNoAuth.Text = "NoAuth"
        '
        'chkNoECF
        '
        Me.chkNoECF.Location = New System.Drawing.Point(344, 93)
        Me.chkNoECF.Name = "chkNoECF"
        Me.chkNoECF.Text = "NoECF"
        '
        'chkNoStaffingPrivilege
        '
        Me.chkNoStaffingPrivilege.Location = New System.Drawing.Point(456, 93)
        Me.chkNoStaffingPrivilege.Name = "chkNoStaffingPrivilege"
        Me.chkNoStaffingPrivilege.Text = "NoStaffingPrivilege"
        '
        'chkOpcAdmin
        '
        Me.chkOpcAdmin.Location = New System.Drawing.Point(120, 66)
        Me.chkOpcAdmin.Name = "chkOpcAdmin"
        Me.chkOpcAdmin.Text = "OpcAdmin"
        '
        'chkProviderOnly
        '
        Me.chkProviderOnly.Location = New System.Drawing.Point(8, 123)
        Me.chkProviderOnly.Name = "chkProviderOnly"
        Me.chkProviderOnly.Text = "ProviderOnly"
        '
        'chkResus
        '
        Me.chkResus.Location = New System.Drawing.Point(232, 66)
        Me.chkResus.Name = "chkResus"
        Me.chkResus.Text = "Resus"
        '
        'chkSIM
        '
        Me.chkSIM.Location = New System.Drawing.Point(344, 66)
        Me.chkSIM.Name = "chkSIM"
        Me.chkSIM.Text = "SIM"
        '
        'chkSatBreak
        '
        Me.chkSatBreak.Location = New System.Drawing.Point(456, 2544)
        Me.chkSatBreak.Name = "chkSatBreak"
        Me.chkSatBreak.Text = "SatBreak"
        '
        'chkSatWork
        '
        Me.chkSatWork.Location = New System.Drawing.Point(8, 2574)
        Me.chkSatWork.Name = "chkSatWork"
        Me.chkSatWork.Text = "SatWork"
        '
        'chkSingleSource
        '
        Me.chkSingleSource.Location = New System.Drawing.Point(120, 123)
        Me.chkSingleSource.Name = "chkSingleSource"
        Me.chkSingleSource.Text = "SingleSource"
        '
        'chkStaffingPrivilege
        '
        Me.chkStaffingPrivilege.Location = New System.Drawing.Point(232, 123)
        Me.chkStaffingPrivilege.Name = "chkStaffingPrivilege"
        Me.chkStaffingPrivilege.Text = "StaffingPrivilege"
        '
        'chkSterile
        '
        Me.chkSterile.Location = New System.Drawing.Point(456, 66)
        Me.chkSterile.Name = "chkSterile"
        Me.chkSterile.Text = "Sterile"
        '
        'chkSunBreak
        '
        Me.chkSunBreak.Location = New System.Drawing.Point(120, 2574)
        Me.chkSunBreak.Name = "chkSunBreak"
        Me.chkSunBreak.Text = "SunBreak"
        '
        'chkSunWork
        '
        Me.chkSunWork.Location = New System.Drawing.Point(232, 2574)
        Me.chkSunWork.Name = "chkSunWork"
        Me.chkSunWork.Text = "SunWork"
        '
        'chkThuBreak
        '
        Me.chkThuBreak.Location = New System.Drawing.Point(344, 2574)
        Me.chkThuBreak.Name = "chkThuBreak"
        Me.chkThuBreak.Text = "ThuBreak"
        '
        'chkThuWork
        '
        Me.chkThuWork.Location = New System.Drawing.Point(456, 2574)
        Me.chkThuWork.Name = "chkThuWork"
        Me.chkThuWork.Text = "ThuWork"
        '
        'chkTueBreak
        '
        Me.chkTueBreak.Location = New System.Drawing.Point(8, 2604)
        Me.chkTueBreak.Name = "chkTueBreak"
        Me.chkTueBreak.Text = "TueBreak"
        '
        'chkTueWork
        '
        Me.chkTueWork.Location = New System.Drawing.Point(120, 2604)
        Me.chkTueWork.Name = "chkTueWork"
        Me.chkTueWork.Text = "TueWork"
        '
        'chkWCA
        '
        Me.chkWCA.Location = New System.Drawing.Point(8, 96)
        Me.chkWCA.Name = "chkWCA"
        Me.chkWCA.Text = "WCA"
        '
        'chkWalk
        '
        Me.chkWalk.Location = New System.Drawing.Point(120, 96)
        Me.chkWalk.Name = "chkWalk"
        Me.chkWalk.Text = "Walk"
        '
        'chkWedBreak
        '
        Me.chkWedBreak.Location = New System.Drawing.Point(232, 2604)
        Me.chkWedBreak.Name = "chkWedBreak"
        Me.chkWedBreak.Text = "WedBreak"
        '
        'chkWedWork
        '
        Me.chkWedWork.Location = New System.Drawing.Point(344, 2604)
        Me.chkWedWork.Name = "chkWedWork"
        Me.chkWedWork.Text = "WedWork"
        '
        'clbAffiliationGeneric
        '
        Me.clbAffiliationGeneric.Location = New System.Drawing.Point(344, 123)
        Me.clbAffiliationGeneric.Name = "clbAffiliationGeneric"
        Me.clbAffiliationGeneric.Size = New System.Drawing.Size(140, 94)
        '
        'clbProviderGroups
        '
        Me.clbProviderGroups.Location = New System.Drawing.Point(378, 96)
        Me.clbProviderGroups.Name = "clbProviderGroups"
        Me.clbProviderGroups.Size = New System.Drawing.Size(140, 94)
        '
        'edtValue10
        '
        Me.edtValue10.Location = New System.Drawing.Point(232, 96)
        Me.edtValue10.Name = "edtValue10"
        Me.edtValue10.Size = New System.Drawing.Size(100, 20)
        '
        'edtValue11
        '
        Me.edtValue11.Location = New System.Drawing.Point(340, 96)
        Me.edtValue11.Name = "edtValue11"
        Me.edtValue11.Size = New System.Drawing.Size(100, 20)
        '
        'edtValue12
        '
        Me.edtValue12.Location = New System.Drawing.Point(448, 96)
        Me.edtValue12.Name = "edtValue12"
        Me.edtValue12.Size = New System.Drawing.Size(100, 20)
        '
        'edtValue13
        '
        Me.edtValue13.Location = New System.Drawing.Point(8, 126)
        Me.edtValue13.Name = "edtValue13"
        Me.edtValue13.Size = New System.Drawing.Size(100, 20)
        '
        'edtValue14
        '
        Me.edtValue14.Location = New System.Drawing.Point(116, 126)
        Me.edtValue14.Name = "edtValue14"
        Me.edtValue14.Size = New System.Drawing.Size(100, 20)
        '
        'edtValue15
        '
        Me.edtValue15.Location = New System.Drawing.Point(224, 126)
        Me.edtValue15.Name = "edtValue15"
        Me.edtValue15.Size = New System.Drawing.Size(100, 20)
        '
        'edtValue16
        '
        Me.edtValue16.Location = New System.Drawing.Point(332, 126)
        Me.edtValue16.Name = "edtValue16"
        Me.edtValue16.Size = New System.Drawing.Size(100, 20)
        '
        'edtValue17
        '
        Me.edtValue17.Location = New System.Drawing.Point(440, 126)
        Me.edtValue17.Name = "edtValue17"
        Me.edtValue17.Size = New System.Drawing.Size(100, 20)
        '
        'edtValue18
        '
        Me.edtValue18.Location = New System.Drawing.Point(8, 152)
        Me.edtValue18.Name = "edtValue18"
        Me.edtValue18.Size = New System.Drawing.Size(100, 20)
        '
        'edtValue19
        '
        Me.edtValue19.Location = New System.Drawing.Point(116, 152)
        Me.edtValue19.Name = "edtValue19"
        Me.edtValue19.Size = New System.Drawing.Size(100, 20)
        '
        'edtValue20
        '
        Me.edtValue20.Location = New System.Drawing.Point(224, 152)
        Me.edtValue20.Name = "edtValue20"
        Me.edtValue20.Size = New System.Drawing.Size(100, 20)
        '
        'edtValue21
        '
        Me.edtValue21.Location = New System.Drawing.Point(332, 152)
        Me.edtValue21.Name = "edtValue21"
        Me.edtValue21.Size = New System.Drawing.Size(100, 20)
        '
        'edtValue22
        '
        Me.edtValue22.Location = New System.Drawing.Point(440, 152)
        Me.edtValue22.Name = "edtValue22"
        Me.edtValue22.Size = New System.Drawing.Size(100, 20)
        '
        'edtValue23
        '
        Me.edtValue23.Location = New System.Drawing.Point(8, 178)
        Me.edtValue23.Name = "edtValue23"
        Me.edtValue23.Size = New System.Drawing.Size(100, 20)
        '
        'edtValue24
        '
        Me.edtValue24.Location = New System.Drawing.Point(116, 178)
        Me.edtValue24.Name = "edtValue24"
        Me.edtValue24.Size = New System.Drawing.Size(100, 20)
        '
        'edtValue25
        '
        Me.edtValue25.Location = New System.Drawing.Point(224, 178)
        Me.edtValue25.Name = "edtValue25"
        Me.edtValue25.Size = New System.Drawing.Size(100, 20)
        '
        'edtValue26
        '
        Me.edtValue26.Location = New System.Drawing.Point(332, 178)
        Me.edtValue26.Name = "edtValue26"
        Me.edtValue26.Size = New System.Drawing.Size(100, 20)
        '
        'edtValue27
        '
        Me.edtValue27.Location = New System.Drawing.Point(440, 178)
        Me.edtValue27.Name = "edtValue27"
        Me.edtValue27.Size = New System.Drawing.Size(100, 20)
        '
        'edtValue28
        '
        Me.edtValue28.Location = New System.Drawing.Point(8, 204)
        Me.edtValue28.Name = "edtValue28"
        Me.edtValue28.Size = New System.Drawing.Size(100, 20)
        '
        'rbLocationNA
        '
        Me.rbLocationNA.Location = New System.Drawing.Point(526, 96)
        Me.rbLocationNA.Name = "rbLocationNA"
        Me.rbLocationNA.Text = "LocationNA"
        '
        'rbProfessional
        '
        Me.rbProfessional.Location = New System.Drawing.Point(8, 196)
        Me.rbProfessional.Name = "rbProfessional"
        Me.rbProfessional.Text = "Professional"
        '
        'rdBCCompany
        '
        Me.rdBCCompany.Location = New System.Drawing.Point(116, 204)
        Me.rdBCCompany.Name = "rdBCCompany"
        Me.rdBCCompany.Text = "rdBCCompany"
        '
        'rdBCContact
        '
        Me.rdBCContact.Location = New System.Drawing.Point(228, 204)
        Me.rdBCContact.Name = "rdBCContact"
        Me.rdBCContact.Text = "rdBCContact"
        '
        'rdo_IsPrimary
        '
        Me.rdo_IsPrimary.Location = New System.Drawing.Point(492, 123)
        Me.rdo_IsPrimary.Name = "rdo_IsPrimary"
        Me.rdo_IsPrimary.Text = "IsPrimary"
        '
        'rdo_IsSecondary
        '
        Me.rdo_IsSecondary.Location = New System.Drawing.Point(8, 223)
        Me.rdo_IsSecondary.Name = "rdo_IsSecondary"
        Me.rdo_IsSecondary.Text = "IsSecondary"
        '
        'txtAcceptsAssignment
        '
        Me.txtAcceptsAssignment.Location = New System.Drawing.Point(120, 196)
        Me.txtAcceptsAssignment.Name = "txtAcceptsAssignment"
        '
        'txtAccountsComments
        '
        Me.txtAccountsComments.Location = New System.Drawing.Point(340, 204)
        Me.txtAccountsComments.Name = "txtAccountsComments"
        Me.txtAccountsComments.Size = New System.Drawing.Size(100, 20)
        '
        'txtActiveComments
        '
        Me.txtActiveComments.Location = New System.Drawing.Point(448, 204)
        Me.txtActiveComments.Name = "txtActiveComments"
        Me.txtActiveComments.Size = New System.Drawing.Size(100, 20)
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(228, 196)
        Me.txtAddress.Name = "txtAddress"
        '
        'txtAdminComments
        '
        Me.txtAdminComments.Location = New System.Drawing.Point(8, 234)
        Me.txtAdminComments.Name = "txtAdminComments"
        Me.txtAdminComments.Size = New System.Drawing.Size(100, 20)
        '
        'txtAffiliationAddress
        '
        Me.txtAffiliationAddress.Location = New System.Drawing.Point(120, 223)
        Me.txtAffiliationAddress.Name = "txtAffiliationAddress"
        '
        'txtAffiliationAgreementType
        '
        Me.txtAffiliationAgreementType.Location = New System.Drawing.Point(228, 223)
        Me.txtAffiliationAgreementType.Name = "txtAffiliationAgreementType"
        '
        'txtAffiliationContact
        '
        Me.txtAffiliationContact.Location = New System.Drawing.Point(336, 223)
        Me.txtAffiliationContact.Name = "txtAffiliationContact"
        '
        'txtAffiliationContactTitle
        '
        Me.txtAffiliationContactTitle.Location = New System.Drawing.Point(444, 223)
        Me.txtAffiliationContactTitle.Name = "txtAffiliationContactTitle"
        '
        'txtAffiliationContractType
        '
        Me.txtAffiliationContractType.Location = New System.Drawing.Point(8, 253)
        Me.txtAffiliationContractType.Name = "txtAffiliationContractType"
        '
        'txtAffiliationEmail
        '
        Me.txtAffiliationEmail.Location = New System.Drawing.Point(116, 253)
        Me.txtAffiliationEmail.Name = "txtAffiliationEmail"
        '
        'txtAffiliationFax
        '
        Me.txtAffiliationFax.Location = New System.Drawing.Point(224, 253)
        Me.txtAffiliationFax.Name = "txtAffiliationFax"
        '
        'txtAffiliationName
        '
        Me.txtAffiliationName.Location = New System.Drawing.Point(332, 253)
        Me.txtAffiliationName.Name = "txtAffiliationName"
        '
        'txtAffiliationNotes
        '
        Me.txtAffiliationNotes.Location = New System.Drawing.Point(440, 253)
        Me.txtAffiliationNotes.Name = "txtAffiliationNotes"
        '
        'txtAffiliationPhone
        '
        Me.txtAffiliationPhone.Location = New System.Drawing.Point(8, 279)
        Me.txtAffiliationPhone.Name = "txtAffiliationPhone"
        '
        'txtAffiliationStaffRatio
        '
        Me.txtAffiliationStaffRatio.Location = New System.Drawing.Point(116, 279)
        Me.txtAffiliationStaffRatio.Name = "txtAffiliationStaffRatio"
        '
        'txtAffiliationState
        '
        Me.txtAffiliationState.Location = New System.Drawing.Point(224, 279)
        Me.txtAffiliationState.Name = "txtAffiliationState"
        '
        'txtAffiliationZip
        '
        Me.txtAffiliationZip.Location = New System.Drawing.Point(332, 279)
        Me.txtAffiliationZip.Name = "txtAffiliationZip"
        '
        'txtAgreementRecvdDate
        '
        Me.txtAgreementRecvdDate.Location = New System.Drawing.Point(440, 279)
        Me.txtAgreementRecvdDate.Name = "txtAgreementRecvdDate"
        '
        'txtAppToContrDate
        '
        Me.txtAppToContrDate.Location = New System.Drawing.Point(8, 305)
        Me.txtAppToContrDate.Name = "txtAppToContrDate"
        '
        'txtAttDueDate
        '
        Me.txtAttDueDate.Location = New System.Drawing.Point(116, 305)
        Me.txtAttDueDate.Name = "txtAttDueDate"
        '
        'txtBADDEBT
        '
        Me.txtBADDEBT.Location = New System.Drawing.Point(116, 234)
        Me.txtBADDEBT.Name = "txtBADDEBT"
        '
        'txtBillAddress
        '
        Me.txtBillAddress.Location = New System.Drawing.Point(336, 196)
        Me.txtBillAddress.Name = "txtBillAddress"
        '
        'txtBillCityStZip
        '
        Me.txtBillCityStZip.Location = New System.Drawing.Point(444, 196)
        Me.txtBillCityStZip.Name = "txtBillCityStZip"
        '
        'txtBillFax
        '
        Me.txtBillFax.Location = New System.Drawing.Point(8, 226)
        Me.txtBillFax.Name = "txtBillFax"
        '
        'txtBillName
        '
        Me.txtBillName.Location = New System.Drawing.Point(116, 226)
        Me.txtBillName.Name = "txtBillName"
        '
        'txtBillPhone
        '
        Me.txtBillPhone.Location = New System.Drawing.Point(224, 226)
        Me.txtBillPhone.Name = "txtBillPhone"
        '
        'txtCase1
        '
        Me.txtCase1.Location = New System.Drawing.Point(332, 226)
        Me.txtCase1.Name = "txtCase1"
        '
        'txtCase2
        '
        Me.txtCase2.Location = New System.Drawing.Point(440, 226)
        Me.txtCase2.Name = "txtCase2"
        '
        'txtCase3
        '
        Me.txtCase3.Location = New System.Drawing.Point(8, 252)
        Me.txtCase3.Name = "txtCase3"
        '
        'txtCase4
        '
        Me.txtCase4.Location = New System.Drawing.Point(116, 252)
        Me.txtCase4.Name = "txtCase4"
        '
        'txtCell
        '
        Me.txtCell.Location = New System.Drawing.Point(456, 2604)
        Me.txtCell.Name = "txtCell"
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(224, 252)
        Me.txtCity.Name = "txtCity"
        '
        'txtComments
        '
        Me.txtComments.Location = New System.Drawing.Point(332, 252)
        Me.txtComments.Name = "txtComments"
        '
        'txtConsumablesComments
        '
        Me.txtConsumablesComments.Location = New System.Drawing.Point(224, 234)
        Me.txtConsumablesComments.Name = "txtConsumablesComments"
        Me.txtConsumablesComments.Size = New System.Drawing.Size(100, 20)
        '
        'txtContact
        '
        Me.txtContact.Location = New System.Drawing.Point(440, 252)
        Me.txtContact.Name = "txtContact"
        '
        'txtContactEmail
        '
        Me.txtContactEmail.Location = New System.Drawing.Point(8, 278)
        Me.txtContactEmail.Name = "txtContactEmail"
        '
        'txtContactPhone
        '
        Me.txtContactPhone.Location = New System.Drawing.Point(116, 278)
        Me.txtContactPhone.Name = "txtContactPhone"
        '
        'txtContrSentDate
        '
        Me.txtContrSentDate.Location = New System.Drawing.Point(224, 305)
        Me.txtContrSentDate.Name = "txtContrSentDate"
        '
        'txtContrSignedDate
        '
        Me.txtContrSignedDate.Location = New System.Drawing.Point(332, 305)
        Me.txtContrSignedDate.Name = "txtContrSignedDate"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(332, 234)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(100, 20)
        '
        'txtECFOnly
        '
        Me.txtECFOnly.Location = New System.Drawing.Point(440, 305)
        Me.txtECFOnly.Name = "txtECFOnly"
        '
        'txtHomeTel
        '
        Me.txtHomeTel.Location = New System.Drawing.Point(8, 2634)
        Me.txtHomeTel.Name = "txtHomeTel"
        '
        'txtIDNo
        '
        Me.txtIDNo.Location = New System.Drawing.Point(440, 234)
        Me.txtIDNo.Name = "txtIDNo"
        '
        'txtImportantNote
        '
        Me.txtImportantNote.Location = New System.Drawing.Point(8, 260)
        Me.txtImportantNote.Name = "txtImportantNote"
        Me.txtImportantNote.Size = New System.Drawing.Size(100, 20)
        '
        'txtLastLicVerification
        '
        Me.txtLastLicVerification.Location = New System.Drawing.Point(8, 331)
        Me.txtLastLicVerification.Name = "txtLastLicVerification"
        '
        'txtLicLevel
        '
        Me.txtLicLevel.Location = New System.Drawing.Point(224, 278)
        Me.txtLicLevel.Name = "txtLicLevel"
        '
        'txtLicense
        '
        Me.txtLicense.Location = New System.Drawing.Point(332, 278)
        Me.txtLicense.Name = "txtLicense"
        '
        'txtMediCalID
        '
        Me.txtMediCalID.Location = New System.Drawing.Point(440, 278)
        Me.txtMediCalID.Name = "txtMediCalID"
        '
        'txtMedicalStaff
        '
        Me.txtMedicalStaff.Location = New System.Drawing.Point(116, 331)
        Me.txtMedicalStaff.Name = "txtMedicalStaff"
        '
        'txtMedicalStaffOnly
        '
        Me.txtMedicalStaffOnly.Location = New System.Drawing.Point(224, 331)
        Me.txtMedicalStaffOnly.Name = "txtMedicalStaffOnly"
        '
        'txtMedicareID
        '
        Me.txtMedicareID.Location = New System.Drawing.Point(8, 304)
        Me.txtMedicareID.Name = "txtMedicareID"
        '
        'txtModNum
        '
        Me.txtModNum.Location = New System.Drawing.Point(116, 304)
        Me.txtModNum.Name = "txtModNum"
        '
        'txtNextLicExpiration
        '
        Me.txtNextLicExpiration.Location = New System.Drawing.Point(332, 331)
        Me.txtNextLicExpiration.Name = "txtNextLicExpiration"
        '
        'txtNextLicRenewDate
        '
        Me.txtNextLicRenewDate.Location = New System.Drawing.Point(440, 331)
        Me.txtNextLicRenewDate.Name = "txtNextLicRenewDate"
        '
        'txtNoECF
        '
        Me.txtNoECF.Location = New System.Drawing.Point(8, 357)
        Me.txtNoECF.Name = "txtNoECF"
        '
        'txtNoStaffPrivilegeDate
        '
        Me.txtNoStaffPrivilegeDate.Location = New System.Drawing.Point(116, 357)
        Me.txtNoStaffPrivilegeDate.Name = "txtNoStaffPrivilegeDate"
        '
        'txtNote
        '
        Me.txtNote.Location = New System.Drawing.Point(224, 304)
        Me.txtNote.Name = "txtNote"
        '
        'txtNursingComments
        '
        Me.txtNursingComments.Location = New System.Drawing.Point(116, 260)
        Me.txtNursingComments.Name = "txtNursingComments"
        Me.txtNursingComments.Size = New System.Drawing.Size(100, 20)
        '
        'txtOfficeHours
        '
        Me.txtOfficeHours.Location = New System.Drawing.Point(332, 304)
        Me.txtOfficeHours.Name = "txtOfficeHours"
        '
        'txtOpcComments
        '
        Me.txtOpcComments.Location = New System.Drawing.Point(224, 260)
        Me.txtOpcComments.Name = "txtOpcComments"
        Me.txtOpcComments.Size = New System.Drawing.Size(100, 20)
        '
        'txtPayer
        '
        Me.txtPayer.Location = New System.Drawing.Point(440, 304)
        Me.txtPayer.Name = "txtPayer"
        '
        'txtPhone
        '
        Me.txtPhone.Location = New System.Drawing.Point(8, 330)
        Me.txtPhone.Name = "txtPhone"
        '
        'txtPrevAddress
        '
        Me.txtPrevAddress.Location = New System.Drawing.Point(116, 330)
        Me.txtPrevAddress.Name = "txtPrevAddress"
        '
        'txtPrevCityStZip
        '
        Me.txtPrevCityStZip.Location = New System.Drawing.Point(224, 330)
        Me.txtPrevCityStZip.Name = "txtPrevCityStZip"
        '
        'txtPrevFirm
        '
        Me.txtPrevFirm.Location = New System.Drawing.Point(332, 330)
        Me.txtPrevFirm.Name = "txtPrevFirm"
        '
        'txtPrevID
        '
        Me.txtPrevID.Location = New System.Drawing.Point(440, 330)
        Me.txtPrevID.Name = "txtPrevID"
        '
        'txtPrevName
        '
        Me.txtPrevName.Location = New System.Drawing.Point(8, 356)
        Me.txtPrevName.Name = "txtPrevName"
        '
        'txtPrevPhone
        '
        Me.txtPrevPhone.Location = New System.Drawing.Point(116, 356)
        Me.txtPrevPhone.Name = "txtPrevPhone"
        '
        'txtProfEmpContrDate
        '
        Me.txtProfEmpContrDate.Location = New System.Drawing.Point(224, 357)
        Me.txtProfEmpContrDate.Name = "txtProfEmpContrDate"
        '
        'txtProvInitials
        '
        Me.txtProvInitials.Location = New System.Drawing.Point(332, 260)
        Me.txtProvInitials.Name = "txtProvInitials"
        '
        'txtProvName
        '
        Me.txtProvName.Location = New System.Drawing.Point(440, 260)
        Me.txtProvName.Name = "txtProvName"
        '
        'txtProvServOffDate
        '
        Me.txtProvServOffDate.Location = New System.Drawing.Point(332, 357)
        Me.txtProvServOffDate.Name = "txtProvServOffDate"
        '
        'txtProvSurname
        '
        Me.txtProvSurname.Location = New System.Drawing.Point(8, 286)
        Me.txtProvSurname.Name = "txtProvSurname"
        '
        'txtProvTitle
        '
        Me.txtProvTitle.Location = New System.Drawing.Point(116, 286)
        Me.txtProvTitle.Name = "txtProvTitle"
        '
        'txtProviderCompany
        '
        Me.txtProviderCompany.Location = New System.Drawing.Point(116, 2634)
        Me.txtProviderCompany.Name = "txtProviderCompany"
        '
        'txtProviderDegree
        '
        Me.txtProviderDegree.Location = New System.Drawing.Point(224, 2634)
        Me.txtProviderDegree.Name = "txtProviderDegree"
        '
        'txtProviderDepartment
        '
        Me.txtProviderDepartment.Location = New System.Drawing.Point(332, 2634)
        Me.txtProviderDepartment.Name = "txtProviderDepartment"
        '
        'txtProviderExamPassed
        '
        Me.txtProviderExamPassed.Location = New System.Drawing.Point(440, 2634)
        Me.txtProviderExamPassed.Name = "txtProviderExamPassed"
        '
        'txtProviderFirstName
        '
        Me.txtProviderFirstName.Location = New System.Drawing.Point(548, 2634)
        Me.txtProviderFirstName.Name = "txtProviderFirstName"
        '
        'txtProviderLastName
        '
        Me.txtProviderLastName.Location = New System.Drawing.Point(8, 2660)
        Me.txtProviderLastName.Name = "txtProviderLastName"
        '
        'txtProviderNPI
        '
        Me.txtProviderNPI.Location = New System.Drawing.Point(116, 2660)
        Me.txtProviderNPI.Name = "txtProviderNPI"
        '
        'txtProviderOnly
        '
        Me.txtProviderOnly.Location = New System.Drawing.Point(440, 357)
        Me.txtProviderOnly.Name = "txtProviderOnly"
        '
        'txtProviderOtherInformation
        '
        Me.txtProviderOtherInformation.Location = New System.Drawing.Point(224, 2660)
        Me.txtProviderOtherInformation.Name = "txtProviderOtherInformation"
        '
        'txtProviderTitle
        '
        Me.txtProviderTitle.Location = New System.Drawing.Point(332, 2660)
        Me.txtProviderTitle.Name = "txtProviderTitle"
        '
        'txtSANO
        '
        Me.txtSANO.Location = New System.Drawing.Point(224, 286)
        Me.txtSANO.Name = "txtSANO"
        '
        'txtSingleSiteDate
        '
        Me.txtSingleSiteDate.Location = New System.Drawing.Point(8, 383)
        Me.txtSingleSiteDate.Name = "txtSingleSiteDate"
        '
        'txtSingleSource
        '
        Me.txtSingleSource.Location = New System.Drawing.Point(116, 383)
        Me.txtSingleSource.Name = "txtSingleSource"
        '
        'txtSingleView
        '
        Me.txtSingleView.Location = New System.Drawing.Point(224, 383)
        Me.txtSingleView.Name = "txtSingleView"
        '
        'txtSpecialty
        '
        Me.txtSpecialty.Location = New System.Drawing.Point(224, 356)
        Me.txtSpecialty.Name = "txtSpecialty"
        '
        'txtStaffContrDate
        '
        Me.txtStaffContrDate.Location = New System.Drawing.Point(332, 383)
        Me.txtStaffContrDate.Name = "txtStaffContrDate"
        '
        'txtStaffingPrivilege
        '
        Me.txtStaffingPrivilege.Location = New System.Drawing.Point(440, 383)
        Me.txtStaffingPrivilege.Name = "txtStaffingPrivilege"
        '
        'txtSupplementalDate
        '
        Me.txtSupplementalDate.Location = New System.Drawing.Point(8, 409)
        Me.txtSupplementalDate.Name = "txtSupplementalDate"
        '
        'txtTDDate
        '
        Me.txtTDDate.Location = New System.Drawing.Point(116, 409)
        Me.txtTDDate.Name = "txtTDDate"
        '
        'txtTaxID
        '
        Me.txtTaxID.Location = New System.Drawing.Point(332, 356)
        Me.txtTaxID.Name = "txtTaxID"
        '
        'txtTransactional
        '
        Me.txtTransactional.Location = New System.Drawing.Point(332, 286)
        Me.txtTransactional.Name = "txtTransactional"
        Me.txtTransactional.Size = New System.Drawing.Size(100, 20)
        '
        'txtUPIN
        '
        Me.txtUPIN.Location = New System.Drawing.Point(440, 356)
        Me.txtUPIN.Name = "txtUPIN"
        '
        'txtWebsite
        '
        Me.txtWebsite.Location = New System.Drawing.Point(8, 382)
        Me.txtWebsite.Name = "txtWebsite"
        '
        'txtWorkTel
        '
        Me.txtWorkTel.Location = New System.Drawing.Point(440, 2660)
        Me.txtWorkTel.Name = "txtWorkTel"
        '
        'txtaddress1
        '
        Me.txtaddress1.Location = New System.Drawing.Point(440, 286)
        Me.txtaddress1.Name = "txtaddress1"
        '
        'txtaddress2
        '
        Me.txtaddress2.Location = New System.Drawing.Point(8, 312)
        Me.txtaddress2.Name = "txtaddress2"
        '
        'txtcontactNo
        '
        Me.txtcontactNo.Location = New System.Drawing.Point(116, 312)
        Me.txtcontactNo.Name = "txtcontactNo"
        '
        'txtmobile
        '
        Me.txtmobile.Location = New System.Drawing.Point(224, 312)
        Me.txtmobile.Name = "txtmobile"
        Me.Controls.Add(Me.TabControl1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.Controls.Add(Me.tcProviderProfile)
        Me.tcProviderProfile.Controls.Add(Me.tpProfile)
        Me.Controls.Add(Me.grpActive)
        Me.Controls.Add(Me.tctProviders)
        Me.tctProviders.Controls.Add(Me.ProviderTab)
        Me.Controls.Add(Me.tabControlNewProvider)
        Me.tabControlNewProvider.Controls.Add(Me.tabProviderDemographic)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.TabPage2.Controls.Add(Me.txtNPINumber)
        Me.TabPage2.Controls.Add(Me.cboProviderLocationCode)
        Me.Controls.Add(Me.txtProviderName)
        Me.Controls.Add(Me.cboScope)
        Me.Controls.Add(Me.lstLocationWorksAt)
        Me.Controls.Add(Me.rdoActive)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.cmbLocation)
        Me.ProviderTab.Controls.Add(Me.txtFax)
        Me.Controls.Add(Me.txtZipCode)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.cboProvider)
        Me.tpProfile.Controls.Add(Me.c1a0e2e7c6f57544ea0ae6e6fd220c05e)
        Me.tpProfile.Controls.Add(Me.c1fe1e4ba48e1f0e40369b96abe505575)
        Me.tpProfile.Controls.Add(Me.txtUserText)
        Me.tpProfile.Controls.Add(Me.txtPassword)
        Me.tpProfile.Controls.Add(Me.txtProfileName)
        Me.tpProfile.Controls.Add(Me.txtRole)
        Me.tpProfile.Controls.Add(Me.cboProviderList)
        Me.tpProfile.Controls.Add(Me.c06abaa8602996480fbfe77fabeaaa8ea)
        Me.tpProfile.Controls.Add(Me.txtIDNumber)
        Me.tpProfile.Controls.Add(Me.cbb39bf5d13ec75bef7990bd4e6f3d73d)
        Me.tpProfile.Controls.Add(Me.cbbe464355e6451e56a27b21d08b83a25)
        Me.tpProfile.Controls.Add(Me.cf4912f7d48cf0f78323e603b386bb7e6)
        Me.tpProfile.Controls.Add(Me.c233723b2bdfca0a3a3d1d0cf7385d86f)
        Me.tpProfile.Controls.Add(Me.c636045057bdf995133fff3634ca91d80)
        Me.tpProfile.Controls.Add(Me.ce38624b37cdb6ec5a8ff4e2139b8b35f)
        Me.tpProfile.Controls.Add(Me.clbProviderLocations)
        Me.Panel2.Controls.Add(Me.CboMonWorkHrsTo)
        Me.Panel1.Controls.Add(Me.cbCM)
        Me.Panel1.Controls.Add(Me.cbDirect)
        Me.Panel1.Controls.Add(Me.cbFLBC)
        Me.Panel1.Controls.Add(Me.cbGroup)
        Me.Panel1.Controls.Add(Me.cbHMO)
        Me.Panel1.Controls.Add(Me.cbMC)
        Me.Panel1.Controls.Add(Me.cbMed)
        Me.Panel1.Controls.Add(Me.cbNPI)
        Me.Panel1.Controls.Add(Me.cbOP)
        Me.Panel1.Controls.Add(Me.cbOth)
        Me.Panel1.Controls.Add(Me.cbPPO)
        Me.Panel1.Controls.Add(Me.cbPS)
        Me.Panel1.Controls.Add(Me.cbSNF)
        Me.Panel1.Controls.Add(Me.cbTaxonomy)
        Me.Panel1.Controls.Add(Me.cbTerm)
        Me.Panel1.Controls.Add(Me.cbTri)
        Me.tabProviderDemographic.Controls.Add(Me.cboAffiliation)
        Me.tabProviderDemographic.Controls.Add(Me.cboAffiliationCity)
        Me.tabProviderDemographic.Controls.Add(Me.cboAgreementRecvd)
        Me.tabProviderDemographic.Controls.Add(Me.cboContrReqSent)
        Me.tabProviderDemographic.Controls.Add(Me.cboContractStatus)
        Me.tabProviderDemographic.Controls.Add(Me.cboContractType)
        Me.tabProviderDemographic.Controls.Add(Me.cboContractingOrg)
        Me.Panel2.Controls.Add(Me.cboFriBreakHoursFrom)
        Me.Panel2.Controls.Add(Me.cboFriBreakHoursTo)
        Me.Panel2.Controls.Add(Me.cboFriWorkHrsFrom)
        Me.Panel2.Controls.Add(Me.cboFriWorkHrsTo)
        Me.Panel2.Controls.Add(Me.cboMonBreakHoursFrom)
        Me.Panel2.Controls.Add(Me.cboMonBreakHoursTo)
        Me.Panel2.Controls.Add(Me.cboMonWorkHrsFrom)
        Me.Panel1.Controls.Add(Me.cboPayer)
        Me.ProviderTab.Controls.Add(Me.cboProviders)
        Me.Panel2.Controls.Add(Me.cboSatBreakHoursFrom)
        Me.Panel2.Controls.Add(Me.cboSatBreakHoursTo)
        Me.Panel2.Controls.Add(Me.cboSatWorkHrsFrom)
        Me.Panel2.Controls.Add(Me.cboSatWorkHrsTo)
        Me.Panel1.Controls.Add(Me.cboState)
        Me.Panel2.Controls.Add(Me.cboSunBreakHoursFrom)
        Me.Panel2.Controls.Add(Me.cboSunBreakHoursTo)
        Me.Panel2.Controls.Add(Me.cboSunWorkHrsFrom)
        Me.Panel2.Controls.Add(Me.cboSunWorkHrsTo)
        Me.Panel2.Controls.Add(Me.cboThuBreakHoursFrom)
        Me.Panel2.Controls.Add(Me.cboThuBreakHoursTo)
        Me.Panel2.Controls.Add(Me.cboThuWorkHrsFrom)
        Me.Panel2.Controls.Add(Me.cboThuWorkHrsTo)
        Me.Panel2.Controls.Add(Me.cboTueBreakHoursFrom)
        Me.Panel2.Controls.Add(Me.cboTueBreakHoursTo)
        Me.Panel2.Controls.Add(Me.cboTueWorkHrsFrom)
        Me.Panel2.Controls.Add(Me.cboTueWorkHrsTo)
        Me.Panel2.Controls.Add(Me.cboWedBreakHoursFrom)
        Me.Panel2.Controls.Add(Me.cboWedBreakHoursTo)
        Me.Panel2.Controls.Add(Me.cboWedWorkHrsFrom)
        Me.Panel2.Controls.Add(Me.cboWedWorkHrsTo)
        Me.Controls.Add(Me.chkActive)
        Me.tabProviderDemographic.Controls.Add(Me.chkAffiliationIsActive)
        Me.ProviderTab.Controls.Add(Me.chkAllowWebDisplay)
        Me.ProviderTab.Controls.Add(Me.chkAssMain)
        Me.ProviderTab.Controls.Add(Me.chkAssisted)
        Me.tabProviderDemographic.Controls.Add(Me.chkCred)
        Me.tabProviderDemographic.Controls.Add(Me.chkECFOnly)
        Me.ProviderTab.Controls.Add(Me.chkEmergency)
        Me.ProviderTab.Controls.Add(Me.chkFacIsUnknown)
        Me.Controls.Add(Me.chkFriBreak)
        Me.Controls.Add(Me.chkFriWork)
        Me.tabProviderDemographic.Controls.Add(Me.chkFullPanel)
        Me.ProviderTab.Controls.Add(Me.chkGPNotContract)
        Me.ProviderTab.Controls.Add(Me.chkHead)
        Me.ProviderTab.Controls.Add(Me.chkInternal)
        Me.tabProviderDemographic.Controls.Add(Me.chkIsConsumer)
        Me.tabProviderDemographic.Controls.Add(Me.chkIsCritic)
        Me.tabProviderDemographic.Controls.Add(Me.chkIsNewEmployee)
        Me.tabProviderDemographic.Controls.Add(Me.chkIsReinstatement)
        Me.tabProviderDemographic.Controls.Add(Me.chkIsTraveler)
        Me.tabProviderDemographic.Controls.Add(Me.chkMedicalStaff)
        Me.Controls.Add(Me.chkMonBreak)
        Me.Controls.Add(Me.chkMonWork)
        Me.ProviderTab.Controls.Add(Me.chkNoAuth)
        Me.tabProviderDemographic.Controls.Add(Me.chkNoECF)
        Me.tabProviderDemographic.Controls.Add(Me.chkNoStaffingPrivilege)
        Me.ProviderTab.Controls.Add(Me.chkOpcAdmin)
        Me.tabProviderDemographic.Controls.Add(Me.chkProviderOnly)
        Me.ProviderTab.Controls.Add(Me.chkResus)
        Me.ProviderTab.Controls.Add(Me.chkSIM)
        Me.Controls.Add(Me.chkSatBreak)
        Me.Controls.Add(Me.chkSatWork)
        Me.tabProviderDemographic.Controls.Add(Me.chkSingleSource)
        Me.tabProviderDemographic.Controls.Add(Me.chkStaffingPrivilege)
        Me.ProviderTab.Controls.Add(Me.chkSterile)
        Me.Controls.Add(Me.chkSunBreak)
        Me.Controls.Add(Me.chkSunWork)
        Me.Controls.Add(Me.chkThuBreak)
        Me.Controls.Add(Me.chkThuWork)
        Me.Controls.Add(Me.chkTueBreak)
        Me.Controls.Add(Me.chkTueWork)
        Me.ProviderTab.Controls.Add(Me.chkWCA)
        Me.ProviderTab.Controls.Add(Me.chkWalk)
        Me.Controls.Add(Me.chkWedBreak)
        Me.Controls.Add(Me.chkWedWork)
        Me.tabProviderDemographic.Controls.Add(Me.clbAffiliationGeneric)
        Me.Panel1.Controls.Add(Me.clbProviderGroups)
        Me.ProviderTab.Controls.Add(Me.edtValue10)
        Me.ProviderTab.Controls.Add(Me.edtValue11)
        Me.ProviderTab.Controls.Add(Me.edtValue12)
        Me.ProviderTab.Controls.Add(Me.edtValue13)
        Me.ProviderTab.Controls.Add(Me.edtValue14)
        Me.ProviderTab.Controls.Add(Me.edtValue15)
        Me.ProviderTab.Controls.Add(Me.edtValue16)
        Me.ProviderTab.Controls.Add(Me.edtValue17)
        Me.ProviderTab.Controls.Add(Me.edtValue18)
        Me.ProviderTab.Controls.Add(Me.edtValue19)
        Me.ProviderTab.Controls.Add(Me.edtValue20)
        Me.ProviderTab.Controls.Add(Me.edtValue21)
        Me.ProviderTab.Controls.Add(Me.edtValue22)
        Me.ProviderTab.Controls.Add(Me.edtValue23)
        Me.ProviderTab.Controls.Add(Me.edtValue24)
        Me.ProviderTab.Controls.Add(Me.edtValue25)
        Me.ProviderTab.Controls.Add(Me.edtValue26)
        Me.ProviderTab.Controls.Add(Me.edtValue27)
        Me.ProviderTab.Controls.Add(Me.edtValue28)
        Me.Panel1.Controls.Add(Me.rbLocationNA)
        Me.Panel1.Controls.Add(Me.rbProfessional)
        Me.ProviderTab.Controls.Add(Me.rdBCCompany)
        Me.ProviderTab.Controls.Add(Me.rdBCContact)
        Me.tabProviderDemographic.Controls.Add(Me.rdo_IsPrimary)
        Me.tabProviderDemographic.Controls.Add(Me.rdo_IsSecondary)
        Me.Panel1.Controls.Add(Me.txtAcceptsAssignment)
        Me.ProviderTab.Controls.Add(Me.txtAccountsComments)
        Me.ProviderTab.Controls.Add(Me.txtActiveComments)
        Me.Panel1.Controls.Add(Me.txtAddress)
        Me.ProviderTab.Controls.Add(Me.txtAdminComments)
        Me.tabProviderDemographic.Controls.Add(Me.txtAffiliationAddress)
        Me.tabProviderDemographic.Controls.Add(Me.txtAffiliationAgreementType)
        Me.tabProviderDemographic.Controls.Add(Me.txtAffiliationContact)
        Me.tabProviderDemographic.Controls.Add(Me.txtAffiliationContactTitle)
        Me.tabProviderDemographic.Controls.Add(Me.txtAffiliationContractType)
        Me.tabProviderDemographic.Controls.Add(Me.txtAffiliationEmail)
        Me.tabProviderDemographic.Controls.Add(Me.txtAffiliationFax)
        Me.tabProviderDemographic.Controls.Add(Me.txtAffiliationName)
        Me.tabProviderDemographic.Controls.Add(Me.txtAffiliationNotes)
        Me.tabProviderDemographic.Controls.Add(Me.txtAffiliationPhone)
        Me.tabProviderDemographic.Controls.Add(Me.txtAffiliationStaffRatio)
        Me.tabProviderDemographic.Controls.Add(Me.txtAffiliationState)
        Me.tabProviderDemographic.Controls.Add(Me.txtAffiliationZip)
        Me.tabProviderDemographic.Controls.Add(Me.txtAgreementRecvdDate)
        Me.tabProviderDemographic.Controls.Add(Me.txtAppToContrDate)
        Me.tabProviderDemographic.Controls.Add(Me.txtAttDueDate)
        Me.ProviderTab.Controls.Add(Me.txtBADDEBT)
        Me.Panel1.Controls.Add(Me.txtBillAddress)
        Me.Panel1.Controls.Add(Me.txtBillCityStZip)
        Me.Panel1.Controls.Add(Me.txtBillFax)
        Me.Panel1.Controls.Add(Me.txtBillName)
        Me.Panel1.Controls.Add(Me.txtBillPhone)
        Me.Panel1.Controls.Add(Me.txtCase1)
        Me.Panel1.Controls.Add(Me.txtCase2)
        Me.Panel1.Controls.Add(Me.txtCase3)
        Me.Panel1.Controls.Add(Me.txtCase4)
        Me.Controls.Add(Me.txtCell)
        Me.Panel1.Controls.Add(Me.txtCity)
        Me.Panel1.Controls.Add(Me.txtComments)
        Me.ProviderTab.Controls.Add(Me.txtConsumablesComments)
        Me.Panel1.Controls.Add(Me.txtContact)
        Me.Panel1.Controls.Add(Me.txtContactEmail)
        Me.Panel1.Controls.Add(Me.txtContactPhone)
        Me.tabProviderDemographic.Controls.Add(Me.txtContrSentDate)
        Me.tabProviderDemographic.Controls.Add(Me.txtContrSignedDate)
        Me.ProviderTab.Controls.Add(Me.txtDescription)
        Me.tabProviderDemographic.Controls.Add(Me.txtECFOnly)
        Me.Controls.Add(Me.txtHomeTel)
        Me.ProviderTab.Controls.Add(Me.txtIDNo)
        Me.ProviderTab.Controls.Add(Me.txtImportantNote)
        Me.tabProviderDemographic.Controls.Add(Me.txtLastLicVerification)
        Me.Panel1.Controls.Add(Me.txtLicLevel)
        Me.Panel1.Controls.Add(Me.txtLicense)
        Me.Panel1.Controls.Add(Me.txtMediCalID)
        Me.tabProviderDemographic.Controls.Add(Me.txtMedicalStaff)
        Me.tabProviderDemographic.Controls.Add(Me.txtMedicalStaffOnly)
        Me.Panel1.Controls.Add(Me.txtMedicareID)
        Me.Panel1.Controls.Add(Me.txtModNum)
        Me.tabProviderDemographic.Controls.Add(Me.txtNextLicExpiration)
        Me.tabProviderDemographic.Controls.Add(Me.txtNextLicRenewDate)
        Me.tabProviderDemographic.Controls.Add(Me.txtNoECF)
        Me.tabProviderDemographic.Controls.Add(Me.txtNoStaffPrivilegeDate)
        Me.Panel1.Controls.Add(Me.txtNote)
        Me.ProviderTab.Controls.Add(Me.txtNursingComments)
        Me.Panel1.Controls.Add(Me.txtOfficeHours)
        Me.ProviderTab.Controls.Add(Me.txtOpcComments)
        Me.Panel1.Controls.Add(Me.txtPayer)
        Me.Panel1.Controls.Add(Me.txtPhone)
        Me.Panel1.Controls.Add(Me.txtPrevAddress)
        Me.Panel1.Controls.Add(Me.txtPrevCityStZip)
        Me.Panel1.Controls.Add(Me.txtPrevFirm)
        Me.Panel1.Controls.Add(Me.txtPrevID)
        Me.Panel1.Controls.Add(Me.txtPrevName)
        Me.Panel1.Controls.Add(Me.txtPrevPhone)
        Me.tabProviderDemographic.Controls.Add(Me.txtProfEmpContrDate)
        Me.ProviderTab.Controls.Add(Me.txtProvInitials)
        Me.ProviderTab.Controls.Add(Me.txtProvName)
        Me.tabProviderDemographic.Controls.Add(Me.txtProvServOffDate)
        Me.ProviderTab.Controls.Add(Me.txtProvSurname)
        Me.ProviderTab.Controls.Add(Me.txtProvTitle)
        Me.Controls.Add(Me.txtProviderCompany)
        Me.Controls.Add(Me.txtProviderDegree)
        Me.Controls.Add(Me.txtProviderDepartment)
        Me.Controls.Add(Me.txtProviderExamPassed)
        Me.Controls.Add(Me.txtProviderFirstName)
        Me.Controls.Add(Me.txtProviderLastName)
        Me.Controls.Add(Me.txtProviderNPI)
        Me.tabProviderDemographic.Controls.Add(Me.txtProviderOnly)
        Me.Controls.Add(Me.txtProviderOtherInformation)
        Me.Controls.Add(Me.txtProviderTitle)
        Me.ProviderTab.Controls.Add(Me.txtSANO)
        Me.tabProviderDemographic.Controls.Add(Me.txtSingleSiteDate)
        Me.tabProviderDemographic.Controls.Add(Me.txtSingleSource)
        Me.tabProviderDemographic.Controls.Add(Me.txtSingleView)
        Me.Panel1.Controls.Add(Me.txtSpecialty)
        Me.tabProviderDemographic.Controls.Add(Me.txtStaffContrDate)
        Me.tabProviderDemographic.Controls.Add(Me.txtStaffingPrivilege)
        Me.tabProviderDemographic.Controls.Add(Me.txtSupplementalDate)
        Me.tabProviderDemographic.Controls.Add(Me.txtTDDate)
        Me.Panel1.Controls.Add(Me.txtTaxID)
        Me.ProviderTab.Controls.Add(Me.txtTransactional)
        Me.Panel1.Controls.Add(Me.txtUPIN)
        Me.Panel1.Controls.Add(Me.txtWebsite)
        Me.Controls.Add(Me.txtWorkTel)
        Me.ProviderTab.Controls.Add(Me.txtaddress1)
        Me.ProviderTab.Controls.Add(Me.txtaddress2)
        Me.ProviderTab.Controls.Add(Me.txtcontactNo)
        Me.ProviderTab.Controls.Add(Me.txtmobile)
        '
        'rbFacility
        '
        Me.rbFacility.Location = New System.Drawing.Point(116, 382)
        Me.rbFacility.Name = "rbFacility"
        Me.rbFacility.Text = "Facility"
        Me.Panel1.Controls.Add(Me.rbFacility)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tcProvidersDetails As System.Windows.Forms.TabControl
    Friend WithEvents tpApplicant As System.Windows.Forms.TabPage
    Friend WithEvents btnAddAffiliations As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtAffiliations As System.Windows.Forms.TextBox
    Friend WithEvents lblAffiliations As System.Windows.Forms.Label
    Friend WithEvents lblTaxonomyCodes As System.Windows.Forms.Label
    Friend WithEvents lstTaxonomyCodes As System.Windows.Forms.CheckedListBox
    Friend WithEvents txtStartTime As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents lblEndTime As System.Windows.Forms.Label
    Friend WithEvents txtZipStartTime As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtZipEndTime As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents txtExtendRadius As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtEthnicity As System.Windows.Forms.TextBox
    Friend WithEvents txtLanguages As System.Windows.Forms.TextBox
    Friend WithEvents lblLanguages As System.Windows.Forms.Label
    Friend WithEvents lblEthnicityCode As System.Windows.Forms.Label
    Friend WithEvents txtproviderFEDTAX As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblSSN As System.Windows.Forms.Label
    Friend WithEvents txtproviderEIN As System.Windows.Forms.MaskedTextBox
    Friend WithEvents chkproviderSSN As System.Windows.Forms.CheckBox
    Friend WithEvents cbProviderEnabled As System.Windows.Forms.ComboBox
    Friend WithEvents txtProviderHousehold As System.Windows.Forms.TextBox
    Friend WithEvents lblProviderHousehold As System.Windows.Forms.Label
    Friend WithEvents lblproviderRate As System.Windows.Forms.Label
    Friend WithEvents txtproviderLName As System.Windows.Forms.TextBox
    Friend WithEvents lblproviderLName As System.Windows.Forms.Label
    Friend WithEvents lblEndDate As System.Windows.Forms.Label
    Friend WithEvents txtproviderFName As System.Windows.Forms.TextBox
    Friend WithEvents lblProviderName As System.Windows.Forms.Label
    Friend WithEvents txtproviderFirm As System.Windows.Forms.TextBox
    Friend WithEvents lblProviderFirm As System.Windows.Forms.Label
    Friend WithEvents tpOtherExpenses As System.Windows.Forms.TabPage
    Friend WithEvents gbMalaria As System.Windows.Forms.GroupBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents chkM12 As System.Windows.Forms.CheckBox
    Friend WithEvents chkMar As System.Windows.Forms.CheckBox
    Friend WithEvents chkFeb As System.Windows.Forms.CheckBox
    Friend WithEvents chkApr As System.Windows.Forms.CheckBox
    Friend WithEvents chkJuly As System.Windows.Forms.CheckBox
    Friend WithEvents chkJune As System.Windows.Forms.CheckBox
    Friend WithEvents chkMay As System.Windows.Forms.CheckBox
    Friend WithEvents dtpM12PrvEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpM12PrvStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpMarPrvEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpMarPrvStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpAprPrvEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpAprPrvStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFebPrvEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFebPrvStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpJulyPrvEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpJulyPrvStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpJunePrvEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpJunePrvStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpMayPrvEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpMayPrvStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dctpNovPrvEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpNovPrvStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpDecPrvEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpDecPrvStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpOctPrvEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpOctPrvStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpSeptPrvEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpSeptPrvStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpAugPrvEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpAugPrvStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpNovDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpJanDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpOctDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpSeptDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkAug As System.Windows.Forms.CheckBox
    Friend WithEvents chkNov As System.Windows.Forms.CheckBox
    Friend WithEvents chkJan As System.Windows.Forms.CheckBox
    Friend WithEvents chkOct As System.Windows.Forms.CheckBox
    Friend WithEvents chkSept As System.Windows.Forms.CheckBox
    Friend WithEvents chkDec As System.Windows.Forms.CheckBox
    Friend WithEvents chkM1 As System.Windows.Forms.CheckBox
    Friend WithEvents rbnQuantity As System.Windows.Forms.RadioButton
    Friend WithEvents rbnDollars As System.Windows.Forms.RadioButton
    Friend WithEvents lblMileageCost As System.Windows.Forms.Label
    Friend WithEvents cbCostType As System.Windows.Forms.ComboBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents btnAddNew As System.Windows.Forms.Button
    Friend WithEvents btnUnassign As System.Windows.Forms.Button
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents rdoInactive As System.Windows.Forms.RadioButton
    Friend WithEvents btnZipCodes As System.Windows.Forms.Button
    Friend WithEvents btnChangeLocation As System.Windows.Forms.Button
    Friend WithEvents tctProviders As System.Windows.Forms.TabControl
    Friend WithEvents ProviderTab As System.Windows.Forms.TabPage
    Friend WithEvents tabControlNewProvider As System.Windows.Forms.TabControl
    Friend WithEvents tabProviderDemographic As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents CboMonWorkHrsTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents cbCM As System.Windows.Forms.CheckBox
    Friend WithEvents cbDirect As System.Windows.Forms.CheckBox
    Friend WithEvents cbFLBC As System.Windows.Forms.CheckBox
    Friend WithEvents cbGroup As System.Windows.Forms.CheckBox
    Friend WithEvents cbHMO As System.Windows.Forms.CheckBox
    Friend WithEvents cbMC As System.Windows.Forms.CheckBox
    Friend WithEvents cbMed As System.Windows.Forms.CheckBox
    Friend WithEvents cbNPI As System.Windows.Forms.ComboBox
    Friend WithEvents cbOP As System.Windows.Forms.CheckBox
    Friend WithEvents cbOth As System.Windows.Forms.CheckBox
    Friend WithEvents cbPPO As System.Windows.Forms.CheckBox
    Friend WithEvents cbPS As System.Windows.Forms.CheckBox
    Friend WithEvents cbSNF As System.Windows.Forms.CheckBox
    Friend WithEvents cbTaxonomy As System.Windows.Forms.ComboBox
    Friend WithEvents cbTerm As System.Windows.Forms.CheckBox
    Friend WithEvents cbTri As System.Windows.Forms.CheckBox
    Friend WithEvents cboAffiliation As System.Windows.Forms.ComboBox
    Friend WithEvents cboAffiliationCity As System.Windows.Forms.ComboBox
    Friend WithEvents cboAgreementRecvd As System.Windows.Forms.ComboBox
    Friend WithEvents cboContrReqSent As System.Windows.Forms.ComboBox
    Friend WithEvents cboContractStatus As System.Windows.Forms.ComboBox
    Friend WithEvents cboContractType As System.Windows.Forms.ComboBox
    Friend WithEvents cboContractingOrg As System.Windows.Forms.ComboBox
    Friend WithEvents cboFriBreakHoursFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboFriBreakHoursTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboFriWorkHrsFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboFriWorkHrsTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboMonBreakHoursFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboMonBreakHoursTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboMonWorkHrsFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboPayer As System.Windows.Forms.ComboBox
    Friend WithEvents cboProviders As System.Windows.Forms.ComboBox
    Friend WithEvents cboSatBreakHoursFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboSatBreakHoursTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboSatWorkHrsFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboSatWorkHrsTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboState As System.Windows.Forms.ComboBox
    Friend WithEvents cboSunBreakHoursFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboSunBreakHoursTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboSunWorkHrsFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboSunWorkHrsTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboThuBreakHoursFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboThuBreakHoursTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboThuWorkHrsFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboThuWorkHrsTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboTueBreakHoursFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboTueBreakHoursTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboTueWorkHrsFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboTueWorkHrsTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboWedBreakHoursFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboWedBreakHoursTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboWedWorkHrsFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboWedWorkHrsTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkActive As System.Windows.Forms.CheckBox
    Friend WithEvents chkAffiliationIsActive As System.Windows.Forms.CheckBox
    Friend WithEvents chkAllowWebDisplay As System.Windows.Forms.CheckBox
    Friend WithEvents chkAssMain As System.Windows.Forms.CheckBox
    Friend WithEvents chkAssisted As System.Windows.Forms.CheckBox
    Friend WithEvents chkCred As System.Windows.Forms.CheckBox
    Friend WithEvents chkECFOnly As System.Windows.Forms.CheckBox
    Friend WithEvents chkEmergency As System.Windows.Forms.CheckBox
    Friend WithEvents chkFacIsUnknown As System.Windows.Forms.CheckBox
    Friend WithEvents chkFriBreak As System.Windows.Forms.CheckBox
    Friend WithEvents chkFriWork As System.Windows.Forms.CheckBox
    Friend WithEvents chkFullPanel As System.Windows.Forms.CheckBox
    Friend WithEvents chkGPNotContract As System.Windows.Forms.CheckBox
    Friend WithEvents chkHead As System.Windows.Forms.CheckBox
    Friend WithEvents chkInternal As System.Windows.Forms.CheckBox
    Friend WithEvents chkIsConsumer As System.Windows.Forms.CheckBox
    Friend WithEvents chkIsCritic As System.Windows.Forms.CheckBox
    Friend WithEvents chkIsNewEmployee As System.Windows.Forms.CheckBox
    Friend WithEvents chkIsReinstatement As System.Windows.Forms.CheckBox
    Friend WithEvents chkIsTraveler As System.Windows.Forms.CheckBox
    Friend WithEvents chkMedicalStaff As System.Windows.Forms.CheckBox
    Friend WithEvents chkMonBreak As System.Windows.Forms.CheckBox
    Friend WithEvents chkMonWork As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoAuth As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoECF As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoStaffingPrivilege As System.Windows.Forms.CheckBox
    Friend WithEvents chkOpcAdmin As System.Windows.Forms.CheckBox
    Friend WithEvents chkProviderOnly As System.Windows.Forms.CheckBox
    Friend WithEvents chkResus As System.Windows.Forms.CheckBox
    Friend WithEvents chkSIM As System.Windows.Forms.CheckBox
    Friend WithEvents chkSatBreak As System.Windows.Forms.CheckBox
    Friend WithEvents chkSatWork As System.Windows.Forms.CheckBox
    Friend WithEvents chkSingleSource As System.Windows.Forms.CheckBox
    Friend WithEvents chkStaffingPrivilege As System.Windows.Forms.CheckBox
    Friend WithEvents chkSterile As System.Windows.Forms.CheckBox
    Friend WithEvents chkSunBreak As System.Windows.Forms.CheckBox
    Friend WithEvents chkSunWork As System.Windows.Forms.CheckBox
    Friend WithEvents chkThuBreak As System.Windows.Forms.CheckBox
    Friend WithEvents chkThuWork As System.Windows.Forms.CheckBox
    Friend WithEvents chkTueBreak As System.Windows.Forms.CheckBox
    Friend WithEvents chkTueWork As System.Windows.Forms.CheckBox
    Friend WithEvents chkWCA As System.Windows.Forms.CheckBox
    Friend WithEvents chkWalk As System.Windows.Forms.CheckBox
    Friend WithEvents chkWedBreak As System.Windows.Forms.CheckBox
    Friend WithEvents chkWedWork As System.Windows.Forms.CheckBox
    Friend WithEvents clbAffiliationGeneric As System.Windows.Forms.CheckedListBox
    Friend WithEvents clbProviderGroups As System.Windows.Forms.CheckedListBox
    Friend WithEvents edtValue10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents edtValue11 As System.Windows.Forms.NumericUpDown
    Friend WithEvents edtValue12 As System.Windows.Forms.NumericUpDown
    Friend WithEvents edtValue13 As System.Windows.Forms.NumericUpDown
    Friend WithEvents edtValue14 As System.Windows.Forms.NumericUpDown
    Friend WithEvents edtValue15 As System.Windows.Forms.NumericUpDown
    Friend WithEvents edtValue16 As System.Windows.Forms.NumericUpDown
    Friend WithEvents edtValue17 As System.Windows.Forms.NumericUpDown
    Friend WithEvents edtValue18 As System.Windows.Forms.NumericUpDown
    Friend WithEvents edtValue19 As System.Windows.Forms.NumericUpDown
    Friend WithEvents edtValue20 As System.Windows.Forms.NumericUpDown
    Friend WithEvents edtValue21 As System.Windows.Forms.NumericUpDown
    Friend WithEvents edtValue22 As System.Windows.Forms.NumericUpDown
    Friend WithEvents edtValue23 As System.Windows.Forms.NumericUpDown
    Friend WithEvents edtValue24 As System.Windows.Forms.NumericUpDown
    Friend WithEvents edtValue25 As System.Windows.Forms.NumericUpDown
    Friend WithEvents edtValue26 As System.Windows.Forms.NumericUpDown
    Friend WithEvents edtValue27 As System.Windows.Forms.NumericUpDown
    Friend WithEvents edtValue28 As System.Windows.Forms.NumericUpDown
    Friend WithEvents rbLocationNA As System.Windows.Forms.RadioButton
    Friend WithEvents rbProfessional As System.Windows.Forms.RadioButton
    Friend WithEvents rdBCCompany As System.Windows.Forms.RadioButton
    Friend WithEvents rdBCContact As System.Windows.Forms.RadioButton
    Friend WithEvents rdo_IsPrimary As System.Windows.Forms.RadioButton
    Friend WithEvents rdo_IsSecondary As System.Windows.Forms.RadioButton
    Friend WithEvents txtAcceptsAssignment As System.Windows.Forms.TextBox
    Friend WithEvents txtAccountsComments As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtActiveComments As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtAdminComments As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtAffiliationAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtAffiliationAgreementType As System.Windows.Forms.TextBox
    Friend WithEvents txtAffiliationContact As System.Windows.Forms.TextBox
    Friend WithEvents txtAffiliationContactTitle As System.Windows.Forms.TextBox
    Friend WithEvents txtAffiliationContractType As System.Windows.Forms.TextBox
    Friend WithEvents txtAffiliationEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtAffiliationFax As System.Windows.Forms.TextBox
    Friend WithEvents txtAffiliationName As System.Windows.Forms.TextBox
    Friend WithEvents txtAffiliationNotes As System.Windows.Forms.TextBox
    Friend WithEvents txtAffiliationPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtAffiliationStaffRatio As System.Windows.Forms.TextBox
    Friend WithEvents txtAffiliationState As System.Windows.Forms.TextBox
    Friend WithEvents txtAffiliationZip As System.Windows.Forms.TextBox
    Friend WithEvents txtAgreementRecvdDate As System.Windows.Forms.TextBox
    Friend WithEvents txtAppToContrDate As System.Windows.Forms.TextBox
    Friend WithEvents txtAttDueDate As System.Windows.Forms.TextBox
    Friend WithEvents txtBADDEBT As System.Windows.Forms.TextBox
    Friend WithEvents txtBillAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtBillCityStZip As System.Windows.Forms.TextBox
    Friend WithEvents txtBillFax As System.Windows.Forms.TextBox
    Friend WithEvents txtBillName As System.Windows.Forms.TextBox
    Friend WithEvents txtBillPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtCase1 As System.Windows.Forms.TextBox
    Friend WithEvents txtCase2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCase3 As System.Windows.Forms.TextBox
    Friend WithEvents txtCase4 As System.Windows.Forms.TextBox
    Friend WithEvents txtCell As System.Windows.Forms.TextBox
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents txtComments As System.Windows.Forms.TextBox
    Friend WithEvents txtConsumablesComments As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtContact As System.Windows.Forms.TextBox
    Friend WithEvents txtContactEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtContactPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtContrSentDate As System.Windows.Forms.TextBox
    Friend WithEvents txtContrSignedDate As System.Windows.Forms.TextBox
    Friend WithEvents txtDescription As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtECFOnly As System.Windows.Forms.TextBox
    Friend WithEvents txtHomeTel As System.Windows.Forms.TextBox
    Friend WithEvents txtIDNo As System.Windows.Forms.TextBox
    Friend WithEvents txtImportantNote As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtLastLicVerification As System.Windows.Forms.TextBox
    Friend WithEvents txtLicLevel As System.Windows.Forms.TextBox
    Friend WithEvents txtLicense As System.Windows.Forms.TextBox
    Friend WithEvents txtMediCalID As System.Windows.Forms.TextBox
    Friend WithEvents txtMedicalStaff As System.Windows.Forms.TextBox
    Friend WithEvents txtMedicalStaffOnly As System.Windows.Forms.TextBox
    Friend WithEvents txtMedicareID As System.Windows.Forms.TextBox
    Friend WithEvents txtModNum As System.Windows.Forms.TextBox
    Friend WithEvents txtNextLicExpiration As System.Windows.Forms.TextBox
    Friend WithEvents txtNextLicRenewDate As System.Windows.Forms.TextBox
    Friend WithEvents txtNoECF As System.Windows.Forms.TextBox
    Friend WithEvents txtNoStaffPrivilegeDate As System.Windows.Forms.TextBox
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents txtNursingComments As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtOfficeHours As System.Windows.Forms.TextBox
    Friend WithEvents txtOpcComments As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtPayer As System.Windows.Forms.TextBox
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtPrevAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtPrevCityStZip As System.Windows.Forms.TextBox
    Friend WithEvents txtPrevFirm As System.Windows.Forms.TextBox
    Friend WithEvents txtPrevID As System.Windows.Forms.TextBox
    Friend WithEvents txtPrevName As System.Windows.Forms.TextBox
    Friend WithEvents txtPrevPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtProfEmpContrDate As System.Windows.Forms.TextBox
    Friend WithEvents txtProvInitials As System.Windows.Forms.TextBox
    Friend WithEvents txtProvName As System.Windows.Forms.TextBox
    Friend WithEvents txtProvServOffDate As System.Windows.Forms.TextBox
    Friend WithEvents txtProvSurname As System.Windows.Forms.TextBox
    Friend WithEvents txtProvTitle As System.Windows.Forms.TextBox
    Friend WithEvents txtProviderCompany As System.Windows.Forms.TextBox
    Friend WithEvents txtProviderDegree As System.Windows.Forms.TextBox
    Friend WithEvents txtProviderDepartment As System.Windows.Forms.TextBox
    Friend WithEvents txtProviderExamPassed As System.Windows.Forms.TextBox
    Friend WithEvents txtProviderFirstName As System.Windows.Forms.TextBox
    Friend WithEvents txtProviderLastName As System.Windows.Forms.TextBox
    Friend WithEvents txtProviderNPI As System.Windows.Forms.TextBox
    Friend WithEvents txtProviderOnly As System.Windows.Forms.TextBox
    Friend WithEvents txtProviderOtherInformation As System.Windows.Forms.TextBox
    Friend WithEvents txtProviderTitle As System.Windows.Forms.TextBox
    Friend WithEvents txtSANO As System.Windows.Forms.TextBox
    Friend WithEvents txtSingleSiteDate As System.Windows.Forms.TextBox
    Friend WithEvents txtSingleSource As System.Windows.Forms.TextBox
    Friend WithEvents txtSingleView As System.Windows.Forms.TextBox
    Friend WithEvents txtSpecialty As System.Windows.Forms.TextBox
    Friend WithEvents txtStaffContrDate As System.Windows.Forms.TextBox
    Friend WithEvents txtStaffingPrivilege As System.Windows.Forms.TextBox
    Friend WithEvents txtSupplementalDate As System.Windows.Forms.TextBox
    Friend WithEvents txtTDDate As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxID As System.Windows.Forms.TextBox
    Friend WithEvents txtTransactional As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtUPIN As System.Windows.Forms.TextBox
    Friend WithEvents txtWebsite As System.Windows.Forms.TextBox
    Friend WithEvents txtWorkTel As System.Windows.Forms.TextBox
    Friend WithEvents txtaddress1 As System.Windows.Forms.TextBox
    Friend WithEvents txtaddress2 As System.Windows.Forms.TextBox
    Friend WithEvents txtcontactNo As System.Windows.Forms.TextBox
    Friend WithEvents txtmobile As System.Windows.Forms.TextBox
    Friend WithEvents rbFacility As System.Windows.Forms.RadioButton
End Class
