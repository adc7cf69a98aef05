''' <summary>
''' Handles the login dialog. The OK handler validates the two text boxes, loads the user, compares
''' the entered password with the decrypted stored one, and stores the login in gUserName and
''' gLoginID before closing. It may force a password change through frmChangePassword, either for
''' the literal "password" or when program options enable expiry and the date has passed. When
''' provider secure signatures are enabled, two lookup helpers seed the signature profiles. Cancel
''' ends the application.
''' </summary>
Public Class frmLogin


    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Dim LoginName As String
        Dim Password As String
        Dim User As clsUser
        Dim intUserId As Integer
        Dim strUserFullName As String

        ' The name is lowercased and trimmed, so the check against User.LoginName ignores case;
        ' the password is only trimmed, so its check stays case-sensitive.
        LoginName = Trim(LCase(txtUserName.Text))
        Password = Trim(txtPassword.Text)

        User = New clsUser
        If Not basic_Validate.sub_Text_Box(txtUserName, "User Name") Then Exit Sub
        If Not basic_Validate.sub_Text_Box(txtPassword, "Password") Then Exit Sub
        ' This tests the untrimmed text. On an exact match, SatisfyChange runs, a message shows
        ' and End stops the process, so nothing below runs.
        If txtPassword.Text = "password" Then
            SatisfyChange()
            MsgBox("Your password has expired. " & _
                   txtUserName.Text & _
                   " You must change it before you log in", MsgBoxStyle.OkOnly)
            End
        End If
        If Not User.GetUserInfo(LoginName) Then
            MsgBox("Invalid login", MsgBoxStyle.Exclamation, "Platinum")
        Else
            ' A wrong name and a wrong password give the same message.
            If LoginName <> LCase(User.LoginName) Or _
               Password <> clsSecurity.DecryptString(User.Password, gEncryptionKey) Then
                MsgBox("Invalid login", MsgBoxStyle.Exclamation, "Platinum")
            Else
                ' Reached only when the trimmed password is "password" but the raw text was not.
                ' For example, " password " passes the earlier check and arrives here.
                If Password = "password" Then
                    frmChangePassword.Visible = False
                    frmChangePassword.txtUserName.Text = LoginName
                    frmChangePassword.ShowDialog()
                End If

                Dim Options As New clsProgramOptions
                Options.GetProgramOptions()

                If Options.PasswordExpires Then
                    ' Expiry counts only when today is strictly after the stored date, so login on
                    ' the expiration day itself needs no change.
                    If Today > User.PasswordExpirationDate Then
                        MsgBox("Your Password has expired.  You must change it.", MsgBoxStyle.Exclamation, "Platinum")
                        frmChangePassword.Visible = False
                        frmChangePassword.txtUserName.Text = LoginName
                        Dim result As DialogResult
                        ' The dialog result is not examined, so login continues however the dialog
                        ' closes.
                        result = frmChangePassword.ShowDialog()
                    End If
                End If

                gUserName = LoginName
                gLoginID = User.UserId

                If EnableProviderSecureSignatures Then
                    ' gLoginID is passed as UserNum. The UserId column read back is what goes into
                    ' the signature profile.
                    intUserId = ReturnUserId(gLoginID)
                    strUserFullName = ReturnUserFullName(gLoginID)
                    frmSignatureCapture.SaveUserProfileInitial(intUserId, strUserFullName, gLoginID)
                    frmSignatureCapture.SaveUserProfileProvidersInitial(strUserFullName, gLoginID)
                End If

                Me.Close()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens the shared connection if it is closed, and always closes it afterwards. On any
    ''' exception it returns 0 and sends an error report.
    ''' </summary>
    Private Function ReturnUserId(ByVal intUserNum As Integer) As Integer
        Dim strCommand As String
        strCommand = "select UserId from lUsers where UserNum = " & intUserNum
        Try
            If gConnection.State = ConnectionState.Closed Then
                gConnection.Open()
            End If
            Dim cmd As New SqlClient.SqlCommand(strCommand, gConnection)
            cmd.CommandType = CommandType.Text
            ReturnUserId = cmd.ExecuteScalar

            cmd = Nothing
            gConnection.Close()
        Catch ex As Exception
            ReturnUserId = 0
            gConnection.Close()
            Call CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
    End Function
    Private Function ReturnUserFullName(ByVal intUserNum As Integer) As String
        Dim strCommand As String
        strCommand = "select UserFullName from lUsers where UserNum = " & intUserNum
        Try
            If gConnection.State = ConnectionState.Closed Then
                gConnection.Open()
            End If
            Dim cmd As New SqlClient.SqlCommand(strCommand, gConnection)
            cmd.CommandType = CommandType.Text
            ' Concatenating with "" turns a Nothing result from a missing row into an empty
            ' string.
            ReturnUserFullName = "" & cmd.ExecuteScalar

            cmd = Nothing
            gConnection.Close()
        Catch ex As Exception
            ReturnUserFullName = ""
            gConnection.Close()
            Call CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
    End Function
    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        Me.Close()
        End
    End Sub

    ''' <summary>
    ''' Sends the raw user name text and the encrypted form of "password" to spSatisfyChange. The
    ''' scalar result is ignored, and errors are reported rather than rethrown.
    ''' </summary>
    Private Sub SatisfyChange()
        Dim UserId As String
        Dim Password As String
        UserId = "" & txtUserName.Text
        Password = clsSecurity.EncryptString("password", gEncryptionKey)
        Dim cmd As New SqlClient.SqlCommand("spSatisfyChange", gConnection)
        Try
            If Not gConnection.State = ConnectionState.Open Then
                gConnection.Open()
            End If
            Dim param As SqlClient.SqlParameter
            param = cmd.Parameters.AddWithValue("@UserId", UserId)
            cmd.Parameters.AddWithValue("@Password", Password)
            cmd.CommandType = CommandType.StoredProcedure
            Dim obj As Object = cmd.ExecuteScalar
            gConnection.Close()
            cmd.Dispose()
        Catch ex As Exception
            gConnection.Close()
            Call CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try

    End Sub
End Class
