Partial Class frmMain
    Inherits System.Windows.Forms.Form

    ' Controls the code parts handle or use under these names and that no other part declares.
    Friend WithEvents mnuQuickClick As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tlMain As DevExpress.XtraTreeList.TreeList
    Friend WithEvents btnQuickClick As System.Windows.Forms.Button
    Friend WithEvents btnNeedNames As System.Windows.Forms.Button
    Friend WithEvents mnuRefreshQuickClick As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtPhoneNumber As System.Windows.Forms.TextBox
    Friend WithEvents tmrTool As System.Windows.Forms.Timer
    Friend WithEvents btnCalendarAppointmentItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiTimeLine As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmsCategory As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnScannerScanner As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barManageSchedule As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barBlackGlossLookAndFeel As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barWhiteGlossLookAndFeel As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barBlueRoyaleAxisLookandFeel As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barTheaterLookAndFeel As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barbtnDailyAttendance As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barbtnGrabLost As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barbtnExcessPayment As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barbtnClaims As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barbtnClaimDetails As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barbtnReport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnClaimSubmitted As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnClaimsPendingDue2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnClaimsPaid As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiAddNewDiagnosisICD9 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiAddNewPrescription As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiListDiagnoses As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiAddNewAllergyCurrentDiagnosis As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiAddNewAllergyPastDiagnosis As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiScanText As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiAddNewDiagnosisCurrentDiagnosis As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiAddNewDiagnosisPastDiagnosis As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiAddNewPrescriptionICD9 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiAddNewProcedureICD9 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuPatientOpportunity As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPatientDoctorsLetters As System.Windows.Forms.Button
    Friend WithEvents cmdPatientLetters As System.Windows.Forms.Button
    Friend WithEvents cmdPrintQueue As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuPrintQueue As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuReportDays As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents AddHeightWeightAppointmentMenuItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnViewHeightWeight As System.Windows.Forms.Button
    Friend WithEvents barFiles As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAssessment As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents LabReportToolStripItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents LabResultsToolStripItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnApprove As System.Windows.Forms.Button
    Friend WithEvents btnDeleteEstimate As System.Windows.Forms.Button
    Friend WithEvents teWebSMSPassword As System.Windows.Forms.TextBox
    Friend WithEvents brThemeEditor As DevExpress.XtraBars.BarButtonItem
    ' Controls the code of frmMain.7, .20, .34, .35 and .40 uses and no part declares.
    Friend WithEvents optDetail1 As System.Windows.Forms.RadioButton
    Friend WithEvents txtDetail01 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail02 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail03 As System.Windows.Forms.TextBox
    Friend WithEvents cboDetail1 As System.Windows.Forms.ComboBox
    Friend WithEvents txtDetail04 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail05 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail06 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail07 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail08 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail09 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail10 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail11 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail12 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail13 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail14 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail15 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail16 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail17 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail18 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail19 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail20 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail21 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail22 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail23 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail24 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail25 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail26 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail27 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail28 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail29 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail30 As System.Windows.Forms.TextBox
    Friend WithEvents cboDetail2 As System.Windows.Forms.ComboBox
    Friend WithEvents txtDetail31 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail32 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail33 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail34 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail35 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail36 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail37 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail38 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail39 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail40 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail41 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail42 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail43 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail44 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail45 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail46 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail47 As System.Windows.Forms.TextBox
    Friend WithEvents optDetail2 As System.Windows.Forms.RadioButton
    Friend WithEvents txtDetail48 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail49 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail50 As System.Windows.Forms.TextBox
    Friend WithEvents chkDetail01 As System.Windows.Forms.CheckBox
    Friend WithEvents txtDetail51 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail52 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail53 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail54 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail55 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail56 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail57 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail58 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail59 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail60 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail61 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail62 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail63 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail64 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail65 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail66 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail67 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail68 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail69 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail70 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail71 As System.Windows.Forms.TextBox
    Friend WithEvents chkDetail02 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDetail03 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDetail04 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDetail05 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDetail06 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDetail07 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDetail08 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDetail09 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDetail10 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDetail11 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDetail12 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDetail13 As System.Windows.Forms.CheckBox
    Friend WithEvents txtDetail72 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail73 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail74 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail75 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail76 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail77 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail78 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail79 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail80 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail81 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail82 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail83 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail84 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail85 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail86 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail87 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail88 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail89 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail90 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail91 As System.Windows.Forms.TextBox
    Friend WithEvents lblPatientAccount As System.Windows.Forms.Label
    Friend WithEvents txtLatestHeightWeight As System.Windows.Forms.TextBox
    Friend WithEvents txtLatestVitals As System.Windows.Forms.TextBox
    Friend WithEvents txtClinicSearch As System.Windows.Forms.TextBox
    Friend WithEvents splMainView As System.Windows.Forms.SplitContainer
    Friend WithEvents navScheduling As System.Windows.Forms.SplitContainer
    Friend WithEvents splPatientInfo As System.Windows.Forms.SplitContainer
    Friend WithEvents cboSearchItem As System.Windows.Forms.ComboBox
    Friend WithEvents txtSurname As System.Windows.Forms.TextBox
    Friend WithEvents txtOtherNames As System.Windows.Forms.TextBox
    Friend WithEvents lblPatientName As System.Windows.Forms.Label
    Friend WithEvents lblPatientAddress As System.Windows.Forms.Label
    Friend WithEvents lblCityStateZip As System.Windows.Forms.Label
    Friend WithEvents lblHomePhone As System.Windows.Forms.Label
    Friend WithEvents tmrAutoHide As System.Windows.Forms.Timer
    Friend WithEvents panelLeft As System.Windows.Forms.SplitContainer
    Friend WithEvents splcPatientInformationMaximized As System.Windows.Forms.SplitContainer
    Friend WithEvents splcPatientInformation As System.Windows.Forms.SplitContainer
    Friend WithEvents chkAutoHidePatientInfo As System.Windows.Forms.CheckBox
    Friend WithEvents HTAbtn As System.Windows.Forms.Button
    Friend WithEvents plcHldrOutstandingBilling As System.Windows.Forms.SplitContainer
    Friend WithEvents plcHldrMain As System.Windows.Forms.SplitContainer
    Friend WithEvents plcHldrPatientBanner As System.Windows.Forms.SplitContainer
    Friend WithEvents btnPatientLedger As System.Windows.Forms.Button
    Friend WithEvents ddlPatientsNotes As System.Windows.Forms.ComboBox
    Friend WithEvents ddlPatients As System.Windows.Forms.ComboBox
    Friend WithEvents DxSkinManager1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents lblLocations As System.Windows.Forms.Label
    Friend WithEvents lblServiceDelivery As System.Windows.Forms.Label
    Friend WithEvents lblProject As System.Windows.Forms.Label
    Friend WithEvents barCheckServiceBooking As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents barFilterDisplay As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents grpServiceDay As DevExpress.XtraEditors.GroupControl
    Friend WithEvents barDateColumn As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents grpDeliveryInformation As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblDeliveryStatus As System.Windows.Forms.Label
    Friend WithEvents cboSelection1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSelection2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSelection3 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSelection4 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSelection5 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSelection6 As System.Windows.Forms.ComboBox
    Friend WithEvents barStaticMissingInvoices As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents tmrCheckSQLConnection As System.Windows.Forms.Timer
    Friend WithEvents txtNo1 As System.Windows.Forms.TextBox
    Friend WithEvents txtNo2 As System.Windows.Forms.TextBox
    Friend WithEvents panelBookingDetails As System.Windows.Forms.Panel
    Friend WithEvents panelPatientDetails As System.Windows.Forms.Panel
    Friend WithEvents panelAppointmentList As System.Windows.Forms.Panel
    Friend WithEvents txtLocationSearch As System.Windows.Forms.TextBox
    Friend WithEvents lblSchedulerOnly As System.Windows.Forms.Label
    Friend WithEvents cboQuickClick As System.Windows.Forms.ComboBox
    Friend WithEvents tabPageScheduler As System.Windows.Forms.TabPage
    Friend WithEvents tabPagePatientDetails As System.Windows.Forms.TabPage
    Friend WithEvents barStaticServiceDelivery As DevExpress.XtraBars.BarStaticItem
    ' Fields that the patient's save, update and history code (frmMain.22, .26-.28, .51) and the
    ' other parts' screens use and no part declares.
    Friend WithEvents lblAge As System.Windows.Forms.Label
    Friend WithEvents lblTemp As System.Windows.Forms.Label
    Friend WithEvents txtCCN1 As System.Windows.Forms.TextBox
    Friend WithEvents txtCCN2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCCN3 As System.Windows.Forms.TextBox
    Friend WithEvents txtCCN4 As System.Windows.Forms.TextBox
    Friend WithEvents txtCCN5 As System.Windows.Forms.TextBox
    Friend WithEvents txtCCN6 As System.Windows.Forms.TextBox
    Friend WithEvents txtCCN7 As System.Windows.Forms.TextBox
    Friend WithEvents txtCCN8 As System.Windows.Forms.TextBox
    Friend WithEvents txtCCN9 As System.Windows.Forms.TextBox
    Friend WithEvents txtCCN10 As System.Windows.Forms.TextBox
    Friend WithEvents txtIptNCCN As System.Windows.Forms.TextBox
    Friend WithEvents txtIptNBen As System.Windows.Forms.TextBox
    Friend WithEvents txtPDesc1 As System.Windows.Forms.TextBox
    Friend WithEvents txtPDesc2 As System.Windows.Forms.TextBox
    Friend WithEvents txtPDesc3 As System.Windows.Forms.TextBox
    Friend WithEvents lblICD10_ As System.Windows.Forms.Label
    Friend WithEvents lblICD10 As System.Windows.Forms.Label
    Friend WithEvents lblP_ICD10 As System.Windows.Forms.Label
    Friend WithEvents lblP_Coding As System.Windows.Forms.Label
    Friend WithEvents lblDateRegistered As System.Windows.Forms.Label
    Friend WithEvents lblDOB As System.Windows.Forms.Label
    Friend WithEvents lblGender As System.Windows.Forms.Label
    Friend WithEvents lblPHP As System.Windows.Forms.Label
    Friend WithEvents lblAdmitted As System.Windows.Forms.Label
    Friend WithEvents lblWarded As System.Windows.Forms.Label
    Friend WithEvents lblFile As System.Windows.Forms.Label
    Friend WithEvents txtDischDiag As System.Windows.Forms.TextBox
    Friend WithEvents txtAftercare As System.Windows.Forms.TextBox
    Friend WithEvents lblManName As System.Windows.Forms.Label
    Friend WithEvents lblDictatedBy As System.Windows.Forms.Label
    Friend WithEvents chkMedLeaveCert As System.Windows.Forms.CheckBox
    Friend WithEvents chkOpenAppointment As System.Windows.Forms.CheckBox
    Friend WithEvents chkManagConsultation As System.Windows.Forms.CheckBox
    Friend WithEvents chkReturnEmergency As System.Windows.Forms.CheckBox
    Friend WithEvents chkCommunityHealth As System.Windows.Forms.CheckBox
    Friend WithEvents chkMedicalOPD As System.Windows.Forms.CheckBox
    Friend WithEvents chkSurgicalOPD As System.Windows.Forms.CheckBox
    Friend WithEvents chkNotForReadmission As System.Windows.Forms.CheckBox
    Friend WithEvents chkRefferedTo As System.Windows.Forms.CheckBox
    Friend WithEvents chkOthers As System.Windows.Forms.CheckBox
    Friend WithEvents txtEFollowupDateMonth As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtEFollowupDateDay As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtEFollowupDateYear As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtEFollowupwDay As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtEFollowupAt As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblEfoMM As System.Windows.Forms.Label
    Friend WithEvents lblEfoDD As System.Windows.Forms.Label
    Friend WithEvents lblEfoYY As System.Windows.Forms.Label
    Friend WithEvents lblAT As System.Windows.Forms.Label
    Friend WithEvents txtDOBDay As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtDOBMonth As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtDOBYear As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtWMonth As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtWDay As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtWYear As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtWWeek As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtEAppointmentRetMonth As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtEAppoiRetday As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtEAppointmentRetYear As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblWHM As System.Windows.Forms.Label
    Friend WithEvents lblWHD As System.Windows.Forms.Label
    Friend WithEvents lblWHY As System.Windows.Forms.Label
    Friend WithEvents lblCommunityHealth As System.Windows.Forms.Label
    Friend WithEvents lblAppointmentRet As System.Windows.Forms.Label
    Friend WithEvents lblDateOfAppointment As System.Windows.Forms.Label
    Friend WithEvents txtPDesc4 As System.Windows.Forms.TextBox
    Friend WithEvents txtHomeMedicines As System.Windows.Forms.TextBox
    Friend WithEvents txtInHosManName As System.Windows.Forms.TextBox
    Friend WithEvents txtInHosManAdd As System.Windows.Forms.TextBox
    Friend WithEvents txtInHosManTel As System.Windows.Forms.TextBox
    Friend WithEvents lblHomeMed As System.Windows.Forms.Label
    Friend WithEvents lblHf As System.Windows.Forms.Label
    Friend WithEvents lblMMCBig As System.Windows.Forms.Label
    Friend WithEvents lblNMMCBig As System.Windows.Forms.Label
    Friend WithEvents lblMD As System.Windows.Forms.Label
    Friend WithEvents chkTBA As System.Windows.Forms.CheckBox
    Friend WithEvents chkInHospital As System.Windows.Forms.CheckBox
    Friend WithEvents txtOtherSpecify As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtTrainName As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblRefferedTo As System.Windows.Forms.Label
    Friend WithEvents lblOthers As System.Windows.Forms.Label
    Friend WithEvents txtHMonth As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtHDay As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblDischarged As System.Windows.Forms.Label
    Friend WithEvents lblM_P_Date As System.Windows.Forms.Label
    Friend WithEvents pnlPrenatal As System.Windows.Forms.Panel
    Friend WithEvents pnlOB As System.Windows.Forms.Panel
    Friend WithEvents pnlFPCXP As System.Windows.Forms.Panel
    Friend WithEvents pnlFPCounseling As System.Windows.Forms.Panel
    Friend WithEvents cmsCampi As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tabPageCampi As System.Windows.Forms.TabPage
    Friend WithEvents cboCampiVisibili As System.Windows.Forms.ComboBox
    Friend WithEvents txtEntry1 As System.Windows.Forms.TextBox
    Friend WithEvents txtEntry2 As System.Windows.Forms.TextBox
    Friend WithEvents txtEntry3 As System.Windows.Forms.TextBox
    Friend WithEvents txtEntry4 As System.Windows.Forms.TextBox
    Friend WithEvents txtEntry5 As System.Windows.Forms.TextBox
    Friend WithEvents txtEntry6 As System.Windows.Forms.TextBox
    Friend WithEvents txtEntry7 As System.Windows.Forms.TextBox
    Friend WithEvents txtEntry8 As System.Windows.Forms.TextBox
    Friend WithEvents txtEntry9 As System.Windows.Forms.TextBox
    Friend WithEvents txtEntry10 As System.Windows.Forms.TextBox
    Friend WithEvents txtEntry11 As System.Windows.Forms.TextBox
    Friend WithEvents txtEntry12 As System.Windows.Forms.TextBox
    Friend WithEvents txtEntry13 As System.Windows.Forms.TextBox
    Friend WithEvents txtEntry14 As System.Windows.Forms.TextBox
    Friend WithEvents txtEntry15 As System.Windows.Forms.TextBox
    Friend WithEvents txtEntry16 As System.Windows.Forms.TextBox
    Friend WithEvents txtEntry17 As System.Windows.Forms.TextBox
    Friend WithEvents chkOption1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOption2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOption3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOption4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOption5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOption6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOption7 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOption8 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOption9 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOption10 As System.Windows.Forms.CheckBox
    Friend WithEvents mtbEntry1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mtbEntry2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mtbEntry3 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mtbEntry4 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mtbEntry5 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mtbEntry6 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mtbEntry7 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mtbEntry8 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mtbEntry9 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mtbEntry10 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mtbEntry11 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mtbEntry12 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mtbEntry13 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mtbEntry14 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mtbEntry15 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents cboUsers As System.Windows.Forms.ComboBox
    Friend WithEvents chkEnabledPerm As System.Windows.Forms.CheckBox
    Friend WithEvents txtEngName As System.Windows.Forms.TextBox
    Friend WithEvents txtENG_FName As System.Windows.Forms.TextBox
    Friend WithEvents txtCusUserID As System.Windows.Forms.TextBox
    Friend WithEvents txtLogins As System.Windows.Forms.TextBox
    Friend WithEvents cboCusOffice As System.Windows.Forms.ComboBox
    Friend WithEvents txtCusOffice As System.Windows.Forms.TextBox
    Friend WithEvents txtCusOfficeCode As System.Windows.Forms.TextBox
    Friend WithEvents txtCusDivision As System.Windows.Forms.TextBox
    Friend WithEvents txtCusDeparment As System.Windows.Forms.TextBox
    Friend WithEvents txtCusSection As System.Windows.Forms.TextBox
    Friend WithEvents txtCusUnit As System.Windows.Forms.TextBox
    Friend WithEvents txtLogPosition As System.Windows.Forms.TextBox
    Friend WithEvents txtCusSuperiorPosition As System.Windows.Forms.TextBox
    Friend WithEvents txtCusSuperior As System.Windows.Forms.TextBox
    Friend WithEvents txtRelationship As System.Windows.Forms.TextBox
    Friend WithEvents txtMartial As System.Windows.Forms.TextBox
    Friend WithEvents txtPassportNo As System.Windows.Forms.TextBox
    Friend WithEvents txtPassportExp As System.Windows.Forms.TextBox
    Friend WithEvents txtPassportPlace As System.Windows.Forms.TextBox
    Friend WithEvents txtPassPort_Country As System.Windows.Forms.TextBox
    Friend WithEvents txtProbation As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalWorking As System.Windows.Forms.TextBox
    Friend WithEvents txtWorkingLocation As System.Windows.Forms.TextBox
    Friend WithEvents txtCountryCode As System.Windows.Forms.TextBox
    Friend WithEvents txtPhoneExt As System.Windows.Forms.TextBox
    Friend WithEvents txtCostCenter As System.Windows.Forms.TextBox
    Friend WithEvents txtEmpTeam As System.Windows.Forms.TextBox
    Friend WithEvents txtCusLevel As System.Windows.Forms.TextBox
    Friend WithEvents txtRemark As System.Windows.Forms.TextBox
    Friend WithEvents txtCusAddresses As System.Windows.Forms.TextBox
    Friend WithEvents txtCusCity As System.Windows.Forms.TextBox
    Friend WithEvents txtBE As System.Windows.Forms.TextBox
    Friend WithEvents cboEng_Office As System.Windows.Forms.ComboBox
    Friend WithEvents txtEng_Office As System.Windows.Forms.TextBox
    Friend WithEvents txtEng_ID As System.Windows.Forms.TextBox
    Friend WithEvents txtEng_Depart As System.Windows.Forms.TextBox
    Friend WithEvents txtEng_EffDate As System.Windows.Forms.TextBox
    Friend WithEvents txtEng_MainKey As System.Windows.Forms.TextBox
    Friend WithEvents txtEng_SuperiorPosit As System.Windows.Forms.TextBox
    Friend WithEvents txtENG_Superior As System.Windows.Forms.TextBox
    Friend WithEvents txtEng_Assistant As System.Windows.Forms.TextBox
    Friend WithEvents txtENG_AssPos As System.Windows.Forms.TextBox
    Friend WithEvents txtEng_Class As System.Windows.Forms.TextBox
    Friend WithEvents txtENG_exper As System.Windows.Forms.TextBox
    Friend WithEvents txtEng_JoinDate As System.Windows.Forms.TextBox
    Friend WithEvents txtEng_EmpType As System.Windows.Forms.TextBox
    Friend WithEvents txtEng_WTROne As System.Windows.Forms.TextBox
    Friend WithEvents txtEng_WTRTow As System.Windows.Forms.TextBox
    Friend WithEvents txtEng_remark As System.Windows.Forms.TextBox
    Friend WithEvents txtLogName As System.Windows.Forms.TextBox
    Friend WithEvents txtProciency_Level As System.Windows.Forms.TextBox
    Friend WithEvents txtDriver_License As System.Windows.Forms.TextBox
    Friend WithEvents txtCompany_ID As System.Windows.Forms.TextBox
    Friend WithEvents txtSubdepartment_ID As System.Windows.Forms.TextBox
    Friend WithEvents txtSite_ID As System.Windows.Forms.TextBox
    Friend WithEvents txtManuntenance_Category As System.Windows.Forms.TextBox
    Friend WithEvents txtWarehouse_ID As System.Windows.Forms.TextBox
    Friend WithEvents txtLabour_Mark As System.Windows.Forms.TextBox
    Friend WithEvents txtCheck_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtCheck_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCheck_3 As System.Windows.Forms.TextBox
    Friend WithEvents txtCheck_4 As System.Windows.Forms.TextBox
    Friend WithEvents txtCheck_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtCheck_6 As System.Windows.Forms.TextBox
    Friend WithEvents txtCheck_7 As System.Windows.Forms.TextBox
    Friend WithEvents txtCheck_8 As System.Windows.Forms.TextBox
    Friend WithEvents txtCheck_9 As System.Windows.Forms.TextBox
    Friend WithEvents txtCheck_10 As System.Windows.Forms.TextBox
    Friend WithEvents txtCheck_11 As System.Windows.Forms.TextBox
    Friend WithEvents txtCheck_12 As System.Windows.Forms.TextBox
    Friend WithEvents txtCheck_13 As System.Windows.Forms.TextBox
    Friend WithEvents txtCheck_14 As System.Windows.Forms.TextBox
    Friend WithEvents txtCheck_15 As System.Windows.Forms.TextBox
    Friend WithEvents txtCheck_16 As System.Windows.Forms.TextBox
    Friend WithEvents chk_IE As System.Windows.Forms.CheckBox
    Friend WithEvents chk_IM As System.Windows.Forms.CheckBox
    Friend WithEvents chk_II As System.Windows.Forms.CheckBox
    Friend WithEvents chk_PriInspector As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ChiInspector As System.Windows.Forms.CheckBox
    Friend WithEvents chk_GS As System.Windows.Forms.CheckBox
    Friend WithEvents chk_NDT As System.Windows.Forms.CheckBox
    Friend WithEvents chk_EChanical As System.Windows.Forms.CheckBox
    Friend WithEvents chk_CHeManager As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ICHeManager As System.Windows.Forms.CheckBox
    Friend WithEvents chk_IK As System.Windows.Forms.CheckBox
    Friend WithEvents chk_AO As System.Windows.Forms.CheckBox
    Friend WithEvents txtCarExp As System.Windows.Forms.TextBox
    Friend WithEvents txtCarInsurance As System.Windows.Forms.TextBox
    Friend WithEvents txtCarMTL As System.Windows.Forms.TextBox
    Friend WithEvents txtInsBk As System.Windows.Forms.TextBox
    Friend WithEvents txtLinCSS As System.Windows.Forms.TextBox
    Friend WithEvents txtMTLBk As System.Windows.Forms.TextBox
    Friend WithEvents txtCSSPaid As System.Windows.Forms.TextBox
    Friend WithEvents txtClose_Out As System.Windows.Forms.TextBox
    Friend WithEvents txtLIS As System.Windows.Forms.TextBox
    Friend WithEvents txtPost_Invest As System.Windows.Forms.TextBox
    Friend WithEvents txtMidCom As System.Windows.Forms.TextBox
    Friend WithEvents txtReInves As System.Windows.Forms.TextBox
    Friend WithEvents txtPreAss As System.Windows.Forms.TextBox
    Friend WithEvents txtPrCom As System.Windows.Forms.TextBox
    Friend WithEvents txtMidAss As System.Windows.Forms.TextBox
    Friend WithEvents txtReDuAss As System.Windows.Forms.TextBox
    Friend WithEvents txtPostDu As System.Windows.Forms.TextBox
    Friend WithEvents txtEnDuty As System.Windows.Forms.TextBox
    Friend WithEvents txtExDuty As System.Windows.Forms.TextBox
    Friend WithEvents chxBatchFlag As System.Windows.Forms.CheckBox
    Friend WithEvents tbxProfession As System.Windows.Forms.TextBox
    Friend WithEvents tbxCounselling As System.Windows.Forms.TextBox
    Friend WithEvents tbxCouns As System.Windows.Forms.TextBox
    Friend WithEvents tbxRebate As System.Windows.Forms.TextBox
    Friend WithEvents tbxRebate2 As System.Windows.Forms.TextBox
    Friend WithEvents tbxCostContainmentDB As System.Windows.Forms.TextBox
    Friend WithEvents tbxCostContainmentMOB As System.Windows.Forms.TextBox
    Friend WithEvents tbxReferrer As System.Windows.Forms.TextBox
    Friend WithEvents tbxRefDate As System.Windows.Forms.TextBox
    Friend WithEvents tbxPayment As System.Windows.Forms.TextBox
    Friend WithEvents tbxFundingIPIPIndicator As System.Windows.Forms.TextBox
    Friend WithEvents tbxRedMedNoMedicare As System.Windows.Forms.TextBox
    Friend WithEvents tbxAuthNo As System.Windows.Forms.TextBox
    Friend WithEvents tbxReviewDate As System.Windows.Forms.TextBox
    Friend WithEvents tbxAuthMedicareNo As System.Windows.Forms.TextBox
    Friend WithEvents tbxAuthMedicareExpiry As System.Windows.Forms.TextBox
    Friend WithEvents tbxAuthMedicareIndex As System.Windows.Forms.TextBox
    Friend WithEvents ddlAuthorisationStatus As System.Windows.Forms.ComboBox
    Friend WithEvents tbxDVA As System.Windows.Forms.TextBox
    Friend WithEvents tbxDVANo As System.Windows.Forms.TextBox
    Friend WithEvents tbxDVAIndex As System.Windows.Forms.TextBox
    Friend WithEvents tbxDVAExpiryDate As System.Windows.Forms.TextBox
    Friend WithEvents tbxDVAContact As System.Windows.Forms.TextBox
    Friend WithEvents tbxDVAFirstname As System.Windows.Forms.TextBox
    Friend WithEvents tbxDVALastname As System.Windows.Forms.TextBox
    Friend WithEvents tbxEnteredInLocation As System.Windows.Forms.TextBox
    Friend WithEvents tbxFolderNo As System.Windows.Forms.TextBox
    Friend WithEvents tbxInsCorpClassName As System.Windows.Forms.TextBox
    Friend WithEvents tbxAuthNumber As System.Windows.Forms.TextBox
    Friend WithEvents tbxAuthRefDate As System.Windows.Forms.TextBox
    Friend WithEvents tbxAltRef As System.Windows.Forms.TextBox
    Friend WithEvents tbxWorkCoverNo As System.Windows.Forms.TextBox
    Friend WithEvents tbxWCRefDate As System.Windows.Forms.TextBox
    Friend WithEvents ddlConsultingStatus As System.Windows.Forms.ComboBox
    Friend WithEvents ddlPaymentProfile As System.Windows.Forms.ComboBox
    Friend WithEvents tbxMVANo As System.Windows.Forms.TextBox
    Friend WithEvents tbxMVAExpiryDate As System.Windows.Forms.TextBox
    Friend WithEvents tbxMVAIndex As System.Windows.Forms.TextBox
    Friend WithEvents tbxScriptGPLocationID As System.Windows.Forms.TextBox
    Friend WithEvents tbxDOA As System.Windows.Forms.TextBox
    Friend WithEvents tbxAccTime As System.Windows.Forms.TextBox
    Friend WithEvents tbxScriptSpecialist As System.Windows.Forms.TextBox
    Friend WithEvents tbxPrivateHealthFundNumber As System.Windows.Forms.TextBox
    Friend WithEvents chkAtWork As System.Windows.Forms.CheckBox
    Friend WithEvents chkWithoutFault As System.Windows.Forms.CheckBox
    Friend WithEvents chkIsHitAndRun As System.Windows.Forms.CheckBox
    Friend WithEvents tbxPrivateHealthFundExpiry As System.Windows.Forms.TextBox
    Friend WithEvents ddlAccidentCompany As System.Windows.Forms.ComboBox
    Friend WithEvents ddlReferralType As System.Windows.Forms.ComboBox
    Friend WithEvents tbxCorrespondenceAddressLine1 As System.Windows.Forms.TextBox
    Friend WithEvents tbxCorrespondenceAddressLine2 As System.Windows.Forms.TextBox
    Friend WithEvents tbxCorrespondenceSuburb As System.Windows.Forms.TextBox
    Friend WithEvents tbxCorrespondencePostcode As System.Windows.Forms.TextBox
    Friend WithEvents tbxCorrespondenceState As System.Windows.Forms.TextBox
    Friend WithEvents tbxLocationDesc As System.Windows.Forms.TextBox
    Friend WithEvents tbxClientTypeDesc As System.Windows.Forms.TextBox
    Friend WithEvents tbxTypeOfClient As System.Windows.Forms.TextBox
    Friend WithEvents tbxClientType As System.Windows.Forms.TextBox
    Friend WithEvents tbxHistoryScheduled As System.Windows.Forms.TextBox
    Friend WithEvents tbxScheduledLocation As System.Windows.Forms.TextBox
    Friend WithEvents tbxAcceptingCharges As System.Windows.Forms.TextBox
    Friend WithEvents tbxRefFirstname As System.Windows.Forms.TextBox
    Friend WithEvents tbxRefLastname As System.Windows.Forms.TextBox
    Friend WithEvents tbxRefTitle As System.Windows.Forms.TextBox
    Friend WithEvents tbxRefPhone As System.Windows.Forms.TextBox
    Friend WithEvents chkDoNotPhone As System.Windows.Forms.CheckBox
    Friend WithEvents chkDoNotSendAccounts As System.Windows.Forms.CheckBox
    Friend WithEvents chkDoNotSendMarketing As System.Windows.Forms.CheckBox
    Friend WithEvents chkDoNotSendSMS As System.Windows.Forms.CheckBox
    Friend WithEvents chkReceiveMonthlySatisfactionSurvey As System.Windows.Forms.CheckBox
    Friend WithEvents chkIsOHSReferral As System.Windows.Forms.CheckBox
    Friend WithEvents cbxRegardsTo As System.Windows.Forms.CheckBox
    Friend WithEvents chkAtFault As System.Windows.Forms.CheckBox
    Friend WithEvents chkAtFaultAgreed As System.Windows.Forms.CheckBox
    Friend WithEvents chkSettlementReceived As System.Windows.Forms.CheckBox
    Friend WithEvents chkFromQBE As System.Windows.Forms.CheckBox
    Friend WithEvents chkReversal As System.Windows.Forms.CheckBox
    Friend WithEvents tbxDiagnosis As System.Windows.Forms.TextBox
    Friend WithEvents tbxPrognosis As System.Windows.Forms.TextBox
    Friend WithEvents tbxMedicareCardName As System.Windows.Forms.TextBox
    Friend WithEvents tbxDVACardName As System.Windows.Forms.TextBox
    Friend WithEvents tbxACD As System.Windows.Forms.TextBox
    Friend WithEvents tbxACDType As System.Windows.Forms.TextBox
    Friend WithEvents tbxDNRComments As System.Windows.Forms.TextBox
    Friend WithEvents tbxInitialContactDate As System.Windows.Forms.TextBox
    Friend WithEvents tbxApptDate As System.Windows.Forms.TextBox
    Friend WithEvents tbxLastWorkoverCostContainmentDate As System.Windows.Forms.TextBox
    Friend WithEvents tbxDNRDate As System.Windows.Forms.TextBox
    Friend WithEvents tbxACDExpiry As System.Windows.Forms.TextBox
    Friend WithEvents tbxReceivedCompleteFiles As System.Windows.Forms.TextBox
    Friend WithEvents tbxReceivedIncompleteFiles As System.Windows.Forms.TextBox
    Friend WithEvents tbxReceivedMedNotes As System.Windows.Forms.TextBox
    Friend WithEvents tbxRemovedNotes As System.Windows.Forms.TextBox
    Friend WithEvents tbxBrokenAppointment As System.Windows.Forms.TextBox
    Friend WithEvents tbxRescheduledAppointment As System.Windows.Forms.TextBox
    Friend WithEvents cboPL As System.Windows.Forms.ComboBox
    Friend WithEvents chkVA_DOCTORS_EXPIRE As System.Windows.Forms.CheckBox
    Friend WithEvents cboVA_DOCTORS_CODE As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_FIRST_NAME As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_ALPHA_NAME As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_MIDDLE_INIT As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_NAME_SUFFIX As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_NAME_PREFIX As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_LEGAL_NAME As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_ADDRESS_GROUP As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_ADDRESS_1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_ADDRESS_2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_ADDRESS_3 As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_ADDRESS_CITY As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_ADDRESS_ZIP_CODE_5 As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_ADDRESS_ZIP_CODE_4 As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_ADDRESS_PHONE As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_NOTES As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_IMAGE As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_BUSINESS_CARD As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_ADDRESS_STATE As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_ADDRESS_FAX As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_ADDRESS_EMAIL As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_ADDRESS_COUNTY As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_WEBSITE As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_NPI As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_TAX_ID As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_DEF_PAY_TO As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_REF_DOC_TYPE As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_PID_LICENCE As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_CONTACT_FNAME As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_CONTACT_PREFIX As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_CONTACT_SUFFIX As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_CONTACT_MI As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_CONTACT_LNAME As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_CONTACT_PHONE_1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_CONTACT_PHONE_2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_CONTACT_PHONE_3 As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_CONTACT_FAX_1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_CONTACT_FAX_2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_CONTACT_PAGER As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_CONTACT_ALT_1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_CONTACT_ALT_2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_CONTACT_ALT_3 As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_REF_PID_STATE As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_REF_SPECIALTY As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_CONTACT_ALT_4 As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_OMIT_FLAG As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_OMIT_REASON As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_OMIT_DATE As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_REF_DEA As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_REF_SSN As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_BIRTH_DATE As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_AMA_STATUS As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_RESERVED2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_RESERVED4 As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_YEARS_IN_PRACTICE As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_OFF_HRS_CALL_COVERAGE As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_PATIENT_ALTERCATION As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_ANTAGONISTIC_ATTORNEY As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_SUCCESSFUL_TESTIFICATION As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_PLF_INVOLVED As System.Windows.Forms.ComboBox
    Friend WithEvents chkVA_DOCTORS_ALLOPATHIC_OSTEOPATH As System.Windows.Forms.CheckBox
    Friend WithEvents chkVA_DOCTORS_AIRCREW_MEDICAL_CERT As System.Windows.Forms.CheckBox
    Friend WithEvents chkVA_DOCTORS_BARIATRICS As System.Windows.Forms.CheckBox
    Friend WithEvents chkVA_DOCTORS_BOARD_ELIGIBLE As System.Windows.Forms.CheckBox
    Friend WithEvents chkVA_DOCTORS_BOARD_CERTIFIED As System.Windows.Forms.CheckBox
    Friend WithEvents chkVA_DOCTORS_CRIT_CARE_MED As System.Windows.Forms.CheckBox
    Friend WithEvents chkVA_DOCTORS_ELECTROPHYS_MED As System.Windows.Forms.CheckBox
    Friend WithEvents chkVA_DOCTORS_NEURO_STIM_IMPANT As System.Windows.Forms.CheckBox
    Friend WithEvents chkVA_DOCTORS_OMT As System.Windows.Forms.CheckBox
    Friend WithEvents chkVA_DOCTORS_PTSD_IED As System.Windows.Forms.CheckBox
    Friend WithEvents chkVA_DOCTORS_QUALIF_EXAM As System.Windows.Forms.CheckBox
    Friend WithEvents chkVA_DOCTORS_SPORTS_MED As System.Windows.Forms.CheckBox
    Friend WithEvents cboVA_DOCTORS_EMERG_CONTACT_GRP As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_SUPERVISOR As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_MEDICAL_LIABILITY_INSUR As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_EMERG_CONTACT_PHONE As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_CONTACT_PAGER_TYPE As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_HOSPITAL_AFFILIATION As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_LIABILITY_POLICY_NUMBER As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_EMERG_CONTACT_PHONESEC As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_CORP_PROV_STATUS As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_MD_CERT_OTHER_STATE_ANSWER As System.Windows.Forms.ComboBox
    Friend WithEvents dtpVA_DOCTORS_Action_ID As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboVA_DOCTORS_LICENSE_EXP_DATE As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_DEA_EXP_DATE As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_BOARD_CERT_DATE As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_INSUR_EXP_DATE As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_HIRE_DATE As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_TERM_DATE As System.Windows.Forms.ComboBox
    Friend WithEvents cboVA_DOCTORS_CREDENTIAL_DATE As System.Windows.Forms.ComboBox
    Friend WithEvents chkPatientIsStaff As System.Windows.Forms.CheckBox
    Friend WithEvents txtPatientSalutation As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientNickName As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientPreferredName As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientCarer As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientResponsiblePersonSalutation As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientResponsiblePersonFirstName As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientResponsiblePersonSurname As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientResponsiblePersonPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientResponsiblePersonMobile As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientResponsiblePersonEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientChildren As System.Windows.Forms.TextBox
    Friend WithEvents txtF10 As System.Windows.Forms.TextBox
    Friend WithEvents cboPatientClinic As System.Windows.Forms.ComboBox
    Friend WithEvents cboPatientGP As System.Windows.Forms.ComboBox
    Friend WithEvents txtPatientPager As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientEmailDoctor As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientAllergySummary As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientOthersummaryofRisk As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientPatientNotes1 As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientPatientNotes2 As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientPatientNotes3 As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientNext1upcomingtaskitems As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientInitialauditnotes As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientCelebrateddate As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientYounger As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientCopyservice As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientCopybattery As System.Windows.Forms.TextBox
    Friend WithEvents cboPatientSkype1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboPatientSkype2 As System.Windows.Forms.ComboBox
    Friend WithEvents txtPatientTitle2 As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientFirstname2 As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientLastname2 As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientMedication As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientAHSHubCode As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientPersonNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientReference As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientNotes As System.Windows.Forms.TextBox
    Friend WithEvents chkMightRequireDuty As System.Windows.Forms.CheckBox
    Friend WithEvents chkMightRequireCBT As System.Windows.Forms.CheckBox
    Friend WithEvents chkMightRequireRehab As System.Windows.Forms.CheckBox
    Friend WithEvents txtPatientDeletionFirstName As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientDeletionSurname As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientDeletionMiddleName As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientDeletionNickName As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientDeletionPreferredName As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientDeletionKnownAs As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientDeletionNextofKin As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientDeletionEmergencyContact As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientDeletionCarer As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientDeletionResponsiblePersonFirstName As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientDeletionResponsiblePersonSurname As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientDeletionResponsiblePersonPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientDeletionResponsiblePersonMobile As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientDeletionResponsiblePersonEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientDeletionStreet As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientDeletionTown As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientDeletionCounty As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientDeletionPostcode As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientDeletionTelephone As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientDeletionMobile As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientDeletionPager As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientDeletionEmail As System.Windows.Forms.TextBox
    Friend WithEvents chkPatientDeletionItem1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPatientDeletionItem2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPatientDeletionItem3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPatientDeletionItem4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPatientDeletionItem5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPatientDeletionItem6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPatientDeletionItem7 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPatientDeletionItem8 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPatientDeletionItem9 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPatientDeletionItem10 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPatientDeletionItem11 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPatientDeletionItem12 As System.Windows.Forms.CheckBox
    Friend WithEvents txtPatientDeletionReason As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientDeletionStatus As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientDeletionNINO As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientDeletionRehabDetails As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientDeletionNHSNo As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientDeletionGender As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientDeletionAge As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientDeletionItemDate1 As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientDeletionItemDate2 As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientDeletionItemDate3 As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientDeletionItemDate4 As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientDeletionItemDate5 As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientDeletionItemDate6 As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientDeletionItemDate7 As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientDeletionItemDate8 As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientDeletionItemDate9 As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientDeletionItemDate10 As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientDeletionItemDate11 As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientDeletionItemDate12 As System.Windows.Forms.TextBox
    Friend WithEvents chkConfidential As System.Windows.Forms.CheckBox
    Friend WithEvents txtAlternateName As System.Windows.Forms.TextBox
    Friend WithEvents txtMaritalStatus As System.Windows.Forms.TextBox
    Friend WithEvents txtDOD As System.Windows.Forms.TextBox
    Friend WithEvents txtSpouseFirstName As System.Windows.Forms.TextBox
    Friend WithEvents txtSpouseLastName As System.Windows.Forms.TextBox
    Friend WithEvents txtAccessories As System.Windows.Forms.TextBox
    Friend WithEvents txtAllergicTo As System.Windows.Forms.TextBox
    Friend WithEvents txtPolicyGroup As System.Windows.Forms.TextBox
    Friend WithEvents cmbRace As System.Windows.Forms.ComboBox
    Friend WithEvents txtInPatient As System.Windows.Forms.TextBox
    Friend WithEvents txtHeight As System.Windows.Forms.TextBox
    Friend WithEvents txtWeight As System.Windows.Forms.TextBox
    Friend WithEvents txtFloor As System.Windows.Forms.TextBox
    Friend WithEvents txtWard As System.Windows.Forms.TextBox
    Friend WithEvents txtRoom As System.Windows.Forms.TextBox
    Friend WithEvents txtBed As System.Windows.Forms.TextBox
    Friend WithEvents cmbAddress1Format As System.Windows.Forms.ComboBox
    Friend WithEvents cmbAddress2FPCGroupID As System.Windows.Forms.ComboBox
    Friend WithEvents txtAddress1Name As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress1Street3 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress1Street4 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress1Country As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress1Distance As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress1Rate As System.Windows.Forms.TextBox
    Friend WithEvents cmbAddress1Type As System.Windows.Forms.ComboBox
    Friend WithEvents cmbAddress1Region As System.Windows.Forms.ComboBox
    Friend WithEvents txtAddress1IsInPhoneBook As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress1Contact As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress1Website As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress1PhoneBookPriority As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress1PricePaidPriority As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress1WAN As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2Name As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2Street1 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2Street2 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2Street3 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2Street4 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2City As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2State As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2Postcode As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2Country As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2Phone1 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2Phone2 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2Fax As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2Mobile As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2IsInPhoneBook As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2Email As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2WAN As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2Phone3 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2Directions As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2Region As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2Reference As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2Notes As System.Windows.Forms.TextBox
    Friend WithEvents chkPeriod1Active As System.Windows.Forms.CheckBox
    Friend WithEvents chkPeriod2Active As System.Windows.Forms.CheckBox
    Friend WithEvents chkPeriod3Active As System.Windows.Forms.CheckBox
    Friend WithEvents chkPeriod4Active As System.Windows.Forms.CheckBox
    Friend WithEvents chkPeriod5Active As System.Windows.Forms.CheckBox
    Friend WithEvents chkPeriod6Active As System.Windows.Forms.CheckBox
    Friend WithEvents chkPeriod7Active As System.Windows.Forms.CheckBox
    Friend WithEvents chkPeriod8Active As System.Windows.Forms.CheckBox
    Friend WithEvents chkPeriod9Active As System.Windows.Forms.CheckBox
    Friend WithEvents chkPeriod10Active As System.Windows.Forms.CheckBox
    Friend WithEvents chkPeriod11Active As System.Windows.Forms.CheckBox
    Friend WithEvents chkPeriod12Active As System.Windows.Forms.CheckBox
    Friend WithEvents txtNote1 As System.Windows.Forms.TextBox
    Friend WithEvents txtNote2 As System.Windows.Forms.TextBox
    Friend WithEvents txtNote3 As System.Windows.Forms.TextBox
    Friend WithEvents txtNote4 As System.Windows.Forms.TextBox
    Friend WithEvents txtNote5 As System.Windows.Forms.TextBox
    Friend WithEvents txtNote6 As System.Windows.Forms.TextBox
    Friend WithEvents txtNote7 As System.Windows.Forms.TextBox
    Friend WithEvents txtPeriod1Amount As System.Windows.Forms.TextBox
    Friend WithEvents txtPeriod2Amount As System.Windows.Forms.TextBox
    Friend WithEvents txtPeriod3Amount As System.Windows.Forms.TextBox
    Friend WithEvents txtPeriod4Amount As System.Windows.Forms.TextBox
    Friend WithEvents txtPeriod5Amount As System.Windows.Forms.TextBox
    Friend WithEvents txtPeriod6Amount As System.Windows.Forms.TextBox
    Friend WithEvents txtPeriod7Amount As System.Windows.Forms.TextBox
    Friend WithEvents txtPeriod8Amount As System.Windows.Forms.TextBox
    Friend WithEvents txtPeriod9Amount As System.Windows.Forms.TextBox
    Friend WithEvents txtPeriod10Amount As System.Windows.Forms.TextBox
    Friend WithEvents txtPeriod11Amount As System.Windows.Forms.TextBox
    Friend WithEvents txtPeriod12Amount As System.Windows.Forms.TextBox
    Friend WithEvents txtAccountNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtPrefix As System.Windows.Forms.TextBox
    Friend WithEvents txtSuffix As System.Windows.Forms.TextBox
    Friend WithEvents txtNickname As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployerAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployerAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployerPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployerFAXPhone As System.Windows.Forms.TextBox
    Friend WithEvents cboRace As System.Windows.Forms.ComboBox
    Friend WithEvents cboMaritalStatus As System.Windows.Forms.ComboBox
    Friend WithEvents txtGuarantorLastName As System.Windows.Forms.TextBox
    Friend WithEvents txtGuarantorFirstName As System.Windows.Forms.TextBox
    Friend WithEvents txtGuarantorMiddleName As System.Windows.Forms.TextBox
    Friend WithEvents txtGuarantorAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents txtGuarantorAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents txtGuarantorCity As System.Windows.Forms.TextBox
    Friend WithEvents txtGuarantorState As System.Windows.Forms.TextBox
    Friend WithEvents txtGuarantorZIPCode As System.Windows.Forms.TextBox
    Friend WithEvents txtGuarantorPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtGuarantorCellPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtGuarantorEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtGuarantorBirthDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtGuarantorSSN As System.Windows.Forms.TextBox
    Friend WithEvents txtGuarantorEmployer As System.Windows.Forms.TextBox
    Friend WithEvents txtGuarantorOccupation As System.Windows.Forms.TextBox
    Friend WithEvents cboGuarantorRelationship As System.Windows.Forms.ComboBox
    Friend WithEvents cboGuarantorGender As System.Windows.Forms.ComboBox
    Friend WithEvents txtEmergencyLastName As System.Windows.Forms.TextBox
    Friend WithEvents txtEmergencyFirstName As System.Windows.Forms.TextBox
    Friend WithEvents txtEmergencyCellPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtReferredBy As System.Windows.Forms.TextBox
    Friend WithEvents txtPrimaryPhysician As System.Windows.Forms.TextBox
    Friend WithEvents txtMedication1 As System.Windows.Forms.TextBox
    Friend WithEvents txtMedication2 As System.Windows.Forms.TextBox
    Friend WithEvents txtMedication3 As System.Windows.Forms.TextBox
    Friend WithEvents txtMedication4 As System.Windows.Forms.TextBox
    Friend WithEvents txtMedication5 As System.Windows.Forms.TextBox
    Friend WithEvents txtMedication6 As System.Windows.Forms.TextBox
    Friend WithEvents txtMedication7 As System.Windows.Forms.TextBox
    Friend WithEvents txtMedication8 As System.Windows.Forms.TextBox
    Friend WithEvents txtMedication9 As System.Windows.Forms.TextBox
    Friend WithEvents txtMedication10 As System.Windows.Forms.TextBox
    Friend WithEvents txtMedication11 As System.Windows.Forms.TextBox
    Friend WithEvents txtMedication12 As System.Windows.Forms.TextBox
    Friend WithEvents txtMedication13 As System.Windows.Forms.TextBox
    Friend WithEvents txtMedication14 As System.Windows.Forms.TextBox
    Friend WithEvents txtMedication15 As System.Windows.Forms.TextBox
    Friend WithEvents txtMedication16 As System.Windows.Forms.TextBox
    Friend WithEvents txtMedication17 As System.Windows.Forms.TextBox
    Friend WithEvents txtMedication18 As System.Windows.Forms.TextBox
    Friend WithEvents txtMedication19 As System.Windows.Forms.TextBox
    Friend WithEvents txtMedication20 As System.Windows.Forms.TextBox
    Friend WithEvents txtPharmacyName As System.Windows.Forms.TextBox
    Friend WithEvents txtPharmacyPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtAllergy1 As System.Windows.Forms.TextBox
    Friend WithEvents txtAllergy2 As System.Windows.Forms.TextBox
    Friend WithEvents txtAllergy3 As System.Windows.Forms.TextBox
    Friend WithEvents txtAllergy4 As System.Windows.Forms.TextBox
    Friend WithEvents txtAllergy5 As System.Windows.Forms.TextBox
    Friend WithEvents txtAllergy6 As System.Windows.Forms.TextBox
    Friend WithEvents txtAllergy7 As System.Windows.Forms.TextBox
    Friend WithEvents txtConsentDate1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtConsentDate2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtConsentDate3 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtConsentDate4 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtConsentDate5 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtConsentDate6 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtConsentDate7 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtConsentDate8 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtConsentDate9 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtConsentDate10 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtConsentDate11 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtConsentDate12 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents cboMale As System.Windows.Forms.CheckBox
    Friend WithEvents chkConsent1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkConsent2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkConsent3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkConsent4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkConsent5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkConsent6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkConsent7 As System.Windows.Forms.CheckBox
    Friend WithEvents chkConsent8 As System.Windows.Forms.CheckBox
    Friend WithEvents chkConsent9 As System.Windows.Forms.CheckBox
    Friend WithEvents chkConsent10 As System.Windows.Forms.CheckBox
    Friend WithEvents chkConsent11 As System.Windows.Forms.CheckBox
    Friend WithEvents chkConsent12 As System.Windows.Forms.CheckBox
    Friend WithEvents cmbList As System.Windows.Forms.ComboBox
    Friend WithEvents txtPost2 As System.Windows.Forms.TextBox
    Friend WithEvents txtREGAM_NUM As System.Windows.Forms.TextBox
    Friend WithEvents txtSEC_PERM_DATE As System.Windows.Forms.TextBox
    Friend WithEvents txtDate13 As System.Windows.Forms.TextBox
    Friend WithEvents txtDate14 As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientName As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtCityStateZip As System.Windows.Forms.TextBox
    Friend WithEvents txtCellPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtPhoneOther As System.Windows.Forms.TextBox
    Friend WithEvents txtInsuranceName As System.Windows.Forms.TextBox
    Friend WithEvents txtInsuranceGroup As System.Windows.Forms.TextBox
    Friend WithEvents txtInsurancePolicy As System.Windows.Forms.TextBox
    Friend WithEvents txtInsuranceCoPay As System.Windows.Forms.TextBox
    Friend WithEvents txtInsuranceDeduct As System.Windows.Forms.TextBox
    Friend WithEvents txtDateEntered As System.Windows.Forms.TextBox
    Friend WithEvents txtApptEnteredBy As System.Windows.Forms.TextBox
    Friend WithEvents txtTransportation As System.Windows.Forms.TextBox
    Friend WithEvents txtTransportationAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtApptType As System.Windows.Forms.TextBox
    Friend WithEvents txtApptStatus As System.Windows.Forms.TextBox
    Friend WithEvents txtApptRemarks As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientRemarks As System.Windows.Forms.TextBox
    Friend WithEvents btnNewPatientFile As System.Windows.Forms.Button
    Friend WithEvents btnNewClinicalNote As System.Windows.Forms.Button
    Friend WithEvents btnPrepareMedication As System.Windows.Forms.Button
    Friend WithEvents btnSurgicalNotes As System.Windows.Forms.Button
    Friend WithEvents btnVisionTests As System.Windows.Forms.Button
    Friend WithEvents btnTestResults As System.Windows.Forms.Button
    Friend WithEvents btnTreatmentReports As System.Windows.Forms.Button
    Friend WithEvents btnContactLenses As System.Windows.Forms.Button
    Friend WithEvents btnPatientMedical As System.Windows.Forms.Button
    Friend WithEvents btnOptometry As System.Windows.Forms.Button
    Friend WithEvents btnOphthalmic As System.Windows.Forms.Button
    Friend WithEvents btnEmergency As System.Windows.Forms.Button
    Friend WithEvents btnStartMedPrep2 As System.Windows.Forms.Button
    Friend WithEvents cboNewPatientList As System.Windows.Forms.ComboBox
    Friend WithEvents txtLoginName As System.Windows.Forms.TextBox
    Friend WithEvents chkCompleted As System.Windows.Forms.CheckBox
    Friend WithEvents txtNewPatListYear As System.Windows.Forms.TextBox
    Friend WithEvents txtNewPatListName As System.Windows.Forms.TextBox
    Friend WithEvents txtNewPatListNote As System.Windows.Forms.TextBox
    Friend WithEvents txtHistory01 As System.Windows.Forms.TextBox
    Friend WithEvents txtHistory02 As System.Windows.Forms.TextBox
    Friend WithEvents txtHistory03 As System.Windows.Forms.TextBox
    Friend WithEvents txtHistory04 As System.Windows.Forms.TextBox
    Friend WithEvents txtHistory05 As System.Windows.Forms.TextBox
    Friend WithEvents txtHistory06 As System.Windows.Forms.TextBox
    Friend WithEvents txtHistory07 As System.Windows.Forms.TextBox
    Friend WithEvents txtHistory08 As System.Windows.Forms.TextBox
    Friend WithEvents txtHistory09 As System.Windows.Forms.TextBox
    Friend WithEvents txtHistory10 As System.Windows.Forms.TextBox
    Friend WithEvents txtHistory11 As System.Windows.Forms.TextBox
    Friend WithEvents txtHistory12 As System.Windows.Forms.TextBox
    Friend WithEvents txtHistoryAmount01 As System.Windows.Forms.TextBox
    Friend WithEvents txtHistory13 As System.Windows.Forms.TextBox
    Friend WithEvents txtHistoryDate01 As System.Windows.Forms.TextBox
    Friend WithEvents txtHistory14 As System.Windows.Forms.TextBox
    Friend WithEvents txtHistory15 As System.Windows.Forms.TextBox
    Friend WithEvents txtHistory16 As System.Windows.Forms.TextBox
    Friend WithEvents txtHistory17 As System.Windows.Forms.TextBox
    Friend WithEvents txtHistory18 As System.Windows.Forms.TextBox
    Friend WithEvents txtHistory19 As System.Windows.Forms.TextBox
    Friend WithEvents cboHistory01 As System.Windows.Forms.ComboBox
    Friend WithEvents cboHistory02 As System.Windows.Forms.ComboBox
    Friend WithEvents txtHistory20 As System.Windows.Forms.TextBox
    Friend WithEvents txtHistory21 As System.Windows.Forms.TextBox
    Friend WithEvents txtHistory22 As System.Windows.Forms.TextBox
    Friend WithEvents txtHistory23 As System.Windows.Forms.TextBox
    Friend WithEvents txtHistory24 As System.Windows.Forms.TextBox
    Friend WithEvents txtHistory25 As System.Windows.Forms.TextBox
    Friend WithEvents txtHistory26 As System.Windows.Forms.TextBox
    Friend WithEvents txtHistory27 As System.Windows.Forms.TextBox
    Friend WithEvents txtHistory28 As System.Windows.Forms.TextBox
    Friend WithEvents txtHistory29 As System.Windows.Forms.TextBox
    Friend WithEvents txtHistory30 As System.Windows.Forms.TextBox
    Friend WithEvents txtHistoryAmount02 As System.Windows.Forms.TextBox
    Friend WithEvents txtHistoryDate02 As System.Windows.Forms.TextBox
    Friend WithEvents txtHistory31 As System.Windows.Forms.TextBox
    Friend WithEvents txtHistory32 As System.Windows.Forms.TextBox
    Friend WithEvents cboHistory03 As System.Windows.Forms.ComboBox
    Friend WithEvents cboHistory04 As System.Windows.Forms.ComboBox
    Friend WithEvents txtHistory33 As System.Windows.Forms.TextBox
    Friend WithEvents txtHistory34 As System.Windows.Forms.TextBox
    Friend WithEvents txtHistory35 As System.Windows.Forms.TextBox
    Friend WithEvents txtHistory36 As System.Windows.Forms.TextBox
    Friend WithEvents txtHistoryNumber01 As System.Windows.Forms.TextBox
    Friend WithEvents txtHistoryNumber02 As System.Windows.Forms.TextBox
    Friend WithEvents txtHistory37 As System.Windows.Forms.TextBox
    Friend WithEvents txtHistory38 As System.Windows.Forms.TextBox
    Friend WithEvents chkHistory01 As System.Windows.Forms.CheckBox
    Friend WithEvents chkHistory02 As System.Windows.Forms.CheckBox
    Friend WithEvents chkHistory03 As System.Windows.Forms.CheckBox
    Friend WithEvents txtHistory39 As System.Windows.Forms.TextBox
    Friend WithEvents cboHistory05 As System.Windows.Forms.ComboBox
    Friend WithEvents cboHistory06 As System.Windows.Forms.ComboBox
    Friend WithEvents txtDetailAmount01 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetailAmount02 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetailAmount03 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetailAmount04 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetailAmount05 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetailAmount06 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetailAmount07 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetailAmount08 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetailAmount09 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetailAmount10 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetailAmount11 As System.Windows.Forms.TextBox
    Friend WithEvents txtDetailAmount12 As System.Windows.Forms.TextBox
    Friend WithEvents txtPrestazioniFisse As System.Windows.Forms.TextBox
    Friend WithEvents lblPrestazioniFisse As System.Windows.Forms.Label
    Friend WithEvents txtSaluteNoRegCA As System.Windows.Forms.TextBox
    Friend WithEvents lblSaluteNoRegCA As System.Windows.Forms.Label
    Friend WithEvents txtSaluteNoRegQR As System.Windows.Forms.TextBox
    Friend WithEvents lblSaluteNoRegQR As System.Windows.Forms.Label
    Friend WithEvents txtOnorario As System.Windows.Forms.TextBox
    Friend WithEvents lblOnorario As System.Windows.Forms.Label
    Friend WithEvents txtCentroRiferimento As System.Windows.Forms.TextBox
    Friend WithEvents lblCentroRiferimento As System.Windows.Forms.Label
    Friend WithEvents txtCausaleInvio As System.Windows.Forms.TextBox
    Friend WithEvents lblCausaleInvio As System.Windows.Forms.Label
    Friend WithEvents txtIndirizzoRifPsicClin As System.Windows.Forms.TextBox
    Friend WithEvents lblIndirizzoRifPsicClin As System.Windows.Forms.Label
    Friend WithEvents txtIndirizzoSalNoReg As System.Windows.Forms.TextBox
    Friend WithEvents lblIndirizzoSalNoReg As System.Windows.Forms.Label
    Friend WithEvents txtIndirizzoCentroRif As System.Windows.Forms.TextBox
    Friend WithEvents lblIndirizzoCentroRif As System.Windows.Forms.Label
    Friend WithEvents txtIndirizzoPatOrg As System.Windows.Forms.TextBox
    Friend WithEvents lblIndirizzoPatOrg As System.Windows.Forms.Label
    Friend WithEvents txtCampo11 As System.Windows.Forms.TextBox
    Friend WithEvents lblCampo11 As System.Windows.Forms.Label
    Friend WithEvents txtCampo12 As System.Windows.Forms.TextBox
    Friend WithEvents lblCampo12 As System.Windows.Forms.Label
    Friend WithEvents txtCampo13 As System.Windows.Forms.TextBox
    Friend WithEvents lblCampo13 As System.Windows.Forms.Label
    Friend WithEvents txtCampo14 As System.Windows.Forms.TextBox
    Friend WithEvents lblCampo14 As System.Windows.Forms.Label
    Friend WithEvents txtCampo15 As System.Windows.Forms.TextBox
    Friend WithEvents lblCampo15 As System.Windows.Forms.Label
    Friend WithEvents txtCampo16 As System.Windows.Forms.TextBox
    Friend WithEvents lblCampo16 As System.Windows.Forms.Label
    Friend WithEvents txtCampo17 As System.Windows.Forms.TextBox
    Friend WithEvents lblCampo17 As System.Windows.Forms.Label
    Friend WithEvents txtCampo18 As System.Windows.Forms.TextBox
    Friend WithEvents lblCampo18 As System.Windows.Forms.Label
    Friend WithEvents txtCampo19 As System.Windows.Forms.TextBox
    Friend WithEvents lblCampo19 As System.Windows.Forms.Label
    Friend WithEvents txtCampo20 As System.Windows.Forms.TextBox
    Friend WithEvents lblCampo20 As System.Windows.Forms.Label
    Friend WithEvents txtCampo21 As System.Windows.Forms.TextBox
    Friend WithEvents lblCampo21 As System.Windows.Forms.Label
    Friend WithEvents txtCampo22 As System.Windows.Forms.TextBox
    Friend WithEvents lblCampo22 As System.Windows.Forms.Label
    Friend WithEvents chkOpzione1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOpzione2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOpzione3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOpzione4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOpzione5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOpzione6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOpzione7 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOpzione8 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOpzione9 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOpzione10 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOpzione11 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOpzione12 As System.Windows.Forms.CheckBox
    Friend WithEvents mskCampo1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblMskCampo1 As System.Windows.Forms.Label
    Friend WithEvents mskCampo2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblMskCampo2 As System.Windows.Forms.Label
    Friend WithEvents mskCampo3 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblMskCampo3 As System.Windows.Forms.Label
    Friend WithEvents mskCampo4 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblMskCampo4 As System.Windows.Forms.Label
    Friend WithEvents mskCampo5 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblMskCampo5 As System.Windows.Forms.Label
    Friend WithEvents mskCampo6 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblMskCampo6 As System.Windows.Forms.Label
    Friend WithEvents mskCampo7 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblMskCampo7 As System.Windows.Forms.Label
    Friend WithEvents mskCampo8 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblMskCampo8 As System.Windows.Forms.Label
    Friend WithEvents mskCampo9 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblMskCampo9 As System.Windows.Forms.Label
    Friend WithEvents mskCampo10 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblMskCampo10 As System.Windows.Forms.Label
    Friend WithEvents mskCampo11 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblMskCampo11 As System.Windows.Forms.Label
    Friend WithEvents mskCampo12 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblMskCampo12 As System.Windows.Forms.Label
    Friend WithEvents mskCampo13 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblMskCampo13 As System.Windows.Forms.Label
    Friend WithEvents mskCampo14 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblMskCampo14 As System.Windows.Forms.Label
    Friend WithEvents mskCampo15 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblMskCampo15 As System.Windows.Forms.Label
    Friend WithEvents mskCampo16 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblMskCampo16 As System.Windows.Forms.Label
    Friend WithEvents mskCampo17 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblMskCampo17 As System.Windows.Forms.Label
    Friend WithEvents mskCampo18 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblMskCampo18 As System.Windows.Forms.Label
    Friend WithEvents mskCampo19 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblMskCampo19 As System.Windows.Forms.Label
    Friend WithEvents ckbEnableAddPob As System.Windows.Forms.CheckBox
    Friend WithEvents ckbEnableEditPob As System.Windows.Forms.CheckBox
    Friend WithEvents ckbEnable_DelPob As System.Windows.Forms.CheckBox
    Friend WithEvents riTestLink As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents chkRedMedIssuedByGP As System.Windows.Forms.CheckBox
    Friend WithEvents gridViewAppointments As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lblfoWD As System.Windows.Forms.Label
    Friend WithEvents lblpCardNo As System.Windows.Forms.Label
    Friend WithEvents lblpDay As System.Windows.Forms.Label
    Friend WithEvents lblpDischargeDiag As System.Windows.Forms.Label
    Friend WithEvents lblpDWW As System.Windows.Forms.Label
    Friend WithEvents lblpMonth As System.Windows.Forms.Label
    Friend WithEvents lblpRMNo As System.Windows.Forms.Label
    Friend WithEvents lblpYear As System.Windows.Forms.Label
    Friend WithEvents adpUserInfo As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents dtsUserInfo As System.Data.DataSet
    Friend WithEvents dtsTempalateUsers As System.Data.DataSet
    Friend WithEvents c312_Create_Date As System.Windows.Forms.TextBox
    Friend WithEvents c312_Release As System.Windows.Forms.TextBox
    Friend WithEvents c312_Resp_Code As System.Windows.Forms.TextBox
    Friend WithEvents CBO_VA_DOCTORS_AMA_STATUS_FROM As System.Windows.Forms.ComboBox
    Friend WithEvents CBO_VA_DOCTORS_AMA_STATUS_TO As System.Windows.Forms.ComboBox
    Friend WithEvents CBO_VA_DOCTORS_CERT_USA_PASS_EXAM_DATE As System.Windows.Forms.ComboBox
    Friend WithEvents CBO_VA_DOCTORS_CLASS1 As System.Windows.Forms.ComboBox
    Friend WithEvents CBO_VA_DOCTORS_IMLC As System.Windows.Forms.ComboBox
    Friend WithEvents CBO_VA_DOCTORS_LEAD As System.Windows.Forms.ComboBox
    Friend WithEvents CBO_VA_DOCTORS_MANUAL_RATE As System.Windows.Forms.ComboBox
    Friend WithEvents CBO_VA_DOCTORS_PERD_DIEM_RATE As System.Windows.Forms.ComboBox
    Friend WithEvents CBO_VA_DOCTORS_VA_MSA_CODE As System.Windows.Forms.ComboBox
    Friend WithEvents UCStateAccreditedBy As System.Windows.Forms.TextBox
    Friend WithEvents dstData As System.Data.DataSet
    Friend WithEvents ep As System.Windows.Forms.ErrorProvider
    Friend WithEvents ProjectInfoErrProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents CDS_ACCT_TXT As System.Windows.Forms.TextBox
    Friend WithEvents SCACZP As System.Windows.Forms.TextBox
    Friend WithEvents SCANAME As System.Windows.Forms.TextBox
    Friend WithEvents SCARECEIVEDATE As System.Windows.Forms.TextBox
    Friend WithEvents SCAREQUESTDATE As System.Windows.Forms.TextBox
    Friend WithEvents AutoComplete1 As System.Windows.Forms.TextBox
    Friend WithEvents adaAvailability As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents dtsAvailability As System.Data.DataSet
    Friend WithEvents scMainSplit As System.Windows.Forms.SplitContainer
    Friend WithEvents radEng_NV As System.Windows.Forms.RadioButton
    Friend WithEvents radEng_U As System.Windows.Forms.RadioButton
    Friend WithEvents radEng_MU As System.Windows.Forms.RadioButton
    Friend WithEvents radEng_GY As System.Windows.Forms.RadioButton
    Friend WithEvents Example As System.Windows.Forms.Label
    ' Used by other forms (Module1, frmScanDocs, frmMailingAddress, frmInsuranceCompany,
    ' frmReferringProvider, frmProviders); the combo boxes after txtSilentMedCallSQL are other
    ' names of the patient panel's combo boxes.
    Friend WithEvents mmt As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents ckd As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents mac As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents ocd As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents oct As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents barheaderAssign As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents cboInsPlan1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboClass As System.Windows.Forms.ComboBox
    Friend WithEvents txtSilentMedCallSQL As System.Windows.Forms.TextBox
    Friend WithEvents cboClinic As System.Windows.Forms.ComboBox
    Friend WithEvents cboAllInsurance As System.Windows.Forms.ComboBox
    Friend WithEvents cboPreferInsurance As System.Windows.Forms.ComboBox
    Friend WithEvents cboReferringProvider1 As System.Windows.Forms.ComboBox
    Friend WithEvents ipReferringProviderDoctorComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents cmbResourceLocations As DevExpress.XtraEditors.ComboBoxEdit

    'Creates the main window: its bars and menus, the calendar, the patient panel and the fields of
    'the other parts. Layout is plain: docked panels, and rows of fields on each tab page.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        ' frmMain.vb
        Me.scMain = New SplitContainer With {.Name = "scMain"}
        Me.Label24 = New Label With {.Name = "Label24"}
        Me.MaskedTextBox8 = New MaskedTextBox With {.Name = "MaskedTextBox8"}
        Me.Label25 = New Label With {.Name = "Label25"}
        Me.MaskedTextBox9 = New MaskedTextBox With {.Name = "MaskedTextBox9"}
        Me.Label26 = New Label With {.Name = "Label26"}
        Me.MaskedTextBox10 = New MaskedTextBox With {.Name = "MaskedTextBox10"}
        Me.Label27 = New Label With {.Name = "Label27"}
        Me.MaskedTextBox11 = New MaskedTextBox With {.Name = "MaskedTextBox11"}
        Me.Label28 = New Label With {.Name = "Label28"}
        Me.ComboBox4 = New ComboBox With {.Name = "ComboBox4"}
        Me.Label29 = New Label With {.Name = "Label29"}
        Me.Label30 = New Label With {.Name = "Label30"}
        Me.MaskedTextBox12 = New MaskedTextBox With {.Name = "MaskedTextBox12"}
        Me.MaskedTextBox13 = New MaskedTextBox With {.Name = "MaskedTextBox13"}
        Me.MaskedTextBox14 = New MaskedTextBox With {.Name = "MaskedTextBox14"}
        Me.ComboBox5 = New ComboBox With {.Name = "ComboBox5"}
        Me.Label31 = New Label With {.Name = "Label31"}
        Me.ComboBox6 = New ComboBox With {.Name = "ComboBox6"}
        Me.TextBox14 = New TextBox With {.Name = "TextBox14"}
        Me.Label32 = New Label With {.Name = "Label32"}
        Me.Label33 = New Label With {.Name = "Label33"}
        Me.TextBox16 = New TextBox With {.Name = "TextBox16"}
        Me.Label34 = New Label With {.Name = "Label34"}
        Me.TextBox17 = New TextBox With {.Name = "TextBox17"}
        Me.Label35 = New Label With {.Name = "Label35"}
        Me.CheckBox2 = New CheckBox With {.Name = "CheckBox2", .Text = "CheckBox2"}
        Me.TextBox18 = New TextBox With {.Name = "TextBox18"}
        Me.TextBox19 = New TextBox With {.Name = "TextBox19"}
        Me.TextBox20 = New TextBox With {.Name = "TextBox20"}
        Me.Label36 = New Label With {.Name = "Label36"}
        Me.Label37 = New Label With {.Name = "Label37"}
        Me.Label38 = New Label With {.Name = "Label38"}
        Me.ToolTip1 = New ToolTip(Me.components)
        Me.cmsUserDefined = New ContextMenuStrip(Me.components) With {.Name = "cmsUserDefined"}
        Me.Remove = New ToolStripMenuItem With {.Name = "Remove", .Text = "Remove"}
        Me.TabOrder = New ToolStripMenuItem With {.Name = "TabOrder", .Text = "Tab Order"}
        Me.ErrorProviderMain = New ErrorProvider(Me.components)
        Me.scSchedule = New SplitContainer With {.Name = "scSchedule"}
        Me.scInfo = New SplitContainer With {.Name = "scInfo"}
        Me.tlMain = New DevExpress.XtraTreeList.TreeList With {.Name = "tlMain", .Size = New System.Drawing.Size(560, 150)}
        Me.tabPatientInformation = New TabControl With {.Name = "tabPatientInformation"}
        Me.tabPatientGeneral = New TabPage With {.Name = "tabPatientGeneral", .Text = "Patient General", .AutoScroll = True}
        Me.txtRemarks = New TextBox With {.Name = "txtRemarks"}
        Me.Label75 = New Label With {.Name = "Label75"}
        Me.btnCancel = New Button With {.Name = "btnCancel", .Text = "Cancel"}
        Me.btnUpdate = New Button With {.Name = "btnUpdate", .Text = "Update"}
        Me.btnReferredBy = New Button With {.Name = "btnReferredBy", .Text = "Referred By"}
        Me.cboReferringProvider = New ComboBox With {.Name = "cboReferringProvider"}
        Me.Label50 = New Label With {.Name = "Label50"}
        Me.cboPatientProvider = New ComboBox With {.Name = "cboPatientProvider"}
        Me.txtPatientNumber = New TextBox With {.Name = "txtPatientNumber"}
        Me.lblPatient = New Label With {.Name = "lblPatient", .Text = "Patient"}
        Me.Label47 = New Label With {.Name = "Label47"}
        Me.txtEmergencyPhone = New MaskedTextBox With {.Name = "txtEmergencyPhone"}
        Me.txtEmergencyContact = New TextBox With {.Name = "txtEmergencyContact"}
        Me.Label46 = New Label With {.Name = "Label46"}
        Me.Label44 = New Label With {.Name = "Label44"}
        Me.txtParentPhone = New MaskedTextBox With {.Name = "txtParentPhone"}
        Me.txtParent = New TextBox With {.Name = "txtParent"}
        Me.Label45 = New Label With {.Name = "Label45"}
        Me.Label43 = New Label With {.Name = "Label43"}
        Me.txtSpousePhone = New MaskedTextBox With {.Name = "txtSpousePhone"}
        Me.txtSpouse = New TextBox With {.Name = "txtSpouse"}
        Me.Label41 = New Label With {.Name = "Label41"}
        Me.txtEmail = New TextBox With {.Name = "txtEmail"}
        Me.Label42 = New Label With {.Name = "Label42"}
        Me.Label40 = New Label With {.Name = "Label40"}
        Me.Label39 = New Label With {.Name = "Label39"}
        Me.txtWorkExtension = New TextBox With {.Name = "txtWorkExtension"}
        Me.Label23 = New Label With {.Name = "Label23"}
        Me.txtOPhone = New MaskedTextBox With {.Name = "txtOPhone"}
        Me.Label22 = New Label With {.Name = "Label22"}
        Me.txtFax = New MaskedTextBox With {.Name = "txtFax"}
        Me.Label21 = New Label With {.Name = "Label21"}
        Me.txtWPhone = New MaskedTextBox With {.Name = "txtWPhone"}
        Me.Label20 = New Label With {.Name = "Label20"}
        Me.txtCPhone = New MaskedTextBox With {.Name = "txtCPhone"}
        Me.cboGender = New ComboBox With {.Name = "cboGender"}
        Me.txtDOB = New MaskedTextBox With {.Name = "txtDOB"}
        Me.txtSSN = New MaskedTextBox With {.Name = "txtSSN"}
        Me.txtHPhone = New MaskedTextBox With {.Name = "txtHPhone"}
        Me.cboPatientCity = New ComboBox With {.Name = "cboPatientCity"}
        Me.txtPatientState = New TextBox With {.Name = "txtPatientState"}
        Me.txtApt = New TextBox With {.Name = "txtApt"}
        Me.txtAddress = New TextBox With {.Name = "txtAddress"}
        Me.ckActive = New CheckBox With {.Name = "ckActive", .Text = "Active"}
        Me.txtLastName = New TextBox With {.Name = "txtLastName"}
        Me.txtMI = New TextBox With {.Name = "txtMI"}
        Me.txtFirstName = New TextBox With {.Name = "txtFirstName"}
        Me.tabPatientExtended = New TabPage With {.Name = "tabPatientExtended", .Text = "Patient Extended", .AutoScroll = True}
        Me.btnCancel2 = New Button With {.Name = "btnCancel2", .Text = "Cancel 2"}
        Me.btnUpdate2 = New Button With {.Name = "btnUpdate2", .Text = "Update 2"}
        Me.GroupBox3 = New GroupBox With {.Name = "GroupBox3", .Text = "GroupBox3"}
        Me.txtInsuranceRemarks = New TextBox With {.Name = "txtInsuranceRemarks"}
        Me.Label76 = New Label With {.Name = "Label76"}
        Me.btnInsuranceCompany = New Button With {.Name = "btnInsuranceCompany", .Text = "Insurance Company"}
        Me.txtDeductable = New TextBox With {.Name = "txtDeductable"}
        Me.Label74 = New Label With {.Name = "Label74"}
        Me.txtCoPay = New TextBox With {.Name = "txtCoPay"}
        Me.Label73 = New Label With {.Name = "Label73"}
        Me.Label72 = New Label With {.Name = "Label72"}
        Me.Label71 = New Label With {.Name = "Label71"}
        Me.txtSecondaryInsurancePolicy = New TextBox With {.Name = "txtSecondaryInsurancePolicy"}
        Me.Label68 = New Label With {.Name = "Label68"}
        Me.txtSecondaryInsuranceGroup = New TextBox With {.Name = "txtSecondaryInsuranceGroup"}
        Me.Label69 = New Label With {.Name = "Label69"}
        Me.cboSecondaryInsuranceCompany = New ComboBox With {.Name = "cboSecondaryInsuranceCompany"}
        Me.Label70 = New Label With {.Name = "Label70"}
        Me.txtPrimaryInsurancePolicy = New TextBox With {.Name = "txtPrimaryInsurancePolicy"}
        Me.Label65 = New Label With {.Name = "Label65"}
        Me.txtPrimaryInsuranceGroup = New TextBox With {.Name = "txtPrimaryInsuranceGroup"}
        Me.Label64 = New Label With {.Name = "Label64"}
        Me.cboPrimaryInsuranceCompany = New ComboBox With {.Name = "cboPrimaryInsuranceCompany"}
        Me.cboInsPlan1 = New ComboBox With {.Name = "cboInsPlan1"}
        Me.cboClass = New ComboBox With {.Name = "cboClass"}
        Me.txtSilentMedCallSQL = New TextBox With {.Name = "txtSilentMedCallSQL", .ReadOnly = True}
        Me.Label63 = New Label With {.Name = "Label63"}
        Me.GroupBox2 = New GroupBox With {.Name = "GroupBox2", .Text = "GroupBox2"}
        Me.optOther = New RadioButton With {.Name = "optOther", .Text = "Other"}
        Me.optSpouse = New RadioButton With {.Name = "optSpouse", .Text = "Spouse"}
        Me.optChild = New RadioButton With {.Name = "optChild", .Text = "Child"}
        Me.optSelf = New RadioButton With {.Name = "optSelf", .Text = "Self"}
        Me.cboInsuredGender = New ComboBox With {.Name = "cboInsuredGender"}
        Me.Label66 = New Label With {.Name = "Label66"}
        Me.Label67 = New Label With {.Name = "Label67"}
        Me.txtInsuredDOB = New MaskedTextBox With {.Name = "txtInsuredDOB"}
        Me.txtInsuredID = New TextBox With {.Name = "txtInsuredID"}
        Me.Label62 = New Label With {.Name = "Label62"}
        Me.Label61 = New Label With {.Name = "Label61"}
        Me.txtInsuredSSN = New MaskedTextBox With {.Name = "txtInsuredSSN"}
        Me.Label59 = New Label With {.Name = "Label59"}
        Me.txtInsuredCPhone = New MaskedTextBox With {.Name = "txtInsuredCPhone"}
        Me.Label60 = New Label With {.Name = "Label60"}
        Me.txtInsuredHPhone = New MaskedTextBox With {.Name = "txtInsuredHPhone"}
        Me.cboInsuredCity = New ComboBox With {.Name = "cboInsuredCity"}
        Me.txtInsuredState = New TextBox With {.Name = "txtInsuredState"}
        Me.Label52 = New Label With {.Name = "Label52"}
        Me.Label53 = New Label With {.Name = "Label53"}
        Me.txtInsuredApt = New TextBox With {.Name = "txtInsuredApt"}
        Me.Label54 = New Label With {.Name = "Label54"}
        Me.txtInsuredAddress = New TextBox With {.Name = "txtInsuredAddress"}
        Me.Label55 = New Label With {.Name = "Label55"}
        Me.txtInsuredLastName = New TextBox With {.Name = "txtInsuredLastName"}
        Me.txtInsuredMI = New TextBox With {.Name = "txtInsuredMI"}
        Me.txtInsuredFirstName = New TextBox With {.Name = "txtInsuredFirstName"}
        Me.Label56 = New Label With {.Name = "Label56"}
        Me.Label57 = New Label With {.Name = "Label57"}
        Me.Label58 = New Label With {.Name = "Label58"}
        Me.tabUserDefined = New TabPage With {.Name = "tabUserDefined", .Text = "User Defined", .AutoScroll = True}
        Me.btnCancel3 = New Button With {.Name = "btnCancel3", .Text = "Cancel 3"}
        Me.btnUpdate3 = New Button With {.Name = "btnUpdate3", .Text = "Update 3"}
        Me.btnSaveLayout = New Button With {.Name = "btnSaveLayout", .Text = "Save Layout"}
        Me.LblPh5 = New Label With {.Name = "LblPh5", .Text = "Lbl Ph 5"}
        Me.txtPhUD5 = New MaskedTextBox With {.Name = "txtPhUD5"}
        Me.LblPh4 = New Label With {.Name = "LblPh4", .Text = "Lbl Ph 4"}
        Me.ckUD2 = New CheckBox With {.Name = "ckUD2", .Text = "UD2"}
        Me.ckUD1 = New CheckBox With {.Name = "ckUD1", .Text = "UD1"}
        Me.lblDate10 = New Label With {.Name = "lblDate10", .Text = "Date 10"}
        Me.dteUD10 = New MaskedTextBox With {.Name = "dteUD10"}
        Me.lblDate9 = New Label With {.Name = "lblDate9", .Text = "Date 9"}
        Me.dteUD9 = New MaskedTextBox With {.Name = "dteUD9"}
        Me.lblDate8 = New Label With {.Name = "lblDate8", .Text = "Date 8"}
        Me.dteUD8 = New MaskedTextBox With {.Name = "dteUD8"}
        Me.lblDate7 = New Label With {.Name = "lblDate7", .Text = "Date 7"}
        Me.dteUD7 = New MaskedTextBox With {.Name = "dteUD7"}
        Me.lblDate6 = New Label With {.Name = "lblDate6", .Text = "Date 6"}
        Me.dteUD6 = New MaskedTextBox With {.Name = "dteUD6"}
        Me.lblDate5 = New Label With {.Name = "lblDate5", .Text = "Date 5"}
        Me.dteUD5 = New MaskedTextBox With {.Name = "dteUD5"}
        Me.lblDate4 = New Label With {.Name = "lblDate4", .Text = "Date 4"}
        Me.dteUD4 = New MaskedTextBox With {.Name = "dteUD4"}
        Me.lblDate3 = New Label With {.Name = "lblDate3", .Text = "Date 3"}
        Me.dteUD3 = New MaskedTextBox With {.Name = "dteUD3"}
        Me.lblDate2 = New Label With {.Name = "lblDate2", .Text = "Date 2"}
        Me.dteUD2 = New MaskedTextBox With {.Name = "dteUD2"}
        Me.lblBigUD2 = New Label With {.Name = "lblBigUD2", .Text = "Big UD2"}
        Me.txtBigUD2 = New TextBox With {.Name = "txtBigUD2"}
        Me.lblBigUD1 = New Label With {.Name = "lblBigUD1", .Text = "Big UD1"}
        Me.txtBigUD1 = New TextBox With {.Name = "txtBigUD1"}
        Me.lblDate1 = New Label With {.Name = "lblDate1", .Text = "Date 1"}
        Me.dteUD1 = New MaskedTextBox With {.Name = "dteUD1"}
        Me.txtUD15 = New TextBox With {.Name = "txtUD15"}
        Me.lblUD15 = New Label With {.Name = "lblUD15", .Text = "UD15"}
        Me.txtUD14 = New TextBox With {.Name = "txtUD14"}
        Me.lblUD14 = New Label With {.Name = "lblUD14", .Text = "UD14"}
        Me.txtUD13 = New TextBox With {.Name = "txtUD13"}
        Me.lblUD13 = New Label With {.Name = "lblUD13", .Text = "UD13"}
        Me.txtUD12 = New TextBox With {.Name = "txtUD12"}
        Me.lblUD12 = New Label With {.Name = "lblUD12", .Text = "UD12"}
        Me.txtUD11 = New TextBox With {.Name = "txtUD11"}
        Me.lblUD11 = New Label With {.Name = "lblUD11", .Text = "UD11"}
        Me.txtUD10 = New TextBox With {.Name = "txtUD10"}
        Me.lblUD10 = New Label With {.Name = "lblUD10", .Text = "UD10"}
        Me.txtUD9 = New TextBox With {.Name = "txtUD9"}
        Me.lblUD9 = New Label With {.Name = "lblUD9", .Text = "UD9"}
        Me.txtUD8 = New TextBox With {.Name = "txtUD8"}
        Me.lblUD8 = New Label With {.Name = "lblUD8", .Text = "UD8"}
        Me.txtUD7 = New TextBox With {.Name = "txtUD7"}
        Me.lblUD7 = New Label With {.Name = "lblUD7", .Text = "UD7"}
        Me.txtUD6 = New TextBox With {.Name = "txtUD6"}
        Me.lblUD6 = New Label With {.Name = "lblUD6", .Text = "UD6"}
        Me.txtUD5 = New TextBox With {.Name = "txtUD5"}
        Me.lblUD5 = New Label With {.Name = "lblUD5", .Text = "UD5"}
        Me.txtUD4 = New TextBox With {.Name = "txtUD4"}
        Me.lblUD4 = New Label With {.Name = "lblUD4", .Text = "UD4"}
        Me.txtUD3 = New TextBox With {.Name = "txtUD3"}
        Me.lblUD3 = New Label With {.Name = "lblUD3", .Text = "UD3"}
        Me.txtUD2 = New TextBox With {.Name = "txtUD2"}
        Me.lblUD2 = New Label With {.Name = "lblUD2", .Text = "UD2"}
        Me.txtUD1 = New TextBox With {.Name = "txtUD1"}
        Me.lblUD1 = New Label With {.Name = "lblUD1", .Text = "UD1"}
        Me.cboControlType = New ComboBox With {.Name = "cboControlType", .DropDownStyle = ComboBoxStyle.DropDownList}
        Me.cboControlType.Items.AddRange(New Object() {"Text", "Date", "Phone", "Check Box", "Memo"})
        Me.btnAddControl = New Button With {.Name = "btnAddControl", .Text = "Add Control"}
        Me.dgvSearch = New DataGridView With {.Name = "dgvSearch", .Size = New System.Drawing.Size(560, 150)}
        Me.PatientId = New DataGridViewTextBoxColumn With {.Name = "PatientId"}
        Me.LastName = New DataGridViewTextBoxColumn With {.Name = "LastName"}
        Me.FirstName = New DataGridViewTextBoxColumn With {.Name = "FirstName"}
        Me.Phone = New DataGridViewTextBoxColumn With {.Name = "Phone"}
        Me.Address = New DataGridViewTextBoxColumn With {.Name = "Address"}
        Me.TblProvidersTempBindingSource = New BindingSource(Me.components)
        Me.TblProvidersTempTableAdapter = New Platinum.PlatinumDataSetTableAdapters.tblProvidersTempTableAdapter
        Me.timerCalendar = New Timer(Me.components)
        Me.grpPatient = New DevExpress.XtraEditors.GroupControl With {.Name = "grpPatient", .Text = "Patient"}
        Me.lblQVPatient = New Label With {.Name = "lblQVPatient", .Text = "QV Patient"}
        Me.btnAddPatient = New Button With {.Name = "btnAddPatient", .Text = "Add Patient"}
        Me.btnSearch = New Button With {.Name = "btnSearch", .Text = "Search"}
        Me.txtPhoneSearch = New MaskedTextBox With {.Name = "txtPhoneSearch"}
        Me.optPatientNumber = New RadioButton With {.Name = "optPatientNumber", .Text = "Patient Number"}
        Me.optFirstName = New RadioButton With {.Name = "optFirstName", .Text = "First Name"}
        Me.optPhone = New RadioButton With {.Name = "optPhone", .Text = "Phone"}
        Me.optLastName = New RadioButton With {.Name = "optLastName", .Text = "Last Name"}
        Me.txtNameSearch = New TextBox With {.Name = "txtNameSearch"}
        Me.lblSelectPatient = New Label With {.Name = "lblSelectPatient", .Text = "Select Patient"}
        Me.lblPatientSearch = New Label With {.Name = "lblPatientSearch", .Text = "Patient Search"}
        Me.btnSecondaryInsuranceCompany = New Button With {.Name = "btnSecondaryInsuranceCompany", .Text = "Secondary Insurance Company"}
        Me.lblQVCity = New Label With {.Name = "lblQVCity", .Text = "QV City"}
        Me.lblQVAddress = New Label With {.Name = "lblQVAddress", .Text = "QV Address"}
        Me.lblQVWorkPhone = New Label With {.Name = "lblQVWorkPhone", .Text = "QV Work Phone"}
        Me.lblQVCellPhone = New Label With {.Name = "lblQVCellPhone", .Text = "QV Cell Phone"}
        Me.lblQVHomePhone = New Label With {.Name = "lblQVHomePhone", .Text = "QV Home Phone"}
        Me.lblQVEmail = New Label With {.Name = "lblQVEmail", .Text = "QV Email"}
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl With {.Name = "barDockControlTop"}
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl With {.Name = "barDockControlBottom"}
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl With {.Name = "barDockControlLeft"}
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl With {.Name = "barDockControlRight"}
        Me.ViewSelectorItem3 = New DevExpress.XtraScheduler.UI.ViewSelectorItem With {.Name = "ViewSelectorItem3"}
        Me.ViewNavigator1 = New DevExpress.XtraScheduler.UI.ViewNavigator
        Me.bbViewPatients = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbViewPatients", .Caption = "View Patients"}
        Me.Bar4 = New DevExpress.XtraBars.Bar With {.BarName = "Bar4"}
        Me.mnuFile = New DevExpress.XtraBars.BarSubItem With {.Name = "mnuFile", .Caption = "File"}
        Me.bbTools = New DevExpress.XtraBars.BarSubItem With {.Name = "bbTools", .Caption = "Tools"}
        Me.RepositoryItemResourcesComboBox1 = New DevExpress.XtraScheduler.UI.RepositoryItemResourcesComboBox
        Me.ResourcesPopupCheckedListBoxControl1 = New DevExpress.XtraScheduler.UI.ResourcesPopupCheckedListBoxControl With {.Name = "ResourcesPopupCheckedListBoxControl1"}
        Me.RepositoryItemResourcesComboBox2 = New DevExpress.XtraScheduler.UI.RepositoryItemResourcesComboBox
        Me.bbExit = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbExit", .Caption = "Exit"}
        Me.BarSubItem3 = New DevExpress.XtraBars.BarSubItem With {.Name = "BarSubItem3", .Caption = "BarSubItem3"}
        Me.bbOptions = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbOptions", .Caption = "Options"}
        Me.bbPatientInformation = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbPatientInformation", .Caption = "Patient Information"}
        Me.bbTheme = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbTheme", .Caption = "Theme"}
        Me.bbBlueSky = New DevExpress.XtraBars.BarSubItem With {.Name = "bbBlueSky", .Caption = "Blue Sky"}
        Me.bbPlatinum = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbPlatinum", .Caption = "Platinum"}
        Me.bbLocations = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbLocations", .Caption = "Locations"}
        Me.bbResources = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbResources", .Caption = "Resources"}
        Me.bbUsers = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbUsers", .Caption = "Users"}
        Me.bbReferringResources = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbReferringResources", .Caption = "Referring Resources"}
        Me.bbInsuranceCompanies = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbInsuranceCompanies", .Caption = "Insurance Companies"}
        Me.bbColorsNew = New DevExpress.XtraBars.BarSubItem With {.Name = "bbColorsNew", .Caption = "Colors New"}
        Me.bbColors = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbColors", .Caption = "Colors"}
        Me.bbProviderColors = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbProviderColors", .Caption = "Provider Colors"}
        Me.bbShowDateNav = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbShowDateNav", .Caption = "Show Date Nav"}
        Me.bbThemeColors = New DevExpress.XtraBars.BarSubItem With {.Name = "bbThemeColors", .Caption = "Theme Colors"}
        Me.bbThemeColorBlue = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbThemeColorBlue", .Caption = "Theme Color Blue"}
        Me.bbThemeBlack = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbThemeBlack", .Caption = "Theme Black"}
        Me.Bar2 = New DevExpress.XtraBars.Bar With {.BarName = "Bar2"}
        Me.statusUserName = New DevExpress.XtraBars.BarStaticItem With {.Name = "statusUserName", .Caption = "User Name"}
        Me.statusProgramName = New DevExpress.XtraBars.BarStaticItem With {.Name = "statusProgramName", .Caption = "Program Name"}
        Me.statusVersion = New DevExpress.XtraBars.BarStaticItem With {.Name = "statusVersion", .Caption = "Version"}
        Me.bbReports = New DevExpress.XtraBars.BarSubItem With {.Name = "bbReports", .Caption = "Reports"}
        Me.bbDataTransfer = New DevExpress.XtraBars.BarSubItem With {.Name = "bbDataTransfer", .Caption = "Data Transfer"}
        Me.bbDataExport = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbDataExport", .Caption = "Data Export"}
        Me.sfdExport = New SaveFileDialog With {.Filter = "Text files (*.txt)|*.txt", .FileName = "patients.txt"}
        Me.bbDataImport = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbDataImport", .Caption = "Data Import"}
        Me.bbCalendar = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbCalendar", .Caption = "Calendar"}
        Me.bbRefreshOptions = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbRefreshOptions", .Caption = "Refresh Options"}
        Me.menustripMain = New ContextMenuStrip(Me.components) With {.Name = "menustripMain"}
        Me.ts_cboPatients = New ToolStripComboBox With {.Name = "ts_cboPatients"}
        Me.menustripAppts = New ContextMenuStrip(Me.components) With {.Name = "menustripAppts"}
        Me.ViewPatientInformationToolStripMenuItem = New ToolStripMenuItem With {.Name = "ViewPatientInformationToolStripMenuItem", .Text = "View Patient Information"}
        Me.mnuAppointmentStatus = New ToolStripMenuItem With {.Name = "mnuAppointmentStatus", .Text = "Appointment Status"}
        Me.mnuApptStatus = New DevExpress.XtraBars.BarEditItem With {.Name = "mnuApptStatus", .Caption = "Appt Status"}
        Me.RepositoryItemAppointmentStatus1 = New DevExpress.XtraScheduler.UI.RepositoryItemAppointmentStatus
        Me.RepositoryItemAppointmentLabel2 = New DevExpress.XtraScheduler.UI.RepositoryItemAppointmentLabel
        Me.RepositoryItemAppointmentLabel3 = New DevExpress.XtraScheduler.UI.RepositoryItemAppointmentLabel
        Me.mnuAptStat = New DevExpress.XtraBars.BarEditItem With {.Name = "mnuAptStat", .Caption = "Apt Stat"}
        Me.NoneToolStripMenuItem = New ToolStripMenuItem With {.Name = "NoneToolStripMenuItem", .Text = "None"}
        Me.CancelledToolStripMenuItem = New ToolStripMenuItem With {.Name = "CancelledToolStripMenuItem", .Text = "Cancelled"}
        Me.ConfirmedToolStripMenuItem = New ToolStripMenuItem With {.Name = "ConfirmedToolStripMenuItem", .Text = "Confirmed"}
        Me.KeptToolStripMenuItem = New ToolStripMenuItem With {.Name = "KeptToolStripMenuItem", .Text = "Kept"}
        Me.NoShowToolStripMenuItem = New ToolStripMenuItem With {.Name = "NoShowToolStripMenuItem", .Text = "No Show"}
        Me.AppointmentTypeToolStripMenuItem = New ToolStripMenuItem With {.Name = "AppointmentTypeToolStripMenuItem", .Text = "Appointment Type"}
        Me.ts_cboAppointmentTypes = New ToolStripComboBox With {.Name = "ts_cboAppointmentTypes"}
        Me.OpenAppointmentToolStripMenuItem = New ToolStripMenuItem With {.Name = "OpenAppointmentToolStripMenuItem", .Text = "Open Appointment"}
        Me.DeleteAppointmentToolStripMenuItem = New ToolStripMenuItem With {.Name = "DeleteAppointmentToolStripMenuItem", .Text = "Delete Appointment"}
        Me.SnapshotToolStripMenuItem = New ToolStripMenuItem With {.Name = "SnapshotToolStripMenuItem", .Text = "Snapshot"}
        Me.CompleteToolStripMenuItem = New ToolStripMenuItem With {.Name = "CompleteToolStripMenuItem", .Text = "Complete"}
        Me.ToolStripSeparator1 = New ToolStripSeparator With {.Name = "ToolStripSeparator1"}
        Me.ToolStripSeparator2 = New ToolStripSeparator With {.Name = "ToolStripSeparator2"}
        Me.ReportsToolStripMenuItem = New ToolStripMenuItem With {.Name = "ReportsToolStripMenuItem", .Text = "Reports"}
        Me.ToolStripSeparator3 = New ToolStripSeparator With {.Name = "ToolStripSeparator3"}
        Me.bbPatientStuff = New DevExpress.XtraBars.BarSubItem With {.Name = "bbPatientStuff", .Caption = "Patient Stuff"}
        Me.bbPatientAlerts = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbPatientAlerts", .Caption = "Patient Alerts"}
        Me.bbPatientNotes = New DevExpress.XtraBars.BarSubItem With {.Name = "bbPatientNotes", .Caption = "Patient Notes"}
        Me.bbPatientNotesFreeform = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbPatientNotesFreeform", .Caption = "Patient Notes Freeform"}
        Me.PatientNotesToolStripMenuItem = New ToolStripMenuItem With {.Name = "PatientNotesToolStripMenuItem", .Text = "Patient Notes"}
        Me.mnuPatientNotesBasic = New ToolStripMenuItem With {.Name = "mnuPatientNotesBasic", .Text = "Patient Notes Basic"}
        Me.ToolStripSeparator4 = New ToolStripSeparator With {.Name = "ToolStripSeparator4"}
        Me.bbPatientNotesLegacy = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbPatientNotesLegacy", .Caption = "Patient Notes Legacy"}
        Me.mnuPatientNotesLegacy = New ToolStripMenuItem With {.Name = "mnuPatientNotesLegacy", .Text = "Patient Notes Legacy"}
        Me.mnuScheduleReports = New DevExpress.XtraBars.BarSubItem With {.Name = "mnuScheduleReports", .Caption = "Schedule Reports"}
        Me.mnuPrintScheduleCurrentView = New DevExpress.XtraBars.BarButtonItem With {.Name = "mnuPrintScheduleCurrentView", .Caption = "Print Schedule Current View"}
        Me.mnuScheduleReportDayView = New DevExpress.XtraBars.BarButtonItem With {.Name = "mnuScheduleReportDayView", .Caption = "Schedule Report Day View"}
        Me.mnuScheduleReportWeek = New DevExpress.XtraBars.BarButtonItem With {.Name = "mnuScheduleReportWeek", .Caption = "Schedule Report Week"}
        Me.mnuScheduleReportMonth = New DevExpress.XtraBars.BarButtonItem With {.Name = "mnuScheduleReportMonth", .Caption = "Schedule Report Month"}
        Me.mnuReportCurrentView = New DevExpress.XtraBars.BarButtonItem With {.Name = "mnuReportCurrentView", .Caption = "Report Current View"}
        Me.lblQVOtherPhone = New Label With {.Name = "lblQVOtherPhone", .Text = "QV Other Phone"}
        Me.grpInsurance = New DevExpress.XtraEditors.GroupControl With {.Name = "grpInsurance", .Text = "Insurance"}
        Me.Label79 = New Label With {.Name = "Label79"}
        Me.lblQVInsuranceDeduct = New Label With {.Name = "lblQVInsuranceDeduct", .Text = "QV Insurance Deduct"}
        Me.lblQVInsuranceCoPay = New Label With {.Name = "lblQVInsuranceCoPay", .Text = "QV Insurance Co Pay"}
        Me.Label84 = New Label With {.Name = "Label84"}
        Me.Label85 = New Label With {.Name = "Label85"}
        Me.lblQVInsuranceName = New Label With {.Name = "lblQVInsuranceName", .Text = "QV Insurance Name"}
        Me.lblQVInsuranceGroup = New Label With {.Name = "lblQVInsuranceGroup", .Text = "QV Insurance Group"}
        Me.lblQVInsurancePolicy = New Label With {.Name = "lblQVInsurancePolicy", .Text = "QV Insurance Policy"}
        Me.gcAppointment = New DevExpress.XtraEditors.GroupControl With {.Name = "gcAppointment", .Text = "Appointment"}
        Me.lblQVApptCreatedBy = New Label With {.Name = "lblQVApptCreatedBy", .Text = "QV Appt Created By"}
        Me.lblQVApptTransportation = New Label With {.Name = "lblQVApptTransportation", .Text = "QV Appt Transportation"}
        Me.Label87 = New Label With {.Name = "Label87"}
        Me.Label88 = New Label With {.Name = "Label88"}
        Me.lblQVApptCreatedDate = New Label With {.Name = "lblQVApptCreatedDate", .Text = "QV Appt Created Date"}
        Me.lblQVApptTransportationAddr = New Label With {.Name = "lblQVApptTransportationAddr", .Text = "QV Appt Transportation Addr"}
        Me.lblQVApptStatus = New Label With {.Name = "lblQVApptStatus", .Text = "QV Appt Status"}
        Me.Label77 = New Label With {.Name = "Label77"}
        Me.lblQVApptType = New Label With {.Name = "lblQVApptType", .Text = "QV Appt Type"}
        Me.Label80 = New Label With {.Name = "Label80"}
        Me.txtQVApptRemark = New TextBox With {.Name = "txtQVApptRemark"}
        Me.btnCalendarPin = New Button With {.Name = "btnCalendarPin", .Text = "Calendar Pin"}
        Me.bbThemeAsphalt = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbThemeAsphalt", .Caption = "Theme Asphalt"}
        Me.mnuPatientReports = New DevExpress.XtraBars.BarSubItem With {.Name = "mnuPatientReports", .Caption = "Patient Reports"}
        Me.mnuPatientHeader = New DevExpress.XtraBars.BarButtonItem With {.Name = "mnuPatientHeader", .Caption = "Patient Header"}
        Me.mnuMasterPatientList = New DevExpress.XtraBars.BarButtonItem With {.Name = "mnuMasterPatientList", .Caption = "Master Patient List"}
        Me.btnPin = New Button With {.Name = "btnPin", .Text = "Pin"}
        Me.txtQVPatientRemarks = New TextBox With {.Name = "txtQVPatientRemarks"}
        Me.bbRightSpacer = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbRightSpacer", .Caption = "Right Spacer"}
        Me.bbSpacer1 = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbSpacer1", .Caption = "Spacer 1"}
        Me.bbSpacer2 = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbSpacer2", .Caption = "Spacer 2"}
        Me.bbSpacer3 = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbSpacer3", .Caption = "Spacer 3"}
        Me.bbHelp = New DevExpress.XtraBars.BarSubItem With {.Name = "bbHelp", .Caption = "Help"}
        Me.bbAbout = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbAbout", .Caption = "About"}
        Me.bbThemeBlue2 = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbThemeBlue2", .Caption = "Theme Blue 2"}
        Me.bbThemeCaramel = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbThemeCaramel", .Caption = "Theme Caramel"}
        Me.bbThemeDefault = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbThemeDefault", .Caption = "Theme Default"}
        Me.bbThemeImaginary = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbThemeImaginary", .Caption = "Theme Imaginary"}
        Me.bbThemeLillian = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbThemeLillian", .Caption = "Theme Lillian"}
        Me.bbZipCodes = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbZipCodes", .Caption = "Zip Codes"}
        Me.txtZipCode = New TextBox With {.Name = "txtZipCode"}
        Me.txtZipCodeI = New TextBox With {.Name = "txtZipCodeI"}
        Me.btnAddZipCode = New DevExpress.XtraEditors.SimpleButton With {.Name = "btnAddZipCode", .Text = "Add Zip Code"}
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton With {.Name = "SimpleButton1", .Text = "SimpleButton1"}
        Me.statusAlertCaption = New DevExpress.XtraBars.BarStaticItem With {.Name = "statusAlertCaption", .Caption = "Alert Caption"}
        Me.statusAlertsAppointments = New DevExpress.XtraBars.BarButtonItem With {.Name = "statusAlertsAppointments", .Caption = "Alerts Appointments"}
        Me.statusAlertsPatient = New DevExpress.XtraBars.BarButtonItem With {.Name = "statusAlertsPatient", .Caption = "Alerts Patient"}
        Me.statusAlertsGeneral = New DevExpress.XtraBars.BarButtonItem With {.Name = "statusAlertsGeneral", .Caption = "Alerts General"}
        Me.statusAlertsUser = New DevExpress.XtraBars.BarButtonItem With {.Name = "statusAlertsUser", .Caption = "Alerts User"}
        Me.statusAlertsExpired = New DevExpress.XtraBars.BarButtonItem With {.Name = "statusAlertsExpired", .Caption = "Alerts Expired"}
        Me.txtPatientAlert = New TextBox With {.Name = "txtPatientAlert"}
        Me.lblPatientAlert = New Label With {.Name = "lblPatientAlert", .Text = "Patient Alert"}
        Me.AppointmentHistoryToolStripMenuItem = New ToolStripMenuItem With {.Name = "AppointmentHistoryToolStripMenuItem", .Text = "Appointment History"}
        Me.bbAppointmentHistory = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbAppointmentHistory", .Caption = "Appointment History"}
        Me.PatientAlertsToolStripMenuItem = New ToolStripMenuItem With {.Name = "PatientAlertsToolStripMenuItem", .Text = "Patient Alerts"}
        Me.bbOutOfOffice = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbOutOfOffice", .Caption = "Out Of Office"}
        Me.PatientHeaderToolStripMenuItem = New ToolStripMenuItem With {.Name = "PatientHeaderToolStripMenuItem", .Text = "Patient Header"}
        Me.mnuTodaysApptsAllRpt = New DevExpress.XtraBars.BarButtonItem With {.Name = "mnuTodaysApptsAllRpt", .Caption = "Todays Appts All Rpt"}
        Me.mnuTodaysApptRpts = New DevExpress.XtraBars.BarSubItem With {.Name = "mnuTodaysApptRpts", .Caption = "Todays Appt Rpts"}
        Me.mnuTodaysApptsAll = New DevExpress.XtraBars.BarButtonItem With {.Name = "mnuTodaysApptsAll", .Caption = "Todays Appts All"}
        Me.mnuApptsResourceGrp = New DevExpress.XtraBars.BarButtonItem With {.Name = "mnuApptsResourceGrp", .Caption = "Appts Resource Grp"}
        Me.mnuAllResourceRptPages = New DevExpress.XtraBars.BarButtonItem With {.Name = "mnuAllResourceRptPages", .Caption = "All Resource Rpt Pages"}
        Me.mnuMiscReports = New DevExpress.XtraBars.BarSubItem With {.Name = "mnuMiscReports", .Caption = "Misc Reports"}
        Me.mnuTransMenu = New DevExpress.XtraBars.BarSubItem With {.Name = "mnuTransMenu", .Caption = "Trans Menu"}
        Me.mnuTransAllRes = New DevExpress.XtraBars.BarButtonItem With {.Name = "mnuTransAllRes", .Caption = "Trans All Res"}
        Me.mnuTransPageBreak = New DevExpress.XtraBars.BarButtonItem With {.Name = "mnuTransPageBreak", .Caption = "Trans Page Break"}
        Me.mnuAlertRpts = New DevExpress.XtraBars.BarSubItem With {.Name = "mnuAlertRpts", .Caption = "Alert Rpts"}
        Me.mnuActivePatientAlertsRpt = New DevExpress.XtraBars.BarButtonItem With {.Name = "mnuActivePatientAlertsRpt", .Caption = "Active Patient Alerts Rpt"}
        Me.mnuAppointmentAlerts = New DevExpress.XtraBars.BarButtonItem With {.Name = "mnuAppointmentAlerts", .Caption = "Appointment Alerts"}
        Me.mnuGeneralAlerts = New DevExpress.XtraBars.BarButtonItem With {.Name = "mnuGeneralAlerts", .Caption = "General Alerts"}
        Me.mnuUserAlerts = New DevExpress.XtraBars.BarButtonItem With {.Name = "mnuUserAlerts", .Caption = "User Alerts"}
        Me.ckTeleReminders = New CheckBox With {.Name = "ckTeleReminders", .Text = "Tele Reminders"}
        Me.ckEmailReminders = New CheckBox With {.Name = "ckEmailReminders", .Text = "Email Reminders"}
        Me.ckSMSReminders = New CheckBox With {.Name = "ckSMSReminders", .Text = "SMS Reminders"}
        Me.tabPrescriptions = New TabPage With {.Name = "tabPrescriptions", .Text = "Prescriptions", .AutoScroll = True}
        Me.tabLabs = New TabPage With {.Name = "tabLabs", .Text = "Labs", .AutoScroll = True}
        Me.btnUpdate4 = New Button With {.Name = "btnUpdate4", .Text = "Update 4"}
        Me.Button3 = New Button With {.Name = "Button3", .Text = "Button3"}
        Me.btnUpdate5 = New Button With {.Name = "btnUpdate5", .Text = "Update 5"}
        Me.lblDiagnosis = New DevExpress.XtraEditors.LabelControl With {.Name = "lblDiagnosis", .Text = "Diagnosis"}
        Me.btnAddDiagnosis = New Button With {.Name = "btnAddDiagnosis", .Text = "Add Diagnosis"}
        Me.gcDiagnosis = New DevExpress.XtraGrid.GridControl With {.Name = "gcDiagnosis", .Size = New System.Drawing.Size(560, 150)}
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView With {.Name = "GridView1"}
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView With {.Name = "GridView2"}
        Me.colTransId = New DevExpress.XtraGrid.Columns.GridColumn With {.Name = "colTransId"}
        Me.colDiagnosis = New DevExpress.XtraGrid.Columns.GridColumn With {.Name = "colDiagnosis"}
        Me.colDiagDate = New DevExpress.XtraGrid.Columns.GridColumn With {.Name = "colDiagDate"}
        Me.btnDeleteDiagnosis = New Button With {.Name = "btnDeleteDiagnosis", .Text = "Delete Diagnosis"}
        Me.bbDataCentr = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbDataCentr", .Caption = "Data Centr"}
        Me.bbView = New DevExpress.XtraBars.BarSubItem With {.Name = "bbView", .Caption = "View"}
        Me.bbPatientSideBar = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbPatientSideBar", .Caption = "Patient Side Bar"}
        Me.bbDateNav = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbDateNav", .Caption = "Date Nav"}
        Me.bbViewAlerts = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbViewAlerts", .Caption = "View Alerts"}
        Me.bbDiagnosis = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbDiagnosis", .Caption = "Diagnosis"}
        Me.bbDiagnosis1 = New DevExpress.XtraBars.BarSubItem With {.Name = "bbDiagnosis1", .Caption = "Diagnosis 1"}
        Me.bbAddDiagnosis = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbAddDiagnosis", .Caption = "Add Diagnosis"}
        Me.bbDeleteDiagnosis = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbDeleteDiagnosis", .Caption = "Delete Diagnosis"}
        Me.mnuScanDocuments = New DevExpress.XtraBars.BarButtonItem With {.Name = "mnuScanDocuments", .Caption = "Scan Documents"}
        Me.btnDeleteProcedure = New Button With {.Name = "btnDeleteProcedure", .Text = "Delete Procedure"}
        Me.gcProcedures = New DevExpress.XtraGrid.GridControl With {.Name = "gcProcedures", .Size = New System.Drawing.Size(560, 150)}
        Me.GridView5 = New DevExpress.XtraGrid.Views.Grid.GridView With {.Name = "GridView5"}
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn With {.Name = "GridColumn4"}
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn With {.Name = "GridColumn5"}
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn With {.Name = "GridColumn6"}
        Me.GridView6 = New DevExpress.XtraGrid.Views.Grid.GridView With {.Name = "GridView6"}
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl With {.Name = "LabelControl3", .Text = "LabelControl3"}
        Me.btnAddProcedure = New Button With {.Name = "btnAddProcedure", .Text = "Add Procedure"}
        Me.btnDeletePrescription = New Button With {.Name = "btnDeletePrescription", .Text = "Delete Prescription"}
        Me.gcPrescriptions = New DevExpress.XtraGrid.GridControl With {.Name = "gcPrescriptions", .Size = New System.Drawing.Size(560, 150)}
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView With {.Name = "GridView3"}
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn With {.Name = "GridColumn1"}
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn With {.Name = "GridColumn2"}
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn With {.Name = "GridColumn3"}
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView With {.Name = "GridView4"}
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl With {.Name = "LabelControl2", .Text = "LabelControl2"}
        Me.btnAddPrescription = New Button With {.Name = "btnAddPrescription", .Text = "Add Prescription"}
        Me.DsActivity = New Platinum.dsActivity
        Me.Usp_GetPatientActivityBindingSource = New BindingSource(Me.components)
        Me.Usp_GetPatientActivityTableAdapter = New Platinum.dsActivityTableAdapters.usp_GetPatientActivityTableAdapter
        Me.DsPrescriptions = New Platinum.dsPrescriptions
        Me.Usp_PrescriptionBindingSource = New BindingSource(Me.components)
        Me.Usp_PrescriptionTableAdapter = New Platinum.dsPrescriptionsTableAdapters.usp_GetPatientActivityTableAdapter
        Me.DsProcedures = New Platinum.dsProcedures
        Me.Usp_ProceduresBindingSource = New BindingSource(Me.components)
        Me.Usp_ProceduresTableAdapter = New Platinum.dsProceduresTableAdapters.usp_GetPatientActivityTableAdapter
        Me.nuPrescriptions = New DevExpress.XtraBars.BarSubItem With {.Name = "nuPrescriptions", .Caption = "nu Prescriptions"}
        Me.mnuAddPrescription = New DevExpress.XtraBars.BarButtonItem With {.Name = "mnuAddPrescription", .Caption = "Add Prescription"}
        Me.mnuDeletePrescription = New DevExpress.XtraBars.BarButtonItem With {.Name = "mnuDeletePrescription", .Caption = "Delete Prescription"}
        Me.mnuProcedures = New DevExpress.XtraBars.BarSubItem With {.Name = "mnuProcedures", .Caption = "Procedures"}
        Me.mnuAddProcedure = New DevExpress.XtraBars.BarButtonItem With {.Name = "mnuAddProcedure", .Caption = "Add Procedure"}
        Me.mnuDeleteProcedures = New DevExpress.XtraBars.BarButtonItem With {.Name = "mnuDeleteProcedures", .Caption = "Delete Procedures"}
        Me.mnuDeleteProcedure = New DevExpress.XtraBars.BarButtonItem With {.Name = "mnuDeleteProcedure", .Caption = "Delete Procedure"}
        Me.bbScanDocs = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbScanDocs", .Caption = "Scan Docs"}
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem With {.Name = "BarStaticItem1", .Caption = "BarStaticItem1"}
        Me.bbViewDocs = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbViewDocs", .Caption = "View Docs"}
        Me.BarStaticItem2 = New DevExpress.XtraBars.BarStaticItem With {.Name = "BarStaticItem2", .Caption = "BarStaticItem2"}
        Me.bbWaitingList = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbWaitingList", .Caption = "Waiting List"}
        Me.mnuAddToWaitingList = New ToolStripMenuItem With {.Name = "mnuAddToWaitingList", .Text = "Add To Waiting List"}
        Me.ToolStripSeparator5 = New ToolStripSeparator With {.Name = "ToolStripSeparator5"}
        Me.riDiagDesc = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
        Me.riPresDesc = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
        Me.riProcDesc = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
        Me.btnSaveLayoutGeneral = New Button With {.Name = "btnSaveLayoutGeneral", .Text = "Save Layout General"}
        Me.cboControlTypeGeneral = New ComboBox With {.Name = "cboControlTypeGeneral"}
        Me.btnAddControlGeneral = New Button With {.Name = "btnAddControlGeneral", .Text = "Add Control General"}
        Me.txtUD20 = New TextBox With {.Name = "txtUD20"}
        Me.lblUD20 = New Label With {.Name = "lblUD20", .Text = "UD20"}
        Me.txtUD19 = New TextBox With {.Name = "txtUD19"}
        Me.lblUD19 = New Label With {.Name = "lblUD19", .Text = "UD19"}
        Me.txtUD18 = New TextBox With {.Name = "txtUD18"}
        Me.lblUD18 = New Label With {.Name = "lblUD18", .Text = "UD18"}
        Me.txtUD17 = New TextBox With {.Name = "txtUD17"}
        Me.lblUD17 = New Label With {.Name = "lblUD17", .Text = "UD17"}
        Me.txtUD16 = New TextBox With {.Name = "txtUD16"}
        Me.lblUD16 = New Label With {.Name = "lblUD16", .Text = "UD16"}
        Me.bbFormLetters = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbFormLetters", .Caption = "Form Letters"}
        Me.ckUD12 = New CheckBox With {.Name = "ckUD12", .Text = "UD12"}
        Me.ckUD11 = New CheckBox With {.Name = "ckUD11", .Text = "UD11"}
        Me.lblDate12 = New Label With {.Name = "lblDate12", .Text = "Date 12"}
        Me.dteUD12 = New MaskedTextBox With {.Name = "dteUD12"}
        Me.lblDate11 = New Label With {.Name = "lblDate11", .Text = "Date 11"}
        Me.dteUD11 = New MaskedTextBox With {.Name = "dteUD11"}
        Me.LblPh7 = New Label With {.Name = "LblPh7", .Text = "Lbl Ph 7"}
        Me.txtPhUD7 = New MaskedTextBox With {.Name = "txtPhUD7"}
        Me.LblPh6 = New Label With {.Name = "LblPh6", .Text = "Lbl Ph 6"}
        Me.txtPhUD6 = New MaskedTextBox With {.Name = "txtPhUD6"}
        Me.mnuScanDocs = New ToolStripMenuItem With {.Name = "mnuScanDocs", .Text = "Scan Docs"}
        Me.mnuViewDocs = New ToolStripMenuItem With {.Name = "mnuViewDocs", .Text = "View Docs"}
        Me.ToolStripSeparator6 = New ToolStripSeparator With {.Name = "ToolStripSeparator6"}
        Me.mnuImaging = New DevExpress.XtraBars.BarSubItem With {.Name = "mnuImaging", .Caption = "Imaging"}
        Me.mnuScanDocss = New DevExpress.XtraBars.BarButtonItem With {.Name = "mnuScanDocss", .Caption = "Scan Docss"}
        Me.mnuViewDocss = New DevExpress.XtraBars.BarButtonItem With {.Name = "mnuViewDocss", .Caption = "View Docss"}
        Me.mnuDocCategories = New DevExpress.XtraBars.BarSubItem With {.Name = "mnuDocCategories", .Caption = "Doc Categories"}
        Me.mnuAddDocCategory = New DevExpress.XtraBars.BarButtonItem With {.Name = "mnuAddDocCategory", .Caption = "Add Doc Category"}
        Me.mnuDeleteCategory = New DevExpress.XtraBars.BarButtonItem With {.Name = "mnuDeleteCategory", .Caption = "Delete Category"}
        Me.mnuAnnotation = New DevExpress.XtraBars.BarButtonItem With {.Name = "mnuAnnotation", .Caption = "Annotation"}
        Me.mnuPDFProperties = New DevExpress.XtraBars.BarButtonItem With {.Name = "mnuPDFProperties", .Caption = "PDF Properties"}
        Me.mnuReminders = New DevExpress.XtraBars.BarSubItem With {.Name = "mnuReminders", .Caption = "Reminders"}
        Me.mnuSendEmailReminders = New DevExpress.XtraBars.BarButtonItem With {.Name = "mnuSendEmailReminders", .Caption = "Send Email Reminders"}
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem With {.Name = "BarButtonItem1", .Caption = "BarButtonItem1"}
        Me.mnuReSendReminderEmails = New DevExpress.XtraBars.BarButtonItem With {.Name = "mnuReSendReminderEmails", .Caption = "Re Send Reminder Emails"}
        Me.timerMain = New Timer(Me.components)
        Me.btnMailingAddr = New Button With {.Name = "btnMailingAddr", .Text = "Mailing Addr"}
        Me.mnuBirthdayRpts = New DevExpress.XtraBars.BarSubItem With {.Name = "mnuBirthdayRpts", .Caption = "Birthday Rpts"}
        Me.mnuBirthdayReport = New DevExpress.XtraBars.BarButtonItem With {.Name = "mnuBirthdayReport", .Caption = "Birthday Report"}
        Me.mnuBirthdayLabels = New DevExpress.XtraBars.BarButtonItem With {.Name = "mnuBirthdayLabels", .Caption = "Birthday Labels"}
        Me.EmailRemindersToolStripMenuItem = New ToolStripMenuItem With {.Name = "EmailRemindersToolStripMenuItem", .Text = "Email Reminders"}
        Me.mnuRemindersReports = New DevExpress.XtraBars.BarSubItem With {.Name = "mnuRemindersReports", .Caption = "Reminders Reports"}
        Me.mnuEmailRemindersReport = New DevExpress.XtraBars.BarButtonItem With {.Name = "mnuEmailRemindersReport", .Caption = "Email Reminders Report"}
        Me.btnViewPatientDiagInfo = New Button With {.Name = "btnViewPatientDiagInfo", .Text = "View Patient Diag Info"}
        Me.btnAddVitals = New Button With {.Name = "btnAddVitals", .Text = "Add Vitals"}
        Me.btnAddHeightWeight = New Button With {.Name = "btnAddHeightWeight", .Text = "Add Height Weight"}
        Me.PopupContainerControl1 = New DevExpress.XtraEditors.PopupContainerControl With {.Name = "PopupContainerControl1"}
        Me.dgvHeightWeight = New DataGridView With {.Name = "dgvHeightWeight", .Size = New System.Drawing.Size(560, 150)}
        Me.PopupContainerControl2 = New DevExpress.XtraEditors.PopupContainerControl With {.Name = "PopupContainerControl2"}
        Me.dgvVitals = New DataGridView With {.Name = "dgvVitals", .Size = New System.Drawing.Size(560, 150)}
        Me.colRecId = New DataGridViewTextBoxColumn With {.Name = "colRecId"}
        Me.colDate = New DataGridViewTextBoxColumn With {.Name = "colDate"}
        Me.colHeight = New DataGridViewTextBoxColumn With {.Name = "colHeight"}
        Me.colWeight = New DataGridViewTextBoxColumn With {.Name = "colWeight"}
        Me.DataGridViewTextBoxColumn1 = New DataGridViewTextBoxColumn With {.Name = "DataGridViewTextBoxColumn1"}
        Me.DataGridViewTextBoxColumn2 = New DataGridViewTextBoxColumn With {.Name = "DataGridViewTextBoxColumn2"}
        Me.colHeartRate = New DataGridViewTextBoxColumn With {.Name = "colHeartRate"}
        Me.colTemperature = New DataGridViewTextBoxColumn With {.Name = "colTemperature"}
        Me.colBloodPressure = New DataGridViewTextBoxColumn With {.Name = "colBloodPressure"}
        Me.btnPatientNotesBasic = New Button With {.Name = "btnPatientNotesBasic", .Text = "Patient Notes Basic"}
        Me.btnApptHistory = New Button With {.Name = "btnApptHistory", .Text = "Appt History"}
        Me.btnPatientNotesLegacy = New Button With {.Name = "btnPatientNotesLegacy", .Text = "Patient Notes Legacy"}
        Me.btnPatientAlerts = New Button With {.Name = "btnPatientAlerts", .Text = "Patient Alerts"}
        Me.btnAddWaitingList = New Button With {.Name = "btnAddWaitingList", .Text = "Add Waiting List"}
        Me.btnViewDocs = New Button With {.Name = "btnViewDocs", .Text = "View Docs"}
        Me.btnScan = New Button With {.Name = "btnScan", .Text = "Scan"}
        Me.btnPatientReports = New Button With {.Name = "btnPatientReports", .Text = "Patient Reports"}
        Me.btnPatientReports2 = New Button With {.Name = "btnPatientReports2", .Text = "Patient Reports 2"}
        Me.btnViewDocs2 = New Button With {.Name = "btnViewDocs2", .Text = "View Docs 2"}
        Me.btnScan2 = New Button With {.Name = "btnScan2", .Text = "Scan 2"}
        Me.btnAddWaitingList2 = New Button With {.Name = "btnAddWaitingList2", .Text = "Add Waiting List 2"}
        Me.btnPatientAlerts2 = New Button With {.Name = "btnPatientAlerts2", .Text = "Patient Alerts 2"}
        Me.btnPatientNotesLegacy2 = New Button With {.Name = "btnPatientNotesLegacy2", .Text = "Patient Notes Legacy 2"}
        Me.btnPatientNotesBasic2 = New Button With {.Name = "btnPatientNotesBasic2", .Text = "Patient Notes Basic 2"}
        Me.btnApptHistory2 = New Button With {.Name = "btnApptHistory2", .Text = "Appt History 2"}
        Me.btnPatientReports3 = New Button With {.Name = "btnPatientReports3", .Text = "Patient Reports 3"}
        Me.btnViewDocs3 = New Button With {.Name = "btnViewDocs3", .Text = "View Docs 3"}
        Me.btnScan3 = New Button With {.Name = "btnScan3", .Text = "Scan 3"}
        Me.btnAddWaitingList3 = New Button With {.Name = "btnAddWaitingList3", .Text = "Add Waiting List 3"}
        Me.btnPatientAlerts3 = New Button With {.Name = "btnPatientAlerts3", .Text = "Patient Alerts 3"}
        Me.btnPatientNotesLegacy3 = New Button With {.Name = "btnPatientNotesLegacy3", .Text = "Patient Notes Legacy 3"}
        Me.btnPatientNotesBasic3 = New Button With {.Name = "btnPatientNotesBasic3", .Text = "Patient Notes Basic 3"}
        Me.btnApptHistory3 = New Button With {.Name = "btnApptHistory3", .Text = "Appt History 3"}
        Me.btnPatientReports4 = New Button With {.Name = "btnPatientReports4", .Text = "Patient Reports 4"}
        Me.btnViewDocs4 = New Button With {.Name = "btnViewDocs4", .Text = "View Docs 4"}
        Me.btnScan4 = New Button With {.Name = "btnScan4", .Text = "Scan 4"}
        Me.btnAddWaitingList4 = New Button With {.Name = "btnAddWaitingList4", .Text = "Add Waiting List 4"}
        Me.btnPatientAlerts4 = New Button With {.Name = "btnPatientAlerts4", .Text = "Patient Alerts 4"}
        Me.btnPatientNotesLegacy4 = New Button With {.Name = "btnPatientNotesLegacy4", .Text = "Patient Notes Legacy 4"}
        Me.btnPatientNotesBasic4 = New Button With {.Name = "btnPatientNotesBasic4", .Text = "Patient Notes Basic 4"}
        Me.btnApptHistory4 = New Button With {.Name = "btnApptHistory4", .Text = "Appt History 4"}
        Me.btnPatientReports5 = New Button With {.Name = "btnPatientReports5", .Text = "Patient Reports 5"}
        Me.btnViewDocs5 = New Button With {.Name = "btnViewDocs5", .Text = "View Docs 5"}
        Me.btnScan5 = New Button With {.Name = "btnScan5", .Text = "Scan 5"}
        Me.btnAddWaitingList5 = New Button With {.Name = "btnAddWaitingList5", .Text = "Add Waiting List 5"}
        Me.btnPatientAlerts5 = New Button With {.Name = "btnPatientAlerts5", .Text = "Patient Alerts 5"}
        Me.btnPatientNotesLegacy5 = New Button With {.Name = "btnPatientNotesLegacy5", .Text = "Patient Notes Legacy 5"}
        Me.btnPatientNotesBasic5 = New Button With {.Name = "btnPatientNotesBasic5", .Text = "Patient Notes Basic 5"}
        Me.btnApptHistory5 = New Button With {.Name = "btnApptHistory5", .Text = "Appt History 5"}
        Me.mnuUserDefined = New DevExpress.XtraBars.BarSubItem With {.Name = "mnuUserDefined", .Caption = "User Defined"}
        Me.mnuUserDefinedInsurance = New DevExpress.XtraBars.BarButtonItem With {.Name = "mnuUserDefinedInsurance", .Caption = "User Defined Insurance"}
        Me.mnuUserDefinedTab = New DevExpress.XtraBars.BarButtonItem With {.Name = "mnuUserDefinedTab", .Caption = "User Defined Tab"}
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem With {.Name = "BarSubItem1", .Caption = "BarSubItem1"}
        Me.mnuFColors = New DevExpress.XtraBars.BarSubItem With {.Name = "mnuFColors", .Caption = "F Colors"}
        Me.btnEditLab = New Button With {.Name = "btnEditLab", .Text = "Edit Lab"}
        Me.btnDeleteLab = New Button With {.Name = "btnDeleteLab", .Text = "Delete Lab"}
        Me.btnAddLab = New Button With {.Name = "btnAddLab", .Text = "Add Lab"}
        Me.Label48 = New Label With {.Name = "Label48"}
        Me.BarSubItem4 = New DevExpress.XtraBars.BarSubItem With {.Name = "BarSubItem4", .Caption = "BarSubItem4"}
        Me.mnuLabLocation = New DevExpress.XtraBars.BarButtonItem With {.Name = "mnuLabLocation", .Caption = "Lab Location"}
        Me.mnuLabTypes = New DevExpress.XtraBars.BarButtonItem With {.Name = "mnuLabTypes", .Caption = "Lab Types"}
        Me.gcLabs = New DevExpress.XtraGrid.GridControl With {.Name = "gcLabs", .Size = New System.Drawing.Size(560, 150)}
        Me.gvLabs = New DevExpress.XtraGrid.Views.Grid.GridView With {.Name = "gvLabs"}
        Me.colLabId = New DevExpress.XtraGrid.Columns.GridColumn With {.Name = "colLabId"}
        Me.colLabType = New DevExpress.XtraGrid.Columns.GridColumn With {.Name = "colLabType"}
        Me.colDateOrdered = New DevExpress.XtraGrid.Columns.GridColumn With {.Name = "colDateOrdered"}
        Me.colLabDescription = New DevExpress.XtraGrid.Columns.GridColumn With {.Name = "colLabDescription"}
        Me.riMemoEditLabDescription = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
        Me.colDatePerformed = New DevExpress.XtraGrid.Columns.GridColumn With {.Name = "colDatePerformed"}
        Me.colDateResultsReceived = New DevExpress.XtraGrid.Columns.GridColumn With {.Name = "colDateResultsReceived"}
        Me.colLabResults = New DevExpress.XtraGrid.Columns.GridColumn With {.Name = "colLabResults"}
        Me.riMemoEditLabResults = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
        Me.gbDatabaseMaintenance = New GroupBox With {.Name = "gbDatabaseMaintenance", .Text = "Database Maintenance"}
        Me.Label81 = New Label With {.Name = "Label81"}
        Me.ckCopyInfo = New CheckBox With {.Name = "ckCopyInfo", .Text = "Copy Info"}
        Me.bbRefreshOption = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbRefreshOption", .Caption = "Refresh Option"}
        Me.mnuReminderCallList = New DevExpress.XtraBars.BarButtonItem With {.Name = "mnuReminderCallList", .Caption = "Reminder Call List"}
        Me.OpenFileDialog1 = New OpenFileDialog
        Me.btnTreatmentPlan = New Button With {.Name = "btnTreatmentPlan", .Text = "Treatment Plan"}
        Me.btnDeletePatient = New Button With {.Name = "btnDeletePatient", .Text = "Delete Patient"}
        Me.cboPatientIndex = New ComboBox With {.Name = "cboPatientIndex"}
        Me.txtBirthCity = New TextBox With {.Name = "txtBirthCity"}
        Me.Label82 = New Label With {.Name = "Label82"}
        Me.CreateTreatmentPlanToolStripMenuItem = New ToolStripMenuItem With {.Name = "CreateTreatmentPlanToolStripMenuItem", .Text = "Create Treatment Plan"}
        Me.ToolStripSeparator7 = New ToolStripSeparator With {.Name = "ToolStripSeparator7"}
        Me.cboReferringProvider2 = New ComboBox With {.Name = "cboReferringProvider2"}
        Me.Label89 = New Label With {.Name = "Label89"}
        Me.cboPatientProvider2 = New ComboBox With {.Name = "cboPatientProvider2"}
        Me.Label83 = New Label With {.Name = "Label83"}
        Me.BarSubItem5 = New DevExpress.XtraBars.BarSubItem With {.Name = "BarSubItem5", .Caption = "BarSubItem5"}
        Me.mnuCreateEmailCampaign = New DevExpress.XtraBars.BarButtonItem With {.Name = "mnuCreateEmailCampaign", .Caption = "Create Email Campaign"}
        Me.mnuEditEmailCampaign = New DevExpress.XtraBars.BarButtonItem With {.Name = "mnuEditEmailCampaign", .Caption = "Edit Email Campaign"}
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem With {.Name = "BarButtonItem2", .Caption = "BarButtonItem2"}
        ' frmMain.8.Designer.vb
        Me.txtApptStartDate = New TextBox With {.Name = "txtApptStartDate"}
        Me.lblApptStartDate = New Label With {.Name = "lblApptStartDate", .Text = "Appt Start Date"}
        Me.txtApptDescription = New TextBox With {.Name = "txtApptDescription"}
        Me.lblApptDescription = New Label With {.Name = "lblApptDescription", .Text = "Appt Description"}
        Me.cboApptProvider = New ComboBox With {.Name = "cboApptProvider"}
        Me.btnGoToDay = New Button With {.Name = "btnGoToDay", .Text = "Go To Day"}
        Me.lblApptProvider = New Label With {.Name = "lblApptProvider", .Text = "Appt Provider"}
        Me.dgvApptList = New DataGridView With {.Name = "dgvApptList", .Size = New System.Drawing.Size(560, 150)}
        Me.colApptType = New DataGridViewTextBoxColumn With {.Name = "colApptType"}
        Me.colApptDescription = New DataGridViewTextBoxColumn With {.Name = "colApptDescription"}
        Me.colApptProvider = New DataGridViewTextBoxColumn With {.Name = "colApptProvider"}
        Me.colApptID = New DataGridViewTextBoxColumn With {.Name = "colApptID"}
        Me.SchedulerControl1 = New DevExpress.XtraScheduler.SchedulerControl With {.Name = "SchedulerControl1"}
        Me.SchedulerStorage1 = New DevExpress.XtraScheduler.SchedulerStorage(Me.components)
        Me.PlatinumDataSet = New Platinum.PlatinumDataSet
        Me.AppointmentsBindingSource = New BindingSource(Me.components)
        Me.AppointmentsTableAdapter = New PlatinumDataSetTableAdapters.AppointmentsTableAdapter
        Me.ProviderTempBindingSource = New BindingSource(Me.components)
        Me.providersTempTableAdapter1 = New PlatinumDataSetTableAdapters.tblProvidersTempTableAdapter
        Me.DateNavigator1 = New DevExpress.XtraScheduler.DateNavigator With {.Name = "DateNavigator1"}
        Me.viewSelectorItem1 = New DevExpress.XtraScheduler.UI.ViewSelectorItem With {.Name = "viewSelectorItem1"}
        Me.colHidden = New DataGridViewTextBoxColumn With {.Name = "colHidden"}
        Me.Timer1 = New Timer(Me.components)
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl With {.Name = "GroupControl2", .Text = "GroupControl2"}
        Me.Label2 = New Label With {.Name = "Label2"}
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel
        Me.btnDeleteAppt = New Button With {.Name = "btnDeleteAppt", .Text = "Delete Appt"}
        ' frmMain.9.Designer.vb
        Me.cmbPeriod = New ComboBox With {.Name = "cmbPeriod"}
        Me.btnToPay = New Button With {.Name = "btnToPay", .Text = "To Pay"}
        Me.txtSearch = New MaskedTextBox With {.Name = "txtSearch"}
        Me.rbRo = New RadioButton With {.Name = "rbRo", .Text = "Ro"}
        Me.rbRi = New RadioButton With {.Name = "rbRi", .Text = "Ri"}
        Me.rbOrd = New RadioButton With {.Name = "rbOrd", .Text = "Ord"}
        Me.rbData = New RadioButton With {.Name = "rbData", .Text = "Data"}
        Me.lblTelephone = New TextBox With {.Name = "lblTelephone"}
        Me.lblExtraInfo = New Label With {.Name = "lblExtraInfo", .Text = "Extra Info"}
        Me.btnClearSearch = New Button With {.Name = "btnClearSearch", .Text = "Clear Search"}
        Me.Label8 = New Label With {.Name = "Label8"}
        Me.Label10 = New Label With {.Name = "Label10"}
        Me.Label12 = New Label With {.Name = "Label12"}
        Me.Label14 = New Label With {.Name = "Label14"}
        Me.Label13 = New Label With {.Name = "Label13"}
        Me.Label18 = New Label With {.Name = "Label18"}
        Me.Label19 = New Label With {.Name = "Label19"}
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.BarDockControl3 = New DevExpress.XtraBars.BarDockControl With {.Name = "BarDockControl3"}
        Me.BarDockControl6 = New DevExpress.XtraBars.BarDockControl With {.Name = "BarDockControl6"}
        Me.BarDockControl7 = New DevExpress.XtraBars.BarDockControl With {.Name = "BarDockControl7"}
        Me.BarDockControl8 = New DevExpress.XtraBars.BarDockControl With {.Name = "BarDockControl8"}
        Me.ViewSelector1 = New DevExpress.XtraScheduler.UI.ViewSelector
        Me.ViewNavigatorBackwardItem1 = New DevExpress.XtraScheduler.UI.ViewNavigatorBackwardItem With {.Name = "ViewNavigatorBackwardItem1"}
        Me.ViewNavigatorForwardItem1 = New DevExpress.XtraScheduler.UI.ViewNavigatorForwardItem With {.Name = "ViewNavigatorForwardItem1"}
        Me.ViewNavigatorTodayItem1 = New DevExpress.XtraScheduler.UI.ViewNavigatorTodayItem With {.Name = "ViewNavigatorTodayItem1"}
        Me.ViewNavigatorZoomInItem1 = New DevExpress.XtraScheduler.UI.ViewNavigatorZoomInItem With {.Name = "ViewNavigatorZoomInItem1"}
        Me.ViewNavigatorZoomOutItem1 = New DevExpress.XtraScheduler.UI.ViewNavigatorZoomOutItem With {.Name = "ViewNavigatorZoomOutItem1"}
        Me.ViewSelectorItem2 = New DevExpress.XtraScheduler.UI.ViewSelectorItem With {.Name = "ViewSelectorItem2"}
        Me.ViewSelectorItem4 = New DevExpress.XtraScheduler.UI.ViewSelectorItem With {.Name = "ViewSelectorItem4"}
        Me.ViewSelectorItem5 = New DevExpress.XtraScheduler.UI.ViewSelectorItem With {.Name = "ViewSelectorItem5"}
        Me.ViewSelectorItem6 = New DevExpress.XtraScheduler.UI.ViewSelectorItem With {.Name = "ViewSelectorItem6"}
        Me.ViewNavigator2 = New DevExpress.XtraScheduler.UI.ViewNavigator
        Me.ViewSelector2 = New DevExpress.XtraScheduler.UI.ViewSelector
        Me.bMain = New DevExpress.XtraBars.Bar With {.BarName = "bMain"}
        Me.btnOpenConfig = New DevExpress.XtraBars.BarButtonItem With {.Name = "btnOpenConfig", .Caption = "Open Config"}
        Me.Bar1 = New DevExpress.XtraBars.Bar With {.BarName = "Bar1"}
        Me.mListaAttivita = New DevExpress.XtraBars.BarSubItem With {.Name = "mListaAttivita", .Caption = "m Lista Attivita"}
        Me.BarSubItem2 = New DevExpress.XtraBars.BarSubItem With {.Name = "BarSubItem2", .Caption = "BarSubItem2"}
        Me.resourcesComboBox = New DevExpress.XtraScheduler.UI.RepositoryItemResourcesComboBox
        Me.resourcesCheckedListBox = New DevExpress.XtraScheduler.UI.ResourcesPopupCheckedListBoxControl With {.Name = "resourcesCheckedListBox"}
        Me.BarResourceBaseItem1 = New DevExpress.XtraScheduler.UI.RepositoryItemResourcesComboBox
        ' frmMain.8.vb
        Me.SplitContainer1 = New SplitContainer With {.Name = "SplitContainer1"}
        Me.SplitContainer2 = New SplitContainer With {.Name = "SplitContainer2"}
        Me.cboPatients = New ComboBox With {.Name = "cboPatients"}
        Me.DeletePatientToolStripMenuItem = New ToolStripMenuItem With {.Name = "DeletePatientToolStripMenuItem", .Text = "Delete Patient"}
        Me.EditPatientToolStripMenuItem = New ToolStripMenuItem With {.Name = "EditPatientToolStripMenuItem", .Text = "Edit Patient"}
        Me.NewPatientToolStripMenuItem = New DevExpress.XtraBars.BarButtonItem With {.Name = "NewPatientToolStripMenuItem", .Caption = "New Patient"}
        Me.barButtonEditPatient = New DevExpress.XtraBars.BarButtonItem With {.Name = "barButtonEditPatient", .Caption = "Edit Patient"}
        Me.BtnPatientDelete = New DevExpress.XtraBars.BarButtonItem With {.Name = "BtnPatientDelete", .Caption = "Patient Delete"}
        Me.DeleteClaimToolStripMenuItem = New DevExpress.XtraBars.BarButtonItem With {.Name = "DeleteClaimToolStripMenuItem", .Caption = "Delete Claim"}
        Me.UnfoldScheduleToolStripMenuItem = New DevExpress.XtraBars.BarButtonItem With {.Name = "UnfoldScheduleToolStripMenuItem", .Caption = "Unfold Schedule"}
        Me.GotoAppointmentDateToolStripMenuItem = New DevExpress.XtraBars.BarButtonItem With {.Name = "GotoAppointmentDateToolStripMenuItem", .Caption = "Goto Appointment Date"}
        Me.btnClaimEdit = New Button With {.Name = "btnClaimEdit", .Text = "Claim Edit"}
        Me.btnClaimNew = New Button With {.Name = "btnClaimNew", .Text = "Claim New"}
        Me.cboPatientIDs = New ComboBox With {.Name = "cboPatientIDs"}
        ' frmMain.9.vb
        Me.cmdGo = New Button With {.Name = "cmdGo", .Text = "Go"}
        Me.mskProductType = New MaskedTextBox With {.Name = "mskProductType"}
        Me.radProductList3 = New RadioButton With {.Name = "radProductList3", .Text = "Product List 3"}
        Me.radProductList1 = New RadioButton With {.Name = "radProductList1", .Text = "Product List 1"}
        Me.radProductList2 = New RadioButton With {.Name = "radProductList2", .Text = "Product List 2"}
        Me.radProductType = New RadioButton With {.Name = "radProductType", .Text = "Product Type"}
        Me.txtProductType = New TextBox With {.Name = "txtProductType"}
        Me.txtFromRace = New TextBox With {.Name = "txtFromRace"}
        Me.txtToRace = New TextBox With {.Name = "txtToRace"}
        Me.BarButtonItem40 = New DevExpress.XtraBars.BarButtonItem With {.Name = "BarButtonItem40", .Caption = "BarButtonItem40"}
        Me.BarButtonItem41 = New DevExpress.XtraBars.BarButtonItem With {.Name = "BarButtonItem41", .Caption = "BarButtonItem41"}
        ' frmMain.6.vb
        Me.ccLocation = New DevExpress.XtraEditors.ComboBoxEdit With {.Name = "ccLocation"}
        ' frmMain.Layout.Designer.vb
        Me.optDetail1 = New RadioButton With {.Name = "optDetail1", .Text = "Detail 1"}
        Me.txtDetail01 = New TextBox With {.Name = "txtDetail01"}
        Me.txtDetail02 = New TextBox With {.Name = "txtDetail02"}
        Me.txtDetail03 = New TextBox With {.Name = "txtDetail03"}
        Me.cboDetail1 = New ComboBox With {.Name = "cboDetail1"}
        Me.txtDetail04 = New TextBox With {.Name = "txtDetail04"}
        Me.txtDetail05 = New TextBox With {.Name = "txtDetail05"}
        Me.txtDetail06 = New TextBox With {.Name = "txtDetail06"}
        Me.txtDetail07 = New TextBox With {.Name = "txtDetail07"}
        Me.txtDetail08 = New TextBox With {.Name = "txtDetail08"}
        Me.txtDetail09 = New TextBox With {.Name = "txtDetail09"}
        Me.txtDetail10 = New TextBox With {.Name = "txtDetail10"}
        Me.txtDetail11 = New TextBox With {.Name = "txtDetail11"}
        Me.txtDetail12 = New TextBox With {.Name = "txtDetail12"}
        Me.txtDetail13 = New TextBox With {.Name = "txtDetail13"}
        Me.txtDetail14 = New TextBox With {.Name = "txtDetail14"}
        Me.txtDetail15 = New TextBox With {.Name = "txtDetail15"}
        Me.txtDetail16 = New TextBox With {.Name = "txtDetail16"}
        Me.txtDetail17 = New TextBox With {.Name = "txtDetail17"}
        Me.txtDetail18 = New TextBox With {.Name = "txtDetail18"}
        Me.txtDetail19 = New TextBox With {.Name = "txtDetail19"}
        Me.txtDetail20 = New TextBox With {.Name = "txtDetail20"}
        Me.txtDetail21 = New TextBox With {.Name = "txtDetail21"}
        Me.txtDetail22 = New TextBox With {.Name = "txtDetail22"}
        Me.txtDetail23 = New TextBox With {.Name = "txtDetail23"}
        Me.txtDetail24 = New TextBox With {.Name = "txtDetail24"}
        Me.txtDetail25 = New TextBox With {.Name = "txtDetail25"}
        Me.txtDetail26 = New TextBox With {.Name = "txtDetail26"}
        Me.txtDetail27 = New TextBox With {.Name = "txtDetail27"}
        Me.txtDetail28 = New TextBox With {.Name = "txtDetail28"}
        Me.txtDetail29 = New TextBox With {.Name = "txtDetail29"}
        Me.txtDetail30 = New TextBox With {.Name = "txtDetail30"}
        Me.cboDetail2 = New ComboBox With {.Name = "cboDetail2"}
        Me.txtDetail31 = New TextBox With {.Name = "txtDetail31"}
        Me.txtDetail32 = New TextBox With {.Name = "txtDetail32"}
        Me.txtDetail33 = New TextBox With {.Name = "txtDetail33"}
        Me.txtDetail34 = New TextBox With {.Name = "txtDetail34"}
        Me.txtDetail35 = New TextBox With {.Name = "txtDetail35"}
        Me.txtDetail36 = New TextBox With {.Name = "txtDetail36"}
        Me.txtDetail37 = New TextBox With {.Name = "txtDetail37"}
        Me.txtDetail38 = New TextBox With {.Name = "txtDetail38"}
        Me.txtDetail39 = New TextBox With {.Name = "txtDetail39"}
        Me.txtDetail40 = New TextBox With {.Name = "txtDetail40"}
        Me.txtDetail41 = New TextBox With {.Name = "txtDetail41"}
        Me.txtDetail42 = New TextBox With {.Name = "txtDetail42"}
        Me.txtDetail43 = New TextBox With {.Name = "txtDetail43"}
        Me.txtDetail44 = New TextBox With {.Name = "txtDetail44"}
        Me.txtDetail45 = New TextBox With {.Name = "txtDetail45"}
        Me.txtDetail46 = New TextBox With {.Name = "txtDetail46"}
        Me.txtDetail47 = New TextBox With {.Name = "txtDetail47"}
        Me.optDetail2 = New RadioButton With {.Name = "optDetail2", .Text = "Detail 2"}
        Me.txtDetail48 = New TextBox With {.Name = "txtDetail48"}
        Me.txtDetail49 = New TextBox With {.Name = "txtDetail49"}
        Me.txtDetail50 = New TextBox With {.Name = "txtDetail50"}
        Me.chkDetail01 = New CheckBox With {.Name = "chkDetail01", .Text = "Detail 01"}
        Me.txtDetail51 = New TextBox With {.Name = "txtDetail51"}
        Me.txtDetail52 = New TextBox With {.Name = "txtDetail52"}
        Me.txtDetail53 = New TextBox With {.Name = "txtDetail53"}
        Me.txtDetail54 = New TextBox With {.Name = "txtDetail54"}
        Me.txtDetail55 = New TextBox With {.Name = "txtDetail55"}
        Me.txtDetail56 = New TextBox With {.Name = "txtDetail56"}
        Me.txtDetail57 = New TextBox With {.Name = "txtDetail57"}
        Me.txtDetail58 = New TextBox With {.Name = "txtDetail58"}
        Me.txtDetail59 = New TextBox With {.Name = "txtDetail59"}
        Me.txtDetail60 = New TextBox With {.Name = "txtDetail60"}
        Me.txtDetail61 = New TextBox With {.Name = "txtDetail61"}
        Me.txtDetail62 = New TextBox With {.Name = "txtDetail62"}
        Me.txtDetail63 = New TextBox With {.Name = "txtDetail63"}
        Me.txtDetail64 = New TextBox With {.Name = "txtDetail64"}
        Me.txtDetail65 = New TextBox With {.Name = "txtDetail65"}
        Me.txtDetail66 = New TextBox With {.Name = "txtDetail66"}
        Me.txtDetail67 = New TextBox With {.Name = "txtDetail67"}
        Me.txtDetail68 = New TextBox With {.Name = "txtDetail68"}
        Me.txtDetail69 = New TextBox With {.Name = "txtDetail69"}
        Me.txtDetail70 = New TextBox With {.Name = "txtDetail70"}
        Me.txtDetail71 = New TextBox With {.Name = "txtDetail71"}
        Me.chkDetail02 = New CheckBox With {.Name = "chkDetail02", .Text = "Detail 02"}
        Me.chkDetail03 = New CheckBox With {.Name = "chkDetail03", .Text = "Detail 03"}
        Me.chkDetail04 = New CheckBox With {.Name = "chkDetail04", .Text = "Detail 04"}
        Me.chkDetail05 = New CheckBox With {.Name = "chkDetail05", .Text = "Detail 05"}
        Me.chkDetail06 = New CheckBox With {.Name = "chkDetail06", .Text = "Detail 06"}
        Me.chkDetail07 = New CheckBox With {.Name = "chkDetail07", .Text = "Detail 07"}
        Me.chkDetail08 = New CheckBox With {.Name = "chkDetail08", .Text = "Detail 08"}
        Me.chkDetail09 = New CheckBox With {.Name = "chkDetail09", .Text = "Detail 09"}
        Me.chkDetail10 = New CheckBox With {.Name = "chkDetail10", .Text = "Detail 10"}
        Me.chkDetail11 = New CheckBox With {.Name = "chkDetail11", .Text = "Detail 11"}
        Me.chkDetail12 = New CheckBox With {.Name = "chkDetail12", .Text = "Detail 12"}
        Me.chkDetail13 = New CheckBox With {.Name = "chkDetail13", .Text = "Detail 13"}
        Me.txtDetail72 = New TextBox With {.Name = "txtDetail72"}
        Me.txtDetail73 = New TextBox With {.Name = "txtDetail73"}
        Me.txtDetail74 = New TextBox With {.Name = "txtDetail74"}
        Me.txtDetail75 = New TextBox With {.Name = "txtDetail75"}
        Me.txtDetail76 = New TextBox With {.Name = "txtDetail76"}
        Me.txtDetail77 = New TextBox With {.Name = "txtDetail77"}
        Me.txtDetail78 = New TextBox With {.Name = "txtDetail78"}
        Me.txtDetail79 = New TextBox With {.Name = "txtDetail79"}
        Me.txtDetail80 = New TextBox With {.Name = "txtDetail80"}
        Me.txtDetail81 = New TextBox With {.Name = "txtDetail81"}
        Me.txtDetail82 = New TextBox With {.Name = "txtDetail82"}
        Me.txtDetail83 = New TextBox With {.Name = "txtDetail83"}
        Me.txtDetail84 = New TextBox With {.Name = "txtDetail84"}
        Me.txtDetail85 = New TextBox With {.Name = "txtDetail85"}
        Me.txtDetail86 = New TextBox With {.Name = "txtDetail86"}
        Me.txtDetail87 = New TextBox With {.Name = "txtDetail87"}
        Me.txtDetail88 = New TextBox With {.Name = "txtDetail88"}
        Me.txtDetail89 = New TextBox With {.Name = "txtDetail89"}
        Me.txtDetail90 = New TextBox With {.Name = "txtDetail90"}
        Me.txtDetail91 = New TextBox With {.Name = "txtDetail91"}
        Me.lblPatientAccount = New Label With {.Name = "lblPatientAccount", .Text = "Patient Account"}
        Me.txtLatestHeightWeight = New TextBox With {.Name = "txtLatestHeightWeight", .Width = 260}
        Me.txtLatestVitals = New TextBox With {.Name = "txtLatestVitals", .Width = 260}
        Me.txtClinicSearch = New TextBox With {.Name = "txtClinicSearch"}
        Me.splMainView = New SplitContainer With {.Name = "splMainView"}
        Me.navScheduling = New SplitContainer With {.Name = "navScheduling"}
        Me.splPatientInfo = New SplitContainer With {.Name = "splPatientInfo"}
        Me.cboSearchItem = New ComboBox With {.Name = "cboSearchItem"}
        Me.txtSurname = New TextBox With {.Name = "txtSurname"}
        Me.txtOtherNames = New TextBox With {.Name = "txtOtherNames"}
        Me.lblPatientName = New Label With {.Name = "lblPatientName", .Text = "Patient Name"}
        Me.lblPatientAddress = New Label With {.Name = "lblPatientAddress", .Text = "Patient Address"}
        Me.lblCityStateZip = New Label With {.Name = "lblCityStateZip", .Text = "City State Zip"}
        Me.lblHomePhone = New Label With {.Name = "lblHomePhone", .Text = "Home Phone"}
        Me.tmrAutoHide = New Timer(Me.components)
        Me.panelLeft = New SplitContainer With {.Name = "panelLeft"}
        Me.splcPatientInformationMaximized = New SplitContainer With {.Name = "splcPatientInformationMaximized"}
        Me.splcPatientInformation = New SplitContainer With {.Name = "splcPatientInformation"}
        Me.chkAutoHidePatientInfo = New CheckBox With {.Name = "chkAutoHidePatientInfo", .Text = "Auto Hide Patient Info"}
        Me.HTAbtn = New Button With {.Name = "HTAbtn", .Text = "HT Abtn"}
        Me.plcHldrOutstandingBilling = New SplitContainer With {.Name = "plcHldrOutstandingBilling"}
        Me.plcHldrMain = New SplitContainer With {.Name = "plcHldrMain"}
        Me.plcHldrPatientBanner = New SplitContainer With {.Name = "plcHldrPatientBanner"}
        Me.btnPatientLedger = New Button With {.Name = "btnPatientLedger", .Text = "Patient Ledger"}
        Me.ddlPatientsNotes = New ComboBox With {.Name = "ddlPatientsNotes"}
        Me.ddlPatients = New ComboBox With {.Name = "ddlPatients"}
        Me.DxSkinManager1 = New DevExpress.LookAndFeel.DefaultLookAndFeel
        Me.lblLocations = New Label With {.Name = "lblLocations", .Text = "Locations"}
        Me.lblServiceDelivery = New Label With {.Name = "lblServiceDelivery", .Text = "Service Delivery"}
        Me.lblProject = New Label With {.Name = "lblProject", .Text = "Project"}
        Me.barCheckServiceBooking = New DevExpress.XtraBars.BarCheckItem With {.Name = "barCheckServiceBooking", .Caption = "Check Service Booking"}
        Me.barFilterDisplay = New DevExpress.XtraBars.BarButtonItem With {.Name = "barFilterDisplay", .Caption = "Filter Display"}
        Me.grpServiceDay = New DevExpress.XtraEditors.GroupControl With {.Name = "grpServiceDay", .Text = "Service Day"}
        Me.barDateColumn = New DevExpress.XtraBars.BarButtonItem With {.Name = "barDateColumn", .Caption = "Date Column"}
        Me.grpDeliveryInformation = New DevExpress.XtraEditors.GroupControl With {.Name = "grpDeliveryInformation", .Text = "Delivery Information"}
        Me.lblDeliveryStatus = New Label With {.Name = "lblDeliveryStatus", .Text = "Delivery Status"}
        Me.cboSelection1 = New ComboBox With {.Name = "cboSelection1"}
        Me.cboSelection2 = New ComboBox With {.Name = "cboSelection2"}
        Me.cboSelection3 = New ComboBox With {.Name = "cboSelection3"}
        Me.cboSelection4 = New ComboBox With {.Name = "cboSelection4"}
        Me.cboSelection5 = New ComboBox With {.Name = "cboSelection5"}
        Me.cboSelection6 = New ComboBox With {.Name = "cboSelection6"}
        Me.barStaticMissingInvoices = New DevExpress.XtraBars.BarStaticItem With {.Name = "barStaticMissingInvoices", .Caption = "Static Missing Invoices"}
        Me.mmt = New DevExpress.XtraBars.BarStaticItem With {.Name = "mmt", .Caption = "Mouse Movement"}
        Me.ckd = New DevExpress.XtraBars.BarStaticItem With {.Name = "ckd", .Caption = "Clicks and Keystrokes"}
        Me.mac = New DevExpress.XtraBars.BarStaticItem With {.Name = "mac", .Caption = "MAC Address Count"}
        Me.ocd = New DevExpress.XtraBars.BarStaticItem With {.Name = "ocd", .Caption = "Outpatient Crd Count"}
        Me.oct = New DevExpress.XtraBars.BarStaticItem With {.Name = "oct", .Caption = "Outpatient Count"}
        Me.barheaderAssign = New DevExpress.XtraBars.BarStaticItem With {.Name = "barheaderAssign", .Caption = ""}
        Me.tmrCheckSQLConnection = New Timer(Me.components)
        Me.txtNo1 = New TextBox With {.Name = "txtNo1"}
        Me.txtNo2 = New TextBox With {.Name = "txtNo2"}
        Me.panelBookingDetails = New Panel With {.Name = "panelBookingDetails"}
        Me.panelPatientDetails = New Panel With {.Name = "panelPatientDetails"}
        Me.panelAppointmentList = New Panel With {.Name = "panelAppointmentList"}
        Me.txtLocationSearch = New TextBox With {.Name = "txtLocationSearch"}
        Me.lblSchedulerOnly = New Label With {.Name = "lblSchedulerOnly", .Text = "Scheduler Only"}
        Me.cboQuickClick = New ComboBox With {.Name = "cboQuickClick"}
        Me.tabPageScheduler = New TabPage With {.Name = "tabPageScheduler", .Text = "Page Scheduler", .AutoScroll = True}
        Me.tabPagePatientDetails = New TabPage With {.Name = "tabPagePatientDetails", .Text = "Page Patient Details", .AutoScroll = True}
        Me.barStaticServiceDelivery = New DevExpress.XtraBars.BarStaticItem With {.Name = "barStaticServiceDelivery", .Caption = "Static Service Delivery"}
        Me.mnuQuickClick = New ToolStripMenuItem With {.Name = "mnuQuickClick", .Text = "Quick Click"}
        Me.btnQuickClick = New Button With {.Name = "btnQuickClick", .Text = "Quick Click"}
        Me.btnNeedNames = New Button With {.Name = "btnNeedNames", .Text = "Need Names"}
        Me.mnuRefreshQuickClick = New ToolStripMenuItem With {.Name = "mnuRefreshQuickClick", .Text = "Refresh Quick Click"}
        Me.txtPhoneNumber = New TextBox With {.Name = "txtPhoneNumber"}
        Me.tmrTool = New Timer(Me.components)
        Me.btnCalendarAppointmentItem = New DevExpress.XtraBars.BarButtonItem With {.Name = "btnCalendarAppointmentItem", .Caption = "Calendar Appointment Item"}
        Me.bbiTimeLine = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbiTimeLine", .Caption = "Time Line"}
        Me.cmsCategory = New ContextMenuStrip(Me.components) With {.Name = "cmsCategory"}
        Me.btnScannerScanner = New DevExpress.XtraBars.BarButtonItem With {.Name = "btnScannerScanner", .Caption = "Scanner Scanner"}
        Me.barManageSchedule = New DevExpress.XtraBars.BarButtonItem With {.Name = "barManageSchedule", .Caption = "Manage Schedule"}
        Me.barBlackGlossLookAndFeel = New DevExpress.XtraBars.BarButtonItem With {.Name = "barBlackGlossLookAndFeel", .Caption = "Black Gloss Look And Feel"}
        Me.barWhiteGlossLookAndFeel = New DevExpress.XtraBars.BarButtonItem With {.Name = "barWhiteGlossLookAndFeel", .Caption = "White Gloss Look And Feel"}
        Me.barBlueRoyaleAxisLookandFeel = New DevExpress.XtraBars.BarButtonItem With {.Name = "barBlueRoyaleAxisLookandFeel", .Caption = "Blue Royale Axis Lookand Feel"}
        Me.barTheaterLookAndFeel = New DevExpress.XtraBars.BarButtonItem With {.Name = "barTheaterLookAndFeel", .Caption = "Theater Look And Feel"}
        Me.barbtnDailyAttendance = New DevExpress.XtraBars.BarButtonItem With {.Name = "barbtnDailyAttendance", .Caption = "Daily Attendance"}
        Me.barbtnGrabLost = New DevExpress.XtraBars.BarButtonItem With {.Name = "barbtnGrabLost", .Caption = "Grab Lost"}
        Me.barbtnExcessPayment = New DevExpress.XtraBars.BarButtonItem With {.Name = "barbtnExcessPayment", .Caption = "Excess Payment"}
        Me.barbtnClaims = New DevExpress.XtraBars.BarButtonItem With {.Name = "barbtnClaims", .Caption = "Claims"}
        Me.barbtnClaimDetails = New DevExpress.XtraBars.BarButtonItem With {.Name = "barbtnClaimDetails", .Caption = "Claim Details"}
        Me.barbtnReport = New DevExpress.XtraBars.BarButtonItem With {.Name = "barbtnReport", .Caption = "Report"}
        Me.btnClaimSubmitted = New DevExpress.XtraBars.BarButtonItem With {.Name = "btnClaimSubmitted", .Caption = "Claim Submitted"}
        Me.btnClaimsPendingDue2 = New DevExpress.XtraBars.BarButtonItem With {.Name = "btnClaimsPendingDue2", .Caption = "Claims Pending Due 2"}
        Me.btnClaimsPaid = New DevExpress.XtraBars.BarButtonItem With {.Name = "btnClaimsPaid", .Caption = "Claims Paid"}
        Me.bbiAddNewDiagnosisICD9 = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbiAddNewDiagnosisICD9", .Caption = "Add New Diagnosis ICD9"}
        Me.bbiAddNewPrescription = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbiAddNewPrescription", .Caption = "Add New Prescription"}
        Me.bbiListDiagnoses = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbiListDiagnoses", .Caption = "List Diagnoses"}
        Me.bbiAddNewAllergyCurrentDiagnosis = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbiAddNewAllergyCurrentDiagnosis", .Caption = "Add New Allergy Current Diagnosis"}
        Me.bbiAddNewAllergyPastDiagnosis = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbiAddNewAllergyPastDiagnosis", .Caption = "Add New Allergy Past Diagnosis"}
        Me.bbiScanText = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbiScanText", .Caption = "Scan Text"}
        Me.bbiAddNewDiagnosisCurrentDiagnosis = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbiAddNewDiagnosisCurrentDiagnosis", .Caption = "Add New Diagnosis Current Diagnosis"}
        Me.bbiAddNewDiagnosisPastDiagnosis = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbiAddNewDiagnosisPastDiagnosis", .Caption = "Add New Diagnosis Past Diagnosis"}
        Me.bbiAddNewPrescriptionICD9 = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbiAddNewPrescriptionICD9", .Caption = "Add New Prescription ICD9"}
        Me.bbiAddNewProcedureICD9 = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbiAddNewProcedureICD9", .Caption = "Add New Procedure ICD9"}
        Me.mnuPatientOpportunity = New DevExpress.XtraBars.BarButtonItem With {.Name = "mnuPatientOpportunity", .Caption = "Patient Opportunity"}
        Me.cmdPatientDoctorsLetters = New Button With {.Name = "cmdPatientDoctorsLetters", .Text = "Patient Doctors Letters"}
        Me.cmdPatientLetters = New Button With {.Name = "cmdPatientLetters", .Text = "Patient Letters"}
        Me.cmdPrintQueue = New DevExpress.XtraBars.BarButtonItem With {.Name = "cmdPrintQueue", .Caption = "Print Queue"}
        Me.mnuPrintQueue = New DevExpress.XtraBars.BarButtonItem With {.Name = "mnuPrintQueue", .Caption = "Print Queue"}
        Me.mnuReportDays = New DevExpress.XtraBars.BarButtonItem With {.Name = "mnuReportDays", .Caption = "Report Days"}
        Me.AddHeightWeightAppointmentMenuItem = New DevExpress.XtraBars.BarButtonItem With {.Name = "AddHeightWeightAppointmentMenuItem", .Caption = "Add Height Weight Appointment"}
        Me.btnViewHeightWeight = New Button With {.Name = "btnViewHeightWeight", .Text = "View Height Weight"}
        Me.barFiles = New DevExpress.XtraBars.BarButtonItem With {.Name = "barFiles", .Caption = "Files"}
        Me.btnAssessment = New DevExpress.XtraBars.BarButtonItem With {.Name = "btnAssessment", .Caption = "Assessment"}
        Me.LabReportToolStripItem = New DevExpress.XtraBars.BarButtonItem With {.Name = "LabReportToolStripItem", .Caption = "Lab Report"}
        Me.LabResultsToolStripItem = New DevExpress.XtraBars.BarButtonItem With {.Name = "LabResultsToolStripItem", .Caption = "Lab Results"}
        Me.btnApprove = New Button With {.Name = "btnApprove", .Text = "Approve"}
        Me.btnDeleteEstimate = New Button With {.Name = "btnDeleteEstimate", .Text = "Delete Estimate"}
        Me.teWebSMSPassword = New TextBox With {.Name = "teWebSMSPassword"}
        Me.brThemeEditor = New DevExpress.XtraBars.BarButtonItem With {.Name = "brThemeEditor", .Caption = "Theme Editor"}
        ' frmMain.21.vb
        Me.txtOTLastName = New TextBox With {.Name = "txtOTLastName"}
        Me.txtOTFirstName = New TextBox With {.Name = "txtOTFirstName"}
        Me.cboSex = New ComboBox With {.Name = "cboSex"}
        ' frmMain.23.vb
        Me.rbTemporary = New RadioButton With {.Name = "rbTemporary", .Text = "Temporary"}
        Me.rbPop3User = New RadioButton With {.Name = "rbPop3User", .Text = "Pop 3User"}
        Me.rbCustomer = New RadioButton With {.Name = "rbCustomer", .Text = "Customer"}
        Me.rbOauth2User = New RadioButton With {.Name = "rbOauth2User", .Text = "Oauth 2User"}
        Me.cbCustLedger = New ComboBox With {.Name = "cbCustLedger"}
        ' frmMain.36.vb
        Me.barStaticUserEntered = New DevExpress.XtraBars.BarStaticItem With {.Name = "barStaticUserEntered", .Caption = "Static User Entered"}
        Me.txtDeductible = New Label With {.Name = "txtDeductible", .Text = "txt Deductible"}
        Me.txtInsurance = New Label With {.Name = "txtInsurance", .Text = "txt Insurance"}
        Me.txtGroup = New Label With {.Name = "txtGroup", .Text = "txt Group"}
        Me.txtPolicy = New Label With {.Name = "txtPolicy", .Text = "txt Policy"}
        ' frmMain.37.vb
        Me.xtrTbCalendar = New SplitContainer With {.Name = "xtrTbCalendar"}
        Me.ResourcesInterval_Tick = New Timer(Me.components)
        Me.resourcesCheckedComboBoxControl1 = New DevExpress.XtraScheduler.UI.ResourcesPopupCheckedListBoxControl With {.Name = "resourcesCheckedComboBoxControl1"}
        Me.cmbResources = New DevExpress.XtraEditors.ComboBoxEdit With {.Name = "cmbResources"}
        ' frmMain.38.vb
        Me.ContextMenuStrip1 = New ContextMenuStrip(Me.components) With {.Name = "ContextMenuStrip1"}
        Me.cboApptType = New ToolStripComboBox With {.Name = "cboApptType"}
        Me.ContextMenuStrip2 = New ContextMenuStrip(Me.components) With {.Name = "ContextMenuStrip2"}
        Me.Example = New Label With {.Name = "Example"}
        ' frmMain.39.vb
        Me.cmbCategory = New ToolStripComboBox With {.Name = "cmbCategory"}
        Me.cmsAppointmentStatus = New ContextMenuStrip(Me.components) With {.Name = "cmsAppointmentStatus"}
        Me.tsmiScheduled = New ToolStripMenuItem With {.Name = "tsmiScheduled", .Text = "Scheduled"}
        Me.tsmiPatientArrived = New ToolStripMenuItem With {.Name = "tsmiPatientArrived", .Text = "Patient Arrived"}
        Me.tsmiCanceled = New ToolStripMenuItem With {.Name = "tsmiCanceled", .Text = "Canceled"}
        Me.tsmiNoShow = New ToolStripMenuItem With {.Name = "tsmiNoShow", .Text = "No Show"}
        Me.tsmiCheckedOut = New ToolStripMenuItem With {.Name = "tsmiCheckedOut", .Text = "Checked Out"}
        Me.cmbContextMenuCategory = New ToolStripComboBox With {.Name = "cmbContextMenuCategory"}
        ' frmMain.41.vb
        Me.ErrorProvider1 = New ErrorProvider(Me.components)
        Me.cboCityZip = New ComboBox With {.Name = "cboCityZip"}
        Me.txtZip = New TextBox With {.Name = "txtZip"}
        Me.cboCountyZip = New ComboBox With {.Name = "cboCountyZip"}
        Me.txtCounty = New TextBox With {.Name = "txtCounty"}
        Me.cboSchool = New ToolStripComboBox With {.Name = "cboSchool"}
        Me.txtCity = New TextBox With {.Name = "txtCity"}
        Me.txtState = New TextBox With {.Name = "txtState"}
        ' frmMain.42.vb
        Me.cboDoctors = New ComboBox With {.Name = "cboDoctors"}
        ' frmMain.43.vb
        Me.SplitContainer8 = New SplitContainer With {.Name = "SplitContainer8"}
        Me.SplitContainer5 = New SplitContainer With {.Name = "SplitContainer5"}
        Me.SplitContainer12 = New SplitContainer With {.Name = "SplitContainer12"}
        Me.Timer2 = New Timer(Me.components)
        Me.btnCollapsePatientInformationPanel = New Button With {.Name = "btnCollapsePatientInformationPanel", .Text = "Collapse Patient Information Panel"}
        ' frmMain.44.vb
        Me.tabPatientProcedures = New TabPage With {.Name = "tabPatientProcedures", .Text = "Patient Procedures", .AutoScroll = True}
        Me.cmdPatientProceduresPrint = New Button With {.Name = "cmdPatientProceduresPrint", .Text = "Patient Procedures Print"}
        Me.cboPatientProceduresSelect = New ComboBox With {.Name = "cboPatientProceduresSelect"}
        Me.cmdPatientProcedures = New Button With {.Name = "cmdPatientProcedures", .Text = "Patient Procedures"}
        ' frmMain.45.vb
        Me.cmdPatientFiles = New Button With {.Name = "cmdPatientFiles", .Text = "Patient Files"}
        Me.txtEmailAddress = New TextBox With {.Name = "txtEmailAddress"}
        Me.cboCity = New ComboBox With {.Name = "cboCity"}
        Me.BarStaticUser = New DevExpress.XtraBars.BarStaticItem With {.Name = "BarStaticUser", .Caption = "Bar Static User"}
        Me.lblDays = New DevExpress.XtraEditors.LabelControl With {.Name = "lblDays", .Text = "Days"}
        Me.lblTo = New DevExpress.XtraEditors.LabelControl With {.Name = "lblTo", .Text = "To"}
        Me.PrintEditToolStripMenuItem = New DevExpress.XtraBars.BarButtonItem With {.Name = "PrintEditToolStripMenuItem", .Caption = "Print Edit"}
        Me.tmrMenuTimer = New Timer(Me.components) With {.Interval = 60000}
        Me.cboPatientID = New ComboBox With {.Name = "cboPatientID"}
        ' frmMain.46.vb
        Me.cmbPatients = New ComboBox With {.Name = "cmbPatients"}
        Me.gvHeightWeight = New DevExpress.XtraGrid.Views.Grid.GridView With {.Name = "gvHeightWeight"}
        Me.lblFrom = New DevExpress.XtraEditors.LabelControl With {.Name = "lblFrom", .Text = "From"}
        Me.ceVitals = New DevExpress.XtraEditors.PopupContainerEdit With {.Name = "ceVitals", .Width = 260}
        Me.ceHeightWeight = New DevExpress.XtraEditors.PopupContainerEdit With {.Name = "ceHeightWeight", .Width = 260}
        Me.cmbPatientIDs = New ComboBox With {.Name = "cmbPatientIDs"}
        ' frmMain.47.vb
        Me.lblName2 = New Label With {.Name = "lblName2", .Text = "Name 2"}
        Me.lblName1 = New Label With {.Name = "lblName1", .Text = "Name 1"}
        Me.cmbPatientID = New ComboBox With {.Name = "cmbPatientID"}
        ' frmMain.48.vb
        Me.ejAd = New TextBox With {.Name = "ejAd"}
        Me.ejTitle = New TextBox With {.Name = "ejTitle"}
        Me.ejAdd = New TextBox With {.Name = "ejAdd"}
        Me.btnReportNow = New Button With {.Name = "btnReportNow", .Text = "Report Now"}
        Me.cAssessor = New ComboBox With {.Name = "cAssessor"}
        Me.dgData = New DevExpress.XtraGrid.Views.Grid.GridView With {.Name = "dgData"}
        Me.btnCaseFileReport = New Button With {.Name = "btnCaseFileReport", .Text = "Case File Report"}
        Me.cContacts = New ComboBox With {.Name = "cContacts"}
        ' frmMain.49.vb
        Me.TextBox1 = New MaskedTextBox With {.Name = "TextBox1"}
        Me.TextBox5 = New MaskedTextBox With {.Name = "TextBox5"}
        Me.TextBox4 = New MaskedTextBox With {.Name = "TextBox4"}
        Me.TextBox2 = New MaskedTextBox With {.Name = "TextBox2"}
        Me.tbTitle = New MaskedTextBox With {.Name = "tbTitle"}
        Me.tbPcr = New MaskedTextBox With {.Name = "tbPcr"}
        Me.tbImmunoassay = New MaskedTextBox With {.Name = "tbImmunoassay"}
        Me.txtNotes = New MaskedTextBox With {.Name = "txtNotes"}
        Me.tbSsv = New MaskedTextBox With {.Name = "tbSsv"}
        Me.TextBox3 = New MaskedTextBox With {.Name = "TextBox3"}
        Me.tbLarsYr = New MaskedTextBox With {.Name = "tbLarsYr"}
        Me.tbLarsFIPS = New MaskedTextBox With {.Name = "tbLarsFIPS"}
        Me.tbLarsId = New MaskedTextBox With {.Name = "tbLarsId"}
        Me.tbLabTypes = New MaskedTextBox With {.Name = "tbLabTypes"}
        ' frmMain.50.vb
        Me.cmbEstimateQuickClick = New ComboBox With {.Name = "cmbEstimateQuickClick"}
        ' frmMain.52.vb
        Me.lblStatus = New Label With {.Name = "lblStatus", .Text = "Status"}
        ' frmMain.designer.vb
        Me.lblField01 = New Label With {.Name = "lblField01", .Text = "Field 01"}
        Me.txtField02 = New TextBox With {.Name = "txtField02"}
        Me.lblField03 = New Label With {.Name = "lblField03", .Text = "Field 03"}
        Me.lblField04 = New Label With {.Name = "lblField04", .Text = "Field 04"}
        Me.mskField05 = New MaskedTextBox With {.Name = "mskField05"}
        Me.txtField06 = New TextBox With {.Name = "txtField06"}
        Me.lblField07 = New Label With {.Name = "lblField07", .Text = "Field 07"}
        Me.lblField08 = New Label With {.Name = "lblField08", .Text = "Field 08"}
        Me.mskField09 = New MaskedTextBox With {.Name = "mskField09"}
        Me.txtField10 = New TextBox With {.Name = "txtField10"}
        Me.lblField11 = New Label With {.Name = "lblField11", .Text = "Field 11"}
        Me.lblField12 = New Label With {.Name = "lblField12", .Text = "Field 12"}
        Me.mskField13 = New MaskedTextBox With {.Name = "mskField13"}
        Me.txtField14 = New TextBox With {.Name = "txtField14"}
        Me.lblField15 = New Label With {.Name = "lblField15", .Text = "Field 15"}
        Me.txtField16 = New TextBox With {.Name = "txtField16"}
        Me.lblField17 = New Label With {.Name = "lblField17", .Text = "Field 17"}
        Me.lblField18 = New Label With {.Name = "lblField18", .Text = "Field 18"}
        Me.lblField19 = New Label With {.Name = "lblField19", .Text = "Field 19"}
        Me.txtField20 = New TextBox With {.Name = "txtField20"}
        Me.lblField21 = New Label With {.Name = "lblField21", .Text = "Field 21"}
        Me.mskField22 = New MaskedTextBox With {.Name = "mskField22"}
        Me.lblField23 = New Label With {.Name = "lblField23", .Text = "Field 23"}
        Me.mskField24 = New MaskedTextBox With {.Name = "mskField24"}
        Me.lblField25 = New Label With {.Name = "lblField25", .Text = "Field 25"}
        Me.mskField26 = New MaskedTextBox With {.Name = "mskField26"}
        ' frmMain.2.Designer.vb
        Me.Label4 = New Label With {.Name = "Label4"}
        Me.mtbYear = New MaskedTextBox With {.Name = "mtbYear"}
        Me.Label3 = New Label With {.Name = "Label3"}
        Me.cmbFrequency = New ComboBox With {.Name = "cmbFrequency"}
        Me.Label7 = New Label With {.Name = "Label7"}
        Me.Label6 = New Label With {.Name = "Label6"}
        Me.mtbApplAcctRec = New MaskedTextBox With {.Name = "mtbApplAcctRec"}
        Me.mtbApplAcctPol = New MaskedTextBox With {.Name = "mtbApplAcctPol"}
        Me.mtbRenewlAcctRec = New MaskedTextBox With {.Name = "mtbRenewlAcctRec"}
        Me.Label1 = New Label With {.Name = "Label1"}
        Me.cmbIssueState = New ComboBox With {.Name = "cmbIssueState"}
        Me.txtIssueCity = New TextBox With {.Name = "txtIssueCity"}
        Me.Label11 = New Label With {.Name = "Label11"}
        Me.Label15 = New Label With {.Name = "Label15"}
        Me.txtLicensedLine = New TextBox With {.Name = "txtLicensedLine"}
        Me.Label16 = New Label With {.Name = "Label16"}
        Me.txtBusinessEntity = New TextBox With {.Name = "txtBusinessEntity"}
        Me.Label17 = New Label With {.Name = "Label17"}
        Me.chkRefNoGiven = New CheckBox With {.Name = "chkRefNoGiven", .Text = "Ref No Given"}
        Me.txtEndTerrExp = New TextBox With {.Name = "txtEndTerrExp"}
        Me.txtEndTerrExos = New TextBox With {.Name = "txtEndTerrExos"}
        Me.txtStartTerrExos = New TextBox With {.Name = "txtStartTerrExos"}
        Me.Label146 = New Label With {.Name = "Label146"}
        Me.Label150 = New Label With {.Name = "Label150"}
        Me.Label153 = New Label With {.Name = "Label153"}
        Me.tabCV = New TabPage With {.Name = "tabCV", .Text = "CV", .AutoScroll = True}
        Me.btnCVGenerate = New Button With {.Name = "btnCVGenerate", .Text = "CV Generate"}
        Me.btnCVRepInqs = New Button With {.Name = "btnCVRepInqs", .Text = "CV Rep Inqs"}
        Me.gbCertDtl = New GroupBox With {.Name = "gbCertDtl", .Text = "Cert Dtl"}
        ' frmMain.3.Designer.vb
        Me.txtUplift = New TextBox With {.Name = "txtUplift"}
        Me.Label138 = New Label With {.Name = "Label138"}
        Me.btnHide138 = New Button With {.Name = "btnHide138", .Text = "Hide 138"}
        Me.txtCommRate = New TextBox With {.Name = "txtCommRate"}
        Me.Label149 = New Label With {.Name = "Label149"}
        Me.txtGST = New TextBox With {.Name = "txtGST"}
        Me.Label140 = New Label With {.Name = "Label140"}
        Me.Label78 = New Label With {.Name = "Label78"}
        Me.Label115 = New Label With {.Name = "Label115"}
        Me.txtInspAmount = New TextBox With {.Name = "txtInspAmount"}
        Me.Label109 = New Label With {.Name = "Label109"}
        Me.txtLevyAmount = New TextBox With {.Name = "txtLevyAmount"}
        Me.lblLevyAmount = New Label With {.Name = "lblLevyAmount", .Text = "Levy Amount"}
        Me.cmbInspType = New ComboBox With {.Name = "cmbInspType"}
        Me.lblInspType = New Label With {.Name = "lblInspType", .Text = "Insp Type"}
        Me.txtLevyRate = New TextBox With {.Name = "txtLevyRate"}
        Me.lblLevyRate = New Label With {.Name = "lblLevyRate", .Text = "Levy Rate"}
        Me.txtLevyPercent = New TextBox With {.Name = "txtLevyPercent"}
        Me.lblLevyPercent = New Label With {.Name = "lblLevyPercent", .Text = "Levy Percent"}
        Me.cmbLevyType = New ComboBox With {.Name = "cmbLevyType"}
        Me.Label86 = New Label With {.Name = "Label86"}
        Me.grpWork = New GroupBox With {.Name = "grpWork", .Text = "Work"}
        Me.radDependent = New RadioButton With {.Name = "radDependent", .Text = "Dependent"}
        Me.optNone = New RadioButton With {.Name = "optNone", .Text = "None"}
        Me.radDevelopment = New RadioButton With {.Name = "radDevelopment", .Text = "Development"}
        Me.radCommission = New RadioButton With {.Name = "radCommission", .Text = "Commission"}
        Me.GroupBox1 = New GroupBox With {.Name = "GroupBox1", .Text = "GroupBox1"}
        Me.cmbTown2 = New ComboBox With {.Name = "cmbTown2"}
        Me.Label51 = New Label With {.Name = "Label51"}
        Me.lblPostcode3 = New Label With {.Name = "lblPostcode3", .Text = "Postcode 3"}
        Me.txtPostcode3 = New MaskedTextBox With {.Name = "txtPostcode3"}
        Me.txtLot = New TextBox With {.Name = "txtLot"}
        Me.Label49 = New Label With {.Name = "Label49"}
        Me.lblAddress2 = New Label With {.Name = "lblAddress2", .Text = "Address 2"}
        ' frmMain.3.vb
        Me.c825b27377adb138fcfa4cf6de9df49dc = New DevExpress.XtraBars.BarButtonItem With {.Name = "c825b27377adb138fcfa4cf6de9df49dc"}
        Me.c5689a87d7053ca280962c9a3f7ad603f = New DevExpress.XtraBars.BarButtonItem With {.Name = "c5689a87d7053ca280962c9a3f7ad603f"}
        Me.c0cc89e32d1cbde573d58e903270804bd = New DevExpress.XtraBars.BarButtonItem With {.Name = "c0cc89e32d1cbde573d58e903270804bd"}
        Me.cdb1a06512cbe6aa96ede9de7760dd36b = New TextBox With {.Name = "cdb1a06512cbe6aa96ede9de7760dd36b"}
        Me.c1df0e51730bb226736d393888b3142fe = New Label With {.Name = "c1df0e51730bb226736d393888b3142fe"}
        Me.c5954a1d7086dc3780c434e9cfa67856f = New ToolStripMenuItem With {.Name = "c5954a1d7086dc3780c434e9cfa67856f"}
        Me.c70d5a8599b4f196440e85a22dccf5046 = New DevExpress.XtraBars.BarButtonItem With {.Name = "c70d5a8599b4f196440e85a22dccf5046"}
        Me.caa0a61911013dbae3899b825cab814cf = New ToolStripMenuItem With {.Name = "caa0a61911013dbae3899b825cab814cf"}
        Me.c04da4f7941ade2986cb8ea6cdfcd483d = New DevExpress.XtraBars.BarButtonItem With {.Name = "c04da4f7941ade2986cb8ea6cdfcd483d"}
        Me.c4f4eb185b6e3b63503a43c242fc1d5b6 = New ToolStripMenuItem With {.Name = "c4f4eb185b6e3b63503a43c242fc1d5b6"}
        Me.c699449331396d9fc325a48eab4a3dd13 = New DevExpress.XtraBars.BarButtonItem With {.Name = "c699449331396d9fc325a48eab4a3dd13"}
        Me.c6988f3d9cc228b7ef2b8e46cf2c8567c = New DevExpress.XtraBars.BarSubItem With {.Name = "c6988f3d9cc228b7ef2b8e46cf2c8567c"}
        Me.c9a6aef50c73d5720ad2d6b5be12e1f6f = New DevExpress.XtraBars.BarButtonItem With {.Name = "c9a6aef50c73d5720ad2d6b5be12e1f6f"}
        Me.c45d0fd5d268b4215ec5e316ae2d31285 = New DevExpress.XtraBars.BarButtonItem With {.Name = "c45d0fd5d268b4215ec5e316ae2d31285"}
        Me.c4e712c26557fe68879699bec21a89db4 = New DevExpress.XtraBars.BarButtonItem With {.Name = "c4e712c26557fe68879699bec21a89db4"}
        Me.cc3ab1ebbe132644904caae96e6ae2ce4 = New DevExpress.XtraBars.BarSubItem With {.Name = "cc3ab1ebbe132644904caae96e6ae2ce4"}
        Me.c20788bd662f0201094113631d8b7207b = New DevExpress.XtraBars.BarSubItem With {.Name = "c20788bd662f0201094113631d8b7207b"}
        Me.cf30b35830e4496f05d5b636c2515268a = New DevExpress.XtraBars.BarButtonItem With {.Name = "cf30b35830e4496f05d5b636c2515268a"}
        Me.cf84736c5a63296123d07ebf50f95327d = New DevExpress.XtraBars.BarButtonItem With {.Name = "cf84736c5a63296123d07ebf50f95327d"}
        Me.ca40355afd525a5cec2740851974af1fa = New DevExpress.XtraBars.BarSubItem With {.Name = "ca40355afd525a5cec2740851974af1fa"}
        Me.c0444ff3bb6382191515007ca9cbd2506 = New DevExpress.XtraBars.BarButtonItem With {.Name = "c0444ff3bb6382191515007ca9cbd2506"}
        Me.c38bd95e03a0bdedf7f4ba4d37ccaeefd = New DevExpress.XtraBars.BarButtonItem With {.Name = "c38bd95e03a0bdedf7f4ba4d37ccaeefd"}
        Me.c75d196d71892094c0eb0a2695de8fd90 = New DevExpress.XtraBars.BarButtonItem With {.Name = "c75d196d71892094c0eb0a2695de8fd90"}
        Me.ce73cf3c7945ed1eba8bf9dc6ad1a477f = New DevExpress.XtraBars.BarButtonItem With {.Name = "ce73cf3c7945ed1eba8bf9dc6ad1a477f"}
        Me.cabc6123c1507affaee8540966d0eb90b = New CheckBox With {.Name = "cabc6123c1507affaee8540966d0eb90b"}
        Me.c63cee2dbac36590209cf8cc9ccb3f813 = New CheckBox With {.Name = "c63cee2dbac36590209cf8cc9ccb3f813"}
        Me.c79979eea0309596b3702f75249e0e864 = New CheckBox With {.Name = "c79979eea0309596b3702f75249e0e864"}
        Me.c61a92b965cd995c470ac1c6cd17d6170 = New TabPage With {.Name = "c61a92b965cd995c470ac1c6cd17d6170", .AutoScroll = True}
        Me.c45815107f9a03a6d5f5530aaf894bb72 = New TabPage With {.Name = "c45815107f9a03a6d5f5530aaf894bb72", .AutoScroll = True}
        Me.cb0270e811a6026d1cb274a63874b3821 = New Button With {.Name = "cb0270e811a6026d1cb274a63874b3821"}
        Me.ccad22e7e74186f1cf1dc9040161153e6 = New Button With {.Name = "ccad22e7e74186f1cf1dc9040161153e6"}
        Me.c3e2d9d97f9088151e98ab2615349b506 = New Button With {.Name = "c3e2d9d97f9088151e98ab2615349b506"}
        Me.cb28f8a8293c283fff7c46cc298ed9ad4 = New Button With {.Name = "cb28f8a8293c283fff7c46cc298ed9ad4"}
        Me.cc53b5f30f128f2ac9550a6e67f80829e = New DevExpress.XtraEditors.LabelControl With {.Name = "cc53b5f30f128f2ac9550a6e67f80829e"}
        Me.c29f7644e3744c3ee343930b0ad6eb174 = New Button With {.Name = "c29f7644e3744c3ee343930b0ad6eb174"}
        Me.cfd2c5d604e97b10be89ccd25d892600f = New DevExpress.XtraGrid.GridControl With {.Name = "cfd2c5d604e97b10be89ccd25d892600f", .Size = New System.Drawing.Size(560, 150)}
        Me.c01d27f90b534e0985bce52b09d0cccd7 = New DevExpress.XtraGrid.Views.Grid.GridView With {.Name = "c01d27f90b534e0985bce52b09d0cccd7"}
        Me.cb464f95abd9ec1f07c2cc73cf011c9c2 = New DevExpress.XtraGrid.Views.Grid.GridView With {.Name = "cb464f95abd9ec1f07c2cc73cf011c9c2"}
        Me.c9f1ab70ed99c2be989843c05a729923e = New DevExpress.XtraGrid.Columns.GridColumn With {.Name = "c9f1ab70ed99c2be989843c05a729923e"}
        Me.c00b53086426ce0513e9314ba722641f2 = New DevExpress.XtraGrid.Columns.GridColumn With {.Name = "c00b53086426ce0513e9314ba722641f2"}
        ' frmMain.4.Designer.vb
        Me.mtbZip = New MaskedTextBox With {.Name = "mtbZip"}
        Me.lblCity = New Label With {.Name = "lblCity", .Text = "City"}
        Me.mtbState = New MaskedTextBox With {.Name = "mtbState"}
        Me.lblState = New Label With {.Name = "lblState", .Text = "State"}
        Me.mtbCity = New MaskedTextBox With {.Name = "mtbCity"}
        Me.lblZip = New Label With {.Name = "lblZip", .Text = "Zip"}
        Me.cmbCountry = New ComboBox With {.Name = "cmbCountry"}
        Me.tbMailingStreet = New TextBox With {.Name = "tbMailingStreet"}
        Me.lblMailingStreet = New Label With {.Name = "lblMailingStreet", .Text = "Mailing Street"}
        Me.lblMailingCountry = New Label With {.Name = "lblMailingCountry", .Text = "Mailing Country"}
        Me.tbBillingStreet = New TextBox With {.Name = "tbBillingStreet"}
        Me.lblBillingStreet = New Label With {.Name = "lblBillingStreet", .Text = "Billing Street"}
        Me.tbMailingAddress = New TextBox With {.Name = "tbMailingAddress"}
        Me.lblBillingCountry = New Label With {.Name = "lblBillingCountry", .Text = "Billing Country"}
        Me.tbBillingCity = New TextBox With {.Name = "tbBillingCity"}
        Me.tbDBA = New TextBox With {.Name = "tbDBA"}
        Me.tbName = New TextBox With {.Name = "tbName"}
        Me.lblDBA = New Label With {.Name = "lblDBA", .Text = "DBA"}
        Me.lblName = New Label With {.Name = "lblName", .Text = "Name"}
        Me.lblCID = New Label With {.Name = "lblCID", .Text = "CID"}
        Me.tpCustomer = New TabPage With {.Name = "tpCustomer", .Text = "tp Customer", .AutoScroll = True}
        Me.btnLeads2Customer = New Button With {.Name = "btnLeads2Customer", .Text = "Leads 2Customer"}
        Me.btnSaveCustomer = New Button With {.Name = "btnSaveCustomer", .Text = "Save Customer"}
        Me.btnAddNewProspect = New Button With {.Name = "btnAddNewProspect", .Text = "Add New Prospect"}
        Me.lblCOntact = New Label With {.Name = "lblCOntact", .Text = "C Ontact"}
        Me.mtbFax = New MaskedTextBox With {.Name = "mtbFax"}
        Me.lblFax = New Label With {.Name = "lblFax", .Text = "Fax"}
        ' frmMain.4.vb
        Me.cPicNew = New DevExpress.XtraGrid.Columns.GridColumn With {.Name = "cPicNew"}
        Me.CstSaveButton = New Button With {.Name = "CstSaveButton", .Text = "Cst Save Button"}
        Me.cstnewbutton = New DevExpress.XtraBars.BarButtonItem With {.Name = "cstnewbutton", .Caption = "cstnewbutton"}
        Me.ComparePicturesToolStripMenuItem = New DevExpress.XtraBars.BarSubItem With {.Name = "ComparePicturesToolStripMenuItem", .Caption = "Compare Pictures"}
        Me.cstUndotoolstripbutton = New DevExpress.XtraBars.BarButtonItem With {.Name = "cstUndotoolstripbutton", .Caption = "cst Undotoolstripbutton"}
        Me.cstredotoolstripbutton = New DevExpress.XtraBars.BarButtonItem With {.Name = "cstredotoolstripbutton", .Caption = "cstredotoolstripbutton"}
        Me.CstCutToolStripButton = New DevExpress.XtraBars.BarButtonItem With {.Name = "CstCutToolStripButton", .Caption = "Cst Cut Tool Strip Button"}
        Me.cstcopytoolstripbutton = New DevExpress.XtraBars.BarButtonItem With {.Name = "cstcopytoolstripbutton", .Caption = "cstcopytoolstripbutton"}
        Me.PictureToolStripMenuItem = New DevExpress.XtraBars.BarSubItem With {.Name = "PictureToolStripMenuItem", .Caption = "Picture"}
        Me.cstpastebutton = New DevExpress.XtraBars.BarButtonItem With {.Name = "cstpastebutton", .Caption = "cstpastebutton"}
        Me.PictureButton1 = New DevExpress.XtraBars.BarButtonItem With {.Name = "PictureButton1", .Caption = "Picture Button 1"}
        Me.PictureButton2 = New DevExpress.XtraBars.BarButtonItem With {.Name = "PictureButton2", .Caption = "Picture Button 2"}
        Me.bttnSave11 = New Button With {.Name = "bttnSave11", .Text = "bttn Save 11"}
        Me.grdPicture11 = New DevExpress.XtraGrid.GridControl With {.Name = "grdPicture11", .Size = New System.Drawing.Size(560, 150)}
        Me.grdPictureView11 = New DevExpress.XtraGrid.Views.Grid.GridView With {.Name = "grdPictureView11"}
        Me.cNoPicText = New DevExpress.XtraGrid.Columns.GridColumn With {.Name = "cNoPicText"}
        Me.GridColumn14 = New DevExpress.XtraGrid.Columns.GridColumn With {.Name = "GridColumn14"}
        Me.GridColumn15 = New DevExpress.XtraGrid.Columns.GridColumn With {.Name = "GridColumn15"}
        Me.GridView11 = New DevExpress.XtraGrid.Views.Grid.GridView With {.Name = "GridView11"}
        Me.lblSample = New DevExpress.XtraEditors.LabelControl With {.Name = "lblSample", .Text = "Sample"}
        Me.btnBrowse = New Button With {.Name = "btnBrowse", .Text = "Browse"}
        Me.bttnBrowse_Picture = New Button With {.Name = "bttnBrowse_Picture", .Text = "bttn Browse Picture"}
        Me.grdPicture12 = New DevExpress.XtraGrid.GridControl With {.Name = "grdPicture12", .Size = New System.Drawing.Size(560, 150)}
        Me.grdPictureView12 = New DevExpress.XtraGrid.Views.Grid.GridView With {.Name = "grdPictureView12"}
        Me.GridColumn16 = New DevExpress.XtraGrid.Columns.GridColumn With {.Name = "GridColumn16"}
        Me.cNoPicArcPrescription = New DevExpress.XtraGrid.Columns.GridColumn With {.Name = "cNoPicArcPrescription"}
        Me.cNoTextArcPrescription = New DevExpress.XtraGrid.Columns.GridColumn With {.Name = "cNoTextArcPrescription"}
        Me.GridView12 = New DevExpress.XtraGrid.Views.Grid.GridView With {.Name = "GridView12"}
        Me.lblSample2 = New DevExpress.XtraEditors.LabelControl With {.Name = "lblSample2", .Text = "Sample 2"}
        Me.btnDeleteImage = New Button With {.Name = "btnDeleteImage", .Text = "Delete Image"}
        Me.BsActivity = New BindingSource(Me.components)
        Me.BsPrescriptions = New BindingSource(Me.components)
        Me.usp_GetPatientActivityTableAdapter1 = New Platinum.dsPrescriptionsTableAdapters.usp_GetPatientActivityTableAdapter
        Me.BsProcedures = New BindingSource(Me.components)
        Me.usp_GetPatientActivityTableAdapter11 = New Platinum.dsProceduresTableAdapters.usp_GetPatientActivityTableAdapter
        Me.ArchiveTreatmentsToolStripMenuItem = New DevExpress.XtraBars.BarSubItem With {.Name = "ArchiveTreatmentsToolStripMenuItem", .Caption = "Archive Treatments"}
        Me.cstarchivebutton = New DevExpress.XtraBars.BarButtonItem With {.Name = "cstarchivebutton", .Caption = "cstarchivebutton"}
        Me.cstunarchivebutton = New DevExpress.XtraBars.BarButtonItem With {.Name = "cstunarchivebutton", .Caption = "cstunarchivebutton"}
        Me.DeletePrescriptionToolStripMenuItem = New DevExpress.XtraBars.BarSubItem With {.Name = "DeletePrescriptionToolStripMenuItem", .Caption = "Delete Prescription"}
        Me.DeletePrescriptionButton = New DevExpress.XtraBars.BarButtonItem With {.Name = "DeletePrescriptionButton", .Caption = "Delete Prescription Button"}
        Me.UnDoDeleteToolStripMenuItem = New DevExpress.XtraBars.BarButtonItem With {.Name = "UnDoDeleteToolStripMenuItem", .Caption = "Un Do Delete"}
        ' frmMain.5.Designer.vb
        Me.txtPhUD4 = New MaskedTextBox With {.Name = "txtPhUD4"}
        Me.LblPh3 = New Label With {.Name = "LblPh3", .Text = "Lbl Ph 3"}
        Me.txtPhUD3 = New MaskedTextBox With {.Name = "txtPhUD3"}
        Me.LblPh2 = New Label With {.Name = "LblPh2", .Text = "Lbl Ph 2"}
        Me.txtPhUD2 = New MaskedTextBox With {.Name = "txtPhUD2"}
        Me.LblPh1 = New Label With {.Name = "LblPh1", .Text = "Lbl Ph 1"}
        Me.txtPhUD1 = New MaskedTextBox With {.Name = "txtPhUD1"}
        Me.ckUD10 = New CheckBox With {.Name = "ckUD10", .Text = "UD10"}
        Me.ckUD9 = New CheckBox With {.Name = "ckUD9", .Text = "UD9"}
        Me.ckUD8 = New CheckBox With {.Name = "ckUD8", .Text = "UD8"}
        Me.ckUD7 = New CheckBox With {.Name = "ckUD7", .Text = "UD7"}
        Me.ckUD6 = New CheckBox With {.Name = "ckUD6", .Text = "UD6"}
        Me.ckUD5 = New CheckBox With {.Name = "ckUD5", .Text = "UD5"}
        Me.ckUD4 = New CheckBox With {.Name = "ckUD4", .Text = "UD4"}
        Me.ckUD3 = New CheckBox With {.Name = "ckUD3", .Text = "UD3"}
        ' frmMain.5.vb
        Me.c025923a2475a61129acc2dc7c3bec986 = New CheckBox With {.Name = "c025923a2475a61129acc2dc7c3bec986"}
        Me.c1e53f10d54e3f074133a3507e5a56a7b = New Label With {.Name = "c1e53f10d54e3f074133a3507e5a56a7b"}
        Me.c29aea637187cf9c7ada714f97cb395d8 = New MaskedTextBox With {.Name = "c29aea637187cf9c7ada714f97cb395d8"}
        Me.c4bc38bd9ee342c28f587b53b941327ac = New Label With {.Name = "c4bc38bd9ee342c28f587b53b941327ac"}
        Me.c33348d5776c694000eaf1027e7bdf961 = New MaskedTextBox With {.Name = "c33348d5776c694000eaf1027e7bdf961"}
        Me.c5f2990184593cbb22eb495bbbcb0e6ed = New Label With {.Name = "c5f2990184593cbb22eb495bbbcb0e6ed"}
        Me.c3a0574cba669a998a856c7b3fe76f833 = New MaskedTextBox With {.Name = "c3a0574cba669a998a856c7b3fe76f833"}
        Me.c1df5301a51967b50d32c63a1b3c3da6c = New Label With {.Name = "c1df5301a51967b50d32c63a1b3c3da6c"}
        Me.c509bc69ffe4396359569030421dccd61 = New MaskedTextBox With {.Name = "c509bc69ffe4396359569030421dccd61"}
        Me.cce31c6c0a2f555b358424aa17fb554d3 = New ToolStripMenuItem With {.Name = "cce31c6c0a2f555b358424aa17fb554d3"}
        Me.c81e8c12612bdbb441b590961fcf58474 = New ToolStripMenuItem With {.Name = "c81e8c12612bdbb441b590961fcf58474"}
        Me.ca4973b03297a043032fa9691a58c0fa6 = New ToolStripSeparator With {.Name = "ca4973b03297a043032fa9691a58c0fa6"}
        Me.ce06876fb0acfd2de1de17331a5fc1d10 = New DevExpress.XtraBars.BarSubItem With {.Name = "ce06876fb0acfd2de1de17331a5fc1d10"}
        Me.c00996938185a6a5c427bf6ece355b52c = New DevExpress.XtraBars.BarButtonItem With {.Name = "c00996938185a6a5c427bf6ece355b52c"}
        Me.c6fad98c1bba42a3ffc37c2da085d429f = New DevExpress.XtraBars.BarButtonItem With {.Name = "c6fad98c1bba42a3ffc37c2da085d429f"}
        Me.ce4b92d4477c7f615da40cfa8d8d5cc3d = New DevExpress.XtraBars.BarSubItem With {.Name = "ce4b92d4477c7f615da40cfa8d8d5cc3d"}
        Me.c7d339c5812ad4bc3b4bd22befb826ffe = New DevExpress.XtraBars.BarButtonItem With {.Name = "c7d339c5812ad4bc3b4bd22befb826ffe"}
        Me.ce609ecf80a0c02092e3c4f635a208b73 = New DevExpress.XtraBars.BarButtonItem With {.Name = "ce609ecf80a0c02092e3c4f635a208b73"}
        Me.c2508f54d25eb0d0a5e0b360122cca17f = New DevExpress.XtraBars.BarButtonItem With {.Name = "c2508f54d25eb0d0a5e0b360122cca17f"}
        Me.cc2473ec40b72a7fc6f07901438ba2289 = New DevExpress.XtraBars.BarButtonItem With {.Name = "cc2473ec40b72a7fc6f07901438ba2289"}
        Me.c85a63a30fd9ee9f7171db2401d3d930a = New DevExpress.XtraBars.BarSubItem With {.Name = "c85a63a30fd9ee9f7171db2401d3d930a"}
        Me.cc028e81ede5df2801baeaee6d8476b50 = New DevExpress.XtraBars.BarButtonItem With {.Name = "cc028e81ede5df2801baeaee6d8476b50"}
        Me.c7d8cce9ddba81ff088c90a635fa4f585 = New DevExpress.XtraBars.BarButtonItem With {.Name = "c7d8cce9ddba81ff088c90a635fa4f585"}
        Me.c7db713fc33898d96e0d4f5127d564b5e = New DevExpress.XtraBars.BarButtonItem With {.Name = "c7db713fc33898d96e0d4f5127d564b5e"}
        Me.c85d50da39d4032e1164733fe38f93f03 = New Timer(Me.components)
        Me.cca0338a97a4992060b2175eec92e7dfd = New Button With {.Name = "cca0338a97a4992060b2175eec92e7dfd"}
        Me.cc32420916b6334f77e53076011ce3e2f = New DevExpress.XtraBars.BarSubItem With {.Name = "cc32420916b6334f77e53076011ce3e2f"}
        Me.c29ccb0637a4c6a0065b900007c15fb1c = New DevExpress.XtraBars.BarButtonItem With {.Name = "c29ccb0637a4c6a0065b900007c15fb1c"}
        Me.c4fb7f50e8c30d8cae36296745a07daa2 = New DevExpress.XtraBars.BarButtonItem With {.Name = "c4fb7f50e8c30d8cae36296745a07daa2"}
        ' frmMain.6.Designer.vb
        Me.chkOneYearWarranty = New CheckBox With {.Name = "chkOneYearWarranty", .Text = "One Year Warranty"}
        Me.chkSpecialDepartmental = New CheckBox With {.Name = "chkSpecialDepartmental", .Text = "Special Departmental"}
        Me.lblSolar = New Label With {.Name = "lblSolar", .Text = "Solar"}
        Me.mskDoubleOccupancyCoaches = New MaskedTextBox With {.Name = "mskDoubleOccupancyCoaches"}
        Me.lblDOC = New Label With {.Name = "lblDOC", .Text = "DOC"}
        Me.mskNoofFourseat = New MaskedTextBox With {.Name = "mskNoofFourseat"}
        Me.lblFourSeater = New Label With {.Name = "lblFourSeater", .Text = "Four Seater"}
        Me.mskNoOfDoubleDeck = New MaskedTextBox With {.Name = "mskNoOfDoubleDeck"}
        Me.lblDoubleD = New Label With {.Name = "lblDoubleD", .Text = "Double D"}
        Me.mskNoOfTripleSeater = New MaskedTextBox With {.Name = "mskNoOfTripleSeater"}
        Me.lblTriplseater = New Label With {.Name = "lblTriplseater", .Text = "Triplseater"}
        Me.mskNoOfDesignatedTaxis = New MaskedTextBox With {.Name = "mskNoOfDesignatedTaxis"}
        Me.lblDesignated = New Label With {.Name = "lblDesignated", .Text = "Designated"}
        Me.mskOneCab = New MaskedTextBox With {.Name = "mskOneCab"}
        Me.lblOneCab = New Label With {.Name = "lblOneCab", .Text = "One Cab"}
        Me.mskNoOfCoaches = New MaskedTextBox With {.Name = "mskNoOfCoaches"}
        Me.lblCoaches = New Label With {.Name = "lblCoaches", .Text = "Coaches"}
        ' frmMain.7.Designer.vb
        Me.txtSYSALOR_MSG = New MaskedTextBox With {.Name = "txtSYSALOR_MSG"}
        Me.lblSYSALOR_MSG = New Label With {.Name = "lblSYSALOR_MSG", .Text = "SYSALOR MSG"}
        Me.txtSYSALOR_TIME = New MaskedTextBox With {.Name = "txtSYSALOR_TIME"}
        Me.lblSYSALOR_TIME = New Label With {.Name = "lblSYSALOR_TIME", .Text = "SYSALOR TIME"}
        Me.txtSYSALOR_HOLD = New TextBox With {.Name = "txtSYSALOR_HOLD"}
        Me.lblSYSALOR_HOLD = New Label With {.Name = "lblSYSALOR_HOLD", .Text = "SYSALOR HOLD"}
        Me.txtSYSALOR_START = New TextBox With {.Name = "txtSYSALOR_START"}
        Me.lblSYSALOR_START = New Label With {.Name = "lblSYSALOR_START", .Text = "SYSALOR START"}
        Me.txtSYSALOR_END = New MaskedTextBox With {.Name = "txtSYSALOR_END"}
        Me.lblSYSALOR_END = New Label With {.Name = "lblSYSALOR_END", .Text = "SYSALOR END"}
        Me.txtSYSALOR_CALLER = New TextBox With {.Name = "txtSYSALOR_CALLER"}
        Me.lblSYSALOR_CALLER = New Label With {.Name = "lblSYSALOR_CALLER", .Text = "SYSALOR CALLER"}
        Me.txtSYSALOR_FROM = New TextBox With {.Name = "txtSYSALOR_FROM"}
        Me.lblSYSALOR_FROM = New Label With {.Name = "lblSYSALOR_FROM", .Text = "SYSALOR FROM"}
        Me.txtSYSALOR_TO = New TextBox With {.Name = "txtSYSALOR_TO"}
        Me.lblSYSALOR_TO = New Label With {.Name = "lblSYSALOR_TO", .Text = "SYSALOR TO"}
        Me.txtSYSALOR_NOTES = New TextBox With {.Name = "txtSYSALOR_NOTES"}
        Me.lblSYSALOR_NOTES = New Label With {.Name = "lblSYSALOR_NOTES", .Text = "SYSALOR NOTES"}
        ' frmMain.10.Designer.vb
        Me.BarButtonItem1501 = New DevExpress.XtraBars.BarButtonItem With {.Name = "BarButtonItem1501", .Caption = "BarButtonItem1501"}
        Me.BarSubItem1501 = New DevExpress.XtraBars.BarSubItem With {.Name = "BarSubItem1501", .Caption = "BarSubItem1501"}
        Me.BarButtonItem1502 = New DevExpress.XtraBars.BarButtonItem With {.Name = "BarButtonItem1502", .Caption = "BarButtonItem1502"}
        Me.BarButtonItem1503 = New DevExpress.XtraBars.BarButtonItem With {.Name = "BarButtonItem1503", .Caption = "BarButtonItem1503"}
        Me.BarButtonItem1504 = New DevExpress.XtraBars.BarButtonItem With {.Name = "BarButtonItem1504", .Caption = "BarButtonItem1504"}
        Me.BarSubItem1502 = New DevExpress.XtraBars.BarSubItem With {.Name = "BarSubItem1502", .Caption = "BarSubItem1502"}
        Me.BarButtonItem1505 = New DevExpress.XtraBars.BarButtonItem With {.Name = "BarButtonItem1505", .Caption = "BarButtonItem1505"}
        Me.BarButtonItem1506 = New DevExpress.XtraBars.BarButtonItem With {.Name = "BarButtonItem1506", .Caption = "BarButtonItem1506"}
        Me.BarButtonItem1507 = New DevExpress.XtraBars.BarButtonItem With {.Name = "BarButtonItem1507", .Caption = "BarButtonItem1507"}
        Me.BarButtonItem1508 = New DevExpress.XtraBars.BarButtonItem With {.Name = "BarButtonItem1508", .Caption = "BarButtonItem1508"}
        Me.BarButtonItem1509 = New DevExpress.XtraBars.BarButtonItem With {.Name = "BarButtonItem1509", .Caption = "BarButtonItem1509"}
        Me.BarButtonItem1510 = New DevExpress.XtraBars.BarButtonItem With {.Name = "BarButtonItem1510", .Caption = "BarButtonItem1510"}
        Me.BarSubItem1503 = New DevExpress.XtraBars.BarSubItem With {.Name = "BarSubItem1503", .Caption = "BarSubItem1503"}
        Me.BarButtonItem1511 = New DevExpress.XtraBars.BarButtonItem With {.Name = "BarButtonItem1511", .Caption = "BarButtonItem1511"}
        Me.BarButtonItem1512 = New DevExpress.XtraBars.BarButtonItem With {.Name = "BarButtonItem1512", .Caption = "BarButtonItem1512"}
        Me.BarButtonItem1513 = New DevExpress.XtraBars.BarButtonItem With {.Name = "BarButtonItem1513", .Caption = "BarButtonItem1513"}
        Me.BarSubItem1504 = New DevExpress.XtraBars.BarSubItem With {.Name = "BarSubItem1504", .Caption = "BarSubItem1504"}
        Me.BarSubItem1505 = New DevExpress.XtraBars.BarSubItem With {.Name = "BarSubItem1505", .Caption = "BarSubItem1505"}
        Me.BarButtonItem1514 = New DevExpress.XtraBars.BarButtonItem With {.Name = "BarButtonItem1514", .Caption = "BarButtonItem1514"}
        Me.BarButtonItem1515 = New DevExpress.XtraBars.BarButtonItem With {.Name = "BarButtonItem1515", .Caption = "BarButtonItem1515"}
        Me.Bar1501 = New DevExpress.XtraBars.Bar With {.BarName = "Bar1501"}
        Me.BarStaticItem1501 = New DevExpress.XtraBars.BarStaticItem With {.Name = "BarStaticItem1501", .Caption = "BarStaticItem1501"}
        Me.BarStaticItem1502 = New DevExpress.XtraBars.BarStaticItem With {.Name = "BarStaticItem1502", .Caption = "BarStaticItem1502"}
        Me.BarStaticItem1503 = New DevExpress.XtraBars.BarStaticItem With {.Name = "BarStaticItem1503", .Caption = "BarStaticItem1503"}
        Me.BarSubItem1506 = New DevExpress.XtraBars.BarSubItem With {.Name = "BarSubItem1506", .Caption = "BarSubItem1506"}
        Me.BarSubItem1507 = New DevExpress.XtraBars.BarSubItem With {.Name = "BarSubItem1507", .Caption = "BarSubItem1507"}
        Me.BarButtonItem1516 = New DevExpress.XtraBars.BarButtonItem With {.Name = "BarButtonItem1516", .Caption = "BarButtonItem1516"}
        Me.BarButtonItem1517 = New DevExpress.XtraBars.BarButtonItem With {.Name = "BarButtonItem1517", .Caption = "BarButtonItem1517"}
        Me.BarButtonItem1518 = New DevExpress.XtraBars.BarButtonItem With {.Name = "BarButtonItem1518", .Caption = "BarButtonItem1518"}
        Me.BarButtonItem1519 = New DevExpress.XtraBars.BarButtonItem With {.Name = "BarButtonItem1519", .Caption = "BarButtonItem1519"}
        Me.ContextMenuStrip1501 = New ContextMenuStrip(Me.components) With {.Name = "ContextMenuStrip1501"}
        Me.ToolStripComboBox1501 = New ToolStripComboBox With {.Name = "ToolStripComboBox1501"}
        Me.ContextMenuStrip1502 = New ContextMenuStrip(Me.components) With {.Name = "ContextMenuStrip1502"}
        Me.ToolStripMenuItem1501 = New ToolStripMenuItem With {.Name = "ToolStripMenuItem1501", .Text = "ToolStripMenuItem1501"}
        Me.ToolStripMenuItem1502 = New ToolStripMenuItem With {.Name = "ToolStripMenuItem1502", .Text = "ToolStripMenuItem1502"}
        ' frmMain.10.vb
        Me.tabPgForms = New TabPage With {.Name = "tabPgForms", .Text = "Pg Forms", .AutoScroll = True}
        Me.btnExFAddExName = New Button With {.Name = "btnExFAddExName", .Text = "Ex F Add Ex Name"}
        Me.txtExFMP = New TextBox With {.Name = "txtExFMP"}
        Me.lblExFMP = New Label With {.Name = "lblExFMP", .Text = "Ex FMP"}
        Me.cboExFSCopy = New ComboBox With {.Name = "cboExFSCopy"}
        Me.mstxtExFSigDate = New MaskedTextBox With {.Name = "mstxtExFSigDate"}
        Me.rbExFLaser = New RadioButton With {.Name = "rbExFLaser", .Text = "Ex F Laser"}
        Me.rbExFGMasText = New RadioButton With {.Name = "rbExFGMasText", .Text = "Ex FG Mas Text"}
        Me.rbExFSaunders = New RadioButton With {.Name = "rbExFSaunders", .Text = "Ex F Saunders"}
        Me.rbExFMasText = New RadioButton With {.Name = "rbExFMasText", .Text = "Ex F Mas Text"}
        Me.txtExFName = New TextBox With {.Name = "txtExFName"}
        Me.btnExFFile = New Button With {.Name = "btnExFFile", .Text = "Ex F File"}
        Me.btnExFCopySign = New Button With {.Name = "btnExFCopySign", .Text = "Ex F Copy Sign"}
        ' frmMain.11.Designer.vb
        Me.rieAppointmentStatus = New DevExpress.XtraScheduler.UI.RepositoryItemAppointmentStatus
        Me.rieAppointmentLabel = New DevExpress.XtraScheduler.UI.RepositoryItemAppointmentLabel
        Me.rieAppointmentLabel2 = New DevExpress.XtraScheduler.UI.RepositoryItemAppointmentLabel
        Me.bsiTimeBlock = New DevExpress.XtraBars.BarEditItem With {.Name = "bsiTimeBlock", .Caption = "bsi Time Block"}
        Me.beiAppointmentLabel = New DevExpress.XtraBars.BarEditItem With {.Name = "beiAppointmentLabel", .Caption = "bei Appointment Label"}
        Me.miHeartBeat = New ToolStripMenuItem With {.Name = "miHeartBeat", .Text = "mi Heart Beat"}
        Me.miDatabase = New ToolStripMenuItem With {.Name = "miDatabase", .Text = "mi Database"}
        Me.miCircuit = New ToolStripMenuItem With {.Name = "miCircuit", .Text = "mi Circuit"}
        Me.miModem = New ToolStripMenuItem With {.Name = "miModem", .Text = "mi Modem"}
        Me.miCustomer = New ToolStripMenuItem With {.Name = "miCustomer", .Text = "mi Customer"}
        Me.miSync = New ToolStripMenuItem With {.Name = "miSync", .Text = "mi Sync"}
        Me.MySQLRoot = New ToolStripComboBox With {.Name = "MySQLRoot"}
        Me.miAllVans = New ToolStripMenuItem With {.Name = "miAllVans", .Text = "mi All Vans"}
        Me.miAutoLogoff = New ToolStripMenuItem With {.Name = "miAutoLogoff", .Text = "mi Auto Logoff"}
        Me.miServer = New ToolStripMenuItem With {.Name = "miServer", .Text = "mi Server"}
        Me.miVersion = New ToolStripMenuItem With {.Name = "miVersion", .Text = "mi Version"}
        Me.tsSep2 = New ToolStripSeparator With {.Name = "tsSep2"}
        Me.tsSep1 = New ToolStripSeparator With {.Name = "tsSep1"}
        Me.tsSep3 = New ToolStripSeparator With {.Name = "tsSep3"}
        Me.miSendPrinted = New ToolStripMenuItem With {.Name = "miSendPrinted", .Text = "mi Send Printed"}
        Me.bsiTimeBlockList = New DevExpress.XtraBars.BarSubItem With {.Name = "bsiTimeBlockList", .Caption = "bsi Time Block List"}
        Me.biTimeBlockDelete = New DevExpress.XtraBars.BarButtonItem With {.Name = "biTimeBlockDelete", .Caption = "bi Time Block Delete"}
        Me.bsiTimeBlockCategory = New DevExpress.XtraBars.BarSubItem With {.Name = "bsiTimeBlockCategory", .Caption = "bsi Time Block Category"}
        Me.biTimeBlockCategoryDelete = New DevExpress.XtraBars.BarButtonItem With {.Name = "biTimeBlockCategoryDelete", .Caption = "bi Time Block Category Delete"}
        Me.miTimeSheetOption = New ToolStripMenuItem With {.Name = "miTimeSheetOption", .Text = "mi Time Sheet Option"}
        Me.miTimeSheet = New ToolStripMenuItem With {.Name = "miTimeSheet", .Text = "mi Time Sheet"}
        Me.sep1 = New ToolStripSeparator With {.Name = "sep1"}
        Me.biTimeBlockAdd = New DevExpress.XtraBars.BarButtonItem With {.Name = "biTimeBlockAdd", .Caption = "bi Time Block Add"}
        Me.miAppointInspector = New ToolStripMenuItem With {.Name = "miAppointInspector", .Text = "mi Appoint Inspector"}
        Me.biTimeBlockCategoryAdd = New DevExpress.XtraBars.BarButtonItem With {.Name = "biTimeBlockCategoryAdd", .Caption = "bi Time Block Category Add"}
        Me.biTimeBlockEdit = New DevExpress.XtraBars.BarButtonItem With {.Name = "biTimeBlockEdit", .Caption = "bi Time Block Edit"}
        Me.biTimeBlockRefresh = New DevExpress.XtraBars.BarButtonItem With {.Name = "biTimeBlockRefresh", .Caption = "bi Time Block Refresh"}
        Me.bsiTimeBlockRecurringDelete = New DevExpress.XtraBars.BarButtonItem With {.Name = "bsiTimeBlockRecurringDelete", .Caption = "bsi Time Block Recurring Delete"}
        Me.bsiTimeBlockDelete = New DevExpress.XtraBars.BarSubItem With {.Name = "bsiTimeBlockDelete", .Caption = "bsi Time Block Delete"}
        Me.overview = New Label With {.Name = "overview", .Text = "overview"}
        Me.Overview1 = New DevExpress.XtraEditors.GroupControl With {.Name = "Overview1", .Text = "Overview 1"}
        Me.Label5 = New Label With {.Name = "Label5"}
        Me.Label9 = New Label With {.Name = "Label9"}
        ' frmMain.11.vb
        Me.lblFirstName = New Label With {.Name = "lblFirstName", .Text = "First Name"}
        Me.txtMother = New TextBox With {.Name = "txtMother"}
        Me.lblMother = New Label With {.Name = "lblMother", .Text = "Mother"}
        Me.txtFather = New TextBox With {.Name = "txtFather"}
        Me.lblFather = New Label With {.Name = "lblFather", .Text = "Father"}
        Me.txtBirthday = New TextBox With {.Name = "txtBirthday"}
        Me.lblBirthday = New Label With {.Name = "lblBirthday", .Text = "Birthday"}
        Me.txtAge = New TextBox With {.Name = "txtAge"}
        Me.txtDeathDate = New TextBox With {.Name = "txtDeathDate"}
        Me.lblDeathDate = New Label With {.Name = "lblDeathDate", .Text = "Death Date"}
        Me.lblLastName = New Label With {.Name = "lblLastName", .Text = "Last Name"}
        Me.txtTemp = New TextBox With {.Name = "txtTemp"}
        ' frmMain.12.Designer.vb
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl With {.Name = "GroupControl3", .Text = "GroupControl3"}
        Me.txtAccountCode = New TextBox With {.Name = "txtAccountCode"}
        Me.Button1 = New Button With {.Name = "Button1", .Text = "Button1"}
        Me.BarButtonItem262 = New DevExpress.XtraBars.BarButtonItem With {.Name = "BarButtonItem262", .Caption = "BarButtonItem262"}
        Me.BarSubItem14 = New DevExpress.XtraBars.BarSubItem With {.Name = "BarSubItem14", .Caption = "BarSubItem14"}
        Me.MasterDetailsByOwnerItem = New DevExpress.XtraBars.BarButtonItem With {.Name = "MasterDetailsByOwnerItem", .Caption = "Master Details By Owner Item"}
        Me.Button11 = New Button With {.Name = "Button11", .Text = "Button11"}
        Me.txtAccTermDtl = New TextBox With {.Name = "txtAccTermDtl"}
        Me.BarButtonItem266 = New DevExpress.XtraBars.BarButtonItem With {.Name = "BarButtonItem266", .Caption = "BarButtonItem266"}
        Me.BarButtonItem267 = New DevExpress.XtraBars.BarButtonItem With {.Name = "BarButtonItem267", .Caption = "BarButtonItem267"}
        Me.BarButtonItem281 = New DevExpress.XtraBars.BarButtonItem With {.Name = "BarButtonItem281", .Caption = "BarButtonItem281"}
        Me.BarButtonItem282 = New DevExpress.XtraBars.BarButtonItem With {.Name = "BarButtonItem282", .Caption = "BarButtonItem282"}
        Me.BarSubItem11 = New DevExpress.XtraBars.BarSubItem With {.Name = "BarSubItem11", .Caption = "BarSubItem11"}
        Me.BarButtonItem29 = New DevExpress.XtraBars.BarButtonItem With {.Name = "BarButtonItem29", .Caption = "BarButtonItem29"}
        Me.BarButtonItem283 = New DevExpress.XtraBars.BarButtonItem With {.Name = "BarButtonItem283", .Caption = "BarButtonItem283"}
        Me.BarButtonItem284 = New DevExpress.XtraBars.BarButtonItem With {.Name = "BarButtonItem284", .Caption = "BarButtonItem284"}
        Me.BarButtonItem285 = New DevExpress.XtraBars.BarButtonItem With {.Name = "BarButtonItem285", .Caption = "BarButtonItem285"}
        Me.BarButtonItem286 = New DevExpress.XtraBars.BarButtonItem With {.Name = "BarButtonItem286", .Caption = "BarButtonItem286"}
        Me.BarButtonItem287 = New DevExpress.XtraBars.BarButtonItem With {.Name = "BarButtonItem287", .Caption = "BarButtonItem287"}
        Me.BarButtonItem288 = New DevExpress.XtraBars.BarButtonItem With {.Name = "BarButtonItem288", .Caption = "BarButtonItem288"}
        Me.txtLevel = New TextBox With {.Name = "txtLevel"}
        Me.txtAccount = New TextBox With {.Name = "txtAccount"}
        Me.btnSaveDetail = New DevExpress.XtraEditors.SimpleButton With {.Name = "btnSaveDetail", .Text = "Save Detail"}
        Me.btnOKMain = New DevExpress.XtraEditors.SimpleButton With {.Name = "btnOKMain", .Text = "OK Main"}
        Me.BarStaticItem3 = New DevExpress.XtraBars.BarStaticItem With {.Name = "BarStaticItem3", .Caption = "BarStaticItem3"}
        Me.BarButtonItem18 = New DevExpress.XtraBars.BarButtonItem With {.Name = "BarButtonItem18", .Caption = "BarButtonItem18"}
        Me.BarButtonItem290 = New DevExpress.XtraBars.BarButtonItem With {.Name = "BarButtonItem290", .Caption = "BarButtonItem290"}
        ' frmMain.12.vb
        Me.CheckBox4 = New CheckBox With {.Name = "CheckBox4", .Text = "CheckBox4"}
        Me.CheckBox3 = New CheckBox With {.Name = "CheckBox3", .Text = "CheckBox3"}
        Me.CheckBox1 = New CheckBox With {.Name = "CheckBox1", .Text = "CheckBox1"}
        ' frmMain.13.Designer.vb
        Me.btnFinancialError = New DevExpress.XtraBars.BarButtonItem With {.Name = "btnFinancialError", .Caption = "Financial Error"}
        Me.btnFinancialManager = New DevExpress.XtraBars.BarButtonItem With {.Name = "btnFinancialManager", .Caption = "Financial Manager"}
        Me.staErrorVersion = New DevExpress.XtraBars.BarStaticItem With {.Name = "staErrorVersion", .Caption = "sta Error Version"}
        Me.btnLeaveManager = New DevExpress.XtraBars.BarButtonItem With {.Name = "btnLeaveManager", .Caption = "Leave Manager"}
        Me.staUniqueVersion = New DevExpress.XtraBars.BarStaticItem With {.Name = "staUniqueVersion", .Caption = "sta Unique Version"}
        Me.btnLeaveStatistics = New DevExpress.XtraBars.BarButtonItem With {.Name = "btnLeaveStatistics", .Caption = "Leave Statistics"}
        Me.StripMenu_Annuler = New ToolStripMenuItem With {.Name = "StripMenu_Annuler", .Text = "Strip Menu Annuler"}
        Me.toolStripSeparator26 = New ToolStripSeparator With {.Name = "toolStripSeparator26"}
        Me.infChargesPriority = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
        Me.infChargesSummary = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
        Me.infChargesDescription = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
        Me.ReportAssistant_cmdListeCommandesCatalogue = New Button With {.Name = "ReportAssistant_cmdListeCommandesCatalogue", .Text = "Report Assistant cmd Liste Commandes Catalogue"}
        Me.ReportAssistant_moisreference = New ComboBox With {.Name = "ReportAssistant_moisreference"}
        Me.ReportAssistant_cmdAnnuler = New Button With {.Name = "ReportAssistant_cmdAnnuler", .Text = "Report Assistant cmd Annuler"}
        Me.ReportAssistant_adr2fac9 = New TextBox With {.Name = "ReportAssistant_adr2fac9"}
        Me.ReportAssistant_lbladr2fac9 = New Label With {.Name = "ReportAssistant_lbladr2fac9", .Text = "Report Assistant lbladr 2fac 9"}
        Me.ReportAssistant_adr1fac9 = New TextBox With {.Name = "ReportAssistant_adr1fac9"}
        Me.ReportAssistant_lbladr1fac9 = New Label With {.Name = "ReportAssistant_lbladr1fac9", .Text = "Report Assistant lbladr 1fac 9"}
        Me.ReportAssistant_nomfac9 = New TextBox With {.Name = "ReportAssistant_nomfac9"}
        Me.ReportAssistant_lblnomfac9 = New Label With {.Name = "ReportAssistant_lblnomfac9", .Text = "Report Assistant lblnomfac 9"}
        Me.ReportAssistant_villefac9 = New TextBox With {.Name = "ReportAssistant_villefac9"}
        Me.ReportAssistant_lblvillefac9 = New Label With {.Name = "ReportAssistant_lblvillefac9", .Text = "Report Assistant lblvillefac 9"}
        Me.btnReportAssistant = New DevExpress.XtraBars.BarButtonItem With {.Name = "btnReportAssistant", .Caption = "Report Assistant"}
        Me.ReportAssistant_chkOption = New CheckBox With {.Name = "ReportAssistant_chkOption", .Text = "Report Assistant chk Option"}
        ' frmMain.13.vb
        Me.SplitDragFields = New SplitContainer With {.Name = "SplitDragFields"}
        Me.tabDragFields = New TabControl With {.Name = "tabDragFields"}
        Me.tpDragFields = New TabPage With {.Name = "tpDragFields", .AutoScroll = True}
        Me.chkCustom1 = New CheckBox With {.Name = "chkCustom1"}
        Me.chkCustom2 = New CheckBox With {.Name = "chkCustom2"}
        Me.chkCustom3 = New CheckBox With {.Name = "chkCustom3"}
        Me.chkCustom4 = New CheckBox With {.Name = "chkCustom4"}
        Me.chkCustom5 = New CheckBox With {.Name = "chkCustom5"}
        Me.chkCustom6 = New CheckBox With {.Name = "chkCustom6"}
        Me.chkCustom7 = New CheckBox With {.Name = "chkCustom7"}
        Me.c30af3a26eb036ffcc5be90b0e876a1ca = New CheckBox With {.Name = "c30af3a26eb036ffcc5be90b0e876a1ca"}
        ' frmMain.14.Designer.vb
        Me.barSubMemberPaymentDialog = New DevExpress.XtraBars.BarSubItem With {.Name = "barSubMemberPaymentDialog", .Caption = "Sub Member Payment Dialog"}
        Me.barBtnReceiptMembPayments = New DevExpress.XtraBars.BarButtonItem With {.Name = "barBtnReceiptMembPayments", .Caption = "Btn Receipt Memb Payments"}
        Me.btnRemoveStandingOrder = New Button With {.Name = "btnRemoveStandingOrder", .Text = "Remove Standing Order"}
        Me.btnAddStandingOrder = New Button With {.Name = "btnAddStandingOrder", .Text = "Add Standing Order"}
        Me.txtMemberToPay = New DevExpress.XtraEditors.PopupContainerEdit With {.Name = "txtMemberToPay"}
        Me.btnRemoveSelectedMemb = New Button With {.Name = "btnRemoveSelectedMemb", .Text = "Remove Selected Memb"}
        Me.txtPayAmount = New DevExpress.XtraEditors.PopupContainerEdit With {.Name = "txtPayAmount"}
        Me.PopupContainerControl21 = New DevExpress.XtraEditors.PopupContainerControl With {.Name = "PopupContainerControl21"}
        Me.dgMembStatusToPay = New DataGridView With {.Name = "dgMembStatusToPay", .Size = New System.Drawing.Size(560, 150)}
        Me.PopupContainerControl20 = New DevExpress.XtraEditors.PopupContainerControl With {.Name = "PopupContainerControl20"}
        Me.dgMembToPay = New DataGridView With {.Name = "dgMembToPay", .Size = New System.Drawing.Size(560, 150)}
        Me.colMemb_No2 = New DataGridViewTextBoxColumn With {.Name = "colMemb_No2"}
        Me.colMemb_Name2 = New DataGridViewTextBoxColumn With {.Name = "colMemb_Name2"}
        Me.colAmountToPay = New DataGridViewTextBoxColumn With {.Name = "colAmountToPay"}
        Me.colPayType = New DataGridViewTextBoxColumn With {.Name = "colPayType"}
        Me.colStanding_Ordered = New DataGridViewTextBoxColumn With {.Name = "colStanding_Ordered"}
        Me.colMembStatus_Date = New DataGridViewTextBoxColumn With {.Name = "colMembStatus_Date"}
        Me.colMembershipStatus_Code = New DataGridViewTextBoxColumn With {.Name = "colMembershipStatus_Code"}
        Me.colMembershipStatus_ID = New DataGridViewTextBoxColumn With {.Name = "colMembershipStatus_ID"}
        Me.lblToPayMembClubs = New Label With {.Name = "lblToPayMembClubs", .Text = "To Pay Memb Clubs"}
        Me.lbllAmountToPay = New Label With {.Name = "lbllAmountToPay", .Text = "lbll Amount To Pay"}
        Me.btnOKToPayMembInfo = New Button With {.Name = "btnOKToPayMembInfo", .Text = "OK To Pay Memb Info"}
        Me.btnCancelToPayMembInfo = New Button With {.Name = "btnCancelToPayMembInfo", .Text = "Cancel To Pay Memb Info"}
        Me.btnRemoveSelectedStatus = New Button With {.Name = "btnRemoveSelectedStatus", .Text = "Remove Selected Status"}
        Me.btnMemberPay01 = New Button With {.Name = "btnMemberPay01", .Text = "Member Pay 01"}
        Me.btnMemberPay02 = New Button With {.Name = "btnMemberPay02", .Text = "Member Pay 02"}
        Me.btnMemberPay03 = New Button With {.Name = "btnMemberPay03", .Text = "Member Pay 03"}
        Me.btnMemberPay04 = New Button With {.Name = "btnMemberPay04", .Text = "Member Pay 04"}
        Me.btnMemberPay05 = New Button With {.Name = "btnMemberPay05", .Text = "Member Pay 05"}
        Me.btnMemberPay06 = New Button With {.Name = "btnMemberPay06", .Text = "Member Pay 06"}
        Me.btnMemberPay07 = New Button With {.Name = "btnMemberPay07", .Text = "Member Pay 07"}
        Me.btnMemberPay08 = New Button With {.Name = "btnMemberPay08", .Text = "Member Pay 08"}
        Me.btnMemberPay09 = New Button With {.Name = "btnMemberPay09", .Text = "Member Pay 09"}
        Me.btnMemberPay10 = New Button With {.Name = "btnMemberPay10", .Text = "Member Pay 10"}
        Me.btnMemberPay11 = New Button With {.Name = "btnMemberPay11", .Text = "Member Pay 11"}
        Me.btnMemberPay12 = New Button With {.Name = "btnMemberPay12", .Text = "Member Pay 12"}
        Me.btnMemberPay13 = New Button With {.Name = "btnMemberPay13", .Text = "Member Pay 13"}
        Me.btnMemberPay14 = New Button With {.Name = "btnMemberPay14", .Text = "Member Pay 14"}
        ' frmMain.14.vb
        Me.SplitMain = New SplitContainer With {.Name = "SplitMain"}
        Me.tabStrips = New TabControl With {.Name = "tabStrips"}
        Me.tbpgxStrips = New TabPage With {.Name = "tbpgxStrips", .Text = "tbpgx Strips", .AutoScroll = True}
        Me.foo = New Button With {.Name = "foo", .Text = "foo"}
        ' frmMain.15.Designer.vb
        Me.bbiMarketingListService = New Button With {.Name = "bbiMarketingListService", .Text = "Marketing List Service"}
        Me.bbiMarketingListServer = New Button With {.Name = "bbiMarketingListServer", .Text = "Marketing List Server"}
        Me.bbiMarketingWebAccess = New Button With {.Name = "bbiMarketingWebAccess", .Text = "Marketing Web Access"}
        Me.bbiMarketingListDelAcct = New Button With {.Name = "bbiMarketingListDelAcct", .Text = "Marketing List Del Acct"}
        Me.bbiMarketingListSMTP = New Button With {.Name = "bbiMarketingListSMTP", .Text = "Marketing List SMTP"}
        Me.bbiMarketingListNewsLetter = New Button With {.Name = "bbiMarketingListNewsLetter", .Text = "Marketing List News Letter"}
        Me.bbiMarketingListExpiresProfl = New Button With {.Name = "bbiMarketingListExpiresProfl", .Text = "Marketing List Expires Profl"}
        Me.bbiMarketingSMTP = New Button With {.Name = "bbiMarketingSMTP", .Text = "Marketing SMTP"}
        Me.bbiMarketingServer = New Button With {.Name = "bbiMarketingServer", .Text = "Marketing Server"}
        Me.bbiMarketingNewsletter = New Button With {.Name = "bbiMarketingNewsletter", .Text = "Marketing Newsletter"}
        Me.bbiMarketingExpiresProfl = New Button With {.Name = "bbiMarketingExpiresProfl", .Text = "Marketing Expires Profl"}
        Me.bbiMarketingSendMail = New Button With {.Name = "bbiMarketingSendMail", .Text = "Marketing Send Mail"}
        Me.bbiMarketingLowHosting = New Button With {.Name = "bbiMarketingLowHosting", .Text = "Marketing Low Hosting"}
        Me.bbiMarketingclosing = New Button With {.Name = "bbiMarketingclosing", .Text = "Marketingclosing"}
        Me.bbiMarketingQuote = New Button With {.Name = "bbiMarketingQuote", .Text = "Marketing Quote"}
        Me.bbiMarketingListInvtCode = New Button With {.Name = "bbiMarketingListInvtCode", .Text = "Marketing List Invt Code"}
        Me.bbiAdmin = New Button With {.Name = "bbiAdmin", .Text = "Admin"}
        Me.bbiMarketingClient = New Button With {.Name = "bbiMarketingClient", .Text = "Marketing Client"}
        Me.bbiMarketingSummary = New Button With {.Name = "bbiMarketingSummary", .Text = "Marketing Summary"}
        Me.bbiMarketingListClient = New Button With {.Name = "bbiMarketingListClient", .Text = "Marketing List Client"}
        Me.bbiMarketingListQuote = New Button With {.Name = "bbiMarketingListQuote", .Text = "Marketing List Quote"}
        Me.bbiMarketingListClosing = New Button With {.Name = "bbiMarketingListClosing", .Text = "Marketing List Closing"}
        Me.bbiMarketingListLowHosting = New Button With {.Name = "bbiMarketingListLowHosting", .Text = "Marketing List Low Hosting"}
        Me.bbiListing = New DevExpress.XtraBars.BarSubItem With {.Name = "bbiListing", .Caption = "Listing"}
        Me.bbiListingNewPropose = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbiListingNewPropose", .Caption = "Listing New Propose"}
        Me.bbiAccounting = New DevExpress.XtraBars.BarSubItem With {.Name = "bbiAccounting", .Caption = "Accounting"}
        Me.bbiDBTools = New DevExpress.XtraBars.BarSubItem With {.Name = "bbiDBTools", .Caption = "DB Tools"}
        Me.bbiDBToolsSendMail = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbiDBToolsSendMail", .Caption = "DB Tools Send Mail"}
        Me.bbiDBToolsByQuery = New DevExpress.XtraBars.BarSubItem With {.Name = "bbiDBToolsByQuery", .Caption = "DB Tools By Query"}
        Me.bbiClients = New Label With {.Name = "bbiClients", .Text = "Clients"}
        Me.bbiAppraisal = New DevExpress.XtraBars.BarSubItem With {.Name = "bbiAppraisal", .Caption = "Appraisal"}
        Me.bbiOpportunity = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbiOpportunity", .Caption = "Opportunity"}
        Me.bbiPropertySummary = New DevExpress.XtraBars.BarButtonItem With {.Name = "bbiPropertySummary", .Caption = "Property Summary"}
        Me.gcBinder = New DevExpress.XtraGrid.GridControl With {.Name = "gcBinder", .Size = New System.Drawing.Size(560, 150)}
        Me.bbiSecurity = New Button With {.Name = "bbiSecurity", .Text = "Security"}
        Me.bbiSecurityUsers = New Button With {.Name = "bbiSecurityUsers", .Text = "Security Users"}
        Me.bbiSecurityRoles = New Button With {.Name = "bbiSecurityRoles", .Text = "Security Roles"}
        ' frmMain.16.vb
        Me.btnDefaultValues = New Button With {.Name = "btnDefaultValues", .Text = "Default Values"}
        ' frmMain.17.vb
        Me.cboComboMenu1 = New ComboBox With {.Name = "cboComboMenu1"}
        Me.cboComboMenu2 = New ComboBox With {.Name = "cboComboMenu2"}
        Me.cmsComboMenu = New ContextMenuStrip(Me.components) With {.Name = "cmsComboMenu"}
        ' frmMain.25.vb
        Me.cboDBList = New ComboBox With {.Name = "cboDBList"}
        ' frmMain.29.vb
        Me.cmdSave = New Button With {.Name = "cmdSave", .Text = "Save"}
        Me.mnuSave = New ToolStripMenuItem With {.Name = "mnuSave", .Text = "Save"}
        Me.dgList = New DataGridView With {.Name = "dgList", .Size = New System.Drawing.Size(560, 150)}
        Me.cmbLastName = New ComboBox With {.Name = "cmbLastName"}
        Me.cmbFirstName = New ComboBox With {.Name = "cmbFirstName"}
        Me.cmbClinician = New ComboBox With {.Name = "cmbClinician"}
        Me.cmbMiddleName = New ComboBox With {.Name = "cmbMiddleName"}
        Me.cmbEthnicity = New ComboBox With {.Name = "cmbEthnicity"}
        Me.cmbSex = New ComboBox With {.Name = "cmbSex"}
        Me.txtTitle = New TextBox With {.Name = "txtTitle"}
        Me.txtPreviousName = New TextBox With {.Name = "txtPreviousName"}
        Me.txtKnownAs = New TextBox With {.Name = "txtKnownAs"}
        Me.cmbRefClinician = New ComboBox With {.Name = "cmbRefClinician"}
        Me.txtNationality = New TextBox With {.Name = "txtNationality"}
        Me.txtAddress1 = New TextBox With {.Name = "txtAddress1"}
        Me.txtAddress2 = New TextBox With {.Name = "txtAddress2"}
        Me.txtAddress3 = New TextBox With {.Name = "txtAddress3"}
        Me.txtTown = New TextBox With {.Name = "txtTown"}
        Me.txtPostcode = New TextBox With {.Name = "txtPostcode"}
        Me.txtHomePhone = New TextBox With {.Name = "txtHomePhone"}
        Me.txtWorkPhone = New TextBox With {.Name = "txtWorkPhone"}
        Me.txtMobilePhone = New TextBox With {.Name = "txtMobilePhone"}
        Me.txtOccupation = New TextBox With {.Name = "txtOccupation"}
        Me.txtEmployer = New TextBox With {.Name = "txtEmployer"}
        Me.txtNextOfKin = New TextBox With {.Name = "txtNextOfKin"}
        Me.txtNOKRelationship = New TextBox With {.Name = "txtNOKRelationship"}
        Me.txtNOKPhone = New TextBox With {.Name = "txtNOKPhone"}
        Me.txtNOKAddress = New TextBox With {.Name = "txtNOKAddress"}
        Me.txtInsurer = New TextBox With {.Name = "txtInsurer"}
        Me.txtPolicyNumber = New TextBox With {.Name = "txtPolicyNumber"}
        Me.txtAuthorisationCode = New TextBox With {.Name = "txtAuthorisationCode"}
        Me.txtSchemeName = New TextBox With {.Name = "txtSchemeName"}
        Me.txtComments = New TextBox With {.Name = "txtComments"}
        Me.cmbRefGP = New ComboBox With {.Name = "cmbRefGP"}
        Me.cmbGPPractice = New ComboBox With {.Name = "cmbGPPractice"}
        Me.cmbReferralSource = New ComboBox With {.Name = "cmbReferralSource"}
        ' frmMain.30.vb
        Me.txtJobTitle_1 = New TextBox With {.Name = "txtJobTitle_1"}
        Me.txtOccupation_1 = New TextBox With {.Name = "txtOccupation_1"}
        Me.txtEmployerName_1 = New TextBox With {.Name = "txtEmployerName_1"}
        Me.txtAddressLine1_3 = New TextBox With {.Name = "txtAddressLine1_3"}
        Me.txtAddressLine2_3 = New TextBox With {.Name = "txtAddressLine2_3"}
        Me.txtAddressLine3_3 = New TextBox With {.Name = "txtAddressLine3_3"}
        Me.txtAddressLine4_3 = New TextBox With {.Name = "txtAddressLine4_3"}
        Me.txtRemarks1_3 = New TextBox With {.Name = "txtRemarks1_3"}
        Me.txtPost3 = New TextBox With {.Name = "txtPost3"}
        Me.txtYearsOfService = New TextBox With {.Name = "txtYearsOfService"}
        Me.txtYearsOfService1 = New TextBox With {.Name = "txtYearsOfService1"}
        Me.txtYearsOfService2 = New TextBox With {.Name = "txtYearsOfService2"}
        Me.txtYearOfServiece = New TextBox With {.Name = "txtYearOfServiece"}
        Me.txtYearOfServiece2 = New TextBox With {.Name = "txtYearOfServiece2"}
        Me.txtYearOfServieceRank = New TextBox With {.Name = "txtYearOfServieceRank"}
        Me.txtYearOfServieceRank2 = New TextBox With {.Name = "txtYearOfServieceRank2"}
        Me.mtbExpiryDate = New MaskedTextBox With {.Name = "mtbExpiryDate"}
        Me.dtpLTADecisionDate = New MaskedTextBox With {.Name = "dtpLTADecisionDate"}
        Me.dtpRegistrationDate = New MaskedTextBox With {.Name = "dtpRegistrationDate"}
        Me.dtpIssueDate = New MaskedTextBox With {.Name = "dtpIssueDate"}
        ' frmMain.31.vb
        Me.txtREGPM_NUM = New TextBox With {.Name = "txtREGPM_NUM"}
        Me.txtPRI_PERM_ISSUED_DATE = New TextBox With {.Name = "txtPRI_PERM_ISSUED_DATE"}
        Me.txtPRI_PERM_PRINTED_DATE = New TextBox With {.Name = "txtPRI_PERM_PRINTED_DATE"}
        Me.txtPRI_PERM_ISSUED_CANCELLED_DATE = New TextBox With {.Name = "txtPRI_PERM_ISSUED_CANCELLED_DATE"}
        Me.txtPRI_PERM_APPROVED_DATE = New TextBox With {.Name = "txtPRI_PERM_APPROVED_DATE"}
        Me.txtDate1 = New TextBox With {.Name = "txtDate1"}
        Me.txtDate2 = New TextBox With {.Name = "txtDate2"}
        Me.txtDate3 = New TextBox With {.Name = "txtDate3"}
        Me.txtDate4 = New TextBox With {.Name = "txtDate4"}
        Me.txtDate5 = New TextBox With {.Name = "txtDate5"}
        Me.txtDate6 = New TextBox With {.Name = "txtDate6"}
        Me.txtDate7 = New TextBox With {.Name = "txtDate7"}
        Me.txtDate8 = New TextBox With {.Name = "txtDate8"}
        Me.txtDate9 = New TextBox With {.Name = "txtDate9"}
        Me.txtDate10 = New TextBox With {.Name = "txtDate10"}
        Me.txtDate11 = New TextBox With {.Name = "txtDate11"}
        Me.txtDate12 = New TextBox With {.Name = "txtDate12"}
        ' frmMain.32.vb
        Me.ClientName = New TextBox With {.Name = "ClientName"}
        Me.AttorneyName = New TextBox With {.Name = "AttorneyName"}
        Me.CaseName = New TextBox With {.Name = "CaseName"}
        Me.SCACERTIFYBY = New TextBox With {.Name = "SCACERTIFYBY"}
        Me.SCACLNAME = New TextBox With {.Name = "SCACLNAME"}
        Me.SCANOTE = New TextBox With {.Name = "SCANOTE"}
        Me.SCACMD = New TextBox With {.Name = "SCACMD"}
        Me.SCACMN = New TextBox With {.Name = "SCACMN"}
        Me.SCADVR = New TextBox With {.Name = "SCADVR"}
        Me.SCADFR = New TextBox With {.Name = "SCADFR"}
        Me.SCACITY = New TextBox With {.Name = "SCACITY"}
        Me.SCASTATE = New TextBox With {.Name = "SCASTATE"}
        Me.SCARESPONCE = New TextBox With {.Name = "SCARESPONCE"}
        Me.CASENAME_DOER = New TextBox With {.Name = "CASENAME_DOER"}
        Me.CASENAME_ALIAS = New TextBox With {.Name = "CASENAME_ALIAS"}
        Me.CBPLC_TXT = New ComboBox With {.Name = "CBPLC_TXT"}
        Me.SCATIME = New TextBox With {.Name = "SCATIME"}
        Me.SCAREQUESTTIME = New TextBox With {.Name = "SCAREQUESTTIME"}
        Me.OUTTIME = New TextBox With {.Name = "OUTTIME"}
        Me.SCARETURNTIME = New TextBox With {.Name = "SCARETURNTIME"}
        Me.SCAMH = New TextBox With {.Name = "SCAMH"}
        Me.SCAWEIGHT = New TextBox With {.Name = "SCAWEIGHT"}
        Me.SCUSERNAME = New TextBox With {.Name = "SCUSERNAME"}
        Me.SCADESCRIPTION = New TextBox With {.Name = "SCADESCRIPTION"}
        Me.DocomentLink = New TextBox With {.Name = "DocomentLink"}
        Me.SCAPREPAREWHERE = New TextBox With {.Name = "SCAPREPAREWHERE"}
        Me.VALUVIA = New TextBox With {.Name = "VALUVIA"}
        Me.VALUREF = New TextBox With {.Name = "VALUREF"}
        Me.CBNewAdd3 = New ComboBox With {.Name = "CBNewAdd3"}
        Me.NewAdd1_TXT = New TextBox With {.Name = "NewAdd1_TXT"}
        Me.NewAdd2_TXT = New TextBox With {.Name = "NewAdd2_TXT"}
        Me.NewAdd3_TXT = New TextBox With {.Name = "NewAdd3_TXT"}
        Me.CBNewAdd4 = New ComboBox With {.Name = "CBNewAdd4"}
        Me.CBNewAdd5 = New ComboBox With {.Name = "CBNewAdd5"}
        Me.CBNewAdd6 = New ComboBox With {.Name = "CBNewAdd6"}
        Me.NewAdd4_TXT = New TextBox With {.Name = "NewAdd4_TXT"}
        Me.CBNewAdd7 = New ComboBox With {.Name = "CBNewAdd7"}
        Me.ProjectInfoErrProvider = New ErrorProvider(Me.components)
        Me.CDS_ACCT_TXT = New TextBox With {.Name = "CDS_ACCT_TXT"}
        Me.SCACZP = New TextBox With {.Name = "SCACZP"}
        Me.SCANAME = New TextBox With {.Name = "SCANAME"}
        Me.SCARECEIVEDATE = New TextBox With {.Name = "SCARECEIVEDATE"}
        Me.SCAREQUESTDATE = New TextBox With {.Name = "SCAREQUESTDATE"}
        ' frmMain.33.vb
        Me.cc0c478f3b075f9330156646f5c097397 = New ComboBox With {.Name = "cc0c478f3b075f9330156646f5c097397"}
        Me.c95b73cff5888961ecc695a902bd3dd66 = New TextBox With {.Name = "c95b73cff5888961ecc695a902bd3dd66"}
        Me.c14d82730fb4541b5c438b288770168eb = New ComboBox With {.Name = "c14d82730fb4541b5c438b288770168eb"}
        Me.cf086c666c01f645bfd3cc3ca71ff2f78 = New ComboBox With {.Name = "cf086c666c01f645bfd3cc3ca71ff2f78"}
        Me.c1ed27dad5e89ba1fc31131f818d7a3a2 = New TextBox With {.Name = "c1ed27dad5e89ba1fc31131f818d7a3a2"}
        Me.c1501672a0633d25d88e15df984cd0263 = New TextBox With {.Name = "c1501672a0633d25d88e15df984cd0263"}
        Me.c925734ea5c216ecf18a4aaa696831eaf = New TextBox With {.Name = "c925734ea5c216ecf18a4aaa696831eaf"}
        Me.cc73ece06d27336210f4b08e2b383f175 = New TextBox With {.Name = "cc73ece06d27336210f4b08e2b383f175"}
        Me.ca92b9d4fbb20a637b0bfc2f27456887e = New TextBox With {.Name = "ca92b9d4fbb20a637b0bfc2f27456887e"}
        Me.c03b846222cbdbca86fd312e3388ebbd8 = New TextBox With {.Name = "c03b846222cbdbca86fd312e3388ebbd8"}
        Me.c75be9af9ee554bcc864a2e9c21e5b4ff = New TextBox With {.Name = "c75be9af9ee554bcc864a2e9c21e5b4ff"}
        Me.c7068be09512fd9f7311de38aa97d8629 = New TextBox With {.Name = "c7068be09512fd9f7311de38aa97d8629"}
        Me.c13a48c7b21bdfd7ce11b6fc6084c11a9 = New TextBox With {.Name = "c13a48c7b21bdfd7ce11b6fc6084c11a9"}
        Me.c335da8495c49607729042ec91876cfdb = New TextBox With {.Name = "c335da8495c49607729042ec91876cfdb"}
        Me.c44d28c87455182df39f59268a51cc9ee = New TextBox With {.Name = "c44d28c87455182df39f59268a51cc9ee"}
        Me.c98b92358f86e8433f8696f9a955275f5 = New TextBox With {.Name = "c98b92358f86e8433f8696f9a955275f5"}
        Me.cfbebf8bb60146707f92897c0d423d6d5 = New TextBox With {.Name = "cfbebf8bb60146707f92897c0d423d6d5"}
        Me.cce1aac2c3a375f29ac22e094f8b9bd32 = New TextBox With {.Name = "cce1aac2c3a375f29ac22e094f8b9bd32"}
        Me.cd32be723c5249226ee469d353248108c = New TextBox With {.Name = "cd32be723c5249226ee469d353248108c"}
        Me.c2e3941a440fff32e35900bdb818ad8b4 = New TextBox With {.Name = "c2e3941a440fff32e35900bdb818ad8b4"}
        Me.ccd84e71ca9549ec5d34c3475424df077 = New TextBox With {.Name = "ccd84e71ca9549ec5d34c3475424df077"}
        Me.cc15da071fd2c599b2a559cce58abc80c = New TextBox With {.Name = "cc15da071fd2c599b2a559cce58abc80c"}
        Me.cb621ed541e95775a37b63b5b80f9b354 = New ComboBox With {.Name = "cb621ed541e95775a37b63b5b80f9b354"}
        Me.c3cb2f6303b70cb2611ca26bb8c10c77b = New TextBox With {.Name = "c3cb2f6303b70cb2611ca26bb8c10c77b"}
        Me.c992ed520f7345f8894c539387eb18b2f = New TextBox With {.Name = "c992ed520f7345f8894c539387eb18b2f"}
        Me.ce0093949bae27159b4396824aac4d889 = New TextBox With {.Name = "ce0093949bae27159b4396824aac4d889"}
        Me.c8c29fc356218ad9ed9472ca5ddb21abf = New TextBox With {.Name = "c8c29fc356218ad9ed9472ca5ddb21abf"}
        Me.c912a976fa2afc1917379e0569f08acb2 = New TextBox With {.Name = "c912a976fa2afc1917379e0569f08acb2"}
        Me.c172885795715f1c8bc2c0065a10f27cb = New MaskedTextBox With {.Name = "c172885795715f1c8bc2c0065a10f27cb"}
        Me.c9d3c9fcbb17f25776cb81b2d2c428334 = New TextBox With {.Name = "c9d3c9fcbb17f25776cb81b2d2c428334"}
        Me.c347c1635ee859e3d71d3db48b444621f = New TextBox With {.Name = "c347c1635ee859e3d71d3db48b444621f"}
        Me.cad5224780b928b52ae1c1057f748d946 = New TextBox With {.Name = "cad5224780b928b52ae1c1057f748d946"}
        Me.cdb46d695c82ee271f68f3b4ab0d9d132 = New TextBox With {.Name = "cdb46d695c82ee271f68f3b4ab0d9d132"}
        Me.cb12134e4680eb3b0d5160aa7d8f176bd = New MaskedTextBox With {.Name = "cb12134e4680eb3b0d5160aa7d8f176bd"}
        Me.c2bd1e7507c91a682f3e096de664765fb = New TextBox With {.Name = "c2bd1e7507c91a682f3e096de664765fb"}
        Me.c8dee520d7bd7300d8ef2135d83876b3f = New TextBox With {.Name = "c8dee520d7bd7300d8ef2135d83876b3f"}
        Me.cdbf4841d2428706e39d1870c9b6fb83a = New TextBox With {.Name = "cdbf4841d2428706e39d1870c9b6fb83a"}
        Me.cfd49960ab9c4ee650f3ddeff9fe6e84d = New TextBox With {.Name = "cfd49960ab9c4ee650f3ddeff9fe6e84d"}
        Me.c69bd428ff565aa862030af8a4acbd4e1 = New TextBox With {.Name = "c69bd428ff565aa862030af8a4acbd4e1"}
        Me.cf99956ac4c6a7f094aad9e69d65c35eb = New TextBox With {.Name = "cf99956ac4c6a7f094aad9e69d65c35eb"}
        Me.c189e8237191bb090a0c82259566664d6 = New TextBox With {.Name = "c189e8237191bb090a0c82259566664d6"}
        Me.cbfe3539faca313942413b911e37d5251 = New ComboBox With {.Name = "cbfe3539faca313942413b911e37d5251"}
        Me.c7b144a161865b76c649456b302c26810 = New TextBox With {.Name = "c7b144a161865b76c649456b302c26810"}
        ' The fields of the patient's save, update and history code and of the other parts' screens.
        ' frmMain.11.vb
        Me.lblAge = New Label With {.Name = "lblAge"}
        Me.lblTemp = New Label With {.Name = "lblTemp"}
        ' frmMain.15.vb
        Me.txtCCN1 = New TextBox With {.Name = "txtCCN1"}
        Me.txtCCN2 = New TextBox With {.Name = "txtCCN2"}
        Me.txtCCN3 = New TextBox With {.Name = "txtCCN3"}
        Me.txtCCN4 = New TextBox With {.Name = "txtCCN4"}
        Me.txtCCN5 = New TextBox With {.Name = "txtCCN5"}
        Me.txtCCN6 = New TextBox With {.Name = "txtCCN6"}
        Me.txtCCN7 = New TextBox With {.Name = "txtCCN7"}
        Me.txtCCN8 = New TextBox With {.Name = "txtCCN8"}
        Me.txtCCN9 = New TextBox With {.Name = "txtCCN9"}
        Me.txtCCN10 = New TextBox With {.Name = "txtCCN10"}
        Me.txtIptNCCN = New TextBox With {.Name = "txtIptNCCN"}
        Me.txtIptNBen = New TextBox With {.Name = "txtIptNBen"}
        Me.txtPDesc1 = New TextBox With {.Name = "txtPDesc1"}
        Me.txtPDesc2 = New TextBox With {.Name = "txtPDesc2"}
        Me.txtPDesc3 = New TextBox With {.Name = "txtPDesc3"}
        Me.lblICD10_ = New Label With {.Name = "lblICD10_"}
        Me.lblICD10 = New Label With {.Name = "lblICD10"}
        Me.lblP_ICD10 = New Label With {.Name = "lblP_ICD10"}
        Me.lblP_Coding = New Label With {.Name = "lblP_Coding"}
        Me.lblDateRegistered = New Label With {.Name = "lblDateRegistered"}
        Me.lblDOB = New Label With {.Name = "lblDOB"}
        Me.lblGender = New Label With {.Name = "lblGender"}
        Me.lblPHP = New Label With {.Name = "lblPHP"}
        Me.lblAdmitted = New Label With {.Name = "lblAdmitted"}
        Me.lblWarded = New Label With {.Name = "lblWarded"}
        Me.lblFile = New Label With {.Name = "lblFile"}
        Me.txtDischDiag = New TextBox With {.Name = "txtDischDiag"}
        Me.txtAftercare = New TextBox With {.Name = "txtAftercare"}
        Me.lblManName = New Label With {.Name = "lblManName"}
        Me.lblDictatedBy = New Label With {.Name = "lblDictatedBy"}
        Me.chkMedLeaveCert = New CheckBox With {.Name = "chkMedLeaveCert"}
        Me.chkOpenAppointment = New CheckBox With {.Name = "chkOpenAppointment"}
        Me.chkManagConsultation = New CheckBox With {.Name = "chkManagConsultation"}
        Me.chkReturnEmergency = New CheckBox With {.Name = "chkReturnEmergency"}
        Me.chkCommunityHealth = New CheckBox With {.Name = "chkCommunityHealth"}
        Me.chkMedicalOPD = New CheckBox With {.Name = "chkMedicalOPD"}
        Me.chkSurgicalOPD = New CheckBox With {.Name = "chkSurgicalOPD"}
        Me.chkNotForReadmission = New CheckBox With {.Name = "chkNotForReadmission"}
        Me.chkRefferedTo = New CheckBox With {.Name = "chkRefferedTo"}
        Me.chkOthers = New CheckBox With {.Name = "chkOthers"}
        Me.txtEFollowupDateMonth = New MaskedTextBox With {.Name = "txtEFollowupDateMonth"}
        Me.txtEFollowupDateDay = New MaskedTextBox With {.Name = "txtEFollowupDateDay"}
        Me.txtEFollowupDateYear = New MaskedTextBox With {.Name = "txtEFollowupDateYear"}
        Me.txtEFollowupwDay = New MaskedTextBox With {.Name = "txtEFollowupwDay"}
        Me.txtEFollowupAt = New MaskedTextBox With {.Name = "txtEFollowupAt"}
        Me.lblEfoMM = New Label With {.Name = "lblEfoMM"}
        Me.lblEfoDD = New Label With {.Name = "lblEfoDD"}
        Me.lblEfoYY = New Label With {.Name = "lblEfoYY"}
        Me.lblAT = New Label With {.Name = "lblAT"}
        Me.txtDOBDay = New MaskedTextBox With {.Name = "txtDOBDay"}
        Me.txtDOBMonth = New MaskedTextBox With {.Name = "txtDOBMonth"}
        Me.txtDOBYear = New MaskedTextBox With {.Name = "txtDOBYear"}
        Me.txtWMonth = New MaskedTextBox With {.Name = "txtWMonth"}
        Me.txtWDay = New MaskedTextBox With {.Name = "txtWDay"}
        Me.txtWYear = New MaskedTextBox With {.Name = "txtWYear"}
        Me.txtWWeek = New MaskedTextBox With {.Name = "txtWWeek"}
        Me.txtEAppointmentRetMonth = New MaskedTextBox With {.Name = "txtEAppointmentRetMonth"}
        Me.txtEAppoiRetday = New MaskedTextBox With {.Name = "txtEAppoiRetday"}
        Me.txtEAppointmentRetYear = New MaskedTextBox With {.Name = "txtEAppointmentRetYear"}
        Me.lblWHM = New Label With {.Name = "lblWHM"}
        Me.lblWHD = New Label With {.Name = "lblWHD"}
        Me.lblWHY = New Label With {.Name = "lblWHY"}
        Me.lblCommunityHealth = New Label With {.Name = "lblCommunityHealth"}
        Me.lblAppointmentRet = New Label With {.Name = "lblAppointmentRet"}
        Me.lblDateOfAppointment = New Label With {.Name = "lblDateOfAppointment"}
        Me.txtPDesc4 = New TextBox With {.Name = "txtPDesc4"}
        Me.txtHomeMedicines = New TextBox With {.Name = "txtHomeMedicines"}
        Me.txtInHosManName = New TextBox With {.Name = "txtInHosManName"}
        Me.txtInHosManAdd = New TextBox With {.Name = "txtInHosManAdd"}
        Me.txtInHosManTel = New TextBox With {.Name = "txtInHosManTel"}
        Me.lblHomeMed = New Label With {.Name = "lblHomeMed"}
        Me.lblHf = New Label With {.Name = "lblHf"}
        Me.lblMMCBig = New Label With {.Name = "lblMMCBig"}
        Me.lblNMMCBig = New Label With {.Name = "lblNMMCBig"}
        Me.lblMD = New Label With {.Name = "lblMD"}
        Me.chkTBA = New CheckBox With {.Name = "chkTBA"}
        Me.chkInHospital = New CheckBox With {.Name = "chkInHospital"}
        Me.txtOtherSpecify = New MaskedTextBox With {.Name = "txtOtherSpecify"}
        Me.txtTrainName = New MaskedTextBox With {.Name = "txtTrainName"}
        Me.lblRefferedTo = New Label With {.Name = "lblRefferedTo"}
        Me.lblOthers = New Label With {.Name = "lblOthers"}
        Me.txtHMonth = New MaskedTextBox With {.Name = "txtHMonth"}
        Me.txtHDay = New MaskedTextBox With {.Name = "txtHDay"}
        Me.lblDischarged = New Label With {.Name = "lblDischarged"}
        Me.lblM_P_Date = New Label With {.Name = "lblM_P_Date"}
        Me.pnlPrenatal = New Panel With {.Name = "pnlPrenatal"}
        Me.pnlOB = New Panel With {.Name = "pnlOB"}
        Me.pnlFPCXP = New Panel With {.Name = "pnlFPCXP"}
        Me.pnlFPCounseling = New Panel With {.Name = "pnlFPCounseling"}
        Me.lblfoWD = New Label With {.Name = "lblfoWD"}
        Me.lblpCardNo = New Label With {.Name = "lblpCardNo"}
        Me.lblpDay = New Label With {.Name = "lblpDay"}
        Me.lblpDischargeDiag = New Label With {.Name = "lblpDischargeDiag"}
        Me.lblpDWW = New Label With {.Name = "lblpDWW"}
        Me.lblpMonth = New Label With {.Name = "lblpMonth"}
        Me.lblpRMNo = New Label With {.Name = "lblpRMNo"}
        Me.lblpYear = New Label With {.Name = "lblpYear"}
        ' frmMain.16.vb
        Me.cmsCampi = New ContextMenuStrip(Me.components) With {.Name = "cmsCampi"}
        Me.tabPageCampi = New TabPage With {.Name = "tabPageCampi"}
        Me.cboCampiVisibili = New ComboBox With {.Name = "cboCampiVisibili"}
        Me.txtPrestazioniFisse = New TextBox With {.Name = "txtPrestazioniFisse"}
        Me.lblPrestazioniFisse = New Label With {.Name = "lblPrestazioniFisse"}
        Me.txtSaluteNoRegCA = New TextBox With {.Name = "txtSaluteNoRegCA"}
        Me.lblSaluteNoRegCA = New Label With {.Name = "lblSaluteNoRegCA"}
        Me.txtSaluteNoRegQR = New TextBox With {.Name = "txtSaluteNoRegQR"}
        Me.lblSaluteNoRegQR = New Label With {.Name = "lblSaluteNoRegQR"}
        Me.txtOnorario = New TextBox With {.Name = "txtOnorario"}
        Me.lblOnorario = New Label With {.Name = "lblOnorario"}
        Me.txtCentroRiferimento = New TextBox With {.Name = "txtCentroRiferimento"}
        Me.lblCentroRiferimento = New Label With {.Name = "lblCentroRiferimento"}
        Me.txtCausaleInvio = New TextBox With {.Name = "txtCausaleInvio"}
        Me.lblCausaleInvio = New Label With {.Name = "lblCausaleInvio"}
        Me.txtIndirizzoRifPsicClin = New TextBox With {.Name = "txtIndirizzoRifPsicClin"}
        Me.lblIndirizzoRifPsicClin = New Label With {.Name = "lblIndirizzoRifPsicClin"}
        Me.txtIndirizzoSalNoReg = New TextBox With {.Name = "txtIndirizzoSalNoReg"}
        Me.lblIndirizzoSalNoReg = New Label With {.Name = "lblIndirizzoSalNoReg"}
        Me.txtIndirizzoCentroRif = New TextBox With {.Name = "txtIndirizzoCentroRif"}
        Me.lblIndirizzoCentroRif = New Label With {.Name = "lblIndirizzoCentroRif"}
        Me.txtIndirizzoPatOrg = New TextBox With {.Name = "txtIndirizzoPatOrg"}
        Me.lblIndirizzoPatOrg = New Label With {.Name = "lblIndirizzoPatOrg"}
        Me.txtCampo11 = New TextBox With {.Name = "txtCampo11"}
        Me.lblCampo11 = New Label With {.Name = "lblCampo11"}
        Me.txtCampo12 = New TextBox With {.Name = "txtCampo12"}
        Me.lblCampo12 = New Label With {.Name = "lblCampo12"}
        Me.txtCampo13 = New TextBox With {.Name = "txtCampo13"}
        Me.lblCampo13 = New Label With {.Name = "lblCampo13"}
        Me.txtCampo14 = New TextBox With {.Name = "txtCampo14"}
        Me.lblCampo14 = New Label With {.Name = "lblCampo14"}
        Me.txtCampo15 = New TextBox With {.Name = "txtCampo15"}
        Me.lblCampo15 = New Label With {.Name = "lblCampo15"}
        Me.txtCampo16 = New TextBox With {.Name = "txtCampo16"}
        Me.lblCampo16 = New Label With {.Name = "lblCampo16"}
        Me.txtCampo17 = New TextBox With {.Name = "txtCampo17"}
        Me.lblCampo17 = New Label With {.Name = "lblCampo17"}
        Me.txtCampo18 = New TextBox With {.Name = "txtCampo18"}
        Me.lblCampo18 = New Label With {.Name = "lblCampo18"}
        Me.txtCampo19 = New TextBox With {.Name = "txtCampo19"}
        Me.lblCampo19 = New Label With {.Name = "lblCampo19"}
        Me.txtCampo20 = New TextBox With {.Name = "txtCampo20"}
        Me.lblCampo20 = New Label With {.Name = "lblCampo20"}
        Me.txtCampo21 = New TextBox With {.Name = "txtCampo21"}
        Me.lblCampo21 = New Label With {.Name = "lblCampo21"}
        Me.txtCampo22 = New TextBox With {.Name = "txtCampo22"}
        Me.lblCampo22 = New Label With {.Name = "lblCampo22"}
        Me.chkOpzione1 = New CheckBox With {.Name = "chkOpzione1"}
        Me.chkOpzione2 = New CheckBox With {.Name = "chkOpzione2"}
        Me.chkOpzione3 = New CheckBox With {.Name = "chkOpzione3"}
        Me.chkOpzione4 = New CheckBox With {.Name = "chkOpzione4"}
        Me.chkOpzione5 = New CheckBox With {.Name = "chkOpzione5"}
        Me.chkOpzione6 = New CheckBox With {.Name = "chkOpzione6"}
        Me.chkOpzione7 = New CheckBox With {.Name = "chkOpzione7"}
        Me.chkOpzione8 = New CheckBox With {.Name = "chkOpzione8"}
        Me.chkOpzione9 = New CheckBox With {.Name = "chkOpzione9"}
        Me.chkOpzione10 = New CheckBox With {.Name = "chkOpzione10"}
        Me.chkOpzione11 = New CheckBox With {.Name = "chkOpzione11"}
        Me.chkOpzione12 = New CheckBox With {.Name = "chkOpzione12"}
        Me.mskCampo1 = New MaskedTextBox With {.Name = "mskCampo1"}
        Me.lblMskCampo1 = New Label With {.Name = "lblMskCampo1"}
        Me.mskCampo2 = New MaskedTextBox With {.Name = "mskCampo2"}
        Me.lblMskCampo2 = New Label With {.Name = "lblMskCampo2"}
        Me.mskCampo3 = New MaskedTextBox With {.Name = "mskCampo3"}
        Me.lblMskCampo3 = New Label With {.Name = "lblMskCampo3"}
        Me.mskCampo4 = New MaskedTextBox With {.Name = "mskCampo4"}
        Me.lblMskCampo4 = New Label With {.Name = "lblMskCampo4"}
        Me.mskCampo5 = New MaskedTextBox With {.Name = "mskCampo5"}
        Me.lblMskCampo5 = New Label With {.Name = "lblMskCampo5"}
        Me.mskCampo6 = New MaskedTextBox With {.Name = "mskCampo6"}
        Me.lblMskCampo6 = New Label With {.Name = "lblMskCampo6"}
        Me.mskCampo7 = New MaskedTextBox With {.Name = "mskCampo7"}
        Me.lblMskCampo7 = New Label With {.Name = "lblMskCampo7"}
        Me.mskCampo8 = New MaskedTextBox With {.Name = "mskCampo8"}
        Me.lblMskCampo8 = New Label With {.Name = "lblMskCampo8"}
        Me.mskCampo9 = New MaskedTextBox With {.Name = "mskCampo9"}
        Me.lblMskCampo9 = New Label With {.Name = "lblMskCampo9"}
        Me.mskCampo10 = New MaskedTextBox With {.Name = "mskCampo10"}
        Me.lblMskCampo10 = New Label With {.Name = "lblMskCampo10"}
        Me.mskCampo11 = New MaskedTextBox With {.Name = "mskCampo11"}
        Me.lblMskCampo11 = New Label With {.Name = "lblMskCampo11"}
        Me.mskCampo12 = New MaskedTextBox With {.Name = "mskCampo12"}
        Me.lblMskCampo12 = New Label With {.Name = "lblMskCampo12"}
        Me.mskCampo13 = New MaskedTextBox With {.Name = "mskCampo13"}
        Me.lblMskCampo13 = New Label With {.Name = "lblMskCampo13"}
        Me.mskCampo14 = New MaskedTextBox With {.Name = "mskCampo14"}
        Me.lblMskCampo14 = New Label With {.Name = "lblMskCampo14"}
        Me.mskCampo15 = New MaskedTextBox With {.Name = "mskCampo15"}
        Me.lblMskCampo15 = New Label With {.Name = "lblMskCampo15"}
        Me.mskCampo16 = New MaskedTextBox With {.Name = "mskCampo16"}
        Me.lblMskCampo16 = New Label With {.Name = "lblMskCampo16"}
        Me.mskCampo17 = New MaskedTextBox With {.Name = "mskCampo17"}
        Me.lblMskCampo17 = New Label With {.Name = "lblMskCampo17"}
        Me.mskCampo18 = New MaskedTextBox With {.Name = "mskCampo18"}
        Me.lblMskCampo18 = New Label With {.Name = "lblMskCampo18"}
        Me.mskCampo19 = New MaskedTextBox With {.Name = "mskCampo19"}
        Me.lblMskCampo19 = New Label With {.Name = "lblMskCampo19"}
        ' frmMain.18.vb
        Me.txtEntry1 = New TextBox With {.Name = "txtEntry1"}
        Me.txtEntry2 = New TextBox With {.Name = "txtEntry2"}
        Me.txtEntry3 = New TextBox With {.Name = "txtEntry3"}
        Me.txtEntry4 = New TextBox With {.Name = "txtEntry4"}
        Me.txtEntry5 = New TextBox With {.Name = "txtEntry5"}
        Me.txtEntry6 = New TextBox With {.Name = "txtEntry6"}
        Me.txtEntry7 = New TextBox With {.Name = "txtEntry7"}
        Me.txtEntry8 = New TextBox With {.Name = "txtEntry8"}
        Me.txtEntry9 = New TextBox With {.Name = "txtEntry9"}
        Me.txtEntry10 = New TextBox With {.Name = "txtEntry10"}
        Me.txtEntry11 = New TextBox With {.Name = "txtEntry11"}
        Me.txtEntry12 = New TextBox With {.Name = "txtEntry12"}
        Me.txtEntry13 = New TextBox With {.Name = "txtEntry13"}
        Me.txtEntry14 = New TextBox With {.Name = "txtEntry14"}
        Me.txtEntry15 = New TextBox With {.Name = "txtEntry15"}
        Me.txtEntry16 = New TextBox With {.Name = "txtEntry16"}
        Me.txtEntry17 = New TextBox With {.Name = "txtEntry17"}
        Me.chkOption1 = New CheckBox With {.Name = "chkOption1"}
        Me.chkOption2 = New CheckBox With {.Name = "chkOption2"}
        Me.chkOption3 = New CheckBox With {.Name = "chkOption3"}
        Me.chkOption4 = New CheckBox With {.Name = "chkOption4"}
        Me.chkOption5 = New CheckBox With {.Name = "chkOption5"}
        Me.chkOption6 = New CheckBox With {.Name = "chkOption6"}
        Me.chkOption7 = New CheckBox With {.Name = "chkOption7"}
        Me.chkOption8 = New CheckBox With {.Name = "chkOption8"}
        Me.chkOption9 = New CheckBox With {.Name = "chkOption9"}
        Me.chkOption10 = New CheckBox With {.Name = "chkOption10"}
        Me.mtbEntry1 = New MaskedTextBox With {.Name = "mtbEntry1"}
        Me.mtbEntry2 = New MaskedTextBox With {.Name = "mtbEntry2"}
        Me.mtbEntry3 = New MaskedTextBox With {.Name = "mtbEntry3"}
        Me.mtbEntry4 = New MaskedTextBox With {.Name = "mtbEntry4"}
        Me.mtbEntry5 = New MaskedTextBox With {.Name = "mtbEntry5"}
        Me.mtbEntry6 = New MaskedTextBox With {.Name = "mtbEntry6"}
        Me.mtbEntry7 = New MaskedTextBox With {.Name = "mtbEntry7"}
        Me.mtbEntry8 = New MaskedTextBox With {.Name = "mtbEntry8"}
        Me.mtbEntry9 = New MaskedTextBox With {.Name = "mtbEntry9"}
        Me.mtbEntry10 = New MaskedTextBox With {.Name = "mtbEntry10"}
        Me.mtbEntry11 = New MaskedTextBox With {.Name = "mtbEntry11"}
        Me.mtbEntry12 = New MaskedTextBox With {.Name = "mtbEntry12"}
        Me.mtbEntry13 = New MaskedTextBox With {.Name = "mtbEntry13"}
        Me.mtbEntry14 = New MaskedTextBox With {.Name = "mtbEntry14"}
        Me.mtbEntry15 = New MaskedTextBox With {.Name = "mtbEntry15"}
        ' frmMain.19.vb
        Me.cboUsers = New ComboBox With {.Name = "cboUsers"}
        Me.chkEnabledPerm = New CheckBox With {.Name = "chkEnabledPerm"}
        Me.txtEngName = New TextBox With {.Name = "txtEngName"}
        Me.txtENG_FName = New TextBox With {.Name = "txtENG_FName"}
        Me.txtCusUserID = New TextBox With {.Name = "txtCusUserID"}
        Me.txtLogins = New TextBox With {.Name = "txtLogins"}
        Me.cboCusOffice = New ComboBox With {.Name = "cboCusOffice"}
        Me.txtCusOffice = New TextBox With {.Name = "txtCusOffice"}
        Me.txtCusOfficeCode = New TextBox With {.Name = "txtCusOfficeCode"}
        Me.txtCusDivision = New TextBox With {.Name = "txtCusDivision"}
        Me.txtCusDeparment = New TextBox With {.Name = "txtCusDeparment"}
        Me.txtCusSection = New TextBox With {.Name = "txtCusSection"}
        Me.txtCusUnit = New TextBox With {.Name = "txtCusUnit"}
        Me.txtLogPosition = New TextBox With {.Name = "txtLogPosition"}
        Me.txtCusSuperiorPosition = New TextBox With {.Name = "txtCusSuperiorPosition"}
        Me.txtCusSuperior = New TextBox With {.Name = "txtCusSuperior"}
        Me.txtRelationship = New TextBox With {.Name = "txtRelationship"}
        Me.txtMartial = New TextBox With {.Name = "txtMartial"}
        Me.txtPassportNo = New TextBox With {.Name = "txtPassportNo"}
        Me.txtPassportExp = New TextBox With {.Name = "txtPassportExp"}
        Me.txtPassportPlace = New TextBox With {.Name = "txtPassportPlace"}
        Me.txtPassPort_Country = New TextBox With {.Name = "txtPassPort_Country"}
        Me.txtProbation = New TextBox With {.Name = "txtProbation"}
        Me.txtTotalWorking = New TextBox With {.Name = "txtTotalWorking"}
        Me.txtWorkingLocation = New TextBox With {.Name = "txtWorkingLocation"}
        Me.txtCountryCode = New TextBox With {.Name = "txtCountryCode"}
        Me.txtPhoneExt = New TextBox With {.Name = "txtPhoneExt"}
        Me.txtCostCenter = New TextBox With {.Name = "txtCostCenter"}
        Me.txtEmpTeam = New TextBox With {.Name = "txtEmpTeam"}
        Me.txtCusLevel = New TextBox With {.Name = "txtCusLevel"}
        Me.txtRemark = New TextBox With {.Name = "txtRemark"}
        Me.txtCusAddresses = New TextBox With {.Name = "txtCusAddresses"}
        Me.txtCusCity = New TextBox With {.Name = "txtCusCity"}
        Me.txtBE = New TextBox With {.Name = "txtBE"}
        Me.cboEng_Office = New ComboBox With {.Name = "cboEng_Office"}
        Me.txtEng_Office = New TextBox With {.Name = "txtEng_Office"}
        Me.txtEng_ID = New TextBox With {.Name = "txtEng_ID"}
        Me.txtEng_Depart = New TextBox With {.Name = "txtEng_Depart"}
        Me.txtEng_EffDate = New TextBox With {.Name = "txtEng_EffDate"}
        Me.txtEng_MainKey = New TextBox With {.Name = "txtEng_MainKey"}
        Me.txtEng_SuperiorPosit = New TextBox With {.Name = "txtEng_SuperiorPosit"}
        Me.txtENG_Superior = New TextBox With {.Name = "txtENG_Superior"}
        Me.txtEng_Assistant = New TextBox With {.Name = "txtEng_Assistant"}
        Me.txtENG_AssPos = New TextBox With {.Name = "txtENG_AssPos"}
        Me.txtEng_Class = New TextBox With {.Name = "txtEng_Class"}
        Me.txtENG_exper = New TextBox With {.Name = "txtENG_exper"}
        Me.txtEng_JoinDate = New TextBox With {.Name = "txtEng_JoinDate"}
        Me.txtEng_EmpType = New TextBox With {.Name = "txtEng_EmpType"}
        Me.txtEng_WTROne = New TextBox With {.Name = "txtEng_WTROne"}
        Me.txtEng_WTRTow = New TextBox With {.Name = "txtEng_WTRTow"}
        Me.txtEng_remark = New TextBox With {.Name = "txtEng_remark"}
        Me.txtLogName = New TextBox With {.Name = "txtLogName"}
        Me.txtProciency_Level = New TextBox With {.Name = "txtProciency_Level"}
        Me.txtDriver_License = New TextBox With {.Name = "txtDriver_License"}
        Me.txtCompany_ID = New TextBox With {.Name = "txtCompany_ID"}
        Me.txtSubdepartment_ID = New TextBox With {.Name = "txtSubdepartment_ID"}
        Me.txtSite_ID = New TextBox With {.Name = "txtSite_ID"}
        Me.txtManuntenance_Category = New TextBox With {.Name = "txtManuntenance_Category"}
        Me.txtWarehouse_ID = New TextBox With {.Name = "txtWarehouse_ID"}
        Me.txtLabour_Mark = New TextBox With {.Name = "txtLabour_Mark"}
        Me.txtCheck_1 = New TextBox With {.Name = "txtCheck_1"}
        Me.txtCheck_2 = New TextBox With {.Name = "txtCheck_2"}
        Me.txtCheck_3 = New TextBox With {.Name = "txtCheck_3"}
        Me.txtCheck_4 = New TextBox With {.Name = "txtCheck_4"}
        Me.txtCheck_5 = New TextBox With {.Name = "txtCheck_5"}
        Me.txtCheck_6 = New TextBox With {.Name = "txtCheck_6"}
        Me.txtCheck_7 = New TextBox With {.Name = "txtCheck_7"}
        Me.txtCheck_8 = New TextBox With {.Name = "txtCheck_8"}
        Me.txtCheck_9 = New TextBox With {.Name = "txtCheck_9"}
        Me.txtCheck_10 = New TextBox With {.Name = "txtCheck_10"}
        Me.txtCheck_11 = New TextBox With {.Name = "txtCheck_11"}
        Me.txtCheck_12 = New TextBox With {.Name = "txtCheck_12"}
        Me.txtCheck_13 = New TextBox With {.Name = "txtCheck_13"}
        Me.txtCheck_14 = New TextBox With {.Name = "txtCheck_14"}
        Me.txtCheck_15 = New TextBox With {.Name = "txtCheck_15"}
        Me.txtCheck_16 = New TextBox With {.Name = "txtCheck_16"}
        Me.chk_IE = New CheckBox With {.Name = "chk_IE"}
        Me.chk_IM = New CheckBox With {.Name = "chk_IM"}
        Me.chk_II = New CheckBox With {.Name = "chk_II"}
        Me.chk_PriInspector = New CheckBox With {.Name = "chk_PriInspector"}
        Me.chk_ChiInspector = New CheckBox With {.Name = "chk_ChiInspector"}
        Me.chk_GS = New CheckBox With {.Name = "chk_GS"}
        Me.chk_NDT = New CheckBox With {.Name = "chk_NDT"}
        Me.chk_EChanical = New CheckBox With {.Name = "chk_EChanical"}
        Me.chk_CHeManager = New CheckBox With {.Name = "chk_CHeManager"}
        Me.chk_ICHeManager = New CheckBox With {.Name = "chk_ICHeManager"}
        Me.chk_IK = New CheckBox With {.Name = "chk_IK"}
        Me.chk_AO = New CheckBox With {.Name = "chk_AO"}
        Me.txtCarExp = New TextBox With {.Name = "txtCarExp"}
        Me.txtCarInsurance = New TextBox With {.Name = "txtCarInsurance"}
        Me.txtCarMTL = New TextBox With {.Name = "txtCarMTL"}
        Me.txtInsBk = New TextBox With {.Name = "txtInsBk"}
        Me.txtLinCSS = New TextBox With {.Name = "txtLinCSS"}
        Me.txtMTLBk = New TextBox With {.Name = "txtMTLBk"}
        Me.txtCSSPaid = New TextBox With {.Name = "txtCSSPaid"}
        Me.txtClose_Out = New TextBox With {.Name = "txtClose_Out"}
        Me.txtLIS = New TextBox With {.Name = "txtLIS"}
        Me.txtPost_Invest = New TextBox With {.Name = "txtPost_Invest"}
        Me.txtMidCom = New TextBox With {.Name = "txtMidCom"}
        Me.txtReInves = New TextBox With {.Name = "txtReInves"}
        Me.txtPreAss = New TextBox With {.Name = "txtPreAss"}
        Me.txtPrCom = New TextBox With {.Name = "txtPrCom"}
        Me.txtMidAss = New TextBox With {.Name = "txtMidAss"}
        Me.txtReDuAss = New TextBox With {.Name = "txtReDuAss"}
        Me.txtPostDu = New TextBox With {.Name = "txtPostDu"}
        Me.txtEnDuty = New TextBox With {.Name = "txtEnDuty"}
        Me.txtExDuty = New TextBox With {.Name = "txtExDuty"}
        Me.ckbEnableAddPob = New CheckBox With {.Name = "ckbEnableAddPob"}
        Me.ckbEnableEditPob = New CheckBox With {.Name = "ckbEnableEditPob"}
        Me.ckbEnable_DelPob = New CheckBox With {.Name = "ckbEnable_DelPob"}
        Me.adpUserInfo = New System.Data.SqlClient.SqlDataAdapter()
        Me.dtsUserInfo = New System.Data.DataSet()
        Me.dtsTempalateUsers = New System.Data.DataSet()
        Me.radEng_NV = New RadioButton With {.Name = "radEng_NV"}
        Me.radEng_U = New RadioButton With {.Name = "radEng_U"}
        Me.radEng_MU = New RadioButton With {.Name = "radEng_MU"}
        Me.radEng_GY = New RadioButton With {.Name = "radEng_GY"}
        ' frmMain.22.vb
        Me.chxBatchFlag = New CheckBox With {.Name = "chxBatchFlag"}
        Me.tbxProfession = New TextBox With {.Name = "tbxProfession"}
        Me.tbxCounselling = New TextBox With {.Name = "tbxCounselling"}
        Me.tbxCouns = New TextBox With {.Name = "tbxCouns"}
        Me.tbxRebate = New TextBox With {.Name = "tbxRebate"}
        Me.tbxRebate2 = New TextBox With {.Name = "tbxRebate2"}
        Me.tbxCostContainmentDB = New TextBox With {.Name = "tbxCostContainmentDB"}
        Me.tbxCostContainmentMOB = New TextBox With {.Name = "tbxCostContainmentMOB"}
        Me.tbxReferrer = New TextBox With {.Name = "tbxReferrer"}
        Me.tbxRefDate = New TextBox With {.Name = "tbxRefDate"}
        Me.tbxPayment = New TextBox With {.Name = "tbxPayment"}
        Me.tbxFundingIPIPIndicator = New TextBox With {.Name = "tbxFundingIPIPIndicator"}
        Me.tbxRedMedNoMedicare = New TextBox With {.Name = "tbxRedMedNoMedicare"}
        Me.tbxAuthNo = New TextBox With {.Name = "tbxAuthNo"}
        Me.tbxReviewDate = New TextBox With {.Name = "tbxReviewDate"}
        Me.tbxAuthMedicareNo = New TextBox With {.Name = "tbxAuthMedicareNo"}
        Me.tbxAuthMedicareExpiry = New TextBox With {.Name = "tbxAuthMedicareExpiry"}
        Me.tbxAuthMedicareIndex = New TextBox With {.Name = "tbxAuthMedicareIndex"}
        Me.ddlAuthorisationStatus = New ComboBox With {.Name = "ddlAuthorisationStatus"}
        Me.tbxDVA = New TextBox With {.Name = "tbxDVA"}
        Me.tbxDVANo = New TextBox With {.Name = "tbxDVANo"}
        Me.tbxDVAIndex = New TextBox With {.Name = "tbxDVAIndex"}
        Me.tbxDVAExpiryDate = New TextBox With {.Name = "tbxDVAExpiryDate"}
        Me.tbxDVAContact = New TextBox With {.Name = "tbxDVAContact"}
        Me.tbxDVAFirstname = New TextBox With {.Name = "tbxDVAFirstname"}
        Me.tbxDVALastname = New TextBox With {.Name = "tbxDVALastname"}
        Me.tbxEnteredInLocation = New TextBox With {.Name = "tbxEnteredInLocation"}
        Me.tbxFolderNo = New TextBox With {.Name = "tbxFolderNo"}
        Me.tbxInsCorpClassName = New TextBox With {.Name = "tbxInsCorpClassName"}
        Me.tbxAuthNumber = New TextBox With {.Name = "tbxAuthNumber"}
        Me.tbxAuthRefDate = New TextBox With {.Name = "tbxAuthRefDate"}
        Me.tbxAltRef = New TextBox With {.Name = "tbxAltRef"}
        Me.tbxWorkCoverNo = New TextBox With {.Name = "tbxWorkCoverNo"}
        Me.tbxWCRefDate = New TextBox With {.Name = "tbxWCRefDate"}
        Me.ddlConsultingStatus = New ComboBox With {.Name = "ddlConsultingStatus"}
        Me.ddlPaymentProfile = New ComboBox With {.Name = "ddlPaymentProfile"}
        Me.tbxMVANo = New TextBox With {.Name = "tbxMVANo"}
        Me.tbxMVAExpiryDate = New TextBox With {.Name = "tbxMVAExpiryDate"}
        Me.tbxMVAIndex = New TextBox With {.Name = "tbxMVAIndex"}
        Me.tbxScriptGPLocationID = New TextBox With {.Name = "tbxScriptGPLocationID"}
        Me.tbxDOA = New TextBox With {.Name = "tbxDOA"}
        Me.tbxAccTime = New TextBox With {.Name = "tbxAccTime"}
        Me.tbxScriptSpecialist = New TextBox With {.Name = "tbxScriptSpecialist"}
        Me.tbxPrivateHealthFundNumber = New TextBox With {.Name = "tbxPrivateHealthFundNumber"}
        Me.chkAtWork = New CheckBox With {.Name = "chkAtWork"}
        Me.chkWithoutFault = New CheckBox With {.Name = "chkWithoutFault"}
        Me.chkIsHitAndRun = New CheckBox With {.Name = "chkIsHitAndRun"}
        Me.tbxPrivateHealthFundExpiry = New TextBox With {.Name = "tbxPrivateHealthFundExpiry"}
        Me.ddlAccidentCompany = New ComboBox With {.Name = "ddlAccidentCompany"}
        Me.ddlReferralType = New ComboBox With {.Name = "ddlReferralType"}
        Me.tbxCorrespondenceAddressLine1 = New TextBox With {.Name = "tbxCorrespondenceAddressLine1"}
        Me.tbxCorrespondenceAddressLine2 = New TextBox With {.Name = "tbxCorrespondenceAddressLine2"}
        Me.tbxCorrespondenceSuburb = New TextBox With {.Name = "tbxCorrespondenceSuburb"}
        Me.tbxCorrespondencePostcode = New TextBox With {.Name = "tbxCorrespondencePostcode"}
        Me.tbxCorrespondenceState = New TextBox With {.Name = "tbxCorrespondenceState"}
        Me.tbxLocationDesc = New TextBox With {.Name = "tbxLocationDesc"}
        Me.tbxClientTypeDesc = New TextBox With {.Name = "tbxClientTypeDesc"}
        Me.tbxTypeOfClient = New TextBox With {.Name = "tbxTypeOfClient"}
        Me.tbxClientType = New TextBox With {.Name = "tbxClientType"}
        Me.tbxHistoryScheduled = New TextBox With {.Name = "tbxHistoryScheduled"}
        Me.tbxScheduledLocation = New TextBox With {.Name = "tbxScheduledLocation"}
        Me.tbxAcceptingCharges = New TextBox With {.Name = "tbxAcceptingCharges"}
        Me.tbxRefFirstname = New TextBox With {.Name = "tbxRefFirstname"}
        Me.tbxRefLastname = New TextBox With {.Name = "tbxRefLastname"}
        Me.tbxRefTitle = New TextBox With {.Name = "tbxRefTitle"}
        Me.tbxRefPhone = New TextBox With {.Name = "tbxRefPhone"}
        Me.chkDoNotPhone = New CheckBox With {.Name = "chkDoNotPhone"}
        Me.chkDoNotSendAccounts = New CheckBox With {.Name = "chkDoNotSendAccounts"}
        Me.chkDoNotSendMarketing = New CheckBox With {.Name = "chkDoNotSendMarketing"}
        Me.chkDoNotSendSMS = New CheckBox With {.Name = "chkDoNotSendSMS"}
        Me.chkReceiveMonthlySatisfactionSurvey = New CheckBox With {.Name = "chkReceiveMonthlySatisfactionSurvey"}
        Me.chkIsOHSReferral = New CheckBox With {.Name = "chkIsOHSReferral"}
        Me.cbxRegardsTo = New CheckBox With {.Name = "cbxRegardsTo"}
        Me.chkAtFault = New CheckBox With {.Name = "chkAtFault"}
        Me.chkAtFaultAgreed = New CheckBox With {.Name = "chkAtFaultAgreed"}
        Me.chkSettlementReceived = New CheckBox With {.Name = "chkSettlementReceived"}
        Me.chkFromQBE = New CheckBox With {.Name = "chkFromQBE"}
        Me.chkReversal = New CheckBox With {.Name = "chkReversal"}
        Me.tbxDiagnosis = New TextBox With {.Name = "tbxDiagnosis"}
        Me.tbxPrognosis = New TextBox With {.Name = "tbxPrognosis"}
        Me.tbxMedicareCardName = New TextBox With {.Name = "tbxMedicareCardName"}
        Me.tbxDVACardName = New TextBox With {.Name = "tbxDVACardName"}
        Me.tbxACD = New TextBox With {.Name = "tbxACD"}
        Me.tbxACDType = New TextBox With {.Name = "tbxACDType"}
        Me.tbxDNRComments = New TextBox With {.Name = "tbxDNRComments"}
        Me.tbxInitialContactDate = New TextBox With {.Name = "tbxInitialContactDate"}
        Me.tbxApptDate = New TextBox With {.Name = "tbxApptDate"}
        Me.tbxLastWorkoverCostContainmentDate = New TextBox With {.Name = "tbxLastWorkoverCostContainmentDate"}
        Me.tbxDNRDate = New TextBox With {.Name = "tbxDNRDate"}
        Me.tbxACDExpiry = New TextBox With {.Name = "tbxACDExpiry"}
        Me.tbxReceivedCompleteFiles = New TextBox With {.Name = "tbxReceivedCompleteFiles"}
        Me.tbxReceivedIncompleteFiles = New TextBox With {.Name = "tbxReceivedIncompleteFiles"}
        Me.tbxReceivedMedNotes = New TextBox With {.Name = "tbxReceivedMedNotes"}
        Me.tbxRemovedNotes = New TextBox With {.Name = "tbxRemovedNotes"}
        Me.tbxBrokenAppointment = New TextBox With {.Name = "tbxBrokenAppointment"}
        Me.tbxRescheduledAppointment = New TextBox With {.Name = "tbxRescheduledAppointment"}
        Me.chkRedMedIssuedByGP = New CheckBox With {.Name = "chkRedMedIssuedByGP"}
        ' frmMain.24.vb
        Me.cboPL = New ComboBox With {.Name = "cboPL"}
        Me.chkVA_DOCTORS_EXPIRE = New CheckBox With {.Name = "chkVA_DOCTORS_EXPIRE"}
        Me.cboVA_DOCTORS_CODE = New ComboBox With {.Name = "cboVA_DOCTORS_CODE"}
        Me.cboVA_DOCTORS_FIRST_NAME = New ComboBox With {.Name = "cboVA_DOCTORS_FIRST_NAME"}
        Me.cboVA_DOCTORS_ALPHA_NAME = New ComboBox With {.Name = "cboVA_DOCTORS_ALPHA_NAME"}
        Me.cboVA_DOCTORS_MIDDLE_INIT = New ComboBox With {.Name = "cboVA_DOCTORS_MIDDLE_INIT"}
        Me.cboVA_DOCTORS_NAME_SUFFIX = New ComboBox With {.Name = "cboVA_DOCTORS_NAME_SUFFIX"}
        Me.cboVA_DOCTORS_NAME_PREFIX = New ComboBox With {.Name = "cboVA_DOCTORS_NAME_PREFIX"}
        Me.cboVA_DOCTORS_LEGAL_NAME = New ComboBox With {.Name = "cboVA_DOCTORS_LEGAL_NAME"}
        Me.cboVA_DOCTORS_ADDRESS_GROUP = New ComboBox With {.Name = "cboVA_DOCTORS_ADDRESS_GROUP"}
        Me.cboVA_DOCTORS_ADDRESS_1 = New ComboBox With {.Name = "cboVA_DOCTORS_ADDRESS_1"}
        Me.cboVA_DOCTORS_ADDRESS_2 = New ComboBox With {.Name = "cboVA_DOCTORS_ADDRESS_2"}
        Me.cboVA_DOCTORS_ADDRESS_3 = New ComboBox With {.Name = "cboVA_DOCTORS_ADDRESS_3"}
        Me.cboVA_DOCTORS_ADDRESS_CITY = New ComboBox With {.Name = "cboVA_DOCTORS_ADDRESS_CITY"}
        Me.cboVA_DOCTORS_ADDRESS_ZIP_CODE_5 = New ComboBox With {.Name = "cboVA_DOCTORS_ADDRESS_ZIP_CODE_5"}
        Me.cboVA_DOCTORS_ADDRESS_ZIP_CODE_4 = New ComboBox With {.Name = "cboVA_DOCTORS_ADDRESS_ZIP_CODE_4"}
        Me.cboVA_DOCTORS_ADDRESS_PHONE = New ComboBox With {.Name = "cboVA_DOCTORS_ADDRESS_PHONE"}
        Me.cboVA_DOCTORS_NOTES = New ComboBox With {.Name = "cboVA_DOCTORS_NOTES"}
        Me.cboVA_DOCTORS_IMAGE = New ComboBox With {.Name = "cboVA_DOCTORS_IMAGE"}
        Me.cboVA_DOCTORS_BUSINESS_CARD = New ComboBox With {.Name = "cboVA_DOCTORS_BUSINESS_CARD"}
        Me.cboVA_DOCTORS_ADDRESS_STATE = New ComboBox With {.Name = "cboVA_DOCTORS_ADDRESS_STATE"}
        Me.cboVA_DOCTORS_ADDRESS_FAX = New ComboBox With {.Name = "cboVA_DOCTORS_ADDRESS_FAX"}
        Me.cboVA_DOCTORS_ADDRESS_EMAIL = New ComboBox With {.Name = "cboVA_DOCTORS_ADDRESS_EMAIL"}
        Me.cboVA_DOCTORS_ADDRESS_COUNTY = New ComboBox With {.Name = "cboVA_DOCTORS_ADDRESS_COUNTY"}
        Me.cboVA_DOCTORS_WEBSITE = New ComboBox With {.Name = "cboVA_DOCTORS_WEBSITE"}
        Me.cboVA_DOCTORS_NPI = New ComboBox With {.Name = "cboVA_DOCTORS_NPI"}
        Me.cboVA_DOCTORS_TAX_ID = New ComboBox With {.Name = "cboVA_DOCTORS_TAX_ID"}
        Me.cboVA_DOCTORS_DEF_PAY_TO = New ComboBox With {.Name = "cboVA_DOCTORS_DEF_PAY_TO"}
        Me.cboVA_REF_DOC_TYPE = New ComboBox With {.Name = "cboVA_REF_DOC_TYPE"}
        Me.cboVA_DOCTORS_PID_LICENCE = New ComboBox With {.Name = "cboVA_DOCTORS_PID_LICENCE"}
        Me.cboVA_DOCTORS_CONTACT_FNAME = New ComboBox With {.Name = "cboVA_DOCTORS_CONTACT_FNAME"}
        Me.cboVA_DOCTORS_CONTACT_PREFIX = New ComboBox With {.Name = "cboVA_DOCTORS_CONTACT_PREFIX"}
        Me.cboVA_DOCTORS_CONTACT_SUFFIX = New ComboBox With {.Name = "cboVA_DOCTORS_CONTACT_SUFFIX"}
        Me.cboVA_DOCTORS_CONTACT_MI = New ComboBox With {.Name = "cboVA_DOCTORS_CONTACT_MI"}
        Me.cboVA_DOCTORS_CONTACT_LNAME = New ComboBox With {.Name = "cboVA_DOCTORS_CONTACT_LNAME"}
        Me.cboVA_DOCTORS_CONTACT_PHONE_1 = New ComboBox With {.Name = "cboVA_DOCTORS_CONTACT_PHONE_1"}
        Me.cboVA_DOCTORS_CONTACT_PHONE_2 = New ComboBox With {.Name = "cboVA_DOCTORS_CONTACT_PHONE_2"}
        Me.cboVA_DOCTORS_CONTACT_PHONE_3 = New ComboBox With {.Name = "cboVA_DOCTORS_CONTACT_PHONE_3"}
        Me.cboVA_DOCTORS_CONTACT_FAX_1 = New ComboBox With {.Name = "cboVA_DOCTORS_CONTACT_FAX_1"}
        Me.cboVA_DOCTORS_CONTACT_FAX_2 = New ComboBox With {.Name = "cboVA_DOCTORS_CONTACT_FAX_2"}
        Me.cboVA_DOCTORS_CONTACT_PAGER = New ComboBox With {.Name = "cboVA_DOCTORS_CONTACT_PAGER"}
        Me.cboVA_DOCTORS_CONTACT_ALT_1 = New ComboBox With {.Name = "cboVA_DOCTORS_CONTACT_ALT_1"}
        Me.cboVA_DOCTORS_CONTACT_ALT_2 = New ComboBox With {.Name = "cboVA_DOCTORS_CONTACT_ALT_2"}
        Me.cboVA_DOCTORS_CONTACT_ALT_3 = New ComboBox With {.Name = "cboVA_DOCTORS_CONTACT_ALT_3"}
        Me.cboVA_REF_PID_STATE = New ComboBox With {.Name = "cboVA_REF_PID_STATE"}
        Me.cboVA_REF_SPECIALTY = New ComboBox With {.Name = "cboVA_REF_SPECIALTY"}
        Me.cboVA_DOCTORS_CONTACT_ALT_4 = New ComboBox With {.Name = "cboVA_DOCTORS_CONTACT_ALT_4"}
        Me.cboVA_DOCTORS_OMIT_FLAG = New ComboBox With {.Name = "cboVA_DOCTORS_OMIT_FLAG"}
        Me.cboVA_DOCTORS_OMIT_REASON = New ComboBox With {.Name = "cboVA_DOCTORS_OMIT_REASON"}
        Me.cboVA_DOCTORS_OMIT_DATE = New ComboBox With {.Name = "cboVA_DOCTORS_OMIT_DATE"}
        Me.cboVA_REF_DEA = New ComboBox With {.Name = "cboVA_REF_DEA"}
        Me.cboVA_REF_SSN = New ComboBox With {.Name = "cboVA_REF_SSN"}
        Me.cboVA_DOCTORS_BIRTH_DATE = New ComboBox With {.Name = "cboVA_DOCTORS_BIRTH_DATE"}
        Me.cboVA_DOCTORS_AMA_STATUS = New ComboBox With {.Name = "cboVA_DOCTORS_AMA_STATUS"}
        Me.cboVA_DOCTORS_RESERVED2 = New ComboBox With {.Name = "cboVA_DOCTORS_RESERVED2"}
        Me.cboVA_DOCTORS_RESERVED4 = New ComboBox With {.Name = "cboVA_DOCTORS_RESERVED4"}
        Me.cboVA_DOCTORS_YEARS_IN_PRACTICE = New ComboBox With {.Name = "cboVA_DOCTORS_YEARS_IN_PRACTICE"}
        Me.cboVA_DOCTORS_OFF_HRS_CALL_COVERAGE = New ComboBox With {.Name = "cboVA_DOCTORS_OFF_HRS_CALL_COVERAGE"}
        Me.cboVA_DOCTORS_PATIENT_ALTERCATION = New ComboBox With {.Name = "cboVA_DOCTORS_PATIENT_ALTERCATION"}
        Me.cboVA_DOCTORS_ANTAGONISTIC_ATTORNEY = New ComboBox With {.Name = "cboVA_DOCTORS_ANTAGONISTIC_ATTORNEY"}
        Me.cboVA_DOCTORS_SUCCESSFUL_TESTIFICATION = New ComboBox With {.Name = "cboVA_DOCTORS_SUCCESSFUL_TESTIFICATION"}
        Me.cboVA_DOCTORS_PLF_INVOLVED = New ComboBox With {.Name = "cboVA_DOCTORS_PLF_INVOLVED"}
        Me.chkVA_DOCTORS_ALLOPATHIC_OSTEOPATH = New CheckBox With {.Name = "chkVA_DOCTORS_ALLOPATHIC_OSTEOPATH"}
        Me.chkVA_DOCTORS_AIRCREW_MEDICAL_CERT = New CheckBox With {.Name = "chkVA_DOCTORS_AIRCREW_MEDICAL_CERT"}
        Me.chkVA_DOCTORS_BARIATRICS = New CheckBox With {.Name = "chkVA_DOCTORS_BARIATRICS"}
        Me.chkVA_DOCTORS_BOARD_ELIGIBLE = New CheckBox With {.Name = "chkVA_DOCTORS_BOARD_ELIGIBLE"}
        Me.chkVA_DOCTORS_BOARD_CERTIFIED = New CheckBox With {.Name = "chkVA_DOCTORS_BOARD_CERTIFIED"}
        Me.chkVA_DOCTORS_CRIT_CARE_MED = New CheckBox With {.Name = "chkVA_DOCTORS_CRIT_CARE_MED"}
        Me.chkVA_DOCTORS_ELECTROPHYS_MED = New CheckBox With {.Name = "chkVA_DOCTORS_ELECTROPHYS_MED"}
        Me.chkVA_DOCTORS_NEURO_STIM_IMPANT = New CheckBox With {.Name = "chkVA_DOCTORS_NEURO_STIM_IMPANT"}
        Me.chkVA_DOCTORS_OMT = New CheckBox With {.Name = "chkVA_DOCTORS_OMT"}
        Me.chkVA_DOCTORS_PTSD_IED = New CheckBox With {.Name = "chkVA_DOCTORS_PTSD_IED"}
        Me.chkVA_DOCTORS_QUALIF_EXAM = New CheckBox With {.Name = "chkVA_DOCTORS_QUALIF_EXAM"}
        Me.chkVA_DOCTORS_SPORTS_MED = New CheckBox With {.Name = "chkVA_DOCTORS_SPORTS_MED"}
        Me.cboVA_DOCTORS_EMERG_CONTACT_GRP = New ComboBox With {.Name = "cboVA_DOCTORS_EMERG_CONTACT_GRP"}
        Me.cboVA_DOCTORS_SUPERVISOR = New ComboBox With {.Name = "cboVA_DOCTORS_SUPERVISOR"}
        Me.cboVA_DOCTORS_MEDICAL_LIABILITY_INSUR = New ComboBox With {.Name = "cboVA_DOCTORS_MEDICAL_LIABILITY_INSUR"}
        Me.cboVA_DOCTORS_EMERG_CONTACT_PHONE = New ComboBox With {.Name = "cboVA_DOCTORS_EMERG_CONTACT_PHONE"}
        Me.cboVA_DOCTORS_CONTACT_PAGER_TYPE = New ComboBox With {.Name = "cboVA_DOCTORS_CONTACT_PAGER_TYPE"}
        Me.cboVA_DOCTORS_HOSPITAL_AFFILIATION = New ComboBox With {.Name = "cboVA_DOCTORS_HOSPITAL_AFFILIATION"}
        Me.cboVA_DOCTORS_LIABILITY_POLICY_NUMBER = New ComboBox With {.Name = "cboVA_DOCTORS_LIABILITY_POLICY_NUMBER"}
        Me.cboVA_DOCTORS_EMERG_CONTACT_PHONESEC = New ComboBox With {.Name = "cboVA_DOCTORS_EMERG_CONTACT_PHONESEC"}
        Me.cboVA_DOCTORS_CORP_PROV_STATUS = New ComboBox With {.Name = "cboVA_DOCTORS_CORP_PROV_STATUS"}
        Me.cboVA_DOCTORS_MD_CERT_OTHER_STATE_ANSWER = New ComboBox With {.Name = "cboVA_DOCTORS_MD_CERT_OTHER_STATE_ANSWER"}
        Me.dtpVA_DOCTORS_Action_ID = New DateTimePicker With {.Name = "dtpVA_DOCTORS_Action_ID"}
        Me.cboVA_DOCTORS_LICENSE_EXP_DATE = New ComboBox With {.Name = "cboVA_DOCTORS_LICENSE_EXP_DATE"}
        Me.cboVA_DOCTORS_DEA_EXP_DATE = New ComboBox With {.Name = "cboVA_DOCTORS_DEA_EXP_DATE"}
        Me.cboVA_DOCTORS_BOARD_CERT_DATE = New ComboBox With {.Name = "cboVA_DOCTORS_BOARD_CERT_DATE"}
        Me.cboVA_DOCTORS_INSUR_EXP_DATE = New ComboBox With {.Name = "cboVA_DOCTORS_INSUR_EXP_DATE"}
        Me.cboVA_DOCTORS_HIRE_DATE = New ComboBox With {.Name = "cboVA_DOCTORS_HIRE_DATE"}
        Me.cboVA_DOCTORS_TERM_DATE = New ComboBox With {.Name = "cboVA_DOCTORS_TERM_DATE"}
        Me.cboVA_DOCTORS_CREDENTIAL_DATE = New ComboBox With {.Name = "cboVA_DOCTORS_CREDENTIAL_DATE"}
        Me.c312_Create_Date = New TextBox With {.Name = "c312_Create_Date"}
        Me.c312_Release = New TextBox With {.Name = "c312_Release"}
        Me.c312_Resp_Code = New TextBox With {.Name = "c312_Resp_Code"}
        Me.CBO_VA_DOCTORS_AMA_STATUS_FROM = New ComboBox With {.Name = "CBO_VA_DOCTORS_AMA_STATUS_FROM"}
        Me.CBO_VA_DOCTORS_AMA_STATUS_TO = New ComboBox With {.Name = "CBO_VA_DOCTORS_AMA_STATUS_TO"}
        Me.CBO_VA_DOCTORS_CERT_USA_PASS_EXAM_DATE = New ComboBox With {.Name = "CBO_VA_DOCTORS_CERT_USA_PASS_EXAM_DATE"}
        Me.CBO_VA_DOCTORS_CLASS1 = New ComboBox With {.Name = "CBO_VA_DOCTORS_CLASS1"}
        Me.CBO_VA_DOCTORS_IMLC = New ComboBox With {.Name = "CBO_VA_DOCTORS_IMLC"}
        Me.CBO_VA_DOCTORS_LEAD = New ComboBox With {.Name = "CBO_VA_DOCTORS_LEAD"}
        Me.CBO_VA_DOCTORS_MANUAL_RATE = New ComboBox With {.Name = "CBO_VA_DOCTORS_MANUAL_RATE"}
        Me.CBO_VA_DOCTORS_PERD_DIEM_RATE = New ComboBox With {.Name = "CBO_VA_DOCTORS_PERD_DIEM_RATE"}
        Me.CBO_VA_DOCTORS_VA_MSA_CODE = New ComboBox With {.Name = "CBO_VA_DOCTORS_VA_MSA_CODE"}
        Me.UCStateAccreditedBy = New TextBox With {.Name = "UCStateAccreditedBy"}
        Me.dstData = New System.Data.DataSet()
        ' frmMain.26.vb
        Me.chkPatientIsStaff = New CheckBox With {.Name = "chkPatientIsStaff"}
        Me.txtPatientSalutation = New TextBox With {.Name = "txtPatientSalutation"}
        Me.txtPatientNickName = New TextBox With {.Name = "txtPatientNickName"}
        Me.txtPatientPreferredName = New TextBox With {.Name = "txtPatientPreferredName"}
        Me.txtPatientCarer = New TextBox With {.Name = "txtPatientCarer"}
        Me.txtPatientResponsiblePersonSalutation = New TextBox With {.Name = "txtPatientResponsiblePersonSalutation"}
        Me.txtPatientResponsiblePersonFirstName = New TextBox With {.Name = "txtPatientResponsiblePersonFirstName"}
        Me.txtPatientResponsiblePersonSurname = New TextBox With {.Name = "txtPatientResponsiblePersonSurname"}
        Me.txtPatientResponsiblePersonPhone = New TextBox With {.Name = "txtPatientResponsiblePersonPhone"}
        Me.txtPatientResponsiblePersonMobile = New TextBox With {.Name = "txtPatientResponsiblePersonMobile"}
        Me.txtPatientResponsiblePersonEmail = New TextBox With {.Name = "txtPatientResponsiblePersonEmail"}
        Me.txtPatientChildren = New TextBox With {.Name = "txtPatientChildren"}
        Me.txtF10 = New TextBox With {.Name = "txtF10"}
        Me.cboPatientClinic = New ComboBox With {.Name = "cboPatientClinic"}
        Me.cboPatientGP = New ComboBox With {.Name = "cboPatientGP"}
        Me.txtPatientPager = New TextBox With {.Name = "txtPatientPager"}
        Me.txtPatientEmailDoctor = New TextBox With {.Name = "txtPatientEmailDoctor"}
        Me.txtPatientAllergySummary = New TextBox With {.Name = "txtPatientAllergySummary"}
        Me.txtPatientOthersummaryofRisk = New TextBox With {.Name = "txtPatientOthersummaryofRisk"}
        Me.txtPatientPatientNotes1 = New TextBox With {.Name = "txtPatientPatientNotes1"}
        Me.txtPatientPatientNotes2 = New TextBox With {.Name = "txtPatientPatientNotes2"}
        Me.txtPatientPatientNotes3 = New TextBox With {.Name = "txtPatientPatientNotes3"}
        Me.txtPatientNext1upcomingtaskitems = New TextBox With {.Name = "txtPatientNext1upcomingtaskitems"}
        Me.txtPatientInitialauditnotes = New TextBox With {.Name = "txtPatientInitialauditnotes"}
        Me.txtPatientCelebrateddate = New TextBox With {.Name = "txtPatientCelebrateddate"}
        Me.txtPatientYounger = New TextBox With {.Name = "txtPatientYounger"}
        Me.txtPatientCopyservice = New TextBox With {.Name = "txtPatientCopyservice"}
        Me.txtPatientCopybattery = New TextBox With {.Name = "txtPatientCopybattery"}
        Me.cboPatientSkype1 = New ComboBox With {.Name = "cboPatientSkype1"}
        Me.cboPatientSkype2 = New ComboBox With {.Name = "cboPatientSkype2"}
        Me.txtPatientTitle2 = New TextBox With {.Name = "txtPatientTitle2"}
        Me.txtPatientFirstname2 = New TextBox With {.Name = "txtPatientFirstname2"}
        Me.txtPatientLastname2 = New TextBox With {.Name = "txtPatientLastname2"}
        Me.txtPatientMedication = New TextBox With {.Name = "txtPatientMedication"}
        Me.txtPatientAHSHubCode = New TextBox With {.Name = "txtPatientAHSHubCode"}
        Me.txtPatientPersonNumber = New TextBox With {.Name = "txtPatientPersonNumber"}
        Me.txtPatientReference = New TextBox With {.Name = "txtPatientReference"}
        Me.txtPatientNotes = New TextBox With {.Name = "txtPatientNotes"}
        Me.chkMightRequireDuty = New CheckBox With {.Name = "chkMightRequireDuty"}
        Me.chkMightRequireCBT = New CheckBox With {.Name = "chkMightRequireCBT"}
        Me.chkMightRequireRehab = New CheckBox With {.Name = "chkMightRequireRehab"}
        Me.txtPatientDeletionFirstName = New TextBox With {.Name = "txtPatientDeletionFirstName"}
        Me.txtPatientDeletionSurname = New TextBox With {.Name = "txtPatientDeletionSurname"}
        Me.txtPatientDeletionMiddleName = New TextBox With {.Name = "txtPatientDeletionMiddleName"}
        Me.txtPatientDeletionNickName = New TextBox With {.Name = "txtPatientDeletionNickName"}
        Me.txtPatientDeletionPreferredName = New TextBox With {.Name = "txtPatientDeletionPreferredName"}
        Me.txtPatientDeletionKnownAs = New TextBox With {.Name = "txtPatientDeletionKnownAs"}
        Me.txtPatientDeletionNextofKin = New TextBox With {.Name = "txtPatientDeletionNextofKin"}
        Me.txtPatientDeletionEmergencyContact = New TextBox With {.Name = "txtPatientDeletionEmergencyContact"}
        Me.txtPatientDeletionCarer = New TextBox With {.Name = "txtPatientDeletionCarer"}
        Me.txtPatientDeletionResponsiblePersonFirstName = New TextBox With {.Name = "txtPatientDeletionResponsiblePersonFirstName"}
        Me.txtPatientDeletionResponsiblePersonSurname = New TextBox With {.Name = "txtPatientDeletionResponsiblePersonSurname"}
        Me.txtPatientDeletionResponsiblePersonPhone = New TextBox With {.Name = "txtPatientDeletionResponsiblePersonPhone"}
        Me.txtPatientDeletionResponsiblePersonMobile = New TextBox With {.Name = "txtPatientDeletionResponsiblePersonMobile"}
        Me.txtPatientDeletionResponsiblePersonEmail = New TextBox With {.Name = "txtPatientDeletionResponsiblePersonEmail"}
        Me.txtPatientDeletionStreet = New TextBox With {.Name = "txtPatientDeletionStreet"}
        Me.txtPatientDeletionTown = New TextBox With {.Name = "txtPatientDeletionTown"}
        Me.txtPatientDeletionCounty = New TextBox With {.Name = "txtPatientDeletionCounty"}
        Me.txtPatientDeletionPostcode = New TextBox With {.Name = "txtPatientDeletionPostcode"}
        Me.txtPatientDeletionTelephone = New TextBox With {.Name = "txtPatientDeletionTelephone"}
        Me.txtPatientDeletionMobile = New TextBox With {.Name = "txtPatientDeletionMobile"}
        Me.txtPatientDeletionPager = New TextBox With {.Name = "txtPatientDeletionPager"}
        Me.txtPatientDeletionEmail = New TextBox With {.Name = "txtPatientDeletionEmail"}
        Me.chkPatientDeletionItem1 = New CheckBox With {.Name = "chkPatientDeletionItem1"}
        Me.chkPatientDeletionItem2 = New CheckBox With {.Name = "chkPatientDeletionItem2"}
        Me.chkPatientDeletionItem3 = New CheckBox With {.Name = "chkPatientDeletionItem3"}
        Me.chkPatientDeletionItem4 = New CheckBox With {.Name = "chkPatientDeletionItem4"}
        Me.chkPatientDeletionItem5 = New CheckBox With {.Name = "chkPatientDeletionItem5"}
        Me.chkPatientDeletionItem6 = New CheckBox With {.Name = "chkPatientDeletionItem6"}
        Me.chkPatientDeletionItem7 = New CheckBox With {.Name = "chkPatientDeletionItem7"}
        Me.chkPatientDeletionItem8 = New CheckBox With {.Name = "chkPatientDeletionItem8"}
        Me.chkPatientDeletionItem9 = New CheckBox With {.Name = "chkPatientDeletionItem9"}
        Me.chkPatientDeletionItem10 = New CheckBox With {.Name = "chkPatientDeletionItem10"}
        Me.chkPatientDeletionItem11 = New CheckBox With {.Name = "chkPatientDeletionItem11"}
        Me.chkPatientDeletionItem12 = New CheckBox With {.Name = "chkPatientDeletionItem12"}
        Me.txtPatientDeletionReason = New TextBox With {.Name = "txtPatientDeletionReason"}
        Me.txtPatientDeletionStatus = New TextBox With {.Name = "txtPatientDeletionStatus"}
        Me.txtPatientDeletionNINO = New TextBox With {.Name = "txtPatientDeletionNINO"}
        Me.txtPatientDeletionRehabDetails = New TextBox With {.Name = "txtPatientDeletionRehabDetails"}
        Me.txtPatientDeletionNHSNo = New TextBox With {.Name = "txtPatientDeletionNHSNo"}
        Me.txtPatientDeletionGender = New TextBox With {.Name = "txtPatientDeletionGender"}
        Me.txtPatientDeletionAge = New TextBox With {.Name = "txtPatientDeletionAge"}
        Me.txtPatientDeletionItemDate1 = New TextBox With {.Name = "txtPatientDeletionItemDate1"}
        Me.txtPatientDeletionItemDate2 = New TextBox With {.Name = "txtPatientDeletionItemDate2"}
        Me.txtPatientDeletionItemDate3 = New TextBox With {.Name = "txtPatientDeletionItemDate3"}
        Me.txtPatientDeletionItemDate4 = New TextBox With {.Name = "txtPatientDeletionItemDate4"}
        Me.txtPatientDeletionItemDate5 = New TextBox With {.Name = "txtPatientDeletionItemDate5"}
        Me.txtPatientDeletionItemDate6 = New TextBox With {.Name = "txtPatientDeletionItemDate6"}
        Me.txtPatientDeletionItemDate7 = New TextBox With {.Name = "txtPatientDeletionItemDate7"}
        Me.txtPatientDeletionItemDate8 = New TextBox With {.Name = "txtPatientDeletionItemDate8"}
        Me.txtPatientDeletionItemDate9 = New TextBox With {.Name = "txtPatientDeletionItemDate9"}
        Me.txtPatientDeletionItemDate10 = New TextBox With {.Name = "txtPatientDeletionItemDate10"}
        Me.txtPatientDeletionItemDate11 = New TextBox With {.Name = "txtPatientDeletionItemDate11"}
        Me.txtPatientDeletionItemDate12 = New TextBox With {.Name = "txtPatientDeletionItemDate12"}
        ' frmMain.27.vb
        Me.chkConfidential = New CheckBox With {.Name = "chkConfidential"}
        Me.txtAlternateName = New TextBox With {.Name = "txtAlternateName"}
        Me.txtMaritalStatus = New TextBox With {.Name = "txtMaritalStatus"}
        Me.txtDOD = New TextBox With {.Name = "txtDOD"}
        Me.txtSpouseFirstName = New TextBox With {.Name = "txtSpouseFirstName"}
        Me.txtSpouseLastName = New TextBox With {.Name = "txtSpouseLastName"}
        Me.txtAccessories = New TextBox With {.Name = "txtAccessories"}
        Me.txtAllergicTo = New TextBox With {.Name = "txtAllergicTo"}
        Me.txtPolicyGroup = New TextBox With {.Name = "txtPolicyGroup"}
        Me.cmbRace = New ComboBox With {.Name = "cmbRace"}
        Me.txtInPatient = New TextBox With {.Name = "txtInPatient"}
        Me.txtHeight = New TextBox With {.Name = "txtHeight"}
        Me.txtWeight = New TextBox With {.Name = "txtWeight"}
        Me.txtFloor = New TextBox With {.Name = "txtFloor"}
        Me.txtWard = New TextBox With {.Name = "txtWard"}
        Me.txtRoom = New TextBox With {.Name = "txtRoom"}
        Me.txtBed = New TextBox With {.Name = "txtBed"}
        Me.cmbAddress1Format = New ComboBox With {.Name = "cmbAddress1Format"}
        Me.cmbAddress2FPCGroupID = New ComboBox With {.Name = "cmbAddress2FPCGroupID"}
        Me.txtAddress1Name = New TextBox With {.Name = "txtAddress1Name"}
        Me.txtAddress1Street3 = New TextBox With {.Name = "txtAddress1Street3"}
        Me.txtAddress1Street4 = New TextBox With {.Name = "txtAddress1Street4"}
        Me.txtAddress1Country = New TextBox With {.Name = "txtAddress1Country"}
        Me.txtAddress1Distance = New TextBox With {.Name = "txtAddress1Distance"}
        Me.txtAddress1Rate = New TextBox With {.Name = "txtAddress1Rate"}
        Me.cmbAddress1Type = New ComboBox With {.Name = "cmbAddress1Type"}
        Me.cmbAddress1Region = New ComboBox With {.Name = "cmbAddress1Region"}
        Me.txtAddress1IsInPhoneBook = New TextBox With {.Name = "txtAddress1IsInPhoneBook"}
        Me.txtAddress1Contact = New TextBox With {.Name = "txtAddress1Contact"}
        Me.txtAddress1Website = New TextBox With {.Name = "txtAddress1Website"}
        Me.txtAddress1PhoneBookPriority = New TextBox With {.Name = "txtAddress1PhoneBookPriority"}
        Me.txtAddress1PricePaidPriority = New TextBox With {.Name = "txtAddress1PricePaidPriority"}
        Me.txtAddress1WAN = New TextBox With {.Name = "txtAddress1WAN"}
        Me.txtAddress2Name = New TextBox With {.Name = "txtAddress2Name"}
        Me.txtAddress2Street1 = New TextBox With {.Name = "txtAddress2Street1"}
        Me.txtAddress2Street2 = New TextBox With {.Name = "txtAddress2Street2"}
        Me.txtAddress2Street3 = New TextBox With {.Name = "txtAddress2Street3"}
        Me.txtAddress2Street4 = New TextBox With {.Name = "txtAddress2Street4"}
        Me.txtAddress2City = New TextBox With {.Name = "txtAddress2City"}
        Me.txtAddress2State = New TextBox With {.Name = "txtAddress2State"}
        Me.txtAddress2Postcode = New TextBox With {.Name = "txtAddress2Postcode"}
        Me.txtAddress2Country = New TextBox With {.Name = "txtAddress2Country"}
        Me.txtAddress2Phone1 = New TextBox With {.Name = "txtAddress2Phone1"}
        Me.txtAddress2Phone2 = New TextBox With {.Name = "txtAddress2Phone2"}
        Me.txtAddress2Fax = New TextBox With {.Name = "txtAddress2Fax"}
        Me.txtAddress2Mobile = New TextBox With {.Name = "txtAddress2Mobile"}
        Me.txtAddress2IsInPhoneBook = New TextBox With {.Name = "txtAddress2IsInPhoneBook"}
        Me.txtAddress2Email = New TextBox With {.Name = "txtAddress2Email"}
        Me.txtAddress2WAN = New TextBox With {.Name = "txtAddress2WAN"}
        Me.txtAddress2Phone3 = New TextBox With {.Name = "txtAddress2Phone3"}
        Me.txtAddress2Directions = New TextBox With {.Name = "txtAddress2Directions"}
        Me.txtAddress2Region = New TextBox With {.Name = "txtAddress2Region"}
        Me.txtAddress2Reference = New TextBox With {.Name = "txtAddress2Reference"}
        Me.txtAddress2Notes = New TextBox With {.Name = "txtAddress2Notes"}
        Me.chkPeriod1Active = New CheckBox With {.Name = "chkPeriod1Active"}
        Me.chkPeriod2Active = New CheckBox With {.Name = "chkPeriod2Active"}
        Me.chkPeriod3Active = New CheckBox With {.Name = "chkPeriod3Active"}
        Me.chkPeriod4Active = New CheckBox With {.Name = "chkPeriod4Active"}
        Me.chkPeriod5Active = New CheckBox With {.Name = "chkPeriod5Active"}
        Me.chkPeriod6Active = New CheckBox With {.Name = "chkPeriod6Active"}
        Me.chkPeriod7Active = New CheckBox With {.Name = "chkPeriod7Active"}
        Me.chkPeriod8Active = New CheckBox With {.Name = "chkPeriod8Active"}
        Me.chkPeriod9Active = New CheckBox With {.Name = "chkPeriod9Active"}
        Me.chkPeriod10Active = New CheckBox With {.Name = "chkPeriod10Active"}
        Me.chkPeriod11Active = New CheckBox With {.Name = "chkPeriod11Active"}
        Me.chkPeriod12Active = New CheckBox With {.Name = "chkPeriod12Active"}
        Me.txtNote1 = New TextBox With {.Name = "txtNote1"}
        Me.txtNote2 = New TextBox With {.Name = "txtNote2"}
        Me.txtNote3 = New TextBox With {.Name = "txtNote3"}
        Me.txtNote4 = New TextBox With {.Name = "txtNote4"}
        Me.txtNote5 = New TextBox With {.Name = "txtNote5"}
        Me.txtNote6 = New TextBox With {.Name = "txtNote6"}
        Me.txtNote7 = New TextBox With {.Name = "txtNote7"}
        Me.txtPeriod1Amount = New TextBox With {.Name = "txtPeriod1Amount"}
        Me.txtPeriod2Amount = New TextBox With {.Name = "txtPeriod2Amount"}
        Me.txtPeriod3Amount = New TextBox With {.Name = "txtPeriod3Amount"}
        Me.txtPeriod4Amount = New TextBox With {.Name = "txtPeriod4Amount"}
        Me.txtPeriod5Amount = New TextBox With {.Name = "txtPeriod5Amount"}
        Me.txtPeriod6Amount = New TextBox With {.Name = "txtPeriod6Amount"}
        Me.txtPeriod7Amount = New TextBox With {.Name = "txtPeriod7Amount"}
        Me.txtPeriod8Amount = New TextBox With {.Name = "txtPeriod8Amount"}
        Me.txtPeriod9Amount = New TextBox With {.Name = "txtPeriod9Amount"}
        Me.txtPeriod10Amount = New TextBox With {.Name = "txtPeriod10Amount"}
        Me.txtPeriod11Amount = New TextBox With {.Name = "txtPeriod11Amount"}
        Me.txtPeriod12Amount = New TextBox With {.Name = "txtPeriod12Amount"}
        ' frmMain.28.vb
        Me.txtAccountNumber = New TextBox With {.Name = "txtAccountNumber"}
        Me.txtPrefix = New TextBox With {.Name = "txtPrefix"}
        Me.txtSuffix = New TextBox With {.Name = "txtSuffix"}
        Me.txtNickname = New TextBox With {.Name = "txtNickname"}
        Me.txtEmployerAddress1 = New TextBox With {.Name = "txtEmployerAddress1"}
        Me.txtEmployerAddress2 = New TextBox With {.Name = "txtEmployerAddress2"}
        Me.txtEmployerPhone = New TextBox With {.Name = "txtEmployerPhone"}
        Me.txtEmployerFAXPhone = New TextBox With {.Name = "txtEmployerFAXPhone"}
        Me.cboRace = New ComboBox With {.Name = "cboRace"}
        Me.cboMaritalStatus = New ComboBox With {.Name = "cboMaritalStatus"}
        Me.txtGuarantorLastName = New TextBox With {.Name = "txtGuarantorLastName"}
        Me.txtGuarantorFirstName = New TextBox With {.Name = "txtGuarantorFirstName"}
        Me.txtGuarantorMiddleName = New TextBox With {.Name = "txtGuarantorMiddleName"}
        Me.txtGuarantorAddress1 = New TextBox With {.Name = "txtGuarantorAddress1"}
        Me.txtGuarantorAddress2 = New TextBox With {.Name = "txtGuarantorAddress2"}
        Me.txtGuarantorCity = New TextBox With {.Name = "txtGuarantorCity"}
        Me.txtGuarantorState = New TextBox With {.Name = "txtGuarantorState"}
        Me.txtGuarantorZIPCode = New TextBox With {.Name = "txtGuarantorZIPCode"}
        Me.txtGuarantorPhone = New TextBox With {.Name = "txtGuarantorPhone"}
        Me.txtGuarantorCellPhone = New TextBox With {.Name = "txtGuarantorCellPhone"}
        Me.txtGuarantorEmail = New TextBox With {.Name = "txtGuarantorEmail"}
        Me.txtGuarantorBirthDate = New MaskedTextBox With {.Name = "txtGuarantorBirthDate", .Mask = "00/00/0000"}
        Me.txtGuarantorSSN = New TextBox With {.Name = "txtGuarantorSSN"}
        Me.txtGuarantorEmployer = New TextBox With {.Name = "txtGuarantorEmployer"}
        Me.txtGuarantorOccupation = New TextBox With {.Name = "txtGuarantorOccupation"}
        Me.cboGuarantorRelationship = New ComboBox With {.Name = "cboGuarantorRelationship"}
        Me.cboGuarantorGender = New ComboBox With {.Name = "cboGuarantorGender"}
        Me.txtEmergencyLastName = New TextBox With {.Name = "txtEmergencyLastName"}
        Me.txtEmergencyFirstName = New TextBox With {.Name = "txtEmergencyFirstName"}
        Me.txtEmergencyCellPhone = New TextBox With {.Name = "txtEmergencyCellPhone"}
        Me.txtReferredBy = New TextBox With {.Name = "txtReferredBy"}
        Me.txtPrimaryPhysician = New TextBox With {.Name = "txtPrimaryPhysician"}
        Me.txtMedication1 = New TextBox With {.Name = "txtMedication1"}
        Me.txtMedication2 = New TextBox With {.Name = "txtMedication2"}
        Me.txtMedication3 = New TextBox With {.Name = "txtMedication3"}
        Me.txtMedication4 = New TextBox With {.Name = "txtMedication4"}
        Me.txtMedication5 = New TextBox With {.Name = "txtMedication5"}
        Me.txtMedication6 = New TextBox With {.Name = "txtMedication6"}
        Me.txtMedication7 = New TextBox With {.Name = "txtMedication7"}
        Me.txtMedication8 = New TextBox With {.Name = "txtMedication8"}
        Me.txtMedication9 = New TextBox With {.Name = "txtMedication9"}
        Me.txtMedication10 = New TextBox With {.Name = "txtMedication10"}
        Me.txtMedication11 = New TextBox With {.Name = "txtMedication11"}
        Me.txtMedication12 = New TextBox With {.Name = "txtMedication12"}
        Me.txtMedication13 = New TextBox With {.Name = "txtMedication13"}
        Me.txtMedication14 = New TextBox With {.Name = "txtMedication14"}
        Me.txtMedication15 = New TextBox With {.Name = "txtMedication15"}
        Me.txtMedication16 = New TextBox With {.Name = "txtMedication16"}
        Me.txtMedication17 = New TextBox With {.Name = "txtMedication17"}
        Me.txtMedication18 = New TextBox With {.Name = "txtMedication18"}
        Me.txtMedication19 = New TextBox With {.Name = "txtMedication19"}
        Me.txtMedication20 = New TextBox With {.Name = "txtMedication20"}
        Me.txtPharmacyName = New TextBox With {.Name = "txtPharmacyName"}
        Me.txtPharmacyPhone = New TextBox With {.Name = "txtPharmacyPhone"}
        Me.txtAllergy1 = New TextBox With {.Name = "txtAllergy1"}
        Me.txtAllergy2 = New TextBox With {.Name = "txtAllergy2"}
        Me.txtAllergy3 = New TextBox With {.Name = "txtAllergy3"}
        Me.txtAllergy4 = New TextBox With {.Name = "txtAllergy4"}
        Me.txtAllergy5 = New TextBox With {.Name = "txtAllergy5"}
        Me.txtAllergy6 = New TextBox With {.Name = "txtAllergy6"}
        Me.txtAllergy7 = New TextBox With {.Name = "txtAllergy7"}
        Me.txtConsentDate1 = New MaskedTextBox With {.Name = "txtConsentDate1", .Mask = "00/00/0000"}
        Me.txtConsentDate2 = New MaskedTextBox With {.Name = "txtConsentDate2", .Mask = "00/00/0000"}
        Me.txtConsentDate3 = New MaskedTextBox With {.Name = "txtConsentDate3", .Mask = "00/00/0000"}
        Me.txtConsentDate4 = New MaskedTextBox With {.Name = "txtConsentDate4", .Mask = "00/00/0000"}
        Me.txtConsentDate5 = New MaskedTextBox With {.Name = "txtConsentDate5", .Mask = "00/00/0000"}
        Me.txtConsentDate6 = New MaskedTextBox With {.Name = "txtConsentDate6", .Mask = "00/00/0000"}
        Me.txtConsentDate7 = New MaskedTextBox With {.Name = "txtConsentDate7", .Mask = "00/00/0000"}
        Me.txtConsentDate8 = New MaskedTextBox With {.Name = "txtConsentDate8", .Mask = "00/00/0000"}
        Me.txtConsentDate9 = New MaskedTextBox With {.Name = "txtConsentDate9", .Mask = "00/00/0000"}
        Me.txtConsentDate10 = New MaskedTextBox With {.Name = "txtConsentDate10", .Mask = "00/00/0000"}
        Me.txtConsentDate11 = New MaskedTextBox With {.Name = "txtConsentDate11", .Mask = "00/00/0000"}
        Me.txtConsentDate12 = New MaskedTextBox With {.Name = "txtConsentDate12", .Mask = "00/00/0000"}
        Me.cboMale = New CheckBox With {.Name = "cboMale"}
        Me.chkConsent1 = New CheckBox With {.Name = "chkConsent1"}
        Me.chkConsent2 = New CheckBox With {.Name = "chkConsent2"}
        Me.chkConsent3 = New CheckBox With {.Name = "chkConsent3"}
        Me.chkConsent4 = New CheckBox With {.Name = "chkConsent4"}
        Me.chkConsent5 = New CheckBox With {.Name = "chkConsent5"}
        Me.chkConsent6 = New CheckBox With {.Name = "chkConsent6"}
        Me.chkConsent7 = New CheckBox With {.Name = "chkConsent7"}
        Me.chkConsent8 = New CheckBox With {.Name = "chkConsent8"}
        Me.chkConsent9 = New CheckBox With {.Name = "chkConsent9"}
        Me.chkConsent10 = New CheckBox With {.Name = "chkConsent10"}
        Me.chkConsent11 = New CheckBox With {.Name = "chkConsent11"}
        Me.chkConsent12 = New CheckBox With {.Name = "chkConsent12"}
        ' frmMain.29.vb
        Me.cmbList = New ComboBox With {.Name = "cmbList"}
        ' frmMain.30.vb
        Me.txtPost2 = New TextBox With {.Name = "txtPost2"}
        Me.ep = New ErrorProvider(Me.components)
        ' frmMain.31.vb
        Me.txtREGAM_NUM = New TextBox With {.Name = "txtREGAM_NUM"}
        Me.txtSEC_PERM_DATE = New TextBox With {.Name = "txtSEC_PERM_DATE"}
        Me.txtDate13 = New TextBox With {.Name = "txtDate13"}
        Me.txtDate14 = New TextBox With {.Name = "txtDate14"}
        ' frmMain.35.vb
        Me.txtPatientName = New TextBox With {.Name = "txtPatientName"}
        Me.txtPatientAddress = New TextBox With {.Name = "txtPatientAddress"}
        Me.txtCityStateZip = New TextBox With {.Name = "txtCityStateZip"}
        Me.txtCellPhone = New TextBox With {.Name = "txtCellPhone"}
        Me.txtPhoneOther = New TextBox With {.Name = "txtPhoneOther"}
        Me.txtInsuranceName = New TextBox With {.Name = "txtInsuranceName"}
        Me.txtInsuranceGroup = New TextBox With {.Name = "txtInsuranceGroup"}
        Me.txtInsurancePolicy = New TextBox With {.Name = "txtInsurancePolicy"}
        Me.txtInsuranceCoPay = New TextBox With {.Name = "txtInsuranceCoPay"}
        Me.txtInsuranceDeduct = New TextBox With {.Name = "txtInsuranceDeduct"}
        Me.txtDateEntered = New TextBox With {.Name = "txtDateEntered"}
        Me.txtApptEnteredBy = New TextBox With {.Name = "txtApptEnteredBy"}
        Me.txtTransportation = New TextBox With {.Name = "txtTransportation"}
        Me.txtTransportationAddress = New TextBox With {.Name = "txtTransportationAddress"}
        Me.txtApptType = New TextBox With {.Name = "txtApptType"}
        Me.txtApptStatus = New TextBox With {.Name = "txtApptStatus"}
        Me.txtApptRemarks = New TextBox With {.Name = "txtApptRemarks"}
        Me.txtPatientRemarks = New TextBox With {.Name = "txtPatientRemarks"}
        ' frmMain.40.vb
        Me.btnNewPatientFile = New Button With {.Name = "btnNewPatientFile"}
        Me.btnNewClinicalNote = New Button With {.Name = "btnNewClinicalNote"}
        Me.btnPrepareMedication = New Button With {.Name = "btnPrepareMedication"}
        Me.btnSurgicalNotes = New Button With {.Name = "btnSurgicalNotes"}
        Me.btnVisionTests = New Button With {.Name = "btnVisionTests"}
        Me.btnTestResults = New Button With {.Name = "btnTestResults"}
        Me.btnTreatmentReports = New Button With {.Name = "btnTreatmentReports"}
        Me.btnContactLenses = New Button With {.Name = "btnContactLenses"}
        Me.btnPatientMedical = New Button With {.Name = "btnPatientMedical"}
        Me.btnOptometry = New Button With {.Name = "btnOptometry"}
        Me.btnOphthalmic = New Button With {.Name = "btnOphthalmic"}
        Me.btnEmergency = New Button With {.Name = "btnEmergency"}
        Me.btnStartMedPrep2 = New Button With {.Name = "btnStartMedPrep2"}
        Me.scMainSplit = New SplitContainer With {.Name = "scMainSplit"}
        ' frmMain.51.vb
        Me.cboNewPatientList = New ComboBox With {.Name = "cboNewPatientList"}
        Me.txtLoginName = New TextBox With {.Name = "txtLoginName"}
        Me.chkCompleted = New CheckBox With {.Name = "chkCompleted"}
        Me.txtNewPatListYear = New TextBox With {.Name = "txtNewPatListYear"}
        Me.txtNewPatListName = New TextBox With {.Name = "txtNewPatListName"}
        Me.txtNewPatListNote = New TextBox With {.Name = "txtNewPatListNote"}
        Me.txtHistory01 = New TextBox With {.Name = "txtHistory01"}
        Me.txtHistory02 = New TextBox With {.Name = "txtHistory02"}
        Me.txtHistory03 = New TextBox With {.Name = "txtHistory03"}
        Me.txtHistory04 = New TextBox With {.Name = "txtHistory04"}
        Me.txtHistory05 = New TextBox With {.Name = "txtHistory05"}
        Me.txtHistory06 = New TextBox With {.Name = "txtHistory06"}
        Me.txtHistory07 = New TextBox With {.Name = "txtHistory07"}
        Me.txtHistory08 = New TextBox With {.Name = "txtHistory08"}
        Me.txtHistory09 = New TextBox With {.Name = "txtHistory09"}
        Me.txtHistory10 = New TextBox With {.Name = "txtHistory10"}
        Me.txtHistory11 = New TextBox With {.Name = "txtHistory11"}
        Me.txtHistory12 = New TextBox With {.Name = "txtHistory12"}
        Me.txtHistoryAmount01 = New TextBox With {.Name = "txtHistoryAmount01"}
        Me.txtHistory13 = New TextBox With {.Name = "txtHistory13"}
        Me.txtHistoryDate01 = New TextBox With {.Name = "txtHistoryDate01"}
        Me.txtHistory14 = New TextBox With {.Name = "txtHistory14"}
        Me.txtHistory15 = New TextBox With {.Name = "txtHistory15"}
        Me.txtHistory16 = New TextBox With {.Name = "txtHistory16"}
        Me.txtHistory17 = New TextBox With {.Name = "txtHistory17"}
        Me.txtHistory18 = New TextBox With {.Name = "txtHistory18"}
        Me.txtHistory19 = New TextBox With {.Name = "txtHistory19"}
        Me.cboHistory01 = New ComboBox With {.Name = "cboHistory01"}
        Me.cboHistory02 = New ComboBox With {.Name = "cboHistory02"}
        Me.txtHistory20 = New TextBox With {.Name = "txtHistory20"}
        Me.txtHistory21 = New TextBox With {.Name = "txtHistory21"}
        Me.txtHistory22 = New TextBox With {.Name = "txtHistory22"}
        Me.txtHistory23 = New TextBox With {.Name = "txtHistory23"}
        Me.txtHistory24 = New TextBox With {.Name = "txtHistory24"}
        Me.txtHistory25 = New TextBox With {.Name = "txtHistory25"}
        Me.txtHistory26 = New TextBox With {.Name = "txtHistory26"}
        Me.txtHistory27 = New TextBox With {.Name = "txtHistory27"}
        Me.txtHistory28 = New TextBox With {.Name = "txtHistory28"}
        Me.txtHistory29 = New TextBox With {.Name = "txtHistory29"}
        Me.txtHistory30 = New TextBox With {.Name = "txtHistory30"}
        Me.txtHistoryAmount02 = New TextBox With {.Name = "txtHistoryAmount02"}
        Me.txtHistoryDate02 = New TextBox With {.Name = "txtHistoryDate02"}
        Me.txtHistory31 = New TextBox With {.Name = "txtHistory31"}
        Me.txtHistory32 = New TextBox With {.Name = "txtHistory32"}
        Me.cboHistory03 = New ComboBox With {.Name = "cboHistory03"}
        Me.cboHistory04 = New ComboBox With {.Name = "cboHistory04"}
        Me.txtHistory33 = New TextBox With {.Name = "txtHistory33"}
        Me.txtHistory34 = New TextBox With {.Name = "txtHistory34"}
        Me.txtHistory35 = New TextBox With {.Name = "txtHistory35"}
        Me.txtHistory36 = New TextBox With {.Name = "txtHistory36"}
        Me.txtHistoryNumber01 = New TextBox With {.Name = "txtHistoryNumber01"}
        Me.txtHistoryNumber02 = New TextBox With {.Name = "txtHistoryNumber02"}
        Me.txtHistory37 = New TextBox With {.Name = "txtHistory37"}
        Me.txtHistory38 = New TextBox With {.Name = "txtHistory38"}
        Me.chkHistory01 = New CheckBox With {.Name = "chkHistory01"}
        Me.chkHistory02 = New CheckBox With {.Name = "chkHistory02"}
        Me.chkHistory03 = New CheckBox With {.Name = "chkHistory03"}
        Me.txtHistory39 = New TextBox With {.Name = "txtHistory39"}
        Me.cboHistory05 = New ComboBox With {.Name = "cboHistory05"}
        Me.cboHistory06 = New ComboBox With {.Name = "cboHistory06"}
        Me.txtDetailAmount01 = New TextBox With {.Name = "txtDetailAmount01"}
        Me.txtDetailAmount02 = New TextBox With {.Name = "txtDetailAmount02"}
        Me.txtDetailAmount03 = New TextBox With {.Name = "txtDetailAmount03"}
        Me.txtDetailAmount04 = New TextBox With {.Name = "txtDetailAmount04"}
        Me.txtDetailAmount05 = New TextBox With {.Name = "txtDetailAmount05"}
        Me.txtDetailAmount06 = New TextBox With {.Name = "txtDetailAmount06"}
        Me.txtDetailAmount07 = New TextBox With {.Name = "txtDetailAmount07"}
        Me.txtDetailAmount08 = New TextBox With {.Name = "txtDetailAmount08"}
        Me.txtDetailAmount09 = New TextBox With {.Name = "txtDetailAmount09"}
        Me.txtDetailAmount10 = New TextBox With {.Name = "txtDetailAmount10"}
        Me.txtDetailAmount11 = New TextBox With {.Name = "txtDetailAmount11"}
        Me.txtDetailAmount12 = New TextBox With {.Name = "txtDetailAmount12"}
        ' frmMain.20.vb
        Me.riTestLink = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        ' frmMain.7.vb
        Me.gridViewAppointments = New DevExpress.XtraGrid.Views.Grid.GridView()
        ' frmMain.34.vb
        Me.AutoComplete1 = New TextBox With {.Name = "AutoComplete1"}
        Me.adaAvailability = Me.AppointmentsTableAdapter.Adapter
        Me.dtsAvailability = Me.PlatinumDataSet
        ' One calendar, one storage, one patient tab control, one location and one resource list,
        ' one grid view per grid, under the other names the code parts use for them.
        Me.dayAppointmentView = Me.SchedulerControl1
        Me.cbScheduler = Me.SchedulerControl1
        Me.schedDoctor = Me.SchedulerControl1
        Me.schedStorage1 = Me.SchedulerStorage1
        Me.cboPatient = Me.cboPatients
        Me.cmbPatient = Me.cboPatients
        Me.cboSelectPatients = Me.cboPatients
        Me.ComboBoxPatientPrescriptions = Me.cboPatients
        Me.cbLabNames = Me.cboPatients
        Me.tabPatient = Me.tabPatientInformation
        Me.TabPage6 = Me.tabPatientProcedures ' the procedures page that cmdPatientProceduresPrint prints
        Me.tcPatientTabs = Me.tabPatientInformation
        Me.txtLocation = Me.ccLocation
        Me.ComboUser = Me.ccLocation ' the location whose providers the calendar shows
        Me.cboLocations = Me.ccLocation
        Me.txtApptCalendar = Me.resourcesCheckedComboBoxControl1
        Me.CheckListCalendarViewCommunities = Me.resourcesCheckedComboBoxControl1
        Me.GridViewIcd = Me.GridView1
        Me.grdPatientProcedures = Me.GridView5
        Me.grdPatientPrescriptions = Me.GridView3
        Me.OlapGridView1 = Me.gvLabs
        Me.cboClinic = Me.cboPatientClinic
        Me.cboAllInsurance = Me.cboPrimaryInsuranceCompany
        Me.cboPreferInsurance = Me.cboSecondaryInsuranceCompany
        Me.cboReferringProvider1 = Me.cboReferringProvider
        Me.ipReferringProviderDoctorComboBox = Me.cboReferringProvider
        Me.cmbResourceLocations = Me.ccLocation
        '
        'calendar: storage, view bar and date navigator
        '
        Me.SchedulerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SchedulerControl1.Storage = Me.SchedulerStorage1
        Me.SchedulerControl1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DateNavigator1.Dock = System.Windows.Forms.DockStyle.Top
        Me.DateNavigator1.SchedulerControl = Me.SchedulerControl1
        Me.resourcesCheckedComboBoxControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.resourcesCheckedComboBoxControl1.SchedulerControl = Me.SchedulerControl1
        Me.ccLocation.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnCalendarPin.Dock = System.Windows.Forms.DockStyle.Top
        Me.ViewNavigatorBackwardItem1.Caption = "<"
        Me.ViewNavigatorTodayItem1.Caption = "Today"
        Me.ViewNavigatorForwardItem1.Caption = ">"
        Me.ViewNavigatorZoomInItem1.Caption = "Zoom In"
        Me.ViewNavigatorZoomOutItem1.Caption = "Zoom Out"
        Me.viewSelectorItem1.Caption = "Day"
        Me.ViewSelectorItem2.Caption = "Work Week"
        Me.ViewSelectorItem3.Caption = "Week"
        Me.ViewSelectorItem4.Caption = "Month"
        Me.ViewSelectorItem5.Caption = "Timeline"
        Me.viewSelectorItem1.View = DevExpress.XtraScheduler.SchedulerViewType.Day
        Me.ViewSelectorItem2.View = DevExpress.XtraScheduler.SchedulerViewType.WorkWeek
        Me.ViewSelectorItem3.View = DevExpress.XtraScheduler.SchedulerViewType.Week
        Me.ViewSelectorItem4.View = DevExpress.XtraScheduler.SchedulerViewType.Month
        Me.ViewSelectorItem5.View = DevExpress.XtraScheduler.SchedulerViewType.Timeline
        Me.ViewNavigator1.BarItems.AddRange(New DevExpress.XtraBars.BarItem() {Me.ViewNavigatorBackwardItem1, Me.ViewNavigatorForwardItem1, Me.ViewNavigatorTodayItem1, Me.ViewNavigatorZoomInItem1, Me.ViewNavigatorZoomOutItem1})
        Me.ViewSelector1.BarItems.AddRange(New DevExpress.XtraBars.BarItem() {Me.viewSelectorItem1, Me.ViewSelectorItem2, Me.ViewSelectorItem3, Me.ViewSelectorItem4, Me.ViewSelectorItem5})
        Me.ViewNavigator1.SchedulerControl = Me.SchedulerControl1
        Me.ViewSelector1.SchedulerControl = Me.SchedulerControl1
        Me.AppointmentsBindingSource.DataSource = Me.PlatinumDataSet
        Me.AppointmentsBindingSource.DataMember = "Appointments"
        Me.TblProvidersTempBindingSource.DataSource = Me.PlatinumDataSet
        Me.TblProvidersTempBindingSource.DataMember = "tblProvidersTemp"
        Me.SchedulerStorage1.Appointments.DataSource = Me.AppointmentsBindingSource
        With Me.SchedulerStorage1.Appointments.Mappings
            .AppointmentId = "UniqueID" : .Type = "Type" : .Start = "StartDate" : .End = "EndDate" : .AllDay = "AllDay"
            .Subject = "Subject" : .Location = "Location" : .Description = "Description" : .Status = "Status" : .Label = "Label"
            .ResourceId = "ResourceID" : .ReminderInfo = "ReminderInfo" : .RecurrenceInfo = "RecurrenceInfo"
        End With
        For Each field As String In New String() {"PatientId", "UserId", "DateEntered", "Transportation", "RecurrenceId", "LocationId", "TransportationRemarks", "TransportationAddress", "OrigStartDate", "OrigEndDate", "Alert", "AlertRemarks", "AlertActive"}
            Me.SchedulerStorage1.Appointments.CustomFieldMappings.Add(New DevExpress.XtraScheduler.AppointmentCustomFieldMapping(field, field))
        Next
        Me.SchedulerStorage1.Resources.DataSource = Me.TblProvidersTempBindingSource
        Me.SchedulerStorage1.Resources.Mappings.Id = "ProviderId"
        Me.SchedulerStorage1.Resources.Mappings.Caption = "Provider"
        Me.gcDiagnosis.MainView = Me.GridView1
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colTransId, Me.colDiagnosis, Me.colDiagDate})
        Me.gcPrescriptions.MainView = Me.GridView3
        Me.GridView3.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3})
        Me.Usp_GetPatientActivityBindingSource.DataSource = Me.DsActivity
        Me.Usp_GetPatientActivityBindingSource.DataMember = "usp_GetPatientActivity"
        Me.gcDiagnosis.DataSource = Me.Usp_GetPatientActivityBindingSource
        Me.Usp_PrescriptionBindingSource.DataSource = Me.DsPrescriptions.usp_GetPatientActivity
        Me.gcPrescriptions.DataSource = Me.Usp_PrescriptionBindingSource
        Me.gcProcedures.MainView = Me.GridView5
        Me.Usp_ProceduresBindingSource.DataSource = Me.DsProcedures
        Me.Usp_ProceduresBindingSource.DataMember = "usp_GetPatientActivity"
        Me.gcProcedures.DataSource = Me.Usp_ProceduresBindingSource
        Me.GridView5.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn4, Me.GridColumn5, Me.GridColumn6})
        ' The diagnosis, prescription and procedure lists show their table's id, description and date.
        For Each list In {Tuple.Create(Me.GridView1, CType(Me.DsActivity.usp_GetPatientActivity, DataTable)), Tuple.Create(Me.GridView3, CType(Me.DsPrescriptions.usp_GetPatientActivity, DataTable)), Tuple.Create(Me.GridView5, CType(Me.DsProcedures.usp_GetPatientActivity, DataTable))}
            For i As Integer = 0 To 2
                list.Item1.Columns(i).FieldName = list.Item2.Columns(i).ColumnName : list.Item1.Columns(i).Visible = True
            Next
        Next
        Me.gcLabs.MainView = Me.gvLabs
        Me.gvLabs.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colLabId, Me.colLabType, Me.colDateOrdered, Me.colLabDescription, Me.colDatePerformed, Me.colDateResultsReceived, Me.colLabResults})
        Me.dgvSearch.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PatientId, Me.LastName, Me.FirstName, Me.Phone, Me.Address})
        Me.dgvHeightWeight.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colRecId, Me.colDate, Me.colHeight, Me.colWeight})
        Me.dgvVitals.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.colHeartRate, Me.colTemperature, Me.colBloodPressure})
        Me.dgvApptList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colApptType, Me.colApptDescription, Me.colApptProvider, Me.colApptID, Me.colHidden})
        Me.dgvHeightWeight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvVitals.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PopupContainerControl1.Controls.Add(Me.dgvHeightWeight)
        Me.PopupContainerControl2.Controls.Add(Me.dgvVitals)
        Me.PopupContainerControl1.Size = New System.Drawing.Size(280, 150)
        Me.PopupContainerControl2.Size = New System.Drawing.Size(280, 150)
        '
        'bar manager: main menu, calendar bar, status bar
        '
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar4, Me.Bar1, Me.Bar2})
        Me.BarManager1.DockControls.AddRange(New DevExpress.XtraBars.BarDockControl() {Me.barDockControlTop, Me.barDockControlBottom, Me.barDockControlLeft, Me.barDockControlRight})
        Me.BarManager1.MainMenu = Me.Bar4
        Me.BarManager1.StatusBar = Me.Bar2
        Me.Bar4.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.DockRow = 1
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlLeft.Width = 0
        Me.barDockControlRight.Width = 0
        Links(Me.Bar4.LinksPersistInfo, Me.mnuFile, Me.bbView, Me.bbPatientStuff, Me.mnuImaging, Me.mnuReminders, Me.BarSubItem5, Me.bbReports, Me.bbTools, Me.bbHelp)
        Links(Me.Bar1.LinksPersistInfo, Me.ViewNavigatorBackwardItem1, Me.ViewNavigatorTodayItem1, Me.ViewNavigatorForwardItem1, Me.ViewNavigatorZoomInItem1, Me.ViewNavigatorZoomOutItem1, Me.viewSelectorItem1, Me.ViewSelectorItem2, Me.ViewSelectorItem3, Me.ViewSelectorItem4, Me.ViewSelectorItem5)
        Links(Me.Bar2.LinksPersistInfo, Me.statusUserName, Me.statusProgramName, Me.statusVersion, Me.barStaticUserEntered, Me.BarStaticUser, Me.BarStaticItem1, Me.BarStaticItem2, Me.statusAlertCaption, Me.statusAlertsAppointments, Me.statusAlertsPatient, Me.statusAlertsGeneral, Me.statusAlertsUser, Me.statusAlertsExpired, Me.barStaticMissingInvoices, Me.barStaticServiceDelivery, Me.mmt, Me.ckd, Me.mac, Me.ocd, Me.oct, Me.barheaderAssign)
        Links(Me.mnuFile.LinksPersistInfo, Me.bbExit)
        Links(Me.bbView.LinksPersistInfo, Me.bbCalendar, Me.bbShowDateNav, Me.bbDateNav, Me.bbPatientSideBar, Me.bbPatientInformation, Me.bbViewPatients, Me.bbViewAlerts, Me.bbiTimeLine, Me.barManageSchedule)
        Links(Me.bbPatientStuff.LinksPersistInfo, Me.NewPatientToolStripMenuItem, Me.barButtonEditPatient, Me.BtnPatientDelete, Me.bbPatientAlerts, Me.bbAppointmentHistory, Me.bbPatientNotes, Me.bbDiagnosis1, Me.nuPrescriptions, Me.mnuProcedures, Me.BarSubItem4, Me.AddHeightWeightAppointmentMenuItem, Me.bbWaitingList, Me.bbFormLetters, Me.mnuUserDefined, Me.mnuPatientOpportunity, Me.barFiles, Me.btnAssessment)
        Links(Me.bbPatientNotes.LinksPersistInfo, Me.bbPatientNotesFreeform, Me.bbPatientNotesLegacy)
        Links(Me.bbDiagnosis1.LinksPersistInfo, Me.bbDiagnosis, Me.bbAddDiagnosis, Me.bbDeleteDiagnosis, Me.bbiAddNewDiagnosisICD9, Me.bbiAddNewDiagnosisCurrentDiagnosis, Me.bbiAddNewDiagnosisPastDiagnosis, Me.bbiAddNewAllergyCurrentDiagnosis, Me.bbiAddNewAllergyPastDiagnosis, Me.bbiListDiagnoses)
        Links(Me.nuPrescriptions.LinksPersistInfo, Me.mnuAddPrescription, Me.mnuDeletePrescription, Me.bbiAddNewPrescription, Me.bbiAddNewPrescriptionICD9)
        Links(Me.mnuProcedures.LinksPersistInfo, Me.mnuAddProcedure, Me.mnuDeleteProcedures, Me.mnuDeleteProcedure, Me.bbiAddNewProcedureICD9)
        Links(Me.BarSubItem4.LinksPersistInfo, Me.mnuLabLocation, Me.mnuLabTypes, Me.LabReportToolStripItem, Me.LabResultsToolStripItem)
        Links(Me.mnuUserDefined.LinksPersistInfo, Me.mnuUserDefinedInsurance, Me.mnuUserDefinedTab)
        Links(Me.mnuImaging.LinksPersistInfo, Me.bbScanDocs, Me.mnuScanDocuments, Me.mnuScanDocss, Me.bbiScanText, Me.btnScannerScanner, Me.bbViewDocs, Me.mnuViewDocss, Me.mnuDocCategories, Me.mnuAnnotation, Me.mnuPDFProperties, Me.cmdPrintQueue, Me.mnuPrintQueue)
        Links(Me.mnuDocCategories.LinksPersistInfo, Me.mnuAddDocCategory, Me.mnuDeleteCategory)
        Links(Me.mnuReminders.LinksPersistInfo, Me.mnuSendEmailReminders, Me.mnuReSendReminderEmails, Me.mnuReminderCallList)
        Links(Me.BarSubItem5.LinksPersistInfo, Me.mnuCreateEmailCampaign, Me.mnuEditEmailCampaign)
        Links(Me.bbReports.LinksPersistInfo, Me.mnuScheduleReports, Me.mnuTodaysApptRpts, Me.mnuPatientReports, Me.mnuMiscReports, Me.mnuAlertRpts, Me.mnuBirthdayRpts, Me.mnuRemindersReports, Me.BarSubItem3, Me.bbDataCentr, Me.btnCalendarAppointmentItem)
        Links(Me.mnuScheduleReports.LinksPersistInfo, Me.mnuPrintScheduleCurrentView, Me.mnuScheduleReportDayView, Me.mnuScheduleReportWeek, Me.mnuScheduleReportMonth, Me.mnuReportCurrentView, Me.mnuReportDays)
        Links(Me.mnuTodaysApptRpts.LinksPersistInfo, Me.mnuTodaysApptsAll, Me.mnuTodaysApptsAllRpt, Me.mnuApptsResourceGrp, Me.mnuAllResourceRptPages)
        Links(Me.mnuPatientReports.LinksPersistInfo, Me.mnuPatientHeader, Me.mnuMasterPatientList)
        Links(Me.mnuMiscReports.LinksPersistInfo, Me.mnuTransMenu, Me.barbtnDailyAttendance, Me.barbtnGrabLost, Me.barbtnExcessPayment, Me.barbtnReport)
        Links(Me.mnuTransMenu.LinksPersistInfo, Me.mnuTransAllRes, Me.mnuTransPageBreak)
        Links(Me.mnuAlertRpts.LinksPersistInfo, Me.mnuActivePatientAlertsRpt, Me.mnuAppointmentAlerts, Me.mnuGeneralAlerts, Me.mnuUserAlerts)
        Links(Me.mnuBirthdayRpts.LinksPersistInfo, Me.mnuBirthdayReport, Me.mnuBirthdayLabels)
        Links(Me.mnuRemindersReports.LinksPersistInfo, Me.mnuEmailRemindersReport)
        Links(Me.BarSubItem3.LinksPersistInfo, Me.barbtnClaims, Me.barbtnClaimDetails, Me.btnClaimSubmitted, Me.btnClaimsPendingDue2, Me.btnClaimsPaid)
        Links(Me.bbTools.LinksPersistInfo, Me.bbOptions, Me.bbRefreshOptions, Me.bbRefreshOption, Me.bbOutOfOffice, Me.bbLocations, Me.bbResources, Me.bbUsers, Me.bbReferringResources, Me.bbInsuranceCompanies, Me.bbZipCodes, Me.bbColorsNew, Me.bbDataTransfer, Me.BarSubItem1)
        Links(Me.bbColorsNew.LinksPersistInfo, Me.bbColors, Me.bbProviderColors)
        Links(Me.bbDataTransfer.LinksPersistInfo, Me.bbDataImport, Me.bbDataExport)
        Links(Me.BarSubItem1.LinksPersistInfo, Me.bbTheme, Me.bbThemeColors, Me.bbBlueSky, Me.brThemeEditor)
        Links(Me.bbThemeColors.LinksPersistInfo, Me.bbThemeColorBlue, Me.bbThemeBlack, Me.bbThemeAsphalt, Me.bbThemeBlue2, Me.bbThemeCaramel, Me.bbThemeDefault, Me.bbThemeImaginary, Me.bbThemeLillian)
        Links(Me.bbBlueSky.LinksPersistInfo, Me.bbPlatinum, Me.barBlackGlossLookAndFeel, Me.barWhiteGlossLookAndFeel, Me.barBlueRoyaleAxisLookandFeel, Me.barTheaterLookAndFeel)
        Links(Me.bbHelp.LinksPersistInfo, Me.bbAbout)
        Me.mnuFile.Caption = "File"
        Me.bbTools.Caption = "Tools"
        Me.bbPatientStuff.Caption = "Patient"
        Me.BarSubItem1.Caption = "Appearance"
        Me.BarSubItem3.Caption = "Claims"
        Me.BarSubItem4.Caption = "Labs"
        Me.BarSubItem5.Caption = "Email Campaigns"
        Me.nuPrescriptions.Caption = "Prescriptions"
        Me.bbDiagnosis1.Caption = "Diagnosis"
        '
        'context menus: appointment, free time slot, category, patient fields
        '
        Me.menustripAppts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewPatientInformationToolStripMenuItem, Me.mnuAppointmentStatus, Me.AppointmentTypeToolStripMenuItem, Me.OpenAppointmentToolStripMenuItem, Me.DeleteAppointmentToolStripMenuItem, Me.SnapshotToolStripMenuItem, Me.CompleteToolStripMenuItem, Me.ToolStripSeparator1, Me.ReportsToolStripMenuItem, Me.PatientNotesToolStripMenuItem, Me.AppointmentHistoryToolStripMenuItem, Me.PatientAlertsToolStripMenuItem, Me.PatientHeaderToolStripMenuItem, Me.ToolStripSeparator2, Me.mnuAddToWaitingList, Me.ToolStripSeparator5, Me.mnuScanDocs, Me.mnuViewDocs, Me.ToolStripSeparator6, Me.EmailRemindersToolStripMenuItem, Me.CreateTreatmentPlanToolStripMenuItem})
        Me.PatientNotesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPatientNotesBasic, Me.ToolStripSeparator4, Me.mnuPatientNotesLegacy})
        Me.cmsAppointmentStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiScheduled, Me.tsmiPatientArrived, Me.tsmiCanceled, Me.tsmiNoShow, Me.tsmiCheckedOut})
        Me.mnuAppointmentStatus.DropDown = Me.cmsAppointmentStatus
        Me.AppointmentTypeToolStripMenuItem.DropDownItems.Add(Me.cmbContextMenuCategory)
        Me.ContextMenuStrip1.Items.Add(Me.cboApptType)
        Me.cboSchool.Items.Add("1") ' set this computer's clock to the clicked slot's time
        Me.ContextMenuStrip1.Items.Add(Me.cboSchool)
        Me.cmsCategory.Items.Add(Me.cmbCategory)
        Me.menustripMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ts_cboPatients, Me.mnuQuickClick, Me.mnuRefreshQuickClick})
        Me.cmsUserDefined.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Remove, Me.TabOrder})
        Me.tabUserDefined.ContextMenuStrip = Me.cmsUserDefined
        '
        'patient panel: search and quick view, appointment, insurance, and the patient tabs
        '
        Me.txtDOB.Mask = "00/00/0000"
        Arrange(Me.grpPatient, Me.lblPatientSearch, Me.txtNameSearch, Me.txtPhoneSearch, Me.btnSearch, Me.optLastName, Me.optFirstName, Me.optPhone, Me.optPatientNumber, Me.lblSelectPatient, Me.cboPatients, Me.btnAddPatient, Me.btnPin, Me.dgvSearch, _
            Me.lblQVPatient, Me.lblQVAddress, Me.lblQVCity, Me.lblQVHomePhone, Me.lblQVWorkPhone, Me.lblQVCellPhone, Me.lblQVOtherPhone, Me.lblQVEmail, Me.txtQVPatientRemarks)
        Arrange(Me.GroupControl2, Me.Label2, Me.lblApptStartDate, Me.txtApptStartDate, Me.lblApptDescription, Me.txtApptDescription, Me.lblApptProvider, Me.cboApptProvider, Me.btnGoToDay, Me.btnDeleteAppt, Me.dgvApptList)
        Arrange(Me.gcAppointment, Me.Label77, Me.lblQVApptType, Me.Label80, Me.lblQVApptStatus, Me.Label87, Me.lblQVApptCreatedBy, Me.Label88, Me.lblQVApptCreatedDate, Me.lblQVApptTransportation, Me.lblQVApptTransportationAddr, Me.txtQVApptRemark)
        Arrange(Me.grpInsurance, Me.Label79, Me.lblQVInsuranceName, Me.Label84, Me.lblQVInsuranceGroup, Me.Label85, Me.lblQVInsurancePolicy, Me.lblQVInsuranceDeduct, Me.lblQVInsuranceCoPay)
        Arrange(Me.tabPatientGeneral, Me.lblPatient, Me.txtPatientNumber, Me.cboPatientIndex, Me.ckActive, Me.Label39, Me.txtFirstName, Me.txtMI, Me.txtLastName, Me.cboGender, Me.txtDOB, Me.txtSSN, Me.Label82, Me.txtBirthCity, _
            Me.Label40, Me.txtAddress, Me.txtApt, Me.cboPatientCity, Me.txtPatientState, Me.txtZipCode, Me.btnAddZipCode, Me.btnMailingAddr, Me.txtSilentMedCallSQL, Me.Label20, Me.txtHPhone, Me.txtCPhone, Me.Label21, Me.txtWPhone, Me.Label23, Me.txtWorkExtension, Me.Label22, Me.txtOPhone, Me.txtFax, _
            Me.Label42, Me.txtEmail, Me.ckEmailReminders, Me.ckSMSReminders, Me.ckTeleReminders, Me.Label41, Me.txtSpouse, Me.txtSpousePhone, Me.Label43, Me.txtParent, Me.txtParentPhone, Me.Label44, Me.Label46, Me.txtEmergencyContact, Me.txtEmergencyPhone, _
            Me.Label47, Me.Label50, Me.cboPatientProvider, Me.cboReferringProvider, Me.btnReferredBy, Me.lblPatientAlert, Me.txtPatientAlert, Me.Label75, Me.txtRemarks, _
            Me.cboControlTypeGeneral, Me.btnAddControlGeneral, Me.btnSaveLayoutGeneral, Me.btnTreatmentPlan, Me.btnDeleteEstimate, Me.btnDeletePatient, Me.btnUpdate, Me.btnCancel, _
            Me.btnPatientNotesBasic, Me.btnApptHistory, Me.btnPatientNotesLegacy, Me.btnPatientAlerts, Me.btnAddWaitingList, Me.btnViewDocs, Me.btnScan, Me.btnPatientReports, Me.cmdPatientLetters, Me.cmdPatientDoctorsLetters)
        Arrange(Me.GroupBox3, Me.Label63, Me.cboPrimaryInsuranceCompany, Me.btnInsuranceCompany, Me.Label64, Me.txtPrimaryInsuranceGroup, Me.Label65, Me.txtPrimaryInsurancePolicy, _
            Me.Label70, Me.cboSecondaryInsuranceCompany, Me.btnSecondaryInsuranceCompany, Me.Label69, Me.txtSecondaryInsuranceGroup, Me.Label68, Me.txtSecondaryInsurancePolicy, _
            Me.Label71, Me.Label72, Me.Label73, Me.txtCoPay, Me.Label74, Me.txtDeductable, Me.Label76, Me.txtInsuranceRemarks, Me.cboInsPlan1, Me.cboClass)
        Arrange(Me.GroupBox2, Me.optSelf, Me.optSpouse, Me.optChild, Me.optOther, Me.Label58, Me.txtInsuredFirstName, Me.txtInsuredMI, Me.txtInsuredLastName, Me.Label57, Me.Label56, Me.cboInsuredGender, Me.Label67, Me.txtInsuredDOB, Me.Label66, Me.txtInsuredID, _
            Me.Label62, Me.txtInsuredSSN, Me.Label61, Me.Label55, Me.txtInsuredAddress, Me.Label54, Me.txtInsuredApt, Me.Label53, Me.cboInsuredCity, Me.Label52, Me.txtInsuredState, Me.txtZipCodeI, Me.SimpleButton1, _
            Me.Label59, Me.txtInsuredHPhone, Me.Label60, Me.txtInsuredCPhone)
        Arrange(Me.tabPatientExtended, Me.GroupBox3, Me.GroupBox2, Me.Label89, Me.cboReferringProvider2, Me.Label83, Me.cboPatientProvider2, Me.btnUpdate2, Me.btnCancel2, _
            Me.btnPatientNotesBasic2, Me.btnApptHistory2, Me.btnPatientNotesLegacy2, Me.btnPatientAlerts2, Me.btnAddWaitingList2, Me.btnViewDocs2, Me.btnScan2, Me.btnPatientReports2)
        Arrange(Me.tabUserDefined, Me.lblUD1, Me.txtUD1, Me.lblUD2, Me.txtUD2, Me.lblUD3, Me.txtUD3, Me.lblUD4, Me.txtUD4, Me.lblUD5, Me.txtUD5, Me.lblUD6, Me.txtUD6, Me.lblUD7, Me.txtUD7, Me.lblUD8, Me.txtUD8, Me.lblUD9, Me.txtUD9, Me.lblUD10, Me.txtUD10, _
            Me.lblUD11, Me.txtUD11, Me.lblUD12, Me.txtUD12, Me.lblUD13, Me.txtUD13, Me.lblUD14, Me.txtUD14, Me.lblUD15, Me.txtUD15, Me.lblUD16, Me.txtUD16, Me.lblUD17, Me.txtUD17, Me.lblUD18, Me.txtUD18, Me.lblUD19, Me.txtUD19, Me.lblUD20, Me.txtUD20, _
            Me.lblDate1, Me.dteUD1, Me.lblDate2, Me.dteUD2, Me.lblDate3, Me.dteUD3, Me.lblDate4, Me.dteUD4, Me.lblDate5, Me.dteUD5, Me.lblDate6, Me.dteUD6, Me.lblDate7, Me.dteUD7, Me.lblDate8, Me.dteUD8, Me.lblDate9, Me.dteUD9, Me.lblDate10, Me.dteUD10, Me.lblDate11, Me.dteUD11, Me.lblDate12, Me.dteUD12, _
            Me.LblPh1, Me.txtPhUD1, Me.LblPh2, Me.txtPhUD2, Me.LblPh3, Me.txtPhUD3, Me.LblPh4, Me.txtPhUD4, Me.LblPh5, Me.txtPhUD5, Me.LblPh6, Me.txtPhUD6, Me.LblPh7, Me.txtPhUD7, _
            Me.ckUD1, Me.ckUD2, Me.ckUD3, Me.ckUD4, Me.ckUD5, Me.ckUD6, Me.ckUD7, Me.ckUD8, Me.ckUD9, Me.ckUD10, Me.ckUD11, Me.ckUD12, Me.lblBigUD1, Me.txtBigUD1, Me.lblBigUD2, Me.txtBigUD2, _
            Me.cboControlType, Me.btnAddControl, Me.btnSaveLayout, Me.btnUpdate3, Me.btnCancel3, _
            Me.btnPatientNotesBasic3, Me.btnApptHistory3, Me.btnPatientNotesLegacy3, Me.btnPatientAlerts3, Me.btnAddWaitingList3, Me.btnViewDocs3, Me.btnScan3, Me.btnPatientReports3)
        Arrange(Me.tabPrescriptions, Me.lblDiagnosis, Me.btnAddDiagnosis, Me.btnDeleteDiagnosis, Me.btnViewPatientDiagInfo, Me.gcDiagnosis, Me.LabelControl2, Me.btnAddPrescription, Me.btnDeletePrescription, Me.gcPrescriptions, _
            Me.LabelControl3, Me.btnAddProcedure, Me.btnDeleteProcedure, Me.gcProcedures, Me.btnAddVitals, Me.ceVitals, Me.txtLatestVitals, Me.PopupContainerControl2, Me.btnAddHeightWeight, Me.ceHeightWeight, Me.txtLatestHeightWeight, Me.PopupContainerControl1, Me.Button3, Me.btnUpdate4, _
            Me.btnPatientNotesBasic4, Me.btnApptHistory4, Me.btnPatientNotesLegacy4, Me.btnPatientAlerts4, Me.btnAddWaitingList4, Me.btnViewDocs4, Me.btnScan4, Me.btnPatientReports4)
        Arrange(Me.tabLabs, Me.Label48, Me.btnAddLab, Me.btnEditLab, Me.btnDeleteLab, Me.gcLabs, Me.btnUpdate5, _
            Me.btnPatientNotesBasic5, Me.btnApptHistory5, Me.btnPatientNotesLegacy5, Me.btnPatientAlerts5, Me.btnAddWaitingList5, Me.btnViewDocs5, Me.btnScan5, Me.btnPatientReports5)
        Arrange(Me.tabPatientProcedures, Me.cmdPatientProcedures, Me.cboPatientProceduresSelect, Me.cmdPatientProceduresPrint)
        Arrange(Me.tbpgxStrips, Me.foo) ' licences: the activation window
        Me.tabPatientInformation.Controls.AddRange(New System.Windows.Forms.Control() {Me.tabPatientGeneral, Me.tabPatientExtended, Me.tabUserDefined, Me.tabPrescriptions, Me.tabLabs, Me.tabPatientProcedures, Me.tbpgxStrips})
        Me.tabPatientInformation.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'main layout: calendar on the left, patient information on the right
        '
        Me.scSchedule.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scSchedule.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.resourcesCheckedComboBoxControl1, Me.ccLocation, Me.DateNavigator1, Me.btnCalendarPin})
        Me.scSchedule.Panel2.Controls.Add(Me.SchedulerControl1)
        Me.scInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scInfo.Orientation = System.Windows.Forms.Orientation.Horizontal
        Arrange(Me.scInfo.Panel1, Me.grpPatient, Me.GroupControl2, Me.gcAppointment, Me.grpInsurance, Me.tlMain)
        Me.scInfo.Panel1.AutoScroll = True
        Me.scInfo.Panel2.Controls.Add(Me.tabPatientInformation)
        Me.scMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scMain.Panel1.Controls.Add(Me.scSchedule)
        Me.scMain.Panel2.Controls.Add(Me.scInfo)
        '
        'frmMain
        '
        Me.ClientSize = New System.Drawing.Size(1280, 860)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.scMain, Me.barDockControlLeft, Me.barDockControlRight, Me.barDockControlBottom, Me.barDockControlTop})
        Me.Name = "frmMain"
        Me.Text = "Platinum"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.BarManager1.Form = Me
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scMain.SplitterDistance = 760
        Me.scSchedule.SplitterDistance = 230
        Me.scInfo.SplitterDistance = 320
    End Sub

    ' Adds the items to a bar or a sub-menu as links, in the order given.
    Private Shared Sub Links(ByVal target As DevExpress.XtraBars.LinksInfo, ByVal ParamArray items() As DevExpress.XtraBars.BarItem)
        For Each item As DevExpress.XtraBars.BarItem In items
            target.Add(New DevExpress.XtraBars.LinkPersistInfo(item))
        Next
    End Sub

    ' Puts the controls into the container in rows, left to right in the order given, wrapping at
    ' the container's width; a group box is sized to hold them.
    Private Shared Sub Arrange(ByVal parent As System.Windows.Forms.Control, ByVal ParamArray controls() As System.Windows.Forms.Control)
        Dim width As Integer = If(TypeOf parent Is System.Windows.Forms.GroupBox, 600, Math.Max(parent.Width, 600))
        Dim x As Integer = 8, y As Integer = 20, rowHeight As Integer = 0
        For Each c As System.Windows.Forms.Control In controls
            If x > 8 AndAlso x + c.Width > width Then
                x = 8 : y += rowHeight + 4 : rowHeight = 0
            End If
            c.Location = New System.Drawing.Point(x, y)
            x += c.Width + 4
            rowHeight = Math.Max(rowHeight, c.Height)
        Next
        If TypeOf parent Is System.Windows.Forms.GroupBox Then parent.Size = New System.Drawing.Size(width + 8, y + rowHeight + 8)
        parent.Controls.AddRange(controls)
    End Sub

End Class
