' Inserts a new location from the form's fields through a SqlCommand whose text comes from
' GetText, audits the insert with the returned ID, and reloads the main form's location list. A
' second path fills the concurrency grid with one row per column of a dataset table, holding the
' column's original and current values. It then writes values returned by a stored procedure into
' the grid's fourth cell before showing the dialog modally. Each GotFocus handler stores a field's
' text in the shared OldValue, and each KeyDown handler passes the key event to
' RestoreTextOnEscape. Database work runs on the shared gConnection, which is opened when needed
' and closed afterward.
Partial Public Class frmLocations
    Inherits Form

    ''' <summary>
    ''' Holds the ID returned by the insert only long enough to audit it; SaveData sets it back to
    ''' zero before returning.
    ''' </summary>
    Private newLocID As Long

    Private Sub SaveData()


        Dim activeLoc As Boolean
        ' Each text field is trimmed at both ends, so " Main St " is sent as "Main St".
        Dim newLocName As String = "" & Trim(txtLocation.Text)
        Dim newMrc As String = "" & Trim(txtNewLocMrc.Text)
        Dim newAddress1 As String = "" & Trim(txtAddr1.Text)
        Dim newAddress2 As String = "" & Trim(txtAddr2.Text)

        Dim newFax As String = "" & Trim(txtNewLocFax.Text)
        Dim newEmail As String = "" & Trim(txtNewLocEmail.Text)
        Dim newPhone1 As String = "" & Trim(txtLocationPhone1.Text)
        Dim newPhone2 As String = "" & Trim(txtLocationPhone2.Text)
        Dim newContact1 As String = "" & Trim(txtLocationContact.Text)
        Dim newContact2 As String = "" & Trim(txtNewLocContact2.Text)
        ' The active flag goes to the command as a Boolean, without the NullIfEmpty step that the
        ' text values get.
        activeLoc = ckActive.Checked
        Dim newCity As String = "" & Trim(cboCity.Text)
        Dim newState As String = "" & Trim(txtState.Text)


        ' x and Table are used only for InsertAudit; Table is a GetText string followed by the
        ' location name.
        Dim x As String = GetText(182)
        Dim Table As String = GetText(103457) & newLocName
        Dim command As String = GetText(112070)
        Dim cmd As SqlClient.SqlCommand
        Try
            ' The connection is opened only when it is Closed; in any other state it is used as it
            ' is.
            If gConnection.State = ConnectionState.Closed Then
                gConnection.Open()
            End If
            cmd = New SqlClient.SqlCommand(command, gConnection)
            ' Parameter names come from GetText and must match the placeholders in the command
            ' text, and each text value goes through NullIfEmpty first.
            cmd.Parameters.AddWithValue(GetText(46653), NullIfEmpty("" & newLocName))
            cmd.Parameters.AddWithValue(GetText(109071), NullIfEmpty("" & newMrc))
            cmd.Parameters.AddWithValue(GetText(109100), NullIfEmpty("" & newAddress1))
            cmd.Parameters.AddWithValue(GetText(109129), NullIfEmpty("" & newAddress2))
            cmd.Parameters.AddWithValue(GetText(109156), NullIfEmpty("" & newFax))
            cmd.Parameters.AddWithValue(GetText(109185), NullIfEmpty("" & newEmail))
            cmd.Parameters.AddWithValue(GetText(109210), NullIfEmpty("" & newPhone1))
            cmd.Parameters.AddWithValue(GetText(109241), NullIfEmpty("" & newPhone2))
            cmd.Parameters.AddWithValue(GetText(109272), NullIfEmpty("" & newContact1))
            cmd.Parameters.AddWithValue(GetText(109311), NullIfEmpty("" & newContact2))
            cmd.Parameters.AddWithValue(GetText(103718), activeLoc)
            cmd.Parameters.AddWithValue(GetText(109350), NullIfEmpty("" & newCity))
            cmd.Parameters.AddWithValue(GetText(109383), NullIfEmpty("" & newState))
            ' ExecuteScalar returns the first column of the first row, so the command must put the
            ' new ID there; a DBNull result cannot convert to Long and goes to the Catch.
            newLocID = cmd.ExecuteScalar()
            cmd.Dispose()

            ' The audit entry is written only after the insert succeeded, because any exception
            ' above jumps straight to the Catch.
            InsertAudit(x, Table, newLocID)

            ' The combo is cleared before LoadLocations refills it; the flag it gets depends on
            ' whether AppUsesFacilityID equals a GetText value.
            My.Forms.frmMain.cboLocations.Properties.Items.Clear()
            If AppUsesFacilityID = GetText(112051) Then
                My.Forms.frmMain.LoadLocations(True)
            Else
                My.Forms.frmMain.LoadLocations(False)
            End If
            ' If LoadLocations adds no items, setting index 0 throws and the error is reported by
            ' the Catch.
            My.Forms.frmMain.cboLocations.SelectedIndex = 0
        Catch ex As Exception
            ' The error is reported but not rethrown, so the caller carries on as if the save had
            ' finished.
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        ' The connection is closed on both the success path and the error path.
        gConnection.Close()

        newLocID = 0

    End Sub

    Private Sub ViewAuditTrails()
        ' No Try surrounds this method, so an empty table throws here to the caller.
        Dim d As DataRow = dsLocations.Tables(GetText(108239)).Rows(0)

        ' The selected item must be a Combo_Item; when nothing is selected, reading Item_Value
        ' throws.
        Dim selectedLocID As Long = CLng(CType(cboLocation.SelectedItem, Combo_Item).Item_Value)
        frmConcurrency.dgvConcurrency.Rows.Clear()
        Dim dt As DataTable = dsLocations.Tables(GetText(108239))
        Dim x As Integer = 0
        Dim newValue As String
        Dim oldValue As String

        ' Reading DataRowVersion.Original needs a row that has an original version, which a newly
        ' added row does not have.
        For co As Integer = x To dsLocations.Tables(GetText(108239)).Columns.Count - 1

            newValue = "" & d(dt.Columns(co), DataRowVersion.Current).ToString
            oldValue = "" & d(dt.Columns(co), DataRowVersion.Original).ToString


            ' Grid rows are added in column order, so grid row n matches column n; LoadAuditTrails
            ' depends on this order.
            Dim row As Integer = frmConcurrency.dgvConcurrency.Rows.Add(dt.Columns(co).ToString, oldValue, newValue)
        Next

        ' This must run after the grid rows exist, because LoadAuditTrails writes into those rows
        ' by index.
        LoadAuditTrails()

        frmConcurrency.Text = GetText(69030)

        frmConcurrency.ShowDialog()

        dt.Dispose()

    End Sub

    Private Sub LoadAuditTrails()

        Dim selectedLocID As Long = CLng(CType(cboLocation.SelectedItem, Combo_Item).Item_Value)
        Dim ds As New DataSet
        Dim dataadap As New SqlClient.SqlDataAdapter

        ds.Dispose()

        ' AddWithKey also loads primary key information into the filled table.
        dataadap.MissingSchemaAction = MissingSchemaAction.AddWithKey
        dataadap.SelectCommand = New SqlClient.SqlCommand(GetText(110669), gConnection)

        Try
            If gConnection.State <> ConnectionState.Open Then
                gConnection.Open()
            End If
            ' The command text is the name of a stored procedure, and its only parameter is the
            ' selected location ID.
            dataadap.SelectCommand.CommandType = CommandType.StoredProcedure
            dataadap.SelectCommand.Parameters.AddWithValue(GetText(46849), selectedLocID)
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            Exit Sub
        End Try

        Try
            ' Fill uses the connection that was opened above and loads the result into a table
            ' whose name comes from GetText.
            Dim rowCount As Integer = dataadap.Fill(ds, GetText(113032))
            dataadap.Dispose()
            gConnection.Close()

            With ds.Tables(GetText(113032))
                ' Only the first returned row is used; when there are no rows, the grid's fourth
                ' column keeps its old values.
                If .Rows.Count > 0 Then

                    ' Result columns map to grid rows by position. For example, the third result
                    ' column fills grid row 2, cell 3. A result with more columns than grid rows
                    ' throws, and the error is caught below.
                    For ii As Integer = 0 To ds.Tables(GetText(113032)).Columns.Count - 1
                        frmConcurrency.dgvConcurrency.Rows(ii).Cells(3).Value = "" & ds.Tables(GetText(113032)).Rows(0)(ds.Tables(GetText(113032)).Columns(ii).ToString)
                    Next

                End If
            End With

        Catch ex As Exception
            ' The connection is also closed on the error path, because the close in the Try may
            ' never have run.
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            Exit Sub
        End Try

        ds.Dispose()

    End Sub

    Private Sub txtNewLocName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocation.GotFocus
        ' OldValue is one field shared by all these handlers, so it always holds the text of the
        ' last field that got focus.
        OldValue = txtLocation.Text
    End Sub

    Private Sub txtNewLocName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLocation.KeyDown
        RestoreTextOnEscape(txtLocation, e)
    End Sub

    Private Sub txtNewLocName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocation.Leave
        ' The Leave handlers write back "" & NullIfEmpty(text), so a null result shows as empty
        ' text in the box.
        txtLocation.Text = "" & NullIfEmpty(txtLocation.Text)
    End Sub

    Private Sub txtNewLocMrc_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNewLocMrc.GotFocus
        OldValue = txtNewLocMrc.Text
    End Sub

    Private Sub txtNewLocMrc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNewLocMrc.KeyDown
        RestoreTextOnEscape(txtNewLocMrc, e)
    End Sub

    Private Sub txtNewLocAddress1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAddr1.GotFocus
        OldValue = txtAddr1.Text
    End Sub

    Private Sub txtNewLocAddress1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAddr1.KeyDown
        RestoreTextOnEscape(txtAddr1, e)
    End Sub

    Private Sub txtNewLocMrc_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNewLocMrc.Leave
        txtNewLocMrc.Text = "" & NullIfEmpty(txtNewLocMrc.Text)
    End Sub

    Private Sub txtNewLocAddress1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAddr1.Leave
        txtAddr1.Text = "" & NullIfEmpty(txtAddr1.Text)
    End Sub

    Private Sub txtNewLocContact1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocationContact.GotFocus
        OldValue = txtLocationContact.Text
    End Sub

    Private Sub txtNewLocContact2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNewLocContact2.GotFocus
        OldValue = txtNewLocContact2.Text
    End Sub

    Private Sub txtNewLocContact1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLocationContact.KeyDown
        RestoreTextOnEscape(txtLocationContact, e)
    End Sub

    Private Sub txtNewLocContact2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNewLocContact2.KeyDown
        RestoreTextOnEscape(txtNewLocContact2, e)
    End Sub

    Private Sub txtNewLocContact1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocationContact.Leave
        txtLocationContact.Text = "" & NullIfEmpty(txtLocationContact.Text)
    End Sub

    Private Sub txtNewLocContact2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNewLocContact2.Leave
        txtNewLocContact2.Text = "" & NullIfEmpty(txtNewLocContact2.Text)
    End Sub

    Private Sub txtNewLocCity_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCity.GotFocus
        OldValue = cboCity.Text
    End Sub

    Private Sub txtNewLocCity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboCity.KeyDown
        RestoreTextOnEscape(cboCity, e)
    End Sub

    Private Sub txtNewLocCity_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCity.Leave
        cboCity.Text = "" & NullIfEmpty(cboCity.Text)
    End Sub

    Private Sub txtNewLocState_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtState.GotFocus
        OldValue = txtState.Text
    End Sub

    Private Sub txtNewLocState_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtState.KeyDown
        RestoreTextOnEscape(txtState, e)
    End Sub

    Private Sub txtNewLocState_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtState.Leave
        txtState.Text = "" & NullIfEmpty(txtState.Text)
    End Sub

