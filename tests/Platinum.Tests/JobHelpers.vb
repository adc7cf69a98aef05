Imports System.Data.SqlClient
Imports System.Windows.Forms

' What the job tests share: the stand-in's database, and the program's modal message boxes answered.
Friend Module JobHelpers

    Private mCs As String

    ' Starts the program on the stand-in of the test class as a user does: the set-up dialog of a
    ' first run writes the settings for the server typed in, then the splash's start step reads them
    ' (connection, program options, session) up to its licence check, which is not run.
    Sub UseDatabase(fixture As SqlServerFixture)
        mCs = fixture.ConnectionString
        If IO.Directory.Exists(Global.Platinum.PlatinumConfigPath) Then IO.Directory.Delete(Global.Platinum.PlatinumConfigPath, True)
        Dim setup As New Global.Platinum.frmFirstDatabaseConnection
        Answered(Sub() setup.Show())
        setup.cboServers.Text = New SqlConnectionStringBuilder(mCs).DataSource
        setup.cboDatabases.Text = "Platinum"
        Answered(Sub() setup.btnUpdate.PerformClick())
        setup.Dispose()
        Dim splash As New Global.Platinum.frmSplash
        splash.Timer2.Enabled = False
        Answered(Sub() GetType(Global.Platinum.frmSplash).GetMethod("CheckLicension", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(splash, Nothing))
        splash.Timer1.Enabled = False
        splash.Dispose()
    End Sub

    ' Runs one batch with the values as @p0, @p1, ... and returns its first value.
    Function Sql(text As String, ParamArray values() As Object) As Object
        Using cn As New SqlConnection(mCs)
            cn.Open()
            Dim cmd As New SqlCommand(text, cn)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ' A patient with a phone, in the stand-in's database.
    Function AddPatient(lastName As String, firstName As String) As Integer
        Return CInt(Sql("INSERT INTO Patient (FirstName, LastName, HomePhone) VALUES (@p0, @p1, '5551234567'); SELECT SCOPE_IDENTITY()", firstName, lastName))
    End Function

    ' A fresh main window, as at a start, hidden (never closed: its FormClosed ends the process); the patient, when given, picked in its list.
    Function MainWithPatient(Optional id As Integer = 0) As Global.Platinum.frmMain
        Global.Platinum.My.MyProject.Forms.frmMain = Nothing
        Dim main = Global.Platinum.My.MyProject.Forms.frmMain
        Answered(Sub() main.Show())
        main.Hide()
        If id = 0 Then Return main
        Dim i = main.cboPatients.Items.Cast(Of A.Basic_Validation_Module.Combo_Item).ToList().FindIndex(Function(c) CInt(c.Item_Value) = id)
        Assert.Empty(Answered(Sub() main.cboPatients.SelectedIndex = i))
        Return main
    End Function

    ' Runs the step; the modal dialog of type T it opens is filled in and saved by fill.
    Sub InDialog(Of T As Form)(stepToRun As Action, fill As Action(Of T))
        Dim filler As New Timer With {.Interval = 200}
        AddHandler filler.Tick, Sub()
                                    Dim d = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(x) x.Modal AndAlso x.Visible)
                                    If d Is Nothing Then Return
                                    filler.Stop()
                                    fill(d)
                                End Sub
        filler.Start()
        stepToRun()
        filler.Stop()
    End Sub

    ' Runs the step; each modal window it opens that asks for a text gets the next of these typed (the last one for any more) and
    ' accepted, the others are closed. Returns their captions.
    Function Typed(stepToRun As Action, ParamArray texts() As String) As List(Of String)
        Dim captions As New List(Of String)
        Dim k = 0
        Dim typer As New Timer With {.Interval = 200}
        AddHandler typer.Tick, Sub()
                                   For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal AndAlso x.Visible).ToList()
                                       captions.Add(f.Text)
                                       Dim box = f.Controls.OfType(Of TextBox).FirstOrDefault()
                                       If box Is Nothing Then f.Close() : Continue For
                                       box.Text = texts(Math.Min(k, texts.Length - 1)) : k += 1
                                       f.AcceptButton.PerformClick()
                                   Next
                               End Sub
        typer.Start()
        stepToRun()
        typer.Stop()
        Return captions
    End Function

    ' Runs the step; every modal window it opens is answered with the button of that text, or closed. Returns their captions.
    Function Answered(stepToRun As Action, Optional answer As String = "") As List(Of String)
        Dim captions As New List(Of String)
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal AndAlso x.Visible).ToList()
                                        captions.Add(f.Text)
                                        Dim b = f.Controls.OfType(Of Button).FirstOrDefault(Function(x) x.Text.Replace("&", "") = answer)
                                        If b IsNot Nothing Then b.PerformClick() Else f.Close()
                                    Next
                                End Sub
        closer.Start()
        stepToRun()
        closer.Stop()
        Return captions
    End Function

    ' A doctor saved as the Providers form (Resources in the main window) saves one: the name typed, the locations named ticked.
    Sub SaveProvider(name As String, ParamArray locations() As String)
        Dim main = MainWithPatient()
        Answered(Sub() main.bbResources.PerformClick())
        Dim f = Global.Platinum.My.MyProject.Forms.frmProviders
        f.txtProviderName.Text = name
        For i = 0 To f.lstLocationWorksAt.Items.Count - 1
            f.lstLocationWorksAt.SetItemChecked(i, locations.Contains(f.lstLocationWorksAt.Items(i).ToString()))
        Next
        Assert.Empty(Answered(Sub() f.btnUnassign.PerformClick()))
        f.Close()
    End Sub

    ' Runs the step, its message boxes answered (their captions in boxes); true when it opened the appointment form, which is closed again.
    Function AppointmentFormOpens(stepToRun As Action, Optional ByRef boxes As List(Of String) = Nothing) As Boolean
        Dim opened As Boolean
        Dim watch As New Timer With {.Interval = 100}
        AddHandler watch.Tick, Sub()
                                   Dim f = Application.OpenForms.OfType(Of Global.Platinum.frmAppointmentCustom).FirstOrDefault(Function(x) x.Visible)
                                   If f Is Nothing OrElse Application.OpenForms.Cast(Of Form).Any(Function(x) x.Modal AndAlso x IsNot f) Then Return
                                   opened = True
                                   f.Enabled = True ' Mono leaves it disabled after the message boxes its load shows
                                   f.Close()
                               End Sub
        watch.Start()
        boxes = Answered(stepToRun)
        watch.Stop()
        Return opened
    End Function

    ' A user saved through Users (Tools > Users in the main window): the window, left open, its users grid filled by the save
    ' (the captions of the boxes the save shows in boxes).
    Function SavedUser(loginName As String, firstName As String, lastName As String, middleName As String, active As Boolean, Optional ByRef boxes As List(Of String) = Nothing) As Global.Platinum.frmUsers
        Answered(Sub() MainWithPatient().bbUsers.PerformClick())
        Dim f = Global.Platinum.My.MyProject.Forms.frmUsers
        f.txtUsername.Text = loginName : f.txtLoginName.Text = loginName
        f.txtFirstname.Text = firstName : f.txtLastname.Text = lastName : f.txtMiddlename.Text = middleName
        If active Then f.chkStatus.Checked = True
        boxes = Answered(Sub() f.btnUpdate.PerformClick())
        Return f
    End Function

    ' A user typed into the Users window (opened from the main window), its Status ticked when active, and saved, then logged
    ' in with the password a new user is given; returns the login's boxes.
    Function LogInNewUser(loginName As String, firstName As String, lastName As String, middleName As String, Optional active As Boolean = False) As List(Of String)
        SavedUser(loginName, firstName, lastName, middleName, active).Close()
        Dim login As New Global.Platinum.frmLogin
        Answered(Sub() login.Show())
        login.txtUserName.Text = loginName
        login.txtPassword.Text = "DEFAULT_PASSWORD"
        Return Answered(Sub() login.OK.PerformClick())
    End Function

    ' Starts the stand-in stubs/NAME (its built program, under dotnet) on a free port of this machine, with the arguments
    ' made from that port, and waits for its "listening" line.
    Function StartStandIn(name As String, arguments As Func(Of Integer, String), ByRef port As Integer) As Process
        Dim root As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until IO.Directory.Exists(IO.Path.Combine(root, "stubs", name))
            root = IO.Path.GetDirectoryName(root.TrimEnd(IO.Path.DirectorySeparatorChar))
        Loop
        Dim dll As String = IO.Directory.GetFiles(IO.Path.Combine(root, "stubs", name, "bin"), name & ".dll", IO.SearchOption.AllDirectories).First()
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        port = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
        Dim info As New ProcessStartInfo("dotnet", """" & dll & """ " & arguments(port)) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Dim standIn = Process.Start(info)
        standIn.StandardOutput.ReadLine() ' the "listening" line
        Return standIn
    End Function
End Module
