Imports System.Drawing
Imports System.Windows.Forms
Imports DevExpress.XtraScheduler

' The calendar from the main window as the program starts: a view chosen in the view bar keeps the doctors the
' Providers form saved, and works with no location; a quick booking under the limits warns of nothing.
Public Class CalendarViewTests
    Implements IClassFixture(Of SqlServerFixture)

    ' A free slot of tomorrow.
    Private Shared ReadOnly LeeSlot As New Point(150, 300)

    Public Sub New(fixture As SqlServerFixture)
        UseDatabase(fixture)
    End Sub

    ' North Clinic with Dr Lee and Dr Ray and South Clinic with Dr Kim, the doctors saved in the Providers form; then the
    ' main window as at a start, its calendar on tomorrow.
    Private Shared Function Calendar() As Global.Platinum.frmMain
        If CInt(Sql("SELECT COUNT(*) FROM Locations")) = 0 Then
            Sql("INSERT INTO Locations (Name, ClinicID) VALUES ('North Clinic', 0), ('South Clinic', 0)") ' frmLocations' job
            Dim first = MainWithPatient()
            Answered(Sub() first.bbResources.PerformClick())
            Dim f = Global.Platinum.My.MyProject.Forms.frmProviders
            For Each doctor In {"Dr Lee|North Clinic", "Dr Ray|North Clinic", "Dr Kim|South Clinic"}
                f.txtProviderName.Text = doctor.Split("|"c)(0)
                For i = 0 To f.lstLocationWorksAt.Items.Count - 1
                    f.lstLocationWorksAt.SetItemChecked(i, f.lstLocationWorksAt.Items(i).ToString() = doctor.Split("|"c)(1))
                Next
                Answered(Sub() f.btnUnassign.PerformClick())
            Next
            f.Close()
        End If
        Dim main = MainWithPatient()
        main.SchedulerControl1.Dock = DockStyle.None
        main.SchedulerControl1.Size = New Size(600, 600)
        main.SchedulerControl1.ActiveViewType = SchedulerViewType.Day
        main.SchedulerControl1.Start = Today.AddDays(1)
        Return main
    End Function

    Private Shared Function Captions(main As Global.Platinum.frmMain) As String()
        Return main.SchedulerStorage1.Resources.Items.Select(Function(r) r.Caption).ToArray()
    End Function

    <Fact>
    Public Sub ChoosingAViewKeepsTheDoctorsOfEveryLocation()
        Dim main = Calendar()
        Dim list = main.resourcesCheckedComboBoxControl1.ResourcesCheckedListBoxControl
        CalendarMoreTests.Raise(main.resourcesCheckedComboBoxControl1, "OnClick", EventArgs.Empty)
        Answered(Sub() list.SetItemChecked(list.FindStringExact("Dr Ray"), False))
        Application.DoEvents()
        CType(list.Parent, ToolStripDropDown).Close()
        Assert.Empty(Answered(Sub() main.ViewSelectorItem4.PerformClick()))
        Assert.Empty(Answered(Sub() main.ViewSelectorItem3.PerformClick())) ' chosen again, the user's view is stored over

        Dim restarted = MainWithPatient()
        Assert.Equal({"Dr Lee", "Dr Ray"}, Captions(restarted))
        Assert.Equal("Dr Lee", restarted.resourcesCheckedComboBoxControl1.Text) ' Dr Ray stays unticked
        Answered(Sub() restarted.ccLocation.SelectedIndex = restarted.ccLocation.Properties.Items.Cast(Of Object).ToList().FindIndex(Function(i) i.ToString() = "South Clinic"))
        Assert.Equal({"Dr Kim"}, Captions(restarted))
    End Sub

    <Fact>
    Public Sub QuickBookingUnderTheLimitsWarnsOfNothing()
        Dim main = Calendar()
        Dim booked = CInt(Sql("SELECT COUNT(*) FROM Appointments"))
        Assert.DoesNotContain("Duration", CalendarBookingTests.QuickBook(main, LeeSlot))
        Assert.Equal(booked + 1, CInt(Sql("SELECT COUNT(*) FROM Appointments")))
    End Sub

    <Fact>
    Public Sub ViewBarWithNoLocationShowsTheViewWithoutAnError()
        Calendar()
        Sql("UPDATE Locations SET ClinicID = 1") ' as on a new install: the practice has no location yet
        Try
            Dim main = MainWithPatient()
            Assert.Null(main.ccLocation.SelectedItem)
            Assert.Empty(Answered(Sub() main.ViewSelectorItem4.PerformClick()))
            Assert.Equal(SchedulerViewType.Month, main.SchedulerControl1.ActiveViewType)
        Finally
            Sql("UPDATE Locations SET ClinicID = 0")
        End Try
    End Sub
End Class
