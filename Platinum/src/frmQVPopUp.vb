''' <summary>
''' A pop-up form that closes itself when F3 is pressed and, on load, sets its title to Quick View
''' only when mdiPrimary.strOwnerColorCodes equals "cShortName".
''' </summary>
Public Class frmQVPopUp

    Private Sub frmQVPopUp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F3 Then

            Me.Close()
        End If
    End Sub

    Private Sub frmQVPopUp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If mdiPrimary.strOwnerColorCodes = "cShortName" Then

            Me.Text = "Quick View"
        End If

    End Sub
End Class
