' Confirms and deletes one treatment plan lookup value, taking the value from cboValue, while
' txtSource names the list it belongs to. That list name picks the stored procedure, which gets
' the combo text as @RecordID over the shared gConnection. Afterwards the same name picks which
' list is reloaded on the default frmTreatmentPlan instance, and then this form closes.
Imports System.Data.SqlClient
Public Class frmTreatmentPlanDelete

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        ' An empty selection does nothing and leaves the form open.
        If cboValue.Text = "" Then Exit Sub
        Dim deleteString As String = ""
        Dim deleteItem As String = cboValue.Text
        Dim recordId As String = txtSource.Text
        Dim result As MsgBoxResult
        result = MsgBox("Do you really want to delete " & deleteItem & " from the Treatment Plan", MsgBoxStyle.YesNo, "Attention")
        If result = MsgBoxResult.No Then
            Exit Sub
        End If
        Try
            ' A list name that matches none of these cases leaves deleteString empty, so executing
            ' the command throws, and the Catch below reports it.
            Select Case recordId
                Case "Names"
                    deleteString = "sp_DeletePlanName"

                Case "Groups"
                    deleteString = "sp_DeletePlanGroup"

                Case "TreatmentTypes"
                    deleteString = "sp_DeletePlanType"

                Case "Dosage"
                    deleteString = "sp_DeletePlanDos"

                Case "Frequency"
                    deleteString = "sp_DeletePlanFreq"

                Case "Duration"
                    deleteString = "sp_DeletePlanDur"

            End Select
            Dim cmd As New SqlCommand(deleteString, gConnection)
            cmd.CommandType = CommandType.StoredProcedure
            ' The displayed text itself, not a numeric id, is passed as @RecordID, so AddWithValue
            ' sends it as a string parameter.
            Dim param As SqlParameter = cmd.Parameters.AddWithValue("@RecordID", deleteItem)
            ' The connection is opened only when it is closed, and it is closed again after
            ' success or failure, so the shared connection is left closed.
            If gConnection.State = ConnectionState.Closed Then
                cmd.Connection.Open()
            End If
            Dim recs As Integer = cmd.ExecuteNonQuery()
            gConnection.Close()
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, "UPDATE GROUPS ERROR", ex.Message, True, "")
        End Try

        ' This refresh runs whether or not the delete succeeded. For "Names" it also empties the
        ' edit grid on frmTreatmentPlan and adds one blank row to it.
        Select Case recordId
            Case "Names"
                frmTreatmentPlan.LoadPlanNames()
                frmTreatmentPlan.dgvEditGroup.Rows.Clear()
                Dim rows2 As Integer = frmTreatmentPlan.dgvEditGroup.Rows.Add()
            Case "Groups"
                frmTreatmentPlan.LoadGroups()
            Case "TreatmentTypes"
                frmTreatmentPlan.LoadTreatmentTypes()
            Case "Dosage"
                frmTreatmentPlan.LoadDosage()
            Case "Frequency"
                frmTreatmentPlan.LoadFrequency()
            Case "Duration"
                frmTreatmentPlan.LoadDuration()
        End Select
        ' The form closes after every confirmed attempt, including a failed one.
        Me.Close()
    End Sub

End Class
