Imports System.Windows.Forms

' Providers, users, options, patient numbers, categories, clock, update check, import, export,
' teeth table and activation (issue 28), each started from its control in frmMain on the stand-in.
Public Class ToolsJobTests
    Implements IClassFixture(Of SqlServerFixture)

    Public Sub New(fixture As SqlServerFixture)
        UseDatabase(fixture)
        Sql("INSERT INTO Locations (Name, ClinicID) VALUES ('North Clinic', 0)") ' frmLocations' job; the main window's load stops where the clinic has none
    End Sub

    ' The options window as Tools > Options opens it.
    Private Shared Function OpenOptions(main As Platinum.frmMain) As Platinum.frmOptions
        Answered(Sub() main.bbOptions.PerformClick())
        Return Global.Platinum.My.MyProject.Forms.frmOptions
    End Function

    <Fact>
    Public Sub OptionsAreShownOnReopenAndReadByTheProgram()
        Dim main = MainWithPatient()
        Dim f = OpenOptions(main)
        f.txtSystemName.Text = "Clinic" : f.txtRingTime.Text = "5" : f.txtStamp.Text = "S" ' checked before the save
        f.txtRoomCols.Text = "4" : f.teTrackingInterval.Text = "15"
        f.ckUserMustLogin.Checked = True
        f.ckPasswordExpires.Checked = True
        f.cboExpireDays.Text = "45"
        f.cboInterval.Text = "20"
        f.txtBackupFolder.Text = "/tmp/backups"
        Answered(Sub() f.btnUpdate.PerformClick())
        f.Close()
        f = OpenOptions(main)
        Assert.True(f.ckUserMustLogin.Checked And f.ckPasswordExpires.Checked)
        Assert.Equal({"45", "20", "/tmp/backups"}, {f.cboExpireDays.Text, f.cboInterval.Text, f.txtBackupFolder.Text})
        f.Close()
        Assert.Equal(TimeSpan.FromMinutes(20), main.cbScheduler.DayView.TimeScale) ' the calendar's grid follows at once
    End Sub

    <Fact>
    Public Sub ChosenPatientNumberPatternNumbersTheNextNewPatient()
        Dim main = MainWithPatient(AddPatient("Orr", "Eve"))
        Dim f = OpenOptions(main)
        f.txtSystemName.Text = "Clinic" : f.txtRingTime.Text = "5" : f.txtStamp.Text = "S"
        f.txtRoomCols.Text = "4" : f.teTrackingInterval.Text = "15"
        f.ckAutoGeneratePatientNumbers.Checked = True
        Dim pattern = Global.Platinum.My.MyProject.Forms.frmPatientNumberPattern
        Dim timer As New Timer With {.Interval = 300}
        AddHandler timer.Tick, Sub()
                                   If Not pattern.Visible Then Return
                                   timer.Stop()
                                   pattern.optFourDigitYear.Checked = True
                                   pattern.btnUpdate.PerformClick()
                               End Sub
        timer.Start()
        f.btnPatientNumbers.PerformClick()
        timer.Stop()
        Assert.Equal("2", f.txtPatientNumberPattern.Text)
        Answered(Sub() f.btnUpdate.PerformClick())
        f.Close()
        Answered(Sub() main.Show())
        Answered(Sub() main.btnAddPatient.PerformClick())
        main.txtFirstName.Text = "Ned" : main.txtLastName.Text = "Pike"
        Answered(Sub() main.btnUpdate.PerformClick(), "No")
        main.Hide()
        Assert.StartsWith(Today.Year & "-", CStr(Sql("SELECT Password FROM tblPatientDetails WHERE Firstname = 'Ned'")))
    End Sub
End Class
