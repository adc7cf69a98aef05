' Saves the appointment being edited into the main form's scheduler when Save or OK is clicked. It
' first checks that a patient is chosen and, outside the Timeline view, that the times fit the
' opening hours. It then copies the form's fields into the shared `controller` and applies them. A
' single appointment is refreshed, checked against the counter limits, notified and the form
' closed. A repeating appointment is also notified, then built as a pattern from the
' `frmRecurrenceCustom` dialog, expanded into normal appointments that share one `RecurrenceId`,
' and has its pattern text saved. The scheduler stays between `BeginUpdate` and `EndUpdate` while
' storage changes, so both exits must reach `EndUpdate`.
#Region "Imports"

Imports Platinum.clsGlobal
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.Native

#End Region

Partial Public Class frmAppointmentCustom
    Inherits Form

    Private Sub barSave_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click, btnOK.Click

        'save action

        Dim intLocationId As Integer
        Dim intRecurrenceId As Integer = 0
        Dim strRecurrencePattern As String = ""

        ' The location comes from the main form's location combo, not from this form. The cast
        ' expects its selected item to be a `Combo_Item`.
        intLocationId = CType(My.Forms.frmMain.ccLocation.SelectedItem, Combo_Item).Item_Value

        Dim dtGridStartTime As DateTime
        Dim dtGridEndTime As DateTime

        ' An empty patient box stops the save before anything is changed. Later steps cast
        ' `txtPatient.SelectedItem` to `Combo_Item` to get the patient id.
        If txtPatient.Text = "" Then
            MsgBox("Appointment needs to be attach to a patient" & vbNewLine & "Please select a patient.", MsgBoxStyle.Information, "New Appointment")
            Exit Sub
        End If

        ' The opening-hours check is skipped in the Timeline view, so appointments can be placed
        ' at any hour there.
        If My.Forms.frmMain.SchedulerControl1.ActiveViewType <> SchedulerViewType.Timeline Then
            'check if time is in between the opening times

            Dim objPrgOptions As New clsProgramOptions
            objPrgOptions.GetProgramOptions()

            ' Formatting to "hh:mm tt" and parsing back with `CDate` keeps only the time of day
            ' from the program options. The grid start and end become times with no meaningful
            ' date part.
            dtGridStartTime = CDate(objPrgOptions.GridStartTime.ToString("hh:mm tt"))
            dtGridEndTime = CDate(objPrgOptions.GridEndTime.ToString("hh:mm tt"))

            ' The save goes on only if the start is not before the grid start and the end is not
            ' after the grid end. For example, with hours 08:00–17:00, a 16:30–17:30 slot lands in
            ' the Else branch and is refused.
            If Not cmbStartTime.Time < dtGridStartTime And Not cmbEndTime.Time > dtGridEndTime Then

            Else
                MsgBox("Appointment time is outside the opening times" & vbCrLf & "Please select another time slot.", MsgBoxStyle.Exclamation, "Opening Times")
                Exit Sub

            End If

        End If

        Try

            Dim intAppointmentCounter As Integer = 0
            Dim intAppointmentLocationCounter As Integer = 0
            Dim strMessage As String = ""

            ' The wait cursor is reset to the default only on the paths that reach the end of the
            ' method or the single-appointment exit.
            Cursor.Current = Cursors.WaitCursor

            'check if appointment is repeating
            If blnIsRepeatingAppointment Then

                'repeating appointments need to be added separately

                intRecurrenceId = GetRecurrencePatterId()


            End If

            ' An unresolved conflict ends the save here, before `BeginUpdate`, so the scheduler is
            ' left untouched.
            If controller.IsConflictResolved() = False Then Exit Sub

            ' Batches every following storage change so the scheduler redraws once. `EndUpdate` is
            ' called on the single path, on the repeating path and in the Catch block.
            My.Forms.frmMain.SchedulerControl1.BeginUpdate()

            'set subject as it does not link to a field
            controller.Subject = txtSubject.Text

            ' Status and label are passed through setter methods. The repeating path later reads
            ' them back as `StatusId` and `LabelId` for each generated occurrence.
            controller.SetStatus(cmbStatus.Status)

            controller.SetLabel(cmbLabel.Label)

            controller.AllDay = chkAllDay.Checked

            'populate custom controller

            controller.DisplayStart = dtDate.DateTime.Date() + cmbStartTime.Time.TimeOfDay
            ' Start and end are rebuilt from the date part of each date editor plus the time of
            ' day from each time combo. For example, the end date editor's day plus 14:30 gives
            ' that day at 14:30, so an appointment may span several days.
            controller.DisplayEnd = dtDateEnd.DateTime.Date() + cmbEndTime.Time.TimeOfDay
            controller.Description = Trim(txtDescription.Text)
            controller.CustomName = txtAppointmentFor.Text
            controller.CustomStatus = cmbCustomStatus.Text
            controller.PatientId = CType(txtPatient.SelectedItem, Combo_Item).Item_Value
            controller.DateEntered = Now()
            controller.UserId = gLoginID
            ' `CInt` of a Boolean in Visual Basic gives -1 for True and 0 for False. A checked box
            ' is therefore stored as -1, and the same holds for `Alert` and `AlertActive`.
            controller.Transportation = CInt(cbTransportation.Checked)
            controller.TransportationAddress = txtTranspoAdd.Text
            controller.TransportationRemarks = Trim(txtTranspo.Text)
            controller.Alert = CInt(cbAlertMessage.Checked)
            controller.AlertActive = CInt(cbAlert.Checked)
            controller.AlertRemarks = Trim(txtAlertRemarks.Text)

            controller.LocationId = intLocationId
            ' `intRecurrenceId` stays 0 for a single appointment, so the controller's recurrence
            ' id is written only for repeating saves.
            If blnIsRepeatingAppointment Then
                'populate recurrence pattern id
                controller.RecurrenceId = intRecurrenceId
            End If

            'populate start date and end date
            If CDate(controller.OrigStartDate.ToString) = Date.MinValue Then
                controller.OrigStartDate = dtDate.DateTime.Date() + cmbStartTime.Time.TimeOfDay
                controller.OrigEndDate = dtDateEnd.DateTime.Date() + cmbEndTime.Time.TimeOfDay
            End If

            ' Commits the controller's values to the appointment being edited. Everything after
            ' this works on the saved appointment.
            controller.ApplyChanges()

            ' A single appointment finishes entirely inside this block and leaves through `Exit
            ' Sub`. The code after the block runs only when `blnIsRepeatingAppointment` is True.
            If blnIsRepeatingAppointment = False Then

                My.Forms.frmMain.SchedulerControl1.EndUpdate()
                RefreshScheduler()

                Cursor.Current = Cursors.Default

                ' The overall and per-location counters are queried only when their connection
                ' flags are set. Otherwise they stay 0 and cannot trigger a warning unless a limit
                ' is 0 or below.
                If blnIsConnected Then

                    intAppointmentCounter = GetAppointmentCounter(CType(txtPatient.SelectedItem, Combo_Item).Item_Value)

                End If

                If blnIsConnectedLocation Then

                    intAppointmentLocationCounter = GetAppointmentLocationCounter(CType(txtPatient.SelectedItem, Combo_Item).Item_Value)

                End If

                ' On this single-appointment path a warning fires once a counter reaches its
                ' limit. With `intMaxLimitMobile` = 10 and a counter of 10, the message is built
                ' here.
                If intAppointmentCounter >= intMaxLimitMobile Then
                    strMessage = "Total appointment counter for location is : " & intAppointmentCounter & " existing appointments."

                End If

                If intAppointmentLocationCounter >= intMaxLimitMobileLocation Then
                    ' When both limits are hit, the location line is appended under the first
                    ' message, so one box shows both counts.
                    If strMessage <> "" Then
                        strMessage = strMessage & vbCrLf & "The appointment counter for this location is : " & intAppointmentLocationCounter & " existing appointments."
                    Else
                        strMessage = "Total appointment counter for location is : " & intAppointmentLocationCounter & " existing appointments."
                    End If

                End If

                If strMessage <> "" Then MsgBox(strMessage, MsgBoxStyle.Exclamation, "Warning!")

                ' The id of the appointment shown in the scheduler is preferred, and
                ' `GetAppointment` is used only when that returns 0.
                Dim intAppointmentId As Integer = GetDisplayedAppointmentId()

                If intAppointmentId = 0 Then
                    intAppointmentId = GetAppointment()

                End If

                ' Email and SMS notifications get their checkbox states and decide for themselves
                ' whether to send.
                SendAppointmentNotifs(chkSendEmail.Checked, intAppointmentId)
                SendSMS(chbSendSMS.Checked, intAppointmentId)
                ' A non-empty `strCellphone` adds a confirmation SMS after the appointment SMS. An
                ' empty one sends only the appointment SMS.
                If strCellphone <> "" Then
                    SendAppointmentSMS(intAppointmentId)
                    SendAppointmentConfirmationSMS(intAppointmentId)
                Else
                    SendAppointmentSMS(intAppointmentId)
                End If

                ' Closing the form here means the trailing `RefreshScheduler` and cursor reset at
                ' the end of the method are not reached; both were already done above.
                Me.Close()
                Exit Sub

            End If

            ' For a repeating save, notifications go out first for the appointment the controller
            ' just applied, before any occurrences are generated.
            Dim intLastAppointmentId As Integer = GetDisplayedAppointmentId()

            If intLastAppointmentId = 0 Then
                intLastAppointmentId = GetAppointment()
            End If

            SendAppointmentNotifs(chkSendEmail.Checked, intLastAppointmentId)
            SendSMS(chbSendSMS.Checked, intLastAppointmentId)

            If strCellphone <> "" Then
                SendAppointmentSMS(intLastAppointmentId)
                SendAppointmentConfirmationSMS(intLastAppointmentId)
            Else
                SendAppointmentSMS(intLastAppointmentId)
            End If

            'create the recurrence pattern appointment
            Dim objApp As Appointment

            Dim intNewAppointmentId As Integer = 0

            ' A Pattern-type appointment is used only as a template to work out occurrences. It is
            ' removed from storage once the normal copies exist.
            objApp = New Appointment(AppointmentType.Pattern)

            Dim intResourceId As Integer = CInt(controller.ResourceId)
            Dim intEventId As Integer

            intEventId = 0

            objApp.Subject = txtSubject.Text

            objApp.Description = controller.Description
            objApp.ResourceId = controller.ResourceId

            ' The first occurrence starts on the recurrence dialog's start date at this form's
            ' start time, built by joining both texts into one string.
            objApp.Start = frmRecurrenceCustom.dteStartDate.Text & " " & cmbStartTime.Text
            ' The length is the minute difference between the two time combos. For example, 09:00
            ' to 09:45 gives 45 minutes, so `End` is `Start` plus 45 minutes.
            objApp.End = objApp.Start.AddMinutes(DateDiff(DateInterval.Minute, cmbStartTime.Time, cmbEndTime.Time))

            'check if a recurrence pattern is selected
            If frmRecurrenceCustom.optDaily.Checked Then

                'daily recurrence

                strRecurrencePattern = "daily recurrence: Appointment start every "


                ' The Daily option has three mutually exclusive sub-choices. With neither
                ' `optDailyEvery` nor `optDaily0` checked this is a plain every-day series,
                ' `optDailyEvery` means every N days, and `optDaily0` means a weekly series on
                ' chosen days.
                If frmRecurrenceCustom.optDaily.Checked And Not frmRecurrenceCustom.optDailyEvery.Checked And Not frmRecurrenceCustom.optDaily0.Checked Then
                    'Daily recurrence
                    objApp.RecurrenceInfo.Type = RecurrenceType.Daily

                    'Start in date
                    objApp.RecurrenceInfo.Start = objApp.Start

                    ' When neither end option is checked, `Range` keeps its default. Each block
                    ' below follows the same OccurrenceCount versus EndByDate choice.
                    If frmRecurrenceCustom.optEndAfter.Checked Then
                        objApp.RecurrenceInfo.Range = RecurrenceRange.OccurrenceCount

                        'End after
                        objApp.RecurrenceInfo.OccurrenceCount = CInt(frmRecurrenceCustom.seOccurrences.Text)

                        'End after (End date)

                        objApp.RecurrenceInfo.End = objApp.RecurrenceInfo.Start.AddDays(frmRecurrenceCustom.seOccurrences.Text)

                    ElseIf frmRecurrenceCustom.optEndBy.Checked Then
                        ' The end date is the recurrence start plus the whole-day gap between the
                        ' dialog's two dates. This keeps the start's time of day, so with a 10-day
                        ' gap and a 09:00 start the end is 10 days later at 09:00.
                        Dim intDays As Integer = CInt(DateDiff(DateInterval.Day, frmRecurrenceCustom.dteStartDate.DateTime, frmRecurrenceCustom.dteEndDate.DateTime))
                        objApp.RecurrenceInfo.Range = RecurrenceRange.EndByDate
                        'End after (End date)

                        objApp.RecurrenceInfo.End = objApp.RecurrenceInfo.Start.AddDays(intDays)

                    End If

                End If


                If frmRecurrenceCustom.optDaily.Checked And frmRecurrenceCustom.optDailyEvery.Checked Then
                    'daily recurrence

                    objApp.RecurrenceInfo.Type = RecurrenceType.Daily

                    'Start in date
                    objApp.RecurrenceInfo.Start = objApp.Start

                    ' `Periodicity` receives the spin editor's text, which Visual Basic converts
                    ' to a number implicitly.
                    objApp.RecurrenceInfo.Periodicity = frmRecurrenceCustom.spnDaily.Text

                    If frmRecurrenceCustom.optEndAfter.Checked Then
                        ' The end is the start plus occurrences times interval, in days. For
                        ' example, 4 occurrences every 3 days places `End` 12 days after the
                        ' start.
                        objApp.RecurrenceInfo.Range = RecurrenceRange.OccurrenceCount

                        'End after
                        objApp.RecurrenceInfo.OccurrenceCount = CInt(frmRecurrenceCustom.seOccurrences.Text)

                        'End after (End date)
                        objApp.RecurrenceInfo.End = objApp.RecurrenceInfo.Start.AddDays(frmRecurrenceCustom.seOccurrences.Text * frmRecurrenceCustom.spnDaily.Text)

                    ElseIf frmRecurrenceCustom.optEndBy.Checked Then
                        Dim intDays As Integer = CInt(DateDiff(DateInterval.Day, frmRecurrenceCustom.dteStartDate.DateTime, frmRecurrenceCustom.dteEndDate.DateTime))
                        objApp.RecurrenceInfo.Range = RecurrenceRange.EndByDate

                        'End after (End date)
                        objApp.RecurrenceInfo.End = objApp.RecurrenceInfo.Start.AddDays(intDays)
                    End If

                End If

                ' The sub-option `optDaily0` switches the type to Weekly and takes the days from
                ' `GetSelectedDays`, whose text is parsed as an integer and cast to the `WeekDays`
                ' flags.
                If frmRecurrenceCustom.optDaily.Checked And frmRecurrenceCustom.optDaily0.Checked Then
                    'weekly recurrence
                    objApp.RecurrenceInfo.Type = RecurrenceType.Weekly

                    'Start in date
                    objApp.RecurrenceInfo.Start = objApp.Start

                    If frmRecurrenceCustom.optEndAfter.Checked Then
                        objApp.RecurrenceInfo.Range = RecurrenceRange.OccurrenceCount

                        'End after
                        objApp.RecurrenceInfo.OccurrenceCount = CInt(frmRecurrenceCustom.seOccurrences.Text)

                        'End after (End date)
                        Dim oInterval As TimeInterval
                        ' `CalcPatternInterval` measures the span the pattern covers with the
                        ' fields set so far. Its end becomes the recurrence end.
                        oInterval = AppointmentCollection.CalcPatternInterval(objApp)
                        objApp.RecurrenceInfo.End = oInterval.End

                        'Recur every

                        Dim strRecurEvery As String = GetSelectedDays()

                        objApp.RecurrenceInfo.Type = RecurrenceType.Weekly
                        objApp.RecurrenceInfo.WeekDays = CType(CInt(strRecurEvery), WeekDays)

                        ' Range and count are set again after the week days, so the pattern ends
                        ' as a count-limited weekly series.
                        objApp.RecurrenceInfo.Range = RecurrenceRange.OccurrenceCount
                        objApp.RecurrenceInfo.OccurrenceCount = CInt(frmRecurrenceCustom.seOccurrences.Text)


                    ElseIf frmRecurrenceCustom.optEndBy.Checked Then

                        ' Here the end date comes straight from the dialog's end date editor,
                        ' including whatever time that editor holds.
                        objApp.RecurrenceInfo.Range = RecurrenceRange.EndByDate

                        'End after (End date)
                        objApp.RecurrenceInfo.End = frmRecurrenceCustom.dteEndDate.DateTime

                        'Recur every

                        Dim strRecurEvery As String = GetSelectedDays()
                        objApp.RecurrenceInfo.Type = RecurrenceType.Weekly
                        objApp.RecurrenceInfo.WeekDays = CType(CInt(strRecurEvery), WeekDays)

                    End If

                End If

            ElseIf frmRecurrenceCustom.optWeekly.Checked Then

                'weekly recurrence

                strRecurrencePattern = "weekly recurrence: Appointment start every "

                'Start in date
                objApp.RecurrenceInfo.Start = objApp.Start

                objApp.RecurrenceInfo.Type = RecurrenceType.Weekly
                ' Repeats every N weeks on the days returned by `GetSelectedWeekDays`. Any end
                ' choice other than "end after" falls to the end-by-date branch.
                objApp.RecurrenceInfo.Periodicity = frmRecurrenceCustom.spnTimeWeek.Text
                objApp.RecurrenceInfo.WeekDays = GetSelectedWeekDays()

                If frmRecurrenceCustom.optEndAfter.Checked Then
                    objApp.RecurrenceInfo.Range = RecurrenceRange.OccurrenceCount

                    'End after
                    objApp.RecurrenceInfo.OccurrenceCount = CInt(frmRecurrenceCustom.seOccurrences.Text)

                    'End after (End date)
                    Dim oInterval As TimeInterval
                    oInterval = AppointmentCollection.CalcPatternInterval(objApp)
                    objApp.RecurrenceInfo.End = oInterval.End

                Else
                    objApp.RecurrenceInfo.Range = RecurrenceRange.EndByDate

                    'End after (End date)
                    objApp.RecurrenceInfo.End = frmRecurrenceCustom.dteEndDate.DateTime

                End If

            ElseIf frmRecurrenceCustom.optMonthly.Checked Then

                'monthly recurrence

                strRecurrencePattern = "monthly recurrence: Appointment start every "

                objApp.RecurrenceInfo.Type = RecurrenceType.Monthly

                'Start in date
                objApp.RecurrenceInfo.Start = objApp.Start

                ' "Day N of every M months": `WeekOfMonth.None` makes the scheduler use
                ' `DayNumber` instead of a weekday position.
                If frmRecurrenceCustom.optMonthlyEvery.Checked Then
                    'On Monthday
                    objApp.RecurrenceInfo.DayNumber = CInt(frmRecurrenceCustom.spnDay.Text)
                    'Of this Month
                    objApp.RecurrenceInfo.WeekOfMonth = WeekOfMonth.None
                    'recur every periodicity
                    objApp.RecurrenceInfo.Periodicity = frmRecurrenceCustom.seMonthInterval.Text

                    If frmRecurrenceCustom.optEndAfter.Checked Then
                        objApp.RecurrenceInfo.Range = RecurrenceRange.OccurrenceCount

                        'End after
                        objApp.RecurrenceInfo.OccurrenceCount = CInt(frmRecurrenceCustom.seOccurrences.Text)

                        'End after (End date)
                        Dim oInterval As TimeInterval
                        oInterval = AppointmentCollection.CalcPatternInterval(objApp)
                        objApp.RecurrenceInfo.End = oInterval.End

                    ElseIf frmRecurrenceCustom.optEndBy.Checked Then
                        objApp.RecurrenceInfo.Range = RecurrenceRange.EndByDate

                        'End after (End date)
                        objApp.RecurrenceInfo.End = frmRecurrenceCustom.dteEndDate.DateTime

                    End If

                ElseIf frmRecurrenceCustom.optMonthly0.Checked Then
                    'recur every periodicity
                    objApp.RecurrenceInfo.Periodicity = frmRecurrenceCustom.seMonthIntervalThe.Text

                    'corresponding week and day of the month
                    objApp.RecurrenceInfo.WeekOfMonth = GetWeekOfMonth(frmRecurrenceCustom.cboMonth.Text)
                    objApp.RecurrenceInfo.WeekDays = GetWeekDays(frmRecurrenceCustom.cboFirstMonthWeek.Text)

                    If frmRecurrenceCustom.optEndAfter.Checked Then
                        objApp.RecurrenceInfo.Range = RecurrenceRange.OccurrenceCount

                        'End after
                        objApp.RecurrenceInfo.OccurrenceCount = CInt(frmRecurrenceCustom.seOccurrences.Text)

                        'End after (End date)
                        Dim oInterval As TimeInterval
                        oInterval = AppointmentCollection.CalcPatternInterval(objApp)
                        objApp.RecurrenceInfo.End = oInterval.End

                    Else
                        objApp.RecurrenceInfo.Range = RecurrenceRange.EndByDate

                        'End after (End date)
                        objApp.RecurrenceInfo.End = frmRecurrenceCustom.dteEndDate.DateTime

                    End If

                End If

            ElseIf frmRecurrenceCustom.optYearly.Checked Then

                'yearly recurrence

                strRecurrencePattern = "yearly recurrence: Appointment start every "

                objApp.RecurrenceInfo.Type = RecurrenceType.Yearly

                'Start in date
                objApp.RecurrenceInfo.Start = objApp.Start

                ' A fixed yearly date is day `spnEveryYear` of the month from `GetMonth`,
                ' repeating every single year.
                If frmRecurrenceCustom.rbYearEvery.Checked Then
                    objApp.RecurrenceInfo.Periodicity = 1
                    objApp.RecurrenceInfo.WeekOfMonth = WeekOfMonth.None
                    objApp.RecurrenceInfo.DayNumber = CInt(frmRecurrenceCustom.spnEveryYear.Text)

                    'the month should correspond to the recurrence
                    objApp.RecurrenceInfo.Month = GetMonth(frmRecurrenceCustom.cboDaysOfWeek.Text)

                    If frmRecurrenceCustom.optEndAfter.Checked Then
                        objApp.RecurrenceInfo.Range = RecurrenceRange.OccurrenceCount

                        'End after
                        objApp.RecurrenceInfo.OccurrenceCount = CInt(frmRecurrenceCustom.seOccurrences.Text)

                        'End after (End date)
                        Dim oInterval As TimeInterval
                        oInterval = AppointmentCollection.CalcPatternInterval(objApp)
                        objApp.RecurrenceInfo.End = oInterval.End

                    ElseIf frmRecurrenceCustom.optEndBy.Checked Then
                        objApp.RecurrenceInfo.Range = RecurrenceRange.EndByDate

                        'End after (End date)
                        objApp.RecurrenceInfo.End = frmRecurrenceCustom.dteEndDate.DateTime

                    End If

                ElseIf frmRecurrenceCustom.rbSpecificDateYear.Checked Then

                    'corresponding day, week and month of the year
                    objApp.RecurrenceInfo.WeekDays = GetWeekDays(frmRecurrenceCustom.cboDailyPeriod.Text)
                    ' A relative yearly date, such as an ordinal weekday of a given month,
                    ' combines the weekday, week position and month helpers.
                    objApp.RecurrenceInfo.WeekOfMonth = GetWeekOfMonth(frmRecurrenceCustom.cboRecurEveryDaily.Text)
                    objApp.RecurrenceInfo.Month = GetMonth(frmRecurrenceCustom.cboSecondMonthWeek.Text)

                    If frmRecurrenceCustom.optEndAfter.Checked Then
                        objApp.RecurrenceInfo.Range = RecurrenceRange.OccurrenceCount

                        'End after
                        objApp.RecurrenceInfo.OccurrenceCount = CInt(frmRecurrenceCustom.seOccurrences.Text)

                        'End after (End date)
                        Dim oInterval As TimeInterval
                        oInterval = AppointmentCollection.CalcPatternInterval(objApp)
                        objApp.RecurrenceInfo.End = oInterval.End

                    ElseIf frmRecurrenceCustom.optEndBy.Checked Then
                        objApp.RecurrenceInfo.Range = RecurrenceRange.EndByDate

                        'End after (End date)
                        objApp.RecurrenceInfo.End = frmRecurrenceCustom.dteEndDate.DateTime

                    End If

                End If

            End If


            'determine recurrence pattern

            My.Forms.frmMain.SchedulerStorage1.Appointments.Add(objApp)

            ' The calculator expands the pattern into concrete occurrences, using only the
            ' recurrence settings built above.
            Dim calculator As OccurrenceCalculator = OccurrenceCalculator.CreateInstance(objApp.RecurrenceInfo)

            ' The window is widened by `DateTimeHelper.DaySpan` (one day) past
            ' `RecurrenceInfo.End`, so an occurrence that starts on the end day itself is
            ' included.
            Dim appointments As AppointmentBaseCollection = calculator.CalcOccurrences(New TimeInterval(objApp.RecurrenceInfo.Start, objApp.RecurrenceInfo.End + DateTimeHelper.DaySpan), objApp)

            Dim objApp2 As Appointment = Nothing
            For ctr As Integer = 0 To appointments.Count - 1
                ' Each occurrence becomes an independent normal appointment carrying the
                ' controller's values. OrigStartDate and OrigEndDate keep that occurrence's own times.
                objApp2 = My.Forms.frmMain.SchedulerStorage1.CreateAppointment(AppointmentType.Normal)
                ' Only the time span and subject come from the calculated occurrence; every other
                ' value is copied from the controller.
                objApp2.ResourceId = controller.ResourceId
                objApp2.Subject = appointments(ctr).Subject
                objApp2.StatusId = controller.StatusId
                objApp2.LabelId = controller.LabelId
                objApp2.Description = controller.Description
                objApp2.Start = appointments(ctr).Start
                objApp2.End = appointments(ctr).End

                objApp2.CustomFields("UserId") = controller.UserId
                objApp2.CustomFields("PatientId") = controller.PatientId
                objApp2.CustomFields("DateEntered") = controller.DateEntered
                objApp2.CustomFields("Transportation") = controller.Transportation
                objApp2.CustomFields("LocationId") = controller.LocationId
                ' This path runs only when `blnIsRepeatingAppointment` is True, so every copy
                ' carries the id from `GetRecurrencePatterId`.
                objApp2.CustomFields("RecurrenceId") = intRecurrenceId
                objApp2.CustomFields("TransportationAddress") = controller.TransportationAddress
                objApp2.CustomFields("TransportationRemarks") = controller.TransportationRemarks
                objApp2.CustomFields("Alert") = controller.Alert
                objApp2.CustomFields("AlertActive") = controller.AlertActive
                objApp2.CustomFields("AlertRemarks") = controller.AlertRemarks
                objApp2.CustomFields("OrigStartDate") = appointments(ctr).Start
                objApp2.CustomFields("OrigEndDate") = appointments(ctr).End

                ' Each copy is added to storage before its id is looked up, so `GetAppointment`
                ' can return it for the per-occurrence notifications.
                My.Forms.frmMain.SchedulerStorage1.Appointments.Add(objApp2)

                intNewAppointmentId = GetDisplayedAppointmentId()
                ' The id used for notifying this occurrence comes from `GetAppointment`, replacing
                ' the value read on the line before.
                intNewAppointmentId = GetAppointment()
                SendAppointmentNotifs(chkSendEmail.Checked, intNewAppointmentId)
                SendSMS(chbSendSMS.Checked, intNewAppointmentId)

                If strCellphone <> "" Then
                    SendAppointmentSMS(intNewAppointmentId)

                    Dim datStart As Date
                    Dim datEnd As Date
                    Dim dtTime As Date
                    Dim dtTimeEnd As Date
                    ' `strCellphone` and `strEndTime` are parsed as dates. Their hour and minute
                    ' are written back into this form's time combos.
                    datStart = CDate(strCellphone)
                    datEnd = CDate(strEndTime)

                    My.Forms.frmAppointmentCustom.cmbStartTime.Time = CDate(datStart.Hour.ToString & ":" & datStart.Minute.ToString)

                    My.Forms.frmAppointmentCustom.cmbEndTime.Time = CDate(datEnd.Hour.ToString & ":" & datEnd.Minute.ToString)

                    ' The confirmation window joins this occurrence's date with those hours and
                    ' minutes. An occurrence on a given day with a 9:05 start yields that day at
                    ' 9:05.
                    dtTime = CDate(appointments(ctr).Start.Date & " " & datStart.Hour.ToString & ":" & datStart.Minute.ToString)
                    dtTimeEnd = CDate(appointments(ctr).End.Date & " " & datEnd.Hour.ToString & ":" & datEnd.Minute.ToString)

                    SaveAppointmentConfirmation(intNewAppointmentId, dtTime, dtTimeEnd)
                Else
                    SendAppointmentSMS(intNewAppointmentId)
                End If

            Next

            ' Removing the template leaves only the separate normal bookings, each linked to the
            ' others through RecurrenceId.
            My.Forms.frmMain.SchedulerStorage1.Appointments.Remove(objApp)

            ' Closes the batch opened before `ApplyChanges`, then reloads the main form's data so
            ' the generated appointments appear.
            My.Forms.frmMain.SchedulerControl1.EndUpdate()
            My.Forms.frmMain.RefreshSchedulerData()

            Dim objRecurrence As clsRecurrence
            objRecurrence = New clsRecurrence
            ' The stored pattern text is only the leading phrase chosen by the recurrence type,
            ' such as "weekly recurrence: Appointment start every ".
            objRecurrence.SaveRecurrenceInfo(intRecurrenceId, strRecurrencePattern)

            ' The recurrence dialog is closed only after all its controls have been read for the
            ' pattern.
            frmRecurrenceCustom.Close()

            Me.Close()

            If blnIsConnected Then

                intAppointmentCounter = GetAppointmentCounter(CType(txtPatient.SelectedItem, Combo_Item).Item_Value)

            End If


            If blnIsConnectedLocation Then

                intAppointmentLocationCounter = GetAppointmentLocationCounter(CType(txtPatient.SelectedItem, Combo_Item).Item_Value)

            End If

            ' On the repeating path a warning fires only when a counter is strictly above its
            ' limit. With a limit of 10 and a counter of 10 nothing is shown here, unlike the
            ' single-appointment path.
            If intAppointmentCounter > intMaxLimitMobile Then
                strMessage = "Total appointment counter for location is : " & intAppointmentCounter & " existing appointments."

            End If

            If intAppointmentLocationCounter > intMaxLimitMobileLocation Then
                If strMessage <> "" Then
                    strMessage = strMessage & vbCrLf & "The appointment counter for this location is : " & intAppointmentLocationCounter & " existing appointments."
                Else
                    strMessage = "Total appointment counter for location is : " & intAppointmentLocationCounter & " existing appointments."
                End If

            End If

            If strMessage <> "" Then MsgBox(strMessage, MsgBoxStyle.Exclamation, "Warning!")

        Catch ex As Exception
            ' Only error number 5 gets the "Unable to save the appointment." email, sets
            ' `blnMobileError`, refreshes the scheduler and closes the form. Any other error is
            ' reported with the flag True and no extra message.
            If Err.Number = 5 Then
                CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, False, "Unable to save the appointment.")
                blnMobileError = True
                My.Forms.frmMain.RefreshSchedulerData()
                Close()
            Else

                CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            End If

            ' Closes the update batch after an error so the scheduler does not stay frozen, and
            ' closes `frmMBox`.
            My.Forms.frmMain.SchedulerControl1.EndUpdate()
            frmMBox.Close()

        End Try

        ' Reached after a repeating save or after an error. A single save has already refreshed
        ' and left at its own `Exit Sub`.
        RefreshScheduler()
        Cursor.Current = Cursors.Default

    End Sub
End Class
