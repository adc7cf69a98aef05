' Handles two patient buttons on the main form. The treatment plan button opens the treatment plan
' form for the patient picked in cboPatients and passes it that patient's text and id, a
' placeholder plan entry and a request to load saved plans. The delete button asks Yes/No, deletes
' that patient's tbl_estimate rows over the shared gConnection, then reloads the patient and
' quick-click combo boxes.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Const cERR_MODIFY_PATIENT As String = "The patient could not be modified."
    ''' <summary>
    ''' Added with value -1 as an entry in the plan list ahead of the GetPatientTreatmentPlans call.
    ''' </summary>
    Private Const strNewTreatmentPlanString As String = "<New Treatment Plan>"

    Friend WithEvents cmbEstimateQuickClick As System.Windows.Forms.ComboBox

    Private Sub btnNewTreatmentPlan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTreatmentPlan.Click
        ' Blank or placeholder text means no patient is picked, so the Combo_Item cast below is
        ' skipped.
        If (cboPatients.Text = "" Or cboPatients.Text = "Select Patient") Then
            Exit Sub
        End If

        Dim MyID As Integer = CType(cboPatients.SelectedItem, Combo_Item).Item_Value

        Dim TempString As String
        TempString = "" & Trim(cboPatients.Text) ' the picked patient: name and phone
        FormAlreadyOpen(frmTreatmentPlan, True)
        frmTreatmentPlan.Show()

        frmTreatmentPlan.lblPatient.Caption = TempString
        frmTreatmentPlan.barLblPatientId.Caption = MyID

        frmTreatmentPlan.ricboPatientPlans.Items.Add(New Combo_Item(-1, strNewTreatmentPlanString))
        frmTreatmentPlan.GetPatientTreatmentPlans()

        frmTreatmentPlan.Refresh()

    End Sub

    Private Sub btnDeleteEstimate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteEstimate.Click

        If (cboPatients.Text = "Select Patient") Or cboPatients.SelectedItem Is Nothing Then
            Exit Sub
        End If

        If MsgBox("Are you sure you want to remove the patient estimate: " & Trim(cboPatients.Text) & "?", MsgBoxStyle.YesNo, "Warning") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim MyID As Integer = CType(cboPatients.SelectedItem, Combo_Item).Item_Value

        Dim strCmd As String

        Dim myCommand As SqlClient.SqlCommand
        Try
            strCmd = "Delete from tbl_estimate where patient_id = " & MyID
            myCommand = New SqlClient.SqlCommand(strCmd, gConnection)
            ' Opened only if closed, and closed again on both success and failure.
            If gConnection.State = ConnectionState.Closed Then
                myCommand.Connection.Open()
            End If
            Dim num1 As Integer = myCommand.ExecuteNonQuery
            gConnection.Close()
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, cERR_MODIFY_PATIENT, ex.Message, True, "")
        End Try

        ' Runs whether or not the delete succeeded; index 0 reselects the first entry.
        FillPatientComboBox()
        cboPatients.SelectedIndex = 0
        FillComboBoxQuickClick()

    End Sub

End Class
