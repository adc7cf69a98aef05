Imports OSSMTP_Plus
Partial Public Class frmOptions
    Inherits System.Windows.Forms.Form

    Dim LoadingForm As Boolean
    Private WithEvents oSMTP As SMTPSession

    Friend WithEvents txtCompanyAddress As System.Windows.Forms.TextBox
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ckMonthlyRotaVisits As System.Windows.Forms.CheckBox
    Friend WithEvents btnMaintenanceTypes As System.Windows.Forms.Button
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents ckAllPeriodicals As System.Windows.Forms.CheckBox
    Friend WithEvents cmbDaysSecond As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbDaysFirst As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ckEmailEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents txtEmailWorkstation As System.Windows.Forms.TextBox
    Friend WithEvents txtEmailSignature As System.Windows.Forms.TextBox
    Friend WithEvents txtEmailMessage As System.Windows.Forms.TextBox
    Friend WithEvents txtEmailSubject As System.Windows.Forms.TextBox
    Friend WithEvents txtEmailDisclaimer As System.Windows.Forms.TextBox
    Friend WithEvents teSendTime As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents txtReplyAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblResourceCodeReference As System.Windows.Forms.Label
    Friend WithEvents lblLiveScan As System.Windows.Forms.Label

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmOptions_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' This drops only the form's reference to the mail session. It does not call anything on
        ' the session itself.
        oSMTP = Nothing
        ' This is cleared on every close, whether from btnClose or any other route.
        ActivateSystemOptions = False
    End Sub

    Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim MyCompanyDetails() As String
        Dim EmailOptions As clsEmailOptions
        Dim Name As String
        Dim Address As String
        Dim Phone As String
        SetFormCaption(Me, CustomText(120639))
        TranslateAllControls(Me)

        Name = ""
        Address = ""
        Phone = ""
        ' The company detail string must hold at least three "|"-separated fields, e.g.
        ' "Name|Street|Phone" gives name, address and phone. Any extra fields are ignored. With
        ' fewer than three, including an empty string, the index lookups below throw
        ' IndexOutOfRangeException.
        MyCompanyDetails = CompanyDetail().Split("|"c)
        Name = MyCompanyDetails(0)
        Address = MyCompanyDetails(1)
        Phone = MyCompanyDetails(2)

        'Company Details
        txtCompanyName.Text = Name
        txtCompanyAddress.Text = Address
        txtCompanyPhone.Text = Phone


        GetDatabaseOptions()
        GetSessionOptions()
        GetAppointmentOptions()

        ' LoadingForm is set only after the database, session and appointment options have loaded,
        ' so those three run with it False. It stays True while the mail and e-mail reminder
        ' controls are filled.
        LoadingForm = True
        GetMailOptions()

        'Email Options
        EmailOptions = New clsEmailOptions
        EmailOptions.GetEmailOptions()
        ckEmailEnabled.Checked = EmailOptions.EmailEnabled
        teSendTime.Time = EmailOptions.SendTime
        txtEmailWorkstation.Text = EmailOptions.Workstation
        cmbDaysFirst.EditValue = EmailOptions.DaysFirst
        cmbDaysSecond.EditValue = EmailOptions.DaysSecond
        txtEmailLicense.Text = EmailOptions.EmailLicense
        txtEmailSubject.Text = EmailOptions.Subject
        txtEmailMessage.Text = EmailOptions.Message
        txtEmailSignature.Text = EmailOptions.Signature
        txtEmailDisclaimer.Text = EmailOptions.Disclaimer
        ckAllowReply.Checked = EmailOptions.AllowReply
        txtReplyAddress.Text = EmailOptions.ReplyAddress
        ckIncludeResource.Checked = EmailOptions.IncludeResource
        ' This is only reached if every assignment above succeeds. If one throws, LoadingForm
        ' stays True.
        LoadingForm = False


        ' These captions change only for this client version. Because they are set after
        ' TranslateAllControls, they override the translated text. Other versions keep the
        ' translated text.
        If clientVersion = CustomText(49065) Then
            btnMaintenanceTypes.Text = CustomText(181545)
            GroupControl5.Text = CustomText(181596)
            ckMonthlyRotaVisits.Text = CustomText(181629)
            ckAllPeriodicals.Text = CustomText(181696)
            CheckBox10.Text = CustomText(181779)
        End If

        lblResourceCodeReference.Text = CStr(CodeCaption)

        lblResources.Text = CStr(ResourcesCaption)
        lblUsers.Text = CStr(UsersCaption)
        lblScanners.Text = CStr(ScannersCaption)
        lblViewers.Text = CStr(ViewersCaption)

        ' IIf evaluates both CustomText calls every time. A status of 0 gives text 316 and any
        ' other value gives text 309. The same rule applies to the SMS and LiveScan labels.
        lblEmailReminders.Text = IIf(EmailRemindersStatus = 0, CustomText(316), CustomText(309))
        lblSMS.Text = IIf(SMSStatus = 0, CustomText(316), CustomText(309))
        lblLiveScan.Text = IIf(LiveScanStatus = 0, CustomText(316), CustomText(309))
    End Sub

End Class
