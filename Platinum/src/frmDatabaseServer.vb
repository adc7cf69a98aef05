Imports System.Xml
Imports System.Data.Sql
Imports System.Data.SqlClient

Public Class frmDatabaseServer

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' The last-login warning and its Edit button start hidden and reappear below only when the
    ''' settings file is found.
    ''' </summary>
    Private Sub frmDatabaseServer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.txtMessage.Visible = False
        Me.txtMessage.SendToBack()
        Me.btnEdit.Visible = False

        ' The server list is filled before any stored server name is put into the box.
        GetSQLServers()

        Dim strFile As String
        Dim strName As String
        strFile = strLoginFile
        ' The settings path is strLoginFile with its last 27 characters removed and "Ini.xml"
        ' appended.
        strName = strFile.Substring(0, Len(strFile) - 27) & "Ini.xml"

        ' Dir returns an empty string for a missing file, so the warning and the stored server,
        ' user and password appear only when that file exists.
        If Dir(strName) <> "" Then

            'Read in settings from XML-file 
            Dim variables As String
            Dim arr() As String
            Dim ServerName As String = ""
            Dim ServerUser As String = ""
            Dim ServerPass As String = ""

            Dim msg As String = "We were unable to connect to the database at the last login." & _
            " This could be due to an incorrect Server Name, User Name or Password." & _
            " Please change these details if necessary or contact your" & _
            " IT Support on your next login if you are unable to login" & _
            " successfully"
            Me.txtMessage.Text = msg
            Me.txtMessage.Visible = True
            Me.txtMessage.BringToFront()
            Me.btnEdit.Visible = True

            variables = ReadUserSettings()
            Dim delimiter() As Char = {"|"c}

            ' ReadUserSettings joins server, user and password with "|", so they arrive in that
            ' order at indexes 0, 1 and 2.
            arr = variables.Split(delimiter)
            ServerName = arr(0)
            ServerUser = arr(1)
            ServerPass = arr(2)

            ' Any error from setting the combo text is ignored, and the user and password still
            ' load.
            Try
                Me.cboServers.Text = ServerName
            Catch ex As Exception
            End Try
            Me.txtLoginUser.Text = ServerUser
            Me.txtLoginPassword.Text = ServerPass
        End If

        ' Closes the default frmLogin instance once this window has loaded.
        frmLogin.Close()
    End Sub

    Private Sub GetSQLServers()

        Dim dtServers As DataTable = Nothing

        Try

            Cursor.Current = Cursors.WaitCursor

            Dim sdse As SqlDataSourceEnumerator = SqlDataSourceEnumerator.Instance
            dtServers = sdse.GetDataSources()

            ' A default instance is added by server name alone and a named one as server\instance,
            ' for example host and SQLEXPRESS become host\SQLEXPRESS.
            For Each dr As DataRow In dtServers.Rows
                If dr("InstanceName").ToString() = "" Then
                    Me.cboServers.Items.Add(dr("ServerName"))
                Else
                    Me.cboServers.Items.Add(dr("ServerName").ToString & "\" & _
                    dr("InstanceName").ToString())
                End If
            Next
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        Finally
            ' The wait cursor is restored and the table disposed whether or not the enumeration
            ' failed.
            Cursor.Current = Cursors.Default
            If Not dtServers Is Nothing Then
                dtServers.Dispose()
            End If
        End Try
    End Sub

    Private Sub btnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogin.Click

        'exit procedure if server name, login name or password is left blank
        If Trim(cboServers.Text) = "" Then
            MsgBox("An SQL Server name must be chosen before continuing", MsgBoxStyle.Exclamation, "Database Server")
            cboServers.Focus()
            Exit Sub
        ElseIf Not basic_Validate.sub_Text_Box(txtLoginUser, "User") Then
            Exit Sub
        ElseIf Not basic_Validate.sub_Text_Box(txtLoginPassword, "Password") Then
            Exit Sub
        End If

        ' The entered values are saved before the connection is tried, so they are on disk even
        ' when the login fails.
        WriteUserSettings()

        'Set Global cnSaver Connection String
        gConnectionString = GetMasterConnectionString()
        Dim strSQL As String = "IF DB_ID('PSA_ISP') IS NULL CREATE DATABASE PSA_ISP"
        ' gConnection is replaced by a connection on the master connection string, and the
        ' statement creates PSA_ISP only when DB_ID finds no such database.
        gConnection = New SqlConnection(gConnectionString)
        Dim cmd As New SqlCommand(strSQL, gConnection)
        Try
            Cursor = Cursors.WaitCursor
            'Open the connection if it is closed
            If gConnection.State = ConnectionState.Closed Then
                gConnection.Open()
            End If
            Dim recordsaffected As Integer = cmd.ExecuteNonQuery
            gConnection.Close()
            Cursor = Cursors.Default
        Catch excp As Exception
            ' Any failure is reported only as "Login failed.", and this window stays open for
            ' another try.
            gConnection.Close()
            cmd.Dispose()
            Dim message As String = "Login failed."
            Dim strReply As Microsoft.VisualBasic.MsgBoxResult
            strReply = MsgBox(message, MsgBoxStyle.Exclamation, "Database Server")
            Cursor = Cursors.Default
            Exit Sub
        End Try


        ' On success this window closes and the login form is shown modally.
        Me.Close()

        Dim dOK As DialogResult = frmLogin.ShowDialog
    End Sub

    ''' <summary>
    ''' The End statement stops the whole application at once, without raising the forms' closing
    ''' events.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        End
    End Sub
    Private Sub WriteUserSettings()
        Dim directoryPath As String
        ' Dir$ with vbDirectory returns an empty string when the folder is absent; the folder is
        ' created so XmlWriter.Create can make the file inside it.
        directoryPath = Dir$(PlatinumConfigPath, vbDirectory)
        If directoryPath = "" Then
            MkDir(PlatinumConfigPath)
        End If

        Dim filePath As String
        filePath = strLoginFile
        ' set up the XmlWriter
        Dim settingsWriter As XmlWriter
        Dim xmlSettings As New XmlWriterSettings()
        xmlSettings.Indent = True
        settingsWriter = XmlWriter.Create(filePath, xmlSettings)

        ' begin writing the document
        settingsWriter.WriteStartDocument()  ' writes out the XML Version
        ' The root Login_File element holds three children, DBServer, User and Password, each
        ' holding its trimmed value encrypted.
        settingsWriter.WriteStartElement("Login_File") ' writes the opening tag of User Setting for the Platinum App

        ' add in the data for the current configuration
        settingsWriter.WriteElementString("DBServer", PL_Encryption_String(Trim(Me.cboServers.Text)))
        settingsWriter.WriteElementString("User", PL_Encryption_String(Trim(Me.txtLoginUser.Text)))
        settingsWriter.WriteElementString("Password", PL_Encryption_String(Trim(Me.txtLoginPassword.Text)))

        ' Closes Login_File; Close then finishes the document and releases the file.
        settingsWriter.WriteEndElement()
        ' close the file
        settingsWriter.Close()
    End Sub

    ''' <summary>
    ''' Reads back what WriteUserSettings wrote, as "server|user|password".
    ''' </summary>
    Private Function ReadUserSettings() As String
        ' Only the first element of each name is read, and each is decrypted with gEncryptionKey
        ' before the three values are joined.
        Dim xmldoc As New XmlDocument
        xmldoc.Load(strLoginFile)
        Dim values As New List(Of String)
        For Each sName As String In New String() {"DBServer", "User", "Password"}
            values.Add(clsSecurity.DecryptString(xmldoc.GetElementsByTagName(sName)(0).InnerText, gEncryptionKey))
        Next
        Return String.Join("|", values.ToArray())
    End Function

    ''' <summary>
    ''' Undoes what Load did when the settings file exists, so the login fields are no longer
    ''' covered by the warning.
    ''' </summary>
    Private Sub btnEdit_Click(sender As System.Object, e As System.EventArgs) Handles btnEdit.Click
        Me.txtMessage.Visible = False
        Me.txtMessage.SendToBack()
        Me.btnEdit.Visible = False
    End Sub

End Class
