' Partial frmMain code wires menu and button handlers that open other forms, and runs a
' timer-driven housekeeping cycle. HygieneCounter steps from 1 to 12, one step per tick, and each
' task runs only on certain counts: reloading appointments and patient lists changed on other
' computers, the print-queue caption, the group-print reminder, and the database backup.
' frmMainFormIsActive pauses that cycle. It is set while the appointment context menu is open, and
' the same opening handler stores the AppointmentID that mnuOpen_Click later reads.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports DevExpress.XtraScheduler
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ' The computer that backs the database up (set from the options by RefreshOptions), the times
    ' the roster and zoom were last brought up to date, and the state of the form and its print colour.
    Private BackupComputerName As String = ""
    ''' <summary>
    ''' Last patient update time already loaded into the combo boxes. It moves forward only when
    ''' GetLastPatientUpdate returns something newer.
    ''' </summary>
    Private fzoomrostertime As DateTime
    ''' <summary>
    ''' Last appointment update time already shown in the scheduler. A newer value from
    ''' GetLastUpdateTime triggers a reload.
    ''' </summary>
    Private ZoomTime As DateTime
    Private fprintColor As String = ""
    ''' <summary>
    ''' Set to True just before RefreshSchedulerData is called from the timer.
    ''' </summary>
    Private fReloadAppointments As Boolean
    ''' <summary>
    ''' True while the appointment context menu is open. Ticks then only advance the counter and do
    ''' no other work.
    ''' </summary>
    Private frmMainFormIsActive As Boolean

    ''' <summary>
    ''' When True, counts 4 and 10 of the tick cycle check ReminderCounter for the group-print
    ''' dialog.
    ''' </summary>
    Dim fImportantCall As Boolean

    ''' <summary>
    ''' Compared with the current time of day. The dialog opens only on a tick whose time matches
    ''' this value to the second.
    ''' </summary>
    Dim ReminderCounter As DateTime
    ''' <summary>
    ''' Cycle position from 1 to 12 that picks which tasks the current tick performs.
    ''' </summary>
    Dim HygieneCounter As Integer

    Friend WithEvents cmdPatientFiles As System.Windows.Forms.Button
    Friend WithEvents txtEmailAddress As System.Windows.Forms.TextBox
    Friend WithEvents cboCity As System.Windows.Forms.ComboBox
    Friend WithEvents BarStaticUser As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents lblDays As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblTo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PrintEditToolStripMenuItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tmrMenuTimer As System.Windows.Forms.Timer
    Friend WithEvents cboPatientID As System.Windows.Forms.ComboBox

    Private Sub PDFEditProperties_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuPDFProperties.ItemClick
        FormAlreadyOpen(frmPDFProperties, True)
        Me.Cursor = Cursors.WaitCursor
        frmPDFProperties.Show()
        Me.Cursor = Cursors.Default


    End Sub

    ''' <summary>
    ''' Looks up the appointment stored in AppointmentID, opens the viewer, selects that
    ''' appointment's patient and then locks the selection. Nothing happens if fcheckclick returns
    ''' False.
    ''' </summary>
    Private Sub mnuOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewDocs.Click
        Dim l As Integer
        Dim PatientName As String

        If fcheckclick() = False Then
            Exit Sub
        End If
        PatientName = ""
        Dim appZoom As New clsAppointment
        Dim ii As Integer

        'Give me the patientID of the person who's appointment is to be canceld
        appZoom.GetAppointmentByUniqueID(AppointmentID)
        l = appZoom.PatientId
        PatientName = appZoom.PatientName

        FormAlreadyOpen(frmViewer, True)
        frmViewer.Show()

        'Now let's find that patient in the Combo Box

        Try
            ' The patient ID is searched as exact text in the viewer's list. If the lookup or the
            ' index assignment throws, the first entry is selected instead.
            ii = frmViewer.ImagePatientLabel.FindStringExact(l)
            frmViewer.cboPatient.SelectedIndex = ii
        Catch

            frmViewer.cboPatient.SelectedIndex = 0
        End Try

        ' Disabling both controls keeps the viewer fixed on this patient.
        frmViewer.ImagePatientLabel.Enabled = False
        frmViewer.cboPatient.Enabled = False

    End Sub

    Private Sub cmdPrintQueue_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles cmdPrintQueue.ItemClick
        Dim result As DialogResult
        ' Opens the print group form modally, whereas mnuPrintQueue opens it without blocking.
        result = frmPrintGroup.ShowDialog()

    End Sub

    Private Sub mnuPrintQueue_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuPrintQueue.ItemClick
        frmPrintGroup.Show()
    End Sub


    Private Sub tmrMenuTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrMenuTimer.Tick
        tmrMenuTimer_Ticked()

    End Sub

    ''' <summary>
    ''' The timer is stopped for the whole body so a slow task, such as a backup, cannot start a
    ''' second tick. It is restarted at the end.
    ''' </summary>
    Private Sub tmrMenuTimer_Ticked()

        tmrMenuTimer.Enabled = False

        Dim nownow As Date
        Dim LastChange As DateTime
        Dim LastBackup As DateTime
        Dim currentnowtime As DateTime
        Dim nowtimer As String
        Dim FmainPrintQueue As Integer
        Dim nowtime As Date

        ' While paused, the counter grows past 12 without wrapping. For example, 15 matches no
        ' task, and the first full tick afterwards resets it to 1.
        If frmMainFormIsActive = True Then
            HygieneCounter = HygieneCounter + 1
            tmrMenuTimer.Enabled = True
            Exit Sub
        End If

        nowtime = TimeValue(Now)
        ' The formatted time of day is converted back to a DateTime so it can be compared with
        ' ReminderCounter.
        currentnowtime = nowtime.ToString("HH:mm:ss")
        nownow = Now()


        ' The upper-cased machine name is compared with the computer that last changed
        ' appointments or patients, so changes made here do not trigger a reload here.
        nowtimer = UCase(My.Computer.Name)

        'Trap for Appointment ZoomTime

        If nowtimer <> GetLastAppointmentComputer() Then
            LastChange = GetLastUpdateTime()
            ' For example, ZoomTime 10:00 and LastChange 10:05 cause a reload. ZoomTime then
            ' becomes 10:05, so the next tick skips the reload.
            If ZoomTime < LastChange Then

                ZoomTime = LastChange
                fReloadAppointments = True
                RefreshSchedulerData()

            End If
        End If


        'Trap for Roster ZoomTime

        If nowtimer <> GetLastPatientComputer() Then

            ' Odd counts 3 to 11 give five patient checks in each 12-tick cycle.
            If HygieneCounter = 3 Or HygieneCounter = 5 Or HygieneCounter = 7 Or HygieneCounter = 9 Or HygieneCounter = 11 Then

                LastChange = GetLastPatientUpdate()
                If fzoomrostertime < LastChange Then
                    fzoomrostertime = LastChange
                    FillPatientComboBox()
                    ' The combo box is refilled, so the first entry is reselected.
                    cboPatient.SelectedIndex = 0

                    FillComboBoxQuickClick()

                End If
            End If

        End If


        If fImportantCall = True Then

            If HygieneCounter = 4 Or HygieneCounter = 10 Then


                If currentnowtime = ReminderCounter Then

                    ' The modal dialog opens only when fGroupPrinted reports at least one item.
                    If fGroupPrinted() > 0 Then

                        Dim result As DialogResult
                        result = frmPrintGroup.ShowDialog()


                    End If
                End If
            End If
        End If


        ' Counts 1, 4 and 8. For a queue of 3 the caption reads "Print Edits3". The colour is
        ' yellow or dark blue when items are waiting, and white or black when the queue is empty,
        ' depending on whether fprintColor is empty.
        If HygieneCounter = 1 Or HygieneCounter = 4 Or HygieneCounter = 8 Then

            FmainPrintQueue = GetPrintQueueCount()

            PrintEditToolStripMenuItem.Caption = "Print Edits" + CStr(FmainPrintQueue)

            If FmainPrintQueue > 0 Then

                If fprintColor = "" Then
                    PrintEditToolStripMenuItem.Appearance.ForeColor = Color.Yellow
                Else

                    PrintEditToolStripMenuItem.Appearance.ForeColor = Color.DarkBlue

                End If



            Else

                If fprintColor = "" Then
                    PrintEditToolStripMenuItem.Appearance.ForeColor = Color.White
                Else
                    PrintEditToolStripMenuItem.Appearance.ForeColor = Color.Black
                End If
            End If
            ' The temporary balance is refreshed on the same three counts.
            FillTempBalance()

        End If

        'Check for Backup Time

        If nowtimer = BackupComputerName Then

            If HygieneCounter = 12 Then
                LastChange = GetLastUpdateTime()
                LastBackup = GetLastBackupTime()

                If LastBackup < LastChange Then

                    If DateDiff(DateInterval.Minute, LastBackup, nownow) > 120 Then

                        BackupDatabase()

                        ShareFilesOutToUser()

                        SyncGrid()
                    End If
                End If

            End If
        End If


        tmrMenuTimer.Enabled = True
        HygieneCounter = HygieneCounter + 1
        ' The counter wraps from 12 back to 1.
        If HygieneCounter > 12 Then HygieneCounter = 1

    End Sub


    ''' <summary>
    ''' Counts every entry in the application's open forms collection.
    ''' </summary>
    Private Function CountFormsOpen() As Integer
        Dim fcount As Integer = 0
        For Each frm As Form In My.Application.OpenForms
            fcount = fcount + 1
        Next
        Return fcount


    End Function

    Private Sub cmdMailingAddress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMailingAddr.Click

        ' The patient ID comes from the selected Combo_Item's value. The form is shown before its
        ' fields are filled.
        Dim UniqueID As Long = CLng(CType(cboPatient.SelectedItem, Combo_Item).Item_Value)
        frmMailingAddress.Show()
        frmMailingAddress.txtPatientId.Text = CStr(UniqueID)

        ' An ID below 1 means no patient record exists, so the update button is disabled
        ' and no fields are loaded.
        If (UniqueID < 1) Then
            frmMailingAddress.btnUpdate.Enabled = False
        Else
            frmMailingAddress.btnUpdate.Enabled = True

            Dim clsPat As New clsPatient
            clsPat.GetPatientInformation(UniqueID)
            frmMailingAddress.txtAddress1.Text = clsPat.MailingAddress1
            frmMailingAddress.txtAddress2.Text = clsPat.MailingAddress2
            frmMailingAddress.txtPatientState.Text = clsPat.MailingState
            frmMailingAddress.txtZipCode.Text = clsPat.MailingZip
            If Trim(clsPat.MailingZip) <> "" Then
                ' The city list and state are filled from the zip code. The record's city is
                ' written afterwards, so it overrides whatever the fill selected.
                FillCityState(frmMailingAddress.cboPatientCity, frmMailingAddress.txtPatientState, frmMailingAddress.txtZipCode.Text)
            Else
                frmMailingAddress.cboPatientCity.Items.Clear()
                ' With no zip code, the state loaded just above is cleared along with the city
                ' list.
                frmMailingAddress.txtPatientState.Text = ""
            End If
            frmMailingAddress.cboPatientCity.Text = clsPat.MailingCity
            frmMailingAddress.txtEmail.Text = clsPat.Email2
        End If
    End Sub

    Private Sub mnuEmailReminders_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuSendEmailReminders.ItemClick
        ' frmEmail lists the reminders due and mails them once its timer starts the send.
        FormAlreadyOpen(frmEmail, True)
        frmEmail.Show()
        Dim StartDate As DateTime
        Dim EndDate As DateTime
        Dim EmailOptions As New clsEmailOptions
        EmailOptions.GetEmailOptions()
        ' The start date is today plus DaysFirst from the email options; for example, 2 gives the
        ' day after tomorrow.
        StartDate = DateAdd(DateInterval.Day, EmailOptions.DaysFirst, Today)
        EndDate = CDate(CStr(StartDate) & "")
        StartDate = CDate(CStr(StartDate) & "")

        Dim sMessage As String
        Dim sSql As String
        Dim sActivity As String = ""
        sMessage = "" & BarStaticUser.Caption
        Dim dbCommand As SqlCommand

        sSql = "" & CStr(StartDate) & "" & CStr(EndDate) & ""

        Try
            ' The shared connection is opened only if it is closed. It is closed again after the
            ' audit entry or on failure.
            If SQLConn.State = ConnectionState.Closed Then
                SQLConn.Open()
            End If
            dbCommand = New SqlCommand(sSql, SQLConn)
            Dim oResult As Object = dbCommand.ExecuteScalar()
        Catch ex As Exception
            ' On failure, the cursor is reset and the error is mailed. The handler then exits
            ' before the print dialog and the audit insert.
            Me.Cursor = Cursors.Default
            SQLConn.Close()
            CreateErrorEMailMessage(Me, "", ex.Message, True, "")
            Exit Sub
        End Try

        Dim result As DialogResult
        result = frmPrintGroup.ShowDialog()

        InsertAudit(sActivity, sMessage, 0)
        SQLConn.Close()

    End Sub

    Private Sub mnuScheduler_Closed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripDropDownClosedEventArgs) Handles menustripAppts.Closed
        frmMainFormIsActive = False
    End Sub

    ''' <summary>
    ''' Stores the appointment under the cursor for the menu's item handlers and pauses the timer's
    ''' work.
    ''' </summary>
    Private Sub mnuScheduler_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles menustripAppts.Opening
        frmMainFormIsActive = True
        AppointmentID = GetAppointmentId()
    End Sub

    Private Sub SchedulerControl1_AppointmentDrop(ByVal sender As System.Object, ByVal e As DevExpress.XtraScheduler.AppointmentDragEventArgs) Handles SchedulerControl1.AppointmentDrop
        ' A finished drag also resumes the timer's work.
        frmMainFormIsActive = False
    End Sub

    Private Sub mnuReportDays_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuReportDays.ItemClick
        ' Sets up frmReportDates for a number of days: both dates are set to today and hidden, and
        ' the days box is shown. txtSource tells the form which request opened it.
        FormAlreadyOpen(frmReportDates, True)
        frmReportDates.Show()
        frmReportDates.deFrom.DateTime = Today
        frmReportDates.deTo.DateTime = Today
        frmReportDates.deFrom.Visible = False
        frmReportDates.deTo.Visible = False
        frmReportDates.LabelControl1.Visible = False
        frmReportDates.LabelControl2.Visible = False
        frmReportDates.lblDays.Visible = True
        frmReportDates.txtDays.Visible = True
        frmReportDates.txtDays.Text = ""
        frmReportDates.Text = ""
        frmReportDates.txtSource.Text = "Report Days"
    End Sub

End Class
