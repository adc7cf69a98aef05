Imports System.Data.SqlClient

''' <summary>
''' Deletes one entry of a treatment plan pick list. frmTreatmentPlan sets txtType (Group,
''' Assessment, Objectives, Interventions, Service Source or Title), the caption and the entries.
''' </summary>
Public Class frmDropdownDelete

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' An empty selection does nothing.
        If cboItems.Text = "" Then Exit Sub
        Dim SQL As String = ""
        ' txtType picks the table and column; any other type exits before the user is asked.
        Select Case txtType.Text
            Case "Group" : SQL = "DELETE FROM tblTreatmentPlanGroups WHERE Groups = @Item"
            Case "Assessment" : SQL = "DELETE FROM tblTreatmentPlanAssessment WHERE Assessment = @Item"
            Case "Objectives" : SQL = "DELETE FROM tblTreatmentPlanObjectives WHERE Objectives = @Item"
            Case "Interventions" : SQL = "DELETE FROM tblTreatmentPlanInterventions WHERE Intervention = @Item"
            Case "Service Source" : SQL = "DELETE FROM tblTreatmentPlanServiceSource WHERE ServiceSource = @Item"
            Case "Title" : SQL = "DELETE FROM tblTreatmentPlanTitles WHERE Title = @Item"
            Case Else : Exit Sub
        End Select
        ' Answering No leaves the entry in place.
        If MsgBox("Do you really want to delete " & cboItems.Text & "?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
        Dim cmd As New SqlCommand(SQL, gConnection)
        ' The entry text goes in as a parameter, so a quote in it needs no escaping, and every row
        ' holding exactly that text is deleted.
        cmd.Parameters.AddWithValue("@Item", cboItems.Text)
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        ' The connection is closed and DialogResult set to OK after both the success and the error
        ' path, so the dialog closes either way.
        gConnection.Close()
        Me.DialogResult = DialogResult.OK
    End Sub

End Class
