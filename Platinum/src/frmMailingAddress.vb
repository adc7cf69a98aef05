' Lets a user edit a patient's mailing address and save it to the Patient table through the shared
' gConnection. Leaving the ZIP box looks up matching ZipCodes rows to fill the city list and the
' state. Update cleans each field, runs a parameterized UPDATE, writes an audit row, then reads
' the selected clinic's SYSTEM_DEFAULTS value to set a status line on frmMain before the form
' closes. Each database step opens the shared connection if it is closed and closes it again
' afterwards.
Imports System.Data.SqlClient

Public Class frmMailingAddress

    ' Seven-character ZIP codes.
    Private HospaceEnabled As Boolean

    ''' <summary>
    ''' Drops control characters and single quotes from a field before it is saved.
    ''' </summary>
    Private Function RemoveInvalidChars(ByVal text As String) As String
        ' For example, "O'Brien" plus a trailing tab becomes "OBrien".
        Return New String(text.Where(Function(c) Not Char.IsControl(c) AndAlso c <> "'"c).ToArray())
    End Function

    ''' <summary>
    ''' The NumberValue of the clinic's SYSTEM_DEFAULTS row, 0 when it has none.
    ''' </summary>
    Private Function GetSystemFlag(ByVal ClinicId As Integer) As Integer
        Dim cmd As New SqlCommand("SELECT NumberValue FROM SYSTEM_DEFAULTS WHERE NumberID = @NumberID", gConnection)
        cmd.Parameters.AddWithValue("@NumberID", ClinicId)
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            Dim Value As Object = cmd.ExecuteScalar()
            ' ExecuteScalar gives Nothing when no row matches and DBNull when the column is null,
            ' and both become 0.
            Return If(Value Is Nothing OrElse IsDBNull(Value), 0, CInt(Value))
        Finally
            ' Runs even when the query throws, so the connection is closed before the exception
            ' reaches the caller.
            gConnection.Close()
        End Try
    End Function

    Private Sub CloseForm(ByVal Action As String)
        Me.Close()
    End Sub

    Private Sub frmMailingAddress_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This limits typing only and does not check the characters entered.
        If (HospaceEnabled) Then
            txtZipCode.MaxLength = 7
        Else
            txtZipCode.MaxLength = 5
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Discards any edits without saving.
        Me.Dispose()
    End Sub

    Private Sub txtZipCode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtZipCode.Leave
        Dim sQuery As String
        Dim command As SqlClient.SqlCommand
        Dim reader As SqlClient.SqlDataReader
        ' Cleared first so cities from an earlier ZIP do not stay in the list.
        cboPatientCity.Items.Clear()
        sQuery = "SELECT * from ZipCodes WHERE ZipCode = @ZipCode"
        Try
            command = New SqlCommand(sQuery, gConnection)
            command.Parameters.AddWithValue("@ZipCode", txtZipCode.Text)

            If (gConnection.State = ConnectionState.Closed) Then
                command.Connection.Open()
            End If
            reader = command.ExecuteReader
            ' Every matching row adds its city from column 7, while the state from column 3 is
            ' overwritten each time, so the last row's state wins.
            While reader.Read
                cboPatientCity.Items.Add("" + reader.GetValue(7))
                txtPatientState.Text = "" + reader.GetValue(3)
            End While
            reader.Close()
        Catch ex As Exception
            ' The error is reported and not rethrown, and the connection is still closed below.
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        gConnection.Close()
        ' An empty or blank ZIP matches no rows, so the state is cleared here.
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
        ' txtPatientId must hold a whole number, because this conversion runs outside the Try.
        Dim i As Integer = CInt(txtPatientId.Text)
        Me.Cursor = Cursors.WaitCursor

        ' The boxes go back to the mailing columns they were loaded from (frmMain's Mailing Addr button).
        silentSQLStr = "UPDATE Patient SET MailingAddress1 = @Address1, MailingAddress2 = @Address2, MailingCity = @City, " + _
                       "MailingState = @State, MailingZip = @ZipCode, Email2 = @MailingAddress1 " + _
                       "WHERE PatientID = @PatientID"
        Dim command As SqlClient.SqlCommand
        Try
            If (gConnection.State = ConnectionState.Closed) Then
                gConnection.Open()
            End If
            command = New SqlCommand(silentSQLStr, gConnection)
            command.Parameters.AddWithValue("@Address1", RemoveInvalidChars(txtAddress1.Text))
            command.Parameters.AddWithValue("@Address2", RemoveInvalidChars(txtAddress2.Text))
            command.Parameters.AddWithValue("@City", RemoveInvalidChars(cboPatientCity.Text))
            command.Parameters.AddWithValue("@State", RemoveInvalidChars(txtPatientState.Text))
            command.Parameters.AddWithValue("@ZipCode", RemoveInvalidChars(txtZipCode.Text))
            command.Parameters.AddWithValue("@MailingAddress1", RemoveInvalidChars(txtEmail.Text))
            command.Parameters.AddWithValue("@PatientID", i)

            ' Runs the UPDATE, and its return value is ignored.
            command.ExecuteScalar()
        Catch ex As Exception
            ' On failure, the audit and status steps are skipped and the form stays open.
            Me.Cursor = Cursors.Default
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            Exit Sub
        End Try
        ' The audit runs only after a successful update, with the procedure name as its action
        ' text.
        InsertAudit(sQuery, sAuditDescription, CLng(txtPatientId.Text))
        gConnection.Close()
        ' The clinic selected on frmMain, 0 while none is.
        Dim MailId As Long = 0
        If frmMain.cboClinic.SelectedItem IsNot Nothing Then MailId = CLng(DirectCast(frmMain.cboClinic.SelectedItem, Combo_Item).Item_Value)
        ' Any value above 0 shows the dark-blue triggered message, and 0 or below shows the black
        ' failed message.
        If GetSystemFlag(CInt(MailId)) > 0 Then
            frmMain.txtSilentMedCallSQL.Text = "Silent Meditech-Patient Field Update Triggered"
            frmMain.txtSilentMedCallSQL.ForeColor = Color.DarkBlue
        Else
            frmMain.txtSilentMedCallSQL.Text = "Silent Meditech-Patient Field update trigger failed"
            frmMain.txtSilentMedCallSQL.ForeColor = Color.Black
        End If
        Me.Cursor = Cursors.Default
        CloseForm("&Update")
        Me.Dispose()
    End Sub
End Class
