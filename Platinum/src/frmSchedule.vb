''' <summary>
''' Opened from the options while clsMarkertList.ReminderSchedChange is set; closing it ends the
''' schedule change.
''' </summary>
Public Class frmSchedule

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmSchedule_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        clsMarkertList.ReminderSchedChange = False
    End Sub

End Class

''' <summary>Flags of the reminder schedule.</summary>
Public NotInheritable Class clsMarkertList
    ''' <summary>Set while the reminder schedule is being changed from the options.</summary>
    Public Shared ReminderSchedChange As Boolean
End Class
