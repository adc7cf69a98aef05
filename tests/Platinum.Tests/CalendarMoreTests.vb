Imports System.Data.SqlClient
Imports System.Reflection
Imports System.Windows.Forms
Imports DevExpress.XtraScheduler
Imports A.Basic_Validation_Module

' Calendar jobs as the main window's menus and the forms run them.
Public Class CalendarMoreTests
    Implements IClassFixture(Of SqlServerFixture)

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test and shares one SqlServerFixture
    ''' across them, so every test here first points the shared helpers at the fixture's database.
    ''' </summary>
    Public Sub New(fixture As SqlServerFixture)
        UseDatabase(fixture)
    End Sub

    ' A fresh main window (as at a start) reading the stand-in's appointments.
    Private Shared Function NewMain() As Platinum.frmMain
        ' Assigning Nothing to the My.Forms default instance drops the current frmMain, so the
        ' read on the next line builds a new one with no state left over from an earlier test.
        Platinum.My.MyProject.Forms.frmMain = Nothing
        Dim main As Platinum.frmMain = Platinum.My.MyProject.Forms.frmMain
        ' The adapter gets a separate SqlConnection with gConnection's connection string, so the
        ' fills below read the fixture's database.
        main.AppointmentsTableAdapter.Connection = New SqlConnection(A.modGeneral.gConnection.ConnectionString)
        Return main
    End Function

    ' A patient's appointment on the calendar, selected as by a click on it.
    Private Shared Function Booked(main As Platinum.frmMain, patientId As Integer, ByRef id As Integer) As Appointment
        ' Tomorrow at 09:00, which falls inside the seven-day window filled below; if today is the
        ' 10th, the visit runs 09:00-09:30 on the 11th and the fill covers the 10th to the 17th.
        Dim start As Date = Today.AddDays(1).AddHours(9)
        ' The INSERT and SELECT SCOPE_IDENTITY() run as one batch, so the new key comes back in
        ' the same call; it returns as a decimal, which is why CInt wraps it, and the caller
        ' receives it through the ByRef id.
        id = CInt(Sql("INSERT INTO Appointments (Type, StartDate, EndDate, OrigStartDate, OrigEndDate, Subject, PatientId, Label, Status, LocationId, RecurrenceId, Transportation, TransportationAddress, TransportationRemarks, Alert, AlertActive, AlertRemarks) " &
                      "VALUES (0, @p0, @p1, @p0, @p1, 'Visit', @p2, 0, 0, 1, 0, 0, '', '', 0, 0, ''); SELECT SCOPE_IDENTITY()", start, start.AddMinutes(30), patientId))
        ' The storage only lists the new row as an Appointment after this fill of the next seven
        ' days; an appointment outside that range would make the Single below fail.
        main.AppointmentsTableAdapter.FillByFetch(main.PlatinumDataSet.Appointments, Today, Today.AddDays(7))
        ' VB does not allow a ByRef parameter inside a lambda, so the key is copied to a local
        ' first.
        Dim key As Integer = id
        ' Single throws when no appointment or more than one has the key, so a missed fill fails
        ' the test here rather than later.
        Dim apt = main.SchedulerStorage1.Appointments.Items.Single(Function(a) CInt(a.Id) = key)
        ' The menu commands used by the tests, Open and Snapshot, act on this selection.
        main.SchedulerControl1.SelectedAppointments.Add(apt)
        Return apt
    End Function

    Private Shared Function NewPatient(last As String) As Integer
        ' The ten-digit HomePhone is the value the snapshot test expects to see back as
        ' 555-123-4567.
        Return CInt(Sql("INSERT INTO Patient (FirstName, LastName, HomePhone) VALUES ('Jane', @p0, '5551234567'); SELECT SCOPE_IDENTITY()", last))
    End Function

    ' Raises a control's protected event (mouse, keys) as the user's input does.
    Friend Shared Sub Raise(target As Object, method As String, e As EventArgs)
        ' Reflection finds the non-public instance method by its name, for example OnMouseDown,
        ' and calls it with e as its only argument; a misspelt name makes GetMethod return
        ' Nothing, and Invoke then throws.
        target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, {e})
    End Sub

    <Fact>
    Public Sub RightClickOnAFreeSlotBooksTheChosenType()
        ' Gives the appointment-type combo a 'Fitting' entry to pick after the right-click.
        Sql("INSERT INTO AppointmentTypes (AppointmentType) VALUES ('Fitting')")
        Dim main = NewMain()
        ' Location number 3 is what the final query looks for, so the booking has to take its
        ' LocationId from this selected item.
        main.ccLocation.Properties.Items.Add(New Combo_Item(3, "Clinic"))
        main.ccLocation.SelectedIndex = 0
        main.PlatinumDataSet.tblProvidersTemp.AddtblProvidersTempRow("Dr Lee")
        ' Adding the provider row yields the calendar's single resource; Single also checks that
        ' no other doctor appears.
        Dim doctor = main.SchedulerStorage1.Resources.Items.Single()
        main.resourcesCheckedComboBoxControl1.Text = "Dr Lee"
        ' Without a real size the day view has no cells, and the hit test at (300, 300) would find
        ' none.
        main.SchedulerControl1.Size = New System.Drawing.Size(600, 600)
        main.SchedulerControl1.Start = Today.AddDays(1)
        ' The cell under the click point is worked out before the click, so the expected start
        ' comes from the same point the mouse events use.
        Dim cell = main.SchedulerControl1.DayView.ViewInfo.CalcHitInfo(New System.Drawing.Point(300, 300), True).ViewInfo
        Dim click As New MouseEventArgs(MouseButtons.Right, 1, 300, 300, 0)
        ' Down and up are both raised, as in a real right-click, with any message box closed by
        ' Answered.
        Answered(Sub() Raise(main.SchedulerControl1, "OnMouseDown", click))
        Answered(Sub() Raise(main.SchedulerControl1, "OnMouseUp", click))
        ' The context menu is closed so that it does not stay open over the type combo.
        main.ContextMenuStrip1.Close()
        main.cboApptType.SelectedIndex = main.cboApptType.FindStringExact("Fitting")
        ' The Enter key in the type combo is what books the free slot.
        Answered(Sub() Raise(main.cboApptType, "OnKeyDown", New KeyEventArgs(Keys.Enter)))
        ' Exactly one row must run from the cell's start to 15 minutes later, for Dr Lee's
        ' resource id and location 3; a cell starting at 10:00 gives 10:00-10:15.
        Assert.Equal(1, CInt(Sql("SELECT COUNT(*) FROM Appointments WHERE StartDate = @p0 AND EndDate = @p1 AND ResourceID = @p2 AND LocationId = 3", cell.Interval.Start, cell.Interval.Start.AddMinutes(15), CInt(doctor.Id))))
    End Sub

    <Fact>
    Public Sub UncheckingADoctorInTheCalendarListHidesTheirColumn()
        Dim main = NewMain()
        main.PlatinumDataSet.tblProvidersTemp.AddtblProvidersTempRow("Dr Lee")
        main.PlatinumDataSet.tblProvidersTemp.AddtblProvidersTempRow("Dr Ray")
        main.SchedulerControl1.Size = New System.Drawing.Size(600, 600)
        Dim list = main.resourcesCheckedComboBoxControl1.ResourcesCheckedListBoxControl
        ' The click opens the drop-down and fills its list, so FindStringExact can find Dr Ray.
        Raise(main.resourcesCheckedComboBoxControl1, "OnClick", EventArgs.Empty) ' the drop-down lists the doctors
        ' If Dr Ray is not listed, FindStringExact returns -1 and SetItemChecked throws.
        Answered(Sub() list.SetItemChecked(list.FindStringExact("Dr Ray"), False))
        ' Pending window messages are processed so the change raised by unticking is handled
        ' before the drop-down is closed.
        Application.DoEvents()
        CType(list.Parent, ToolStripDropDown).Close()
        ' The two x positions lie in the left and right halves of the 600-pixel control; with both
        ' doctors shown they would fall in different columns, so a single distinct caption means
        ' only Dr Lee's column is left.
        Dim shown = {100, 500}.Select(Function(x) main.SchedulerControl1.DayView.ViewInfo.CalcHitInfo(New System.Drawing.Point(x, 300), True).ViewInfo.Resource.Caption)
        Assert.Equal({"Dr Lee"}, shown.Distinct())
        ' The combo's text names only the doctors still ticked.
        Assert.Equal("Dr Lee", main.resourcesCheckedComboBoxControl1.Text)
    End Sub

    <Fact>
    Public Sub OpeningAnAppointmentSavesTheEditedTime()
        Dim patientId = NewPatient("Edit")
        Dim main = NewMain()
        ' A label named Visit is added because the appointment that Booked inserts carries Label
        ' 0.
        main.SchedulerStorage1.Appointments.Labels.Add(New AppointmentLabel(System.Drawing.Color.White, "Visit", "Visit"))
        main.ccLocation.Properties.Items.Add(New Combo_Item(1, "Clinic"))
        main.ccLocation.SelectedIndex = 0
        main.SchedulerControl1.ActiveViewType = SchedulerViewType.Timeline
        ' id is declared before Booked in the same statement, so it can be passed ByRef and
        ' receive the new key.
        Dim id As Integer, apt = Booked(main, patientId, id)
        ' The editor opens modally; the boxes the hidden SQL raises on the way are closed.
        Dim done As Boolean
        ' Clicking the Open menu item blocks while the editor is shown modally; a WinForms timer
        ' still ticks on the UI thread during that modal loop, every 300 ms, and does the user's
        ' part.
        Dim editor As New Timer With {.Interval = 300}
        AddHandler editor.Tick, Sub()
                                    ' On each tick, every visible modal form other than the editor
                                    ' is closed.
                                    For Each b In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal AndAlso x.Visible AndAlso Not TypeOf x Is Platinum.frmAppointmentCustom).ToList()
                                        b.Close()
                                    Next
                                    Dim f = Application.OpenForms.OfType(Of Platinum.frmAppointmentCustom).FirstOrDefault(Function(x) x.Visible)
                                    ' done makes the edit happen only once; later ticks only keep
                                    ' closing other boxes until the editor is gone.
                                    If f Is Nothing OrElse done Then Return
                                    done = True
                                    ' Items.Add returns the new item's index, so the patient is
                                    ' added and selected in one step.
                                    f.cmbLocation.SelectedIndex = f.cmbLocation.Items.Add(New Combo_Item(patientId, "Edit, Jane"))
                                    ' The end moves to one hour after the start, so a 09:00-09:30
                                    ' visit becomes 09:00-10:00.
                                    f.teEnd.Time = apt.Start.AddHours(1)
                                    Answered(Sub() f.btnSave.PerformClick())
                                    ' If the save leaves the editor open, closing it ends the
                                    ' modal call so the test can go on.
                                    If f.Visible Then f.Close()
                                End Sub
        editor.Start()
        main.OpenAppointmentToolStripMenuItem.PerformClick()
        ' The timer is stopped so it does not keep closing forms in later tests.
        editor.Stop()
        ' The database row, not the calendar object, has to hold the new end.
        Assert.Equal(apt.Start.AddHours(1), CDate(Sql("SELECT EndDate FROM Appointments WHERE UniqueID = @p0", id)))
    End Sub

    <Fact>
    Public Sub SnapshotShowsThePatientOfTheAppointment()
        Dim main = NewMain()
        ' Another patient is created first, so the appointment's patient is not the only one in
        ' the table.
        NewPatient("Other")
        ' A literal passed ByRef gets a temporary variable in VB, so the new key is simply
        ' discarded.
        Booked(main, NewPatient("Snap"), 0)
        Dim shown As String = Nothing
        ' The info window may block the menu click, so a timer reads its two boxes and closes it,
        ' letting the click return.
        Dim reader As New Timer With {.Interval = 200}
        AddHandler reader.Tick, Sub()
                                    Dim f = Application.OpenForms.OfType(Of Platinum.frmScheduleAppointmentInfo).FirstOrDefault(Function(x) x.Visible)
                                    If f Is Nothing Then Return
                                    shown = f.MaskPhone1.Text & "|" & f.MaskPhone4.Text
                                    f.Close()
                                End Sub
        reader.Start()
        Answered(Sub() main.SnapshotToolStripMenuItem.PerformClick())
        reader.Stop()
        ' The name is shown first then last, and the phone stored as 5551234567 is shown with
        ' dashes.
        Assert.Equal("Jane Snap|555-123-4567", shown)
    End Sub
End Class
