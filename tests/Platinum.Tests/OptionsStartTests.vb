Imports System.Diagnostics
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Windows.Forms

' Options kept, the start's update check against the update page stand-in, the housekeeping backup
' and the users' duplicate logins, each from its control in frmMain on a fresh database.
Public Class OptionsStartTests
    Implements IClassFixture(Of SqlServerFixture)

    Public Sub New(fixture As SqlServerFixture)
        UseDatabase(fixture)
        Sql("INSERT INTO Locations (Name, ClinicID) VALUES ('North Clinic', 0)") ' the main window's load stops where the clinic has none
    End Sub

    ' The options window as Tools > Options opens it.
    Private Shared Function OpenOptions(main As Platinum.frmMain) As Platinum.frmOptions
        Answered(Sub() main.bbOptions.PerformClick())
        Return Global.Platinum.My.MyProject.Forms.frmOptions
    End Function

    ' The three boxes the OK button checks before it saves.
    Private Shared Sub TypeChecked(f As Platinum.frmOptions)
        f.txtSystemName.Text = "Main Clinic" : f.txtRingTime.Text = "5" : f.txtStamp.Text = "MC"
    End Sub

    <Fact>
    Public Sub SystemNameRoomColumnsAndTrackingIntervalComeBackOnReopen()
        Dim main = MainWithPatient()
        Dim firstError = CInt(Sql("SELECT IFNULL(MAX(ErrorID), 0) FROM tblError64"))
        Dim f = OpenOptions(main)
        Assert.Equal("1", f.txtRoomCols.Text) ' the schema's options row
        TypeChecked(f)
        f.txtRoomCols.Text = "3" : f.teTrackingInterval.Text = "10"
        Answered(Sub() f.btnUpdate.PerformClick())
        f.Close()
        f = OpenOptions(main)
        Assert.Equal({"Main Clinic", "MC", "3", "10"}, {f.txtSystemName.Text, f.txtStamp.Text, f.txtRoomCols.Text, f.teTrackingInterval.Text})
        f.txtRingTime.Text = "5" ' kept nowhere
        Answered(Sub() f.btnUpdate.PerformClick())
        f.Close()
        ' the only boxes left are the hidden company and e-mail look-ups'
        Assert.Equal(0, CInt(Sql("SELECT COUNT(*) FROM tblError64 WHERE ErrorID > @p0 AND ErrorStackTrace NOT LIKE '%GetCompanyInfo%' AND ErrorStackTrace NOT LIKE '%GetEmailOptions%'", firstError)))
    End Sub

    <Fact>
    Public Sub CategoryDoubleClickedInTheListFillsItsNameAndColour()
        Dim f = OpenOptions(MainWithPatient())
        Dim grid = f.dgvCategories
        For Each column In {1, 0} ' its name, then its id
            grid.CurrentCell = grid(column, 0)
            CalendarMoreTests.Raise(grid, "OnCellDoubleClick", New DataGridViewCellEventArgs(column, 0))
            Assert.Equal("Appointment", f.txtName.Text)
            Assert.Equal(Drawing.Color.White.ToArgb(), f.cboColor.Color.ToArgb()) ' the shipped category's colour
        Next
        f.Close()
    End Sub

    <Fact>
    Public Sub StartAsksTheUpdatePageAndOffersNothingWhenItNamesThisVersion()
        Dim version = GetType(Platinum.frmMain).Assembly.GetName().Version.ToString()
        Dim port As Integer
        Dim page = StartStandIn("UpdatePage", Function(p) p & " " & version, port)
        Dim settings = Global.Platinum.My.MySettings.Default, before = settings.UpdateAddress
        Try
            settings.UpdateAddress = "http://127.0.0.1:" & port & "/update.html"
            Global.Platinum.My.MyProject.Forms.frmMain = Nothing
            Dim main = Global.Platinum.My.MyProject.Forms.frmMain
            Assert.DoesNotContain("Update", Answered(Sub() main.Show())) ' frmUpdate stays closed
            main.Hide()
            Assert.StartsWith("GET /update.html", page.StandardOutput.ReadLine())
        Finally
            settings.UpdateAddress = before
            page.Kill()
            page.WaitForExit()
        End Try
    End Sub

    <Fact>
    Public Sub AutomaticBackupTickedInOptionsWritesTheBackupAtTheTimersTurn()
        Dim folder = Path.Combine(Path.GetTempPath(), "platinum-backup-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim main = MainWithPatient()
        Dim f = OpenOptions(main)
        TypeChecked(f)
        f.chkAutoBackup.Checked = True
        f.txtBackupFolder.Text = folder
        Answered(Sub() f.btnUpdate.PerformClick())
        f.Close()
        Sql("INSERT INTO Appointments (Type, StartDate, EndDate, Subject) VALUES (0, @p0, @p1, 'Check-up')", Today.AddHours(9), Today.AddHours(10)) ' a change since the last backup
        main.tmrMenuTimer.Interval = 10
        Try
            Dim until = Now.AddSeconds(30)
            Do While Directory.GetFiles(folder).Length = 0 AndAlso Now < until
                Application.DoEvents()
            Loop
            until = Now.AddSeconds(2)
            Do While Now < until ' two more rounds of the timer's twelve counts
                Application.DoEvents()
            Loop
        Finally
            main.tmrMenuTimer.Interval = 60000
        End Try
        Dim file = Directory.GetFiles(folder).Single()
        Assert.StartsWith("Platinum", Path.GetFileName(file))
        Assert.Equal("SQLite format 3", Text.Encoding.ASCII.GetString(IO.File.ReadAllBytes(file), 0, 15)) ' the database's copy
        Assert.Equal(1, CInt(Sql("SELECT COUNT(*) FROM msdb.dbo.backupset WHERE database_name = 'Platinum'"))) ' read back: no second backup
        Directory.Delete(folder, True)
    End Sub

    <Fact>
    Public Sub SecondUserWithATakenLoginIsRefused()
        Answered(Sub() MainWithPatient().bbUsers.PerformClick())
        Dim f = Global.Platinum.My.MyProject.Forms.frmUsers
        f.txtUsername.Text = "jdoe" : f.txtLoginName.Text = "jdoe"
        f.txtFirstname.Text = "John" : f.txtLastname.Text = "Doe" : f.txtMiddlename.Text = "Q"
        Assert.Equal({"Platinum Error"}, Answered(Sub() f.btnUpdate.PerformClick())) ' the hidden name check's
        f.txtUsername.Text = "jsmith" : f.txtLoginName.Text = "JDoe"
        f.txtFirstname.Text = "Jane" : f.txtLastname.Text = "Smith" : f.txtMiddlename.Text = "R"
        Assert.Contains(A.modTranslator.Translate(28), Answered(Sub() f.btnUpdate.PerformClick())) ' the form's "already exists" message
        f.Close()
        Assert.Equal(1, CInt(Sql("SELECT COUNT(*) FROM userlist WHERE loginName = 'jdoe'")))
        Assert.Equal(0, CInt(Sql("SELECT COUNT(*) FROM userlist WHERE usersName = 'jsmith'")))
    End Sub
End Class
