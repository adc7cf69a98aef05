Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports A

' frmMain as frmSplash opens it once the licence check has passed, on the stand-in's database.
Public Class MainFormTests
    Implements IClassFixture(Of SqlServerFixture)

    Public Sub New(fixture As SqlServerFixture)
        UseDatabase(fixture)
        A.conn.bFullFetch = True ' as at a start: the first calendar load fetches everything
    End Sub

    <Fact>
    Public Sub MainFormLoadsItsLocationsAndCalendar()
        ' A location as frmLocations saves it (no clinic) and an appointment over the month the calendar opens on.
        Dim cmd As New SqlCommand("INSERT INTO Locations (Name) VALUES (@n); INSERT INTO Appointments (Type, StartDate, EndDate, Subject) VALUES (0, @s, @e, @j)", gConnection)
        cmd.Parameters.AddWithValue("@n", "North Clinic")
        cmd.Parameters.AddWithValue("@s", Today.AddDays(-40))
        cmd.Parameters.AddWithValue("@e", Today.AddDays(40))
        cmd.Parameters.AddWithValue("@j", "Check-up")
        gConnection.Open() : cmd.ExecuteNonQuery() : gConnection.Close()

        ' The load reports in message boxes what it cannot do here (no licence, hidden SQL): a timer closes them.
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList()
                                        f.Close()
                                    Next
                                End Sub
        closer.Start()
        Global.Platinum.My.MyProject.Forms.frmMain = Nothing ' a fresh main window, as at a start
        Dim main As Global.Platinum.frmMain = Global.Platinum.My.MyProject.Forms.frmMain
        main.Show()
        main.SchedulerControl1.Refresh() ' drawn now, the calendar fetches the appointments it shows
        closer.Stop()
        Dim locations = main.ccLocation.Properties.Items.Cast(Of Object).Select(Function(i) i.ToString()).ToList()
        Dim subjects = main.SchedulerStorage1.Appointments.Items.Select(Function(a) a.Subject).ToList()
        main.Hide() ' not closed: its FormClosed ends the process (End)
        Assert.Contains("North Clinic", locations)
        Assert.Contains("Check-up", subjects)
        Assert.StartsWith("Missing Invoices : ", main.barStaticMissingInvoices.Caption) ' the load ran to its end
        Assert.True(main.tmrMenuTimer.Enabled) ' the housekeeping runs from now on

        ' An appointment booked elsewhere afterwards shows at the housekeeping's next tick.
        cmd = New SqlCommand("INSERT INTO Appointments (Type, StartDate, EndDate, Subject, DateEntered) VALUES (0, @s, @e, 'Fitting', @d)", gConnection)
        cmd.Parameters.AddWithValue("@s", Today.AddDays(-40))
        cmd.Parameters.AddWithValue("@e", Today.AddDays(40))
        cmd.Parameters.AddWithValue("@d", Now.AddMinutes(1))
        gConnection.Open() : cmd.ExecuteNonQuery() : gConnection.Close()
        Assert.Empty(Answered(Sub() GetType(Global.Platinum.frmMain).GetMethod("tmrMenuTimer_Ticked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(main, Nothing)))
        main.Show() : main.SchedulerControl1.Refresh() : main.Hide() ' drawn again
        Assert.Contains("Fitting", main.SchedulerStorage1.Appointments.Items.Select(Function(a) a.Subject))
        Assert.True(main.tmrMenuTimer.Enabled)
    End Sub
End Class
