Imports System.Reflection
Imports System.Windows.Forms

' Reports frmMain's report menus and patient buttons open (report days and month among them), over
' rows of the SQL Server stand-in.
Public Class ReportJobMoreTests
    Implements IClassFixture(Of SqlServerFixture)

    Public Sub New(fixture As SqlServerFixture)
        UseDatabase(fixture)
        ' A practice location, as the main window's start needs one.
        If CInt(Sql("SELECT COUNT(*) FROM Locations")) = 0 Then Sql("INSERT INTO Locations (Name, ClinicID) VALUES ('North Clinic', 0)")
    End Sub

    ' The rows of the shared report window's first source; the window closed.
    Private Shared Function Shown() As DataTable
        ' The shared report window's first data source is cast to DataTable. Any other source type
        ' throws InvalidCastException here.
        Dim report = Platinum.My.MyProject.Forms.frmReports
        Dim rows = CType(report.ReportViewer1.LocalReport.DataSources(0).Value, DataTable)
        report.Close()
        Return rows
    End Function

    Private Shared Function Column(rows As DataTable, name As String) As IEnumerable(Of String)
        ' CStr on each cell throws on a DBNull value, so the named column must be filled on every
        ' row. ToList copies the values out.
        Return rows.Rows.Cast(Of DataRow).Select(Function(r) CStr(r(name))).ToList()
    End Function

    Private Shared Function Names(rows As DataTable) As IEnumerable(Of String)
        Return Column(rows, "FullName")
    End Function

    ' A click on a button of the shown main window's patient tab, the patient picked in its list.
    Private Shared Sub OnPatientTab(patientId As Integer, click As Action(Of Platinum.frmMain))
        Dim main = MainWithPatient()
        Answered(Sub() main.Show())
        ' The patient's index is found by matching Item_Value to the id. The selection runs
        ' through Answered, as picking a patient loads that patient's record.
        Dim i = main.cboPatients.Items.Cast(Of A.Basic_Validation_Module.Combo_Item).ToList().FindIndex(Function(c) CInt(c.Item_Value) = patientId)
        Answered(Sub() main.cboPatients.SelectedIndex = i)
        main.tabPatientInformation.SelectedTab = main.tabPatientGeneral
        click(main)
        main.Hide() ' not closed: its FormClosed ends the process (End)
    End Sub

    ' OK on the date range dialog a menu item opened, with these dates.
    Private Shared Sub DatesOk(from As Date, [to] As Date)
        Dim dates = Platinum.My.MyProject.Forms.frmReportDates
        dates.deFrom.DateTime = from
        dates.deTo.DateTime = [to]
        ' The date dialog must accept the range without raising any message.
        Assert.Empty(Answered(Sub() dates.btnUpdate.PerformClick()))
    End Sub

    ' The text of the open print preview; the preview closed.
    Private Shared Function Printed() As String
        ' Single throws unless exactly one print preview is open, so a preview left over from an
        ' earlier step fails the test.
        Dim preview = Application.OpenForms.OfType(Of DevExpress.XtraReports.UI.ReportPreviewForm).Single()
        ' The preview's one TextBox holds the printed text that the tests search.
        Dim text = preview.Controls.OfType(Of TextBox).Single().Text
        preview.Close()
        Return text
    End Function

    ' OK on the report patient chooser a Reports menu item opened, with the patient picked.
    Private Shared Sub ChooserOk(patient As String)
        Dim chooser = Platinum.My.MyProject.Forms.frmPatientsForReports
        chooser.cboPatient.SelectedIndex = chooser.cboPatient.FindStringExact(patient)
        Assert.Empty(Answered(Sub() chooser.btnUpdate.PerformClick()))
    End Sub

    ' A main window shown, its calendar loading the stand-in's appointments as at a start.
    Private Function ShownMain() As Platinum.frmMain
        A.conn.bFullFetch = True
        Dim main = MainWithPatient()
        Answered(Sub() main.Show())
        Return main
    End Function

    <Fact>
    Public Sub AllResourceRptPagesListsTodaysAppointments()
        ' An 11:00–12:00 appointment today and one at midnight a week later. Only today's should
        ' reach the report.
        Sql("INSERT INTO Appointments (StartDate, EndDate, Subject) VALUES (@p0, @p1, 'Filling'), (@p2, @p2, 'Next week')", Today.AddHours(11), Today.AddHours(12), Today.AddDays(7))
        Dim main = MainWithPatient()
        Assert.Empty(Answered(Sub() main.mnuAllResourceRptPages.PerformClick()))
        Dim subjects = Column(Shown(), "Subject")
        Assert.Contains("Filling", subjects)
        Assert.DoesNotContain("Next week", subjects)
    End Sub

    <Fact>
    Public Sub GeneralAlertsAreTheGeneralOnesOfTheDatesChosen()
        ' General alerts in March and after it; in March also an appointment's.
        Sql("INSERT INTO tblAlerts (intAlertType, intToUser, intAppointmentID, dtmAlertDate, strRemarks) VALUES (0, NULL, NULL, @p0, 'Fire drill'), (0, NULL, NULL, @p1, 'Too late'), (3, NULL, 7, @p0, 'Bring X-rays')",
            #3/2/2022 9:00 AM#, #4/5/2022 9:00 AM#)
        MainWithPatient().mnuGeneralAlerts.PerformClick()
        ' Range 1–31 March 2022: "Fire drill" (type 0, 2 March) is inside it. "Too late" (5 April)
        ' falls after it. "Bring X-rays" has type 3 and an appointment, so it is not general.
        DatesOk(#3/1/2022#, #3/31/2022#)
        ' The layout name is read before Shown closes the report window.
        Dim layout = Platinum.My.MyProject.Forms.frmReports.ReportViewer1.LocalReport.ReportEmbeddedResource
        Assert.Equal({"Fire drill"}, Column(Shown(), "Note"))
        Assert.Equal(A.StringResources.GetString(304379), layout) ' the general alerts' layout
    End Sub

    <Fact>
    Public Sub BirthdayLabelsPrintThisMonthsBirthdays()
        ' Ann's birthday is today's date 30 years back, so it falls in this month. Bo's is six
        ' months later, so it is always in a different month.
        Sql("INSERT INTO Patient (FirstName, LastName, Address1, City, State, ZipCode, DateOfBirth) VALUES ('Ann', 'Now', '1 Elm St', 'Akron', 'OH', '44301', @p0), ('Bo', 'Later', '2 Oak St', 'Akron', 'OH', '44301', @p1)",
            Today.AddYears(-30), Today.AddYears(-30).AddMonths(6))
        MainWithPatient().mnuBirthdayLabels.PerformClick()
        Dim labels = Printed()
        Assert.Contains("Ann Now", labels)
        Assert.Contains("1 Elm St", labels)
        Assert.Contains("Akron, OH 44301", labels)
        Assert.DoesNotContain("Bo Later", labels)
    End Sub

    <Fact>
    Public Sub PatientHeaderFromTheReportsMenuIsOfThePatientPicked()
        AddPatient("Lane", "Ivy")
        MainWithPatient().mnuPatientHeader.PerformClick()
        ChooserOk("Lane, Ivy")
        Dim report = Platinum.My.MyProject.Forms.frmReports
        ' The source count is read before Shown closes the window. The header report is expected
        ' to bind four sources, the first holding the patient's name.
        Dim sources = report.ReportViewer1.LocalReport.DataSources.Count
        ' The chooser lists "Lane, Ivy", while the report's FullName is "Ivy Lane".
        Assert.Equal({"Ivy Lane"}, Names(Shown()))
        Assert.Equal(4, sources)
    End Sub

    <Fact>
    Public Sub PatientHeaderAndHistoryFromTheCalendarMenuAreOfTheAppointmentsPatient()
        Dim p = AddPatient("Cole", "Ned")
        Dim start = Today.AddDays(1).AddHours(9)
        Dim id = CInt(Sql("INSERT INTO Appointments (Type, StartDate, EndDate, Subject, PatientId, Status) VALUES (0, @p0, @p1, 'Ned Cole', @p2, 3); SELECT SCOPE_IDENTITY()", start, start.AddHours(1), p))
        Dim main = MainWithPatient()
        ' Loads appointments from today to a week ahead, so the scheduler storage holds tomorrow's
        ' appointment to select.
        main.AppointmentsTableAdapter.FillByFetch(main.PlatinumDataSet.Appointments, Today, Today.AddDays(7))
        ' Single by id: the inserted appointment must be loaded exactly once.
        main.SchedulerControl1.SelectedAppointments.Add(main.SchedulerStorage1.Appointments.Items.Single(Function(a) CInt(a.Id) = id))
        ' The menu opened on the appointment, as by a right click on it.
        GetType(ToolStripDropDown).GetMethod("OnOpening", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(main.menustripAppts, {New System.ComponentModel.CancelEventArgs()})
        Assert.Empty(Answered(Sub() main.PatientHeaderToolStripMenuItem.PerformClick()))
        Assert.Equal({"Ned Cole"}, Names(Shown()))
        Assert.Empty(Answered(Sub() main.AppointmentHistoryToolStripMenuItem.PerformClick()))
        Dim history = Platinum.My.MyProject.Forms.frmAppointmentHistory
        ' The one booked appointment, with status 3, counts as a total of 1 and a kept count of 1.
        Assert.Equal({"Ned Cole", "1", "1"}, {history.lblPatient.Text, history.lblTotal.Text, history.lblKept.Text})
        history.Close()
    End Sub

    <Fact>
    Public Sub MasterPatientListIsOfThePatientPicked()
        AddPatient("Stone", "Eve")
        MainWithPatient().mnuMasterPatientList.PerformClick()
        ChooserOk("Stone, Eve")
        Dim list = Platinum.My.MyProject.Forms.frmMasterPatientList
        Assert.Equal("Stone, Eve", list.lblPatient.Text)
        Assert.Equal("Stone", list.grdvPatientList.GetRowCellValue(0, "LastName"))
        list.Close()
    End Sub

    <Fact>
    Public Sub GrabLostListsThePatientsWithNoVisitInTheDates()
        ' The company row that the report is expected to load as its single company entry.
        Sql("INSERT INTO tblCompany (CompanyId, CompanyName) VALUES (1, 'Bright Smiles')")
        Dim seen = AddPatient("Seen", "Sam")
        Dim lost = AddPatient("Lost", "Lou")
        ' Sam's visit (10 March 2023) is inside 1–31 March, while Lou's (10 January) is outside
        ' it, so only Lou counts as lost.
        Sql("INSERT INTO Appointments (StartDate, EndDate, PatientId) VALUES (@p0, @p0, @p1), (@p2, @p2, @p3)", #3/10/2023 9:00 AM#, seen, #1/10/2023 9:00 AM#, lost)
        MainWithPatient().barbtnGrabLost.PerformClick()
        DatesOk(#3/1/2023#, #3/31/2023#)
        Dim report = Platinum.My.MyProject.Forms.frmReports
        Dim layout = report.ReportViewer1.LocalReport.ReportEmbeddedResource
        Dim company = report.dsCompanyInformation.tblCompany
        Dim lostNames = Names(Shown())
        Assert.Contains("Lou Lost", lostNames)
        Assert.DoesNotContain("Sam Seen", lostNames)
        Assert.Equal("Bright Smiles", Assert.Single(company).CompanyName)
        ' The viewer's layout name is opened from the program assembly's resources. A missing
        ' resource gives Nothing, which makes the StreamReader constructor throw.
        Using rdl As New IO.StreamReader(GetType(Platinum.frmReports).Assembly.GetManifestResourceStream(layout))
            Assert.Contains("<DataSet Name=""daTableEncounterHeader"">", rdl.ReadToEnd()) ' the layout ships and names the source
        End Using
    End Sub

    ' The selector is modal: the row is double-clicked while it shows.
    Private Shared Sub SelectorRowOpened(patientId As Integer, row As Integer)
        ' The selector is shown modally, so the work is done on timer ticks, which still run on
        ' this thread inside its modal loop.
        Dim clicker As New Timer With {.Interval = 200}
        AddHandler clicker.Tick, Sub()
                                     Dim selector = Application.OpenForms.OfType(Of Platinum.frmReportSelector).FirstOrDefault(Function(f) f.Visible)
                                     ' Ticks that come before the selector is visible do nothing,
                                     ' and the timer keeps running until it appears.
                                     If selector Is Nothing Then Return
                                     ' Stopped first, so no later tick re-enters while windows
                                     ' opened by the double-click are showing.
                                     clicker.Stop()
                                     selector.dgvReports.CurrentCell = selector.dgvReports(0, row)
                                     ' The double-click is raised on the grid directly for column
                                     ' 0 of the chosen row, and any message it causes is answered.
                                     Answered(Sub() CalendarMoreTests.Raise(selector.dgvReports, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, row)))
                                     ' Closing the selector ends its modal loop, which lets the
                                     ' patient-reports click return.
                                     selector.Close()
                                 End Sub
        clicker.Start()
        ' The timer starts before the click because the click blocks while the selector is open.
        OnPatientTab(patientId, Sub(main) main.btnPatientReports.PerformClick())
    End Sub

    <Fact>
    Public Sub ReportSelectorRowOpensItsReportForThePatientPicked()
        Dim p = AddPatient("Reed", "Max")
        SelectorRowOpened(p, 0) ' the header report
        Assert.Equal({"Max Reed"}, Names(Shown()))
        SelectorRowOpened(p, 1) ' the e-mail reminders, kept under the patient's id
        Dim reminders = Platinum.My.MyProject.Forms.frmPatientEmailReminders
        ' The reminders window shows the patient id as text, the same text CStr(p) gives.
        Assert.Equal(CStr(p), reminders.txtPatientId.Text)
        reminders.Close()
    End Sub

    <Fact>
    Public Sub ReportDaysPrintsTheScheduleOfTheDaysTyped()
        ' Three 10:00–10:30 visits: today, tomorrow and three days on.
        Sql("INSERT INTO Appointments (Type, StartDate, EndDate, Subject) VALUES (0, @p0, @p1, 'First day visit'), (0, @p2, @p3, 'Second day visit'), (0, @p4, @p5, 'Fourth day visit')",
            Today.AddHours(10), Today.AddHours(10.5), Today.AddDays(1).AddHours(10), Today.AddDays(1).AddHours(10.5), Today.AddDays(3).AddHours(10), Today.AddDays(3).AddHours(10.5))
        Dim main = ShownMain()
        main.mnuReportDays.PerformClick()
        ' "2" days from today covers today and tomorrow, so the visit three days on is left out.
        Platinum.My.MyProject.Forms.frmReportDates.txtDays.Text = "2"
        DatesOk(Today, Today) ' the dates as the menu item sets them, hidden
        Dim text = Printed()
        main.Hide() ' not closed: its FormClosed ends the process (End)
        ' Set back to True after the print, the same value ShownMain gives it before showing the
        ' window.
        A.conn.bFullFetch = True
        Assert.Contains("First day visit", text)
        Assert.Contains("Second day visit", text)
        Assert.DoesNotContain("Fourth day visit", text)
    End Sub

    <Fact>
    Public Sub MonthReportPrintsTheMonthChosen()
        ' The 10th of the month three months ahead. The second visit falls one month after it,
        ' outside the chosen month.
        Dim month = New Date(Today.Year, Today.Month, 10).AddMonths(3)
        Sql("INSERT INTO Appointments (Type, StartDate, EndDate, Subject) VALUES (0, @p0, @p1, 'Month visit'), (0, @p2, @p3, 'Later visit')",
            month.AddHours(10), month.AddHours(11), month.AddMonths(1).AddHours(10), month.AddMonths(1).AddHours(11))
        Dim main = ShownMain()
        main.mnuScheduleReportMonth.PerformClick()
        Dim chooser = Platinum.My.MyProject.Forms.frmReportMonth
        ' The month is chosen by the name text that MonthName gives, and the year by its digits.
        chooser.cboMonth.Text = MonthName(month.Month)
        chooser.cboYear.Text = month.Year.ToString()
        chooser.btnGo.PerformClick()
        Dim text = Printed()
        ' The chooser is closed only after the preview's text has been read.
        chooser.Close()
        main.Hide()
        A.conn.bFullFetch = True
        Assert.Contains("Month visit", text)
        Assert.DoesNotContain("Later visit", text)
    End Sub

    <Fact>
    Public Sub AppointmentHistoryShowsAndPrintsTheBookedAppointmentsByStatus()
        Dim p = AddPatient("Rowe", "Ann")
        ' Booked appointments: two attended, one cancelled; another patient's.
        Sql("INSERT INTO Appointments (StartDate, EndDate, PatientId, Status) VALUES ('2024-01-02 09:00', '2024-01-02 10:00', @p0, 3), ('2024-02-02 09:00', '2024-02-02 10:00', @p0, 3), ('2024-03-02 09:00', '2024-03-02 10:00', @p0, 1), ('2024-01-02 09:00', '2024-01-02 10:00', @p1, 3)", p, p + 1000)
        OnPatientTab(p, Sub(main) main.btnApptHistory.PerformClick())
        Dim f = Platinum.My.MyProject.Forms.frmAppointmentHistory
        ' The total of 3 counts only Ann's rows, since the p + 1000 row belongs to another
        ' patient. Two status 3 rows count as kept and the one status 1 row as cancelled.
        Assert.Equal({"Rowe, Ann", "3", "2", "1"}, {f.lblPatient.Text, f.lblTotal.Text, f.lblKept.Text, f.lblCancelled.Text})
        ' Choosing the kept filter must raise no message and leave the two status 3 rows in the
        ' grid.
        Assert.Empty(Answered(Sub() f.optKept.Checked = True))
        Assert.Equal(2, f.dgvAppointments.RowCount)
        Assert.Empty(Answered(Sub() f.btnPrint.PerformClick()))
        ' The printed list follows the filter: both kept rows show the status "Attended".
        Assert.Equal({"Attended", "Attended"}, Column(Shown(), "Status"))
        f.Close()
    End Sub
End Class
