''' <summary>
''' Sets this computer's date and time to the value in txtTime (frmMain fills it).
''' </summary>
Public Class frmExternalApplicationSetTime

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            Dim dteTime As Date = CDate(txtTime.Text)
            Today = dteTime.Date
            TimeOfDay = dteTime
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Me.Text)
        End Try
    End Sub

End Class
