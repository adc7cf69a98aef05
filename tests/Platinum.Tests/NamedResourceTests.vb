Imports System.Windows.Forms

' The calendar jobs that read the project's resources by name (labels, the category menu, deleting
' with a reason), through frmMain as the program starts it.
Public Class NamedResourceTests
    Implements IClassFixture(Of SqlServerFixture)

    ''' <summary>
    ''' xUnit builds a new instance of this class for each test but shares one SqlServerFixture
    ''' across them, so UseDatabase runs before every test here.
    ''' </summary>
    Public Sub New(fixture As SqlServerFixture)
        UseDatabase(fixture)
    End Sub

    ' The practice's location and two categories after the shipped one (more are written by frmOptions' hidden SQL),
    ' a patient's appointment of today with the second one, and frmMain started with it clicked.
    Private Shared Function MainWithAppointment(last As String, ByRef id As Integer) As Global.Platinum.frmMain
        ' The location and the two categories are seeded only while Locations is empty, so a
        ' second call on the same database adds no duplicates. Listed after the shipped
        ' "Appointment", the categories take positions 0, 1 and 2, which is how Label 1 reads as
        ' "Urgent" and index 2 as "Review" in the tests below.
        If CInt(Sql("SELECT COUNT(*) FROM Locations")) = 0 Then Sql("INSERT INTO Locations (Name, ClinicID) VALUES ('North Clinic', 0)") : Sql("INSERT INTO AppointmentCategories (Category, Color, Duration, DefaultCategory) VALUES ('Urgent', -65536, 15, 0), ('Review', -16776961, 20, 0)")
        Dim start As Date = Today.AddHours(9)
        ' The appointment runs from 09:00 to 09:30 today with Label 1. SCOPE_IDENTITY hands its
        ' new key back through the ByRef id, and the subject is built as "<last>, Jane" from the
        ' patient's names.
        id = CInt(Sql("INSERT INTO Appointments (Type, StartDate, EndDate, OrigStartDate, OrigEndDate, Subject, Description, PatientId, Label, Status, LocationId, RecurrenceId, Transportation, TransportationAddress, TransportationRemarks, Alert, AlertActive, AlertRemarks, UserId) " &
                      "VALUES (0, @p0, @p1, @p0, @p1, @p2, 'knee pain', @p3, 1, 0, 1, 0, 0, '', '', 0, 0, '', 1); SELECT SCOPE_IDENTITY()", start, start.AddMinutes(30), last & ", Jane", AddPatient(last, "Jane")))
        Dim main = MainWithPatient()
        ' A range of today to seven days on includes the 09:00 appointment; without it in the
        ' storage, the Single call below would throw.
        main.AppointmentsTableAdapter.FillByFetch(main.PlatinumDataSet.Appointments, Today, Today.AddDays(7)) ' the calendar's fetch of the week
        ' VB does not allow a ByRef parameter inside a lambda, so the key is copied to a local
        ' first.
        Dim key As Integer = id
        ' Selecting the stored appointment is what makes the open, category and delete commands
        ' act on it.
        main.SchedulerControl1.SelectedAppointments.Add(main.SchedulerStorage1.Appointments.Items.Single(Function(a) CInt(a.Id) = key))
        Return main
    End Function

    <Fact>
    Public Sub OpenedAppointmentShowsItsLabel()
        ' A literal passed ByRef goes through a temporary, so the new id is dropped; this test
        ' does not need it.
        Dim main = MainWithAppointment("Opened", 0)
        Dim shown As String = Nothing
        ' The appointment form opens modally; the boxes the hidden SQL raises on the way are closed first.
        Dim reader As New Timer With {.Interval = 200}
        ' Windows Forms timers tick in the message loop that a modal form pumps, so this runs
        ' while PerformClick is still blocked. The shown guard reads the label only once.
        AddHandler reader.Tick, Sub()
                                    Dim open = Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal AndAlso x.Visible).ToList()
                                    For Each box In open.Where(Function(x) Not TypeOf x Is Global.Platinum.frmAppointmentCustom)
                                        box.Close()
                                    Next
                                    ' The list was taken before the boxes were closed, so the
                                    ' label is read only on a tick where the appointment form is
                                    ' the single modal form.
                                    If open.Count <> 1 Then Return
                                    Dim f = TryCast(open(0), Global.Platinum.frmAppointmentCustom)
                                    If f Is Nothing OrElse shown IsNot Nothing Then Return
                                    shown = f.cbeLabel.Label.DisplayName
                                    ' BeginInvoke queues the Cancel click to run after this tick
                                    ' returns, rather than closing the form from inside the
                                    ' timer's handler.
                                    f.BeginInvoke(New Action(AddressOf f.btnCancel.PerformClick))
                                End Sub
        reader.Start()
        main.OpenAppointmentToolStripMenuItem.PerformClick()
        reader.Stop()
        ' Label 1 from the insert is expected to come back as the second category's name.
        Assert.Equal("Urgent", shown)
    End Sub

    <Fact>
    Public Sub CategoryChosenInTheMenuIsStored()
        Dim id As Integer
        Dim main = MainWithAppointment("Category", id)
        ' Expects the shipped category first, then the two seeded ones in insert order.
        Assert.Equal({"Appointment", "Urgent", "Review"}, main.cmbContextMenuCategory.Items.Cast(Of Object).Select(Function(i) i.ToString()))
        Assert.Empty(Answered(Sub() main.AppointmentTypeToolStripMenuItem.ShowDropDown()))
        Assert.Equal("Urgent", main.cmbContextMenuCategory.Text)
        ' Choosing index 2 should store Label 2 and leave the description untouched; both are read
        ' back in one assertion.
        Assert.Empty(Answered(Sub() main.cmbContextMenuCategory.SelectedIndex = 2))
        Assert.Equal({"2", "knee pain"}, {CStr(Sql("SELECT Label FROM Appointments WHERE UniqueID = @p0", id)), CStr(Sql("SELECT Description FROM Appointments WHERE UniqueID = @p0", id))})
    End Sub

    <Fact>
    Public Sub DeletedAppointmentIsKeptInTheHistoryWithItsReason()
        Dim id As Integer
        Dim main = MainWithAppointment("Deleted", id)
        ' "moved away" is typed into the prompt the delete raises, and exactly one caption,
        ' "Delete Appointment", is expected back.
        Dim captions = Typed(Sub() main.DeleteAppointmentToolStripMenuItem.PerformClick(), "moved away")
        Assert.Equal({"Delete Appointment"}, captions)
        Assert.Equal(0, CInt(Sql("SELECT COUNT(*) FROM Appointments WHERE UniqueID = @p0", id)))
        ' Joining the reason and the subject in one query checks that both land on the same
        ' history row flagged as deleted.
        Assert.Equal("moved away|Deleted, Jane", CStr(Sql("SELECT DeleteReason + '|' + Subject FROM AppointmentHistory WHERE AppointmentId = @p0 AND Deleted = 1", id)))
    End Sub
End Class
