' Fills the options form when it loads and cleans up when it closes. Company name, address and
' phone come from one pipe-delimited string. Database, session, appointment, mail and email
' settings are then read into the controls, and licence counts are shown as labels. LoadingForm is
' True only around the mail and email steps. Closing by any route drops the SMTP session
' reference.
Imports OSSMTP_Plus
Partial Public Class frmOptions
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' True only while frmOptions_Load runs GetMailOptions and sets the email controls, and False
    ''' otherwise.
    ''' </summary>
    Dim LoadingForm As Boolean
    Private WithEvents oSMTP As SMTPSession

    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ckMonthlyRotaVisits As System.Windows.Forms.CheckBox
    Friend WithEvents btnMaintenanceTypes As System.Windows.Forms.Button
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents ckAllPeriodicals As System.Windows.Forms.CheckBox

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmOptions_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        oSMTP = Nothing
        ' This is cleared on every close, whether from btnCancel or any other route.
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
        ' CompanyDetail is split on "|". For example, "A|B|C" gives Name A, Address B and Phone C.
        ' A string with fewer than two separators makes the indexing below throw
        ' IndexOutOfRangeException.
        MyCompanyDetails = CompanyDetail().Split("|"c)
        Name = MyCompanyDetails(0)
        Address = MyCompanyDetails(1)
        Phone = MyCompanyDetails(2)

        'Company Details
        txtCompanyName.Text = Name
        txtCompanyAddr.Text = Address
        txtCompanyPhone.Text = Phone


        GetDatabaseOptions()
        GetSessionOptions()
        GetAppointmentOptions()

        ' Raised before GetMailOptions and lowered only after every email control is set, so code
        ' reading it in between sees the form as still loading.
        LoadingForm = True
        GetMailOptions()

        'Email Options
        EmailOptions = New clsEmailOptions
        EmailOptions.GetEmailOptions()
        ckEmailsEnabled.Checked = EmailOptions.EmailEnabled
        teSendEmails.Time = EmailOptions.SendTime
        txtWorkstation.Text = EmailOptions.Workstation
        cboFirstEmailDays.EditValue = EmailOptions.DaysFirst
        cboSecondEmailDays.EditValue = EmailOptions.DaysSecond
        txtEmailLicense.Text = EmailOptions.EmailLicense
        txtSubject.Text = EmailOptions.Subject
        txtMessage.Text = EmailOptions.Message
        txtSignature.Text = EmailOptions.Signature
        txtDisclaimer.Text = EmailOptions.Disclaimer
        ckAllowReply.Checked = EmailOptions.AllowReply
        txtReplyEmailAddress.Text = EmailOptions.ReplyAddress
        ckIncludeResource.Checked = EmailOptions.IncludeResource
        LoadingForm = False


        ' When gVersion matches this text, five controls get alternative captions; otherwise their
        ' captions stay as set earlier.
        If gVersion = CustomText(49065) Then
            btnMaintenanceTypes.Text = CustomText(181545)
            GroupControl5.Text = CustomText(181596)
            ckMonthlyRotaVisits.Text = CustomText(181629)
            ckAllPeriodicals.Text = CustomText(181696)
            CheckBox10.Text = CustomText(181779)
        End If

        lblLocations.Text = CStr(gintLocations)

        lblResources.Text = CStr(gintResources)
        lblUsers.Text = CStr(gintUsers)
        lblScanners.Text = CStr(gintScanners)
        lblViewers.Text = CStr(gintViewers)

        ' A zero count picks text 316 and any other count picks text 309; IIf runs both CustomText
        ' lookups before choosing.
        lblEmailReminders.Text = IIf(gintAlerts = 0, CustomText(316), CustomText(309))
        lblSMS.Text = IIf(gintSMS = 0, CustomText(316), CustomText(309))
        lblTele.Text = IIf(gintCalls = 0, CustomText(316), CustomText(309))
    End Sub

End Class
