' On a label change, a stored procedure returns a minute count for that label, and the end date
' and time are set to the start plus those minutes. The shared connection is then closed, and when
' blnAppOpen is set, AddUDF runs and TextBox1 is updated.
Imports DevExpress.XtraScheduler.UI
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.Forms

Partial Public Class frmAppointmentCustom
    Inherits System.Windows.Forms.Form

    Friend WithEvents ceDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents FromTime As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents ToTime As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents ToDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents ceSubject As DevExpress.XtraScheduler.UI.AppointmentLabelEdit
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox

    Private Sub ceSubject_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceSubject.SelectedIndexChanged
        Dim sDate As Date
        Dim iMinutes As Integer
        Dim rdr As SqlClient.SqlDataReader
        Dim cmdString As String = localization.ReadXmlValue(60211)
        Dim sParam As String = ceSubject.Text
        Try
            Dim cmd As New SqlClient.SqlCommand(cmdString, gConnection)
            cmd.CommandType = CommandType.StoredProcedure
            Dim prm As SqlClient.SqlParameter = cmd.Parameters.AddWithValue(localization.ReadXmlValue(60276), sParam)
            If gConnection.State = ConnectionState.Closed Then cmd.Connection.Open()
            rdr = cmd.ExecuteReader
            ' If no row comes back, iMinutes stays 0, so the end equals the start.
            If rdr.Read Then
                iMinutes = rdr.GetValue(0)
            End If
            rdr.Close()
            cmd = Nothing
            ' Joins the date, a localized separator and the start time, relying on implicit
            ' conversion to Date.
            sDate = ceDate.EditValue & localization.ReadXmlValue(430) & FromTime.Time
            ToDate.Text = ceDate.EditValue
            ToTime.EditValue = FromTime.EditValue
            ToDate.EditValue = DateAdd(DateInterval.Minute, iMinutes, sDate)
            ' For example, a 09:00 start with 45 minutes gives 09:45.
            ToTime.EditValue = DateAdd(DateInterval.Minute, iMinutes, FromTime.EditValue)

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(Me, ex.Message, Me.Text, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Warning)
        End Try
        ' Runs after success or failure, so the shared connection always ends up closed here.
        gConnection.Close()
        If blnAppOpen Then
            AddUDF()
            ' Puts the label text between two localized strings in front of the box's existing
            ' text.
            TextBox1.Text = localization.ReadXmlValue(60197) + ceSubject.Text + localization.ReadXmlValue(60204) + TextBox1.Text
        End If
    End Sub
End Class
