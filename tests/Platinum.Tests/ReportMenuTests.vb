' The reports frmMain's report menu opens on frmReports, over rows of the SQL Server stand-in.
Public Class ReportMenuTests
    Implements IClassFixture(Of SqlServerFixture)

    Private ReadOnly mMain As Platinum.frmMain

    Public Sub New(fixture As SqlServerFixture)
        UseDatabase(fixture)
        ' Assigning Nothing to a My.Forms default instance disposes the old form, so the read on
        ' the next line builds a fresh frmMain for each test instead of reusing one an earlier
        ' test left behind.
        Global.Platinum.My.MyProject.Forms.frmMain = Nothing
        mMain = Global.Platinum.My.MyProject.Forms.frmMain
    End Sub

    <Fact>
    Public Sub BirthdayReportListsThisMonthsBirthdays()
        ' Both patients are active, but only the first has a birthday in the current month; the
        ' second's falls six months later, so the report should list one name.
        Sql("INSERT INTO Patient (FirstName, LastName, DateOfBirth, Active) VALUES ('Ann', 'Now', @p0, 1), ('Bo', 'Later', @p1, 1)", Today.AddYears(-30), Today.AddYears(-30).AddMonths(6))
        Answered(Sub() mMain.mnuBirthdayReport.PerformClick())
        Dim report = Global.Platinum.My.MyProject.Forms.frmReports
        Assert.Equal({"Ann Now"}, report.dsAppointmentHistory.vPatientBirthdayReport.Select(Function(r) r.FullName))
        ' Assert.Same requires the viewer's first data source to be the very table the dataset
        ' holds, not a copy of it.
        Assert.Same(report.dsAppointmentHistory.vPatientBirthdayReport, report.ReportViewer1.LocalReport.DataSources(0).Value)
        report.Close()
    End Sub

    <Fact>
    Public Sub TransportationReportListsTodaysRides()
        Dim p = Sql("INSERT INTO Patient (FirstName, LastName) VALUES ('Cy', 'Ride'); SELECT SCOPE_IDENTITY()")
        ' Both rows belong to patient p and are flagged for transport. One is at 9:00 today and
        ' the other three days out, so only today's address should be listed.
        Sql("INSERT INTO Appointments (StartDate, PatientId, Transportation, TransportationAddress) VALUES (@p0, @p1, 1, '2 Side St'), (@p2, @p1, 1, '3 Far Rd')", Today.AddHours(9), p, Today.AddDays(3))
        Answered(Sub() mMain.mnuTransAllRes.PerformClick())
        Dim report = Global.Platinum.My.MyProject.Forms.frmReports
        Assert.Equal({"2 Side St"}, report.DsTransportationRpt.vTransportationReport.Select(Function(r) r.TransportationAddress))
        report.Close()
    End Sub
End Class
