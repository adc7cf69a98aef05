''' <summary>
''' The print queue frmMain opens from its menu, its timer and after queuing reminders.
''' </summary>
Public Class frmPrintGroup

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
