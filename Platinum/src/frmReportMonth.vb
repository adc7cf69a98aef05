Public Class frmReportMonth

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmReportMonth_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' load year
        Dim yr As Integer = Year(Today) - 10
        ' Twenty years starting ten back, e.g. 2014 to 2033 in 2024, so the current year is always
        ' in the list.
        For x As Integer = 1 To 20
            Me.cboYear.Items.Add(yr)
            yr = yr + 1
        Next
        ' In a drop-down list, setting Text selects the matching item.
        cboYear.Text = Year(Today)

        ' set current month as default
        Dim strMonthName As String = MonthName(Month(Today))
        cboMonth.Text = strMonthName

    End Sub

    Private Sub btnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGo.Click
        ' The calendar's month view shows the month and year chosen, loads it, and its month print
        ' prints it.
        My.Forms.frmMain.SchedulerControl1.ActiveViewType = DevExpress.XtraScheduler.SchedulerViewType.Month
        My.Forms.frmMain.SchedulerControl1.Start = New Date(CInt(cboYear.Text), cboMonth.Items.IndexOf(cboMonth.Text) + 1, 1)
        My.Forms.frmMain.SchedulerControl1.Refresh()
        My.Forms.frmMain.ShowMonthReport()
    End Sub
End Class
