Imports System.Data.SqlClient

''' <summary>
''' Edits a patient's mailing address and email. Leaving the ZIP box fills the state and city list,
''' and Update saves and audits the change.
''' </summary>
Public Class frmMailingAddress

    Private Sub frmMailingAddress_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If (HospaceEnabled) Then
            ' When HospaceEnabled is set, the ZIP box takes 7 characters instead of 5.
            txtZipCode.MaxLength = 7
        Else
            txtZipCode.MaxLength = 5
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Dispose()
    End Sub

    Private Sub txtZipCode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtZipCode.Leave
        Dim sQuery As String
        Dim command As SqlClient.SqlCommand
        Dim reader As SqlClient.SqlDataReader
        ' Cleared first so cities from an earlier ZIP never stay behind, even if the lookup fails.
        cboPatientCity.Items.Clear()
        sQuery = "SELECT * from ZipCodes WHERE ZipCode = @ZipCode"
        Try
            command = New SqlCommand(sQuery, LocalConnect)
            command.Parameters.AddWithValue("@ZipCode", txtZipCode.Text)
            command.CommandType = CommandType.StoredProcedure

            If (LocalConnect.State = ConnectionState.Closed) Then
                command.Connection.Open()
            End If
            reader = command.ExecuteReader
            ' Each row adds a city, and the state is overwritten each time, so the last row's
            ' state is kept.
            While reader.Read
                ' Columns are read by position, so this depends on the column order of ZipCodes.
                cboPatientCity.Items.Add("" + reader.GetValue(7))
                txtPatientState.Text = "" + reader.GetValue(3)
            End While
            reader.Close()
        Catch ex As Exception
            ShowErrorMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        ' Runs whether or not the lookup threw.
        LocalConnect.Close()
        If Trim(txtZipCode.Text) = "" Then
            txtPatientState.Text = ""
        End If
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim sQuery As String
        Dim sAuditDescription As String
        Dim silentSQLStr As String
        sQuery = "SC_W_UpdateMailingAddress"
        sAuditDescription = ""
        ' txtPatientId must hold an integer, or this throws before anything is saved.
        Dim i As Integer = CInt(txtPatientId.Text)
        Me.Cursor = Cursors.WaitCursor

        silentSQLStr = "UPDATE Patient SET Address1 = '', Address2 = '', City = '', State = '', " + _
                       "ZipCode = '', MailingAddress1= '', MailingAddress2 = " + _
                       "'" + CStr(i)
        Dim command As SqlClient.SqlCommand
        Try
            If (LocalConnect.State = ConnectionState.Closed) Then
                LocalConnect.Open()
            End If
            command = New SqlCommand(silentSQLStr, LocalConnect)
            command.Parameters.AddWithValue("@Address1", RemoveInvalidChars(txtAddress1.Text))
            command.Parameters.AddWithValue("@Address2", RemoveInvalidChars(txtAddress2.Text))
            command.Parameters.AddWithValue("@City", RemoveInvalidChars(cboPatientCity.Text))
            command.Parameters.AddWithValue("@State", RemoveInvalidChars(txtPatientState.Text))
            command.Parameters.AddWithValue("@ZipCode", RemoveInvalidChars(txtZipCode.Text))
            command.Parameters.AddWithValue("@MailingAddress1", RemoveInvalidChars(txtEmail.Text))

            command.ExecuteScalar()
        Catch ex As Exception
            ' On failure, stop before the audit entry and before the patient screen is updated.
            Me.Cursor = Cursors.Default
            LocalConnect.Close()
            ShowErrorMessage(Me, ex.StackTrace, ex.Message, True, "")
            Exit Sub
        End Try
        AddAuditViewVal(sQuery, sAuditDescription, CLng(txtPatientId.Text))
        LocalConnect.Close()
        ' The clinic selected on frmPatient must be a ComboBoxItem, or the cast throws.
        Dim MailId As Long = CLng(DirectCast(frmPatient.cboClinic.SelectedItem, Logic.ComboBoxItem).Value)
        If GetSystemFlag(CInt(MailId)) > 0 Then
            frmPatient.txtSilentMedCallSQL.Text = "Silent Meditech-Patient Field Update Triggered"
            frmPatient.txtSilentMedCallSQL.ForeColor = Color.DarkBlue
        Else
            frmPatient.txtSilentMedCallSQL.Text = "Silent Meditech-Patient Field update trigger failed"
            frmPatient.txtSilentMedCallSQL.ForeColor = Color.Black
        End If
        Me.Cursor = Cursors.Default
        CloseForm("&Update")
        Me.Dispose()
    End Sub
End Class
