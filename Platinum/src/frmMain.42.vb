' Menu and toolbar handlers on the main form that open patient, appointment, claim, alert and
' schedule screens and reports. Most handlers call FormAlreadyOpen on the target form, show it,
' then set its caption, labels or hidden text boxes, with a wait cursor around the slower work.
' The patient comes either from the appointment in AppointmentID, loaded through clsAppointment,
' or from the Combo_Item picked in cboPatients. Date-range reports open frmReportDates with both
' dates set to today and the report's name as caption. Diagnosis add and delete work from the
' picked patient and the focused GridViewIcd row, then reload the diagnosis list.
#Region "Imports"
Imports DevExpress.XtraGrid.Columns
#End Region

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ' The code page and the context the diagnosis form is opened for (the picked patient's name).
    Private CurrentPage As String = ""
    Private _CurrentCtx As String = ""

    Friend WithEvents cboDoctors As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Grid whose data rows hold the diagnosis key in column 0 and its description in column 1, as
    ''' the delete handler reads them.
    ''' </summary>
    Friend WithEvents GridViewIcd As DevExpress.XtraGrid.Views.Grid.GridView

#Region "Alerts"
    ''' <summary>
    ''' Shows the alert form before filling it with expired alerts, then resets its record-count
    ''' label to the plain caption.
    ''' </summary>
    Private Sub AlertsToolStripMenuItem_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles statusAlertsExpired.ItemClick
        FormAlreadyOpen(frmAlerts, True)
        Me.Cursor = Cursors.WaitCursor
        frmAlerts.Show()
        frmAlerts.Text = "Alerts"

        frmAlerts.GetExpiredAlerts()

        frmAlerts.lblRecCount.Text = "No of records"

        Me.Cursor = Cursors.Default

    End Sub

#End Region

#Region "Appointment History"
    ''' <summary>
    ''' Loads the appointment by its unique ID to get the patient's ID and name, then fills and
    ''' labels the history form for that patient.
    ''' </summary>
    Private Sub btnAppointmentHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AppointmentHistoryToolStripMenuItem.Click
        FormAlreadyOpen(frmAppointmentHistory, True)
        Me.Cursor = Cursors.WaitCursor
        Dim oAppointment As New clsAppointment
        ' The patient comes from the appointment the calendar menu was opened on, not from a patient
        ' picker, so these screens always follow that appointment.
        oAppointment.GetAppointmentByUniqueID(AppointmentID)
        Dim _PatientId As Integer = oAppointment.PatientId
        frmAppointmentHistory.GetAllAppointmentHistoryAll(_PatientId)
        ' The Integer ID is converted to text here so the history form holds the patient it was
        ' opened for.
        frmAppointmentHistory.txtPId.Text = _PatientId
        frmAppointmentHistory.Show()
        frmAppointmentHistory.lblPatient.Text = oAppointment.PatientName
        Me.Cursor = Cursors.Default

    End Sub
#End Region

#Region "Appointment History(Doctor)"
    ''' <summary>
    ''' Same history form, but no patient history is loaded here; the doctor picker and its label,
    ''' Label2, are made visible instead.
    ''' </summary>
    Private Sub btnAppointmentHistoryDr_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbAppointmentHistory.ItemClick
        FormAlreadyOpen(frmAppointmentHistory, True)
        Me.Cursor = Cursors.WaitCursor
        frmAppointmentHistory.Show()
        frmAppointmentHistory.Label2.Visible = True
        frmAppointmentHistory.cboDoctors.Visible = True
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "New Patient"

    Private Sub NewPatientToolStripMenuItem_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles NewPatientToolStripMenuItem.ItemClick
        ' Reuses the New Patient button's handler, passing this form as sender, then sets
        ' lblPatient afterwards so the caption reads New Patient once that handler returns.
        btnNewPatient_Click(Me, e)
        lblPatient.Text = "New Patient"
    End Sub
#End Region

