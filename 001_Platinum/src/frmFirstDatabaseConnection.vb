Imports System.Xml
Imports System.Data.SqlClient

Public Class frmFirstDatabaseConnection

    Private Sub frmFirstDatabaseConnection_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblVersion.Text = My.Application.Info.Version.ToString
        CheckConfigFile()
    End Sub

    Private Sub CheckConfigFile()
        Dim lsTemp As String
        ' Dir$ returns an empty string when the folder is missing, so the folder's existence marks
        ' whether first-run setup has already been done.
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
    ''' Overwrites Config_DB.xml with the server name and credentials, each encrypted separately by
    ''' PL_Encryption_String.
    ''' </summary>
    Private Sub SaveSettings()
        Dim Ustawienia As String
        Ustawienia = PlatinumConfigPath & "\Config_DB.xml"
        Dim settings As XmlWriterSettings = New XmlWriterSettings()
        settings.Indent = True
        Dim Config As XmlWriter = XmlWriter.Create(Ustawienia, settings)
        Config.WriteStartDocument()

        Config.WriteStartElement("Config")
        Config.WriteElementString("SQLServerName", PL_Encryption_String(Trim(cboServers.Text)))
        Config.WriteElementString("DBLogin", PL_Encryption_String("DB_LOGIN_PLACEHOLDER"))
        Config.WriteElementString("DBPass", PL_Encryption_String("DB_PASSWORD_PLACEHOLDER"))
        Config.WriteEndElement()

        Config.Close()

    End Sub

    Private Sub FillCombo()
        Dim myTable As DataTable = Nothing
        Try
            Cursor.Current = Cursors.WaitCursor
            myTable = System.Data.Sql.SqlDataSourceEnumerator.Instance.GetDataSources
            For Each ServerRow As DataRow In myTable.Rows
                ' A default instance has an empty InstanceName, so only named instances get
                ' "Server\Instance", e.g. "SRV01" and "SQLEXPRESS" give "SRV01\SQLEXPRESS".
                If ServerRow("InstanceName").ToString = "" Then
                    cboServers.Items.Add(ServerRow("ServerName"))
                Else
                    cboServers.Items.Add(ServerRow("ServerName").ToString & "\" & ServerRow("InstanceName").ToString)
                End If
            Next
        Catch ex As Exception
            LogException(Me, ex.StackTrace, ex.Message, True, "")
        Finally
            Cursor.Current = Cursors.Default
            If Not myTable Is Nothing Then myTable.Dispose()
        End Try

    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click

        If cboServers.Text = "" Then
            MsgBox("Wybierz nazwę serwera SQL!", MsgBoxStyle.Exclamation, PlatinumTitle)
        Else
            SaveSettings()

            DBConnectionString = GetConnectionString()
            SQLConnection = New SqlConnection(DBConnectionString)

            IsSQLLocal = True

            Try
                SQLConnection.Open()
            Catch ex As Exception
                MsgBox("Nie można odnaleźć lokalnego serwera SQL lub bazy Platinum! Prosze zweryfikować obecność bazy." _
                       , MsgBoxStyle.Exclamation, "Błąd logowania!")
                ' Removing the folder makes the next start treat this as a first run again.
                My.Computer.FileSystem.DeleteDirectory(PlatinumConfigPath, FileIO.DeleteDirectoryOption.DeleteAllContents)
                End
            End Try
            ' The database must exist before its version is checked, and be current before tblUser
            ' is read.
            If Not DatabaseRecovery() Then CreateDatabase()
            If Not CheckDatabaseVersion() Then UpdateDatabaseVersion()

            ' With no users yet, company selection opens instead of login.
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

    ''' <summary>
    ''' Returns True only when tblUser has at least one row; the result starts as False, so a failed
    ''' query also gives False.
    ''' </summary>
    Private Function CheckUserNumberInDatabase() As Boolean
        Dim liCount As Integer
        CheckUserNumberInDatabase = Nothing
        Dim lsSQL As String = ""

        Dim cmdReadUsers As New SqlCommand
        Try
            lsSQL = "SELECT COUNT(1) FROM tblUser"
            If Not SQLConnection.State = ConnectionState.Open Then SQLConnection.Open()
            cmdReadUsers.Connection = SQLConnection
            cmdReadUsers.CommandText = lsSQL

            liCount = cmdReadUsers.ExecuteScalar

            If liCount > 0 Then
                CheckUserNumberInDatabase = True
            Else
                CheckUserNumberInDatabase = False
            End If

            cmdReadUsers.Dispose()
            SQLConnection.Close()
        Catch Ex As Exception
            SQLConnection.Close()
            LogException(Me, Ex.StackTrace, Ex.Message, True, "")
        End Try

    End Function

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Removing the folder makes the next start show this window again.
        My.Computer.FileSystem.DeleteDirectory(PlatinumConfigPath, FileIO.DeleteDirectoryOption.DeleteAllContents)
        Me.Close()
    End Sub
End Class
