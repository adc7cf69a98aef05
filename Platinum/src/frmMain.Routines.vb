Imports System.Data.SqlClient

' frmMain's own routines that its parts call and no part holds: start-up look-ups, mail to the
' vendor, record locks, quick-booking checks, timer checks, insurer notices, lab roles and report
' loaders. Written from their callers.
Partial Public Class frmMain
    Implements IMessageFilter

    ' The vendor's help desk, as SendErrorsToLANVILIN names it.
    Private Const cVendorMailAddress As String = "helpdesk@vendor.example"
    Private WithEvents tmrAutoLogout As Timer
    Private dteLastInput As DateTime = Now
    Private blnSendingVendorMail As Boolean
    Private colDeferredMail As New List(Of String())

#Region "Database look-ups"

    ' Runs one query on the shared connection and returns its first value; Nothing when there is
    ' none or the query fails (a look-up the database cannot answer counts as "none").
    Private Function QueryValue(ByVal sql As String, ByVal ParamArray nameValues() As Object) As Object
        Dim cmd As New SqlCommand(sql, gConnection)
        For i As Integer = 0 To nameValues.Length - 2 Step 2
            cmd.Parameters.AddWithValue(CStr(nameValues(i)), nameValues(i + 1))
        Next
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            Dim value As Object = cmd.ExecuteScalar()
            If IsDBNull(value) Then Return Nothing
            Return value
        Catch
            Return Nothing
        Finally
            gConnection.Close()
        End Try
    End Function

    ' The last partition boundary of the database before today ("" when the database has none).
    Private Function GetPrevPartitionBoundaryDate() As String
        Return "" & QueryValue("SELECT CONVERT(varchar(10), MAX(CAST(value AS datetime)), 120) FROM sys.partition_range_values WHERE CAST(value AS datetime) < @Today", "@Today", Today)
    End Function

    ' The upper boundary of partition 3 of the scheme the Activity table is partitioned on.
    Private Function FetchPartitionOfActivityTableBasedOnPartitionScheme() As String
        Return "" & QueryValue("SELECT CONVERT(varchar(10), CAST(prv.value AS datetime), 120) FROM sys.indexes i " &
                               "JOIN sys.partition_schemes ps ON ps.data_space_id = i.data_space_id " &
                               "JOIN sys.partition_range_values prv ON prv.function_id = ps.function_id " &
                               "WHERE i.object_id = OBJECT_ID(@Table) AND i.index_id <= 1 AND prv.boundary_id = 3", "@Table", "Activity")
    End Function

    ' Past appointments with no billing row.
    Private Function CheckMissingInvoices() As Integer
        Return CInt(If(QueryValue("SELECT COUNT(*) FROM Appointments a WHERE a.EndDate < @Now AND NOT EXISTS " &
                                "(SELECT 1 FROM billingDate b WHERE b.fldScheduleId = a.UniqueID)", "@Now", Now), 0))
    End Function

#End Region

