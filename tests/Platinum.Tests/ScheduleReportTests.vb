Imports System.Windows.Forms

' The schedule's day print (frmMain's Schedule Report Day View menu item) over the appointments of the stand-in's database.
Public Class ScheduleReportTests
    Implements IClassFixture(Of SqlServerFixture)

    Public Sub New(fixture As SqlServerFixture)
        ' What a start has set: the database, the default user, and the calendar's first load in full.
        UseDatabase(fixture)
        A.modGeneral.gLoginID = 0
        A.conn.bFullFetch = True
    End Sub

    <Fact>
    Public Sub DayReportPrintsTheDaysAppointments()
        ' At 10:00 on the day the calendar opens on, the first of the month.
        Dim day As New Date(Today.Year, Today.Month, 1)
        Sql("INSERT INTO Appointments (Type, StartDate, EndDate, Subject) VALUES (0, @p0, @p1, 'Crown fitting')", day.AddHours(10), day.AddHours(10.5))
        Global.Platinum.My.MyProject.Forms.frmMain = Nothing
        Dim main As Global.Platinum.frmMain = Global.Platinum.My.MyProject.Forms.frmMain
        Answered(Sub()
                     main.Show()
                     main.SchedulerControl1.Refresh()
                 End Sub)
        main.mnuScheduleReportDayView.PerformClick()
        Dim preview = Application.OpenForms.OfType(Of DevExpress.XtraReports.UI.ReportPreviewForm).Single()
        Dim printed = preview.Controls.OfType(Of TextBox).Single().Text
        preview.Close()
        main.Hide() ' not closed: its FormClosed ends the process (End)
        A.conn.bFullFetch = True ' as the next fresh main window's first load expects it
        Assert.Contains("10:00", printed)
        Assert.Contains("Crown fitting", printed)
    End Sub
End Class
