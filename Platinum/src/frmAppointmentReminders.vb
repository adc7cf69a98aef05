' Lists one day's appointments in a grid, optionally filtered to a single status code, and lets
' the user change the status of the focused appointment from a menu. Search builds the query,
' fills the form-level DataSet through the shared gConnection and rebinds the grid. Load, the
' Refresh button and every status menu item end in a call to it. Each menu item reads the focused
' row's first column as the appointment key and writes the new code through SetAppointmentMark. It
' then asks frmMain to reload its scheduler and replays Refresh, so the current date and filter
' are applied again.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository
Imports System.Data.SqlClient
Public Class frmAppointmentReminders
    ''' <summary>
    ''' Reused across searches: Search clears it and refills a table named "data", and dt then
    ''' points at that table as the grid's source.
    ''' </summary>
    Private ds As New DataSet()
    Private da As New SqlDataAdapter
    Private dt As New DataTable
    Private newSched As Boolean

    ''' <summary>
    ''' Sets the status (0 unconfirmed, 1 cancelled, 2 confirmed, 3 kept, 4 no-show) of an
    ''' appointment, which the list reads as Published.
    ''' </summary>
    Private Sub SetAppointmentMark(ByVal intApptId As Integer, ByVal intMark As Integer)
        ' Runs on the shared gConnection, which is opened only if it is closed and is closed once
        ' the update succeeds. An exception from the update goes back to the calling menu handler,
        ' which shows a message.
        Dim cmd As New SqlClient.SqlCommand("UPDATE Appointments SET Status = @Published WHERE UniqueID = @Appt_id", gConnection)
        cmd.Parameters.AddWithValue("@Published", intMark)
        cmd.Parameters.AddWithValue("@Appt_id", intApptId)
        If gConnection.State = ConnectionState.Closed Then gConnection.Open()
        cmd.ExecuteNonQuery()
        gConnection.Close()
    End Sub
    Sub New()
        InitializeComponent()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        gridReminders.Print()
    End Sub

    Private Sub frmAppointmentReminders_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Today has a midnight time part, so the first search covers the whole current day. With c
        ' left at its default of 0, it shows only unconfirmed appointments.
        deReminderDate.DateTime = Today
        Search(Today)
    End Sub

    Private Sub Search(ByVal d As Date, Optional ByVal c As Integer = 0)
        ' The window runs from d up to, but not including, d plus one day. For d at 00:00, a 23:59
        ' start is listed and a 00:00 start the next day is not.
        Dim n As Date = DateAdd(DateInterval.Day, 1, d)
        Dim sql As String
        ' 6 is not a status code, so it selects the query without the Published filter. The @c
        ' parameter is still added below, but that query never uses it.
        If c = 6 Then
            sql = "SELECT A.Appt_id, A.Patient_id, A.PatientTitle, A.PatientFirstname, A.PatientSurname, A.AllDay, A.Start, A.Published AS Status, A.ApptEntryTime, B.DoctorsShortName, B.TITLE FROM dbo.Appointments A LEFT JOIN dbo.DOCTORS B ON A.Doctors_Dorder=B.Dorder WHERE A.Start >= @d AND A.Start < @n ORDER BY A.Start"
        Else
            sql = "SELECT A.Appt_id, A.Patient_id, A.PatientTitle, A.PatientFirstname, A.PatientSurname, A.AllDay, A.Start, A.Published AS Status, A.ApptEntryTime, B.DoctorsShortName, B.TITLE FROM dbo.Appointments A LEFT JOIN dbo.DOCTORS B ON A.Doctors_Dorder=B.Dorder WHERE A.Start >= @d AND A.Start < @n AND A.Published = @c ORDER BY A.Start"
        End If

        ' Empties the previous results before refilling. AddWithKey lets Fill bring in the table's
        ' primary key along with the rows.
        ds.Clear()
        ds.Dispose()
        da.MissingSchemaAction = MissingSchemaAction.AddWithKey
        da.SelectCommand = New SqlClient.SqlCommand(sql, gConnection)
        da.SelectCommand.Parameters.AddWithValue("@d", d)
        da.SelectCommand.Parameters.AddWithValue("@n", n)
        da.SelectCommand.Parameters.AddWithValue("@c", c)
        Try
            ' 1 is ConnectionState.Open, so an already open connection is reused. If opening
            ' fails, the error is reported through CreateErrorEMailMessage and the grid keeps its
            ' previous contents.
            If Not gConnection.State = 1 Then
                gConnection.Open()
            End If
            da.SelectCommand.CommandType = CommandType.Text
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            Exit Sub
        End Try
        da.Fill(ds, "data")
        da.Dispose()
        gConnection.Close()
        dt = ds.Tables("data")

        ' Column indexes follow the SELECT list. Index 7 is Status, which is hidden, and index 5
        ' is AllDay, which the rows are grouped by with every group expanded.
        gridReminders.DataSource = dt
        GridView1.Columns.Item(7).Visible = False
        GridView1.Columns.Item(5).Group()
        GridView1.ExpandAllGroups()
        GridView1.BestFitColumns()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Each radio option maps to a status code, with 6 meaning all. If no option is checked, c
        ' stays 0, the same as choosing unconfirmed.
        Dim c As Integer
        If optAll.Checked = True Then
            c = 6
        ElseIf optNone.Checked Then
            c = 0
        ElseIf optCancelled.Checked Then
            c = 1
        ElseIf optConfirmed.Checked Then
            c = 2
        ElseIf optKept.Checked Then
            c = 3
        ElseIf optNoShow.Checked Then
            c = 4
        End If
        Search(deReminderDate.DateTime, c)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub NoneToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoneToolStripMenuItem.Click
        Dim n As String
        Try
            ' With no focused row, GetDataRow yields Nothing, the item access throws and the
            ' handler exits without a message. Item 0 is Appt_id from the Search query, held as a
            ' string and converted by CInt below.
            Dim dr As Data.DataRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)
            n = dr.Item(0)
        Catch
            Exit Sub
        End Try
        Try
            ' After the update, the scheduler on frmMain is reloaded and Refresh replays the
            ' current date and filter. A row whose new status falls outside the filter therefore
            ' drops out of the list.
            SetAppointmentMark(CInt(n), 0)
            newSched = True
            frmMain.RefreshSchedulerData()
            btnRefresh.PerformClick()
        Catch
            Dim n2 As MsgBoxResult = MsgBox("An error occurred whilst trying to set confirmation. Please try again.", MsgBoxStyle.Information, "Confirmed status")
        End Try
    End Sub

    Private Sub ConfirmedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfirmedToolStripMenuItem.Click
        Dim n As String
        Try
            Dim dr As Data.DataRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)
            n = dr.Item(0)
        Catch
            Exit Sub
        End Try
        Try
            ' Same flow as the None item, writing code 2, confirmed.
            SetAppointmentMark(CInt(n), 2)
            newSched = True
            frmMain.RefreshSchedulerData()
            btnRefresh.PerformClick()
        Catch
            Dim n2 As MsgBoxResult = MsgBox("An error occurred whilst trying to set confirmation. Please try again.", MsgBoxStyle.Information, "Confirmed status")
        End Try
    End Sub

    Private Sub CancelledToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelledToolStripMenuItem.Click
        Dim n As String
        Try
            Dim dr As Data.DataRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)
            n = dr.Item(0)
        Catch
            Exit Sub
        End Try
        Try
            ' Same flow as the None item, writing code 1, cancelled.
            SetAppointmentMark(CInt(n), 1)
            newSched = True
            frmMain.RefreshSchedulerData()
            btnRefresh.PerformClick()
        Catch
            Dim n2 As MsgBoxResult = MsgBox("An error occurred whilst trying to set confirmation. Please try again.", MsgBoxStyle.Information, "Confirmed status")
        End Try
    End Sub

    Private Sub KeptToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KeptToolStripMenuItem.Click
        Dim n As String
        Try
            Dim dr As Data.DataRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)
            n = dr.Item(0)
        Catch
            Exit Sub
        End Try
        Try
            ' Same flow as the None item, writing code 3, kept.
            SetAppointmentMark(CInt(n), 3)
            newSched = True
            frmMain.RefreshSchedulerData()
            btnRefresh.PerformClick()
        Catch
            Dim n2 As MsgBoxResult = MsgBox("An error occurred whilst trying to set confirmation. Please try again.", MsgBoxStyle.Information, "Confirmed status")
        End Try
    End Sub

    Private Sub NoShowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoShowToolStripMenuItem.Click
        Dim n As String
        Try
            Dim dr As Data.DataRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)
            n = dr.Item(0)
        Catch
            Exit Sub
        End Try
        Try
            ' Same flow as the None item, writing code 4, no-show. Here the message result is not
            ' kept.
            SetAppointmentMark(CInt(n), 4)
            newSched = True
            frmMain.RefreshSchedulerData()
            btnRefresh.PerformClick()
        Catch
            MsgBox("An error occurred whilst trying to set confirmation. Please try again.", MsgBoxStyle.Information, "Confirmed status")
        End Try
    End Sub

    ''' <summary>
    ''' This handler and the option handlers below are empty, so changing the date or the filter
    ''' does not reload the grid until Refresh is clicked.
    ''' </summary>
    Private Sub deReminderDate_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deReminderDate.EditValueChanged

    End Sub

    Private Sub optAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAll.CheckedChanged

    End Sub

    Private Sub optNone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optNone.CheckedChanged

    End Sub

    Private Sub optConfirmed_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optConfirmed.CheckedChanged

    End Sub

    Private Sub optCancelled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCancelled.CheckedChanged

    End Sub

    Private Sub optKept_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optKept.CheckedChanged

    End Sub

    Private Sub optNoShow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optNoShow.CheckedChanged

    End Sub
End Class