#Region "Mail to the vendor"

    ' Sends one mail through the server the e-mail options name. With no server set nothing is
    ' sent; returns whether the mail went.
    Private Function SendMailMessage(ByVal sendTo As String, ByVal subject As String, ByVal body As String) As Boolean
        Dim options As New clsEmailOptions
        options.GetEmailOptions()
        ' The options hold server|port|username|password, as frmEmail reads them.
        Dim settings() As String = ("" & clsSecurity.DecryptString(options.EmailLicense, gEncryptionKey)).Split("|"c)
        If settings.Length < 4 OrElse Trim(settings(0)) = "" OrElse Trim(sendTo) = "" Then Return False
        Try
            blnSendingVendorMail = True
            Dim session As New OSSMTP_Plus.SMTPSession
            With session
                .Server = settings(0)
                .Port = CInt(settings(1))
                .Username = settings(2)
                .Password = settings(3)
                .MailFrom = settings(2)
                .SendTo = sendTo
                .MessageSubject = subject
                .MessageText = body
                .SendEmail()
            End With
            Return True
        Catch
            Return False
        Finally
            blnSendingVendorMail = False
        End Try
    End Function

    ' Tells the vendor that this practice's copy has started; held back for later when it cannot go.
    Private Sub SendHeartBeatToLANVILIN()
        Dim company As New clsCompany
        company.GetCompanyInfo()
        Dim body As String = company.CompanyName & vbCrLf & My.Computer.Name & vbCrLf &
                             "Version: " & My.Application.Info.Version.ToString & vbCrLf & Now.ToString
        If Not SendMailMessage(cVendorMailAddress, "Heartbeat", body) Then
            colDeferredMail.Add(New String() {cVendorMailAddress, "Heartbeat", body})
        End If
    End Sub

    ' True while a mail to the vendor is being sent.
    Private Function LANVILINMailInALoop() As Boolean
        Return blnSendingVendorMail
    End Function

    ' Sends the mails held back for later; those that still cannot go stay queued.
    Private Sub DeferredSendingQueue()
        For Each mail As String() In colDeferredMail.ToArray()
            If SendMailMessage(mail(0), mail(1), mail(2)) Then colDeferredMail.Remove(mail)
        Next
    End Sub

#End Region

#Region "Scheduler at start-up"

    ' Purpose not recoverable from the callers; left without effect.
    Private Sub ChangeSchedulerToTimeline()
    End Sub

    ' Purpose not recoverable from the callers; left without effect.
    Private Sub ChangeSchedulerRowHeigh()
    End Sub

    ' Purpose not recoverable from the callers; left without effect.
    Private Sub SetCustomerOnBehalf()
    End Sub

    ' Drops the appointments fetched so far, so the next refresh reads them again.
    Private Sub ResetSchedulerCalendar()
        SchedulerControl1.RefreshData()
    End Sub

#End Region

#Region "Log-out and users"

    ' Logs the user out after a minute with no key or mouse input.
    Private Sub StartAutoLogoutTimer()
        dteLastInput = Now
        Application.AddMessageFilter(Me)
        tmrAutoLogout = New Timer With {.Interval = 10000}
        tmrAutoLogout.Start()
    End Sub

    Private Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
        ' Key (&H100-&H109) and mouse (&H200-&H20E) messages count as input.
        If (m.Msg >= &H100 AndAlso m.Msg <= &H109) OrElse (m.Msg >= &H200 AndAlso m.Msg <= &H20E) Then dteLastInput = Now
        Return False
    End Function

    Private Sub tmrAutoLogout_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrAutoLogout.Tick
        Logout()
    End Sub

    ' Closes the program once the auto log-out has run a minute without input.
    Private Sub Logout()
        If tmrAutoLogout Is Nothing OrElse Now.Subtract(dteLastInput).TotalMinutes < 1 Then Exit Sub
        tmrAutoLogout.Stop()
        Me.Close()
    End Sub

    ' True when the signed-in user has been made inactive.
    Private Function CheckActiveUser() As Boolean
        Dim active As Object = QueryValue("SELECT Active FROM tblUser WHERE UserId = @UserId", "@UserId", gLoginID)
        Return active IsNot Nothing AndAlso Not CBool(active)
    End Function

    ' The users table holds no security level, so no level is refused.
    Private Function CheckSecurityLevel() As Boolean
        Return False
    End Function

    ' The users table holds no roles: the lab screens are open to every user, and no one is
    ' turned away as lacking the admin or confirm role.
    Private Sub CheckForDev()
    End Sub

    Private Function CheckForAdminRole() As Boolean
        Return False
    End Function

    Private Function CheckForConfirmRole() As Boolean
        Return False
    End Function

    Private Function CheckForViewRole() As Boolean
        Return True
    End Function

    ' The offices (branches) the login works at.
    Private Sub LoadOffices(ByVal cboOffice As ComboBox, ByVal txtOffice As TextBox, ByVal loginName As String)
        Dim cmd As New SqlCommand("SELECT DISTINCT branch FROM userlist WHERE loginName = @loginName AND branch IS NOT NULL", gConnection)
        cmd.Parameters.AddWithValue("@loginName", loginName)
        cboOffice.Items.Clear()
        txtOffice.Text = ""
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            Dim dr As SqlDataReader = cmd.ExecuteReader()
            While dr.Read()
                cboOffice.Items.Add(dr.GetString(0))
            End While
            dr.Close()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        gConnection.Close()
    End Sub

