Partial Public Class frmLocations
    Inherits Form

    Private Sub SaveData()


        Dim activeLoc As Boolean
        ' Prefixing with "" turns Nothing into an empty string, so every field is a string before
        ' CleanValue is applied again at the parameters.
        Dim newLocName As String = "" & Trim(txtNewLocName.Text)
        Dim newMrc As String = "" & Trim(txtNewLocMrc.Text)
        Dim newAddress1 As String = "" & Trim(txtNewLocAddress1.Text)
        Dim newAddress2 As String = "" & Trim(txtNewLocAddress2.Text)

        Dim newFax As String = "" & Trim(txtNewLocFax.Text)
        Dim newEmail As String = "" & Trim(txtNewLocEmail.Text)
        Dim newPhone1 As String = "" & Trim(txtNewLocPhone1.Text)
        Dim newPhone2 As String = "" & Trim(txtNewLocPhone2.Text)
        Dim newContact1 As String = "" & Trim(txtNewLocContact1.Text)
        Dim newContact2 As String = "" & Trim(txtNewLocContact2.Text)
        activeLoc = chkNewLocActive.Checked
        Dim newCity As String = "" & Trim(txtNewLocCity.Text)
        Dim newState As String = "" & Trim(txtNewLocState.Text)


        Dim x As String = GetText(182)
        Dim Table As String = GetText(103457) & newLocName
        Dim command As String = GetText(112070)
        Dim cmd As SqlClient.SqlCommand
        Try
            If dbConn.SqlConn.State = ConnectionState.Closed Then
                dbConn.SqlConn.Open()
            End If
            cmd = New SqlClient.SqlCommand(command, dbConn.SqlConn)
            cmd.Parameters.AddWithValue(GetText(46653), CleanValue("" & newLocName))
            cmd.Parameters.AddWithValue(GetText(109071), CleanValue("" & newMrc))
            cmd.Parameters.AddWithValue(GetText(109100), CleanValue("" & newAddress1))
            cmd.Parameters.AddWithValue(GetText(109129), CleanValue("" & newAddress2))
            cmd.Parameters.AddWithValue(GetText(109156), CleanValue("" & newFax))
            cmd.Parameters.AddWithValue(GetText(109185), CleanValue("" & newEmail))
            cmd.Parameters.AddWithValue(GetText(109210), CleanValue("" & newPhone1))
            cmd.Parameters.AddWithValue(GetText(109241), CleanValue("" & newPhone2))
            cmd.Parameters.AddWithValue(GetText(109272), CleanValue("" & newContact1))
            cmd.Parameters.AddWithValue(GetText(109311), CleanValue("" & newContact2))
            ' The active flag is passed as a Boolean, so it skips CleanValue.
            cmd.Parameters.AddWithValue(GetText(103718), activeLoc)
            cmd.Parameters.AddWithValue(GetText(109350), CleanValue("" & newCity))
            cmd.Parameters.AddWithValue(GetText(109383), CleanValue("" & newState))
            ' The scalar result is taken as the new location's ID and written to the audit log
            ' below.
            newLocID = cmd.ExecuteScalar()
            cmd.Dispose()

            dbConn.WriteAuditLog(x, Table, newLocID)

            ' The list is cleared and reloaded, then the first entry selected, so the new location
            ' appears at once; the loaded set depends on the current location filter.
            frmLocations.cboLocs.Properties.Items.Clear()
            If dbConn.LocationFilter = GetText(112051) Then
                frmLocations.LoadLocations(True)
            Else
                frmLocations.LoadLocations(False)
            End If
            frmLocations.cboLocs.SelectedIndex = 0
        Catch ex As Exception
            dbConn.ShowError(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        ' Runs after both success and failure, so the connection is closed on every path.
        dbConn.SqlConn.Close()

        ' Reset whether or not the insert succeeded, so no later save or log reuses this ID.
        newLocID = 0

    End Sub

    Private Sub ViewAuditTrails()
        Dim d As DataRow = dsAuditTrails.Tables(GetText(108239)).Rows(0)

        Dim selectedLocID As Long = CLng(CType(lbxLocs.SelectedItem, clsListItem).ItemID)
        frmAuditTrails.dgvAuditTrails.Rows.Clear()
        Dim dt As DataTable = dsAuditTrails.Tables(GetText(108239))
        Dim x As Integer = 0
        Dim newValue As String
        Dim oldValue As String

        For co As Integer = x To dsAuditTrails.Tables(GetText(108239)).Columns.Count - 1

            ' Row 0 must have both a current and an original version, or the original lookup
            ' throws; each grid row then shows column name, original value and edited value.
            newValue = "" & d(dt.Columns(co), DataRowVersion.Current).ToString
            oldValue = "" & d(dt.Columns(co), DataRowVersion.Original).ToString


            Dim row As Integer = frmAuditTrails.dgvAuditTrails.Rows.Add(dt.Columns(co).ToString, oldValue, newValue)
        Next

        ' Must run after the grid rows are added above, because it fills column 3 of those
        ' existing rows by index.
        LoadAuditTrails()

        frmAuditTrails.lblTitle.Text = GetText(69030)

        frmAuditTrails.ShowDialog()

        dt.Dispose()

    End Sub

    Private Sub LoadAuditTrails()

        Dim selectedLocID As Long = CLng(CType(lbxLocs.SelectedItem, clsListItem).ItemID)
        Dim ds As New DataSet
        Dim dataadap As New SqlClient.SqlDataAdapter

        ds.Dispose()

        ' AddWithKey also loads the key information of the returned table.
        dataadap.MissingSchemaAction = MissingSchemaAction.AddWithKey
        dataadap.SelectCommand = New SqlClient.SqlCommand(GetText(110669), dbConn.SqlConn)

        Try
            If dbConn.SqlConn.State <> ConnectionState.Open Then
                dbConn.SqlConn.Open()
            End If
            dataadap.SelectCommand.CommandType = CommandType.StoredProcedure
            dataadap.SelectCommand.Parameters.AddWithValue(GetText(46849), selectedLocID)
        Catch ex As Exception
            dbConn.ShowError(Me, ex.StackTrace, ex.Message, True, "")
            ' The fill is skipped if the connection cannot be opened.
            Exit Sub
        End Try

        Try
            ' Only the first returned row is used below; with no rows the grid's stored-value
            ' column is left as it was.
            Dim rowCount As Integer = dataadap.Fill(ds, GetText(113032))
            dataadap.Dispose()
            dbConn.SqlConn.Close()

            With ds.Tables(GetText(113032))
                If .Rows.Count > 0 Then

                    For ii As Integer = 0 To ds.Tables(GetText(113032)).Columns.Count - 1
                        ' Grid row ii receives the stored value of result column ii, so the grid
                        ' must already hold one row per column, in the same order, before this
                        ' runs.
                        frmAuditTrails.dgvAuditTrails.Rows(ii).Cells(3).Value = "" & ds.Tables(GetText(113032)).Rows(0)(ds.Tables(GetText(113032)).Columns(ii).ToString)
                    Next

                End If
            End With

        Catch ex As Exception
            ' On any failure here the connection is closed before the error is shown, so it is not
            ' left open.
            dbConn.SqlConn.Close()
            dbConn.ShowError(Me, ex.StackTrace, ex.Message, True, "")
            Exit Sub
        End Try

        ds.Dispose()

    End Sub

    Private Sub txtNewLocName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNewLocName.GotFocus
        ' The text as it was on entry is kept in dbConn for use while this box is edited.
        dbConn.PreviousText = txtNewLocName.Text
    End Sub

    Private Sub txtNewLocName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNewLocName.KeyDown
        dbConn.TextKeyDown(txtNewLocName, e)
    End Sub

    Private Sub txtNewLocName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNewLocName.Leave
        ' The box shows the cleaned value as soon as focus leaves it.
        txtNewLocName.Text = "" & CleanValue(txtNewLocName.Text)
    End Sub

    Private Sub txtNewLocMrc_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNewLocMrc.GotFocus
        dbConn.PreviousText = txtNewLocMrc.Text
    End Sub

    Private Sub txtNewLocMrc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNewLocMrc.KeyDown
        dbConn.TextKeyDown(txtNewLocMrc, e)
    End Sub

    Private Sub txtNewLocAddress1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNewLocAddress1.GotFocus
        dbConn.PreviousText = txtNewLocAddress1.Text
    End Sub

    Private Sub txtNewLocAddress1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNewLocAddress1.KeyDown
        dbConn.TextKeyDown(txtNewLocAddress1, e)
    End Sub

    Private Sub txtNewLocMrc_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNewLocMrc.Leave
        txtNewLocMrc.Text = "" & CleanValue(txtNewLocMrc.Text)
    End Sub

    Private Sub txtNewLocAddress1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNewLocAddress1.Leave
        txtNewLocAddress1.Text = "" & CleanValue(txtNewLocAddress1.Text)
    End Sub

    Private Sub txtNewLocContact1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNewLocContact1.GotFocus
        dbConn.PreviousText = txtNewLocContact1.Text
    End Sub

    Private Sub txtNewLocContact2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNewLocContact2.GotFocus
        dbConn.PreviousText = txtNewLocContact2.Text
    End Sub

    Private Sub txtNewLocContact1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNewLocContact1.KeyDown
        dbConn.TextKeyDown(txtNewLocContact1, e)
    End Sub

    Private Sub txtNewLocContact2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNewLocContact2.KeyDown
        dbConn.TextKeyDown(txtNewLocContact2, e)
    End Sub

    Private Sub txtNewLocContact1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNewLocContact1.Leave
        txtNewLocContact1.Text = "" & CleanValue(txtNewLocContact1.Text)
    End Sub

    Private Sub txtNewLocContact2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNewLocContact2.Leave
        txtNewLocContact2.Text = "" & CleanValue(txtNewLocContact2.Text)
    End Sub

    Private Sub txtNewLocCity_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNewLocCity.GotFocus
        dbConn.PreviousText = txtNewLocCity.Text
    End Sub

    Private Sub txtNewLocCity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNewLocCity.KeyDown
        dbConn.TextKeyDown(txtNewLocCity, e)
    End Sub

    Private Sub txtNewLocCity_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNewLocCity.Leave
        txtNewLocCity.Text = "" & CleanValue(txtNewLocCity.Text)
    End Sub

    Private Sub txtNewLocState_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNewLocState.GotFocus
        dbConn.PreviousText = txtNewLocState.Text
    End Sub

    Private Sub txtNewLocState_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNewLocState.KeyDown
        dbConn.TextKeyDown(txtNewLocState, e)
    End Sub

    Private Sub txtNewLocState_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNewLocState.Leave
        txtNewLocState.Text = "" & CleanValue(txtNewLocState.Text)
    End Sub

#Region " Error Providers "

    Private Sub txtNewLocPhone1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNewLocPhone1.Validated
        ' Runs only once validation passes, and removes any earlier error mark.
        ep.SetError(txtNewLocPhone1, "")
    End Sub

    Private Sub txtNewLocPhone1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtNewLocPhone1.Validating
        ' Empty or whitespace-only input is accepted, so a phone number is optional.
        If Trim(txtNewLocPhone1.Text) <> "" Then
            ' Length is measured on the untrimmed text, so surrounding spaces count; "5551234567"
            ' passes, "555-123-4567" fails at 12 characters.
            If Not (Len(txtNewLocPhone1.Text) = 10) Or Not IsNumeric(txtNewLocPhone1.Text) Then
                ' Cancelling keeps focus in the box until the entry is fixed or cleared.
                e.Cancel = True
                txtNewLocPhone1.SelectAll()
                ep.SetError(txtNewLocPhone1, GetText(106943))
            End If
        End If

    End Sub

    Private Sub txtNewLocPhone2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNewLocPhone2.Validated
        ep.SetError(txtNewLocPhone2, "")
    End Sub

    Private Sub txtNewLocPhone2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtNewLocPhone2.Validating
        If Trim(txtNewLocPhone2.Text) <> "" Then
            If Not (Len(txtNewLocPhone2.Text) = 10) Or Not IsNumeric(txtNewLocPhone2.Text) Then
                e.Cancel = True
                txtNewLocPhone2.SelectAll()
                ep.SetError(txtNewLocPhone2, GetText(106943))
            End If
        End If
    End Sub

#End Region


End Class
