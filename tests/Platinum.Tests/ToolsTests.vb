' Tools jobs through the program's own menus and forms on the SQL Server stand-in.
Public Class ToolsTests
    Implements IClassFixture(Of SqlServerFixture)

    ''' <summary>
    ''' Kept so the first-run test can point the program back at this fixture after it changes the
    ''' connection.
    ''' </summary>
    Private ReadOnly mFixture As SqlServerFixture

    Public Sub New(fixture As SqlServerFixture)
        mFixture = fixture
        UseDatabase(fixture)
    End Sub

    ' A fresh main window, as at a start; never shown, so never closed (its FormClosed ends the process).
    Private Shared Function Main() As Platinum.frmMain
        ' Assigning Nothing to the My.Forms default instance disposes the old window, so the read
        ' that follows builds a new frmMain.
        Global.Platinum.My.MyProject.Forms.frmMain = Nothing
        Return Global.Platinum.My.MyProject.Forms.frmMain
    End Function

    <Fact>
    Public Sub EditingACampaignShowsItAndDeletesTheChosenLink()
        ' The id from SCOPE_IDENTITY is reused as @p0 for both links, so the campaign starts with
        ' exactly two links.
        Dim id = Sql("INSERT INTO tblEmailCampaigns (sCampaignName, sEmailDescription, sEmailMessage, sEmailSignature, sName) VALUES ('Flu jabs', 'Book now', 'Jabs are in', 'The clinic', 'Reply STOP'); SELECT SCOPE_IDENTITY()")
        Sql("INSERT INTO tblEmailCampaignLinks (lCampaignID, sLinkDescription, sLink) VALUES (@p0, 'Book', 'http://book'), (@p0, 'Map', 'http://map')", id)
        Answered(Sub() Main().mnuEditEmailCampaign.PerformClick())
        Dim f = Global.Platinum.My.MyProject.Forms.frmEmailCampaign
        ' Selecting the campaign by name loads its message, its disclaimer from the sName column,
        ' and its links into the form.
        f.cboName.SelectedIndex = f.cboName.FindStringExact("Flu jabs")
        Assert.Equal("Jabs are in", f.txtMessage.Text)
        Assert.Equal("Reply STOP", f.txtDisclaimer.Text)
        Assert.Equal(2, f.gridLinks.Rows.Count)
        ' The current cell picks the first link. After the confirmation is answered Yes, only the
        ' second link is left, both on screen and in the table.
        f.gridLinks.CurrentCell = f.gridLinks.Rows(0).Cells(0)
        Answered(Sub() f.btnDeleteLink.PerformClick(), "Yes")
        Assert.Equal("Map", f.gridLinks.Rows(0).Cells(0).Value)
        Assert.Equal("Map", Sql("SELECT group_concat(sLinkDescription) FROM tblEmailCampaignLinks WHERE lCampaignID = @p0", id))
        Assert.NotEmpty(Answered(Sub() f.btnUpdate.PerformClick())) ' the server refuses the given NOW()
        Assert.True(f.Visible) ' and what was typed stays
        f.Close()
    End Sub

    <Fact>
    Public Sub SavingAnAppointmentWithEmailTickedPutsItOnTheReminderList()
        Dim p = CInt(Sql("INSERT INTO Patient (FirstName, LastName, Email) VALUES ('Di', 'Ames', 'di@example.com'); SELECT SCOPE_IDENTITY()"))
        Dim m = Main()
        ' The adapter gets a connection of its own, built from the program's connection string,
        ' separate from the shared gConnection object.
        m.AppointmentsTableAdapter.Connection = New SqlClient.SqlConnection(A.modGeneral.gConnection.ConnectionString)
        m.SchedulerStorage1.Appointments.Labels.Add(New DevExpress.XtraScheduler.AppointmentLabel(Drawing.Color.White, "Visit", "Visit"))
        m.ccLocation.SelectedIndex = m.ccLocation.Properties.Items.Add(New A.Basic_Validation_Module.Combo_Item(1, "Clinic"))
        m.SchedulerControl1.ActiveViewType = DevExpress.XtraScheduler.SchedulerViewType.Timeline ' books without the opening-hours check
        Dim apt = m.SchedulerStorage1.CreateAppointment(DevExpress.XtraScheduler.AppointmentType.Normal)
        ' Tomorrow from 10:00 to 10:30; the same times are copied into the form's time editors
        ' below.
        apt.Start = Today.AddDays(1).AddHours(10) : apt.End = apt.Start.AddMinutes(30)
        Dim f As New Platinum.frmAppointmentCustom(m.SchedulerControl1, apt, False)
        Answered(Sub() f.Show())
        f.cmbLocation.SelectedIndex = f.cmbLocation.Items.Add(New A.Basic_Validation_Module.Combo_Item(p, "Ames, Di")) ' the patient list's SQL is hidden
        f.teStart.Time = apt.Start : f.teEnd.Time = apt.End
        f.chkSendEmail.Checked = True
        Answered(Sub() f.btnSave.PerformClick())
        ' Saving must have written a tblAppointments row for this patient at the start time,
        ' carrying the patient's email.
        Assert.Equal("di@example.com", Sql("SELECT FldEmail FROM tblAppointments WHERE FldPatientID = @p0 AND FldAppointmentDate = @p1", p, apt.Start))
    End Sub

    <Fact>
    Public Sub ChoosingASkinDrawsWithItAndKeepsItForTheNextStart()
        ' The skin in use and its stored setting both outlive this test, so both are saved here
        ' and put back at the end.
        Dim skin = DevExpress.LookAndFeel.UserLookAndFeel.Default, settings = Global.Platinum.My.MySettings.Default
        Dim before = {skin.SkinName, CStr(settings("DXSkinManagerSkinsCode"))}
        Answered(Sub() Main().bbPlatinum.PerformClick()) ' the skin's colours are read through a hidden procedure name
        Assert.Equal("Platinum", skin.SkinName)
        Assert.Equal("Platinum", settings("DXSkinManagerSkinsCode"))
        skin.SkinName = before(0) : settings("DXSkinManagerSkinsCode") = before(1)
    End Sub

    <Fact>
    Public Sub FirstRunSetupKeepsTheChosenServerAndConnectsToIt()
        ' The builder splits the fixture's connection string, so its server and catalog can be
        ' typed in as a user would.
        Dim b As New SqlClient.SqlConnectionStringBuilder(A.modGeneral.gConnection.ConnectionString)
        Sql("INSERT INTO userlist (loginName) VALUES ('Admin')")
        ' A new temp folder becomes the working directory, so the connection file lands there;
        ' Finally restores the old directory and deletes the folder.
        Dim before = Environment.CurrentDirectory, work = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N")))
        Environment.CurrentDirectory = work.FullName ' the settings files are written beside the program
        Try
            ' frmSplash opens it when there is no connection file yet.
            Dim f = Global.Platinum.My.MyProject.Forms.frmFirstDatabaseConnection
            Answered(Sub() f.Show()) ' no servers are announced on this network
            f.cboServers.Text = b.DataSource
            f.cboDatabases.Text = b.InitialCatalog
            Answered(Sub() f.btnUpdate.PerformClick())
            ' The program's connection must now point at the chosen server, the saved file must
            ' name the chosen catalog, and the login window must be showing.
            Assert.Equal(b.DataSource, A.modGeneral.gConnection.DataSource)
            Assert.Contains("Initial Catalog=" & b.InitialCatalog, IO.File.ReadAllText("cString.SQLStudio"))
            Assert.True(Global.Platinum.My.MyProject.Forms.frmLogin.Visible)
            Global.Platinum.My.MyProject.Forms.frmLogin.Close()
        Finally
            Environment.CurrentDirectory = before
            work.Delete(True)
            ' Reconnects to the fixture and clears the globals the setup changed, so later tests
            ' start from the usual state.
            UseDatabase(mFixture) : A.modGeneral.gConnectionString = Nothing : A.modGeneral.gSQLServer = "" : Platinum.IsSQLLocal = False
        End Try
    End Sub
    <Fact>
    Public Sub AboutBoxShowsTheProgramsVersion()
        Answered(Sub() Main().bbAbout.PerformClick())
        Dim about = Global.Platinum.My.MyProject.Forms.frmAbout
        ' The label must read "Version " followed by the full version of the program's assembly.
        Assert.Equal("Version " & GetType(Platinum.frmAbout).Assembly.GetName().Version.ToString(), about.lblVersion.Text)
        about.Close()
    End Sub
End Class
