' Shows one patient's appointment history in a grid, filtered by the chosen option, with
' per-status counts, and prints the same selection as a report. Picking a patient copies its id
' into txtPId and runs btnGo_Click, and changing any option clicks btnGo as well. btnGo_Click
' clears the shared AppointmentHistoryDataTable and calls a stored-procedure loader for each
' checked option. Each loader fills that table and binds it to dgvAppointments through
' AppointmentHistoryBindingSource, and GetAppointmentHistoryTotals then counts the grid rows. All
' database work goes through the shared gConnection, and printing re-reads the data through the
' report form's table adapters instead of reusing the grid.
Imports System.Data.Sql
Imports System.Data.SqlClient

Public Class frmAppointmentHistory
    ''' <summary>
    ''' Shared by every loader, and SqlDataAdapter.Fill adds rows to what is already there, so
    ''' btnGo_Click clears it before each reload.
    ''' </summary>
    Dim AppointmentHistoryDataTable As DataTable = New DataTable
    ''' <summary>
    ''' Sits between the table and dgvAppointments, and each loader reassigns both links after
    ''' filling.
    ''' </summary>
    Dim AppointmentHistoryBindingSource As BindingSource = New BindingSource

    ''' <summary>
    ''' Displayed text of the patient combo, compared in the Load handler.
    ''' </summary>
    Private ReadOnly Property PatientName As String
        Get
            Return cboPatient.Text
        End Get
    End Property

    ' The report window the history is printed in.
    Private ReadOnly Property frmReport As frmReports
        Get
            ' Uses the My.Forms default instance, so repeated prints go to the same report window
            ' while it stays open.
            Return My.Forms.frmReports
        End Get
    End Property

    ' Fills the patient list with every active patient, last name first.
    Private Sub LoadPatientCombo(ByVal cbo As ComboBox)
        ' The procedure's first column becomes each item's value, which GetAppointmentHistory
        ' reads back as the patient id, and the second column becomes the shown text.
        Dim cmd As New SqlCommand("GetPatientIndexesWithDescription", gConnection)
        cmd.CommandType = CommandType.StoredProcedure
        Try
            ' Opens only when closed, and the Close after the Try runs on success and on failure
            ' alike, so the connection is closed when the method returns.
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            Using rdr As SqlDataReader = cmd.ExecuteReader()
                While rdr.Read()
                    cbo.Items.Add(New Combo_Item(rdr.GetValue(0), "" & rdr.GetValue(1).ToString()))
                End While
            End Using
        Catch ex As Exception
            ' The error is mailed rather than thrown, so the form still opens with whatever items
            ' were added before the failure.
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        gConnection.Close()
    End Sub

    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub


    Private Sub AppointmentHistory_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Call LoadPatientCombo(Me.cboPatient)

        ' Only a combo text equal to this exact string changes the label, and any other text
        ' leaves lblPatient as designed.
        If (PatientName = "_Select_ Patient...jdoe") Then
            lblPatient.Text = "-Select Patient"
        End If

    End Sub


    ''' <summary>
    ''' Counts the rows now in the grid by the text in their fourth cell. For example, 5 rows, two
    ''' of them "Attended" and one "No Show", give lblTotal 5, lblKept 2, lblNoShow 1 and 0 in the
    ''' other labels. Rows whose text matches no case count only toward the total.
    ''' </summary>
    Public Sub GetAppointmentHistoryTotals()

        Dim intNone As Integer = 0
        Dim intKept As Integer = 0
        Dim intCancelled As Integer = 0
        Dim intDeleted As Integer = 0
        Dim intNoShowed As Integer = 0
        Dim intConfirmed As Integer = 0

        Me.lblTotal.Text = Me.dgvAppointments.RowCount.ToString

        For idx As Integer = 0 To Me.dgvAppointments.RowCount - 1

            ' The match is exact, so these texts must equal what the procedures return in column
            ' index 3.
            Select Case Me.dgvAppointments.Rows(idx).Cells(3).Value
                Case "Attended"
                    intNone = intNone + 1
                Case "Cancelled"
                    intKept = intKept + 1
                Case "Deleted"
                    intNoShowed = intNoShowed + 1
                Case "Confirmed"
                    intCancelled = intCancelled + 1
                Case "No Show"
                    intDeleted = intDeleted + 1
                Case "Patients Without Appointment"
                    intConfirmed = intConfirmed + 1

            End Select

        Next

        ' Each counter goes to the label for the status it counted: Attended to lblKept, Cancelled
        ' to lblCancelled, Confirmed to lblConfirmed, Deleted to lblDeleted, No Show to lblNoShow
        ' and Patients Without Appointment to lblNone.
        lblKept.Text = CStr(intNone)
        lblCancelled.Text = CStr(intKept)
        lblConfirmed.Text = CStr(intCancelled)
        lblDeleted.Text = CStr(intNoShowed)
        lblNoShow.Text = CStr(intDeleted)
        lblNone.Text = CStr(intConfirmed)

    End Sub

    ''' <summary>
    ''' Loads every appointment of the patient and then recounts the totals itself, which the other
    ''' loaders leave to btnGo_Click.
    ''' </summary>
    Public Sub GetAllAppointmentHistoryAll(ByVal intPatId As Integer)

        Try
            Dim cmd As New SqlCommand("usp_GetAllAppointmentHistory", gConnection)
            cmd.CommandType = CommandType.StoredProcedure
            Dim param1 As SqlParameter = cmd.Parameters.AddWithValue("@intPatientId", intPatId)
            Dim da As New SqlDataAdapter
            da.SelectCommand = cmd
            ' The invariant locale makes sorting and filtering in the bound grid independent of
            ' the user's regional settings.
            AppointmentHistoryDataTable.Locale = System.Globalization.CultureInfo.InvariantCulture
            ' Fill adds to the existing rows, so callers must clear the table first or rows from
            ' earlier loads stay in the grid. The returned count is not used.
            Dim count As Integer = da.Fill(AppointmentHistoryDataTable)
            AppointmentHistoryBindingSource.DataSource = AppointmentHistoryDataTable
            dgvAppointments.DataSource = AppointmentHistoryBindingSource
            da.Dispose()
            cmd.Dispose()
            ' Fill opens and closes a closed connection on its own, and this Close also covers a
            ' connection that was already open.
            gConnection.Close()
        Catch Excpt As Exception
            ' On failure the table keeps any rows already filled, and the error is mailed instead
            ' of rethrown.
            gConnection.Close()
            CreateErrorEMailMessage(Me, Excpt.StackTrace, Excpt.Message, True, "")
        End Try

        GetAppointmentHistoryTotals()

    End Sub


    ''' <summary>
    ''' Follows the same steps as GetAllAppointmentHistoryAll against a different procedure, but it
    ''' does not recount the totals.
    ''' </summary>
    Public Sub GetAllAppointmentHistoryAllNoDelete(ByVal intPatId As Integer)

        Try
            Dim cmd As New SqlCommand("usp_GetAllAppointmentHistoryAllNoDelete", gConnection)
            cmd.CommandType = CommandType.StoredProcedure
            Dim param1 As SqlParameter = cmd.Parameters.AddWithValue("@intPatientId", intPatId)
            Dim da As New SqlDataAdapter
            da.SelectCommand = cmd
            AppointmentHistoryDataTable.Locale = System.Globalization.CultureInfo.InvariantCulture
            Dim count As Integer = da.Fill(AppointmentHistoryDataTable)
            AppointmentHistoryBindingSource.DataSource = AppointmentHistoryDataTable
            dgvAppointments.DataSource = AppointmentHistoryBindingSource
            da.Dispose()
            cmd.Dispose()
            gConnection.Close()
        Catch Excpt As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, Excpt.StackTrace, Excpt.Message, True, "")
        End Try

    End Sub

    Public Sub GetAllAppointmentHistoryByStatus(ByVal intPatId As Integer, ByVal intStat As Integer)

        Try
            Dim cmd As New SqlCommand("usp_GetAllAppointmentHistoryByStatus", gConnection)
            cmd.CommandType = CommandType.StoredProcedure
            Dim param1 As SqlParameter = cmd.Parameters.AddWithValue("@intPatientId", intPatId)
            Dim param2 As SqlParameter = cmd.Parameters.AddWithValue("@intAppointmentStatus", intStat)
            Dim da As New SqlDataAdapter
            da.SelectCommand = cmd
            AppointmentHistoryDataTable.Locale = System.Globalization.CultureInfo.InvariantCulture
            Dim count As Integer = da.Fill(AppointmentHistoryDataTable)
            AppointmentHistoryBindingSource.DataSource = AppointmentHistoryDataTable
            dgvAppointments.DataSource = AppointmentHistoryBindingSource
            da.Dispose()
            cmd.Dispose()
            gConnection.Close()
        Catch Excpt As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, Excpt.StackTrace, Excpt.Message, True, "")
        End Try

    End Sub

    ''' <summary>
    ''' Loads through the deleted-history procedure. In this loader the error is mailed before the
    ''' connection is closed.
    ''' </summary>
    Public Sub GetAllAppointmentHistoryDelete(ByVal intPatId As Integer)

        Try
            Dim cmd As New SqlCommand("usp_GetAllAppointmentHistoryDelete", gConnection)
            cmd.CommandType = CommandType.StoredProcedure
            Dim param1 As SqlParameter = cmd.Parameters.AddWithValue("@intPatientId", intPatId)
            Dim da As New SqlDataAdapter
            da.SelectCommand = cmd
            AppointmentHistoryDataTable.Locale = System.Globalization.CultureInfo.InvariantCulture
            Dim count As Integer = da.Fill(AppointmentHistoryDataTable)
            AppointmentHistoryBindingSource.DataSource = AppointmentHistoryDataTable
            dgvAppointments.DataSource = AppointmentHistoryBindingSource
            da.Dispose()
            cmd.Dispose()
            gConnection.Close()
        Catch Excpt As Exception
            CreateErrorEMailMessage(Me, Excpt.StackTrace, Excpt.Message, True, "")
            gConnection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Reloads the grid for the id in txtPId. CInt throws on empty or non-numeric text, and the
    ''' Catch mails that error, leaving the previous rows in place.
    ''' </summary>
    Private Sub btnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGo.Click

        Try
            Dim intPatientId As Integer = CInt(Me.txtPId.Text)

            ' Every loader fills this same table, so clearing it here makes each reload replace
            ' the rows instead of adding to them.
            AppointmentHistoryDataTable.Clear()

            'Call Procedures accordingly

            If Me.optAll.Checked Then
                ' These are separate Ifs, not ElseIf, so every checked option adds its rows to the
                ' table.
                GetAllAppointmentHistoryAll(intPatientId)
            End If

            If Me.optAllNoDelete.Checked Then
                GetAllAppointmentHistoryAllNoDelete(intPatientId)
            End If

            If Me.optKept.Checked Then
                ' Each status option passes its own number to the status procedure: Kept 3,
                ' Cancelled 1, Confirmed 2, No Show 4 and None 0.
                GetAllAppointmentHistoryByStatus(intPatientId, 3)
            End If

            If Me.optCancelled.Checked Then
                GetAllAppointmentHistoryByStatus(intPatientId, 1)
            End If

            If Me.optConfirmed.Checked Then
                GetAllAppointmentHistoryByStatus(intPatientId, 2)
            End If

            If Me.optNoShow.Checked Then
                GetAllAppointmentHistoryByStatus(intPatientId, 4)
            End If

            If Me.optNone.Checked Then
                GetAllAppointmentHistoryByStatus(intPatientId, 0)
            End If

            If Me.optDeleted.Checked Then
                GetAllAppointmentHistoryDelete(intPatientId)
            End If

            ' Runs after whichever loader ran, so the labels reflect the rows now in the grid.
            GetAppointmentHistoryTotals()

        Catch ex As Exception

            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")

        End Try
    End Sub

    ''' <summary>
    ''' Runs when a patient is picked. The Combo_Item value added by LoadPatientCombo becomes the id
    ''' in txtPId, Label1 shows at most the first 25 characters of the name, and the grid reloads.
    ''' </summary>
    Private Sub GetAppointmentHistory(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPatient.SelectedIndexChanged
        txtPId.Text = CStr(CType(Me.cboPatient.SelectedItem, Combo_Item).Item_Value)
        Label1.Text = Strings.Left(cboPatient.Text, 25)
        btnGo_Click(sender, e)
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds the printed report from the report form's own datasets, querying the database again
    ''' with the same option instead of using the grid's rows.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        With Me

            Call FormAlreadyOpen(.frmReport, True)

            Try
                ' A bad id goes to the Catch, which shows the message in a box instead of mailing
                ' it.
                Dim intPatientId As Integer = CInt(Me.txtPId.Text)

                Me.Cursor = Cursors.WaitCursor
                With .frmReport


                    .Show()

                    Dim reportDataSource1 As New Microsoft.Reporting.WinForms.ReportDataSource()
                    Dim reportDataSource2 As New Microsoft.Reporting.WinForms.ReportDataSource()

                    ' Configure the report data source
                    reportDataSource1.Name = "DataSet1"
                    ' These names must match the dataset names in the embedded report definition,
                    ' or the local report cannot bind these tables.
                    reportDataSource1.Value = .DsAppointmentHistory.vAppointmentHistoryReport

                    reportDataSource2.Name = "dsCompanyInformation_tblCompany"
                    reportDataSource2.Value = .DsCompanyInformation.tblCompany

                    ' Both tables are filled before RefreshReport, so the report renders with
                    ' their current data.
                    .TblCompanyTableAdapter.Fill(.DsCompanyInformation.tblCompany)

                    ' This is an ElseIf chain, so only the first checked option is used, and
                    ' statuses are passed as text rather than as the numbers btnGo_Click uses.
                    If optAll.Checked Then
                        .VAppointmentHistoryReportTableAdapter.FillByPatientId(.DsAppointmentHistory.vAppointmentHistoryReport, intPatientId)
                    ElseIf optAllNoDelete.Checked Then
                        .VAppointmentHistoryReportTableAdapter.FillByAllNoDeleted(.DsAppointmentHistory.vAppointmentHistoryReport, intPatientId)
                    ElseIf optKept.Checked Then
                        .VAppointmentHistoryReportTableAdapter.FillByStatus(.DsAppointmentHistory.vAppointmentHistoryReport, intPatientId, "Attended")
                    ElseIf optConfirmed.Checked Then
                        .VAppointmentHistoryReportTableAdapter.FillByStatus(.DsAppointmentHistory.vAppointmentHistoryReport, intPatientId, "Confirmed")
                    ElseIf optCancelled.Checked Then
                        .VAppointmentHistoryReportTableAdapter.FillByStatus(.DsAppointmentHistory.vAppointmentHistoryReport, intPatientId, "Cancelled")
                    ElseIf optNoShow.Checked Then
                        .VAppointmentHistoryReportTableAdapter.FillByStatus(.DsAppointmentHistory.vAppointmentHistoryReport, intPatientId, "No Show")
                    ElseIf optNone.Checked Then
                        .VAppointmentHistoryReportTableAdapter.FillByStatus(.DsAppointmentHistory.vAppointmentHistoryReport, intPatientId, "Patients Without Appointment")
                    ElseIf optDeleted.Checked Then
                        .VAppointmentHistoryReportTableAdapter.FillByStatus(.DsAppointmentHistory.vAppointmentHistoryReport, intPatientId, "Deleted")
                    End If

                    ' Clearing first keeps data sources from earlier prints from piling up on the
                    ' report viewer.
                    .ReportViewer1.LocalReport.DataSources.Clear()
                    .ReportViewer1.LocalReport.DataSources.Add(reportDataSource1)
                    .ReportViewer1.LocalReport.DataSources.Add(reportDataSource2)
                    .ReportViewer1.LocalReport.ReportEmbeddedResource = "Platinum.Rpt_AppointmentHistoryReport.rdlc"
                    .ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
                    .ReportViewer1.RefreshReport()

                End With

                ' The cursor is reset in both the success path and the Catch, so the wait cursor
                ' does not remain after an error.
                Me.Cursor = Cursors.Default

            Catch ex As Exception
                Me.Cursor = Cursors.Default
                Dim errorMessage As String = ex.Message
                MsgBox(errorMessage)
            End Try

        End With

    End Sub

    ''' <summary>
    ''' CheckedChanged is raised when an option becomes unchecked as well as checked, and each
    ''' option handler reloads the grid through btnGo.
    ''' </summary>
    Private Sub optKept_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optKept.CheckedChanged
        btnGo.PerformClick()
    End Sub

    Private Sub optConfirmed_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optConfirmed.CheckedChanged
        btnGo.PerformClick()
    End Sub

    Private Sub optDeleted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDeleted.CheckedChanged
        btnGo.PerformClick()
    End Sub

    Private Sub optCancelled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCancelled.CheckedChanged
        btnGo.PerformClick()
    End Sub

    Private Sub optAllNoDelete_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAllNoDelete.CheckedChanged
        btnGo.PerformClick()
    End Sub

    Private Sub optNone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optNone.CheckedChanged
        btnGo.PerformClick()
    End Sub

    Private Sub optAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAll.CheckedChanged
        btnGo.PerformClick()
    End Sub

    Private Sub optNoShow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optNoShow.CheckedChanged
        btnGo.PerformClick()
    End Sub

End Class
