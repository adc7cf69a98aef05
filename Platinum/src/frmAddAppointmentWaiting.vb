' Books a patient from the waiting list into the Scheduler table at a date and time chosen on this
' form, then optionally deletes the waiting-list entry. On load, the minute choices are built from
' the main scheduler's time scale; on update, the chosen date, hour, minute and AM/PM are combined
' into a start time, and a length looked up by appointment type gives the end time. The slot must
' fall inside the program's grid start and end times before the row is inserted. Every database
' step shares the global connection gConnection, opening it when needed and closing it afterwards,
' and a wait box stays up while the work runs.
Imports System.Data.SqlClient

Public Class frmAddAppointmentWaiting

    ''' <summary>
    ''' Minutes per slot on the main scheduler's work-week time scale, read on load; it decides
    ''' which minute values the minute combo offers.
    ''' </summary>
    Dim _StartTime As Short 'short
    ' Options for the text published with the booking; none is switched on.
    Private IncludeHeader, IncludeLocation, IncludeContact As Boolean
    ''' <summary>
    ''' TextHeader is what gets prepended to the published text when the header option is on;
    ''' _PreviousApptWarnings is written to the PreviousApptWarning column as it stands.
    ''' </summary>
    Private TextHeader As String = "", _PreviousApptWarnings As String = ""
    ''' <summary>
    ''' Set to True only while the main form refreshes its scheduler data after an insert, then
    ''' reset to False.
    ''' </summary>
    Private ScheduleCheck As Boolean

    ''' <summary>
    ''' Returns the header text unchanged; it is the one place the header enters the published text.
    ''' </summary>
    Private Function ReturnTextHeader(ByVal strHeader As String) As String
        Return strHeader
    End Function
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub


    Private Sub frmAddAppointmentWaiting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The minute list below has entries only for scales of 5, 10, 15, 20, 30 or 60 minutes;
        ' any other scale leaves it empty, and the update then stops at its blank-minute check.
        _StartTime = CType(frmMain.SchedulerControl1.WorkWeekView.TimeScale.Minutes, Short)

        'clear combos
        Me.cboMinute.Properties.Items.Clear()
        ' Hour, minute and AM/PM are cleared so that nothing is preselected and the user must pick
        ' every part of the time.
        Me.cboHour.SelectedIndex = -1
        Me.cboMinute.SelectedIndex = -1
        Me.cboAMPM.SelectedIndex = -1
        Me.dtStart.EditValue = Nothing

        'load combo box
        Select Case _StartTime
            ' Each case lists the slot minutes from "00" in steps of the scale, for example a
            ' 15-minute scale gives 00, 15, 30 and 45.
            Case 5
                Me.cboMinute.Properties.Items.Add("00")
                Me.cboMinute.Properties.Items.Add("05")
                Me.cboMinute.Properties.Items.Add(10)
                Me.cboMinute.Properties.Items.Add(15)
                Me.cboMinute.Properties.Items.Add(20)
                Me.cboMinute.Properties.Items.Add(25)
                Me.cboMinute.Properties.Items.Add(30)
                Me.cboMinute.Properties.Items.Add(35)
                Me.cboMinute.Properties.Items.Add(40)
                Me.cboMinute.Properties.Items.Add(45)
                Me.cboMinute.Properties.Items.Add(50)
                Me.cboMinute.Properties.Items.Add(55)
            Case 10
                Me.cboMinute.Properties.Items.Add("00")
                Me.cboMinute.Properties.Items.Add(10)
                Me.cboMinute.Properties.Items.Add(20)
                Me.cboMinute.Properties.Items.Add(30)
                Me.cboMinute.Properties.Items.Add(40)
                Me.cboMinute.Properties.Items.Add(50)
            Case 15
                Me.cboMinute.Properties.Items.Add("00")
                Me.cboMinute.Properties.Items.Add(15)
                Me.cboMinute.Properties.Items.Add(30)
                Me.cboMinute.Properties.Items.Add(45)
            Case 20
                Me.cboMinute.Properties.Items.Add("00")
                Me.cboMinute.Properties.Items.Add(20)
                Me.cboMinute.Properties.Items.Add(40)
            Case 30
                Me.cboMinute.Properties.Items.Add("00")
                Me.cboMinute.Properties.Items.Add(30)
            Case 60
                Me.cboMinute.Properties.Items.Add("00")
        End Select

    End Sub

    ''' <summary>
    ''' Validates the chosen slot, builds the start and end times, checks them against office hours,
    ''' inserts the row, refreshes the main schedule and optionally removes the waiting-list entry;
    ''' any failed check simply returns with the form still open.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        'verify valid input
        'valid date
        If dtStart.DateTime = Nothing Then
            Exit Sub
        Else
            If IsDate(dtStart.DateTime) = False Then Exit Sub
        End If

        'valid time
        If cboHour.Text = "" Then Exit Sub
        If cboMinute.Text = "" Then Exit Sub
        If cboAMPM.Text = "" Then Exit Sub

        Dim ApptStartDateTime As Date
        Dim ApptEndDateTime As Date

        'get the complete start datetime
        ApptStartDateTime = dtStart.DateTime.Date
        Dim Time1 As String = " " & cboHour.Text & ":" & cboMinute.Text & " " & cboAMPM.Text
        ' The Date is turned into text, the time text is appended and the result is read back as a
        ' Date, for example the chosen day plus " 9:30 AM" gives that day at 9:30 AM.
        ApptStartDateTime = ApptStartDateTime & Time1

        'verify no past appointments
        If ApptStartDateTime < Now Then
            ' A start before the current moment is allowed only if the user answers Yes.
            If MsgBox("This appointment is scheduled at a past time." & vbCrLf & "Are you sure you want to create an appointment?", MsgBoxStyle.YesNo, "ATTENTION") = MsgBoxResult.No Then
                'they dont want to make a past appt
                Exit Sub
            End If
        End If

        'create appointment in the database
        frmMBox.Show()
        frmMBox.Refresh()

        Dim Confirmed As Integer
        Dim ApptEndTime As Date

        Dim ApptLocation As String
        Dim OrigApptInfo As String
        Dim PtCell As String
        Dim PtName As String
        Dim PatientId As Integer
        Dim AppointmentTypeId As Integer
        Dim AppointmentId As Integer
        Dim ResourceId As Integer
        Dim ApptResourceId As Integer
        Dim AMA As Boolean
        Dim Proceed As Boolean

        Dim ConfirmedBy As Integer
        Dim AppointmentColor As String
        Dim AppointmentTypeDesc As String
        Dim AppointmentResource As String
        Dim LocationId As Integer
        Dim _waitingListId As Integer

        Confirmed = 0

        'get the complete end datetime
        ApptEndDateTime = DateAdd(DateInterval.Minute, CDbl(Me.ReturnOfficeStartTime(CInt(txtAppointmentTypeId.Text))), ApptStartDateTime)
        ' Formatting to "hh:mm tt" and reading it back into a Date keeps only the time of day, so
        ' the office-hours test below compares clock times, not dates.
        ApptEndTime = ApptEndDateTime.ToString("hh:mm tt")

        AMA = False
        PtName = ""
        ApptLocation = ""
        OrigApptInfo = ""
        AppointmentId = 0
        AppointmentTypeId = CInt(txtAppointmentTypeId.Text)
        ResourceId = CInt(txtResourceId.Text)
        AppointmentResource = ""
        AppointmentTypeDesc = ""
        PatientId = CInt(txtPatientId.Text)
        Proceed = False
        ConfirmedBy = 0
        LocationId = CInt(txtLocationId.Text)
        AppointmentColor = ""
        PtCell = ""
        _waitingListId = CInt(txtWaitingListID.Text)

        Dim popts As New clsProgramOptions
        popts.GetProgramOptions()

        ' The grid start and end times are reduced to clock times the same way.
        Dim sTime As Date = popts.GridStartTime.ToString("hh:mm tt")
        Dim eTime As Date = popts.GridEndTime.ToString("hh:mm tt")
        ' The slot is rejected if it starts before the grid start or ends after the grid end, for
        ' example an 8:00 AM to 5:00 PM grid turns away a 4:30 PM start of 45 minutes, which ends
        ' at 5:15 PM.
        If CDate(Time1) < sTime Or ApptEndTime > eTime Then
            'did not schedule
            frmMBox.Close()
            MsgBox("This appointment cannot be scheduled due to program" & vbCrLf & _
                "options for office start and end times.", MsgBoxStyle.Exclamation, "ATTENTION")
        Else
            ApptResourceId = CInt(txtResourceId.Text)

            'build the info for the text publish
            Dim ApptInfo As String = ""
            Dim PS As New clsAppointment
            ' Address and phone fields are loaded through clsAppointment with the patient id.
            PS.GetAppointmentByID(PatientId)
            If IncludeHeader = True Then ApptInfo = ReturnTextHeader(TextHeader)
            'First, address
            If IncludeLocation = True Then
                If Trim(PS.Address) <> "" Then
                    ' A line break is added only when text is already present, so the header and
                    ' the address block are separated without a leading blank line.
                    If Trim(ApptInfo) <> "" Then ApptInfo = ApptInfo & vbCrLf
                    ApptInfo = ApptInfo & PS.Address & vbCrLf & PS.CityStateZip
                End If
            End If

            'Second, Contact Phone
            If IncludeContact = True Then
                ' One non-blank phone is enough to add the contact block, and then all three
                ' phones are written, blank or not, each on its own line after a "Contact Info:"
                ' heading.
                If Trim(PS.HomePhone) <> "" Or Trim(PS.CellPhone) <> "" Or Trim(PS.WorkPhone) <> "" Then
                    If Trim(ApptInfo) <> "" Then ApptInfo = ApptInfo & vbCrLf
                    ApptInfo = ApptInfo & vbCrLf & "Contact Info:" & vbCrLf & _
                    PS.HomePhone & vbCrLf & _
                    PS.CellPhone & vbCrLf & _
                    PS.WorkPhone
                End If
            End If
            ' The assembled text goes to the Res2 column, while TextPublish is written as an empty
            ' string.
            OrigApptInfo = ApptInfo
            'get the patient name
            Dim PT As New clsAppointment
            PT.GetAppointmentByID(PatientId)
            PtName = PT.LastNameFirst

            'save appointment
            Dim acmdInsert1 As New SqlCommand("INSERT INTO Scheduler " & _
                                    "([AppointmentDate]," & vbNewLine & _
                                    "[Confirmed]," & vbNewLine & _
                                    "[CheckedIn]," & vbNewLine & _
                                    "[PatientID]," & vbNewLine & _
                                    "[Appointment],[Location],[Res2]," & vbNewLine & _
                                    "[Res1Color],[Res2Color]," & vbNewLine & _
                                    "[ResourceId], " & vbNewLine & _
                                    "[ConfirmedById]," & vbNewLine & _
                                    "[AppointmentTypeId]," & vbNewLine & _
                                    "[AppointmentId]," & vbNewLine & _
                                    "[AMA]," & vbNewLine & _
                                    "[PreviousApptWarning]," & vbNewLine & _
                                    "[WaitingListId]," & vbNewLine & _
                                    "[AptNum]," & vbNewLine & _
                                    "[TextPublish]," & vbNewLine & _
                                    "[ConfirmedByUtilizer]," & vbNewLine & _
                                    "[ClickProceed]) VALUES(" & vbNewLine & _
                                    "@AppointmentDate," & vbNewLine & _
                                    "@Confirmed," & vbNewLine & _
                                    "@CheckedIn," & vbNewLine & _
                                    "@PatientID," & vbNewLine & _
                                    "@Appointment," & vbNewLine & _
                                    "@Location," & vbNewLine & _
                                    "@Res2," & vbNewLine & _
                                    "@Res1Color," & vbNewLine & _
                                    "@Res2Color," & vbNewLine & _
                                    "@ResourceId, " & vbNewLine & _
                                    "@ConfirmedById," & vbNewLine & _
                                    "@AppointmentTypeId," & vbNewLine & _
                                    "@AppointmentId," & vbNewLine & _
                                    "@AMA," & vbNewLine & _
                                    "@PreviousApptWarning," & vbNewLine & _
                                    "@WaitingListId," & vbNewLine & _
                                    "@AptNum," & vbNewLine & _
                                    "@TextPublish," & vbNewLine & _
                                    "@ConfirmedByUtilizer," & vbNewLine & _
                                    "@ClickProceed)", gConnection)
            Try
                ' The shared connection is opened only when it is not already open, and it is
                ' closed again after the insert so the next user of gConnection finds it closed.
                If gConnection.State <> ConnectionState.Open Then gConnection.Open()
                Dim prmConfirmed As SqlParameter = acmdInsert1.Parameters.AddWithValue("@Confirmed", Confirmed)
                acmdInsert1.Parameters.AddWithValue("@AppointmentDate", ApptStartDateTime)
                ' The end date and time are stored in the CheckedIn column.
                Dim prmCheckedIn As SqlParameter = acmdInsert1.Parameters.AddWithValue("@CheckedIn", ApptEndDateTime)
                Dim prmAMA As SqlParameter = acmdInsert1.Parameters.AddWithValue("@AMA", AMA)
                acmdInsert1.Parameters.AddWithValue("@Appointment", PtName)
                Dim prmLocation As SqlParameter = acmdInsert1.Parameters.AddWithValue("@Location", ApptLocation)
                Dim prmRes2 As SqlParameter = acmdInsert1.Parameters.AddWithValue("@Res2", OrigApptInfo)
                acmdInsert1.Parameters.AddWithValue("@AppointmentId", AppointmentId)
                acmdInsert1.Parameters.AddWithValue("@AppointmentTypeId", AppointmentTypeId)
                Dim prmResourceId As SqlParameter = acmdInsert1.Parameters.AddWithValue("@ResourceId", ResourceId)
                Dim prmResource As SqlParameter = acmdInsert1.Parameters.AddWithValue("@Resource", AppointmentResource)
                Dim prmAppointmentType As SqlParameter = acmdInsert1.Parameters.AddWithValue("@AppointmentType", AppointmentTypeDesc)
                Dim prmPreviousApptWarning As SqlParameter = acmdInsert1.Parameters.AddWithValue("@PreviousApptWarning", _PreviousApptWarnings)
                acmdInsert1.Parameters.AddWithValue("@PatientID", PatientId)
                Dim prmProceed As SqlParameter = acmdInsert1.Parameters.AddWithValue("@ClickProceed", Proceed)
                acmdInsert1.Parameters.AddWithValue("@ConfirmedById", ConfirmedBy)
                Dim prmLocationId As SqlParameter = acmdInsert1.Parameters.AddWithValue("@LocationId", LocationId)
                Dim prmAppointmentColor As SqlParameter = acmdInsert1.Parameters.AddWithValue("@AppointmentColor", AppointmentColor)
                Dim prmPatientCell As SqlParameter = acmdInsert1.Parameters.AddWithValue("@PatientCell", PtCell)
                ' Both colour columns start as "White", and AptNum and ConfirmedByUtilizer are
                ' written as database nulls.
                Dim prmres1color As SqlParameter = acmdInsert1.Parameters.AddWithValue("@Res1Color", "White")
                Dim prmTextPublish As SqlParameter = acmdInsert1.Parameters.AddWithValue("@TextPublish", "")
                Dim prmres2color As SqlParameter = acmdInsert1.Parameters.AddWithValue("@Res2Color", "White")
                acmdInsert1.Parameters.AddWithValue("@WaitingListId", _waitingListId)
                acmdInsert1.Parameters.AddWithValue("@AptNum", DBNull.Value)
                acmdInsert1.Parameters.AddWithValue("@ConfirmedByUtilizer", DBNull.Value)
                acmdInsert1.CommandType = CommandType.Text
                acmdInsert1.ExecuteNonQuery()
                gConnection.Close()
                acmdInsert1.Dispose()
            Catch Ex As Exception
                ' A failed insert is shown and the form stays open with the entry on the waiting
                ' list.
                gConnection.Close()
                frmMBox.Close()
                Call CreateErrorEMailMessage(Me, "btnUpdate_Click", Ex.Message, True, "")
                Exit Sub
            End Try

            'force refresh
            ScheduleCheck = True
            ' The main form reloads its scheduler data so the new row shows at once.
            frmMain.RefreshSchedulerData()
            ScheduleCheck = False
            frmMBox.Close()

            MsgBox("Appointment has been scheduled.", MsgBoxStyle.Information, "Appointment has been scheduled.")

            'REMOVE FROM WAITING LIST
            If MsgBox("Do you want to remove this appointment from the waiting list?", MsgBoxStyle.YesNo, "ATTENTION") = MsgBoxResult.Yes Then
                Dim acmdDelete As SqlCommand
                Dim sql As String

                Try
                    sql = "DELETE FROM Schedule_WaitingList WHERE WaitingListId=@WaitingListId"

                    acmdDelete = New SqlCommand(sql, gConnection)
                    acmdDelete.Parameters.AddWithValue("@WaitingListId", _waitingListId)
                    ' The connection is opened only when it is closed, matching the other database
                    ' steps.
                    If gConnection.State = ConnectionState.Closed Then
                        acmdDelete.Connection.Open()
                    End If
                    Dim _RowsAffected As Integer = acmdDelete.ExecuteNonQuery
                    gConnection.Close()

                Catch Ex As Exception
                    gConnection.Close()
                    Call CreateErrorEMailMessage(Me, Ex.StackTrace, Ex.Message, True, "")
                End Try
                ' The waiting-list report, count and caption are refreshed even when the delete
                ' threw, so they show whatever the table now holds.
                frmWaitingList.GetReport()
                Dim aCnt As Integer = frmWaitingList.GetWaitingListCount()
                frmMain.bbWaitingList.Caption = "Waiting List #: " & aCnt
                ' A non-empty list is shown in yellow under the "Broad Sheet" skin and in dark
                ' blue otherwise; an empty list goes back to white or black.
                If aCnt > 0 Then
                    If DevExpress.LookAndFeel.UserLookAndFeel.Default.SkinName = "Broad Sheet" Then
                        frmMain.bbWaitingList.Appearance.ForeColor = Color.Yellow
                    Else
                        frmMain.bbWaitingList.Appearance.ForeColor = Color.DarkBlue
                    End If
                Else
                    If DevExpress.LookAndFeel.UserLookAndFeel.Default.SkinName = "Broad Sheet" Then
                        frmMain.bbWaitingList.Appearance.ForeColor = Color.White
                    Else
                        frmMain.bbWaitingList.Appearance.ForeColor = Color.Black
                    End If
                End If
            End If
            ' The form closes only after a row has been inserted; an office-hours rejection
            ' returns with the form still open, so another time can be chosen.
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Looks up the appointment length in minutes from SYSTEM_DEFAULTS, with the appointment type
    ''' id used as the NumberID; if the query throws, the error is reported and the default 15 is
    ''' returned.
    ''' </summary>
    Private Function ReturnOfficeStartTime(ByVal AppointmentTypeId As Integer) As Object
        Dim ReturnValue As Object = 15
        Dim mySql As String = "SELECT NumberValue FROM SYSTEM_DEFAULTS WHERE NumberID =@NumberID"
        Try
            'create a new sql command
            Dim cmdData As New SqlCommand(mySql, gConnection)
            cmdData.CommandType = CommandType.Text
            cmdData.Parameters.AddWithValue("@NumberID", AppointmentTypeId)
            'do the command

            If gConnection.State = ConnectionState.Closed Then
                cmdData.Connection.Open()
            End If

            ' ExecuteScalar returns the first column of the first row, or Nothing when no row
            ' matches; the caller turns Nothing into zero minutes.
            ReturnValue = cmdData.ExecuteScalar
            'no longer need it
            cmdData = Nothing
        Catch Ex As Exception
            Call CreateErrorEMailMessage(Me, Ex.StackTrace, Ex.Message, True, "")
        End Try
        ' The connection is closed after the try block, so it ends up closed whether the query
        ' worked or failed.
        gConnection.Close()
        Return ReturnValue
    End Function
End Class
