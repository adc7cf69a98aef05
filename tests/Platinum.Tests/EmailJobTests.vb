Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Threading.Tasks

' The e-mail jobs through frmEmail and frmPatientEmailReminders on the SQL Server stand-in.
Public Class EmailJobTests
    Implements IClassFixture(Of SqlServerFixture)

    ''' <summary>
    ''' UseDatabase runs the first-run set-up and the splash's start for each test, so frmEmail
    ''' opens with the connection and program options already read.
    ''' </summary>
    Public Sub New(fixture As SqlServerFixture)
        UseDatabase(fixture)
    End Sub

    <Fact>
    Public Sub RemindersAreMailedLoggedAndMarkedSent()
        ' SCOPE_IDENTITY makes Sql return the new patient's id, which becomes @p1 of the
        ' appointment insert below.
        Dim p = Sql("INSERT INTO Patient (FirstName, LastName, Email) VALUES ('Ann', 'Rowe', 'ann@example.com'); SELECT SCOPE_IDENTITY()")
        ' The appointment is booked for 9:00 today, and CInt turns its identity into the id later
        ' matched against EmailLog.PracticeActivityID and Appointments.UniqueID.
        Dim appt = CInt(Sql("INSERT INTO Appointments (StartDate, PatientId, ResourceID) VALUES (@p0, @p1, 0); SELECT SCOPE_IDENTITY()", Today.AddHours(9), p))
        ' Port 0 lets the system pick a free loopback port, and the settings below point the form
        ' at that port.
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        ' Receive is started before the form sends, so the listener is already accepting when the
        ' tick connects; received completes with the text of the SMTP exchange.
        Dim received = SmtpTests.Receive(listener)

        Dim f As New Platinum.frmEmail
        Answered(Sub() f.Show())
        ' Disabling the timer means the mail goes out only through the explicit Timer1_Tick call
        ' below, not on the timer's own interval.
        f.Timer1.Enabled = False
        ' The server, port and sender come from the e-mail options, whose look-up is hidden: set them as it would.
        Dim settings As New Dictionary(Of String, String) From {{"Server", "127.0.0.1"}, {"Port", CType(listener.LocalEndpoint, IPEndPoint).Port.ToString()}, {"Emailreplyto", "clinic@example.com"}}
        For Each s In settings
            ' Each key must name a private instance field of frmEmail, because GetField returns
            ' Nothing for any other name and SetValue then fails.
            GetType(Platinum.frmEmail).GetField(s.Key, BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, s.Value)
        Next
        ' The tick handler is private, so it is invoked by reflection; an empty list from Answered
        ' means the run showed no modal box.
        Assert.Empty(Answered(Sub() GetType(Platinum.frmEmail).GetMethod("Timer1_Tick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f.Timer1, EventArgs.Empty})))
        f.Close()

        ' Result blocks until the SMTP exchange has ended.
        Dim seen = received.Result
        listener.Stop()
        Assert.Contains("RCPT TO:<ann@example.com>", seen)
        Assert.Contains("Dear Ann Rowe,", seen)
        Assert.Equal("Yes ann@example.com", Sql("SELECT EmailSent + ' ' + EmailAddress FROM EmailLog WHERE PracticeActivityID = @p0", appt))
        Assert.True(CBool(Sql("SELECT Samedaycheck_Email FROM Appointments WHERE UniqueID = @p0", appt)))
    End Sub

    <Fact>
    Public Sub RemindersListShowsTheChosenPatients()
        Dim cy = Sql("INSERT INTO Patient (FirstName, LastName, Email) VALUES ('Cy', 'Hart', 'cy@example.com'); SELECT SCOPE_IDENTITY()")
        ' Both rows share one date, but the second belongs to patient id cy + 1, so the list must
        ' filter by the chosen patient and drop it.
        Sql("INSERT INTO tblAppointments (FldPatientID, FldAppointmentDate, FldPatientName) VALUES (@p0, @p1, 'Cy Hart'), (@p0 + 1, @p1, 'Bo Lee')", cy, #6/5/2024 10:00 AM#)
        Dim f As New Platinum.frmPatientEmailReminders
        Answered(Sub() f.Show())
        ' FindString finds the "Last, First" entry, and setting SelectedIndex fires the change
        ' that fills the grid.
        Assert.Empty(Answered(Sub() f.cboPatient.SelectedIndex = f.cboPatient.FindString("Hart, Cy")))
        Assert.Equal(1, f.gvEmailReminders.RowCount)
        Assert.Equal("Cy Hart", f.gvEmailReminders.GetRowCellValue(0, "FldPatientName"))
        f.Close()
    End Sub
End Class
