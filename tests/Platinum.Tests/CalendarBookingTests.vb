Imports System.Drawing
Imports System.Windows.Forms
Imports DevExpress.XtraScheduler

' Calendar jobs from the main window as the program starts: booking on a double-click, quick booking on the
' clicked doctor, status, move and delete shown at once, and the chosen view kept for the next start.
Public Class CalendarBookingTests
    Implements IClassFixture(Of SqlServerFixture)

    ' Free slots of tomorrow, one per test that books (the tests of the class share the database).
    Private Shared ReadOnly LeeSlot As New Point(200, 300), RaySlot As New Point(500, 300), LeeLateSlot As New Point(200, 500)

    Public Sub New(fixture As SqlServerFixture)
        UseDatabase(fixture)
    End Sub

    ' A location with Dr Lee and Dr Ray, then the main window as at a start, its calendar on tomorrow with the two doctors side by side.
    Private Shared Function Calendar(Optional patientId As Integer = 0) As Global.Platinum.frmMain
        If CInt(Sql("SELECT COUNT(*) FROM Locations")) = 0 Then
            Dim location = Sql("INSERT INTO Locations (Name, ClinicID) VALUES ('North Clinic', 0); SELECT SCOPE_IDENTITY()")
            Sql("INSERT INTO tblProvidersTemp (UserID, ScheduleID, Provider) VALUES (@p0, @p1, 'Dr Lee'), (@p0, @p1, 'Dr Ray')", A.modGeneral.gLoginID, location)
        End If
        Dim main = MainWithPatient(patientId)
        main.SchedulerControl1.Dock = DockStyle.None
        main.SchedulerControl1.Size = New Size(600, 600)
        main.SchedulerControl1.ActiveViewType = SchedulerViewType.Day
        main.SchedulerControl1.Start = Today.AddDays(1)
        Return main
    End Function

    ' What the calendar shows at the point (drawn now, so it fetches what it shows).
    Private Shared Function Shown(main As Global.Platinum.frmMain, at As Point) As DevExpress.XtraScheduler.Drawing.SelectableIntervalViewInfo
        Return main.SchedulerControl1.DayView.ViewInfo.CalcHitInfo(at, False).ViewInfo
    End Function

    Friend Shared Function Mouse(main As Global.Platinum.frmMain, method As String, button As MouseButtons, at As Point) As List(Of String)
        Return Answered(Sub() CalendarMoreTests.Raise(main.SchedulerControl1, method, New MouseEventArgs(button, 1, at.X, at.Y, 0)))
    End Function

    ' Right-click on the free slot, then the appointment type chosen with Enter, as the quick booking menu takes it; the type
    ' is first added through the menu's "<Add New>" where the list lacks it.
    Friend Shared Function QuickBook(main As Global.Platinum.frmMain, at As Point) As List(Of String)
        Dim boxes = Mouse(main, "OnMouseDown", MouseButtons.Right, at)
        boxes.AddRange(Mouse(main, "OnMouseUp", MouseButtons.Right, at))
        main.ContextMenuStrip1.Close()
        If main.cboApptType.FindStringExact("Fitting") < 0 Then
            main.cboApptType.SelectedIndex = main.cboApptType.FindStringExact("<Add New>")
            InDialog(Of Global.Platinum.frmApptTypeEdit)(Sub() CalendarMoreTests.Raise(main.cboApptType, "OnKeyDown", New KeyEventArgs(Keys.Enter)),
                                                        Sub(d)
                                                            d.txtApptTypeName.Text = "Fitting"
                                                            d.btnOK.PerformClick()
                                                        End Sub)
            boxes.AddRange(Mouse(main, "OnMouseDown", MouseButtons.Right, at))
            boxes.AddRange(Mouse(main, "OnMouseUp", MouseButtons.Right, at))
            main.ContextMenuStrip1.Close()
        End If
        main.cboApptType.SelectedIndex = main.cboApptType.FindStringExact("Fitting")
        boxes.AddRange(Answered(Sub() CalendarMoreTests.Raise(main.cboApptType, "OnKeyDown", New KeyEventArgs(Keys.Enter))))
        Return boxes
    End Function

    <Fact>
    Public Sub DoubleClickOnAFreeSlotOpensTheAppointmentFormOnlyForAPickedPatient()
        Dim main = Calendar(AddPatient("Doe", "Jane"))
        Cursor.Position = main.SchedulerControl1.PointToScreen(LeeSlot)
        Dim boxes As List(Of String) = Nothing
        Assert.True(AppointmentFormOpens(Sub() CalendarMoreTests.Raise(main.SchedulerControl1, "OnDoubleClick", EventArgs.Empty), boxes))
        Assert.DoesNotContain("Cannot Make Appointment", boxes)

        Answered(Sub() main.cboPatients.SelectedIndex = 0)
        Assert.Contains("Cannot Make Appointment", Answered(Sub() CalendarMoreTests.Raise(main.SchedulerControl1, "OnDoubleClick", EventArgs.Empty)))
    End Sub

    <Fact>
    Public Sub RightClickQuickBooksOnTheClickedDoctorAndShowsItAtOnce()
        Sql("INSERT INTO AppointmentTypes (AppointmentType) VALUES ('Fitting')")
        Dim main = Calendar()
        Assert.Equal("Dr Lee, Dr Ray", main.resourcesCheckedComboBoxControl1.Text) ' the doctors loaded are the calendar's selection
        Dim ray = main.SchedulerStorage1.Resources.Items.Single(Function(r) r.Caption = "Dr Ray")
        Dim slot = Shown(main, RaySlot).Interval.Start

        Assert.DoesNotContain("Platinum Scheduler", QuickBook(main, RaySlot)) ' no "No Calendar is selected"
        ' The first commit's quick booking stores the doctor's id less one as the client.
        Assert.Equal(CLng(ray.Id) - 1, CLng(Sql("SELECT PatientId FROM Appointments WHERE ResourceID = @p0 AND StartDate = @p1", ray.Id, slot)))
        Assert.IsType(Of DevExpress.XtraScheduler.Drawing.AppointmentViewInfo)(Shown(main, RaySlot))
    End Sub

    <Fact>
    Public Sub StatusMoveAndDeleteChangeTheStoredAppointmentAndTheCalendarAtOnce()
        Sql("INSERT INTO AppointmentTypes (AppointmentType) VALUES ('Fitting')")
        Dim main = Calendar()
        QuickBook(main, LeeSlot)
        Dim id = CInt(Sql("SELECT MAX(UniqueID) FROM Appointments"))
        Mouse(main, "OnMouseDown", MouseButtons.Left, LeeSlot) ' the appointment clicked is the one the menus act on
        Mouse(main, "OnMouseUp", MouseButtons.Left, LeeSlot)

        main.tsmiPatientArrived.PerformClick()
        Assert.Equal(1, CInt(Sql("SELECT Status FROM Appointments WHERE UniqueID = @p0", id)))
        Assert.Equal(1, CType(Shown(main, LeeSlot), DevExpress.XtraScheduler.Drawing.AppointmentViewInfo).Appointment.StatusId)

        ' Dragged two hours later on the same doctor (the insurer's notice, whose mail options are a hidden look-up, lets the move be stored).
        Dim later As New Point(LeeSlot.X, LeeSlot.Y + 100)
        Dim target = Shown(main, later).Interval.Start
        Mouse(main, "OnMouseDown", MouseButtons.Left, LeeSlot)
        Mouse(main, "OnMouseMove", MouseButtons.Left, later)
        Mouse(main, "OnMouseUp", MouseButtons.Left, later)
        Assert.Equal(target, CDate(Sql("SELECT StartDate FROM Appointments WHERE UniqueID = @p0", id)))
        Assert.IsType(Of DevExpress.XtraScheduler.Drawing.AppointmentViewInfo)(Shown(main, later))

        Typed(Sub() main.DeleteAppointmentToolStripMenuItem.PerformClick(), "moved away")
        Assert.Equal(0, CInt(Sql("SELECT COUNT(*) FROM Appointments WHERE UniqueID = @p0", id)))
        Assert.IsNotType(Of DevExpress.XtraScheduler.Drawing.AppointmentViewInfo)(Shown(main, later))
    End Sub

    <Fact>
    Public Sub SnapshotShowsTheDateTheAppointmentWasEntered()
        Sql("INSERT INTO AppointmentTypes (AppointmentType) VALUES ('Fitting')")
        Dim main = Calendar()
        QuickBook(main, LeeLateSlot)
        Dim entered = CDate(Sql("SELECT DateEntered FROM Appointments WHERE UniqueID = (SELECT MAX(UniqueID) FROM Appointments)"))
        Mouse(main, "OnMouseDown", MouseButtons.Left, LeeLateSlot)
        Mouse(main, "OnMouseUp", MouseButtons.Left, LeeLateSlot)
        Dim shown As String = Nothing
        Dim reader As New Timer With {.Interval = 200}
        AddHandler reader.Tick, Sub()
                                    Dim f = Application.OpenForms.OfType(Of Global.Platinum.frmScheduleAppointmentInfo).FirstOrDefault(Function(x) x.Visible)
                                    If f Is Nothing Then Return
                                    shown = f.barStaticDateEntered.Caption
                                    f.Close()
                                End Sub
        reader.Start()
        Answered(Sub() main.SnapshotToolStripMenuItem.PerformClick())
        reader.Stop()
        Assert.Equal(entered.AddSeconds(-entered.Second).AddMilliseconds(-entered.Millisecond), Date.ParseExact(shown, "M/d/yyyy hh:mm tt", Globalization.CultureInfo.InvariantCulture))
    End Sub

    <Fact>
    Public Sub ViewChosenInTheViewBarComesBackAtTheNextStart()
        Dim main = Calendar()
        Answered(Sub() main.ViewSelectorItem4.PerformClick())
        Assert.Equal(SchedulerViewType.Month, main.SchedulerControl1.ActiveViewType)
        Dim restarted = MainWithPatient()
        Assert.Equal(SchedulerViewType.Month, restarted.SchedulerControl1.ActiveViewType)
        Assert.Equal({"Dr Lee", "Dr Ray"}, restarted.SchedulerStorage1.Resources.Items.Select(Function(r) r.Caption))
    End Sub
End Class