#Region "Patient Alerts"

    Private Sub barbtnPatientAlerts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PatientAlertsToolStripMenuItem.Click, bbPatientAlerts.ItemClick
        FormAlreadyOpen(frmPatientAlerts, True)
        Me.Cursor = Cursors.WaitCursor
        frmPatientAlerts.Show()
        ' The picked patient.
        GetAllPatientAlerts(CInt(CType(cboPatients.SelectedItem, Combo_Item).Item_Value))
        ' The label shows at most 25 characters of the combo text. A longer name is cut at the
        ' 25th character, and any spaces at either end are trimmed.
        frmPatientAlerts.lblPatient.Text = Trim(Strings.Left(cboPatients.Text, 25))
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Patient Header Report"

    Private Sub barbtnPatientHeaderReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PatientHeaderToolStripMenuItem.Click
        Dim objAppointment As New clsAppointment
        ' No chooser is shown on this path: the report runs at once for the patient of the current
        ' appointment.
        objAppointment.GetAppointmentByUniqueID(AppointmentID)
        Dim _PatientId As Integer = objAppointment.PatientId
        frmPatientsForReports.PatientHeaderReport(_PatientId)

    End Sub

    ' From the Reports menu the patient is picked in the report patient chooser; its OK runs the
    ' report its source names.
    Private Sub mnuPatientHeader_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuPatientHeader.ItemClick, mnuMasterPatientList.ItemClick
        FormAlreadyOpen(frmPatientsForReports, True)
        frmPatientsForReports.Show()
        ' The source is chosen by the menu item that raised the event. mnuMasterPatientList gives
        ' MasterPatientList, and mnuPatientHeader gives PHReport.
        frmPatientsForReports.txtSource.Text = If(e.Item Is mnuMasterPatientList, "MasterPatientList", "PHReport")
    End Sub
#End Region

#Region "Daily Attendance"

    ''' <summary>
    ''' Like the grab-lost and excess-payment handlers below, this calls FormAlreadyOpen on
    ''' frmReports before the report routine runs, under the wait cursor.
    ''' </summary>
    Private Sub DailyAttendance_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barbtnDailyAttendance.ItemClick
        Me.Cursor = Cursors.WaitCursor
        FormAlreadyOpen(frmReports, True)
        DailyPatientAttendance()
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Grab Lost"
    Private Sub barbtnGrabLost_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barbtnGrabLost.ItemClick
        Me.Cursor = Cursors.WaitCursor
        FormAlreadyOpen(frmReports, True)
        GrabLostReport()


        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Excess Payment"
    Private Sub barbtnExcessPayment_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barbtnExcessPayment.ItemClick
        Me.Cursor = Cursors.WaitCursor
        FormAlreadyOpen(frmReports, True)
        ExcessPaymentReport()


        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "New Claimed Discovered"
    ''' <summary>
    ''' Opens the date dialog with the same Claim Details caption as the claim-details item below,
    ''' so both items open the same dialog.
    ''' </summary>
    Private Sub barbtnClaims_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barbtnClaims.ItemClick
        FormAlreadyOpen(frmReportDates, True)
        frmReportDates.Show()
        ' Both dates start at today, so the default range is a single day until the user changes
        ' it.
        frmReportDates.deFrom.DateTime = Today
        frmReportDates.deTo.DateTime = Today
        frmReportDates.Text = "Claim Details"

    End Sub
#End Region

