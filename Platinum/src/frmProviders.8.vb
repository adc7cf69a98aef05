' Handles editing on the profile tab of this form: each box's GotFocus handler saves its current
' value into the shared OldValue field, its KeyDown handler passes the box and key to
' RestoreTextOnEscape or RestoreIndexOnEscape, and most Leave handlers write the text back through
' NullIfEmpty. The phone boxes and the zip box use Validating to keep focus until the text passes
' a format rule, and Validated to clear that box's error icon. Leaving the zip box, or pressing
' Enter in it, runs a stored procedure with the zip text as its parameter. That procedure refills
' the combo box and sets a second text box from the returned rows. Because OldValue is a single
' field, a KeyDown handler only restores correctly after its own box's GotFocus has run.
Partial Public Class frmProviders
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtUserText As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Refilled on every zip lookup, with one item per returned row, and emptied when the zip box
    ''' is blank.
    ''' </summary>
    Friend WithEvents c06abaa8602996480fbfe77fabeaaa8ea As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Overwritten with column 3 of each row from the zip lookup and cleared when the zip box is
    ''' blank; it keeps its old text when the lookup returns no rows.
    ''' </summary>
    Friend WithEvents c1a0e2e7c6f57544ea0ae6e6fd220c05e As System.Windows.Forms.TextBox
    Friend WithEvents c1fe1e4ba48e1f0e40369b96abe505575 As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtProfileName As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Shared by every Validating and Validated pair on the tab; each handler sets or clears the
    ''' error only for its own control, so one box's error never hides another's.
    ''' </summary>
    Friend WithEvents ErrorProviderProfile As System.Windows.Forms.ErrorProvider
    ''' <summary>
    ''' Its raw, untrimmed text is the value sent as the stored procedure parameter in
    ''' ZipText_Leave.
    ''' </summary>
    Friend WithEvents cbb39bf5d13ec75bef7990bd4e6f3d73d As System.Windows.Forms.TextBox

