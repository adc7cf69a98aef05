Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports DevExpress.XtraScheduler
Imports A.Basic_Validation_Module

' Calendar jobs: transportation and travel from the appointment form, the waiting list (filled, added to
' from the main window, booked from) and the reminder call list, on the SQL Server stand-in.
Public Class WaitingAndTravelTests
    Implements IClassFixture(Of SqlServerFixture)

    ''' <summary>
    ''' xUnit builds a new instance of the class for every test, so UseDatabase runs before each one
    ''' while the fixture object is shared by all of them; the helpers below guard their inserts by
    ''' checking what is already there.
    ''' </summary>
    Public Sub New(fixture As SqlServerFixture)
        UseDatabase(fixture)
    End Sub

    ' Runs the step; each tick the topmost modal window goes to act, and is closed when act leaves it (message boxes).
    Private Shared Sub Drive(stepToRun As Action, act As Func(Of Form, Boolean))
        ' A Windows Forms timer ticks on the UI thread, so its ticks are handled only while a
        ' message loop runs, which here is the modal loop of a dialog opened inside stepToRun; the
        ' 200 ms interval gives each dialog time to load before act sees it.
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    ' Application.OpenForms keeps opening order, so the last modal
                                    ' visible form is the innermost dialog, the one blocking
                                    ' stepToRun.
                                    Dim f = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Modal AndAlso x.Visible)
                                    ' act returns True when it has handled or is still waiting on
                                    ' the form; returning False closes it, which is how a dialog
                                    ' is read and then dismissed.
                                    If f IsNot Nothing AndAlso Not act(f) Then f.Close()
                                End Sub
        closer.Start()
        ' Returns only when every dialog it opened has closed; stopping the timer afterwards keeps
        ' later steps free of its ticks.
        stepToRun()
        closer.Stop()
    End Sub

    ' The location North Clinic with its doctor Dr Lee (saved in the Providers form), and the appointment type Check-up.
    Private Shared Sub NorthClinic()
        ' Any location at all counts as seeded, so a second call in the same database adds no
        ' second North Clinic and the FindStringExact lookups keep finding one entry.
        If CInt(Sql("SELECT COUNT(*) FROM Locations")) > 0 Then Return
        Sql("INSERT INTO Locations (Name) VALUES ('North Clinic')")
        SaveProvider("Dr Lee", "North Clinic")
        Sql("INSERT INTO AppointmentTypes (AppointmentType, Duration) VALUES ('Check-up', 30)")
    End Sub

    ' The main window with the patient picked, and the appointment form on a new booking of theirs tomorrow 10:00-10:30.
    Private Shared Function BookingForm(patientId As Integer, name As String) As Platinum.frmAppointmentCustom
        ' The helper seeds the location, doctor and type first, since the booking form's lists are
        ' read from those tables.
        NorthClinic()
        Dim main = MainWithPatient(patientId)
        main.SchedulerStorage1.Appointments.Labels.Add(New AppointmentLabel(System.Drawing.Color.White, "Visit", "Visit")) ' as CalendarTests.BookingForm
        main.SchedulerControl1.ActiveViewType = SchedulerViewType.Timeline ' books without the opening-hours check
        Dim apt = main.SchedulerStorage1.CreateAppointment(AppointmentType.Normal)
        apt.Start = Today.AddDays(1).AddHours(10)
        apt.End = apt.Start.AddMinutes(30)
        Dim form As New Platinum.frmAppointmentCustom(main.SchedulerControl1, apt, False)
        ' Answered wraps the show so any message the form's load raises is dismissed instead of
        ' blocking the test.
        Answered(Sub() form.Show())
        ' This combo carries the patient as a Combo_Item holding the id; FindStringExact gives -1
        ' when the name is not listed, and Items.Add returns the new item's index, so an empty
        ' list ends with index 0 selected.
        form.cmbLocation.SelectedIndex = form.cmbLocation.FindStringExact(name)
        If form.cmbLocation.SelectedIndex < 0 Then form.cmbLocation.SelectedIndex = form.cmbLocation.Items.Add(New Combo_Item(patientId, name))
        ' The form's own time boxes are what it saves, so they are set to the booking's 10:00 and
        ' 10:30 as well.
        form.teStart.Time = apt.Start
        form.teEnd.Time = apt.End
        Return form
    End Function

    <Fact>
    Public Sub PickUpAddressTypedIsSavedPutInTheAppointmentAndListedNextTime()
        Dim p = AddPatient("Berg", "Anna")
        Dim form = BookingForm(p, "Berg, Anna")
        Dim t = Platinum.My.MyProject.Forms.frmTransportation
        ' The order of dialogs is: transportation form with an empty address box, then the input
        ' box for the new address, then the transportation form again once the address shows, then
        ' a closing confirmation.
        Drive(Sub() form.btnGetAddress.PerformClick(),
              Function(f)
                  If TypeOf f Is Platinum.frmInput Then
                      CType(f, Platinum.frmInput).txtInput.Text = "12 Elm St"
                      CType(f, Platinum.frmInput).OK.PerformClick()
                  ElseIf f Is t AndAlso t.cboAddress.Text = "" Then
                      ' Queued with BeginInvoke so the selection, and whatever it opens, runs
                      ' after this tick handler returns, from the dialog's own message loop.
                      t.BeginInvoke(New Action(Sub() t.cboAddress.SelectedIndex = t.cboAddress.FindStringExact("Add New")))
                  ElseIf f Is t AndAlso t.cboAddress.Text = "12 Elm St" Then
                      ' Once the address box shows the typed address, OK is clicked, again queued
                      ' after the tick so the form closes from its own loop.
                      t.BeginInvoke(New Action(AddressOf t.btnOK1.PerformClick))
                  End If
                  ' While the transportation form shows any other text, True leaves it open and
                  ' the next tick checks again.
                  Return TypeOf f Is Platinum.frmInput OrElse f Is t ' "Address successfully added." is closed
              End Function)
        ' OK hides the form rather than disposing it, so the same default instance is read again
        ' below.
        Assert.False(t.Visible)
        Assert.Equal("12 Elm St", form.txtTransportationAddress.Text)
        Assert.Equal("12 Elm St", Sql("SELECT Address FROM PatientAddresses WHERE PatientId = @p0", p))

        Dim listed As List(Of String) = Nothing
        ' Every tick records the current list and closes the open dialog, so the list captured
        ' last is the one the reopened form showed.
        Drive(Sub() form.btnGetAddress.PerformClick(),
              Function(f)
                  listed = t.cboAddress.Items.Cast(Of String).ToList()
                  Return False
              End Function)
        ' The saved address comes first and "Add New" stays last, so the address was stored for
        ' this patient and loaded again.
        Assert.Equal({"12 Elm St", "Add New"}, listed)
        form.Close()
    End Sub

    <Fact>
    Public Sub TravelDeletesTheCalendarsOtherAppointmentsInTheRangeChosen()
        Dim form = BookingForm(AddPatient("Dunn", "Carl"), "Dunn, Carl")
        Dim main = Platinum.My.MyProject.Forms.frmMain
        Dim day = Today.AddDays(1)
        ' Two rows on the booking day: 09:15-09:45 (9.25 and 9.75 hours) and 14:00-14:30.
        Sql("INSERT INTO Appointments (Type, StartDate, EndDate, Subject, Status, Label) VALUES (0, @p0, @p1, 'Early', 0, 0), (0, @p2, @p3, 'Late', 0, 0)",
            day.AddHours(9.25), day.AddHours(9.75), day.AddHours(14), day.AddHours(14.5))
        ' Reloads the main window's appointments for today through seven days on, so the two
        ' inserted rows are in its data set when Travel looks at the calendar.
        main.AppointmentsTableAdapter.FillByFetch(main.PlatinumDataSet.Appointments, Today, Today.AddDays(7))
        Dim t = Platinum.My.MyProject.Forms.frmTravelAppointment
        ' Opened on the appointment's day, 10:00-10:30; the start typed as 09:00 (the time box keeps its own date).
        Drive(Sub() form.btnTravel.PerformClick(),
              Function(f)
                  ' Any dialog other than the travel form is closed.
                  If f IsNot t Then Return False
                  ' The date box opens at midnight of the booking day, matching day exactly.
                  Assert.Equal(day, t.dtStart.DateTime)
                  t.timeStart.Time = t.timeStart.Time.Date.AddHours(9)
                  t.btnOK1.PerformClick()
                  Return True
              End Function)
        ' Worked range: 09:00 typed, end kept at 10:30 from the booking, so Early (09:15-09:45)
        ' lies inside and is deleted while Late (14:00) lies outside and stays.
        Assert.Equal(day.AddHours(9), Platinum.Globals.dtStart)
        Assert.Equal(day.AddHours(10.5), Platinum.Globals.dtEnd)
        Assert.Equal(0, CInt(Sql("SELECT COUNT(*) FROM Appointments WHERE Subject = 'Early'")))
        Assert.Equal(1, CInt(Sql("SELECT COUNT(*) FROM Appointments WHERE Subject = 'Late'")))
        form.Close()
    End Sub

    ' The main window with the patient picked, then its Add Waiting button; the form filled and added. Returns the main window.
    Private Shared Function AddedToWaitingList(last As String, first As String) As Platinum.frmMain
        NorthClinic()
        ' Each call adds a new patient, so every entry has its own patient row.
        Dim main = MainWithPatient(AddPatient(last, first))
        Answered(Sub() main.Show()) ' a hidden button takes no click
        main.tabPatientInformation.SelectedTab = main.tabPatientGeneral
        ' An empty result means the click raised no message box.
        Assert.Empty(Answered(Sub() main.btnAddWaitingList.PerformClick()))
        main.Hide()
        Dim f = Platinum.My.MyProject.Forms.frmAddWaitingList
        ' The patient box is filled from the main window's patient and locked, holding "Last,
        ' First" followed by more text after a space.
        Assert.StartsWith(last & ", " & first & " ", f.cboPatient.Text)
        Assert.False(f.cboPatient.Enabled)
        f.cboLocations.SelectedIndex = f.cboLocations.FindStringExact("North Clinic")
        f.cboResource.SelectedIndex = f.cboResource.FindStringExact("Dr Lee")
        f.cboApptType.SelectedIndex = f.cboApptType.FindStringExact("Check-up")
        f.deExpires.DateTime = Today.AddDays(30)
        f.txtRemarks.Text = "mornings only"
        ' The add also shows the waiting list, which callers either use or close.
        Assert.Empty(Answered(Sub() f.btnUpdate.PerformClick()))
        Return main
    End Function

    <Fact>
    Public Sub AddWaitingInTheMainWindowStoresThePickedPatientAtTheLocationChosen()
        AddedToWaitingList("Roe", "Jane")
        ' The four fields are joined with '|' so one scalar query checks type, doctor, remarks and
        ' location name together.
        Assert.Equal("Check-up|Dr Lee|mornings only|North Clinic",
                     Sql("SELECT w.AppointmentType + '|' + w.Resource + '|' + w.Remarks + '|' + l.Name FROM Schedule_WaitingList w INNER JOIN Locations l ON l.LocationID = w.LocationId INNER JOIN Patient p ON p.PatientID = w.PatientID WHERE p.LastName = 'Roe'"))
    End Sub

    <Fact>
    Public Sub WaitingListShowsTheEntriesAddedAndDeletesTheChosenOne()
        AddedToWaitingList("Wait", "Ann")
        Dim main = AddedToWaitingList("Wait", "Bo")
        ' Closes the list the second add left open, so the button's click is what shows it.
        Platinum.My.MyProject.Forms.frmWaitingList.Close()
        Assert.Empty(Answered(Sub() main.bbWaitingList.PerformClick()))
        Dim w = Platinum.My.MyProject.Forms.frmWaitingList
        ' Only names starting "Wait" are kept, so entries left by other tests in the shared
        ' database do not change the comparison.
        Dim shown = Function() Enumerable.Range(0, w.gvWaitingList.RowCount).Select(Function(i) w.gvWaitingList.GetDataRow(i)).Where(Function(r) CStr(r("Name")).StartsWith("Wait")).Select(Function(r) r("Name") & "|" & r("AppointmentType") & "|" & r("Provider")).ToList()
        Assert.Equal({"Wait, Ann|Check-up|Dr Lee", "Wait, Bo|Check-up|Dr Lee"}, shown())
        ' Single fails the test unless exactly one row has that name.
        w.gvWaitingList.FocusedRowHandle = Enumerable.Range(0, w.gvWaitingList.RowCount).Single(Function(i) CStr(w.gvWaitingList.GetDataRow(i)("Name")) = "Wait, Ann")
        ' "Yes" answers the delete confirmation.
        Answered(Sub() w.btnDelete.PerformClick(), "Yes")
        Assert.Equal({"Wait, Bo|Check-up|Dr Lee"}, shown())
        w.Close()
    End Sub

    <Fact>
    Public Sub CreateAppointmentOnAWaitingEntryBooksItAndTakesItOffTheList()
        A.conn.bFullFetch = True ' as at a start: the new main window's first calendar load fetches everything
        Dim main = AddedToWaitingList("Book", "Cy")
        Dim w = Platinum.My.MyProject.Forms.frmWaitingList ' shown by the add
        ' The focused row is the one Create Appointment acts on.
        Dim row = Enumerable.Range(0, w.gvWaitingList.RowCount).Single(Function(i) CStr(w.gvWaitingList.GetDataRow(i)("Name")) = "Book, Cy")
        w.gvWaitingList.FocusedRowHandle = row
        Dim b = Platinum.My.MyProject.Forms.frmAddAppointmentWaiting
        Drive(Sub() w.mnuCreateAppointment.PerformClick(),
              Function(f)
                  If f IsNot b Then ' "Appointment has been scheduled." closed; "remove ... from the waiting list?" answered Yes
                      ' A dialog without a Yes button gets False and is closed; one with it is
                      ' answered Yes.
                      Dim yes = f.Controls.OfType(Of Button).FirstOrDefault(Function(x) x.Text.Replace("&", "") = "Yes")
                      If yes Is Nothing Then Return False
                      yes.PerformClick()
                      Return True
                  End If
                  Assert.Equal("Book, Cy", b.lblPatient.Text)
                  ' Day three at 10:30 AM, the 10.5 hours checked below.
                  b.dtStart.DateTime = Today.AddDays(3)
                  b.cboHour.Text = "10" : b.cboMinute.Text = "30" : b.cboAMPM.Text = "AM"
                  ' The update is queued so it runs from the dialog's loop after this tick
                  ' returns.
                  b.BeginInvoke(New Action(AddressOf b.btnUpdate.PerformClick))
                  Return True
              End Function)
        Dim p = CInt(Sql("SELECT PatientID FROM Patient WHERE LastName = 'Book'"))
        Assert.Equal("Book, Cy", Sql("SELECT Appointment FROM Scheduler WHERE PatientID = @p0 AND AppointmentDate = @p1", p, Today.AddDays(3).AddHours(10.5)))
        Assert.Equal(0, CInt(Sql("SELECT COUNT(*) FROM Schedule_WaitingList WHERE PatientID = @p0", p)))
        ' The main window's calendar, on that day, shows the booking.
        Answered(Sub() main.Show())
        ' Showing the window and moving the calendar to that day makes it load the appointments
        ' there.
        main.SchedulerControl1.Start = Today.AddDays(3)
        main.SchedulerControl1.Refresh()
        main.Hide()
        Dim booked = main.SchedulerStorage1.Appointments.Items.Single(Function(a) a.Subject = "Book, Cy")
        Assert.Equal(Today.AddDays(3).AddHours(10.5), booked.Start)
        ' The calendar appointment carries the patient id in a custom field, matching the patient
        ' row.
        Assert.Equal(p, CInt(booked.CustomFields("PatientId")))
        w.Close()
    End Sub

    <Fact>
    Public Sub ReminderCallListShowsTomorrowsBookingAndMarksItConfirmed()
        Dim p = AddPatient("Call", "Dee")
        Dim form = BookingForm(p, "Call, Dee")
        ' Saving writes the booking for tomorrow at 10:00, the day the reminder list is set to.
        Answered(Sub() form.btnSave.PerformClick())
        Dim main = Platinum.My.MyProject.Forms.frmMain
        Answered(Sub() main.mnuReminderCallList.PerformClick())
        Dim r = Platinum.My.MyProject.Forms.frmAppointmentReminders
        r.deReminderDate.DateTime = Today.AddDays(1)
        Answered(Sub() r.btnRefresh.PerformClick())
        ' Comparing from the string side gives False instead of failing on a row whose surname
        ' cell is empty.
        Dim shown = Function() Enumerable.Range(0, r.GridView1.RowCount).Where(Function(i) "Call, Dee".Equals(r.GridView1.GetRowCellValue(i, "PatientSurname"))).ToList()
        Dim row = shown().Single()
        Assert.Equal(Today.AddDays(1).AddHours(10), CDate(r.GridView1.GetRowCellValue(row, "Start")))
        r.GridView1.FocusedRowHandle = row
        Answered(Sub() r.ConfirmedToolStripMenuItem.PerformClick())
        Assert.Equal(2, CInt(Sql("SELECT Status FROM Appointments WHERE PatientId = @p0", p))) ' Confirmed
        Assert.Empty(shown()) ' no longer unconfirmed
        r.Close()
    End Sub
End Class
