' Loads patients into two combo boxes and applies stored program and email options to the
' scheduler and the patient controls. FillPatientComboBox reads every row from the shared
' gConnection and fills cboPatients with display items and cboPatientIDs with the matching numeric
' IDs. LoadProgramOptions reads clsProgramOptions and clsEmailOptions once and pushes their values
' into the scheduler views, the appointment statuses, the modGlobal flags and the form fields.
' Both methods send any exception to CreateErrorEMailMessage instead of raising it, so a failure
' leaves whatever was already applied in place.
Imports System.Data.SqlClient
Imports DevExpress.XtraScheduler

Partial Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set from the options grid interval in LoadProgramOptions, in minutes, the same value used
    ''' for both view time scales.
    ''' </summary>
    Private intAppointmentGridInterval As Integer
    ''' <summary>
    ''' True only when email is enabled in the options and the configured workstation matches this
    ''' computer's name, ignoring case.
    ''' </summary>
    Private blnEmailEnabled As Boolean
    ''' <summary>
    ''' Assigned only when email is enabled for this workstation; otherwise it keeps its default
    ''' value.
    ''' </summary>
    Private dtEmailSendTime As Date

    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents tabPatient As System.Windows.Forms.TabControl
    Friend WithEvents dayAppointmentView As DevExpress.XtraScheduler.SchedulerControl
    Friend WithEvents schedStorage1 As DevExpress.XtraScheduler.SchedulerStorage
    Friend WithEvents cboPatients As System.Windows.Forms.ComboBox
    Friend WithEvents DeletePatientToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditPatientToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewPatientToolStripMenuItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barButtonEditPatient As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BtnPatientDelete As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents DeleteClaimToolStripMenuItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents UnfoldScheduleToolStripMenuItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GotoAppointmentDateToolStripMenuItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnClaimEdit As System.Windows.Forms.Button
    Friend WithEvents btnClaimNew As System.Windows.Forms.Button
    ''' <summary>
    ''' Holds the IDs in read order, without the leading blank entry that cboPatients has, so
    ''' cboPatients index n+1 pairs with cboPatientIDs index n.
    ''' </summary>
    Friend WithEvents cboPatientIDs As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Rebuilds both patient lists from the database; calling it again fully replaces the earlier
    ''' contents because both lists are cleared first.
    ''' </summary>
    Public Sub FillPatientComboBox()
        Dim cmd As SqlCommand
        Dim lngPatientID As Long
        Dim dr As SqlDataReader
        Dim strTemp As String
        Dim strText As String
        Dim strSQL As String = "GetPatients"
        strTemp = ""
        cmd = New SqlCommand(strSQL, gConnection)
        cboPatients.Items.Clear()
        cboPatientIDs.Items.Clear()
        Try
            lngPatientID = 0
            ' A blank item with ID 0 goes first so no patient is preselected; this single entry is
            ' the offset between the two combo boxes.
            cboPatients.Items.Add(New Combo_Item(lngPatientID, ""))
            cmd.CommandType = CommandType.Text
            ' The connection is global and opened only if closed, but both the success path and
            ' the handler close it afterwards.
            If gConnection.State = ConnectionState.Closed Then cmd.Connection.Open()
            dr = cmd.ExecuteReader()
            Do While dr.Read()
                strText = ""
                ' A row with a null in column 1 still gets added, with empty display text, so its
                ' ID stays in both lists.
                If Not dr.IsDBNull(1) Then
                    strText = "" & dr.GetString(1)
                    ' Padding the name to 25 characters lines the phone part up in one column; a
                    ' longer name is not cut, so its phone part shifts right.
                    strText = strText.PadRight(25)
                    If Not dr.IsDBNull(2) Then
                        Try
                            ' Column 2 is sliced into pieces of 3, 3 and 4 characters from offsets
                            ' 0, 3 and 6, so it needs at least 10 characters; a shorter value
                            ' throws, is caught below, and the row keeps only the padded name.
                            strText = strText & dr.GetString(2).Substring(0, 3) & "" & dr.GetString(2).Substring(3, 3) & "" & dr.GetString(2).Substring(6, 4)
                        Catch exPhone As Exception
                            strText = strText
                        End Try
                    End If
                End If
                ' A null or non-numeric column 0 throws here and jumps to the outer handler,
                ' leaving the lists holding only the rows read so far.
                lngPatientID = CLng(dr.GetValue(0))
                cboPatients.Items.Add(New Combo_Item(lngPatientID, strText))
                cboPatientIDs.Items.Add(lngPatientID)
            Loop
            dr.Close()
            cmd = Nothing
            gConnection.Close()
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, "", ex.Message, True, "")
        End Try
    End Sub

    ''' <summary>
    ''' Applies every stored option to the form in one pass; a failing step skips all later steps in
    ''' this method.
    ''' </summary>
    Private Sub LoadProgramOptions()
        Dim objEmailOptions As clsEmailOptions
        Dim objOptions As clsProgramOptions
        Dim colStatuses As AppointmentStatusCollection
        Dim strWeekdays As String
        Dim intIndex As Integer
        Dim objPage As Object
        Dim strWorkstation As String
        Dim strComputer As String
        Dim dtTime As Date
        Try
            ' Both second panels start collapsed.
            SplitContainer1.Panel2Collapsed = True
            SplitContainer2.Panel2Collapsed = True
            dayAppointmentView.GoToToday()
            objOptions = New clsProgramOptions()
            objOptions.GetProgramOptions()
            ' The grid interval is in minutes, so a value of 15 gives 15-minute slots; DayView
            ' below gets the same settings so both views match.
            dayAppointmentView.WorkWeekView.TimeScale = New TimeSpan(0, objOptions.AppointmentGridInterval, 0)
            ' Hour and Minute keep only the time of day from each option value, so 08:30:45
            ' becomes 08:30:00.
            dayAppointmentView.WorkWeekView.VisibleTime.Start = New TimeSpan(Hour(objOptions.GridStartTime), Minute(objOptions.GridStartTime), 0)
            dayAppointmentView.WorkWeekView.VisibleTime.End = New TimeSpan(Hour(objOptions.GridEndTime), Minute(objOptions.GridEndTime), 0)
            dayAppointmentView.WorkWeekView.WorkTime.Start = New TimeSpan(Hour(objOptions.WorkStartTime), Minute(objOptions.WorkStartTime), 0)
            dayAppointmentView.WorkWeekView.WorkTime.End = New TimeSpan(Hour(objOptions.WorkEndTime), Minute(objOptions.WorkEndTime), 0)
            dayAppointmentView.DayView.TimeScale = New TimeSpan(0, objOptions.AppointmentGridInterval, 0)
            dayAppointmentView.DayView.VisibleTime.Start = New TimeSpan(Hour(objOptions.GridStartTime), Minute(objOptions.GridStartTime), 0)
            dayAppointmentView.DayView.VisibleTime.End = New TimeSpan(Hour(objOptions.GridEndTime), Minute(objOptions.GridEndTime), 0)
            dayAppointmentView.DayView.WorkTime.Start = New TimeSpan(Hour(objOptions.WorkStartTime), Minute(objOptions.WorkStartTime), 0)
            dayAppointmentView.DayView.WorkTime.End = New TimeSpan(Hour(objOptions.WorkEndTime), Minute(objOptions.WorkEndTime), 0)

            strWeekdays = objOptions.Weekdays
            ' The work-day list is cleared and rebuilt inside BeginUpdate and EndUpdate, so only
            ' days whose character passes the test remain.
            dayAppointmentView.WorkDays.BeginUpdate()
            dayAppointmentView.WorkDays.Clear()
            ' Characters 0 to 6 stand for Sunday through Saturday; a string shorter than seven
            ' characters throws and jumps to the handler.
            If strWeekdays.Substring(0, 1) = "" Then dayAppointmentView.WorkDays.Add(WeekDays.Sunday)
            If strWeekdays.Substring(1, 1) = "" Then dayAppointmentView.WorkDays.Add(WeekDays.Monday)
            If strWeekdays.Substring(2, 1) = "" Then dayAppointmentView.WorkDays.Add(WeekDays.Tuesday)
            If strWeekdays.Substring(3, 1) = "" Then dayAppointmentView.WorkDays.Add(WeekDays.Wednesday)
            If strWeekdays.Substring(4, 1) = "" Then dayAppointmentView.WorkDays.Add(WeekDays.Thursday)
            If strWeekdays.Substring(5, 1) = "" Then dayAppointmentView.WorkDays.Add(WeekDays.Friday)
            If strWeekdays.Substring(6, 1) = "" Then dayAppointmentView.WorkDays.Add(WeekDays.Saturday)
            dayAppointmentView.WorkDays.EndUpdate()

            ' The status list is rebuilt in a fixed order, so each status's position (0 to 4)
            ' stays the same across loads.
            colStatuses = schedStorage1.Appointments.Statuses
            colStatuses.Clear()
            colStatuses.BeginUpdate()
            colStatuses.Add(New AppointmentStatus(AppointmentStatusType.Busy, Color.Transparent, ""))
            colStatuses.Add(New AppointmentStatus(AppointmentStatusType.Busy, Color.Black, ""))
            colStatuses.Add(New AppointmentStatus(AppointmentStatusType.Tentative, Color.LimeGreen, ""))
            colStatuses.Add(New AppointmentStatus(AppointmentStatusType.Free, Color.LimeGreen, ""))
            colStatuses.Add(New AppointmentStatus(AppointmentStatusType.Custom, Color.Red, ""))
            colStatuses.EndUpdate()

            ' Restriction 1 sets drag and resize to Custom, 2 turns them off, and 3 leaves the
            ' control settings alone and copies the per-action flags into modGlobal; any other
            ' value changes nothing here.
            If objOptions.AppointmentRestriction = 1 Then
                dayAppointmentView.OptionsCustomization.AllowAppointmentDrag = UsedAppointmentType.Custom
                dayAppointmentView.OptionsCustomization.AllowAppointmentDragBetweenResources = UsedAppointmentType.Custom
                dayAppointmentView.OptionsCustomization.AllowAppointmentResize = UsedAppointmentType.Custom
                modGlobal.blnCustomRestriction = False
            ElseIf objOptions.AppointmentRestriction = 2 Then
                dayAppointmentView.OptionsCustomization.AllowAppointmentDrag = UsedAppointmentType.None
                dayAppointmentView.OptionsCustomization.AllowAppointmentDragBetweenResources = UsedAppointmentType.None
                dayAppointmentView.OptionsCustomization.AllowAppointmentResize = UsedAppointmentType.None
                modGlobal.blnCustomRestriction = False
            ElseIf objOptions.AppointmentRestriction = 3 Then
                ' These flags are only ever set to True here, never reset to False, so a True left
                ' from an earlier load stays.
                If objOptions.AllowDragging Then modGlobal.blnAllowDragging = True
                If objOptions.AllowDraggingResources Then modGlobal.blnAllowDraggingResources = True
                If objOptions.AllowResizing Then modGlobal.blnAllowResizing = True
                modGlobal.blnCustomRestriction = True
            End If

            LoadCategoryColors()
            modGlobal.intBusinessType = objOptions.BusinessType
            modGlobal.blnEnforcePatientTypeDurations = objOptions.EnforcePatientTypeDurations
            ' This overrides the resize setting above. Enforced durations always block resizing.
            ' Otherwise resizing returns to Custom unless restriction 2 or 3 is active.
            If modGlobal.blnEnforcePatientTypeDurations Then
                ' With restriction 3, AllowResizing True and enforced durations, blnAllowResizing
                ' still ends as False.
                modGlobal.blnAllowResizing = False
                dayAppointmentView.OptionsCustomization.AllowAppointmentResize = UsedAppointmentType.None
            ElseIf objOptions.AppointmentRestriction <> 2 And Not modGlobal.blnCustomRestriction Then
                modGlobal.blnAllowResizing = True
                dayAppointmentView.OptionsCustomization.AllowAppointmentResize = UsedAppointmentType.Custom
            End If

            ' Nothing here sets ReadOnly back to False when auto-numbering is off.
            If objOptions.AutoGeneratePatientNumbers Then txtPatientNumber.ReadOnly = True

            If Not objOptions.EnableUserDefinedFields Then
                intIndex = 0
                ' intIndex advances only for kept pages, so after a removal it still points at the
                ' next remaining page.
                For Each objPage In tabPatient.TabPages
                    If CallByName(objPage, "", CallType.Get) = "" Then
                        tabPatient.Controls.Remove(tabPatient.TabPages(intIndex))
                    Else
                        intIndex += 1
                    End If
                Next
                ' The BarSubItem4 menu follows the same option as the user-defined tabs.
                BarSubItem4.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            Else
                BarSubItem4.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            End If

            If objOptions.DisplayAddrOnAppt Then modGlobal.blnDisplayAddrOnAppt = True
            modGlobal.blnDisplayAddrOnAppt = objOptions.DisplayAddrOnAppt
            modGlobal.blnDisplayPhOnAppt = objOptions.DisplayPhOnAppt
            modGlobal.blnDisplayApptTypeOnAppt = objOptions.DisplayApptTypeOnAppt
            intAppointmentGridInterval = objOptions.AppointmentGridInterval
            modGlobal.blnAlertsCancelled = objOptions.AlertsCancelled
            modGlobal.blnAlertsNoShow = objOptions.AlertsNoShow
            modGlobal.intAlertCancelledNum = objOptions.AlertCancelledNum
            modGlobal.intAlertsNoShowNum = objOptions.AlertsNoShowNum

            objEmailOptions = New clsEmailOptions()
            objEmailOptions.GetEmailOptions()
            blnEmailEnabled = objEmailOptions.EmailEnabled
            If blnEmailEnabled Then
                ' Both names are upper-cased so the workstation match ignores case.
                strWorkstation = UCase(objEmailOptions.Workstation)
                strComputer = UCase(My.Computer.Name)
                If strWorkstation = strComputer Then
                    blnEmailEnabled = True
                    ' TimeValue keeps only the time part of the stored send time before it is
                    ' reformatted and stored.
                    dtTime = TimeValue(CStr(objEmailOptions.SendTime))
                    Me.dtEmailSendTime = CDate(dtTime.ToString(""))
                Else
                    blnEmailEnabled = False
                End If
            End If

            ' An access level of 0 disables the patient and claim commands; any other value leaves
            ' them as they are, and nothing here re-enables them.
            If modGlobal.intPatientAccess = 0 Then
                NewPatientToolStripMenuItem.Enabled = False
                barButtonEditPatient.Enabled = False
                BarSubItem2.Enabled = False
                BtnPatientDelete.Enabled = False
                DeleteClaimToolStripMenuItem.Enabled = False
                DeletePatientToolStripMenuItem.Enabled = False
                EditPatientToolStripMenuItem.Enabled = False
                btnClaimNew.Enabled = False
                btnClaimEdit.Enabled = False
            End If

            ' An access level of 0 likewise disables the two schedule navigation commands.
            If modGlobal.intScheduleAccess = 0 Then
                UnfoldScheduleToolStripMenuItem.Enabled = False
                GotoAppointmentDateToolStripMenuItem.Enabled = False
            End If
        Catch ex As Exception
            ' Settings applied before the exception stay in effect; the error goes to
            ' CreateErrorEMailMessage with the exception message.
            CreateErrorEMailMessage(Me, "", ex.Message, True, "")
        End Try
    End Sub

End Class
