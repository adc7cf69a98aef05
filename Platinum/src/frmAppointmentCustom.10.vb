Imports DevExpress.XtraScheduler

Partial Public Class frmAppointmentCustom
    Inherits System.Windows.Forms.Form

#Region "Form state"
    Private blnAppOpen, blnFindPatient, blnReadOnly, blnAddFromInterval, blnUseRecurrYear As Boolean
    Private blnLabelInDescription, homecare, HC_Use_Phone_Numbers As Boolean
    Private blnIsRepeatingAppointment, blnIsConnected, blnIsConnectedLocation, blnMobileError, blnRecurrenceChanged As Boolean
    ' One-based, so 1 selects the first label for a new appointment.
    Private intDefaultLabelIndex As Integer = 1
    ' No limit applies until a mobile connection sets one.
    Private intMaxLimitMobile As Integer = Integer.MaxValue
    Private intMaxLimitMobileLocation As Integer = Integer.MaxValue
    Private CurrentColorIndexStatus, CurrentColorIndexType As Integer
    Private strRecurrSelection, strRecurrColor, strAddress, strSQL, strCellphone, strEndTime As String
    Private cRecurrenceStartDate, cRecurrenceEndDate, cUpdateStartDate, cUpdateEndDate As String
    ' The alert statements are not in the source.
    Private Const cDelAppointmentAlerts As String = "", cUpdateAlerts As String = "", cClearAlerts As String = ""
    Private Const cSELECTCountAlertId As String = "", cSelectAppointmentAlertId As String = ""
#End Region

