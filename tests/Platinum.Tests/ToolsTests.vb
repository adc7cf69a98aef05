' Tools jobs (G3-G6, I2-I8) through the program's own forms on the SQL Server stand-in.
Public Class ToolsTests
    Implements IClassFixture(Of SqlServerFixture)

    Public Sub New(fixture As SqlServerFixture)
        UseDatabase(fixture)
        Global.Platinum.My.MySettings.Default.SetUserOverride("PlatinumConnectionString", fixture.ConnectionString)
    End Sub

    ' A fresh main window, as at a start; hidden, never closed (its FormClosed ends the process).
    Private Shared Function Main() As Platinum.frmMain
        Global.Platinum.My.MyProject.Forms.frmMain = Nothing
        Dim m = Global.Platinum.My.MyProject.Forms.frmMain
        Answered(Sub() m.Show())
        m.Hide()
        Return m
    End Function

    <Fact>
    Public Sub ReminderCallListMarksTheChosenAppointmentConfirmed()
        Sql("INSERT INTO DOCTORS (DoctorsShortName, Dorder) VALUES ('Dr Lin', 1); INSERT INTO Appointments (Appt_id, PatientFirstname, PatientSurname, Start, Published, AllDay, Doctors_Dorder) VALUES (41, 'Ann', 'Rowe', @p0, 0, 0, 1), (42, 'Bo', 'Lee', @p1, 0, 0, 1)", Today.AddHours(9), Today.AddDays(1))
        Answered(Sub() Main().mnuReminderCallList.PerformClick())
        Dim f = Global.Platinum.My.MyProject.Forms.frmAppointmentReminders
        Assert.Equal(1, f.GridView1.RowCount)
        Assert.Equal("Dr Lin", f.GridView1.GetRowCellValue(0, "DoctorsShortName"))
        f.GridView1.FocusedRowHandle = 0
        Answered(Sub() f.ConfirmedToolStripMenuItem.PerformClick()) ' frmMain's calendar refresh reports its unfilled user list
        Assert.Equal(2, CInt(Sql("SELECT Published FROM Appointments WHERE Appt_id = 41")))
        Assert.Equal(0, f.GridView1.RowCount) ' no longer unconfirmed
        f.Close()
    End Sub
End Class