#Region " Error Providers "

    Private Sub txtNewLocPhone1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocationPhone1.Validated
        ' Validated fires only when Validating did not cancel, and it clears any error icon left
        ' from an earlier failed attempt.
        ErrorProviderLocation.SetError(txtLocationPhone1, "")
    End Sub

    ''' <summary>
    ''' A blank value passes, and any other value needs exactly ten characters that IsNumeric
    ''' accepts. "5551234567" passes, while "555-1234" fails on length. Cancelling the event keeps
    ''' focus in the box until the value is fixed.
    ''' </summary>
    Private Sub txtNewLocPhone1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtLocationPhone1.Validating
        If Trim(txtLocationPhone1.Text) <> "" Then
            If Not (Len(txtLocationPhone1.Text) = 10) Or Not IsNumeric(txtLocationPhone1.Text) Then
                e.Cancel = True
                txtLocationPhone1.SelectAll()
                ErrorProviderLocation.SetError(txtLocationPhone1, GetText(106943))
            End If
        End If

    End Sub

    Private Sub txtNewLocPhone2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocationPhone2.Validated
        ErrorProviderLocation.SetError(txtLocationPhone2, "")
    End Sub

    ''' <summary>
    ''' Same rule as the first phone field: blank, or exactly ten characters that IsNumeric accepts.
    ''' </summary>
    Private Sub txtNewLocPhone2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtLocationPhone2.Validating
        If Trim(txtLocationPhone2.Text) <> "" Then
            If Not (Len(txtLocationPhone2.Text) = 10) Or Not IsNumeric(txtLocationPhone2.Text) Then
                e.Cancel = True
                txtLocationPhone2.SelectAll()
                ErrorProviderLocation.SetError(txtLocationPhone2, GetText(106943))
            End If
        End If
    End Sub

#End Region


End Class
