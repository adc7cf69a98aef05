Imports System.Windows.Forms

' The waiting list's Add and Edit Record, a booking from a waiting entry, the appointment history and the reminder call list,
' on the doctors the Providers form saves: Dr Lee and Dr Ray at North Clinic, Dr Kim at South Clinic.
Public Class WaitingHistoryTests
    Implements IClassFixture(Of SqlServerFixture)

    ''' <summary>
    ''' Seeds once per database; the first test to run inserts the rows and later tests, sharing the
    ''' fixture, find locations and return.
    ''' </summary>
    Public Sub New(fixture As SqlServerFixture)
        UseDatabase(fixture)
        If CInt(Sql("SELECT COUNT(*) FROM Locations")) > 0 Then Return
        Sql("INSERT INTO Locations (Name) VALUES ('North Clinic'), ('South Clinic')")
        ' Fitting lasts 15 minutes, the length of the visit booked in the reminder test.
        Sql("INSERT INTO AppointmentTypes (AppointmentType, Duration) VALUES ('Check-up', 30), ('Fitting', 15)")
        SaveProvider("Dr Lee", "North Clinic")
        SaveProvider("Dr Ray", "North Clinic")
        SaveProvider("Dr Kim", "South Clinic")
    End Sub

    ' The add form, opened by the main window's Add Waiting button on a new patient.
    Private Shared Function AddForm(last As String, first As String) As Platinum.frmAddWaitingList
        Dim main = MainWithPatient(AddPatient(last, first))
        Answered(Sub() main.Show()) ' a hidden button takes no click
        main.tabPatientInformation.SelectedTab = main.tabPatientGeneral
        Assert.Empty(Answered(Sub() main.btnAddWaitingList.PerformClick()))
        main.Hide()
        Return Platinum.My.MyProject.Forms.frmAddWaitingList
    End Function

    ' Dr Kim's Fitting at South Clinic picked in the add form and added; the waiting list it shows, on the patient's row.
    Private Shared Function Added(f As Platinum.frmAddWaitingList) As Platinum.frmWaitingList
        ' The patient box holds the name followed by two spaces and more text; the name is cut at
        ' the first double space, e.g. "Doe, Jane  …" gives "Doe, Jane".
        Dim name = f.cboPatient.Text.Substring(0, f.cboPatient.Text.IndexOf("  "))
        f.cboLocations.SelectedIndex = f.cboLocations.FindStringExact("South Clinic")
        f.cboResource.SelectedIndex = f.cboResource.FindStringExact("Dr Kim")
        f.cboApptType.SelectedIndex = f.cboApptType.FindStringExact("Fitting")
        f.deExpires.DateTime = Today.AddDays(30)
        f.txtRemarks.Text = "after work"
        Assert.Empty(Answered(Sub() f.btnUpdate.PerformClick()))
        Dim w = Platinum.My.MyProject.Forms.frmWaitingList
        ' The grid row whose Name equals that name is focused; Single fails unless exactly one
        ' matches.
        w.gvWaitingList.FocusedRowHandle = Enumerable.Range(0, w.gvWaitingList.RowCount).Single(Function(i) CStr(w.gvWaitingList.GetDataRow(i)("Name")) = name.Trim())
        Return w
    End Function

    ' A new patient's entry added, then booked from the waiting list's Create Appointment on the day at 10:30 AM and taken off the list.
    Private Shared Function Booked(last As String, first As String, day As Date) As Integer
        Dim w = Added(AddForm(last, first))
        Dim b = Platinum.My.MyProject.Forms.frmAddAppointmentWaiting
        ' Same scheme as a Drive timer: the booking dialog is filled, every other dialog gets Yes
        ' when it offers it and is closed otherwise.
        Dim answer As New Timer With {.Interval = 200}
        AddHandler answer.Tick, Sub()
                                    Dim f = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Modal AndAlso x.Visible)
                                    If f Is Nothing Then Return
                                    If f Is b Then
                                        b.dtStart.DateTime = day
                                        b.cboHour.Text = "10" : b.cboMinute.Text = "30" : b.cboAMPM.Text = "AM"
                                        b.BeginInvoke(New Action(AddressOf b.btnUpdate.PerformClick))
                                        Return
                                    End If
                                    Dim yes = f.Controls.OfType(Of Button).FirstOrDefault(Function(x) x.Text.Replace("&", "") = "Yes")
                                    If yes IsNot Nothing Then yes.PerformClick() Else f.Close()
                                End Sub
        answer.Start()
        ' Returns when the booking dialog and every message it raised are closed.
        w.mnuCreateAppointment.PerformClick()
        answer.Stop()
        w.Close()
        ' The patient is found by last name, so each test passes a surname no other test uses.
        Return CInt(Sql("SELECT PatientID FROM Patient WHERE LastName = @p0", last))
    End Function

    <Fact>
    Public Sub AddToWaitingListOffersTheDoctorsOfTheLocationChosen()
        Dim f = AddForm("Roe", "Bob")
        f.cboLocations.SelectedIndex = f.cboLocations.FindStringExact("North Clinic")
        ' Picking North Clinic narrows the doctors to its two; sorting makes the combo's own order
        ' irrelevant.
        Assert.Equal({"Dr Lee", "Dr Ray"}, f.cboResource.Items.Cast(Of Object).Select(Function(x) x.ToString()).OrderBy(Function(x) x))
        ' Added then switches to South Clinic and its doctor before saving.
        Added(f).Close()
        Assert.Equal("Dr Kim|Fitting|South Clinic", Sql("SELECT w.Resource + '|' + w.AppointmentType + '|' + l.Name FROM Schedule_WaitingList w INNER JOIN Locations l ON l.LocationID = w.LocationId INNER JOIN Patient p ON p.PatientID = w.PatientID WHERE p.LastName = 'Roe'"))
    End Sub

    <Fact>
    Public Sub EditRecordOpensTheEntryAndUpdateSavesTheChange()
        Dim w = Added(AddForm("Doe", "Jane"))
        Assert.Empty(Answered(Sub() w.EditRecordToolStripMenuItem.PerformClick()))
        Dim f = Platinum.My.MyProject.Forms.frmAddWaitingList
        Assert.StartsWith("Doe, Jane ", f.cboPatient.Text)
        ' The edit reuses the add form, filled from the entry; the expiry is compared as text to
        ' avoid separate date checks.
        Assert.Equal({"South Clinic", "Dr Kim", "Fitting", "after work", Today.AddDays(30).ToString()},
                     {f.cboLocations.Text, f.cboResource.Text, f.cboApptType.Text, f.txtRemarks.Text, f.deExpires.DateTime.ToString()})
        f.txtRemarks.Text = "mornings only"
        Assert.Empty(Answered(Sub() f.btnUpdate.PerformClick()))
        ' The count of 1 shows Update changed the entry rather than adding a second one.
        Assert.Equal("mornings only|Dr Kim|1", Sql("SELECT MAX(w.Remarks) + '|' + MAX(w.Resource) + '|' + CAST(COUNT(*) AS nvarchar(5)) FROM Schedule_WaitingList w INNER JOIN Patient p ON p.PatientID = w.PatientID WHERE p.LastName = 'Doe'"))
        Platinum.My.MyProject.Forms.frmWaitingList.Close()
    End Sub

    <Fact>
    Public Sub BookingFromAWaitingEntryIsInTheDoctorsColumnAtItsLocation()
        Booked("Book", "Al", Today.AddDays(2))
        ' The booking is at South Clinic, so the calendar must be on that location for its
        ' doctor's column to exist.
        Dim main = SouthCalendar()
        Answered(Sub() main.Show())
        main.SchedulerControl1.Start = Today.AddDays(2)
        main.SchedulerControl1.Refresh()
        main.Hide()
        Dim visit = main.SchedulerStorage1.Appointments.Items.Single(Function(a) a.Subject = "Book, Al")
        Dim doctor = main.SchedulerStorage1.Resources.Items.Single(Function(r) r.Caption = "Dr Kim")
        ' The appointment sits in the column whose resource is the doctor picked in the waiting
        ' entry.
        Assert.Equal(doctor.Id, visit.ResourceId)
    End Sub

    <Fact>
    Public Sub AppointmentHistoryListsAScheduledVisitWithItsDoctor()
        Dim p = Booked("Hill", "Amy", Today.AddDays(3))
        Dim main = MainWithPatient(p)
        Answered(Sub() main.Show())
        main.tabPatientInformation.SelectedTab = main.tabPatientGeneral
        Assert.Empty(Answered(Sub() main.btnApptHistory.PerformClick()))
        main.Hide()
        Dim f = Platinum.My.MyProject.Forms.frmAppointmentHistory
        Dim row = f.dgvAppointments.Rows(0)
        ' Total of one visit, an empty status for a scheduled one, and the doctor's name in the
        ' resource column.
        Assert.Equal({"1", "", "Dr Kim"}, {f.lblTotal.Text, CStr(row.Cells("colStatus").Value), CStr(row.Cells("colResource").Value)})
        f.Close()
    End Sub

    ' The main window as at a start, on South Clinic's calendar.
    Private Shared Function SouthCalendar(Optional patientId As Integer = 0) As Platinum.frmMain
        Dim main = MainWithPatient(patientId)
        Answered(Sub() main.Show())
        ' The location item is found by its text and its index then selected, since the items are
        ' objects rather than strings.
        main.ccLocation.SelectedIndex = main.ccLocation.Properties.Items.IndexOf(main.ccLocation.Properties.Items.Cast(Of Object).First(Function(x) x.ToString() = "South Clinic"))
        main.Hide()
        Return main
    End Function

    <Fact>
    Public Sub ReminderCallListShowsTheDoctorAndMarksTheDaysLastVisit()
        ' Today's only visit, booked in Dr Kim's column with the appointment form (the timeline books without the opening-hours check).
        Dim p = AddPatient("Call", "Ed")
        Dim main = SouthCalendar(p)
        main.SchedulerStorage1.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(System.Drawing.Color.White, "Visit", "Visit")) ' as CalendarTests.BookingForm
        main.SchedulerControl1.ActiveViewType = DevExpress.XtraScheduler.SchedulerViewType.Timeline
        Dim apt = main.SchedulerStorage1.CreateAppointment(DevExpress.XtraScheduler.AppointmentType.Normal)
        ' Today at 18:00 for 15 minutes; the timeline view lets that hour through.
        apt.Start = Today.AddHours(18) : apt.End = apt.Start.AddMinutes(15)
        ' Placed in the South Clinic doctor's column so the reminder list shows that doctor.
        apt.ResourceId = main.SchedulerStorage1.Resources.Items.Single(Function(x) x.Caption = "Dr Kim").Id
        Dim form As New Platinum.frmAppointmentCustom(main.SchedulerControl1, apt, False)
        Answered(Sub() form.Show())
        form.cmbLocation.SelectedIndex = form.cmbLocation.Items.Add(New A.Basic_Validation_Module.Combo_Item(p, "Call, Ed")) ' the hidden patient list, as WaitingAndTravelTests
        form.teStart.Time = apt.Start : form.teEnd.Time = apt.End
        Answered(Sub() form.btnSave.PerformClick())

        Answered(Sub() main.mnuReminderCallList.PerformClick())
        Dim r = Platinum.My.MyProject.Forms.frmAppointmentReminders ' opened on today
        ' Rows with no surname are left out, so only the patient's visit counts.
        Dim shown = Function() Enumerable.Range(0, r.GridView1.RowCount).Where(Function(i) r.GridView1.GetRowCellValue(i, "PatientSurname") IsNot Nothing).ToList()
        Dim row = shown().Single()
        Assert.Equal({"Call, Ed", "Dr Kim"}, {r.GridView1.GetRowCellValue(row, "PatientSurname"), r.GridView1.GetRowCellValue(row, "DoctorsShortName")})
        r.GridView1.FocusedRowHandle = row
        Assert.Empty(Answered(Sub() r.ConfirmedToolStripMenuItem.PerformClick())) ' no error box: the list, now empty, is shown again
        ' Status 2 is what the earlier reminder test marks as Confirmed.
        Assert.Equal(2, CInt(Sql("SELECT Status FROM Appointments WHERE PatientId = @p0", p)))
        Assert.Empty(shown())
        r.Close()
    End Sub
End Class
