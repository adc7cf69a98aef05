' Runs the first-start setup for the database connection. On load, a missing config directory
' marks a first run: the directory is made and the server list is filled from the network.
' Otherwise the form hands straight over to frmLogin. When the user confirms a server and
' database, the settings are written and the shared gConnection is built. The database is then
' created or brought up to this program's version through SetupScalar, and control goes to company
' selection or login depending on whether any users exist.
Imports System.Xml
Imports System.Data.SqlClient

Public Class frmFirstDatabaseConnection

    Private Sub frmFirstDatabaseConnection_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblVersion.Text = My.Application.Info.Version.ToString
        CheckConfigFile()
    End Sub

    Private Sub CheckConfigFile()
        Dim lsTemp As String
        ' Dir$ with the Directory attribute returns an empty string when the path is absent, so
        ' the config directory itself is the first-run marker.
        lsTemp = Dir$(PlatinumConfigPath, FileAttribute.Directory)
        If lsTemp = "" Then
            MkDir(PlatinumConfigPath)
            FillCombo()
        Else
            Me.Visible = False

            frmLogin.Show()

            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Overwrites server.xml, which GetConnectionString reads, with the server name, database and
    ''' credentials, each encrypted separately by PL_Encryption_String, then writes the connection
    ''' file that frmSplash looks for.
    ''' </summary>
    Private Sub SaveSettings()
        Dim Ustawienia As String
        Ustawienia = "server.xml"
        Dim settings As XmlWriterSettings = New XmlWriterSettings()
        settings.Indent = True
        ' A relative file name, so server.xml lands in the current working directory rather than
        ' in PlatinumConfigPath.
        Dim Config As XmlWriter = XmlWriter.Create(Ustawienia, settings)
        Config.WriteStartDocument()

        Config.WriteStartElement("Config")
        Config.WriteElementString("Host", PL_Encryption_String(Trim(cboServers.Text)))
        Config.WriteElementString("Database", PL_Encryption_String(Trim(cboDatabases.Text)))
        Config.WriteElementString("UserName", PL_Encryption_String("DB_LOGIN_PLACEHOLDER"))
        Config.WriteElementString("DBPass", PL_Encryption_String("DB_PASSWORD_PLACEHOLDER"))
        Config.WriteEndElement()

        Config.Close()

        ' Must follow Config.Close, since GetConnectionString reads the server.xml that the writer
        ' only finishes on close.
        My.Computer.FileSystem.WriteAllText("cString.SQLStudio", GetConnectionString(), False)
    End Sub

    ''' <summary>
    ''' Lists the databases of the server chosen above, by the query frmSplash runs.
    ''' </summary>
    Private Sub cboDatabases_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDatabases.DropDown
        ' Connects to master on the server typed above, so databases can be listed before any
        ' database is chosen.
        Dim cn As New SqlConnection("Persist Security Info=False;Integrated Security=false;Data Source=" & Trim(cboServers.Text) & ";Initial Catalog=master;user ID=DB_LOGIN_PLACEHOLDER")
        ' Cleared on each drop-down so reopening the list does not duplicate entries; on failure
        ' it stays empty.
        cboDatabases.Items.Clear()
        Try
            Cursor.Current = Cursors.WaitCursor
            cn.Open()
            Dim rdr As SqlDataReader = New SqlCommand("Select Name From [master].dbo.sysdatabases", cn).ExecuteReader
            While rdr.Read
                cboDatabases.Items.Add(rdr.GetString(0))
            End While
            cn.Close()
        Catch ex As Exception
            cn.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub FillCombo()
        Dim myTable As DataTable = Nothing
        Try
            Cursor.Current = Cursors.WaitCursor
            ' Each row gives ServerName and InstanceName; a default instance has an empty
            ' InstanceName and shows as the bare server, a named one as e.g. "HOST\SQLEXPRESS".
            myTable = System.Data.Sql.SqlDataSourceEnumerator.Instance.GetDataSources
            For Each ServerRow As DataRow In myTable.Rows
                If ServerRow("InstanceName").ToString = "" Then
                    cboServers.Items.Add(ServerRow("ServerName"))
                Else
                    cboServers.Items.Add(ServerRow("ServerName").ToString & "\" & ServerRow("InstanceName").ToString)
                End If
            Next
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        Finally
            Cursor.Current = Cursors.Default
            If Not myTable Is Nothing Then myTable.Dispose()
        End Try

    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click

        ' Only the server name is required; the database combo text is saved as typed.
        If cboServers.Text = "" Then
            MsgBox("Wybierz nazwę serwera SQL!", MsgBoxStyle.Exclamation, PlatinumTitle)
        Else
            SaveSettings()

            gConnectionString = GetConnectionString()
            gConnection = New SqlConnection(gConnectionString)
            My.Settings.SetUserOverride("PlatinumConnectionString", gConnectionString)

            IsSQLLocal = True

            Try
                gConnection.Open()
            Catch ex As Exception
                ' Deleting the config directory before End makes the next start treat the machine
                ' as a first run again.
                MsgBox("Nie można odnaleźć lokalnego serwera SQL lub bazy Platinum! Prosze zweryfikować obecność bazy." _
                       , MsgBoxStyle.Exclamation, "Błąd logowania!")
                My.Computer.FileSystem.DeleteDirectory(PlatinumConfigPath, FileIO.DeleteDirectoryOption.DeleteAllContents)
                End
            End Try
            ' Each SetupScalar call opens and closes gConnection itself, so these checks need no
            ' open connection between them.
            If Not DatabaseRecovery() Then CreateDatabase()
            If Not CheckDatabaseVersion() Then UpdateDatabaseVersion()

            ' False also covers a failed count, since the function then keeps its initial Nothing;
            ' this form stays hidden while frmCompanySelect runs modally.
            If Not CheckUserNumberInDatabase() Then
                Me.Visible = False
                frmCompanySelect.ShowDialog()
            Else
                Me.Visible = False
                frmLogin.Show()
                Me.Close()
            End If

        End If
    End Sub

    Private Function CheckUserNumberInDatabase() As Boolean
        Dim liCount As Integer
        ' Nothing assigned to a Boolean result is False, which is what the error path returns.
        CheckUserNumberInDatabase = Nothing
        Dim lsSQL As String = ""

        Dim cmdReadUsers As New SqlCommand
        Try
            lsSQL = "SELECT COUNT(1) FROM tblUser"
            If Not gConnection.State = ConnectionState.Open Then gConnection.Open()
            cmdReadUsers.Connection = gConnection
            cmdReadUsers.CommandText = lsSQL

            ' ExecuteScalar's Object result is converted implicitly to Integer.
            liCount = cmdReadUsers.ExecuteScalar

            If liCount > 0 Then
                CheckUserNumberInDatabase = True
            Else
                CheckUserNumberInDatabase = False
            End If

            cmdReadUsers.Dispose()
            gConnection.Close()
        Catch Ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, Ex.StackTrace, Ex.Message, True, "")
        End Try

    End Function

    ''' <summary>
    ''' True when the chosen database is on the server.
    ''' </summary>
    Private Function DatabaseRecovery() As Boolean
        Return SetupScalar("Select Count(1) From [master].dbo.sysdatabases Where Name = @Value", gConnection.Database) > 0
    End Function

    Private Sub CreateDatabase()
        ' CREATE DATABASE cannot take a parameter for the name, so it is bracket-quoted with "]"
        ' doubled: "a]b" becomes "[a]]b]"; the empty value only fills the unused @Value.
        SetupScalar("CREATE DATABASE [" & Replace(gConnection.Database, "]", "]]") & "]", "")
    End Sub

    ''' <summary>
    ''' True when tblControlInfo holds this program's version.
    ''' </summary>
    Private Function CheckDatabaseVersion() As Boolean
        ' Prefixing "" turns a missing row (Nothing) or NULL into an empty string, so the
        ' comparison yields False instead of raising.
        Return "" & SetupScalar("SELECT VersionID FROM [tblControlInfo]", "") = My.Application.Info.Version.ToString
    End Function

    ''' <summary>
    ''' Runs the data fixes from the database's version to this program's and records it, by the
    ''' rule frmSplash applies at start.
    ''' </summary>
    Private Sub UpdateDatabaseVersion()
        Dim sVersion As String = "" & SetupScalar("SELECT VersionID FROM [tblControlInfo]", "")
        If sVersion = "" Then sVersion = "2.0.1.a"
        Try
            Dim v2 As Integer = sVersion.Split(".")(1)
            Dim v1 As Integer = My.Application.Info.Version.Minor
            ' A minor part that is not a number is swallowed here, and the current version is
            ' still recorded below.
            If v2 <> v1 Then RunFixes(v2, v1)
        Catch ex As Exception
        End Try
        SetupScalar("UPDATE [tblControlInfo] SET VersionID = @Value", My.Application.Info.Version.ToString)
    End Sub

    Private Function SetupScalar(ByVal sSql As String, ByVal sValue As String) As Object
        Dim cmd As New SqlCommand(sSql, gConnection)
        cmd.Parameters.AddWithValue("@Value", sValue)
        SetupScalar = Nothing
        Try
            ' Opens only from Closed and closes after every call; on any error the result stays
            ' Nothing and the error goes to CreateErrorEMailMessage.
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            SetupScalar = cmd.ExecuteScalar
            gConnection.Close()
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
    End Function

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Removing the whole config directory makes the next start show this setup form again.
        My.Computer.FileSystem.DeleteDirectory(PlatinumConfigPath, FileIO.DeleteDirectoryOption.DeleteAllContents)
        Me.Close()
    End Sub
End Class
