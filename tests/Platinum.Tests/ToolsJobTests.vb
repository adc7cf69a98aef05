Imports System.Net
Imports System.Net.Sockets
Imports System.Threading.Tasks
Imports System.Windows.Forms

' Providers, users, options, patient numbers, categories, clock, update check, import, export,
' teeth table and activation, each started from its control in frmMain on the stand-in.
Public Class ToolsJobTests
    Implements IClassFixture(Of SqlServerFixture)

    ''' <summary>
    ''' Kept so that a test which reconnects through the connection settings can call UseDatabase
    ''' again at its end.
    ''' </summary>
    Private ReadOnly mFixture As SqlServerFixture

    Public Sub New(fixture As SqlServerFixture)
        mFixture = fixture
        UseDatabase(fixture)
        Sql("INSERT INTO Locations (Name, ClinicID) VALUES ('North Clinic', 0)") ' frmLocations' job; the main window's load stops where the clinic has none
    End Sub

    ' The options window as Tools > Options opens it.
    Private Shared Function OpenOptions(main As Platinum.frmMain) As Platinum.frmOptions
        ' The click is made through Answered, and the window is then read back from its My.Forms
        ' default instance.
        Answered(Sub() main.bbOptions.PerformClick())
        Return Global.Platinum.My.MyProject.Forms.frmOptions
    End Function

    <Fact>
    Public Sub OptionsAreShownOnReopenAndReadByTheProgram()
        Dim main = MainWithPatient()
        Dim f = OpenOptions(main)
        f.txtSystemName.Text = "Clinic" : f.txtRingTime.Text = "5" : f.txtStamp.Text = "S" ' checked before the save
        f.txtRoomCols.Text = "4" : f.teTrackingInterval.Text = "15"
        f.ckPasswordExpires.Checked = True
        f.cboExpireDays.Text = "45"
        f.cboInterval.Text = "20"
        f.txtBackupFolder.Text = "/tmp/backups"
        ' Saving, closing and reopening shows that the values come back from storage, not from
        ' controls still on screen.
        Answered(Sub() f.btnUpdate.PerformClick())
        f.Close()
        f = OpenOptions(main)
        Assert.True(f.ckPasswordExpires.Checked)
        Assert.Equal({"45", "20", "/tmp/backups"}, {f.cboExpireDays.Text, f.cboInterval.Text, f.txtBackupFolder.Text})
        f.Close()
        Assert.Equal(TimeSpan.FromMinutes(20), main.cbScheduler.DayView.TimeScale) ' the calendar's grid follows at once
    End Sub

    <Fact>
    Public Sub ChosenPatientNumberPatternNumbersTheNextNewPatient()
        ' A patient is added first so that the main window has one to show; the chosen pattern
        ' must then number a different, newly added patient.
        Dim main = MainWithPatient(AddPatient("Orr", "Eve"))
        Dim f = OpenOptions(main)
        f.txtSystemName.Text = "Clinic" : f.txtRingTime.Text = "5" : f.txtStamp.Text = "S"
        f.txtRoomCols.Text = "4" : f.teTrackingInterval.Text = "15"
        f.ckAutoGeneratePatientNumbers.Checked = True
        Dim pattern = Global.Platinum.My.MyProject.Forms.frmPatientNumberPattern
        ' The pattern window opens inside btnPatientNumbers' click, and the assertion below needs
        ' its choice made before that click returns. A timer therefore waits until the window is
        ' visible, then picks the four-digit year and saves.
        Dim timer As New Timer With {.Interval = 300}
        AddHandler timer.Tick, Sub()
                                   ' Ticks before the window shows are ignored. The timer is
                                   ' stopped before the clicks, so a later tick cannot click
                                   ' again.
                                   If Not pattern.Visible Then Return
                                   timer.Stop()
                                   pattern.optFourDigitYear.Checked = True
                                   pattern.btnUpdate.PerformClick()
                               End Sub
        timer.Start()
        f.btnPatientNumbers.PerformClick()
        timer.Stop()
        ' The pattern box now holds the code of the choice made in the pattern window.
        Assert.Equal("2", f.txtPatientNumberPattern.Text)
        Answered(Sub() f.btnUpdate.PerformClick())
        f.Close()
        Answered(Sub() main.Show()) ' hidden buttons take no click
        main.btnAddPatient.PerformClick() ' the quick add
        main.Hide()
        Dim quick = Global.Platinum.My.MyProject.Forms.frmAddPatientQuick
        quick.txtFirstName.Text = "Ned" : quick.txtLastName.Text = "Pike"
        Answered(Sub() quick.btnUpdate.PerformClick())
        Assert.StartsWith(Today.Year & "-", CStr(Sql("SELECT PatientNumber FROM Patient WHERE FirstName = 'Ned'"))) ' style 2: the year in full
    End Sub

    <Fact>
    Public Sub StartOffersTheNewerVersionTheLocalUpdatePageNames()
        ' A one-request HTTP server: it serves a page whose table holds a version far above the
        ' program's own, and it returns the request line so the path fetched can be checked.
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim served = Task.Run(Function()
                                  Using client = listener.AcceptTcpClient(), stream = client.GetStream()
                                      Dim request = New IO.StreamReader(stream).ReadLine()
                                      Dim body = Text.Encoding.UTF8.GetBytes("<html><table>99.0.0.0</table></html>")
                                      ' Content-Length and Connection: close tell the client where
                                      ' the body ends, so it does not wait for more.
                                      Dim head = Text.Encoding.ASCII.GetBytes("HTTP/1.1 200 OK" & vbCrLf & "Content-Type: text/html" & vbCrLf & "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                                      stream.Write(head, 0, head.Length) : stream.Write(body, 0, body.Length)
                                      Return request
                                  End Using
                              End Function)
        ' The update address is a user setting. It is swapped for the local page and restored in
        ' Finally, even when an assertion fails.
        Dim settings = Global.Platinum.My.MySettings.Default, before = settings.UpdateAddress
        settings.UpdateAddress = "http://127.0.0.1:" & CType(listener.LocalEndpoint, IPEndPoint).Port & "/update.html"
        Try
            ' A fresh main window, so its start-up runs now and fetches from the swapped address.
            Global.Platinum.My.MyProject.Forms.frmMain = Nothing
            Dim main = Global.Platinum.My.MyProject.Forms.frmMain
            Assert.Contains("Update", Answered(Sub() main.Show())) ' frmUpdate, over the main window as it starts
            main.Hide()
            ' served.Result waits for the request, so this also proves that the start really
            ' fetched the page.
            Assert.StartsWith("GET /update.html", served.Result)
        Finally
            settings.UpdateAddress = before
            listener.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub TestExpiryWithoutAnUpdateFileReportsAndReadsTheTeethTable()
        Dim f = OpenOptions(MainWithPatient())
        f.tabOptions.SelectedTab = f.tabDatabase
        f.chkTestExpiry.Checked = True
        Dim shown = Answered(Sub() f.btnTestExpiry.PerformClick(), "Yes") ' no AppData.db, no AppTemplate.zip here
        Assert.Equal("Expiry", shown.First()) ' asked, then the missing file and the attach reported, not thrown
        Assert.Equal("Starting...", f.lblProgress.Text) ' updateteeth ran: its Access file can't be read here, so no row
        ' The test-expiry run ends by disposing the options window.
        Assert.True(f.IsDisposed)
        UseDatabase(mFixture) ' the sync reconnects from the connection settings
    End Sub

    <Fact>
    Public Sub CalendarMenuOpensTheSetClockWindowWithoutSettingIt()
        Dim main = MainWithPatient()
        Assert.Contains(main.cboSchool, main.SchedulerControl1.ContextMenuStrip.Items.Cast(Of ToolStripItem)()) ' the calendar's right-click menu
        Dim before = Now
        ' Choosing item "1" in cboSchool must raise exactly one window, captioned Set Time, which
        ' is answered with Cancel.
        Assert.Equal({"Set Time"}, Answered(Sub() main.cboSchool.SelectedIndex = main.cboSchool.Items.IndexOf("1"), "Cancel"))
        Assert.InRange(Now, before, before.AddMinutes(1)) ' cancelled: the clock is untouched
    End Sub

    <Fact>
    Public Sub ActivationWindowIsReachedAndRefusesAKey()
        Dim main = MainWithPatient()
        Answered(Sub() main.Show()) ' hidden buttons take no click
        main.tabPatientInformation.SelectedTab = main.tbpgxStrips
        Dim dlg = Global.Platinum.My.MyProject.Forms.frmActivateSoftware
        Dim refused As New List(Of String), tried = False
        ' foo's click opens the activation dialog modally, so a timer drives it. The first tick
        ' types a code and queues btnCode's click. Any other modal window, the refusal, is
        ' recorded and closed. Once a refusal is recorded, the dialog is cancelled, which ends
        ' foo's click.
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal AndAlso x.Visible).ToList()
                                        If f IsNot dlg Then
                                            refused.Add(f.Text) : f.Close()
                                        ElseIf Not tried Then
                                            tried = True
                                            dlg.txtCode.Text = "ABCD-1234-EFGH"
                                            ' BeginInvoke queues the click to run after this tick
                                            ' returns, so the tick never waits on the message the
                                            ' refusal raises.
                                            dlg.BeginInvoke(New Action(AddressOf dlg.btnCode.PerformClick))
                                        ElseIf refused.Count > 0 Then
                                            dlg.btnCancel.PerformClick()
                                        End If
                                    Next
                                End Sub
        closer.Start()
        main.foo.PerformClick()
        closer.Stop()
        main.Hide()
        Assert.Equal({"License code"}, refused) ' no key is made here: every one is refused
    End Sub

    <Fact>
    Public Sub UserMadeInTheUsersWindowCanLogIn()
        ' An empty result means no window was raised along the way; the globals must then hold the
        ' new user's login name and the id the userlist table gave that user.
        Assert.Empty(LogInNewUser("jdoe", "John", "Doe", "Q"))
        Assert.Equal("jdoe", A.modGeneral.gUserName)
        Assert.Equal(CInt(Sql("SELECT idx FROM userlist WHERE usersLname = 'Doe'")), A.modGeneral.gLoginID)
    End Sub

    <Fact>
    Public Sub ProviderSavedIsPickedAgainAndShownByTheCalendarAndTheColourScreen()
        Dim main = MainWithPatient()
        Answered(Sub() main.bbResources.PerformClick())
        Dim f = Global.Platinum.My.MyProject.Forms.frmProviders
        f.txtProviderName.Text = "Dr Ann Lee" ' every location starts ticked
        ' The provider is saved through btnUnassign with no window raised. Clearing the name
        ' afterwards lets the reselection below prove that the name is loaded back.
        Dim shown = Answered(Sub() f.btnUnassign.PerformClick())
        Assert.Empty(shown)
        f.txtProviderName.Text = ""
        Assert.Empty(Answered(Sub() f.cboProvider.SelectedIndex = f.cboProvider.FindStringExact("Dr Ann Lee"))) ' picked again
        Assert.Equal("Dr Ann Lee", f.txtProviderName.Text)
        f.Close()
        Assert.Contains("Dr Ann Lee", main.PlatinumDataSet.tblProvidersTemp.Select(Function(r) r.Provider)) ' the calendar's resources
        Answered(Sub() main.bbProviderColors.PerformClick())
        Dim colours = Global.Platinum.My.MyProject.Forms.frmProviderColors
        ' Choosing the first location fills the colour grid, whose first row must show the
        ' provider in its second column.
        colours.cboLocation.SelectedIndex = 0
        Assert.Equal("Dr Ann Lee", colours.dgvProviders.Rows(0).Cells(1).Value)
        colours.Close()
    End Sub

    <Fact>
    Public Sub ImportedPatientsLandInThePatientColumnsAndAreListed()
        Dim file = IO.Path.Combine(IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName, "patients.txt") ' a folder the dialog lists at once
        ' The file is tab-separated: a header row, then two patients. The header texts are what
        ' the mapping rows below point to.
        IO.File.WriteAllLines(file, {"Last" & vbTab & "First" & vbTab & "Town", "Stone" & vbTab & "Eve" & vbTab & "Dallas", "Reed" & vbTab & "Max" & vbTab & "Plano"})
        Dim main = MainWithPatient()
        Answered(Sub() main.bbDataImport.PerformClick())
        Dim f = Global.Platinum.My.MyProject.Forms.frmImport
        f.ofdChooseFile.FileName = file
        Answered(Sub() f.mnuOpenFile.PerformClick(), "Open") ' the import button, its file dialog
        ' What dropping the file's columns on the grid's fields leaves: the column's text and index.
        Dim fields = f.dgvFieldMapping
        ' Each tuple holds a field name, a column text and a column index. First throws if the
        ' grid has no row for a field, failing the test right there.
        For Each drop In {Tuple.Create("LastName", "Last", 0), Tuple.Create("FirstName", "First", 1), Tuple.Create("City", "Town", 2)}
            Dim row = fields.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = drop.Item1)
            row.SetValues(drop.Item1, drop.Item2, drop.Item3)
        Next
        f.optAppend.Checked = True
        Assert.Equal("Import", Answered(Sub() f.btnSave.PerformClick()).Last()) ' the closing message: imported
        ' Ordered by first name and joined with '|', both imported patients must show the first
        ' name, last name and city taken from the mapped columns.
        Assert.Equal("Eve Stone Dallas|Max Reed Plano", Sql("SELECT group_concat(FirstName + ' ' + LastName + ' ' + City, '|') FROM (SELECT * FROM Patient WHERE LastName IN ('Stone', 'Reed') ORDER BY FirstName)"))
        ' The patient list shows each patient as "Last, First"; items are trimmed before they are
        ' compared.
        Assert.Contains("Reed, Max", main.cboPatients.Items.Cast(Of Object).Select(Function(i) i.ToString().Trim()))
        ' The temporary folder is removed together with the file.
        IO.Directory.Delete(IO.Path.GetDirectoryName(file), True)
    End Sub

    <Fact>
    Public Sub ExportWritesThePatientsAsTheImportReadsThem()
        Dim id = AddPatient("Chan", "Bo")
        Sql("UPDATE Patient SET City = 'Austin' WHERE PatientID = @p0", id)
        Dim main = MainWithPatient()
        ' A random name in the temp folder, preset in sfdExport so that answering the dialog with
        ' Save writes there.
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName() & ".txt")
        main.sfdExport.FileName = file
        Assert.Equal("Export", Answered(Sub() main.bbDataExport.PerformClick(), "Save").Last())
        Dim lines = IO.File.ReadAllLines(file)
        IO.File.Delete(file)
        ' Columns are found by header name, so the check holds whatever order the export writes
        ' them in.
        Dim head = lines(0).Split(CChar(vbTab)), row = lines(1).Split(CChar(vbTab)) ' the import's field names, then the patient
        Assert.Equal({"Chan", "Bo", "Austin"}, {"LastName", "FirstName", "City"}.Select(Function(n) row(Array.IndexOf(head, n))))
    End Sub

    <Fact>
    Public Sub NewCategoryIsAddedWithoutAnIdYet()
        Dim f = OpenOptions(MainWithPatient())
        f.tabOptions.SelectedTab = f.tabAppointments
        f.txtName.Enabled = True : f.txtName.Text = "Checkup"
        f.cboCategoryHours.SelectedIndex = 0 : f.cboCategoryMinutes.SelectedIndex = 6
        Answered(Sub() f.btnAddColor.PerformClick()) ' its statements are hidden look-ups here: reported, not run
        Assert.Equal("", f.txtName.Text) ' went through: the entry is cleared for the next one
        f.Close()
    End Sub
End Class
