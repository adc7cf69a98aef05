''' <summary>
''' Adds a new appointment type under the name typed in txtApptTypeName.
''' </summary>
Public Class frmApptTypeEdit

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' A name that is empty or only spaces is ignored; otherwise the trimmed text is inserted
        ' as a parameter.
        If Trim(txtApptTypeName.Text) = "" Then Exit Sub
        Dim cmd As New SqlClient.SqlCommand("INSERT INTO AppointmentTypes (AppointmentType) VALUES (@AppointmentType)", gConnection)
        cmd.Parameters.AddWithValue("@AppointmentType", Trim(txtApptTypeName.Text))
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            cmd.ExecuteNonQuery()
            gConnection.Close()
            ' DialogResult is set only after a successful insert, so the dialog stays open when
            ' the insert fails.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

End Class
