' Calendar job A13 through frmTravelAppointment on the SQL Server stand-in.
Public Class CalendarJobTests
    Implements IClassFixture(Of SqlServerFixture)

    Public Sub New(fixture As SqlServerFixture)
        UseDatabase(fixture)
    End Sub

    <Fact>
    Public Sub TravelRangeIsHandedBackOnlyWhenItStartsBeforeItEnds()
        Dim f As New Platinum.frmTravelAppointment
        Assert.Empty(Answered(Sub() f.Show()))
        Platinum.Globals.dtStart = Nothing
        f.dtStart.DateTime = #6/5/2024#
        f.dtEnd.DateTime = #6/5/2024#
        f.timeStart.Time = #10:00 AM#
        f.timeEnd.Time = #9:00 AM#
        Assert.Single(Answered(Sub() f.btnOK1.PerformClick()))
        Assert.Null(Platinum.Globals.dtStart)
        f.timeEnd.Time = #11:30 AM#
        Assert.Empty(Answered(Sub() f.btnOK1.PerformClick()))
        Assert.Equal(#6/5/2024 10:00 AM#, Platinum.Globals.dtStart)
        Assert.Equal(#6/5/2024 11:30 AM#, Platinum.Globals.dtEnd)
        Assert.True(f.IsDisposed)
    End Sub
End Class