#Region "Lists"
    ''' <summary>
    ''' Fills the patient list with every active patient, last name first.
    ''' </summary>
    Private Sub PopulateComboBox()
        Dim cmd As New SqlClient.SqlCommand("SELECT PatientID, LastName + ', ' + FirstName FROM Patient WHERE Active = 1 ORDER BY LastName, FirstName", gConnection)
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            Using rdr As SqlClient.SqlDataReader = cmd.ExecuteReader()
                While rdr.Read()
                    Me.cmbLocation.Items.Add(New Combo_Item(rdr.GetValue(0), "" & rdr.GetValue(1).ToString()))
                End While
            End Using
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        gConnection.Close()
    End Sub

    Private Sub cbeStatus_SelectedValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbeStatus.SelectedValueChanged
        UpdateControllerStatus()
    End Sub
#End Region

#Region "Saved appointment"
    Private Sub RefreshScheduler()
        Me.scheduler.Refresh()
    End Sub

    ''' <summary>
    ''' The id the storage gave the saved appointment; 0 while it has none yet.
    ''' </summary>
    Private Function GetDisplayedAppointmentId() As Integer
        Dim id As Object = Me.controller.SourceAppointment.Id
        If id Is Nothing OrElse IsDBNull(id) OrElse Not IsNumeric(id) Then Return 0
        Return Math.Max(0, CInt(id))
    End Function

    ''' <summary>
    ''' The newest appointment of the patient in the database.
    ''' </summary>
    Private Function GetAppointment() As Integer
        Return ApptScalar("SELECT MAX(UniqueID) FROM Appointments WHERE PatientId = @PatientId", Me.controller.PatientId, 0)
    End Function

    Private Function GetAppointmentCounter(ByVal intPatientId As Integer) As Integer
        Return ApptScalar("SELECT COUNT(*) FROM Appointments WHERE PatientId = @PatientId", intPatientId, 0)
    End Function

    Private Function GetAppointmentLocationCounter(ByVal intPatientId As Integer) As Integer
        Return ApptScalar("SELECT COUNT(*) FROM Appointments WHERE PatientId = @PatientId AND LocationId = @LocationId", intPatientId, Me.controller.LocationId)
    End Function

    ''' <summary>
    ''' A new series id, one above the highest one booked.
    ''' </summary>
    Private Function GetRecurrencePatterId() As Integer
        Return ApptScalar("SELECT MAX(RecurrenceId) FROM Appointments", 0, 0) + 1
    End Function

    Private Function ApptScalar(ByVal strSql As String, ByVal intPatientId As Integer, ByVal intLocationId As Integer) As Integer
        Dim cmd As New SqlClient.SqlCommand(strSql, gConnection)
        cmd.Parameters.AddWithValue("@PatientId", intPatientId)
        cmd.Parameters.AddWithValue("@LocationId", intLocationId)
        Dim result As Object = Nothing
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            result = cmd.ExecuteScalar()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        gConnection.Close()
        If result Is Nothing OrElse IsDBNull(result) Then Return 0
        Return CInt(result)
    End Function

    ''' <summary>
    ''' With the e-mail reminder ticked, the appointment goes on the patients' e-mail reminder list
    ''' under the patient's name and the calendar's doctor (as spSelEmailAppts reads them), and its
    ''' confirmation is mailed to the patient through the server of the e-mail options.
    ''' </summary>
    Private Sub SendAppointmentNotifs(ByVal blnSend As Boolean, ByVal intAppointmentId As Integer)
        If Not blnSend OrElse intAppointmentId = 0 Then Exit Sub
        Dim cmd As New SqlClient.SqlCommand("INSERT INTO tblAppointments (FldPatientID, FldAppointmentDate, FldPatientName, FldEmail, FldProvider) " &
            "SELECT a.PatientId, a.StartDate, ISNULL(p.FirstName, '') + ' ' + ISNULL(p.LastName, ''), p.Email, r.Provider FROM Appointments a INNER JOIN Patient p ON p.PatientID = a.PatientId " &
            "LEFT JOIN tblProvidersTemp r ON r.ProviderId = a.ResourceID WHERE a.UniqueID = @UniqueID", gConnection)
        cmd.Parameters.AddWithValue("@UniqueID", intAppointmentId)
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        gConnection.Close()

        Dim objAppointment As New clsAppointment
        objAppointment.GetAppointmentByUniqueID(intAppointmentId)
        Dim options As New clsEmailOptions
        options.GetEmailOptions()
        ' The options hold server|port|username|password, as frmEmail reads them.
        Dim settings() As String = ("" & clsSecurity.DecryptString(options.EmailLicense, gEncryptionKey)).Split("|"c)
        If settings.Length < 4 OrElse Trim("" & objAppointment.Email) = "" Then Exit Sub
        Dim smtp As New OSSMTP_Plus.SMTPSession
        With smtp
            .Server = settings(0)
            .Port = CInt(settings(1))
            .Username = settings(2)
            .Password = settings(3)
            .AuthenticationType = OSSMTP_Plus.SMTPSession.authentication_type.AuthLogin
            .MailFrom = options.ReplyAddress
            .SendTo = objAppointment.Email
            .MessageSubject = options.Subject
            .MessageText = "Dear " & objAppointment.PatientName & "," & vbCrLf & options.Message & vbCrLf & vbCrLf & objAppointment.AppointmentStartDate & vbCrLf & vbCrLf & options.Signature & vbCrLf & vbCrLf & options.Disclaimer
            .SendEmail()
        End With
    End Sub

    ' The program has no SMS gateway, so the text messages have nowhere to go.
    Private Sub SendSMS(ByVal blnSend As Boolean, ByVal intAppointmentId As Integer)
    End Sub
    Private Sub SendAppointmentSMS(ByVal intAppointmentId As Integer)
    End Sub
    Private Sub SendAppointmentConfirmationSMS(ByVal intAppointmentId As Integer)
    End Sub
    Private Sub SaveAppointmentConfirmation(ByVal intAppointmentId As Integer, ByVal dtStart As Date, ByVal dtEnd As Date)
    End Sub
#End Region

#Region "Recurrence"
    ''' <summary>
    ''' The weekdays ticked on the recurrence dialog.
    ''' </summary>
    Private Function GetSelectedWeekDays() As WeekDays
        Dim rVal As WeekDays = 0
        With frmRecurrenceCustom
            If .ckSunday.Checked Then rVal = rVal Or WeekDays.Sunday
            If .ckMonday.Checked Then rVal = rVal Or WeekDays.Monday
            If .ckTuesday.Checked Then rVal = rVal Or WeekDays.Tuesday
            If .ckWednesday.Checked Then rVal = rVal Or WeekDays.Wednesday
            If .ckThursday.Checked Then rVal = rVal Or WeekDays.Thursday
            If .ckFriday.Checked Then rVal = rVal Or WeekDays.Friday
            If .ckSaturday.Checked Then rVal = rVal Or WeekDays.Saturday
        End With
        Return rVal
    End Function

    Private Function GetSelectedDays() As String
        Return CStr(CInt(GetSelectedWeekDays()))
    End Function

    ' The day lists of the recurrence dialog run: day, weekday, weekend day, then single days.
    Private Function GetWeekDays(ByVal strDay As String) As WeekDays
        Dim days() As WeekDays = {WeekDays.EveryDay, WeekDays.WorkDays, WeekDays.WeekendDays, WeekDays.Monday, WeekDays.Tuesday,
                                  WeekDays.Sunday, WeekDays.Wednesday, WeekDays.Thursday, WeekDays.Saturday, WeekDays.Friday}
        Dim i As Integer = frmRecurrenceCustom.cboFirstMonthWeek.Items.IndexOf(strDay)
        Return If(i < 0, WeekDays.EveryDay, days(i))
    End Function

    ' The week lists run first to fourth, then last, as WeekOfMonth does.
    Private Function GetWeekOfMonth(ByVal strWeek As String) As WeekOfMonth
        Return CType(frmRecurrenceCustom.cboMonth.Items.IndexOf(strWeek) + 1, WeekOfMonth)
    End Function

    Private Function GetMonth(ByVal strMonth As String) As Integer
        Return Math.Max(1, frmRecurrenceCustom.cboDaysOfWeek.Items.IndexOf(strMonth) + 1)
    End Function

    ''' <summary>
    ''' Removes the appointments of the series that start after the one being edited.
    ''' </summary>
    Private Sub DeleteRestAppointent()
        Dim rest As New List(Of Appointment)
        For Each apt As Appointment In Me.Appointments.Items
            If CInt(Val("" & apt.CustomFields("RecurrenceId"))) = Me.controller.RecurrenceId AndAlso apt.Start > Me.editedAppointment.Start Then rest.Add(apt)
        Next
        For Each apt As Appointment In rest
            Me.Appointments.Remove(apt)
        Next
    End Sub

    ' An appointment of a series is not a single one.
    Private Function StatusActive() As Boolean
        Return Me.controller.RecurrenceId <> 0
    End Function

    ' Appointments keep no holiday or recurring-year setting of their own.
    Private Function ExcludeHoliday() As Boolean
        Return False
    End Function

    Private Function RecurrYear() As Integer
        Return 0
    End Function

    Private Sub SetRecurrYear(ByVal intYear As Integer)
        strRecurrSelection = CStr(intYear)
    End Sub
#End Region

#Region "Other forms"
    ' The recurrence dialog the monthly options are set on.
    Private ReadOnly Property uMonthlyRecurring As frmRecurrenceCustom
        Get
            Return My.Forms.frmRecurrenceCustom
        End Get
    End Property

    Private Sub ShowPatientDetail()
        cboPhone_CheckedChanged(btnSearch, EventArgs.Empty)
    End Sub

    ' The appointment type sets no fields of its own.
    Private Sub AddUDF()
    End Sub
#End Region

#Region "Repeat, transportation and travel"
    ' The save reads the repeat pattern from the default frmRecurrenceCustom; its OK sets
    ' CancelButtonClicked.
    Private Sub btnRecurrence_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecurrence.Click
        frmRecurrenceCustom.CancelButtonClicked = False
        frmRecurrenceCustom.ShowDialog()
        Me.Enabled = True ' the dialog's OK only hides it, which leaves this form disabled under Mono
        blnIsRepeatingAppointment = frmRecurrenceCustom.CancelButtonClicked
    End Sub

    ' frmTransportation saves the address for the patient in its hidden txtPatientId and puts it in
    ' this form's transportation address; with no patient picked it does nothing, as the address look-ups.
    Private Sub btnGetAddress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetAddress.Click
        If txtPatient.Text = "" Then Exit Sub
        frmTransportation.txtPatientId.Text = CType(txtPatient.SelectedItem, Combo_Item).Item_Value
        frmTransportation.ShowDialog()
    End Sub

    ' frmTravelAppointment opens on this appointment's dates and times (its dates are fixed there) and
    ' hands back in Globals the range to clear for the travel; the calendar's other appointments
    ' within it are deleted.
    Private Sub btnTravel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTravel.Click
        frmTravelAppointment.dtStart.DateTime = dtDate.DateTime.Date : frmTravelAppointment.timeStart.Time = cmbStartTime.Time
        frmTravelAppointment.dtEnd.DateTime = dtDateEnd.DateTime.Date : frmTravelAppointment.timeEnd.Time = cmbEndTime.Time
        Globals.dtStart = Nothing
        frmTravelAppointment.ShowDialog()
        If Not TypeOf Globals.dtStart Is Date Then Exit Sub
        For Each apt As Appointment In Me.Appointments.Items.Where(Function(a) a IsNot Me.editedAppointment AndAlso a.Start >= CDate(Globals.dtStart) AndAlso a.End <= CDate(Globals.dtEnd)).ToList()
            Me.Appointments.Remove(apt)
        Next
    End Sub
#End Region

End Class
