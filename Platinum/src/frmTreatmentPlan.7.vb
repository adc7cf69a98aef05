' Handles the treatment plan form's edit bar item. When the item holds a chosen entry, the user
' confirms, and the entry's record id is passed to the sp_DeletePlanName stored procedure over the
' shared gConnection. The form then reloads the patient treatment plans, empties the edit grid and
' puts the bar item back to its idle "Cancel" value.
Imports System.Data.SqlClient
Partial Public Class frmTreatmentPlan
    Inherits DevExpress.XtraEditors.XtraForm

    Dim HasError As Boolean
    Friend WithEvents dgvEditGroup As System.Windows.Forms.DataGridView
    Friend WithEvents bbiEdit As DevExpress.XtraBars.BarEditItem

    Private Sub bbiEditDelete_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiEdit.ItemClick
        ' The method restores the "Cancel" string as its idle value when it finishes, so a click
        ' in that state does nothing.
        If bbiEdit.EditValue.ToString = "Cancel" Then Exit Sub

        Dim msg As String = "Do you wish to add a new " & bbiEdit.EditValue.ToString
        If MsgBox(msg, MsgBoxStyle.YesNo, "Attention") = MsgBoxResult.No Then
            Exit Sub
        End If
        ' EditValue must hold a Combo_Item at this point, and its Item_Value is the integer sent
        ' as @RecordID.
        Dim recId As Integer = DirectCast(bbiEdit.EditValue, Combo_Item).Item_Value
        Dim query As String = ""
        Try
            query = "sp_DeletePlanName"
            Dim cmd As New SqlCommand(query, gConnection)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@RecordID", recId)
            ' The connection is opened only if it is closed, so an already open shared connection
            ' is reused, and it is closed again on both paths.
            If gConnection.State = ConnectionState.Closed Then
                cmd.Connection.Open()
            End If
            cmd.ExecuteNonQuery()
            gConnection.Close()
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, "UPDATE GROUPS ERROR", ex.Message, True, "")
        End Try
        GetPatientTreatmentPlans()
        dgvEditGroup.Rows.Clear()
        bbiEdit.EditValue = "Cancel"
    End Sub

    Private Sub dgvEditGroup_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvEditGroup.CellContentClick

    End Sub

#Region "Delete Me"
    Private Sub Errors(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim result As MsgBoxResult = MsgBox(HasError, MsgBoxStyle.OkOnly)
    End Sub
#End Region
End Class
