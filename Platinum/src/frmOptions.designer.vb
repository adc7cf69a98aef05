Partial Class frmOptions
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label53 = New System.Windows.Forms.Label() With {.Name = "Label53"}
        Me.txtArchivalIPDCopiesFolder = New System.Windows.Forms.TextBox() With {.Name = "txtArchivalIPDCopiesFolder"}
        Me.clUnderlinedHeaderColor = New DevExpress.XtraEditors.ColorEdit() With {.Name = "clUnderlinedHeaderColor"}
        Me.cmdArchivalIPDCopiesFolder = New System.Windows.Forms.Button() With {.Name = "cmdArchivalIPDCopiesFolder"}
        Me.txtDailyNoteCalendarLink = New System.Windows.Forms.TextBox() With {.Name = "txtDailyNoteCalendarLink"}
        Me.lblAssignedStaff_DailyNoteCalendarLink = New System.Windows.Forms.Label() With {.Name = "lblAssignedStaff_DailyNoteCalendarLink"}
        Me.lblReadingOrder_DailyNoteCalendarLink = New System.Windows.Forms.Label() With {.Name = "lblReadingOrder_DailyNoteCalendarLink"}
        Me.cmbAssignedStaffRef_DailyNoteCalendarLink = New System.Windows.Forms.ComboBox() With {.Name = "cmbAssignedStaffRef_DailyNoteCalendarLink"}
        Me.cmdSettingsDNC_Link = New System.Windows.Forms.Button() With {.Name = "cmdSettingsDNC_Link"}
        Me.cmbReadingOrder_DailyNoteCalendarLink = New System.Windows.Forms.ComboBox() With {.Name = "cmbReadingOrder_DailyNoteCalendarLink"}
        Me.cmdDailyNoteCalendarLink = New System.Windows.Forms.Button() With {.Name = "cmdDailyNoteCalendarLink"}
        Me.chkUseVerinoteFileNumber = New System.Windows.Forms.CheckBox() With {.Name = "chkUseVerinoteFileNumber"}
        Me.grpNotesFrom = New DevExpress.XtraEditors.GroupControl() With {.Name = "grpNotesFrom"}
        Me.radCarbonMark = New System.Windows.Forms.RadioButton() With {.Name = "radCarbonMark"}
        Me.radDeclarationDate = New System.Windows.Forms.RadioButton() With {.Name = "radDeclarationDate"}
        Me.chkIncludeModifiedControlName = New System.Windows.Forms.CheckBox() With {.Name = "chkIncludeModifiedControlName"}
        Me.chkIncludeEnteredControlName = New System.Windows.Forms.CheckBox() With {.Name = "chkIncludeEnteredControlName"}
        Me.radVoiceWizard = New System.Windows.Forms.RadioButton() With {.Name = "radVoiceWizard"}
        Me.chkIncludeModifiedDateTime = New System.Windows.Forms.CheckBox() With {.Name = "chkIncludeModifiedDateTime"}
        Me.chkIncludeEnteredDateTime = New System.Windows.Forms.CheckBox() With {.Name = "chkIncludeEnteredDateTime"}
        Me.grpNoteSignatureSource = New DevExpress.XtraEditors.GroupControl() With {.Name = "grpNoteSignatureSource"}
        Me.radTranscriptionNotes = New System.Windows.Forms.RadioButton() With {.Name = "radTranscriptionNotes"}
        Me.radNoteSignatureDefault = New System.Windows.Forms.RadioButton() With {.Name = "radNoteSignatureDefault"}
        Me.tabNoteSignature = New DevExpress.XtraTab.XtraTabPage() With {.Name = "tabNoteSignature"}
        Me.grpNoteSigEntry = New DevExpress.XtraEditors.GroupControl() With {.Name = "grpNoteSigEntry"}
        Me.txtNoteSignatureOverride = New System.Windows.Forms.TextBox() With {.Name = "txtNoteSignatureOverride"}
        Me.radVerinote = New System.Windows.Forms.RadioButton() With {.Name = "radVerinote"}
        Me.radStaffSignature = New System.Windows.Forms.RadioButton() With {.Name = "radStaffSignature"}
        Me.fbdArchivalNotesFolder = New System.Windows.Forms.FolderBrowserDialog()
        Me.cmdArchivalNotesFolder = New System.Windows.Forms.Button() With {.Name = "cmdArchivalNotesFolder"}
        Me.chkAllowTestingServerConnection = New System.Windows.Forms.CheckBox() With {.Name = "chkAllowTestingServerConnection"}
        Me.chkAutoCorrectOnNoteEditForm = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoCorrectOnNoteEditForm"}
        Me.grpNoteWizard = New DevExpress.XtraEditors.GroupControl() With {.Name = "grpNoteWizard"}
        Me.lblNoteWizardWindowTitle = New System.Windows.Forms.Label() With {.Name = "lblNoteWizardWindowTitle"}
        Me.txtNoteWizardWindowTitle = New System.Windows.Forms.TextBox() With {.Name = "txtNoteWizardWindowTitle"}
        Me.Label38 = New System.Windows.Forms.Label() With {.Name = "Label38"}
        Me.txtNSRIContact = New System.Windows.Forms.TextBox() With {.Name = "txtNSRIContact"}
        Me.lblNSRIPhone = New System.Windows.Forms.Label() With {.Name = "lblNSRIPhone"}
        Me.txtNSRIPhone = New System.Windows.Forms.TextBox() With {.Name = "txtNSRIPhone"}
        Me.lblNSRIOpening = New System.Windows.Forms.Label() With {.Name = "lblNSRIOpening"}
        Me.txtNSRIOpening = New System.Windows.Forms.MaskedTextBox() With {.Name = "txtNSRIOpening"}
        Me.lblNSRIClosing = New System.Windows.Forms.Label() With {.Name = "lblNSRIClosing"}
        Me.txtNSRIClosing = New System.Windows.Forms.MaskedTextBox() With {.Name = "txtNSRIClosing"}
        Me.ErrorProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Label57 = New System.Windows.Forms.Label() With {.Name = "Label57"}
        Me.txtNoteWizardFileName_New = New System.Windows.Forms.TextBox() With {.Name = "txtNoteWizardFileName_New"}
        Me.chkNoteWizardUseFileName = New System.Windows.Forms.CheckBox() With {.Name = "chkNoteWizardUseFileName"}
        Me.grpCompleteDate = New DevExpress.XtraEditors.GroupControl() With {.Name = "grpCompleteDate"}
        Me.chkCompleteDateBeforeReview = New System.Windows.Forms.CheckBox() With {.Name = "chkCompleteDateBeforeReview"}
        Me.chkCompleteDateDisplayTime = New System.Windows.Forms.CheckBox() With {.Name = "chkCompleteDateDisplayTime"}
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.txtDefaultNo = New System.Windows.Forms.TextBox() With {.Name = "txtDefaultNo"}
        Me.lblProgress = New DevExpress.XtraEditors.LabelControl() With {.Name = "lblProgress"}
        Me.txtDefAccNo = New System.Windows.Forms.TextBox() With {.Name = "txtDefAccNo"}
        Me.chkSchedule = New System.Windows.Forms.CheckBox() With {.Name = "chkSchedule"}
        Me.btnTestExpiry = New System.Windows.Forms.Button() With {.Name = "btnTestExpiry"}
        Me.chkTestExpiry = New System.Windows.Forms.CheckBox() With {.Name = "chkTestExpiry"}
        Me.btnChangeSchedule = New System.Windows.Forms.Button() With {.Name = "btnChangeSchedule"}
        Me.btnResetStudies = New System.Windows.Forms.Button() With {.Name = "btnResetStudies"}
        Me.btnDBInfo = New System.Windows.Forms.Button() With {.Name = "btnDBInfo"}
        Me.txtRingTime = New System.Windows.Forms.TextBox() With {.Name = "txtRingTime"}
        Me.txtStamp = New System.Windows.Forms.TextBox() With {.Name = "txtStamp"}
        Me.txtSystemName = New System.Windows.Forms.TextBox() With {.Name = "txtSystemName"}
        Me.cbGridInterval = New System.Windows.Forms.ComboBox() With {.Name = "cbGridInterval"}
        Me.cbGridDefaultView = New System.Windows.Forms.ComboBox() With {.Name = "cbGridDefaultView"}
        Me.txtMaxResults = New System.Windows.Forms.TextBox() With {.Name = "txtMaxResults"}
        Me.txtRoomName = New System.Windows.Forms.TextBox() With {.Name = "txtRoomName"}
        Me.txtSearchResults = New System.Windows.Forms.TextBox() With {.Name = "txtSearchResults"}
        Me.txtDateFormat = New System.Windows.Forms.TextBox() With {.Name = "txtDateFormat"}
        Me.mskSessionLength = New System.Windows.Forms.MaskedTextBox() With {.Name = "mskSessionLength"}
        Me.mskSessionStart = New System.Windows.Forms.MaskedTextBox() With {.Name = "mskSessionStart"}
        Me.txtLetterBody = New System.Windows.Forms.TextBox() With {.Name = "txtLetterBody"}
        Me.txtLetterTitle = New System.Windows.Forms.TextBox() With {.Name = "txtLetterTitle"}
        Me.teTrackingInterval = New DevExpress.XtraEditors.ComboBoxEdit() With {.Name = "teTrackingInterval"}
        Me.txtRoomCols = New DevExpress.XtraEditors.ComboBoxEdit() With {.Name = "txtRoomCols"}
        Me.chkFocusOnCalendar = New System.Windows.Forms.CheckBox() With {.Name = "chkFocusOnCalendar"}
        Me.txtDisplayName = New System.Windows.Forms.TextBox() With {.Name = "txtDisplayName"}
        Me.txtFolderPath = New System.Windows.Forms.TextBox() With {.Name = "txtFolderPath"}
        Me.txtUserID = New System.Windows.Forms.TextBox() With {.Name = "txtUserID"}
        Me.txtDBID = New System.Windows.Forms.TextBox() With {.Name = "txtDBID"}
        Me.txtDBPassword = New System.Windows.Forms.TextBox() With {.Name = "txtDBPassword"}
        Me.chkCheck = New System.Windows.Forms.CheckBox() With {.Name = "chkCheck"}
        Me.teStartup = New DevExpress.XtraEditors.TimeEdit() With {.Name = "teStartup"}
        Me.txtSearchPath = New System.Windows.Forms.TextBox() With {.Name = "txtSearchPath"}
        Me.txtMobileAlert = New System.Windows.Forms.TextBox() With {.Name = "txtMobileAlert"}
        Me.chkDoctor = New System.Windows.Forms.CheckBox() With {.Name = "chkDoctor"}
        Me.chkDisableInsurance = New System.Windows.Forms.CheckBox() With {.Name = "chkDisableInsurance"}
        Me.btnCancel = New System.Windows.Forms.Button() With {.Name = "btnCancel"}
        Me.btnUpdate = New System.Windows.Forms.Button() With {.Name = "btnUpdate"}
        Me.tabOptions = New DevExpress.XtraTab.XtraTabControl() With {.Name = "tabOptions"}
        Me.tabGeneral = New DevExpress.XtraTab.XtraTabPage() With {.Name = "tabGeneral"}
        Me.tabAppointments = New DevExpress.XtraTab.XtraTabPage() With {.Name = "tabAppointments"}
        Me.grpBusinessType = New DevExpress.XtraEditors.GroupControl() With {.Name = "grpBusinessType"}
        Me.optOther = New System.Windows.Forms.RadioButton() With {.Name = "optOther"}
        Me.optMedical = New System.Windows.Forms.RadioButton() With {.Name = "optMedical"}
        Me.grpAppointmentGridLayout = New DevExpress.XtraEditors.GroupControl() With {.Name = "grpAppointmentGridLayout"}
        Me.Label2 = New System.Windows.Forms.Label() With {.Name = "Label2"}
        Me.dtpEnd = New System.Windows.Forms.DateTimePicker() With {.Name = "dtpEnd"}
        Me.dtpStart = New System.Windows.Forms.DateTimePicker() With {.Name = "dtpStart"}
        Me.cboInterval = New System.Windows.Forms.ComboBox() With {.Name = "cboInterval"}
        Me.grpCustomWeek = New DevExpress.XtraEditors.GroupControl() With {.Name = "grpCustomWeek"}
        Me.ckSun = New System.Windows.Forms.CheckBox() With {.Name = "ckSun"}
        Me.ckSat = New System.Windows.Forms.CheckBox() With {.Name = "ckSat"}
        Me.ckFri = New System.Windows.Forms.CheckBox() With {.Name = "ckFri"}
        Me.ckThur = New System.Windows.Forms.CheckBox() With {.Name = "ckThur"}
        Me.ckWed = New System.Windows.Forms.CheckBox() With {.Name = "ckWed"}
        Me.ckTue = New System.Windows.Forms.CheckBox() With {.Name = "ckTue"}
        Me.ckMon = New System.Windows.Forms.CheckBox() With {.Name = "ckMon"}
        Me.dtpWorkEnd = New System.Windows.Forms.DateTimePicker() With {.Name = "dtpWorkEnd"}
        Me.dtpWorkStart = New System.Windows.Forms.DateTimePicker() With {.Name = "dtpWorkStart"}
        Me.Label5 = New System.Windows.Forms.Label() With {.Name = "Label5"}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6"}
        Me.grpServer = New DevExpress.XtraEditors.GroupControl() With {.Name = "grpServer"}
        Me.cboServers = New System.Windows.Forms.ComboBox() With {.Name = "cboServers"}
        Me.txtLoginUser = New System.Windows.Forms.TextBox() With {.Name = "txtLoginUser"}
        Me.txtLoginPassword = New System.Windows.Forms.TextBox() With {.Name = "txtLoginPassword"}
        Me.Label8 = New System.Windows.Forms.Label() With {.Name = "Label8"}
        Me.btnTestLogin = New System.Windows.Forms.Button() With {.Name = "btnTestLogin"}
        Me.grpUser = New DevExpress.XtraEditors.GroupControl() With {.Name = "grpUser"}
        Me.Label1 = New System.Windows.Forms.Label() With {.Name = "Label1"}
        Me.ckPasswordExpires = New System.Windows.Forms.CheckBox() With {.Name = "ckPasswordExpires"}
        Me.ckUserMustLogin = New System.Windows.Forms.CheckBox() With {.Name = "ckUserMustLogin"}
        Me.grpCustomerNumbers = New DevExpress.XtraEditors.GroupControl() With {.Name = "grpCustomerNumbers"}
        Me.ckAutoGeneratePatientNumbers = New System.Windows.Forms.CheckBox() With {.Name = "ckAutoGeneratePatientNumbers"}
        Me.btnGetSQLServers = New System.Windows.Forms.Button() With {.Name = "btnGetSQLServers"}
        Me.txtAssignedServer = New System.Windows.Forms.TextBox() With {.Name = "txtAssignedServer"}
        Me.Label12 = New System.Windows.Forms.Label() With {.Name = "Label12"}
        Me.cboLogoutMinutes = New System.Windows.Forms.ComboBox() With {.Name = "cboLogoutMinutes"}
        Me.Label13 = New System.Windows.Forms.Label() With {.Name = "Label13"}
        Me.ckAutoLogoutUsers = New System.Windows.Forms.CheckBox() With {.Name = "ckAutoLogoutUsers"}
        Me.cboExpireDays = New System.Windows.Forms.ComboBox() With {.Name = "cboExpireDays"}
        Me.btnPatientNumbers = New System.Windows.Forms.Button() With {.Name = "btnPatientNumbers"}
        Me.lblPatientNumberPattern = New System.Windows.Forms.Label() With {.Name = "lblPatientNumberPattern"}
        Me.txtPatientNumberPattern = New System.Windows.Forms.TextBox() With {.Name = "txtPatientNumberPattern"}
        Me.btn = New System.Windows.Forms.Button() With {.Name = "btn"}
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.gcUserDefined = New DevExpress.XtraEditors.GroupControl() With {.Name = "gcUserDefined"}
        Me.ckEnableUserDefinedFields = New System.Windows.Forms.CheckBox() With {.Name = "ckEnableUserDefinedFields"}
        Me.gcAppointmentCategories = New DevExpress.XtraEditors.GroupControl() With {.Name = "gcAppointmentCategories"}
        Me.dgvCategories = New System.Windows.Forms.DataGridView() With {.Name = "dgvCategories"}
        Me.Label14 = New System.Windows.Forms.Label() With {.Name = "Label14"}
        Me.txtName = New System.Windows.Forms.TextBox() With {.Name = "txtName"}
        Me.cboColor = New DevExpress.XtraEditors.ColorEdit() With {.Name = "cboColor"}
        Me.btnAddColor = New System.Windows.Forms.Button() With {.Name = "btnAddColor"}
        Me.txtAppointmentCategoryId = New System.Windows.Forms.TextBox() With {.Name = "txtAppointmentCategoryId"}
        Me.cboCategoryMinutes = New System.Windows.Forms.ComboBox() With {.Name = "cboCategoryMinutes"}
        Me.btnDelete = New System.Windows.Forms.Button() With {.Name = "btnDelete"}
        Me.cboCategoryHours = New System.Windows.Forms.ComboBox() With {.Name = "cboCategoryHours"}
        Me.btnClear = New System.Windows.Forms.Button() With {.Name = "btnClear"}
        Me.ckEnforceAppointmentTypeDurations = New System.Windows.Forms.CheckBox() With {.Name = "ckEnforceAppointmentTypeDurations"}
        Me.gcAppointmentOptions = New DevExpress.XtraEditors.GroupControl() With {.Name = "gcAppointmentOptions"}
        Me.optF4 = New System.Windows.Forms.RadioButton() With {.Name = "optF4"}
        Me.optUnRestricted = New System.Windows.Forms.RadioButton() With {.Name = "optUnRestricted"}
        Me.ckDragAppointmentsResources = New System.Windows.Forms.CheckBox() With {.Name = "ckDragAppointmentsResources"}
        Me.ckDragAppointments = New System.Windows.Forms.CheckBox() With {.Name = "ckDragAppointments"}
        Me.optRestricted = New System.Windows.Forms.RadioButton() With {.Name = "optRestricted"}
        Me.ckAllowResizing = New System.Windows.Forms.CheckBox() With {.Name = "ckAllowResizing"}
        Me.ckDefaultAppointmentType = New System.Windows.Forms.CheckBox() With {.Name = "ckDefaultAppointmentType"}
        Me.gcSpellchecker = New DevExpress.XtraEditors.GroupControl() With {.Name = "gcSpellchecker"}
        Me.optOnDemand = New System.Windows.Forms.RadioButton() With {.Name = "optOnDemand"}
        Me.optAsYouType = New System.Windows.Forms.RadioButton() With {.Name = "optAsYouType"}
        Me.tabFiles = New DevExpress.XtraTab.XtraTabPage() With {.Name = "tabFiles"}
        Me.gcNotes = New DevExpress.XtraEditors.GroupControl() With {.Name = "gcNotes"}
        Me.txtNotesPath = New System.Windows.Forms.TextBox() With {.Name = "txtNotesPath"}
        Me.optMapped = New System.Windows.Forms.RadioButton() With {.Name = "optMapped"}
        Me.optUNC = New System.Windows.Forms.RadioButton() With {.Name = "optUNC"}
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.btnBrowseFolder = New System.Windows.Forms.Button() With {.Name = "btnBrowseFolder"}
        Me.ckDisplayPhoneOnAppt = New System.Windows.Forms.CheckBox() With {.Name = "ckDisplayPhoneOnAppt"}
        Me.ckDisplayAddrOnAppt = New System.Windows.Forms.CheckBox() With {.Name = "ckDisplayAddrOnAppt"}
        Me.gcCompanyAddress = New DevExpress.XtraEditors.GroupControl() With {.Name = "gcCompanyAddress"}
        Me.Label18 = New System.Windows.Forms.Label() With {.Name = "Label18"}
        Me.txtCompanyAddr = New System.Windows.Forms.TextBox() With {.Name = "txtCompanyAddr"}
        Me.txtCompanyName = New System.Windows.Forms.TextBox() With {.Name = "txtCompanyName"}
        Me.Label19 = New System.Windows.Forms.Label() With {.Name = "Label19"}
        Me.txtCompanyCity = New System.Windows.Forms.TextBox() With {.Name = "txtCompanyCity"}
        Me.Label20 = New System.Windows.Forms.Label() With {.Name = "Label20"}
        Me.txtCompanyFax = New System.Windows.Forms.MaskedTextBox() With {.Name = "txtCompanyFax"}
        Me.Label22 = New System.Windows.Forms.Label() With {.Name = "Label22"}
        Me.txtCompanyPhone = New System.Windows.Forms.MaskedTextBox() With {.Name = "txtCompanyPhone"}
        Me.ErrorProviderOptions = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Label21 = New System.Windows.Forms.Label() With {.Name = "Label21"}
        Me.txtEmail = New System.Windows.Forms.TextBox() With {.Name = "txtEmail"}
        Me.ckDisplayCategory = New System.Windows.Forms.CheckBox() With {.Name = "ckDisplayCategory"}
        Me.gcApptStatusFlags = New DevExpress.XtraEditors.GroupControl() With {.Name = "gcApptStatusFlags"}
        Me.ckAlertCancelled = New System.Windows.Forms.CheckBox() With {.Name = "ckAlertCancelled"}
        Me.ckAlertNoShow = New System.Windows.Forms.CheckBox() With {.Name = "ckAlertNoShow"}
        Me.txtNoShowAlert = New System.Windows.Forms.TextBox() With {.Name = "txtNoShowAlert"}
        Me.txtCancelAlert = New System.Windows.Forms.TextBox() With {.Name = "txtCancelAlert"}
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl() With {.Name = "GroupControl1"}
        Me.btnBrowseFolderImages = New System.Windows.Forms.Button() With {.Name = "btnBrowseFolderImages"}
        Me.optImageMapped = New System.Windows.Forms.RadioButton() With {.Name = "optImageMapped"}
        Me.optImageUNC = New System.Windows.Forms.RadioButton() With {.Name = "optImageUNC"}
        Me.txtImagesPath = New System.Windows.Forms.TextBox() With {.Name = "txtImagesPath"}
        Me.tabEmailOptions = New DevExpress.XtraTab.XtraTabPage() With {.Name = "tabEmailOptions"}
        Me.gcEmailOptions = New DevExpress.XtraEditors.GroupControl() With {.Name = "gcEmailOptions"}
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl() With {.Name = "LabelControl2"}
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl() With {.Name = "LabelControl1"}
        Me.cboSecondEmailDays = New DevExpress.XtraEditors.ComboBoxEdit() With {.Name = "cboSecondEmailDays"}
        Me.cboFirstEmailDays = New DevExpress.XtraEditors.ComboBoxEdit() With {.Name = "cboFirstEmailDays"}
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl() With {.Name = "LabelControl3"}
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl() With {.Name = "LabelControl4"}
        Me.ckEmailsEnabled = New System.Windows.Forms.CheckBox() With {.Name = "ckEmailsEnabled"}
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl() With {.Name = "LabelControl5"}
        Me.Label9 = New System.Windows.Forms.Label() With {.Name = "Label9"}
        Me.txtWorkstation = New System.Windows.Forms.TextBox() With {.Name = "txtWorkstation"}
        Me.gcEmailSettings = New DevExpress.XtraEditors.GroupControl() With {.Name = "gcEmailSettings"}
        Me.Label10 = New System.Windows.Forms.Label() With {.Name = "Label10"}
        Me.Label28 = New System.Windows.Forms.Label() With {.Name = "Label28"}
        Me.txtSignature = New System.Windows.Forms.TextBox() With {.Name = "txtSignature"}
        Me.Label27 = New System.Windows.Forms.Label() With {.Name = "Label27"}
        Me.txtMessage = New System.Windows.Forms.TextBox() With {.Name = "txtMessage"}
        Me.Label26 = New System.Windows.Forms.Label() With {.Name = "Label26"}
        Me.txtSubject = New System.Windows.Forms.TextBox() With {.Name = "txtSubject"}
        Me.Label29 = New System.Windows.Forms.Label() With {.Name = "Label29"}
        Me.txtDisclaimer = New System.Windows.Forms.TextBox() With {.Name = "txtDisclaimer"}
        Me.btnTestSettings = New System.Windows.Forms.Button() With {.Name = "btnTestSettings"}
        Me.ckAllowReply = New System.Windows.Forms.CheckBox() With {.Name = "ckAllowReply"}
        Me.teSendEmails = New DevExpress.XtraEditors.TimeEdit() With {.Name = "teSendEmails"}
        Me.txtEmailLicense = New System.Windows.Forms.TextBox() With {.Name = "txtEmailLicense"}
        Me.Label30 = New System.Windows.Forms.Label() With {.Name = "Label30"}
        Me.txtReplyEmailAddress = New System.Windows.Forms.TextBox() With {.Name = "txtReplyEmailAddress"}
        Me.ckIncludeResource = New System.Windows.Forms.CheckBox() With {.Name = "ckIncludeResource"}
        Me.tabActivationCode = New DevExpress.XtraTab.XtraTabPage() With {.Name = "tabActivationCode"}
        Me.txtProgramLicense = New System.Windows.Forms.TextBox() With {.Name = "txtProgramLicense"}
        Me.Label23 = New System.Windows.Forms.Label() With {.Name = "Label23"}
        Me.btnEnable = New DevExpress.XtraEditors.SimpleButton() With {.Name = "btnEnable"}
        Me.btnEnableEmailLicense = New DevExpress.XtraEditors.SimpleButton() With {.Name = "btnEnableEmailLicense"}
        Me.btnSerialNumber = New DevExpress.XtraEditors.SimpleButton() With {.Name = "btnSerialNumber"}
        Me.gcLicenses = New DevExpress.XtraEditors.GroupControl() With {.Name = "gcLicenses"}
        Me.lblLocations = New System.Windows.Forms.Label() With {.Name = "lblLocations"}
        Me.Label36 = New System.Windows.Forms.Label() With {.Name = "Label36"}
        Me.Label35 = New System.Windows.Forms.Label() With {.Name = "Label35"}
        Me.Label34 = New System.Windows.Forms.Label() With {.Name = "Label34"}
        Me.Label33 = New System.Windows.Forms.Label() With {.Name = "Label33"}
        Me.Label32 = New System.Windows.Forms.Label() With {.Name = "Label32"}
        Me.Label31 = New System.Windows.Forms.Label() With {.Name = "Label31"}
        Me.Label25 = New System.Windows.Forms.Label() With {.Name = "Label25"}
        Me.Label24 = New System.Windows.Forms.Label() With {.Name = "Label24"}
        Me.lblTele = New System.Windows.Forms.Label() With {.Name = "lblTele"}
        Me.lblSMS = New System.Windows.Forms.Label() With {.Name = "lblSMS"}
        Me.lblEmailReminders = New System.Windows.Forms.Label() With {.Name = "lblEmailReminders"}
        Me.lblViewers = New System.Windows.Forms.Label() With {.Name = "lblViewers"}
        Me.lblScanners = New System.Windows.Forms.Label() With {.Name = "lblScanners"}
        Me.lblUsers = New System.Windows.Forms.Label() With {.Name = "lblUsers"}
        Me.lblResources = New System.Windows.Forms.Label() With {.Name = "lblResources"}
        Me.Id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Category = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Minutes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DefaultCategory = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tabDatabase = New DevExpress.XtraTab.XtraTabPage() With {.Name = "tabDatabase"}
        Me.Label37 = New System.Windows.Forms.Label() With {.Name = "Label37"}
        Me.txtDatabaseWorkstation = New System.Windows.Forms.TextBox() With {.Name = "txtDatabaseWorkstation"}
        Me.ckShowDatabaseWindowOnly = New System.Windows.Forms.CheckBox() With {.Name = "ckShowDatabaseWindowOnly"}
        Me.dtpLunchEnd = New System.Windows.Forms.DateTimePicker() With {.Name = "dtpLunchEnd"}
        Me.dtpLunchStart = New System.Windows.Forms.DateTimePicker() With {.Name = "dtpLunchStart"}
        Me.Label39 = New System.Windows.Forms.Label() With {.Name = "Label39"}
        Me.ckLunchSchedule = New System.Windows.Forms.CheckBox() With {.Name = "ckLunchSchedule"}
        Me.gcCanadianPostalCodes = New DevExpress.XtraEditors.GroupControl() With {.Name = "gcCanadianPostalCodes"}
        Me.btnAddCanadianpostalCodes = New System.Windows.Forms.Button() With {.Name = "btnAddCanadianpostalCodes"}
        Me.ckCanadianPostalCodes = New System.Windows.Forms.CheckBox() With {.Name = "ckCanadianPostalCodes"}
        Me.ckTravelAppointments = New System.Windows.Forms.CheckBox() With {.Name = "ckTravelAppointments"}
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl() With {.Name = "GroupControl5"}
        Me.ckMonthlyRotaVisits = New System.Windows.Forms.CheckBox() With {.Name = "ckMonthlyRotaVisits"}
        Me.btnMaintenanceTypes = New System.Windows.Forms.Button() With {.Name = "btnMaintenanceTypes"}
        Me.CheckBox10 = New System.Windows.Forms.CheckBox() With {.Name = "CheckBox10"}
        Me.ckAllPeriodicals = New System.Windows.Forms.CheckBox() With {.Name = "ckAllPeriodicals"}
        Me.Button2 = New System.Windows.Forms.Button() With {.Name = "Button2"}
        Me.Button8 = New System.Windows.Forms.Button() With {.Name = "Button8"}
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl() With {.Name = "XtraTabControl1"}
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage() With {.Name = "XtraTabPage2"}
        Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage() With {.Name = "XtraTabPage3"}
        Me.gbDashboard = New DevExpress.XtraEditors.GroupControl() With {.Name = "gbDashboard"}
        Me.radDashboardStandard = New System.Windows.Forms.RadioButton() With {.Name = "radDashboardStandard"}
        Me.radDashboardEnhanced = New System.Windows.Forms.RadioButton() With {.Name = "radDashboardEnhanced"}
        Me.gbTelecom = New DevExpress.XtraEditors.GroupControl() With {.Name = "gbTelecom"}
        Me.Label15 = New System.Windows.Forms.Label() With {.Name = "Label15"}
        Me.Label16 = New System.Windows.Forms.Label() With {.Name = "Label16"}
        Me.Label17 = New System.Windows.Forms.Label() With {.Name = "Label17"}
        Me.dtpTelecomFrom = New System.Windows.Forms.DateTimePicker() With {.Name = "dtpTelecomFrom"}
        Me.dtpTelecomTo = New System.Windows.Forms.DateTimePicker() With {.Name = "dtpTelecomTo"}
        Me.cmbCloseFeeOption = New System.Windows.Forms.ComboBox() With {.Name = "cmbCloseFeeOption"}
        Me.GroupControl14 = New DevExpress.XtraEditors.GroupControl() With {.Name = "GroupControl14"}
        Me.chkResetScheduleOnStart = New System.Windows.Forms.CheckBox() With {.Name = "chkResetScheduleOnStart"}
        Me.chkAmortizeJE = New System.Windows.Forms.CheckBox() With {.Name = "chkAmortizeJE"}
        Me.chkPreBookEmployeeExp = New System.Windows.Forms.CheckBox() With {.Name = "chkPreBookEmployeeExp"}
        Me.chkPreBookNonEmployeeExp = New System.Windows.Forms.CheckBox() With {.Name = "chkPreBookNonEmployeeExp"}
        Me.chkEnableCommission = New System.Windows.Forms.CheckBox() With {.Name = "chkEnableCommission"}
        Me.chkDisplayMasterPolicy = New System.Windows.Forms.CheckBox() With {.Name = "chkDisplayMasterPolicy"}
        Me.chkAccountingOption = New System.Windows.Forms.CheckBox() With {.Name = "chkAccountingOption"}
        Me.txtEndDate = New System.Windows.Forms.DateTimePicker() With {.Name = "txtEndDate"}
        Me.txtFullyEarnedDate = New System.Windows.Forms.DateTimePicker() With {.Name = "txtFullyEarnedDate"}
        Me.Label4 = New System.Windows.Forms.Label() With {.Name = "Label4"}
        Me.Label3 = New System.Windows.Forms.Label() With {.Name = "Label3"}
        Me.gbNPM = New DevExpress.XtraEditors.GroupControl() With {.Name = "gbNPM"}
        Me.cmbTimeZone = New System.Windows.Forms.ComboBox() With {.Name = "cmbTimeZone"}
        Me.txtNPMValue = New System.Windows.Forms.TextBox() With {.Name = "txtNPMValue"}
        Me.lblNPMValue = New System.Windows.Forms.Label() With {.Name = "lblNPMValue"}
        Me.txtNPMText = New System.Windows.Forms.TextBox() With {.Name = "txtNPMText"}
        Me.lblNPMText = New System.Windows.Forms.Label() With {.Name = "lblNPMText"}
        Me.btnNPMApply = New System.Windows.Forms.Button() With {.Name = "btnNPMApply"}
        Me.gbLeads = New DevExpress.XtraEditors.GroupControl() With {.Name = "gbLeads"}
        Me.lblLeads = New System.Windows.Forms.Label() With {.Name = "lblLeads"}
        Me.chkIsDefaultLeadCSRs = New System.Windows.Forms.CheckBox() With {.Name = "chkIsDefaultLeadCSRs"}
        Me.chkLeadOption = New System.Windows.Forms.CheckBox() With {.Name = "chkLeadOption"}
        Me.gbProspects = New DevExpress.XtraEditors.GroupControl() With {.Name = "gbProspects"}
        Me.chkProspectOption = New System.Windows.Forms.CheckBox() With {.Name = "chkProspectOption"}
        Me.Label7 = New System.Windows.Forms.Label() With {.Name = "Label7"}
        Me.btnProspectApply = New System.Windows.Forms.Button() With {.Name = "btnProspectApply"}
        Me.txtProspectPullFromMassMember = New System.Windows.Forms.TextBox() With {.Name = "txtProspectPullFromMassMember"}
        Me.lblDateFormat = New System.Windows.Forms.Label() With {.Name = "lblDateFormat"}
        Me.cmbDateFormat = New System.Windows.Forms.ComboBox() With {.Name = "cmbDateFormat"}
        Me.Label11 = New System.Windows.Forms.Label() With {.Name = "Label11"}
        Me.chkGeneralOption = New System.Windows.Forms.CheckBox() With {.Name = "chkGeneralOption"}
        Me.cmbGeneralOption = New System.Windows.Forms.ComboBox() With {.Name = "cmbGeneralOption"}
        Me.btnGeneralApply = New System.Windows.Forms.Button() With {.Name = "btnGeneralApply"}
        Me.lblIncentiveRule = New System.Windows.Forms.Label() With {.Name = "lblIncentiveRule"}
        Me.btnIncentiveRuleEdit = New System.Windows.Forms.Button() With {.Name = "btnIncentiveRuleEdit"}
        Me.ToolTip8 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupControl16 = New DevExpress.XtraEditors.GroupControl() With {.Name = "GroupControl16"}
        Me.chkIncentiveOption = New System.Windows.Forms.CheckBox() With {.Name = "chkIncentiveOption"}
        Me.GroupControl20 = New DevExpress.XtraEditors.GroupControl() With {.Name = "GroupControl20"}
        Me.dgvIncentivePlan = New System.Windows.Forms.DataGridView() With {.Name = "dgvIncentivePlan"}
        Me.chkOutOfOffice = New System.Windows.Forms.CheckBox() With {.Name = "chkOutOfOffice"}
        Me.txtBody = New System.Windows.Forms.TextBox() With {.Name = "txtBody"}
        Me.chkConsolidation = New System.Windows.Forms.CheckBox() With {.Name = "chkConsolidation"}
        Me.btnConsolidationSelect = New System.Windows.Forms.Button() With {.Name = "btnConsolidationSelect"}
        Me.txtConsolidationFolder = New System.Windows.Forms.TextBox() With {.Name = "txtConsolidationFolder"}
        Me.txtConsolidationCode = New System.Windows.Forms.TextBox() With {.Name = "txtConsolidationCode"}
        Me.txtConsolidationInsuranceName = New System.Windows.Forms.TextBox() With {.Name = "txtConsolidationInsuranceName"}
        Me.txtConsolidationInsuranceAddress = New System.Windows.Forms.TextBox() With {.Name = "txtConsolidationInsuranceAddress"}
        Me.txtConsolidationMobileFrom = New System.Windows.Forms.MaskedTextBox() With {.Name = "txtConsolidationMobileFrom"}
        Me.txtConsolidationMobileTo = New System.Windows.Forms.MaskedTextBox() With {.Name = "txtConsolidationMobileTo"}
        Me.txtConsolidationReference = New System.Windows.Forms.TextBox() With {.Name = "txtConsolidationReference"}
        Me.txtConsolidationArea = New System.Windows.Forms.TextBox() With {.Name = "txtConsolidationArea"}
        Me.txtConsolidationOutput = New System.Windows.Forms.TextBox() With {.Name = "txtConsolidationOutput"}
        Me.chkAutoBackup = New System.Windows.Forms.CheckBox() With {.Name = "chkAutoBackup"}
        Me.btnBackupSelect = New System.Windows.Forms.Button() With {.Name = "btnBackupSelect"}
        Me.txtBackupFolder = New System.Windows.Forms.TextBox() With {.Name = "txtBackupFolder"}
        Me.txtTestEmailAddress = New System.Windows.Forms.TextBox() With {.Name = "txtTestEmailAddress"}
        Me.dtPLfrom20 = New System.Windows.Forms.DateTimePicker() With {.Name = "dtPLfrom20"}
        Me.dtPLto20 = New System.Windows.Forms.DateTimePicker() With {.Name = "dtPLto20"}
        Me.dtPLfrom220 = New System.Windows.Forms.DateTimePicker() With {.Name = "dtPLfrom220"}
        Me.dtPLto220 = New System.Windows.Forms.DateTimePicker() With {.Name = "dtPLto220"}
        Me.txtpraClinicName = New System.Windows.Forms.TextBox() With {.Name = "txtpraClinicName"}
        Me.cbdaymon20 = New System.Windows.Forms.CheckBox() With {.Name = "cbdaymon20"}
        Me.cbdaytue20 = New System.Windows.Forms.CheckBox() With {.Name = "cbdaytue20"}
        Me.cbdaywed20 = New System.Windows.Forms.CheckBox() With {.Name = "cbdaywed20"}
        Me.cbdaythu20 = New System.Windows.Forms.CheckBox() With {.Name = "cbdaythu20"}
        Me.cbdayfri20 = New System.Windows.Forms.CheckBox() With {.Name = "cbdayfri20"}
        Me.cbdaysat20 = New System.Windows.Forms.CheckBox() With {.Name = "cbdaysat20"}
        Me.cbdaysun20 = New System.Windows.Forms.CheckBox() With {.Name = "cbdaysun20"}
        Me.chk20recare = New System.Windows.Forms.CheckBox() With {.Name = "chk20recare"}
        Me.chk20shc = New System.Windows.Forms.CheckBox() With {.Name = "chk20shc"}
        Me.cbdrawmin20 = New System.Windows.Forms.ComboBox() With {.Name = "cbdrawmin20"}
        Me.chkdrawmin01_20 = New System.Windows.Forms.CheckBox() With {.Name = "chkdrawmin01_20"}
        Me.cbagechild20 = New System.Windows.Forms.ComboBox() With {.Name = "cbagechild20"}
        Me.chkdrawmin02_20 = New System.Windows.Forms.CheckBox() With {.Name = "chkdrawmin02_20"}
        Me.txtdrawinfo20 = New System.Windows.Forms.TextBox() With {.Name = "txtdrawinfo20"}
        Me.rddrawtype1_20 = New System.Windows.Forms.RadioButton() With {.Name = "rddrawtype1_20"}
        Me.rddrawtype2_20 = New System.Windows.Forms.RadioButton() With {.Name = "rddrawtype2_20"}
        Me.chkhctype20 = New System.Windows.Forms.CheckBox() With {.Name = "chkhctype20"}
        Me.chklimitperhc20 = New System.Windows.Forms.CheckBox() With {.Name = "chklimitperhc20"}
        Me.pbcolor20 = New DevExpress.XtraEditors.ColorEdit() With {.Name = "pbcolor20"}
        Me.rdpl3020 = New System.Windows.Forms.RadioButton() With {.Name = "rdpl3020"}
        Me.rdpl1520 = New System.Windows.Forms.RadioButton() With {.Name = "rdpl1520"}
        Me.rdpl2020 = New System.Windows.Forms.RadioButton() With {.Name = "rdpl2020"}
        Me.ssrangefrom20 = New System.Windows.Forms.CheckBox() With {.Name = "ssrangefrom20"}
        Me.sstimestart20 = New System.Windows.Forms.CheckBox() With {.Name = "sstimestart20"}
        Me.rdminute20 = New System.Windows.Forms.RadioButton() With {.Name = "rdminute20"}
        Me.rdnamesplityes20 = New System.Windows.Forms.RadioButton() With {.Name = "rdnamesplityes20"}
        Me.rdnamesplitno20 = New System.Windows.Forms.RadioButton() With {.Name = "rdnamesplitno20"}
        Me.chklisttodrfilter_filter20 = New System.Windows.Forms.CheckBox() With {.Name = "chklisttodrfilter_filter20"}
        Me.chkdblclk20stockmgmt_open = New System.Windows.Forms.CheckBox() With {.Name = "chkdblclk20stockmgmt_open"}
        Me.chkdblclk20stockmgmt_filef9 = New System.Windows.Forms.CheckBox() With {.Name = "chkdblclk20stockmgmt_filef9"}
        Me.cblisttodrcurrentdate20 = New System.Windows.Forms.CheckBox() With {.Name = "cblisttodrcurrentdate20"}
        Me.chkenablestock20 = New System.Windows.Forms.CheckBox() With {.Name = "chkenablestock20"}
        Me.chksendstockup20 = New System.Windows.Forms.CheckBox() With {.Name = "chksendstockup20"}
        Me.chk20bloodping_bloodtest = New System.Windows.Forms.CheckBox() With {.Name = "chk20bloodping_bloodtest"}
        Me.txt20bloodping_remark = New System.Windows.Forms.TextBox() With {.Name = "txt20bloodping_remark"}
        Me.chk20bloodping_blooddraw = New System.Windows.Forms.CheckBox() With {.Name = "chk20bloodping_blooddraw"}
        Me.txtinfo20_1 = New System.Windows.Forms.TextBox() With {.Name = "txtinfo20_1"}
        Me.txtinfo20_2 = New System.Windows.Forms.TextBox() With {.Name = "txtinfo20_2"}
        Me.rdoption20_yes = New System.Windows.Forms.RadioButton() With {.Name = "rdoption20_yes"}
        Me.rdoption20_no = New System.Windows.Forms.RadioButton() With {.Name = "rdoption20_no"}
        Me.txtinfo20_3 = New System.Windows.Forms.TextBox() With {.Name = "txtinfo20_3"}
        Me.txtinfo20_4 = New System.Windows.Forms.TextBox() With {.Name = "txtinfo20_4"}
        Me.chkexport2xls_num = New System.Windows.Forms.CheckBox() With {.Name = "chkexport2xls_num"}
        Me.chkflag20 = New System.Windows.Forms.CheckBox() With {.Name = "chkflag20"}
        Me.chkenable20updater = New System.Windows.Forms.CheckBox() With {.Name = "chkenable20updater"}
        Me.dtp20updatestamp = New System.Windows.Forms.DateTimePicker() With {.Name = "dtp20updatestamp"}
        Me.dtp20updatestamp2 = New System.Windows.Forms.DateTimePicker() With {.Name = "dtp20updatestamp2"}
        Me.chkexport2xls_wi = New System.Windows.Forms.CheckBox() With {.Name = "chkexport2xls_wi"}
        Me.chkCategoryPermission = New System.Windows.Forms.CheckBox() With {.Name = "chkCategoryPermission"}
        Me.rdoArray = New System.Windows.Forms.RadioButton() With {.Name = "rdoArray"}
        Me.rdoSurea = New System.Windows.Forms.RadioButton() With {.Name = "rdoSurea"}
        Me.mtxtTimeStart_Surea = New System.Windows.Forms.DateTimePicker() With {.Name = "mtxtTimeStart_Surea"}
        Me.mtxtTimeStart_Cash = New System.Windows.Forms.DateTimePicker() With {.Name = "mtxtTimeStart_Cash"}
        Me.cmbServiceChargePercentageToApply = New System.Windows.Forms.ComboBox() With {.Name = "cmbServiceChargePercentageToApply"}
        Me.mtxtTimeEnd_Cash = New System.Windows.Forms.DateTimePicker() With {.Name = "mtxtTimeEnd_Cash"}
        Me.mtxtTimeEnd_Surea = New System.Windows.Forms.DateTimePicker() With {.Name = "mtxtTimeEnd_Surea"}
        Me.chkPostAfterClosing = New System.Windows.Forms.CheckBox() With {.Name = "chkPostAfterClosing"}
        Me.chkDenyIfBalanceNegative = New System.Windows.Forms.CheckBox() With {.Name = "chkDenyIfBalanceNegative"}
        Me.chkPurchaseDiscountWarning = New System.Windows.Forms.CheckBox() With {.Name = "chkPurchaseDiscountWarning"}
        Me.cmbVATFraction = New System.Windows.Forms.ComboBox() With {.Name = "cmbVATFraction"}
        Me.chkRoundFractions = New System.Windows.Forms.CheckBox() With {.Name = "chkRoundFractions"}
        Me.cmbRoundFractions = New System.Windows.Forms.ComboBox() With {.Name = "cmbRoundFractions"}
        Me.lblAnubanfie = New System.Windows.Forms.Label() With {.Name = "lblAnubanfie"}
        Me.chkResetResolution = New System.Windows.Forms.CheckBox() With {.Name = "chkResetResolution"}
        Me.colorUnderline = New DevExpress.XtraEditors.ColorEdit() With {.Name = "colorUnderline"}
        Me.chkColoredTask = New System.Windows.Forms.CheckBox() With {.Name = "chkColoredTask"}
        Me.rdoInch = New System.Windows.Forms.RadioButton() With {.Name = "rdoInch"}
        Me.chkPayrollClosedAfter = New System.Windows.Forms.CheckBox() With {.Name = "chkPayrollClosedAfter"}
        Me.chkPayrollClosedBefore = New System.Windows.Forms.CheckBox() With {.Name = "chkPayrollClosedBefore"}
        Me.rdoCM = New System.Windows.Forms.RadioButton() With {.Name = "rdoCM"}
        Me.chkConfirmEditing = New System.Windows.Forms.CheckBox() With {.Name = "chkConfirmEditing"}
        Me.rdoCurrentBranchOnly = New System.Windows.Forms.RadioButton() With {.Name = "rdoCurrentBranchOnly"}
        Me.rdoAllBranches = New System.Windows.Forms.RadioButton() With {.Name = "rdoAllBranches"}
        Me.chkWarnUnCheckedInventory = New System.Windows.Forms.CheckBox() With {.Name = "chkWarnUnCheckedInventory"}
        Me.chkAllowChangeHere = New System.Windows.Forms.CheckBox() With {.Name = "chkAllowChangeHere"}
        Me.chkShowInAllBranches = New System.Windows.Forms.CheckBox() With {.Name = "chkShowInAllBranches"}
        Me.chkBigLogo = New System.Windows.Forms.CheckBox() With {.Name = "chkBigLogo"}
        Me.chkSmallLogo = New System.Windows.Forms.CheckBox() With {.Name = "chkSmallLogo"}
        Me.txtFontSizeForDNotesAndItems = New System.Windows.Forms.TextBox() With {.Name = "txtFontSizeForDNotesAndItems"}
        Me.txtPromisLength = New System.Windows.Forms.TextBox() With {.Name = "txtPromisLength"}
        Me.rdoForPrinting = New System.Windows.Forms.RadioButton() With {.Name = "rdoForPrinting"}
        Me.txtAddress = New System.Windows.Forms.TextBox() With {.Name = "txtAddress"}
        Me.txtTel01 = New System.Windows.Forms.TextBox() With {.Name = "txtTel01"}
        Me.txtTaxID = New System.Windows.Forms.TextBox() With {.Name = "txtTaxID"}
        Me.chkEnableCard = New System.Windows.Forms.CheckBox() With {.Name = "chkEnableCard"}
        Me.dtpCardExpirydate = New System.Windows.Forms.DateTimePicker() With {.Name = "dtpCardExpirydate"}
        Me.dtpCardPurchaseDate = New System.Windows.Forms.DateTimePicker() With {.Name = "dtpCardPurchaseDate"}
        Me.chkActivateCard = New System.Windows.Forms.CheckBox() With {.Name = "chkActivateCard"}
        Me.chkBarcodeSerial = New System.Windows.Forms.CheckBox() With {.Name = "chkBarcodeSerial"}
        Me.chkMinialBarcode = New System.Windows.Forms.CheckBox() With {.Name = "chkMinialBarcode"}
        Me.SuspendLayout()
        '
        'dgvCategories
        '
        Me.Id.HeaderText = "Id"
        Me.Id.Visible = False
        Me.Category.HeaderText = "Category"
        Me.Minutes.HeaderText = "Minutes"
        Me.DefaultCategory.HeaderText = "Default"
        Me.dgvCategories.AllowUserToAddRows = False
        Me.dgvCategories.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Id, Me.Category, Me.Minutes, Me.DefaultCategory})
        Me.dgvCategories.ReadOnly = True
        Me.cboCategoryHours.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cboCategoryMinutes.Items.AddRange(New Object() {"00", "05", "10", "15", "20", "25", "30", "35", "40", "45", "50", "55"})
        Me.txtConsolidationMobileFrom.Mask = "0000000000"
        Me.txtConsolidationMobileTo.Mask = "0000000000"
        Me.dtpStart.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtpEnd.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtpWorkStart.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtpWorkEnd.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtpLunchStart.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtpLunchEnd.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.lblProgress.Visible = False
        '
        'Groups, pages and tabs: each container is filled, then laid out, before its own parent
        '
        LayOut(Me.grpBusinessType, Me.optMedical, Me.optOther)
        LayOut(Me.grpServer, Me.Label8, Me.cboServers, Me.btnGetSQLServers, Me.txtAssignedServer, Me.txtLoginUser, Me.txtLoginPassword, Me.btnTestLogin)
        LayOut(Me.grpUser, Me.ckUserMustLogin, Me.ckPasswordExpires, Me.Label1, Me.cboExpireDays, Me.ckAutoLogoutUsers, Me.Label13, Me.cboLogoutMinutes)
        LayOut(Me.grpCustomerNumbers, Me.ckAutoGeneratePatientNumbers, Me.btnPatientNumbers, Me.lblPatientNumberPattern, Me.txtPatientNumberPattern, Me.btn)
        LayOut(Me.gcUserDefined, Me.ckEnableUserDefinedFields)
        LayOut(Me.gcSpellchecker, Me.optOnDemand, Me.optAsYouType)
        LayOut(Me.gcCompanyAddress, Me.Label18, Me.txtCompanyName, Me.Label19, Me.txtCompanyAddr, Me.Label20, Me.txtCompanyCity, Me.Label22, Me.txtCompanyPhone, Me.Label21, Me.txtCompanyFax, Me.Label12, Me.txtEmail)
        LayOut(Me.gcCanadianPostalCodes, Me.ckCanadianPostalCodes, Me.btnAddCanadianpostalCodes)
        LayOut(Me.GroupControl5, Me.ckMonthlyRotaVisits, Me.ckAllPeriodicals, Me.CheckBox10, Me.btnMaintenanceTypes)
        LayOut(Me.grpAppointmentGridLayout, Me.Label2, Me.dtpStart, Me.dtpEnd, Me.cboInterval, Me.Label5, Me.dtpWorkStart, Me.Label6, Me.dtpWorkEnd, Me.ckLunchSchedule, Me.Label39, Me.dtpLunchStart, Me.dtpLunchEnd)
        LayOut(Me.grpCustomWeek, Me.ckMon, Me.ckTue, Me.ckWed, Me.ckThur, Me.ckFri, Me.ckSat, Me.ckSun)
        LayOut(Me.gcAppointmentCategories, Me.Label14, Me.txtAppointmentCategoryId, Me.txtName, Me.cboColor, Me.cboCategoryHours, Me.cboCategoryMinutes, Me.chkCategoryPermission, Me.btnAddColor, Me.btnDelete, Me.btnClear, Me.dgvCategories)
        LayOut(Me.gcAppointmentOptions, Me.ckEnforceAppointmentTypeDurations, Me.ckDefaultAppointmentType, Me.optF4, Me.optRestricted, Me.optUnRestricted, Me.ckDragAppointments, Me.ckDragAppointmentsResources, Me.ckAllowResizing, Me.ckDisplayAddrOnAppt, Me.ckDisplayPhoneOnAppt, Me.ckDisplayCategory, Me.ckTravelAppointments)
        LayOut(Me.gcApptStatusFlags, Me.ckAlertCancelled, Me.txtCancelAlert, Me.ckAlertNoShow, Me.txtNoShowAlert)
        LayOut(Me.gcNotes, Me.txtNotesPath, Me.btnBrowseFolder, Me.optMapped, Me.optUNC)
        LayOut(Me.GroupControl1, Me.txtImagesPath, Me.btnBrowseFolderImages, Me.optImageMapped, Me.optImageUNC)
        LayOut(Me.gcEmailOptions, Me.ckEmailsEnabled, Me.LabelControl1, Me.teSendEmails, Me.LabelControl2, Me.cboFirstEmailDays, Me.LabelControl3, Me.cboSecondEmailDays, Me.LabelControl4, Me.Label9, Me.txtWorkstation, Me.LabelControl5)
        LayOut(Me.gcEmailSettings, Me.Label30, Me.txtReplyEmailAddress, Me.ckAllowReply, Me.ckIncludeResource, Me.Label26, Me.txtSubject, Me.Label27, Me.txtMessage, Me.Label28, Me.txtSignature, Me.Label29, Me.txtDisclaimer, Me.Label10, Me.txtEmailLicense, Me.btnEnableEmailLicense, Me.btnTestSettings, Me.txtTestEmailAddress, Me.chkOutOfOffice, Me.txtBody)
        LayOut(Me.gcLicenses, Me.Label24, Me.lblLocations, Me.Label25, Me.lblResources, Me.Label31, Me.lblUsers, Me.Label32, Me.lblScanners, Me.Label33, Me.lblViewers, Me.Label34, Me.lblEmailReminders, Me.Label35, Me.lblSMS, Me.Label36, Me.lblTele)
        LayOut(Me.grpNotesFrom, Me.radCarbonMark, Me.radDeclarationDate, Me.radVoiceWizard, Me.chkIncludeModifiedControlName, Me.chkIncludeEnteredControlName, Me.chkIncludeModifiedDateTime, Me.chkIncludeEnteredDateTime)
        LayOut(Me.grpNoteSignatureSource, Me.radTranscriptionNotes, Me.radNoteSignatureDefault)
        LayOut(Me.grpNoteSigEntry, Me.txtNoteSignatureOverride, Me.radVerinote, Me.radStaffSignature)
        LayOut(Me.grpNoteWizard, Me.lblNoteWizardWindowTitle, Me.txtNoteWizardWindowTitle, Me.Label38, Me.txtNSRIContact, Me.lblNSRIPhone, Me.txtNSRIPhone, Me.lblNSRIOpening, Me.txtNSRIOpening, Me.lblNSRIClosing, Me.txtNSRIClosing, Me.Label57, Me.txtNoteWizardFileName_New, Me.chkNoteWizardUseFileName)
        LayOut(Me.grpCompleteDate, Me.chkCompleteDateBeforeReview, Me.chkCompleteDateDisplayTime)
        LayOut(Me.gbDashboard, Me.radDashboardStandard, Me.radDashboardEnhanced)
        LayOut(Me.gbTelecom, Me.Label15, Me.dtpTelecomFrom, Me.Label16, Me.dtpTelecomTo, Me.Label17, Me.cmbCloseFeeOption)
        LayOut(Me.GroupControl14, Me.chkResetScheduleOnStart, Me.chkAmortizeJE, Me.chkPreBookEmployeeExp, Me.chkPreBookNonEmployeeExp, Me.chkEnableCommission, Me.chkDisplayMasterPolicy, Me.chkAccountingOption, Me.Label3, Me.txtEndDate, Me.Label4, Me.txtFullyEarnedDate)
        LayOut(Me.gbNPM, Me.cmbTimeZone, Me.lblNPMValue, Me.txtNPMValue, Me.lblNPMText, Me.txtNPMText, Me.btnNPMApply)
        LayOut(Me.gbLeads, Me.lblLeads, Me.chkIsDefaultLeadCSRs, Me.chkLeadOption)
        LayOut(Me.gbProspects, Me.chkProspectOption, Me.Label7, Me.txtProspectPullFromMassMember, Me.btnProspectApply)
        LayOut(Me.GroupControl16, Me.chkIncentiveOption)
        LayOut(Me.GroupControl20, Me.dgvIncentivePlan)
        LayOut(Me.XtraTabPage2, Me.gbDashboard, Me.gbTelecom, Me.GroupControl14, Me.gbNPM, Me.gbLeads, Me.gbProspects, Me.lblDateFormat, Me.cmbDateFormat, Me.Label11, Me.chkGeneralOption, Me.cmbGeneralOption, Me.btnGeneralApply, Me.lblIncentiveRule, Me.btnIncentiveRuleEdit, Me.GroupControl16, Me.GroupControl20, Me.Button2, Me.Button8)
        LayOut(Me.XtraTabPage3, Me.rdoArray, Me.rdoSurea, Me.mtxtTimeStart_Surea, Me.mtxtTimeStart_Cash, Me.cmbServiceChargePercentageToApply, Me.mtxtTimeEnd_Cash, Me.mtxtTimeEnd_Surea, Me.chkPostAfterClosing, Me.chkDenyIfBalanceNegative, Me.chkPurchaseDiscountWarning, Me.cmbVATFraction, Me.chkRoundFractions, Me.cmbRoundFractions, Me.lblAnubanfie, Me.chkResetResolution, Me.colorUnderline, Me.chkColoredTask, Me.rdoInch, Me.chkPayrollClosedAfter, Me.chkPayrollClosedBefore, Me.rdoCM, Me.chkConfirmEditing, Me.rdoCurrentBranchOnly, Me.rdoAllBranches, Me.chkWarnUnCheckedInventory, Me.chkAllowChangeHere, Me.chkShowInAllBranches, Me.chkBigLogo, Me.chkSmallLogo, Me.txtFontSizeForDNotesAndItems, Me.txtPromisLength, Me.rdoForPrinting, Me.txtAddress, Me.txtTel01, Me.txtTaxID, Me.chkEnableCard, Me.dtpCardExpirydate, Me.dtpCardPurchaseDate, Me.chkActivateCard, Me.chkBarcodeSerial, Me.chkMinialBarcode, Me.dtPLfrom20, Me.dtPLto20, Me.dtPLfrom220, Me.dtPLto220, Me.txtpraClinicName, Me.cbdaymon20, Me.cbdaytue20, Me.cbdaywed20, Me.cbdaythu20, Me.cbdayfri20, Me.cbdaysat20, Me.cbdaysun20, Me.chk20recare, Me.chk20shc, Me.cbdrawmin20, Me.chkdrawmin01_20, Me.cbagechild20, Me.chkdrawmin02_20, Me.txtdrawinfo20, Me.rddrawtype1_20, Me.rddrawtype2_20, Me.chkhctype20, Me.chklimitperhc20, Me.pbcolor20, Me.rdpl3020, Me.rdpl1520, Me.rdpl2020, Me.ssrangefrom20, Me.sstimestart20, Me.rdminute20, Me.rdnamesplityes20, Me.rdnamesplitno20, Me.chklisttodrfilter_filter20, Me.chkdblclk20stockmgmt_open, Me.chkdblclk20stockmgmt_filef9, Me.cblisttodrcurrentdate20, Me.chkenablestock20, Me.chksendstockup20, Me.chk20bloodping_bloodtest, Me.txt20bloodping_remark, Me.chk20bloodping_blooddraw, Me.txtinfo20_1, Me.txtinfo20_2, Me.rdoption20_yes, Me.rdoption20_no, Me.txtinfo20_3, Me.txtinfo20_4, Me.chkexport2xls_num, Me.chkflag20, Me.chkenable20updater, Me.dtp20updatestamp, Me.dtp20updatestamp2, Me.chkexport2xls_wi)
        Me.XtraTabControl1.Size = New System.Drawing.Size(860, 420)
        Me.XtraTabControl1.TabPages.AddRange(New System.Windows.Forms.TabPage() {Me.XtraTabPage2, Me.XtraTabPage3})
        LayOut(Me.tabGeneral, Me.grpBusinessType, Me.grpServer, Me.grpUser, Me.grpCustomerNumbers, Me.gcUserDefined, Me.gcSpellchecker, Me.gcCompanyAddress, Me.gcCanadianPostalCodes, Me.GroupControl5, Me.XtraTabControl1)
        LayOut(Me.tabAppointments, Me.grpAppointmentGridLayout, Me.grpCustomWeek, Me.gcAppointmentCategories, Me.gcAppointmentOptions, Me.gcApptStatusFlags)
        LayOut(Me.tabFiles, Me.gcNotes, Me.GroupControl1, Me.chkConsolidation, Me.btnConsolidationSelect, Me.txtConsolidationFolder, Me.txtConsolidationCode, Me.txtConsolidationInsuranceName, Me.txtConsolidationInsuranceAddress, Me.txtConsolidationMobileFrom, Me.txtConsolidationMobileTo, Me.txtConsolidationReference, Me.txtConsolidationArea, Me.txtConsolidationOutput, Me.chkAutoBackup, Me.btnBackupSelect, Me.txtBackupFolder)
        LayOut(Me.tabEmailOptions, Me.gcEmailOptions, Me.gcEmailSettings)
        LayOut(Me.tabActivationCode, Me.Label23, Me.txtProgramLicense, Me.btnEnable, Me.btnSerialNumber, Me.gcLicenses)
        LayOut(Me.tabDatabase, Me.Label37, Me.txtDatabaseWorkstation, Me.ckShowDatabaseWindowOnly, Me.txtSystemName, Me.txtRingTime, Me.txtStamp, Me.txtMaxResults, Me.txtLetterTitle, Me.txtLetterBody, Me.txtSearchResults, Me.txtRoomName, Me.txtDateFormat, Me.mskSessionStart, Me.mskSessionLength, Me.chkFocusOnCalendar, Me.teStartup, Me.txtDisplayName, Me.txtRoomCols, Me.teTrackingInterval, Me.txtDBID, Me.txtUserID, Me.txtFolderPath, Me.txtDBPassword, Me.chkCheck, Me.txtMobileAlert, Me.txtSearchPath, Me.chkDoctor, Me.chkDisableInsurance, Me.cbGridInterval, Me.cbGridDefaultView, Me.txtDefaultNo, Me.txtDefAccNo, Me.btnResetStudies, Me.chkSchedule, Me.btnChangeSchedule, Me.btnDBInfo, Me.chkTestExpiry, Me.btnTestExpiry, Me.lblProgress)
        LayOut(Me.tabNoteSignature, Me.Label53, Me.txtArchivalIPDCopiesFolder, Me.cmdArchivalIPDCopiesFolder, Me.cmdArchivalNotesFolder, Me.clUnderlinedHeaderColor, Me.lblAssignedStaff_DailyNoteCalendarLink, Me.cmbAssignedStaffRef_DailyNoteCalendarLink, Me.lblReadingOrder_DailyNoteCalendarLink, Me.cmbReadingOrder_DailyNoteCalendarLink, Me.txtDailyNoteCalendarLink, Me.cmdDailyNoteCalendarLink, Me.cmdSettingsDNC_Link, Me.chkUseVerinoteFileNumber, Me.chkAllowTestingServerConnection, Me.chkAutoCorrectOnNoteEditForm, Me.grpNotesFrom, Me.grpNoteSignatureSource, Me.grpNoteSigEntry, Me.grpNoteWizard, Me.grpCompleteDate)
        Me.tabOptions.TabPages.AddRange(New System.Windows.Forms.TabPage() {Me.tabGeneral, Me.tabAppointments, Me.tabFiles, Me.tabEmailOptions, Me.tabActivationCode, Me.tabDatabase, Me.tabNoteSignature})
        Me.tabOptions.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tabOptions.Location = New System.Drawing.Point(0, 0)
        Me.tabOptions.Size = New System.Drawing.Size(900, 560)
        Me.btnUpdate.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btnUpdate.Location = New System.Drawing.Point(700, 568)
        Me.btnUpdate.Size = New System.Drawing.Size(90, 30)
        Me.btnUpdate.Text = "&OK"
        Me.btnCancel.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(800, 568)
        Me.btnCancel.Size = New System.Drawing.Size(90, 30)
        Me.btnCancel.Text = "&Close"
        '
        'frmOptions
        '
        Me.AcceptButton = Me.btnUpdate
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(900, 606)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.tabOptions, Me.btnUpdate, Me.btnCancel})
        Me.Name = "frmOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub

    ''' <summary>
    ''' Places the children in the order given, in rows of 210-pixel cells; group boxes, grids and tab
    ''' controls take a whole row. A group box is then sized to hold its children and a tab page
    ''' scrolls. Buttons, check boxes, option buttons, named labels and groups that have no text are
    ''' captioned from their names: ckUserMustLogin shows "User Must Login".
    ''' </summary>
    Private Shared Sub LayOut(ByVal parent As Control, ByVal ParamArray children() As Control)
        Const cell As Integer = 210, rowHeight As Integer = 28, width As Integer = 4 * cell
        Dim x As Integer = 8
        Dim y As Integer = If(TypeOf parent Is GroupBox, 24, 8)
        For Each c As Control In children
            Dim whole As Boolean = TypeOf c Is GroupBox OrElse TypeOf c Is DataGridView OrElse TypeOf c Is TabControl
            If x > 8 AndAlso (whole OrElse x + cell > width) Then x = 8 : y += rowHeight
            If c.Text = "" AndAlso (TypeOf c Is ButtonBase OrElse TypeOf c Is GroupBox OrElse
                (TypeOf c Is Label AndAlso Not System.Text.RegularExpressions.Regex.IsMatch(c.Name, "^Label(Control)?\d+$"))) Then
                Dim s As String = c.Name.TrimStart("abcdefghijklmnopqrstuvwxyz".ToCharArray())
                c.Text = System.Text.RegularExpressions.Regex.Replace(If(s = "", c.Name, s), "(?<=[a-z])(?=[A-Z])", " ")
            End If
            c.Location = New Point(x, y)
            If whole Then
                If TypeOf c Is DataGridView Then c.Size = New Size(width - 16, 150)
                If TypeOf c Is TabControl Then c.Width = width
                y += c.Height + 6
            Else
                c.Size = New Size(cell - 10, 22)
                x += cell
            End If
        Next
        parent.Controls.AddRange(children)
        If x > 8 Then y += rowHeight
        If TypeOf parent Is GroupBox Then parent.Size = New Size(width, y + 4)
        If TypeOf parent Is TabPage Then CType(parent, TabPage).AutoScroll = True
    End Sub

    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage3 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents gbDashboard As DevExpress.XtraEditors.GroupControl
    Friend WithEvents radDashboardStandard As System.Windows.Forms.RadioButton
    Friend WithEvents radDashboardEnhanced As System.Windows.Forms.RadioButton
    Friend WithEvents gbTelecom As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents dtpTelecomFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpTelecomTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmbCloseFeeOption As System.Windows.Forms.ComboBox
    Friend WithEvents GroupControl14 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents chkResetScheduleOnStart As System.Windows.Forms.CheckBox
    Friend WithEvents chkAmortizeJE As System.Windows.Forms.CheckBox
    Friend WithEvents chkPreBookEmployeeExp As System.Windows.Forms.CheckBox
    Friend WithEvents chkPreBookNonEmployeeExp As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnableCommission As System.Windows.Forms.CheckBox
    Friend WithEvents chkDisplayMasterPolicy As System.Windows.Forms.CheckBox
    Friend WithEvents chkAccountingOption As System.Windows.Forms.CheckBox
    Friend WithEvents txtEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtFullyEarnedDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents gbNPM As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cmbTimeZone As System.Windows.Forms.ComboBox
    Friend WithEvents txtNPMValue As System.Windows.Forms.TextBox
    Friend WithEvents lblNPMValue As System.Windows.Forms.Label
    Friend WithEvents txtNPMText As System.Windows.Forms.TextBox
    Friend WithEvents lblNPMText As System.Windows.Forms.Label
    Friend WithEvents btnNPMApply As System.Windows.Forms.Button
    Friend WithEvents gbLeads As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblLeads As System.Windows.Forms.Label
    Friend WithEvents chkIsDefaultLeadCSRs As System.Windows.Forms.CheckBox
    Friend WithEvents chkLeadOption As System.Windows.Forms.CheckBox
    Friend WithEvents gbProspects As DevExpress.XtraEditors.GroupControl
    Friend WithEvents chkProspectOption As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnProspectApply As System.Windows.Forms.Button
    Friend WithEvents txtProspectPullFromMassMember As System.Windows.Forms.TextBox
    Friend WithEvents lblDateFormat As System.Windows.Forms.Label
    Friend WithEvents cmbDateFormat As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents chkGeneralOption As System.Windows.Forms.CheckBox
    Friend WithEvents cmbGeneralOption As System.Windows.Forms.ComboBox
    Friend WithEvents btnGeneralApply As System.Windows.Forms.Button
    Friend WithEvents lblIncentiveRule As System.Windows.Forms.Label
    Friend WithEvents btnIncentiveRuleEdit As System.Windows.Forms.Button
    Friend WithEvents ToolTip8 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupControl16 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents chkIncentiveOption As System.Windows.Forms.CheckBox
    Friend WithEvents GroupControl20 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents dgvIncentivePlan As System.Windows.Forms.DataGridView
    Friend WithEvents chkOutOfOffice As System.Windows.Forms.CheckBox
    Friend WithEvents txtBody As System.Windows.Forms.TextBox
    Friend WithEvents chkConsolidation As System.Windows.Forms.CheckBox
    Friend WithEvents btnConsolidationSelect As System.Windows.Forms.Button
    Friend WithEvents txtConsolidationFolder As System.Windows.Forms.TextBox
    Friend WithEvents txtConsolidationCode As System.Windows.Forms.TextBox
    Friend WithEvents txtConsolidationInsuranceName As System.Windows.Forms.TextBox
    Friend WithEvents txtConsolidationInsuranceAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtConsolidationMobileFrom As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtConsolidationMobileTo As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtConsolidationReference As System.Windows.Forms.TextBox
    Friend WithEvents txtConsolidationArea As System.Windows.Forms.TextBox
    Friend WithEvents txtConsolidationOutput As System.Windows.Forms.TextBox
    Friend WithEvents chkAutoBackup As System.Windows.Forms.CheckBox
    Friend WithEvents btnBackupSelect As System.Windows.Forms.Button
    Friend WithEvents txtBackupFolder As System.Windows.Forms.TextBox
    Friend WithEvents txtTestEmailAddress As System.Windows.Forms.TextBox
    Friend WithEvents dtPLfrom20 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtPLto20 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtPLfrom220 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtPLto220 As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtpraClinicName As System.Windows.Forms.TextBox
    Friend WithEvents cbdaymon20 As System.Windows.Forms.CheckBox
    Friend WithEvents cbdaytue20 As System.Windows.Forms.CheckBox
    Friend WithEvents cbdaywed20 As System.Windows.Forms.CheckBox
    Friend WithEvents cbdaythu20 As System.Windows.Forms.CheckBox
    Friend WithEvents cbdayfri20 As System.Windows.Forms.CheckBox
    Friend WithEvents cbdaysat20 As System.Windows.Forms.CheckBox
    Friend WithEvents cbdaysun20 As System.Windows.Forms.CheckBox
    Friend WithEvents chk20recare As System.Windows.Forms.CheckBox
    Friend WithEvents chk20shc As System.Windows.Forms.CheckBox
    Friend WithEvents cbdrawmin20 As System.Windows.Forms.ComboBox
    Friend WithEvents chkdrawmin01_20 As System.Windows.Forms.CheckBox
    Friend WithEvents cbagechild20 As System.Windows.Forms.ComboBox
    Friend WithEvents chkdrawmin02_20 As System.Windows.Forms.CheckBox
    Friend WithEvents txtdrawinfo20 As System.Windows.Forms.TextBox
    Friend WithEvents rddrawtype1_20 As System.Windows.Forms.RadioButton
    Friend WithEvents rddrawtype2_20 As System.Windows.Forms.RadioButton
    Friend WithEvents chkhctype20 As System.Windows.Forms.CheckBox
    Friend WithEvents chklimitperhc20 As System.Windows.Forms.CheckBox
    Friend WithEvents pbcolor20 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents rdpl3020 As System.Windows.Forms.RadioButton
    Friend WithEvents rdpl1520 As System.Windows.Forms.RadioButton
    Friend WithEvents rdpl2020 As System.Windows.Forms.RadioButton
    Friend WithEvents ssrangefrom20 As System.Windows.Forms.CheckBox
    Friend WithEvents sstimestart20 As System.Windows.Forms.CheckBox
    Friend WithEvents rdminute20 As System.Windows.Forms.RadioButton
    Friend WithEvents rdnamesplityes20 As System.Windows.Forms.RadioButton
    Friend WithEvents rdnamesplitno20 As System.Windows.Forms.RadioButton
    Friend WithEvents chklisttodrfilter_filter20 As System.Windows.Forms.CheckBox
    Friend WithEvents chkdblclk20stockmgmt_open As System.Windows.Forms.CheckBox
    Friend WithEvents chkdblclk20stockmgmt_filef9 As System.Windows.Forms.CheckBox
    Friend WithEvents cblisttodrcurrentdate20 As System.Windows.Forms.CheckBox
    Friend WithEvents chkenablestock20 As System.Windows.Forms.CheckBox
    Friend WithEvents chksendstockup20 As System.Windows.Forms.CheckBox
    Friend WithEvents chk20bloodping_bloodtest As System.Windows.Forms.CheckBox
    Friend WithEvents txt20bloodping_remark As System.Windows.Forms.TextBox
    Friend WithEvents chk20bloodping_blooddraw As System.Windows.Forms.CheckBox
    Friend WithEvents txtinfo20_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtinfo20_2 As System.Windows.Forms.TextBox
    Friend WithEvents rdoption20_yes As System.Windows.Forms.RadioButton
    Friend WithEvents rdoption20_no As System.Windows.Forms.RadioButton
    Friend WithEvents txtinfo20_3 As System.Windows.Forms.TextBox
    Friend WithEvents txtinfo20_4 As System.Windows.Forms.TextBox
    Friend WithEvents chkexport2xls_num As System.Windows.Forms.CheckBox
    Friend WithEvents chkflag20 As System.Windows.Forms.CheckBox
    Friend WithEvents chkenable20updater As System.Windows.Forms.CheckBox
    Friend WithEvents dtp20updatestamp As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtp20updatestamp2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkexport2xls_wi As System.Windows.Forms.CheckBox
End Class
