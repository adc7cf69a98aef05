''' <summary>
''' Sets a new password for the user frmLogin names in txtUserName, stored encrypted through
''' spSatisfyChange as frmLogin stores it.
''' </summary>
Public Class frmChangePassword

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        ' Exits when basic_Validate.sub_Text_Box rejects the new password box.
        If Not basic_Validate.sub_Text_Box(txtPassword, "New Password") Then Exit Sub
        ' The two boxes are compared untrimmed, but the trimmed password is what is encrypted and
        ' stored, so "abc " matches only "abc " and is saved as "abc".
        If txtPassword.Text <> txtConfirm.Text Then
            MsgBox("The passwords do not match.", MsgBoxStyle.Exclamation, "Platinum")
            txtConfirm.Focus()
            Exit Sub
        End If
        Dim cmd As New SqlClient.SqlCommand("spSatisfyChange", gConnection)
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.AddWithValue("@UserId", "" & txtUserName.Text)
        cmd.Parameters.AddWithValue("@Password", clsSecurity.EncryptString(Trim(txtPassword.Text), gEncryptionKey))
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            cmd.ExecuteNonQuery()
            gConnection.Close()
            ' DialogResult is set only after the procedure succeeds, so on an error the dialog
            ' stays open for another try.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

End Class