#Region "New Claimed Submitted"

    Private Sub barbtnClaimDetails_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barbtnClaimDetails.ItemClick
        FormAlreadyOpen(frmReportDates, True)
        frmReportDates.Show()
        frmReportDates.deFrom.DateTime = Today
        frmReportDates.deTo.DateTime = Today
        frmReportDates.Text = "Claim Details"
    End Sub

    Private Sub barbtnReport_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barbtnReport.ItemClick
        Me.Cursor = Cursors.WaitCursor
        FormAlreadyOpen(frmReports, True)
        ' Runs LoadReport with an empty string as its argument.
        LoadReport("")
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The date-dialog handlers from here on differ only in the caption they set: Daily Summary by
    ''' Payer, Claims Pending as at Date, Claims Paid.
    ''' </summary>
    Private Sub btnClaimsSubmitted_Click(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnClaimSubmitted.ItemClick
        FormAlreadyOpen(frmReportDates, True)
        frmReportDates.Show()
        frmReportDates.deFrom.DateTime = Today
        frmReportDates.deTo.DateTime = Today
        frmReportDates.Text = "Daily Summary by Payer"
    End Sub

    Private Sub btnClaimsPendingDue2_Click(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnClaimsPendingDue2.ItemClick
        FormAlreadyOpen(frmReportDates, True)
        frmReportDates.Show()
        frmReportDates.deFrom.DateTime = Today
        frmReportDates.deTo.DateTime = Today
        frmReportDates.Text = "Claims Pending as at Date"
    End Sub

    Private Sub btnClaimsPaid_Click(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnClaimsPaid.ItemClick
        FormAlreadyOpen(frmReportDates, True)
        frmReportDates.Show()
        frmReportDates.deFrom.DateTime = Today
        frmReportDates.deTo.DateTime = Today
        frmReportDates.Text = "Claims Paid"
    End Sub

#End Region

#Region "Diagnosis Add"

    Private Sub barbtnPatientDiagnosisAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bbAddDiagnosis.ItemClick, btnAddDiagnosis.Click
        Dim Id As Long
        ' The picked patient; text typed that names no entry picks none.
        If cboPatients.SelectedItem Is Nothing Then Exit Sub
        Id = CType(cboPatients.SelectedItem, Combo_Item).Item_Value


        Me.Cursor = Cursors.WaitCursor
        FormAlreadyOpen(frmDiagnosis, True)
        If CurrentPage = "ICD9" Then
            frmDiagnosis.Text = "Add ICD9 Diagnosis"
        End If

        ' The patient ID and activity type reach the dialog through its text boxes before
        ' LoadDiagnosis runs, and activity type 1 matches the argument passed to LoadDiagnosis.
        frmDiagnosis.txtPatientId.Text = Id
        ' This caption replaces any set above, so it is the one shown.
        frmDiagnosis.Text = "Diagnosis for " + _CurrentCtx + "."
        frmDiagnosis.txtActivityTypeId.Text = 1
        frmDiagnosis.LoadDiagnosis(1)
        ' The cursor is restored before ShowDialog, because ShowDialog blocks this handler until
        ' the dialog closes.
        Me.Cursor = Cursors.Default
        frmDiagnosis.ShowDialog()

    End Sub
#End Region

#Region "Delete Diagnosis"

    Private Sub barbtnPatientDiagnosisDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bbDeleteDiagnosis.ItemClick, btnDeleteDiagnosis.Click
        Dim DiagnosisDesc As String
        Dim _PatientDiagnosisCode As Integer
        Dim temprow As DataRow
        Try
            ' With no focused row GetDataRow returns Nothing, so reading Item(1) throws and the
            ' handler exits quietly without asking anything.
            temprow = GridViewIcd.GetDataRow(GridViewIcd.FocusedRowHandle)
            DiagnosisDesc = temprow.Item(1)
        Catch ex As Exception
            Exit Sub
        End Try
        ' Column 0 holds the row's ZSystemID, the key the DELETE below matches on.
        _PatientDiagnosisCode = temprow.Item(0)
        ' Answering No does nothing; any other answer runs the delete.
        If MsgBox("Are you sure you want to delete patient diagnosis, " + DiagnosisDesc + "Delete?", MsgBoxStyle.YesNo, "Confirm") = MsgBoxResult.No Then
        Else
            Try
                ' The key goes in as a parameter rather than being pasted into the SQL text.
                Dim sql2 As String = "DELETE FROM ZItemPtDiagnosis Where ZSystemID = @ZSystemID"
                Dim cmd2 As New SqlClient.SqlCommand(sql2, gConnection)
                cmd2.Parameters.AddWithValue("@ZSystemID", _PatientDiagnosisCode)
                ' The shared gConnection is opened only when closed, and is closed after the
                ' delete on both success and failure, so it is left closed either way.
                If gConnection.State = ConnectionState.Closed Then
                    cmd2.Connection.Open()
                End If
                Dim rowsAffected As Integer = cmd2.ExecuteNonQuery
                gConnection.Close()

            Catch ex As Exception
                gConnection.Close()
                ' A failed delete is reported through CreateErrorEMailMessage with the exception's
                ' message, and no exception escapes the handler.
                CreateErrorEMailMessage(Me, "Error deleting at selected template", ex.Message, True, "")

            End Try
            ' The diagnosis list is reloaded after either outcome, so the grid reflects what the
            ' database now holds.
            GetPatientDiagnosis()
        End If

    End Sub
#End Region

#Region "Data Center"
    Private Sub barbtnDataCenter_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbDataCentr.ItemClick
        Me.Cursor = Cursors.WaitCursor
        FormAlreadyOpen(frmDataCenter, True)
        frmDataCenter.Show()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub mnuScheduleReportMonth_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuScheduleReportMonth.ItemClick
        FormAlreadyOpen(frmReportMonth, True)
        frmReportMonth.Show()
    End Sub

    Private Sub mnuTodaysApptsAll_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuTodaysApptsAll.ItemClick
        Me.Cursor = Cursors.WaitCursor
        ShowTodaysApptsAllResources()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub mnuActivePatientAlertsRpt_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuActivePatientAlertsRpt.ItemClick
        Me.Cursor = Cursors.WaitCursor
        ' The key ShowPatientAlertsReport fills the active alerts for.
        ShowPatientAlertsReport(StringResources.GetString(52141))
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub mnuTodaysApptsAllRpt_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuTodaysApptsAllRpt.ItemClick
        Me.Cursor = Cursors.WaitCursor
        ShowTodaysApptsAllResourcesBill()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The resource-group item and the all-resources page item share this handler and give the same
    ''' report.
    ''' </summary>
    Private Sub mnuApptsResourceGrp_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuApptsResourceGrp.ItemClick, mnuAllResourceRptPages.ItemClick
        Me.Cursor = Cursors.WaitCursor
        ShowTodaysApptsAllResourcesAlternate()
        Me.Cursor = Cursors.Default
    End Sub

    ' The transportation reports run over today, 12:00 AM to 11:59 PM as frmReportDates takes a day;
    ' the alerts reports over the dates chosen in frmReportDates. The keys are those each report's
    ' Select Case takes.
    Private Sub mnuTransAllRes_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuTransAllRes.ItemClick
        ' Today.AddDays(1) is the next midnight; taking away one minute gives 11:59 PM today as
        ' the end of the range.
        ShowTransportationReport(Today, Today.AddDays(1).AddMinutes(-1), StringResources.GetString(142384))
    End Sub

    Private Sub mnuTransPageBreak_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuTransPageBreak.ItemClick
        ShowTransportationReport(Today, Today.AddDays(1).AddMinutes(-1), StringResources.GetString(211490))
    End Sub

    ''' <summary>
    ''' Three alert menu items share this handler. Each item's caption becomes both the dialog title
    ''' and its txtSource, which is how the dialog knows which alerts report was asked for.
    ''' </summary>
    Private Sub mnuAlerts_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuUserAlerts.ItemClick, mnuGeneralAlerts.ItemClick, mnuAppointmentAlerts.ItemClick
        FormAlreadyOpen(frmReportDates, True)
        frmReportDates.Show()
        frmReportDates.deFrom.DateTime = Today
        frmReportDates.deTo.DateTime = Today
        frmReportDates.Text = e.Item.Caption
        frmReportDates.txtSource.Text = e.Item.Caption
    End Sub

    Private Sub mnuBirthdayReport_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuBirthdayReport.ItemClick
        ' The birthdays of this month.
        ShowPatientBirthdayReport(Today.Month)
    End Sub

    Private Sub mnuBirthdayLabels_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuBirthdayLabels.ItemClick
        ' This month's birthdays, filled as the birthday report fills them, on mailing labels.
        Dim birthdays As New dsAppointmentHistory.vPatientBirthdayReportDataTable
        ' The table is filled with the current month's number, for example 3 in March, the same
        ' argument the birthday report receives.
        Call New dsAppointmentHistoryTableAdapters.vPatientBirthdayReportTableAdapter().Fill(birthdays, Today.Month)
        ' The labels report is bound to the filled table, and three of its label controls are
        ' bound to the name, address and city-state-zip columns, so one label prints per row.
        Dim xrReport As New Labels
        xrReport.DataSource = birthdays
        xrReport.XrLabel34.DataBindings.Add("Text", birthdays, "FullName")
        xrReport.XrLabel50.DataBindings.Add("Text", birthdays, "PatientAddress")
        xrReport.XrLabel19.DataBindings.Add("Text", birthdays, "CityStateZip")
        xrReport.ShowPreview()
    End Sub

#End Region

End Class
