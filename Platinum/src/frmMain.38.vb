' Runs the scheduler's quick booking. A right-click on an empty slot in Month or Day view stores
' that slot's start time and resource. The popup handler then trims the built-in menu and, when a
' start is stored, shows a strip whose combo box lists appointment types. Pressing Enter there
' inserts the appointment through the AddAppt stored procedure, reloads the scheduler and may show
' a week-count warning, while Escape resets the combo. dteStartTime and InstructorID carry state
' from the click to the booking, so MouseDown must run before the menu opens, and the start is
' cleared after each booking.
Option Explicit On

Imports System.Data.SqlClient
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Tile
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.UI
Imports DevExpress.XtraEditors


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ' Settings of the quick booking: the checks made, the text the new appointment gets, the
    ' limits (in weeks, from the program's settings) and the titles of the messages.
    Private CheckDuration As Boolean = My.Settings.CheckDuration
    Private CheckWeek As Boolean = My.Settings.CheckWeek
    ''' <summary>
    ''' Starts False, and while False the description begins without the instructor's name.
    ''' </summary>
    Private ShowInstructorName As Boolean
    Private ShowAddress As Boolean = True
    Private ShowPhone As Boolean = True
    ''' <summary>
    ''' CreateApptFromContextMenu sets this True while its reset and refresh run.
    ''' </summary>
    Private GettingApts As Boolean
    Private RestartRequired As Boolean
    ''' <summary>
    ''' CreateApptFromContextMenu derives the client id from this and uses it to look up the
    ''' instructor name.
    ''' </summary>
    Private InstructorID As Integer
    Private MaxDuration As Integer = My.Settings.MaxDuration
    Private MaxWeek As Integer = My.Settings.MaxWeek
    Private Const MsgBoxTitle As String = "Platinum Scheduler"
    Private Const WeekTitle As String = "Duration"

    ''' <summary>
    ''' Length of the slot selection MouseDown makes, starting at 0.
    ''' </summary>
    Private IntervalMinutes As Integer
    ''' <summary>
    ''' Length in minutes of a quick booking; a value of 0 is replaced by 15 at booking time.
    ''' </summary>
    Private ApptDuration As Integer

    Friend WithEvents txtApptCalendar As DevExpress.XtraScheduler.UI.ResourcesPopupCheckedListBoxControl
    Friend WithEvents txtLocation As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cboApptType As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip

    Private Sub SchedulerControl1_PopupMenuShowing(ByVal sender As Object, ByVal e As PopupMenuShowingEventArgs) Handles SchedulerControl1.PopupMenuShowing
        ' A failing step is skipped, so a menu item that cannot be removed does not stop the rest
        ' of the handler.
        On Error Resume Next

        ' Cleared first so a strip attached by an earlier popup is not reused when the checks
        ' below return early or attach no strip.
        SchedulerControl1.ContextMenuStrip = Nothing

        ' Both a location and a calendar must be chosen, and calendar text equal to Example.Text
        ' counts as no calendar.
        If txtLocation.Text = "" Or txtApptCalendar.Text = Example.Text Or txtApptCalendar.Text = "" Then
            MsgBox("No Calendar is selected. Try Selecting a Calendar from the drop-down list.", MsgBoxStyle.Exclamation, MsgBoxTitle)
            SchedulerControl1.ContextMenuStrip = Nothing
            Exit Sub
        End If

        If e.Menu.Id = SchedulerMenuItemId.DefaultMenu Then
            e.Menu.RemoveMenuItem(SchedulerMenuItemId.NewAllDayEvent)
            e.Menu.RemoveMenuItem(SchedulerMenuItemId.GotoToday)
            e.Menu.RemoveMenuItem(SchedulerMenuItemId.AppointmentMenu)
            e.Menu.RemoveMenuItem(SchedulerMenuItemId.GotoDate)
            e.Menu.RemoveMenuItem(SchedulerMenuItemId.NewRecurringEvent)
            e.Menu.RemoveMenuItem(SchedulerMenuItemId.NewAppointment)
            e.Menu.RemoveMenuItem(SchedulerMenuItemId.SwitchToDayView)
            e.Menu.RemoveMenuItem(SchedulerMenuItemId.NewRecurringAppointment)
            ' The literal equals the value a Date gets from Nothing, so the quick-booking strip is
            ' attached only after MouseDown has stored a clicked start; after a booking the start
            ' is cleared and the strip is withheld until the next right-click.
            If dteStartTime <> #12:00:00 AM# Then
                SchedulerControl1.ContextMenuStrip = ContextMenuStrip1
                LoadApptTypes()
                cboApptType.SelectedText = Nothing
            Else
                SchedulerControl1.ContextMenuStrip = Nothing
            End If
        ElseIf e.Menu.Id = SchedulerMenuItemId.RulerMenu Then
            e.Menu.RemoveMenuItem(SchedulerMenuItemId.NewAppointment)
            e.Menu.RemoveMenuItem(SchedulerMenuItemId.NewAllDayEvent)
            e.Menu.RemoveMenuItem(SchedulerMenuItemId.NewRecurringAppointment)
            e.Menu.RemoveMenuItem(SchedulerMenuItemId.NewRecurringEvent)
            e.Menu.RemoveMenuItem(SchedulerMenuItemId.CustomizeTimeRuler)
            e.Menu.RemoveMenuItem(SchedulerMenuItemId.SwitchToGroupByNone)
            e.Menu.RemoveMenuItem(SchedulerMenuItemId.SwitchToDayView)
            SchedulerControl1.ContextMenuStrip = Nothing
        ElseIf e.Menu.Id = SchedulerMenuItemId.AppointmentMenu Then
            e.Menu.RemoveMenuItem(SchedulerMenuItemId.LabelSubMenu)
            e.Menu.RemoveMenuItem(SchedulerMenuItemId.OpenAppointment)
            e.Menu.RemoveMenuItem(SchedulerMenuItemId.StatusSubMenu)
            e.Menu.RemoveMenuItem(SchedulerMenuItemId.DeleteAppointment)
            e.Menu.RemoveMenuItem(SchedulerMenuItemId.DefaultMenu)
            ' Right-clicking an existing appointment gets the appointment strip instead of the
            ' quick-booking one.
            SchedulerControl1.ContextMenuStrip = menustripAppts
        Else
            ' Any other menu loses its drag items and gets no custom strip.
            e.Menu.RemoveMenuItem(SchedulerMenuItemId.AppointmentDragMenu)
            e.Menu.RemoveMenuItem(SchedulerMenuItemId.AppointmentDragCopy)
            e.Menu.RemoveMenuItem(SchedulerMenuItemId.AppointmentDragCancel)
            e.Menu.RemoveMenuItem(SchedulerMenuItemId.AppointmentDragMove)
            e.Menu.RemoveMenuItem(SchedulerMenuItemId.Custom)
            SchedulerControl1.ContextMenuStrip = Nothing
        End If
    End Sub
    Public Sub SchedulerControl1_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles SchedulerControl1.MouseDown
        'Selects the clicked time slot on right-click, even if user only single-clicks. No need for them to click and drag.
        Dim _ClsAppt As clsAppointment
        Dim _Interval As TimeInterval
        Dim _Resource As Resource
        Try
            If e.Button = Windows.Forms.MouseButtons.Right Then
                ' The view is matched by its ToString text, so only Month and Day views take part,
                ' and a right-click in any other view selects nothing.
                Select Case SchedulerControl1.ActiveView.ToString
                    Case "DevExpress.XtraScheduler.MonthView", "DevExpress.XtraScheduler.DayView"
                        _ClsAppt = New clsAppointment
                        ' Only an empty slot is handled; right-clicking an appointment leaves
                        ' dteStartTime and the selection as they were.
                        If _ClsAppt.IsAppointment(e) = False Then
                            dteStartTime = Nothing
                            dteStartTime = _ClsAppt.GetAppointmentStartTime(e)
                            _Resource = New Resource
                            _Resource = _ClsAppt.GetAppointmentResource(e)
                            ' The doctor of the clicked slot, whom the quick booking is made for.
                            InstructorID = CInt(_Resource.Id)
                            ' The selection spans IntervalMinutes from the clicked start (10:00
                            ' with 30 gives 10:00 to 10:30), which makes SelectedResource match
                            ' the resource used for InstructorID.
                            _Interval = New TimeInterval(dteStartTime, dteStartTime.AddMinutes(IntervalMinutes))
                            SchedulerControl1.ActiveView.SetSelection(_Interval, _Resource)
                        End If
                End Select
            End If
        Catch
            ' Any failure ends the handler silently, and dteStartTime may already hold the new
            ' start by then.
            Exit Sub
        End Try
    End Sub
    Private Sub cboApptType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboApptType.KeyDown
        Logout()
        If CheckActiveUser() = True Then End 'This will logout the user if needed.
        If CheckSecurityLevel() = True Then End 'This will pop-up a message and quit if security level is not correct
        RestartRequired = False
        If e.KeyCode = Keys.Enter Then
            If cboApptType.Text <> "" Then
                ' LoadApptTypes adds "<Add New>" as a plain string, not a Combo_Item, so it is
                ' handled before the cast below and opens the type editor with a placeholder name
                ' instead of booking.
                If cboApptType.Text = "<Add New>" Then
                    frmApptTypeEdit.txtApptTypeName.Text = "<New Appt Type>"
                    Dim _response As DialogResult = frmApptTypeEdit.ShowDialog()
                Else
                    ' A Combo_Item must be picked from the list; its Item_Value is the
                    ' AppointmentTypeID that LoadApptTypes stored, and this is the value
                    ' GetDuration and GetCurrentWeek receive.
                    Dim _Hour As Integer = CInt(CType(cboApptType.SelectedItem, Combo_Item).Item_Value)
                    ' Booking comes before dteStartTime is cleared because
                    ' CreateApptFromContextMenu reads the start from it.
                    CreateApptFromContextMenu()
                    ContextMenuStrip1.Close()
                    dteStartTime = Nothing
                    Dim Duration As Integer = 0
                    Dim Week As Integer = 0
                    Dim WeekMessage As String = ""
                    ' A disabled check leaves its value at 0, which still triggers a warning below
                    ' if the matching maximum is 0 or less.
                    If CheckDuration Then
                        Duration = GetDuration(_Hour)
                    End If
                    If CheckWeek Then
                        Week = GetCurrentWeek(_Hour)
                    End If

                    ' Example: MaxDuration 12 with a duration of 12 gives "Duration: 12 weeks."
                    If Duration >= MaxDuration Then
                        WeekMessage = "Duration: " & CType(Duration, Integer) & " weeks." & Chr(13)
                    End If

                    ' With MaxWeek 10 and week 11, the text gains "Week 11 of Duration" after a
                    ' duration line, or reads "Duration: 11 of Duration" on its own; Chr(13) ends
                    ' each line.
                    If Week >= MaxWeek Then
                        If WeekMessage <> "" Then
                            WeekMessage = WeekMessage & "Week " & CType(Week, Integer) & " of Duration" & Chr(13)
                        Else
                            WeekMessage = "Duration: " & CType(Week, Integer) & " of Duration" & Chr(13)
                        End If
                    End If

                    If WeekMessage <> "" Then
                        MsgBox(WeekMessage, MsgBoxStyle.Exclamation, WeekTitle)
                    End If
                End If
            Else
                MsgBox("Please select an Appointment Type." + Chr(13) + "If needed, please add a new Appointment Type or Edit an existing one.", MsgBoxStyle.Exclamation, MsgBoxTitle)
                Exit Sub
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            ' Index 0 is the alphabetically first type, because "<Add New>" is always appended
            ' last.
            cboApptType.SelectedIndex = 0
            ContextMenuStrip1.Close()
        End If
    End Sub

    ' The appointment types the quick booking offers, then "<Add New>".
    Private Sub LoadApptTypes()
        ' Sorted by name, which is why index 0 of the combo is the first type alphabetically.
        Dim cmd As New SqlCommand("SELECT AppointmentTypeID, AppointmentType FROM AppointmentTypes ORDER BY AppointmentType", gConnection)
        cboApptType.Items.Clear()
        Try
            ' Opened only if closed; the Close after the Try runs even when the read fails.
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            Dim dr As SqlDataReader = cmd.ExecuteReader()
            While dr.Read()
                ' The ID becomes the item's Item_Value and the name its shown text.
                cboApptType.Items.Add(New Combo_Item(CLng(dr.GetValue(0)), dr.GetString(1)))
            End While
            dr.Close()
        Catch ex As Exception
            ' A failed query is reported, and the list keeps only the rows read before the
            ' failure.
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        gConnection.Close()
        ' Added after the Try, so the add-new entry is present even when the query fails.
        cboApptType.Items.Add("<Add New>")
    End Sub

    Private Sub ContextMenuStrip1_Click(sender As Object, e As EventArgs) Handles ContextMenuStrip1.Click
        ' Moving focus to the combo lets its KeyDown handler receive Enter and Escape.
        cboApptType.Focus()
    End Sub

    Private Sub CreateApptFromContextMenu()
        Dim _Status As Integer = 0
        Dim _AllDay As Boolean = False
        Dim _LastNameFirst As String = ""
        Dim _ApptLocation As String = ""
        Dim _Address As String = ""
        Dim _Label As Integer = 0
        ' The client id sent to AddAppt is InstructorID minus one, so resource 5 gives 4.
        Dim _Client As Integer = InstructorID - 1
        Dim _Resource As Integer = CInt(SchedulerControl1.SelectedResource.Id)
        Dim _Attendees As String = ""
        Dim _SynchID As String = ""
        Dim _ApptType As Integer = CInt(CType(cboApptType.SelectedItem, Combo_Item).Item_Value)
        Dim _Recurring As Boolean = False
        Dim _Duration As Integer = 0
        ' An item must be picked in txtLocation; its value is sent as @apptInstructorId.
        Dim _Location As Integer = CInt(CType(txtLocation.SelectedItem, Combo_Item).Item_Value)
        Dim _RecurrenceInfo As String = ""
        Dim _ReminderInfo As String = ""
        Dim _ResourceID As Integer = CInt(SchedulerControl1.SelectedResource.Id)
        Dim _Description As String = ""
        Dim ClientObject As New clsAppointment
        ' Loads the record for the chosen type ID, and its address and phone fields feed the
        ' description.
        ClientObject.GetAppointmentByID(_ApptType)
        If ShowInstructorName Then _Description = GetInstructorName(InstructorID)
        If ShowAddress Then
            If Trim(ClientObject.Address) <> "" Then
                If Trim(_Description) <> "" Then _Description &= ""
                ' Parts are appended with no separator between them, so the address and city line
                ' run together in one string, as the phones do below.
                _Description = _Description & ClientObject.Address & "" & ClientObject.CityStateZip
            End If
        End If
        If ShowPhone Then
            If Trim(ClientObject.HomePhone) <> "" Or Trim(ClientObject.CellPhone) <> "" Or Trim(ClientObject.WorkPhone) <> "" Then
                If Trim(_Description) <> "" Then _Description &= ""
                _Description = _Description & "" & ClientObject.HomePhone & "" & ClientObject.CellPhone & "" & ClientObject.WorkPhone
            End If
        End If
        ' The built description is what gets stored as the appointment's address.
        _Address = _Description
        ' The default stays in the field, so later bookings keep 15 minutes. Example: a 9:00 start
        ' with ApptDuration 0 gives an end of 9:15.
        If ApptDuration = 0 Then ApptDuration = 15
        Dim _ApptDate As Date = DateAdd(DateInterval.Minute, ApptDuration, dteStartTime)
        Dim AppointmentObject As New clsAppointment
        ' A second lookup on the same ID supplies the subject text.
        AppointmentObject.GetAppointmentByID(_ApptType)
        _LastNameFirst = AppointmentObject.LastNameFirst
        ' Runs on SQLConn, a different connection from the gConnection that LoadApptTypes uses.
        Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("AddAppt", SQLConn)
        Try
            If SQLConn.State <> ConnectionState.Open Then SQLConn.Open()
            cmd.Parameters.AddWithValue("@apptStatus", _Status)
            cmd.Parameters.AddWithValue("@apptStartDateTime", dteStartTime)
            cmd.Parameters.AddWithValue("@apptEndDateTime", _ApptDate)
            cmd.Parameters.AddWithValue("@apptAllDay", _AllDay)
            cmd.Parameters.AddWithValue("@apptSubject", _LastNameFirst)
            cmd.Parameters.AddWithValue("@apptLocation", _ApptLocation)
            cmd.Parameters.AddWithValue("@apptAddress", _Address)
            cmd.Parameters.AddWithValue("@apptLabel", _Label)
            cmd.Parameters.AddWithValue("@apptClientID", _Client)
            cmd.Parameters.AddWithValue("@apptInstructorResourceID", _Resource)
            cmd.Parameters.AddWithValue("@apptResource", _Attendees)
            cmd.Parameters.AddWithValue("@apptSynchID", _SynchID)
            cmd.Parameters.AddWithValue("@CreatedBy", gLoginID)
            cmd.Parameters.AddWithValue("@apptAppointmentTypeID", _ApptType)
            cmd.Parameters.AddWithValue("@apptRecurring", _Recurring)
            cmd.Parameters.AddWithValue("@Duration", _Duration) 'Week Duration
            cmd.Parameters.AddWithValue("@apptInstructorId", _Location)
            cmd.Parameters.AddWithValue("@apptRecurrenceInfo", _RecurrenceInfo)
            cmd.Parameters.AddWithValue("@apptReminderInfo", _ReminderInfo)
            ' The creation and modification fields are sent as empty strings.
            cmd.Parameters.AddWithValue("@DateCreated", "")
            cmd.Parameters.AddWithValue("@ModifiedBy", "")
            cmd.Parameters.AddWithValue("@DateModified", "")
            cmd.CommandType = CommandType.StoredProcedure
            Dim iReturnValue As Integer = cmd.ExecuteNonQuery()
            SQLConn.Close()
            cmd.Dispose()
        Catch ex As System.Exception
            ' A failure is reported and the steps below still run, so the combo and the scheduler
            ' are reset whether or not the insert succeeded.
            CreateErrorEMailMessage(Me, "Error accessing Database.", ex.Message, True, "")
        End Try
        cboApptType.SelectedIndex = 0
        GettingApts = True
        'This should prevent the form from trying to open each times the calendar is reset.
        ResetSchedulerCalendar()
        RefreshSchedulerData()
        GettingApts = False
    End Sub
End Class
