' Stamps the month scheduler report's printed-date label with the current date and time when
' printing starts.
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting

Public Class rptSchedulerMonth

    Private Sub rptSchedulerMonth_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        ' The conversion uses the current culture's default format, so the text includes both date
        ' and time.
        Me.lblDatePrinted.Text = "Date Printed: " + CType(Now(), String)
    End Sub

End Class
