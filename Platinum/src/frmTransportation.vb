''' <summary>
''' Lets the user pick or type an address for the patient whose id is in txtPatientId and store it
''' through the MGM_PATIENT_ADDRESS_SAVE stored procedure. Load fills cboAddress from
''' PatientAddresses and appends "Add New"; choosing that entry opens frmInput so a new address can
''' be typed and selected. OK saves the chosen address, writes an audit record, copies the address
''' to the open appointment form and closes. Each database step opens the shared gConnection only
''' when it is not open and closes it again afterward.
''' </summary>
Public Class frmTransportation

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOK1_Click(sender As System.Object, e As System.EventArgs) Handles btnOK1.Click
        ' "Add New" is only the entry that opens the input dialog, so it is never saved as an
        ' address.
        If cboAddress.Text = "" Or cboAddress.Text = "Add New" Then
            MsgBox("Invalid Address selected!", MsgBoxStyle.Information, "Transportation")
            Exit Sub
        End If
        Dim ModuleName As String
        ModuleName = ""
        Dim DataSource As String = "Appointments"

        Dim Showvar As Integer = 0

        ' This conversion is outside the Try, so text that is not a number raises here rather than
        ' going to CreateErrorEMailMessage.
        Dim PatientId As Integer = txtPatientId.Text

        Dim t As New SqlClient.SqlCommand("MGM_PATIENT_ADDRESS_SAVE", gConnection)
        Try
            If gConnection.State = ConnectionState.Open Then Else gConnection.Open()
            Dim Namep As SqlClient.SqlParameter = t.Parameters.AddWithValue("@Address", cboAddress.Text)
            Dim PatientIdp As SqlClient.SqlParameter = t.Parameters.AddWithValue("@PatientId", PatientId)
            t.CommandType = CommandType.StoredProcedure
            ' An empty result gives Nothing, which converts to 0, so no success message is shown.
            Showvar = t.ExecuteScalar()
            gConnection.Close()
            t.Dispose()
            ' Only a scalar result of 1 counts as success.
            If Showvar = 1 Then
                MsgBox("Address successfully added.", MsgBoxStyle.Information, "Transportation")
            End If

        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            ' On failure the audit is skipped and the form stays open.
            Exit Sub
        End Try

        ' The audit runs whenever the save did not throw, even if the result was not 1.
        InsertAudit(ModuleName, DataSource, PatientId)
        Me.Refresh()

        ' The address goes to the transportation address of the appointment form that is open.
        If TypeOf clsFormsLibrary.frmApptCust Is frmAppointmentCustom Then CType(clsFormsLibrary.frmApptCust, frmAppointmentCustom).txtTransportationAddress.Text = cboAddress.Text
        Me.Close()

    End Sub

    Private Sub frmTransportation_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The addresses saved for the patient in txtPatientId, then "Add New". cboAddress is Sorted,
        ' so "Add New" takes its alphabetical place among the addresses rather than staying last.
        cboAddress.Items.Clear()
        Dim t As New SqlClient.SqlCommand("SELECT DISTINCT Address FROM PatientAddresses WHERE PatientId = @PatientId", gConnection)
        ' Val reads leading digits, so "12abc" gives 12 and text with no digits gives 0.
        t.Parameters.AddWithValue("@PatientId", Val(txtPatientId.Text))
        Try
            If gConnection.State = ConnectionState.Open Then Else gConnection.Open()
            Dim r As SqlClient.SqlDataReader = t.ExecuteReader()
            While r.Read()
                If Not r.IsDBNull(0) Then cboAddress.Items.Add(r.GetString(0))
            End While
            r.Close()
            gConnection.Close()
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        ' "Add New" is added even if the query fails, so a new address can still be entered.
        Dim q = cboAddress.Items.Add("Add New")
    End Sub

    Private Sub cboAddress1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAddress.SelectedIndexChanged
        If cboAddress.Text = "Add New" Then
            frmInput.Text = "Add Address"
            frmInput.Label1.Text = "Address:"
            frmInput.txtInput.Text = ""
            ' If the dialog is cancelled, "Add New" stays selected and OK will reject it.
            Dim r = frmInput.ShowDialog()
            ' The address typed is listed and chosen, for SAVE to store.
            If r = DialogResult.OK Then cboAddress.SelectedIndex = cboAddress.Items.Add(frmInput.txtInput.Text)

        End If

    End Sub
End Class
