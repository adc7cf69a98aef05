''' <summary>
''' A patient's prescriptions: frmMain sets txtPrescriptionID to one of them and icdClass to the
''' activity type ("2"), then calls LoadPrescriptions.
''' </summary>
Public Class frmPrescription

    ' Lists every record of type icdClass of the patient the prescription belongs to.
    Public Sub LoadPrescriptions()
        Dim cmd As New SqlClient.SqlCommand("SELECT PatientID FROM Prescriptions WHERE PrescriptionID = @PrescriptionID", gConnection)
        cmd.Parameters.AddWithValue("@PrescriptionID", CInt(txtPrescriptionID.Text))
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            Dim intPatientId As Integer = CInt(cmd.ExecuteScalar())
            gConnection.Close()
            taPrescriptions.Fill(dsActivity.usp_GetPatientActivity, intPatientId, CInt(icdClass.Text))
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

End Class