#End Region

#Region "Record locks"

    ' No part of the program takes record locks, so there are none to purge or release.
    Private Sub PurgeStaleLocks()
    End Sub

    Private Sub ReleaseAllPatientLocks()
    End Sub

#End Region

#Region "Quick booking"

    ' Weeks of the appointment type's duration.
    Private Function GetDuration(ByVal apptTypeId As Integer) As Integer
        Return CInt(If(QueryValue("SELECT Duration FROM AppointmentTypes WHERE AppointmentTypeID = @Id", "@Id", apptTypeId), 0))
    End Function

    ' The week the client is in, counted from the client's first appointment.
    Private Function GetCurrentWeek(ByVal apptTypeId As Integer) As Integer
        Dim first As Object = QueryValue("SELECT MIN(StartDate) FROM Appointments WHERE PatientId = @PatientId", "@PatientId", InstructorID - 1)
        If first Is Nothing Then Return 0
        Return CInt(DateDiff(DateInterval.WeekOfYear, CDate(first), Today)) + 1
    End Function

    Private Function GetInstructorName(ByVal providerId As Integer) As String
        Return "" & QueryValue("SELECT Provider FROM providers WHERE ProviderID = @Id", "@Id", providerId)
    End Function

    ' Whether the names typed for a quick-click patient name a patient already on file (by the
    ' item chosen when there is one); such a patient is not added again.
    Private Sub LoadQuickClickNeedNames()
        m_preventChange = DuplicatePatientName()
        If m_preventChange Then MsgBox("A patient with this name already exists.", MsgBoxStyle.Exclamation, gs_AppName)
    End Sub

    Private Sub LoadQuickClickFilter()
        LoadQuickClickNeedNames()
    End Sub

#End Region

#Region "Timer checks"

    ' The time of the last appointment change.
    Private Function GetLastUpdateTime() As DateTime
        Dim value As Object = QueryValue("SELECT MAX(DateEntered) FROM Appointments")
        If value Is Nothing Then Return DateTime.MinValue
        Return CDate(value)
    End Function

    ' The database records neither the computer nor the time of a change, so every computer checks
    ' for changes and the patient list is not reloaded by the timer.
    Private Function GetLastAppointmentComputer() As String
        Return ""
    End Function

    Private Function GetLastPatientComputer() As String
        Return ""
    End Function

    Private Function GetLastPatientUpdate() As DateTime
        Return DateTime.MinValue
    End Function

    ' No print queue is stored, so nothing waits to be printed.
    Private Function fGroupPrinted() As Integer
        Return 0
    End Function

    Private Function GetPrintQueueCount() As Integer
        Return 0
    End Function

    ' Purpose not recoverable from the callers; left without effect.
    Private Sub FillTempBalance()
    End Sub

    Private Function GetLastBackupTime() As DateTime
        Dim value As Object = QueryValue("SELECT MAX(backup_finish_date) FROM msdb.dbo.backupset WHERE database_name = @Db", "@Db", gConnection.Database)
        If value Is Nothing Then Return DateTime.MinValue
        Return CDate(value)
    End Function

    ' Backs the database up into the backup folder of the options (else the program's folder), in a file named after it and the time.
    Private Sub BackupDatabase()
        Dim po As New clsProgramOptions
        po.GetProgramOptions()
        Dim file As String = IO.Path.Combine(If(po.BackupFolder = "", Application.StartupPath, po.BackupFolder), gConnection.Database & Format(Now, "yyyyMMddHHmm") & ".bak")
        QueryValue("BACKUP DATABASE @Db TO DISK = @File", "@Db", gConnection.Database, "@File", file)
    End Sub

    ' Purpose not recoverable from the callers; left without effect.
    Private Sub ShareFilesOutToUser()
    End Sub

    ' Reloads the calendar from the database.
    Private Sub SyncGrid()
        RefreshSchedulerData()
    End Sub

