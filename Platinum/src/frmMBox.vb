''' <summary>
''' Runs the shared FormatForm routine on this form whenever it loads.
''' </summary>
Public Class frmMBox

    Private Sub frmMBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        FormatForm(Me)
    End Sub
End Class
