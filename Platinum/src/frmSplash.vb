''' <summary>
''' Runs the startup sequence: on Timer2's tick it checks for a saved database connection, and then
''' either asks for a connection or handles login and starts Timer1. On Timer1's tick it checks the
''' license and compares the program version with the one stored in the database. If they differ, it
''' runs upgrade fixes and records the new version. It then opens the main form and closes itself.
''' Every database helper shares the global gConnection, opening it only when it is closed and
''' closing it again.
''' </summary>
Public Class frmSplash

    Private Sub CheckLicension()
        'check and retrieve user options
        Dim clsProgOptions As clsProgramOptions
        ' When no working connection exists, only the first-connection dialog is shown and Timer1
        ' is never enabled, so the license and version steps on its tick do not run from here.
        If CheckExistConnection() = False Then
            Dim dlgDBResults As DialogResult
            dlgDBResults = My.Forms.frmFirstDatabaseConnection.ShowDialog()
        Else
            clsProgOptions = New clsProgramOptions
            clsProgOptions.GetProgramOptions()
            If clsProgOptions.UsersMustLogin = True Then
                ' Refresh repaints the splash so the new status text is visible before the modal
                ' login dialog blocks the thread.
                lblStatus.Text = "Smart Studio Server"
                ssSplash.Refresh()
                Dim dlgLoginResults As DialogResult
                dlgLoginResults = My.Forms.frmLogin.ShowDialog()
            Else
                ' Without a login, the session falls back to ID 0 and a fixed user name in the
                ' shared globals.
                gLoginID = 0
                gUserName = "Admin"
            End If
            lblStatus.Text = "Smart Studio"
            ssSplash.Refresh()
            Timer1.Enabled = True
        End If
    End Sub

    Private Function CheckExistConnection() As Boolean
        Dim sFilePath As String = ""
        Dim sSqlDB As String = ""
        Dim sSqlCommand As SqlClient.SqlCommand
        Dim sCommand As String = ""


        sFilePath = "cString.SQLStudio"


        ' Dir returns an empty string when the connection file is absent from the current
        ' directory, so the relative path depends on the working directory.
        If Dir(sFilePath) = "" Then
            Return False
        Else
            ' gConnection is shared, and the version read and update later reuse it, so it must be
            ' assigned here first.
            gConnectionString = GetConnectionstring()
            gConnection = New SqlClient.SqlConnection(gConnectionString)
            ' The read connection string overrides the saved PlatinumConnectionString setting for
            ' this session.
            My.Settings.SetUserOverride("PlatinumConnectionString", gConnectionString)

            ' The query against the server's database list only proves that the connection opens
            ' and a command runs. Any exception in the Try makes the function return False.
            sCommand = "Select Name From [master].dbo.sysdatabases"

            sSqlCommand = New SqlClient.SqlCommand(sCommand, gConnection)

            Try
                Me.Cursor = Cursors.WaitCursor


                'Open connection to database
                If gConnection.State = ConnectionState.Closed Then gConnection.Open()

                'Execute the query
                Dim cnt As Integer = sSqlCommand.ExecuteNonQuery()

                'Close the connection, reset the mouse cursor
                gConnection.Close()
                Me.Cursor = Cursors.Default


                'return true as connection has passed
                Return True

            Catch ex As Exception
                Return False
            Finally
                ' The Finally also runs after either Return, so the connection and cursor are
                ' restored on both success and failure.
                If gConnection.State <> ConnectionState.Closed Then gConnection.Close()
                Me.Cursor = Cursors.Default
            End Try

        End If

    End Function
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim sCurrentVersion As String = My.Application.Info.Version.ToString
        Dim sVersion As String = ""
        Timer1.Enabled = False

        ' End stops the whole process at once, without closing forms normally.
        If CheckIfExistKey() = False Then
            End
        End If


        Dim oProgKey As New clsProgLic
        Dim sKey As String
        sKey = oProgKey.DecryptCode

        If sKey = "1 or 2" Then

            Dim sType As String = CheckTypeLicense()
            Dim sMessage As String = ""

            ' For this license type, the user is shown the target database name and may cancel
            ' startup before the extend-number dialog opens.
            If sType = "Extend" Then
                sMessage = "Connect to: " & aGetDatabaseName()
                Dim oMsgBox As MsgBoxResult
                oMsgBox = MsgBox(sMessage, Microsoft.VisualBasic.MsgBoxStyle.Exclamation, "Extention Version Warning!")
                sMessage = "Do you want to continue launching Smart Studio?"
                If MsgBox(sMessage, Microsoft.VisualBasic.MsgBoxStyle.YesNo, "License Message") = MsgBoxResult.No Then
                    End
                End If

                Dim dlgResults As DialogResult
                dlgResults = frmEnterExtendNumber.ShowDialog()

            ElseIf sType = "Try" Then
                Dim sToday As Date = Today
                Dim sDateDue As Date = aGetLicenseDate()


                Dim iResult As Integer = DateDiff(DateInterval.Day, sToday, sDateDue)
                ' The trial message shows an expiry 90 days after the stored license date.
                Dim dateExpire As Date = DateAdd(DateInterval.Day, 90, sDateDue)
                sMessage = "Phiên bản dùng thử sẽ hết hạn sử dụng vào ngày " & dateExpire
                Dim oTrialMessage As MsgBoxResult = MsgBox(sMessage, MsgBoxStyle.Information, "Thông báo")

            End If

        End If

        'If the version of the exe is not equal to the version in the database then run the upgrade script.
        Try
            sVersion = CheckVersionControlInfo()
            If sVersion <> sCurrentVersion Then
                ' An empty result comes from a missing row or a NULL value.
                If sVersion = "" Then sVersion = "2.0.1.a" 'default to lowest version upgrade (this was the last version before we added this routine)

                Dim s2() As String = sVersion.Split(".")
                Dim s1() As String = sCurrentVersion.Split(".")

                ' The implicit string-to-Integer conversion throws on a non-numeric part. The
                ' Catch then reports the error and ends the program.
                Dim v2 As Integer = s2(1)
                Dim v1 As Integer = s1(1)

                If v2 <> v1 Then
                    RunFixes(v2, v1)
                    ' The new version is written only after RunFixes returns, so a failure there
                    ' leaves the old version stored.
                    VersionUpdateControlInfo(sCurrentVersion)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Smart Studio")
            End
        End Try


        frmMain.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns the index of the n-th occurrence of t in s, or -1 if there are fewer. For s =
    ''' "a.b.c", t = ".", n = 2, the searches find 1, then 3 starting from 2. An n of 0 or less
    ''' returns -1.
    ''' </summary>
    Public Function GetNthIndexStringFunc(ByVal s As String, ByVal t As String, _
    ByVal n As Integer) As Integer
        Dim index As Integer = -1

        For i As Integer = 1 To n
            index = s.IndexOf(t, index + 1)

            If index = -1 Then
                ' Index is -1 now
                Return index
            End If
        Next

        Return index
    End Function

    Private Sub VersionUpdateControlInfo(ByVal sCurr As String)

        ' With no WHERE clause, every row of tblControlInfo receives the new VersionID.
        Dim sSql As String = "UPDATE [tblControlInfo] SET VersionID = @VersionID"
        Dim SqlCommand As New SqlClient.SqlCommand(sSql, gConnection)
        SqlCommand.Parameters.AddWithValue("@VersionID", sCurr)


        ' There is no Catch here, so SQL errors reach the caller's handler in Timer1_Tick, which
        ' reports them and ends the program.
        Try
            Me.Cursor = Cursors.WaitCursor


            'Open connection to database
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()

            'Execute the query
            Dim cnt = SqlCommand.ExecuteScalar
            gConnection.Close()



            Me.Cursor = Cursors.Default


        Finally
            If gConnection.State <> ConnectionState.Closed Then gConnection.Close()
            Me.Cursor = Cursors.Default
        End Try


    End Sub

    Private Function CheckVersionControlInfo() As String

        Dim sResult As String = ""
        Dim sSql As String = "SELECT VersionID FROM [tblControlInfo]"
        Dim SqlCommand As New SqlClient.SqlCommand(sSql, gConnection)


        Try
            Me.Cursor = Cursors.WaitCursor


            'Open connection to database
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()

            ' Concatenating with an empty string turns the scalar result into a String.
            sResult = "" & SqlCommand.ExecuteScalar
            gConnection.Close()

            Me.Cursor = Cursors.Default


        Finally
            If gConnection.State <> ConnectionState.Closed Then gConnection.Close()
            Me.Cursor = Cursors.Default
        End Try

        Return sResult

    End Function

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick

        ' Disabling the timer first makes the startup check run only once.
        Timer2.Enabled = False
        'Do connection based on program options
        CheckLicension()

    End Sub

    Private Sub frmSplash_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The label shows the executable's version, the same value Timer1_Tick compares with the
        ' database.
        lblVersion.Text = My.Application.Info.Version.ToString
        lblStatus.Text = "Phát triển bởi Fabrikam"

    End Sub

End Class