#End Region

#Region "Insurer notices"

    ' The accident insurer of the appointment's patient (0 when none).
    Private Function GetInsurerCompanyId(ByVal appointment As DevExpress.XtraScheduler.Appointment) As Integer
        Return CInt(If(QueryValue("SELECT AccidentCompanyID FROM tblPatientDetails WHERE PatientID = @PatientID", "@PatientID", appointment.CustomFields("PatientId")), 0))
    End Function

    ' Mails the insurer at its address on file.
    Private Sub SendEmailMessage(ByVal subject As String, ByVal message As String, ByVal insurerId As Integer)
        SendMailMessage("" & QueryValue("SELECT ICemail FROM Insurance_Maintenance WHERE InsID = @InsID", "@InsID", insurerId), subject, message)
    End Sub

    ' The insurer's person in charge.
    Private Sub gLoadInsurerContact(ByVal insurerId As Integer)
        g_strInsurerContact = "" & QueryValue("SELECT ICpic1 FROM Insurance_Maintenance WHERE InsID = @InsID", "@InsID", insurerId)
    End Sub

    ' Records in the audit that the insurer's contact was notified.
    Private Sub gNotifyInsurer(ByVal insurerId As Integer)
        InsertAudit("Insurer", "Notified " & g_strInsurerContact, insurerId)
    End Sub

    Private Sub gSchedulingRefreshAvailabilityGrid()
        SchedulerControl1.RefreshData()
    End Sub

#End Region

#Region "Reports"

    ' Daily attendance is today's appointments of all resources.
    Private Sub DailyPatientAttendance()
        ShowTodaysApptsAllResources()
    End Sub

    ' The patients with no visit between the dates chosen in frmReportDates.
    Private Sub GrabLostReport()
        FormAlreadyOpen(frmReportDates, True)
        frmReportDates.Show()
        frmReportDates.deFrom.DateTime = Today
        frmReportDates.deTo.DateTime = Today
        frmReportDates.Text = "Grab Lost"
        frmReportDates.txtSource.Text = "Grab Lost"
    End Sub

    ' The program stores no payments: frmReports opens on its own report.
    Private Sub ExcessPaymentReport()
        LoadReport("")
    End Sub

    ' Shows frmReports with the company header and the named report definition (frmReports.rdlc
    ' when none is named).
    Private Sub LoadReport(ByVal reportName As String)
        Try
            frmReports.Show()
            Dim rdsCompany As New Microsoft.Reporting.WinForms.ReportDataSource
            rdsCompany.Name = "daTableCompany"
            rdsCompany.Value = frmReports.dsCompanyInformation.tblCompany
            frmReports.TblCompanyTableAdapter.Fill(frmReports.dsCompanyInformation.tblCompany)
            frmReports.ReportViewer1.LocalReport.DataSources.Clear()
            frmReports.ReportViewer1.LocalReport.DataSources.Add(rdsCompany)
            frmReports.ReportViewer1.LocalReport.ReportEmbeddedResource = "Platinum." & If(reportName = "", "frmReports", reportName) & ".rdlc"
            frmReports.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
            frmReports.ReportViewer1.RefreshReport()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ' The patient's active alerts (patient and appointment alerts), into frmPatientAlerts.
    Private Sub GetAllPatientAlerts(ByVal patientId As Integer)
        Dim da As New SqlDataAdapter("SELECT a.strAlertType AS AlertType, a.dtmAlertDate AS AlertDate, u.LoginName AS EnteredByWho, a.strRemarks AS Remarks " &
                                     "FROM vAlertList a LEFT JOIN tblUser u ON u.UserId = a.intAddedBy " &
                                     "WHERE a.intAlertType IN (2, 3) AND a.intPatientID = @PatientID AND a.bitActive = 1", gConnection)
        da.SelectCommand.Parameters.AddWithValue("@PatientID", patientId)
        Dim dt As New DataTable
        Try
            da.Fill(dt)
            frmPatientAlerts.gcPatientAlerts.DataSource = dt
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

