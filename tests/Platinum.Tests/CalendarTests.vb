Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports DevExpress.XtraScheduler
Imports A
Imports A.Basic_Validation_Module

' The calendar: booking an appointment (frmAppointmentCustom).
Public Class CalendarTests
    Implements IClassFixture(Of SqlServerFixture)

    Public Sub New(fixture As SqlServerFixture)
        ' The fixture's database is shared across the class, while xUnit creates a new instance of
        ' the class for each test.
        UseDatabase(fixture)
    End Sub

    Private Shared Function Scalar(sql As String, ParamArray values() As Object) As Object
        ' Values are bound by position as @p0, @p1 and so on, so the SQL text must use those names
        ' in the same order as the arguments.
        Dim cmd As New SqlCommand(sql, gConnection)
        For i As Integer = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, values(i))
        Next
        ' gConnection is opened only for this call and closed in Finally even when the command
        ' throws; Open throws if the connection is already open on entry.
        gConnection.Open()
        Try
            Return cmd.ExecuteScalar()
        Finally
            gConnection.Close()
        End Try
    End Function

    ' Runs the step and closes every other window it opens (prompts, message boxes).
    Private Shared Sub Run(stepToRun As Action, keep As Form)
        ' Every 200 ms each open form except keep is closed; ticks only arrive while the step is
        ' pumping messages, for example inside a modal dialog.
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x IsNot keep).ToList()
                                        f.Close()
                                    Next
                                End Sub
        closer.Start()
        stepToRun()
        ' Stopped so the timer does not close forms after the step.
        closer.Stop()
    End Sub

    Private Shared Function NewPatient(lastName As String) As Integer
        ' SCOPE_IDENTITY() comes back as a decimal, hence CInt.
        Return CInt(Scalar("INSERT INTO Patient (FirstName, LastName) VALUES (@p0, @p1); SELECT SCOPE_IDENTITY()", "Jane", lastName))
    End Function

    ' A fresh main window, as at a start, and the appointment form opened on a new booking of tomorrow
    ' 10:00-10:30 with the patient picked.
    Private Shared Function BookingForm(patientId As Integer, name As String, ByRef apt As Appointment) As Platinum.frmAppointmentCustom
        Platinum.My.MyProject.Forms.frmMain = Nothing
        Dim main As Platinum.frmMain = Platinum.My.MyProject.Forms.frmMain
        ' The adapter gets its own connection with gConnection's connection string, so it reads
        ' the fixture's database.
        main.AppointmentsTableAdapter.Connection = New SqlConnection(gConnection.ConnectionString)
        ' frmMain fills its labels from the categories table (RefreshOptions, run by other tests on another database).
        main.SchedulerStorage1.Appointments.Labels.Add(New AppointmentLabel(System.Drawing.Color.White, "Visit", "Visit"))
        main.ccLocation.Properties.Items.Add(New Combo_Item(1, "Clinic"))
        main.ccLocation.SelectedIndex = 0
        ' The timeline view books without the opening-hours check.
        main.SchedulerControl1.ActiveViewType = SchedulerViewType.Timeline
        ' CreateAppointment gives an appointment that the form edits; the test later finds the
        ' saved copy by its patient in the storage.
        apt = main.SchedulerStorage1.CreateAppointment(AppointmentType.Normal)
        apt.Start = Today.AddDays(1).AddHours(10)
        apt.End = apt.Start.AddMinutes(30)

        Dim form As New Platinum.frmAppointmentCustom(main.SchedulerControl1, apt, False)
        ' Showing the form inside Run closes any box raised while it loads, but leaves the form
        ' itself open.
        Run(Sub() form.Show(), form)
        ' The patient list is read through a hidden table name, so the patient is put in it here.
        form.cmbLocation.SelectedIndex = form.cmbLocation.Items.Add(New Combo_Item(patientId, name))
        ' The times are set on the form after it is shown, to match the appointment's 10:00-10:30.
        form.teStart.Time = apt.Start
        form.teEnd.Time = apt.End
        Return form
    End Function

    <Fact>
    Public Sub BookingFromTheCalendarSavesTheAppointment()
        Dim patientId As Integer = NewPatient("Doe")
        Dim apt As Appointment = Nothing
        Dim form = BookingForm(patientId, "Doe, Jane", apt)
        Dim main As Platinum.frmMain = Platinum.My.MyProject.Forms.frmMain
        Run(Sub() form.btnSave.PerformClick(), form)

        ' Single fails if the save added no appointment with this patient, or more than one.
        Dim booked As Appointment = main.SchedulerStorage1.Appointments.Items.Single(Function(a) CInt(a.CustomFields("PatientId")) = patientId)
        Assert.Equal("Doe, Jane", booked.Subject)
        Assert.Equal(apt.Start, booked.Start)
        ' The location comes from the 'Clinic' item selected in ccLocation on the main window,
        ' number 1.
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM Appointments WHERE PatientId = @p0 AND StartDate = @p1 AND LocationId = 1", patientId, apt.Start)))
    End Sub

    <Fact>
    Public Sub BookingWithADailyRepeatSavesEachDay()
        Dim apt As Appointment = Nothing
        Dim patientId As Integer = NewPatient("Daily")
        Dim form = BookingForm(patientId, "Daily, Jane", apt)

        ' The repeat dialog: every day, three times, from tomorrow.
        Dim picker As New Timer With {.Interval = 200}
        AddHandler picker.Tick, Sub()
                                    ' Reading the My.Forms property creates the form when it does
                                    ' not exist yet, so the test waits for it to be visible rather
                                    ' than for it to exist.
                                    Dim r = Platinum.My.MyProject.Forms.frmRecurrenceCustom
                                    If Not r.Visible Then Return
                                    ' The timer stops first, so the dialog is filled only once.
                                    picker.Stop()
                                    r.dteStartDate.DateTime = apt.Start.Date
                                    r.optDaily.Checked = True
                                    r.optEndAfter.Checked = True
                                    ' Daily, ending after three occurrences and starting tomorrow,
                                    ' gives tomorrow and the two days after it.
                                    r.seOccurrences.Text = "3"
                                    r.btnOK.PerformClick()
                                End Sub
        picker.Start()
        form.btnRecurrence.PerformClick()
        Run(Sub() form.btnSave.PerformClick(), form)

        ' Distinct dates are counted, so the result is 3 only when a row is saved for each of the
        ' three days.
        Dim days = CInt(Scalar("SELECT COUNT(DISTINCT CAST(StartDate AS date)) FROM Appointments WHERE PatientId = @p0", patientId))
        Assert.Equal(3, days)
    End Sub

    <Fact>
    Public Sub MovingAndDeletingAnAppointmentOnTheCalendarIsSaved()
        ' Two days ahead at 09:00, inside the seven-day fill below.
        Dim start As Date = Today.AddDays(2).AddHours(9)
        Dim id As Integer = CInt(Scalar("INSERT INTO Appointments (Type, StartDate, EndDate, OrigStartDate, OrigEndDate, Subject) VALUES (0, @p0, @p1, @p0, @p1, 'Move me'); SELECT SCOPE_IDENTITY()", start, start.AddMinutes(30)))
        Platinum.My.MyProject.Forms.frmMain = Nothing
        Dim main As Platinum.frmMain = Platinum.My.MyProject.Forms.frmMain
        main.AppointmentsTableAdapter.Connection = New SqlConnection(gConnection.ConnectionString)
        main.AppointmentsTableAdapter.FillByFetch(main.PlatinumDataSet.Appointments, Today, Today.AddDays(7))
        ' Single checks that the fill loaded exactly one appointment with this subject.
        Dim apt As Appointment = main.SchedulerStorage1.Appointments.Items.Single(Function(a) a.Subject = "Move me")

        ' Setting Start on the storage's appointment stands for the drag; 09:00 moves to 10:00,
        ' and the assertion then reads it back from the database.
        Run(Sub() apt.Start = start.AddHours(1), main) ' dragged an hour later (the insurer's notice box is closed)
        Assert.Equal(start.AddHours(1), CDate(Scalar("SELECT StartDate FROM Appointments WHERE UniqueID = @p0", id)))
        ' Removing from the storage has to delete the database row as well; the count query checks
        ' this straight away.
        main.SchedulerStorage1.Appointments.Remove(apt)
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM Appointments WHERE UniqueID = @p0", id)))
    End Sub
End Class
