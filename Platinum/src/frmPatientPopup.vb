''' <summary>
''' Popup form that closes when F3 is pressed and retitles itself when the global
''' patient-confidential flag is set.
''' </summary>
Public Class frmPatientPopup
    Private Sub frmPatientPopup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F3 Then Me.Close()
    End Sub

    Private Sub frmPatientPopup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only the exact string "Yes" changes the title; any other value leaves the existing title
        ' in place.
        If gblPatientConfidential = "Yes" Then Me.Text = "Reference Info"
    End Sub
End Class