#End Region

#Region "Patient panel"

    ' An appointment must be under the scheduler menu.
    Private Function fcheckclick() As Boolean
        Return AppointmentID > 0
    End Function

    ' Scanning needs the images folder of the program options.
    Private Function ScanValid() As Boolean
        Dim options As New clsProgramOptions
        options.GetProgramOptions()
        If options.ImagesPath <> "" Then Return True
        MsgBox("Please set the images folder in the program options.", MsgBoxStyle.Exclamation)
        Return False
    End Function

    ' The patient's e-mail, when given, must be a valid address (or list of addresses).
    Private Function EmailValid() As Boolean
        If Trim(txtEmail.Text) = "" OrElse ValidateEmailList(Trim(txtEmail.Text)) Then Return True
        MsgBox("The e-mail address is not valid.", MsgBoxStyle.Exclamation)
        Return False
    End Function

    ' The cities of the zip code into the city list, and its state into the state box.
    Private Sub FillCityState(ByVal cboCity As ComboBox, ByVal txtState As TextBox, ByVal zipCode As String)
        Dim cmd As New SqlCommand("SELECT City, State FROM CityStateZip WHERE ZipCode = @ZipCode", gConnection)
        cmd.Parameters.AddWithValue("@ZipCode", zipCode)
        cboCity.Items.Clear()
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            Dim dr As SqlDataReader = cmd.ExecuteReader()
            While dr.Read()
                cboCity.Items.Add("" & dr(0).ToString)
                txtState.Text = "" & dr(1).ToString
            End While
            dr.Close()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        gConnection.Close()
    End Sub

    Private Function GetComments() As String
        Return Trim(txtComments.Text)
    End Function

    ' The full name of the user with this login.
    Private Function GetUserName(ByVal loginName As String) As String
        Return "" & QueryValue("SELECT FirstName + ' ' + LastName FROM tblUser WHERE LoginName = @LoginName", "@LoginName", loginName)
    End Function

    ' The patients (ID, name), as GetPatients lists them, added to the list.
    Private Sub FillInIDCombo(ByVal cbo As ComboBox, ByVal tableName As String, ByVal userId As Long)
        Dim cmd As New SqlCommand("GetPatients", gConnection) With {.CommandType = CommandType.StoredProcedure}
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            Dim dr As SqlDataReader = cmd.ExecuteReader()
            While dr.Read()
                If Not dr.IsDBNull(0) Then cbo.Items.Add(New Combo_Item(CLng(dr.GetValue(0)), "" & dr(1).ToString))
            End While
            dr.Close()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        gConnection.Close()
    End Sub

    ' The clinicians (providers) into cmbList.
    Private Sub PopulatePatientList()
        Dim cmd As New SqlCommand("SELECT ProviderID, Provider FROM providers WHERE Disabled = 0 ORDER BY Provider", gConnection)
        cmbList.Items.Clear()
        If gConnection.State = ConnectionState.Closed Then gConnection.Open()
        Try
            Dim dr As SqlDataReader = cmd.ExecuteReader()
            While dr.Read()
                cmbList.Items.Add(New Combo_Item(CLng(dr.GetValue(0)), "" & dr(1).ToString))
            End While
            dr.Close()
        Finally
            gConnection.Close()
        End Try
    End Sub

    ' The selected patient's procedures into the page's list.
    Private Sub PopulateComboFromDatabase(ByVal page As TabPage, ByVal cbo As ComboBox)
        Dim cmd As New SqlCommand("SELECT ProcedureID, ProcedureDate, ProcedureName FROM Procedures WHERE PatientID = @PatientID ORDER BY ProcedureDate DESC", gConnection)
        cmd.Parameters.AddWithValue("@PatientID", If(cboPatient.SelectedItem Is Nothing, 0, CType(cboPatient.SelectedItem, Combo_Item).Item_Value))
        cbo.Items.Clear()
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            Dim dr As SqlDataReader = cmd.ExecuteReader()
            While dr.Read()
                cbo.Items.Add(New Combo_Item(CLng(dr.GetValue(0)), Format(dr.GetDateTime(1), "d") & " " & dr(2).ToString))
            End While
            dr.Close()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        gConnection.Close()
    End Sub

    ' The page shows the entry chosen in its list.
    Private Sub PopulatePatientPage(ByVal cbo As ComboBox, ByVal page As TabPage)
        page.Text = cbo.Text
    End Sub

    ' Prints the named page as it shows on screen.
    Private Sub PrintPatientPage(ByVal pageName As String)
        Dim found() As Control = Me.Controls.Find(pageName, True)
        If found.Length = 0 Then Exit Sub
        Dim page As Control = found(0)
        Using doc As New Drawing.Printing.PrintDocument
            AddHandler doc.PrintPage, Sub(s As Object, ev As Drawing.Printing.PrintPageEventArgs)
                                          Using bmp As New Bitmap(page.Width, page.Height)
                                              page.DrawToBitmap(bmp, New Rectangle(0, 0, page.Width, page.Height))
                                              ev.Graphics.DrawImage(bmp, ev.MarginBounds.Location)
                                          End Using
                                      End Sub
            Try
                doc.Print()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try
        End Using
    End Sub

    ' Closes the rich-text notes editor.
    Private Sub CloseRichTextEditors()
        For Each frm As Form In My.Application.OpenForms.OfType(Of frmNotesBasic)().ToArray()
            frm.Close()
        Next
    End Sub

    ' Escape puts back the text the field had when it was entered.
    Private Sub TextKeyDown(ByVal txt As TextBox, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Escape Then txt.Text = mDataCenter.p_TextCityCounty
    End Sub

    ' Opens the activation window from within the program, where the licences are checked and
    ' activated.
    Private Sub CheckLicencesAndActivate(ByVal pageName As String)
        gblnExternalStart = True
        frmActivateSoftware.ShowDialog()
    End Sub

    ' The product search has no product (drug) table to search in the database; the Go button does
    ' nothing.
    Private Sub cmdGo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdGo.Click
    End Sub

#End Region

#Region "Used by other parts of the program"

    ' Column names of the appointment rows the scheduler is bound to (clsAppointment).
    Friend Class AppointmentColumns
        Public Const UniqueID As String = "UniqueID"
        Public Const UserId As String = "UserId"
        Public Const ResourceId As String = "ResourceID"
        Public Const DateEntered As String = "DateEntered"
        Public Const Transportation As String = "Transportation"
        Public Const TransportationAddress As String = "TransportationAddress"
        Public Const Label As String = "Label"
        Public Const Status As String = "Status"
        Public Const Description As String = "Description"
    End Class

    ' The note editor of the patient panel; clsImages lists a note's images in its tree, tlMain.
    Friend Class NoteEditor
        Public ThisNote As NoteEditor
        Public myTree As DevExpress.XtraTreeList.TreeList
    End Class

    Friend ReadOnly Property myEdit As NoteEditor
        Get
            Dim editor As New NoteEditor With {.myTree = tlMain}
            editor.ThisNote = editor
            Return editor
        End Get
    End Property

#End Region

#Region "Helpers the parts name"

    ' A name with each word capitalised.
    Private NotInheritable Class Patient
        Public Shared Function CapitalizeName(ByVal name As String) As String
            Return StrConv(Trim(name), VbStrConv.ProperCase)
        End Function
    End Class

    ' A form is filed only under a name; without one the user is told and sent to the field.
    Private NotInheritable Class clsDL
        Public Shared Function VerifyOfficeLink(ByVal txt As TextBox, ByVal message As String) As Boolean
            If Trim(txt.Text) <> "" Then Return True
            MsgBox(message, MsgBoxStyle.Exclamation)
            txt.Focus()
            Return False
        End Function
    End Class

    ' The marker text the error provider shows beside a field.
    Private NotInheritable Class clsAlert
        Public Enum AlertEnum
            InvalidInput
        End Enum
    End Class

    Private NotInheritable Class strAlert
        Public Shared Function AlertBox(ByVal alert As clsAlert.AlertEnum) As String
            Return "Invalid input."
        End Function
    End Class

    ' An account number keeps only its letters and digits.
    Private NotInheritable Class InputValidator
        Public Shared Function ValidAccountvb(ByVal text As String) As String
            Return New String(("" & text).Where(Function(c) Char.IsLetterOrDigit(c)).ToArray())
        End Function
    End Class

    ' The name of a province code (the code itself when it is none of them).
    Private NotInheritable Class Front_End_Utilities
        Public Shared Function GetProvinceName(ByVal code As String) As String
            For Each pair As String In ("AB=Alberta|BC=British Columbia|MB=Manitoba|NB=New Brunswick|NL=Newfoundland and Labrador|NS=Nova Scotia|" &
                                        "NT=Northwest Territories|NU=Nunavut|ON=Ontario|PE=Prince Edward Island|QC=Quebec|SK=Saskatchewan|YT=Yukon").Split("|"c)
                If String.Equals(pair.Substring(0, 2), Trim(code), StringComparison.OrdinalIgnoreCase) Then Return pair.Substring(3)
            Next
            Return code
        End Function
    End Class

    ' The text of the city or state field when it got the focus, which Escape puts back.
    Private NotInheritable Class mDataCenter
        Public Shared p_TextCityCounty As String = ""
    End Class

    ' The appearance settings: the theme colour chosen and the theme editor.
    Private NotInheritable Class clsOSSMUtils
        Public Shared CurrentThemeColor As String = ""
        ' Purpose not recoverable from the callers (no one reads a screenshot); left without effect.
        Public Shared Sub TakeApplicationScreenShot()
        End Sub
        Public Shared Sub ShowAppearanceSettings(ByVal owner As Form)
            frmStyleEditor.ShowDialog(owner)
        End Sub
    End Class

    ' The practice's name without spaces, and a patient's folder under the notes folder.
    Private NotInheritable Class modUtilities
        Public Shared Function RetrieveShortPracticeName() As String
            Dim company As New clsCompany
            company.GetCompanyInfo()
            Return Replace("" & company.CompanyName, " ", "")
        End Function
        Public Shared Function FormatPatientID(ByVal patientId As Integer) As String
            Return patientId & "\"
        End Function
    End Class

    ' Recolours the form from the colour scheme of the skin just chosen.
    Private Sub OptimizeDevXColors(ByVal frm As Form)
        ColorScheme = DefaultLookAndFeel1.LookAndFeel.SkinName
        LoadColors()
        FormatForm(frm)
    End Sub

    ' Tells the user what was changed.
    Private Sub LogMessage(ByVal message As String)
        MsgBox(message, MsgBoxStyle.Information, gs_AppName)
    End Sub

    ' Purpose not recoverable from the callers; left without effect.
    Private Sub gs_GetResult()
    End Sub

#End Region

#Region "Other"

    ' Purpose not recoverable from the callers (no files, office filing or signature control are
    ' named); left without effect.
    Private Sub LoadAllFiles()
    End Sub

    Private Sub OutOfOffice(ByVal formType As String)
    End Sub

    Private Sub LoadSignature(ByVal signCode As String, ByVal signPath As String, ByVal signNo As Long)
    End Sub

#End Region

End Class

Namespace My
    Partial Friend NotInheritable Class MySettings
        ' The skin frmMain keeps for the user (SetUserOverride).
        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property DXSkinManagerSkinsCode() As String
            Get
                Return CType(Me("DXSkinManagerSkinsCode"), String)
            End Get
            Set(ByVal value As String)
                Me("DXSkinManagerSkinsCode") = value
            End Set
        End Property
    End Class
End Namespace
