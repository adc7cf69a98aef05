' Reports opened from frmMain's report menus on frmReports, the report selector and the
' patient import (J1), over the SQL Server stand-in.
Public Class ReportAndImportTests
    Implements IClassFixture(Of SqlServerFixture)

    Private ReadOnly mMain As Platinum.frmMain

    Public Sub New(fixture As SqlServerFixture)
        UseDatabase(fixture)
        ' Clearing the default instance makes My.Forms build a new frmMain for this test instead
        ' of reusing one left over from an earlier test.
        Global.Platinum.My.MyProject.Forms.frmMain = Nothing
        mMain = Global.Platinum.My.MyProject.Forms.frmMain
    End Sub

    <Fact>
    Public Sub TodaysAppointmentsReportListsTodaysOnly()
        ' A 09:00–10:00 visit today and one at midnight tomorrow. Only the first falls within
        ' today.
        Sql("INSERT INTO Appointments (StartDate, EndDate, Subject) VALUES (@p0, @p1, 'Cleaning'), (@p2, @p2, 'Tomorrow visit')", Today.AddHours(9), Today.AddHours(10), Today.AddDays(1))
        Assert.Empty(Answered(Sub() mMain.mnuTodaysApptsAll.PerformClick()))
        Dim report = Global.Platinum.My.MyProject.Forms.frmReports
        ' The viewer's first data source is captured before the window closes.
        Dim shown = report.ReportViewer1.LocalReport.DataSources(0).Value
        report.Close()
        Assert.Equal({"Cleaning"}, report.dsTodaysApptAllResources.vTodaysApptsAllResourcesReport.Select(Function(r) r.Subject))
        ' Same, not Equal: the viewer must be bound to the very table the report filled.
        Assert.Same(report.dsTodaysApptAllResources.vTodaysApptsAllResourcesReport, shown)
    End Sub

    <Fact>
    Public Sub ActivePatientAlertsReportListsTheActiveAlerts()
        Dim p = Sql("INSERT INTO Patient (FirstName, LastName) VALUES ('Dee', 'Alert'); SELECT SCOPE_IDENTITY()")
        ' Two alerts of the same type for one patient, one active and one not. Only the bitActive
        ' = 1 row should be listed.
        Sql("INSERT INTO tblAlerts (intAlertType, intPatientID, bitActive, strRemarks) VALUES (2, @p0, 1, 'Latex allergy'), (2, @p0, 0, 'Old note')", p)
        Assert.Empty(Answered(Sub() mMain.mnuActivePatientAlertsRpt.PerformClick()))
        Dim report = Global.Platinum.My.MyProject.Forms.frmReports
        Dim shown = report.ReportViewer1.LocalReport.DataSources(0).Value
        report.Close()
        Assert.Equal({"Latex allergy"}, report.dsPatientAlertsActive.vPatientAlerts.Select(Function(r) r.PatientAlert))
        Assert.Same(report.dsPatientAlertsActive.vPatientAlerts, shown)
    End Sub
End Class
