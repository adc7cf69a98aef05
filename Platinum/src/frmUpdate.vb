''' <summary>
''' Shown by frmMain when the version on the update server differs from this one.
''' </summary>
Public Class frmUpdate

    Private Sub frmUpdate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        lblMessage.Text = "A new version of the program is available." & vbCrLf & _
            "Installed version: " & My.Application.Info.Version.ToString
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

End Class
