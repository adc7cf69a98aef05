Imports System.Drawing
Imports System.Windows.Forms
Imports DevExpress.XtraScheduler

' The calendar, reports and alerts from the program's start on a fresh database: the one category the database ships lets a
' quick-booked visit open and names its category in Today's Appointments (more are added only through the Options' hidden
' statements, so every visit the program books is of that one); User Alerts lists a user's alert and no general one; the
' e-mail reminder of a saved visit is filed under the patient's name and the visit's doctor.
Public Class AppointmentCategoryTests
    Implements IClassFixture(Of SqlServerFixture)

    Private ReadOnly mFixture As SqlServerFixture
    ' Free slots, one per test that books (the tests of the class share the database).
    Private Shared ReadOnly OpenSlot As New Point(300, 300), ReportSlot As New Point(300, 400), MailSlot As New Point(300, 500)

    Public Sub New(fixture As SqlServerFixture)
        mFixture = fixture
        UseDatabase(fixture)
    End Sub

    ' North Clinic with Dr Kim, saved in the Providers form; then the main window as at a start, the patient picked, its calendar on the day.
    Private Shared Function Calendar(day As Date, Optional patientId As Integer = 0) As Global.Platinum.frmMain
        If CInt(Sql("SELECT COUNT(*) FROM Locations")) = 0 Then
            Sql("INSERT INTO Locations (Name, ClinicID) VALUES ('North Clinic', 0)") ' frmLocations' job
            SaveProvider("Dr Kim", "North Clinic")
        End If
        Dim main = MainWithPatient(patientId)
        main.SchedulerControl1.Dock = DockStyle.None
        main.SchedulerControl1.Size = New Size(600, 600)
        main.SchedulerControl1.ActiveViewType = SchedulerViewType.Day
        main.SchedulerControl1.Start = day
        Return main
    End Function

    ' The alert typed in the Alerts window (View > View Alerts) and added: a general one, or the named user's.
    Private Shared Sub AddAlert(remarks As String, Optional user As String = Nothing)
        MainWithPatient().bbViewAlerts.PerformClick()
        Dim alerts = Global.Platinum.My.MyProject.Forms.frmAlerts
        If user IsNot Nothing Then alerts.optUser.Checked = True : alerts.cboUser.SelectedIndex = alerts.cboUser.FindStringExact(user)
        alerts.txtRemarks.Text = remarks
        Answered(Sub() alerts.btnUpdate.PerformClick()) ' it tells "OK"
        alerts.Close()
    End Sub

    ' Reports > Alert Rpts > User Alerts over today, as the date dialog opens: the notes listed.
    Private Shared Function UserAlerts() As String()
        MainWithPatient().mnuUserAlerts.PerformClick()
        Assert.Empty(Answered(Sub() Global.Platinum.My.MyProject.Forms.frmReportDates.btnUpdate.PerformClick()))
        Dim report = Global.Platinum.My.MyProject.Forms.frmReports
        Dim notes = CType(report.ReportViewer1.LocalReport.DataSources(0).Value, DataTable).Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Note"))).ToArray()
        report.Close()
        Return notes
    End Function

    <Fact>
    Public Sub QuickBookedVisitOpensFromItsRightClickMenu()
        Dim main = Calendar(Today.AddDays(1))
        CalendarBookingTests.QuickBook(main, OpenSlot)
        CalendarBookingTests.Mouse(main, "OnMouseDown", MouseButtons.Right, OpenSlot)
        CalendarBookingTests.Mouse(main, "OnMouseUp", MouseButtons.Right, OpenSlot)
        Dim boxes As List(Of String) = Nothing
        Assert.True(AppointmentFormOpens(Sub() main.OpenAppointmentToolStripMenuItem.PerformClick(), boxes))
        Assert.DoesNotContain("Platinum Scheduler", boxes) ' no "could not be changed"
        Assert.Equal({"Appointment"}, main.cmbContextMenuCategory.Items.Cast(Of Object).Select(Function(i) i.ToString())) ' the visit's category menu
    End Sub

    <Fact>
    Public Sub TodaysAppointmentsNameEachVisitsCategory()
        Dim main = Calendar(Today)
        CalendarBookingTests.QuickBook(main, ReportSlot)
        Assert.Empty(Answered(Sub() main.mnuTodaysApptsAll.PerformClick()))
        Dim report = Global.Platinum.My.MyProject.Forms.frmReports
        Dim rows = CType(report.ReportViewer1.LocalReport.DataSources(0).Value, DataTable).Rows.Cast(Of DataRow).ToList()
        report.Close()
        Assert.NotEmpty(rows)
        Assert.Equal({"Appointment"}, rows.Select(Function(r) CStr(r("Category"))).Distinct())
    End Sub

    <Fact>
    Public Sub UserAlertsListAUsersAlertAndNoGeneralOne()
        AddAlert("Fire drill at noon") ' at a start where nobody logs in (user 0)
        Assert.Empty(LogInNewUser("nurse", "Nina", "Ray", "J", active:=True)) ' the alerts' user list has the active users
        AddAlert("Call the lab", "Ray, Nina")
        Assert.Equal({"Call the lab"}, UserAlerts())
        UseDatabase(mFixture) ' the next start, where nobody logs in
        Assert.Empty(UserAlerts())
    End Sub

    <Fact>
    Public Sub EmailReminderOfASavedVisitNamesThePatientAndTheDoctor()
        Dim p = CInt(Sql("INSERT INTO Patient (FirstName, LastName, HomePhone, Email) VALUES ('Di', 'Ames', '5551234567', 'di@example.com'); SELECT SCOPE_IDENTITY()"))
        Dim main = Calendar(Today.AddDays(1), p)
        Cursor.Position = main.SchedulerControl1.PointToScreen(MailSlot)
        CalendarBookingTests.Mouse(main, "OnMouseDown", MouseButtons.Left, MailSlot) ' the slot clicked is the one booked
        CalendarBookingTests.Mouse(main, "OnMouseUp", MouseButtons.Left, MailSlot)
        Dim filler As New Timer With {.Interval = 50}
        AddHandler filler.Tick, Sub()
                                    Dim f = Application.OpenForms.OfType(Of Global.Platinum.frmAppointmentCustom).FirstOrDefault(Function(x) x.Visible)
                                    If f Is Nothing OrElse Application.OpenForms.Cast(Of Form).Any(Function(x) x.Modal AndAlso x IsNot f) Then Return
                                    filler.Stop()
                                    f.Enabled = True
                                    f.cmbLocation.SelectedIndex = f.cmbLocation.Items.Add(New A.Basic_Validation_Module.Combo_Item(p, "Ames, Di")) ' the patient list's look-up is hidden
                                    f.chkSendEmail.Checked = True
                                    f.btnSave.PerformClick()
                                    If f.Visible Then f.Close()
                                End Sub
        filler.Start()
        Answered(Sub() CalendarMoreTests.Raise(main.SchedulerControl1, "OnDoubleClick", EventArgs.Empty))
        filler.Stop()
        Assert.Equal("Di Ames", Sql("SELECT FldPatientName FROM tblAppointments WHERE FldPatientID = @p0", p))
        Assert.Equal("Dr Kim", Sql("SELECT FldProvider FROM tblAppointments WHERE FldPatientID = @p0", p))
    End Sub
End Class
