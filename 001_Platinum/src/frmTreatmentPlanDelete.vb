Imports System.Data.SqlClient
Public Class frmTreatmentPlanDelete

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        If cboValue.Text = "" Then Exit Sub
        Dim deleteString As String = ""
        Dim deleteItem As String = cboValue.Text
        ' Hidden txtSource names the list being edited; it must match one of the six keys below.
        Dim recordId As String = txtSource.Text
        Dim result As MsgBoxResult
        result = MsgBox("Do you really want to delete " & deleteItem & " from the Treatment Plan", MsgBoxStyle.YesNo, "Attention")
        If result = MsgBoxResult.No Then
            Exit Sub
        End If
        Try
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
            Dim cmd As New SqlCommand(deleteString, conn)
            ' The selected entry's display text, not a numeric id, is sent as @RecordID.
            Dim param As SqlParameter = cmd.Parameters.AddWithValue("@RecordID", deleteItem)
            ' Opened here only if closed; closed again on both paths before the lists reload.
            If conn.State = ConnectionState.Closed Then
                cmd.Connection.Open()
            End If
            Dim recs As Integer = cmd.ExecuteNonQuery()
            conn.Close()
        Catch ex As Exception
            conn.Close()
            DiaErrorMessage(Me, "UPDATE GROUPS ERROR", ex.Message, True, "")
        End Try

        ' Runs even if the delete failed, refreshing only the list this dialog edited.
        Select Case recordId
            Case "Names"
                Treatment_Plan.LoadPlanNames()
                ' Deleting a plan name leaves the edit grid with one empty row.
                Treatment_Plan.dgvEditGroup.Rows.Clear()
                Dim rows2 As Integer = Treatment_Plan.dgvEditGroup.Rows.Add()
            Case "Groups"
                Treatment_Plan.LoadGroups()
            Case "TreatmentTypes"
                Treatment_Plan.LoadTreatmentTypes()
            Case "Dosage"
                Treatment_Plan.LoadDosage()
            Case "Frequency"
                Treatment_Plan.LoadFrequency()
            Case "Duration"
                Treatment_Plan.LoadDuration()
        End Select
        Me.Close()
    End Sub

End Class
