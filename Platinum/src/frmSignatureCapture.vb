''' <summary>
''' Provider signatures: frmLogin saves the signed-in user's initial signature profile through it
''' when EnableProviderSecureSignatures is on. Each save runs the stored procedure of its name.
''' </summary>
Public Class frmSignatureCapture
    Inherits DevExpress.XtraEditors.XtraForm

    Public Sub SaveUserProfileInitial(ByVal intUserId As Integer, ByVal strUserFullName As String, ByVal intUserNum As Integer)
        SaveProfile("SaveUserProfileInitial", intUserId, strUserFullName, intUserNum)
    End Sub

    Public Sub SaveUserProfileProvidersInitial(ByVal strUserFullName As String, ByVal intUserNum As Integer)
        ' Passing Nothing leaves @UserId off the command, so this procedure receives only the full
        ' name and user number.
        SaveProfile("SaveUserProfileProvidersInitial", Nothing, strUserFullName, intUserNum)
    End Sub

    ''' <summary>
    ''' Both public saves go through here. A failure is reported through the error e-mail and is not
    ''' raised to the caller.
    ''' </summary>
    Private Sub SaveProfile(ByVal sProc As String, ByVal oUserId As Object, ByVal strUserFullName As String, ByVal intUserNum As Integer)
        Dim cmd As New SqlClient.SqlCommand(sProc, gConnection)
        cmd.CommandType = CommandType.StoredProcedure
        If oUserId IsNot Nothing Then cmd.Parameters.AddWithValue("@UserId", oUserId)
        cmd.Parameters.AddWithValue("@UserFullName", strUserFullName)
        cmd.Parameters.AddWithValue("@UserNum", intUserNum)
        Try
            ' The shared connection is opened only if it is closed. It is closed again whether the
            ' call succeeds or fails, so it always ends up closed.
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            cmd.ExecuteNonQuery()
            gConnection.Close()
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

End Class
