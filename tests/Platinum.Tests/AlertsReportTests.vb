' The alerts report (modEmployeePatientReports.ShowAlertsReport) on frmReports, over the SQL Server stand-in.
Public Class AlertsReportTests
    Implements IClassFixture(Of SqlServerFixture)

    Public Sub New(fixture As SqlServerFixture)
        UseDatabase(fixture)
    End Sub

    <Fact>
    Public Sub GeneralAlertsReportShowsTheGeneralAlertsOfTheDates()
        ' Two general alerts in March (one after it), and an appointment's alert in March.
        Sql("INSERT INTO tblAlerts (dtmAlertDate, strRemarks, intAppointmentID) VALUES (@p0, 'Fire drill', NULL), (@p1, 'Roof repair', NULL), (@p2, 'Too late', NULL), (@p0, 'Bring X-rays', 7)",
            #3/2/2022 9:00 AM#, #3/20/2022 1:00 PM#, #4/5/2022 9:00 AM#)
        Dim report = Platinum.My.MyProject.Forms.frmReports
        Assert.Empty(Answered(Sub() A.modEmployeePatientReports.ShowAlertsReport(#3/1/2022#, #3/31/2022#, A.StringResources.GetString(211495))))
        Dim alerts = report.DsAlerts.vAlerts
        Dim shown = report.ReportViewer1.LocalReport.DataSources(0).Value
        Dim layout = report.ReportViewer1.LocalReport.ReportEmbeddedResource
        report.Close()
        Assert.Equal({"Fire drill", "Roof repair"}, alerts.Select(Function(r) r("Note")).OrderBy(Function(n) n))
        Assert.Same(alerts, shown)
        Assert.Equal(A.StringResources.GetString(304379), layout) ' the general alerts' layout
    End Sub
End Class
