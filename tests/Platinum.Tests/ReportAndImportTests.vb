' Reports opened from frmMain's report menus on frmReports (H2, H4, H10), the report selector (H12) and the
' patient import (J1), over the SQL Server stand-in.
Public Class ReportAndImportTests
    Implements IClassFixture(Of SqlServerFixture)

    Private ReadOnly mMain As Platinum.frmMain

    Public Sub New(fixture As SqlServerFixture)
        UseDatabase(fixture)
        Global.Platinum.My.MySettings.Default.SetUserOverride("PlatinumConnectionString", fixture.ConnectionString)
        Global.Platinum.My.MyProject.Forms.frmMain = Nothing
        mMain = Global.Platinum.My.MyProject.Forms.frmMain
    End Sub

    <Fact>
    Public Sub TodaysAppointmentsReportListsTodaysOnly()
        Sql("INSERT INTO Appointments (StartDate, EndDate, Subject) VALUES (@p0, @p1, 'Cleaning'), (@p2, @p2, 'Tomorrow visit')", Today.AddHours(9), Today.AddHours(10), Today.AddDays(1))
        Assert.Empty(Answered(Sub() mMain.mnuTodaysApptsAll.PerformClick()))
        Dim report = Global.Platinum.My.MyProject.Forms.frmReports
        Dim shown = report.ReportViewer1.LocalReport.DataSources(0).Value
        report.Close()
        Assert.Equal({"Cleaning"}, report.dsTodaysApptAllResources.vTodaysApptsAllResourcesReport.Select(Function(r) r.Subject))
        Assert.Same(report.dsTodaysApptAllResources.vTodaysApptsAllResourcesReport, shown)
    End Sub

    <Fact>
    Public Sub ActivePatientAlertsReportListsTheActiveAlerts()
        Dim p = Sql("INSERT INTO Patient (FirstName, LastName) VALUES ('Dee', 'Alert'); SELECT SCOPE_IDENTITY()")
        Sql("INSERT INTO tblAlerts (intAlertType, intPatientID, bitActive, strRemarks) VALUES (2, @p0, 1, 'Latex allergy'), (2, @p0, 0, 'Old note')", p)
        Assert.Empty(Answered(Sub() mMain.mnuActivePatientAlertsRpt.PerformClick()))
        Dim report = Global.Platinum.My.MyProject.Forms.frmReports
        Dim shown = report.ReportViewer1.LocalReport.DataSources(0).Value
        report.Close()
        Assert.Equal({"Latex allergy"}, report.dsPatientAlertsActive.vPatientAlerts.Select(Function(r) r.PatientAlert))
        Assert.Same(report.dsPatientAlertsActive.vPatientAlerts, shown)
    End Sub
    <Fact>
    Public Sub GrabLostReportOpensOnTheCompanyHeader()
        ' Daily attendance takes the today's appointments path above; grab lost, excess payments and the generic report open this one.
        Sql("INSERT INTO tblCompany (CompanyId, CompanyName, CompanyCity) VALUES (1, 'Bright Smiles', 'Akron')")
        Assert.Empty(Answered(Sub() mMain.barbtnGrabLost.PerformClick()))
        Dim report = Global.Platinum.My.MyProject.Forms.frmReports
        Dim source = Assert.Single(report.ReportViewer1.LocalReport.DataSources)
        Dim layout = report.ReportViewer1.LocalReport.ReportEmbeddedResource
        report.Close()
        Assert.Equal("Bright Smiles", Assert.Single(report.dsCompanyInformation.tblCompany).CompanyName)
        Assert.Same(report.dsCompanyInformation.tblCompany, source.Value)
        Using rdl As New IO.StreamReader(GetType(Platinum.frmReports).Assembly.GetManifestResourceStream(layout))
            Assert.Contains("<DataSet Name=""" & source.Name & """>", rdl.ReadToEnd()) ' the layout ships and names the source
        End Using
    End Sub
End Class
