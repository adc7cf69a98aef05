Imports System.IO
Imports System.Net.Sockets

' Issues 45, 48 and 51: the error log the start mails, an error's box when the log can't be written, Appointment History's rows (who entered a visit, a deleted one), the treatment plan's print.
Public Class ErrorLogHistoryPrintTests
    Implements IClassFixture(Of SqlServerFixture)

    Public Sub New(fixture As SqlServerFixture)
        UseDatabase(fixture)
        ' The main window's start needs the practice's location (the Locations job writes it).
        If CInt(Sql("SELECT COUNT(*) FROM Locations")) = 0 Then Sql("INSERT INTO Locations (Name, ClinicID) VALUES ('North Clinic', 0)")
    End Sub

    ' A new user typed into Users (the main window's Tools) and saved: the captions of the boxes the save shows.
    Private Shared Function UserSaveBoxes(loginName As String) As List(Of String)
        Dim boxes As List(Of String) = Nothing
        SavedUser(loginName, "Tom", "Baker", "T", False, boxes).Close()
        Return boxes
    End Function

    <Fact>
    Public Sub ErrorOfAFailingSaveIsMailedInTheLogAtTheNextStart()
        Assert.Equal({"Platinum Error"}, UserSaveBoxes("tbaker")) ' its name check's procedure is hidden (README)
        Assert.Contains(CStr(Sql("SELECT ErrorMessage FROM tblError64 ORDER BY ErrorID DESC")), File.ReadAllText("PlatinumErrorLog.txt"))
        ' The next start mails the log to the error mail server setting: a listener on this machine (SmtpTests').
        Dim listener As New TcpListener(Net.IPAddress.Loopback, 0)
        listener.Start()
        Dim received = SmtpTests.Receive(listener)
        Dim settings = Global.Platinum.My.MySettings.Default
        settings.ErrorMailServer = "127.0.0.1"
        settings.ErrorMailPort = CType(listener.LocalEndpoint, Net.IPEndPoint).Port
        Try
            MainWithPatient()
            Assert.True(received.Wait(10000))
        Finally
            ' Every later start mails the log there: the setting goes back to the default port, where nothing listens.
            settings.ErrorMailPort = CInt(settings.Properties("ErrorMailPort").DefaultValue)
            listener.Stop()
        End Try
        Assert.Contains("Error log from customer", received.Result)
        Assert.Contains("name=PlatinumErrorLog.txt", received.Result)
        Assert.False(File.Exists("PlatinumErrorLog.txt"))
    End Sub

    <Fact>
    Public Sub ErrorShowsItsBoxWhenTheLogCannotBeWritten()
        File.Delete("PlatinumErrorLog.txt")
        Directory.CreateDirectory("PlatinumErrorLog.txt") ' a folder of the log's name: the log can't be written
        Try
            Assert.Equal({"Platinum Error"}, UserSaveBoxes("adunn"))
        Finally
            Directory.Delete("PlatinumErrorLog.txt")
        End Try
    End Sub

    <Fact>
    Public Sub HistoryNamesWhoEnteredAVisitAndListsADeletedOneOnlyUnderAllAndDeletedWithNoLocation()
        Assert.Empty(LogInNewUser("hkay", "Hal", "Kay", "H"))
        Dim pid = AddPatient("Hill", "Amy")
        Dim start As Date = Today.AddHours(9)
        Dim ids = {start, start.AddHours(2)}.Select(Function(t) CInt(Sql("INSERT INTO Appointments (Type, StartDate, EndDate, Subject, Location, PatientId, ResourceID, Label, Status, LocationId, UserId) VALUES (0, @p0, @p1, 'Hill, Amy', 'North Clinic', @p2, 0, 0, 0, 1, @p3); SELECT SCOPE_IDENTITY()", t, t.AddMinutes(30), pid, A.modGeneral.gLoginID))).ToArray()
        Dim main = MainWithPatient(pid)
        main.AppointmentsTableAdapter.FillByFetch(main.PlatinumDataSet.Appointments, Today, Today.AddDays(7)) ' the calendar's fetch of the week
        main.SchedulerControl1.SelectedAppointments.Add(main.SchedulerStorage1.Appointments.Items.Single(Function(a) CInt(a.Id) = ids(0)))
        Typed(Sub() main.DeleteAppointmentToolStripMenuItem.PerformClick(), "moved away")
        Answered(Sub() main.Show())
        main.tabPatientInformation.SelectedTab = main.tabPatientGeneral
        Answered(Sub() main.btnApptHistory.PerformClick())
        main.Hide()
        Dim f = Global.Platinum.My.MyProject.Forms.frmAppointmentHistory
        Dim rows = Function() f.dgvAppointments.Rows.Cast(Of Windows.Forms.DataGridViewRow).Select(Function(r) String.Join("/", "" & r.Cells("colStatus").Value, "" & r.Cells("colLocation").Value, "" & r.Cells("colEnteredBy").Value)).ToArray()
        Assert.Equal({"/North Clinic/hkay", "Deleted//"}, rows())
        Assert.Equal(7, f.dgvAppointments.ColumnCount) ' the designed columns only
        f.optNone.Checked = True
        Assert.Equal({"/North Clinic/hkay"}, rows())
        f.optDeleted.Checked = True
        Assert.Equal({"Deleted//"}, rows())
        f.Close()
    End Sub

    <Fact>
    Public Sub TreatmentPlanPrintListsOnlyTheTypedRows()
        Dim plan = ReferringZipPlanTests.PlanOfNewPatient()
        ReferringZipPlanTests.StartRow(plan)
        plan.btnNewPlan.PerformClick()
        plan.gridNotes.Rows(0).Cells(6).Value = "Scale and polish"
        plan.cboPlanNames.Text = "Sheet A"
        Dim print = Global.Platinum.My.MyProject.Forms.frmPrintForm, printed As String() = Nothing
        AddHandler print.FormClosing, Sub() printed = print.gridTreatment.Rows.Cast(Of Windows.Forms.DataGridViewRow).Select(Function(r) CStr(r.Cells(2).Value)).ToArray()
        Assert.Equal({"Platinum Error", "Print"}, Answered(Sub() plan.btnPrintTreatmentPlan.PerformClick())) ' the company details' error box, then the printer's
        Assert.Equal({"5/1/2024"}, printed)
        Answered(Sub() plan.Close(), "No")
    End Sub
End Class
