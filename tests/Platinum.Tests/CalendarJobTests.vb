' Calendar job A17 through frmAppointmentHistory on the SQL Server stand-in.
Public Class CalendarJobTests
    Implements IClassFixture(Of SqlServerFixture)

    Public Sub New(fixture As SqlServerFixture)
        UseDatabase(fixture)
    End Sub

    <Fact>
    Public Sub HistoryOfThePatientIsCountedByStatus()
        Dim p = CInt(Sql("INSERT INTO Patient (FirstName, LastName) VALUES ('Ann', 'Rowe'); SELECT SCOPE_IDENTITY()"))
        Sql("INSERT INTO AppointmentStatuses (StatusID, StatusName) VALUES (1, 'Cancelled'), (3, 'Attended')")
        Sql("INSERT INTO AppointmentHistory (PatientId, AppointmentId, StartDate, AppointmentStatus, Deleted) VALUES (@p0, 1, '2024-01-02', 3, 0), (@p0, 2, '2024-02-02', 3, 0), (@p0, 3, '2024-03-02', 1, 0), (@p0, 4, '2024-04-02', 0, 1), (@p0 + 1, 5, '2024-01-02', 3, 0)", p)
        Dim f As New Platinum.frmAppointmentHistory
        Answered(Sub() f.Show())
        Assert.Empty(Answered(Sub() f.cboPatient.SelectedIndex = f.cboPatient.FindStringExact("Rowe, Ann")))
        Assert.Empty(Answered(Sub() f.optAll.Checked = True))
        Assert.Equal({"4", "2", "1", "1"}, {f.lblTotal.Text, f.lblKept.Text, f.lblCancelled.Text, f.lblDeleted.Text})
        Assert.Empty(Answered(Sub() f.optKept.Checked = True))
        Assert.Equal(2, f.dgvAppointments.RowCount)
        f.Close()
    End Sub
End Class
