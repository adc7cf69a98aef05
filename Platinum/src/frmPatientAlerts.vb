''' <summary>
''' Closes this form when its cancel button is clicked, doing nothing else.
''' </summary>
Public Class frmPatientAlerts

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