#Region "Private Events - Profile Tab"
    ''' <summary>
    ''' Every GotFocus handler overwrites OldValue, so it holds only the value of the box that most
    ''' recently got focus, and that is the value the matching KeyDown handler hands on for an
    ''' Escape restore.
    ''' </summary>
    Private Sub ProfileText1_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles c1fe1e4ba48e1f0e40369b96abe505575.GotFocus
        OldValue = c1fe1e4ba48e1f0e40369b96abe505575.Text
    End Sub
    Private Sub ProfileText1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles c1fe1e4ba48e1f0e40369b96abe505575.KeyDown
        RestoreTextOnEscape(c1fe1e4ba48e1f0e40369b96abe505575, e)
    End Sub
    Private Sub ProfileText1_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles c1fe1e4ba48e1f0e40369b96abe505575.Leave
        ' Concatenating with "" turns a Nothing result from NullIfEmpty into an empty string, so
        ' Text is never assigned Nothing.
        c1fe1e4ba48e1f0e40369b96abe505575.Text = "" & NullIfEmpty(c1fe1e4ba48e1f0e40369b96abe505575.Text)
    End Sub
    Private Sub ProfileText2_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtProfileName.GotFocus
        OldValue = txtProfileName.Text
    End Sub
    Private Sub ProfileText2_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtProfileName.KeyDown
        RestoreTextOnEscape(txtProfileName, e)
    End Sub
    Private Sub ProfileText3_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtPassword.GotFocus
        OldValue = txtPassword.Text
    End Sub
    Private Sub ProfileText3_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtPassword.KeyDown
        RestoreTextOnEscape(txtPassword, e)
    End Sub
    Private Sub ProfileText2_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtProfileName.Leave
        txtProfileName.Text = "" & NullIfEmpty(txtProfileName.Text)
    End Sub
    Private Sub ProfileText3_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtPassword.Leave
        txtPassword.Text = "" & NullIfEmpty(txtPassword.Text)
    End Sub
    Private Sub ProfileText4_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtRole.GotFocus
        OldValue = txtRole.Text
    End Sub
    Private Sub ProfileText4_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtRole.KeyDown
        RestoreTextOnEscape(txtRole, e)
    End Sub
    Private Sub ProfileText4_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtRole.Leave
        txtRole.Text = "" & NullIfEmpty(txtRole.Text)
    End Sub
    Private Sub ProfileText5_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtIDNumber.GotFocus
        OldValue = txtIDNumber.Text
    End Sub
    Private Sub ProfileText5_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtIDNumber.KeyDown
        RestoreTextOnEscape(txtIDNumber, e)
    End Sub
    Private Sub ProfileText5_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtIDNumber.Leave
        txtIDNumber.Text = "" & NullIfEmpty(txtIDNumber.Text)
        ' The empty check is needed because IsDigitsOnly returns False for "", and without it a
        ' blank ID would raise the message.
        If txtIDNumber.Text <> "" Then
            ' Unlike the Validating handlers, this only shows a message: focus still leaves and
            ' the non-digit text stays in the box.
            If Not IsDigitsOnly(txtIDNumber.Text) Then
                Dim result As MsgBoxResult
                result = MsgBox(A.NumberedStrings.GetString(152407))
            End If
        End If
    End Sub
    Private Sub ProfileText6_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtUserText.GotFocus
        OldValue = txtUserText.Text
    End Sub
    Private Sub ProfileText6_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtUserText.KeyDown
        RestoreTextOnEscape(txtUserText, e)
    End Sub
    Private Sub ProfileText6_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtUserText.Leave
        txtUserText.Text = "" & NullIfEmpty(txtUserText.Text)
    End Sub
#Region "Validating"
    ''' <summary>
    ''' Validated fires only after a Validating pass that was not cancelled, so it clears an error
    ''' left by an earlier failed attempt.
    ''' </summary>
    Private Sub Phone1_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles cbbe464355e6451e56a27b21d08b83a25.Validated
        ErrorProviderProfile.SetError(cbbe464355e6451e56a27b21d08b83a25, "")
    End Sub
    Private Sub Phone1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cbbe464355e6451e56a27b21d08b83a25.Validating
        ' Blank or all-space text is accepted, so a phone number is optional. Otherwise the text
        ' must be exactly 10 characters and IsNumeric: "5551234567" passes, while "555123456" (9
        ' characters) and "555-123-4567" (12 characters) fail.
        If Trim(cbbe464355e6451e56a27b21d08b83a25.Text) <> "" Then
            If Len(cbbe464355e6451e56a27b21d08b83a25.Text) <> 10 _
                Or Not IsNumeric(cbbe464355e6451e56a27b21d08b83a25.Text) Then
                ' Cancelling keeps focus in the box, and SelectAll makes the next keystroke
                ' replace the rejected text.
                e.Cancel = True
                cbbe464355e6451e56a27b21d08b83a25.SelectAll()
                ErrorProviderProfile.SetError(cbbe464355e6451e56a27b21d08b83a25, A.NumberedStrings.GetString(106943))
            End If
        End If
    End Sub
    Private Sub Phone2_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles cf4912f7d48cf0f78323e603b386bb7e6.Validated
        ErrorProviderProfile.SetError(cf4912f7d48cf0f78323e603b386bb7e6, "")
    End Sub
    ''' <summary>
    ''' Applies the same 10-character numeric rule and the same error text as Phone1_Validating, for
    ''' this box.
    ''' </summary>
    Private Sub Phone2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cf4912f7d48cf0f78323e603b386bb7e6.Validating
        If Trim(cf4912f7d48cf0f78323e603b386bb7e6.Text) <> "" Then
            If Len(cf4912f7d48cf0f78323e603b386bb7e6.Text) <> 10 _
                Or Not IsNumeric(cf4912f7d48cf0f78323e603b386bb7e6.Text) Then
                e.Cancel = True
                cf4912f7d48cf0f78323e603b386bb7e6.SelectAll()
                ErrorProviderProfile.SetError(cf4912f7d48cf0f78323e603b386bb7e6, A.NumberedStrings.GetString(106943))
            End If
        End If
    End Sub
    Private Sub Phone3_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles c233723b2bdfca0a3a3d1d0cf7385d86f.Validated
        ErrorProviderProfile.SetError(c233723b2bdfca0a3a3d1d0cf7385d86f, "")
    End Sub
    Private Sub Phone3_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles c233723b2bdfca0a3a3d1d0cf7385d86f.Validating
        If Trim(c233723b2bdfca0a3a3d1d0cf7385d86f.Text) <> "" Then
            If Len(c233723b2bdfca0a3a3d1d0cf7385d86f.Text) <> 10 _
                Or Not IsNumeric(c233723b2bdfca0a3a3d1d0cf7385d86f.Text) Then
                e.Cancel = True
                c233723b2bdfca0a3a3d1d0cf7385d86f.SelectAll()
                ErrorProviderProfile.SetError(c233723b2bdfca0a3a3d1d0cf7385d86f, A.NumberedStrings.GetString(106943))
            End If
        End If
    End Sub
    Private Sub Phone4_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles ce38624b37cdb6ec5a8ff4e2139b8b35f.Validated
        ErrorProviderProfile.SetError(ce38624b37cdb6ec5a8ff4e2139b8b35f, "")
    End Sub
    Private Sub Phone4_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ce38624b37cdb6ec5a8ff4e2139b8b35f.Validating
        If Trim(ce38624b37cdb6ec5a8ff4e2139b8b35f.Text) <> "" Then
            If Len(ce38624b37cdb6ec5a8ff4e2139b8b35f.Text) <> 10 _
                Or Not IsNumeric(ce38624b37cdb6ec5a8ff4e2139b8b35f.Text) Then
                e.Cancel = True
                ce38624b37cdb6ec5a8ff4e2139b8b35f.SelectAll()
                ErrorProviderProfile.SetError(ce38624b37cdb6ec5a8ff4e2139b8b35f, A.NumberedStrings.GetString(106943))
            End If
        End If
    End Sub
    Private Sub Phone5_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles c636045057bdf995133fff3634ca91d80.Validated
        ErrorProviderProfile.SetError(c636045057bdf995133fff3634ca91d80, "")
    End Sub
    Private Sub Phone5_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles c636045057bdf995133fff3634ca91d80.Validating
        If Trim(c636045057bdf995133fff3634ca91d80.Text) <> "" Then
            If Len(c636045057bdf995133fff3634ca91d80.Text) <> 10 _
                Or Not IsNumeric(c636045057bdf995133fff3634ca91d80.Text) Then
                e.Cancel = True
                c636045057bdf995133fff3634ca91d80.SelectAll()
                ErrorProviderProfile.SetError(c636045057bdf995133fff3634ca91d80, A.NumberedStrings.GetString(106943))
            End If
        End If
    End Sub
#End Region
    Private Sub CityCombo_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles c06abaa8602996480fbfe77fabeaaa8ea.GotFocus
        ' OldValue holds text, so the index is stored as a string; with nothing selected it
        ' becomes "-1".
        OldValue = CStr(c06abaa8602996480fbfe77fabeaaa8ea.SelectedIndex)
    End Sub
    Private Sub CityCombo_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles c06abaa8602996480fbfe77fabeaaa8ea.KeyDown
        RestoreIndexOnEscape(c06abaa8602996480fbfe77fabeaaa8ea, e)
    End Sub
    Private Sub Phone1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cbbe464355e6451e56a27b21d08b83a25.KeyDown
        RestoreTextOnEscape(cbbe464355e6451e56a27b21d08b83a25, e)
    End Sub
    Private Sub Phone2_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cf4912f7d48cf0f78323e603b386bb7e6.KeyDown
        RestoreTextOnEscape(cf4912f7d48cf0f78323e603b386bb7e6, e)
    End Sub
    Private Sub Phone3_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles c233723b2bdfca0a3a3d1d0cf7385d86f.KeyDown
        RestoreTextOnEscape(c233723b2bdfca0a3a3d1d0cf7385d86f, e)
    End Sub
    Private Sub Phone4_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles ce38624b37cdb6ec5a8ff4e2139b8b35f.KeyDown
        RestoreTextOnEscape(ce38624b37cdb6ec5a8ff4e2139b8b35f, e)
    End Sub
    Private Sub Phone5_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles c636045057bdf995133fff3634ca91d80.KeyDown
        RestoreTextOnEscape(c636045057bdf995133fff3634ca91d80, e)
    End Sub
    Private Sub ZipText_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles cbb39bf5d13ec75bef7990bd4e6f3d73d.GotFocus
        OldValue = cbb39bf5d13ec75bef7990bd4e6f3d73d.Text
    End Sub
    Private Sub ZipText_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cbb39bf5d13ec75bef7990bd4e6f3d73d.KeyDown
        RestoreTextOnEscape(cbb39bf5d13ec75bef7990bd4e6f3d73d, e)
        ' Enter runs the lookup without leaving the box. RestoreTextOnEscape runs first, so Escape
        ' reverts the text and Enter queries with whatever text is now in the box. KeyEventArgs
        ' derives from EventArgs, so it can be passed straight to ZipText_Leave.
        If e.KeyCode = Keys.Enter Then ZipText_Leave(sender, e)
    End Sub
    Private Sub ZipText_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles cbb39bf5d13ec75bef7990bd4e6f3d73d.Leave
        ' A blank zip empties both dependent controls and skips the query entirely.
        If Trim(cbb39bf5d13ec75bef7990bd4e6f3d73d.Text) = "" Then
            c06abaa8602996480fbfe77fabeaaa8ea.Items.Clear() : c1a0e2e7c6f57544ea0ae6e6fd220c05e.Text = ""
            Exit Sub
        End If
        ' Clearing before the query means items from a previous zip never remain, even when the
        ' query then fails or returns nothing.
        c06abaa8602996480fbfe77fabeaaa8ea.Items.Clear()
        Dim sql As String
        sql = A.NumberedStrings.GetString(53349)
        Try
            Dim command = New SqlClient.SqlCommand(sql, gConnection)
            command.Parameters.AddWithValue(A.NumberedStrings.GetString(53390), cbb39bf5d13ec75bef7990bd4e6f3d73d.Text)
            command.CommandType = CommandType.StoredProcedure
            ' The connection is opened only when it is closed, but it is closed unconditionally
            ' after the Try block, so every lookup ends with gConnection closed.
            If gConnection.State = ConnectionState.Closed Then command.Connection.Open()
            Dim reader As SqlClient.SqlDataReader
            reader = command.ExecuteReader
            ' Each row adds its column 7 value to the combo, while column 3 is overwritten on
            ' every row, so the last row's value is the one left showing. With zero rows the combo
            ' stays empty. The ordinals depend on the column order the stored procedure returns.
            While reader.Read()
                c06abaa8602996480fbfe77fabeaaa8ea.Items.Add("" + reader.GetValue(7))
                c1a0e2e7c6f57544ea0ae6e6fd220c05e.Text = "" + reader.GetValue(3)
            End While
            reader.Close()
        Catch ex As Exception
            ' Any exception from opening, executing or reading is passed on with the form, the
            ' stack trace and the message, and the handler then still reaches the close below.
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        gConnection.Close()
    End Sub
    Private Sub ZipText_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles cbb39bf5d13ec75bef7990bd4e6f3d73d.Validated
        ErrorProviderProfile.SetError(cbb39bf5d13ec75bef7990bd4e6f3d73d, "")
    End Sub
    Private Sub ZipText_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cbb39bf5d13ec75bef7990bd4e6f3d73d.Validating
        ' The zip rule checks only that the text is digits, with no length check: "12345" and
        ' "123456789" pass, while "12345-6789" fails on the hyphen.
        If Trim(cbb39bf5d13ec75bef7990bd4e6f3d73d.Text) <> "" Then
            If Not IsDigitsOnly(cbb39bf5d13ec75bef7990bd4e6f3d73d.Text) Then
                e.Cancel = True
                cbb39bf5d13ec75bef7990bd4e6f3d73d.SelectAll()
                ErrorProviderProfile.SetError(cbb39bf5d13ec75bef7990bd4e6f3d73d, A.NumberedStrings.GetString(53407))
            End If
        End If
    End Sub
#End Region
    Private Sub OpenDialogButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnZipCodes.Click
        Dim result As DialogResult
        ' ShowDialog blocks until the default My.Forms instance of frmZipCodes closes.
        result = My.Forms.frmZipCodes.ShowDialog()
    End Sub

    ''' <summary>
    ''' The value &lt;&gt; "" test matters because All over an empty string returns True.
    ''' Char.IsDigit accepts any Unicode decimal digit, not only ASCII 0-9.
    ''' </summary>
    Private Function IsDigitsOnly(ByVal value As String) As Boolean
        Return value <> "" AndAlso value.All(AddressOf Char.IsDigit)
    End Function

    ''' <summary>
    ''' A full box moves on to the location list, as the masked boxes before it do.
    ''' </summary>
    Private Sub ProfileText5_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtIDNumber.TextChanged
        ' TextLength reaches MaxLength whether the text is typed, pasted or set in code, so any of
        ' these moves focus.
        If txtIDNumber.TextLength = txtIDNumber.MaxLength Then clbProviderLocations.Focus()
    End Sub

    Private Sub LocationList_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles clbProviderLocations.LostFocus
        ' ClearSelected removes only the highlight; the items' checked states are left as they
        ' are.
        clbProviderLocations.ClearSelected()
    End Sub
End Class
