' Handles the user form's input behaviour and two database lookups. Text boxes trim their text on
' leaving and pass Escape key presses to RestoreTextOnEscape. The office, cell, house, fax and
' pager boxes accept either blank text or a 10-character numeric value. The licence-area combo box
' validates its text as a date and, on leaving or Enter, loads registered names and a licence
' number through a stored procedure. GetLoggedInUsers fills a grid with login and logout times
' from another procedure, and both database paths share the connection gConnection, opening it
' when needed and closing it afterwards.
Imports DevExpress.XtraGrid
Imports System.Data
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Base

Partial Public Class frmUsers
    Inherits System.Windows.Forms.Form

    ' The licence and logged-in user procedures' names, parameter and result columns are not in
    ' the source.
    Private Const CommandLoadName As String = ""
    ''' <summary>
    ''' Name of the only parameter the name lookup sends; cboAreaLicence_Leave binds the combo box's
    ''' text to it.
    ''' </summary>
    Private Const paramStateAuthID As String = "@StateAuthID"
    Private Const LoggedInUsers As String = ""
    ''' <summary>
    ''' DataTable name used both when GetLoggedInUsers fills the DataSet and when it reads the table
    ''' back, so the two uses must stay identical.
    ''' </summary>
    Private Const table As String = "LoggedInUsers"
    ''' <summary>
    ''' Grid column names that GetLoggedInUsers sizes and centres; each must match a column in the
    ''' logged-in-users result, because the grid builds its columns from the bound table.
    ''' </summary>
    Private Const dblAut As String = "dblAut"
    Private Const DateLoggedIN As String = "DateLoggedIN"
    Private Const TimeLoggedIn As String = "TimeLoggedIn"
    Private Const TimeLoggedOut As String = "TimeLoggedOut"

    ''' <summary>
    ''' Removes leading and trailing spaces, so the Leave handlers turn "  Smith " into "Smith"; it
    ''' is applied to the password boxes too, so spaces around a password are dropped.
    ''' </summary>
    Private Function FormatText(ByVal value As String) As String
        Return Trim(value)
    End Function

    ''' <summary>
    ''' True when the text is a date.
    ''' </summary>
    Private Function checarData(ByVal value As String) As Boolean
        Return IsDate(value)
    End Function

    ''' <summary>
    ''' Selects the list's item shown as the text given, else the one at the index given.
    ''' </summary>
    Private Sub SetComboBoxValue(ByVal cbo As ComboBox, ByVal strText As String, ByVal intIndex As Integer)
        ' FindStringExact returns -1 when no item's text matches, ignoring case.
        Dim i As Integer = cbo.FindStringExact(strText)
        ' The fallback is used only when intIndex is below the item count; otherwise i stays -1
        ' and the selection is cleared. Example: with items A and B, text "C" and index 1 selects
        ' B, while index 5 leaves nothing selected. An index below -1 with no match makes the
        ' SelectedIndex assignment throw.
        If i < 0 AndAlso intIndex < cbo.Items.Count Then i = intIndex
        cbo.SelectedIndex = i
    End Sub

    Private Sub txtFirstName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFirstName.KeyDown
        RestoreTextOnEscape(txtFirstName, e)
    End Sub

    Private Sub txtFirstName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFirstName.Leave
        txtFirstName.Text = "" & FormatText(txtFirstName.Text)
    End Sub

#Region "Text Boxes"
    '    '**********************************************************************
    '    '* Adiciona foco em caixa de texto 
    Private Sub txtMiddleName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMiddleName.GotFocus
        ' OldValue is one field shared by every control here, so it holds only the value of the
        ' control focused most recently; the middle name, password, confirm and report-head boxes
        ' record it without selecting their text.
        OldValue = txtMiddleName.Text
    End Sub
    Private Sub txtLastName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLastName.GotFocus
        ' Selecting all lets typing replace the whole field at once.
        txtLastName.SelectAll()
        OldValue = txtLastName.Text
    End Sub
    Private Sub txtName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.GotFocus
        txtName.SelectAll()
        OldValue = txtName.Text
    End Sub
    Private Sub txtPassword_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Password.GotFocus
        OldValue = txt_Password.Text
    End Sub
    Private Sub txtConfirmPwd_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConfirmPwd.GotFocus
        OldValue = txtConfirmPwd.Text
    End Sub
    Private Sub txtReportHead_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReportHead.GotFocus
        OldValue = txtReportHead.Text
    End Sub
    '    '***********************************************************************
    Private Sub txtName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyDown
        RestoreTextOnEscape(txtName, e)
    End Sub
    Private Sub txtMiddleName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMiddleName.KeyDown
        RestoreTextOnEscape(txtMiddleName, e)
    End Sub
    Private Sub txtLastName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLastName.KeyDown
        RestoreTextOnEscape(txtLastName, e)
    End Sub
    Private Sub txtPassword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Password.KeyDown
        RestoreTextOnEscape(txt_Password, e)
    End Sub
    Private Sub txtConfirmPwd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtConfirmPwd.KeyDown
        RestoreTextOnEscape(txtConfirmPwd, e)
    End Sub
    Private Sub txtReportHead_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtReportHead.KeyDown
        RestoreTextOnEscape(txtReportHead, e)
    End Sub
    Private Sub txtMiddleName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMiddleName.Leave
        txtMiddleName.Text = "" & FormatText(txtMiddleName.Text)
    End Sub
    Private Sub txtLastName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLastName.Leave
        txtLastName.Text = "" & FormatText(txtLastName.Text)
    End Sub
    Private Sub txtName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.Leave
        txtName.Text = "" & FormatText(txtName.Text)
    End Sub
    Private Sub txtPassword_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Password.Leave
        txt_Password.Text = "" & FormatText(txt_Password.Text)
    End Sub
    Private Sub txtConfirmPwd_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConfirmPwd.Leave
        txtConfirmPwd.Text = "" & FormatText(txtConfirmPwd.Text)
    End Sub
    Private Sub txtReportHead_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReportHead.Leave
        txtReportHead.Text = "" & FormatText(txtReportHead.Text)
    End Sub
#End Region

    '************************************************************************
    '* Cidade valida
    Private Sub txtCity_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCity.Leave
        txtCity.Text = "" & FormatText(txtCity.Text)
    End Sub

    ''' <summary>
    ''' Blank or whitespace-only text passes with no error, so the field is optional; otherwise
    ''' exactly 10 characters that IsNumeric accepts are required: "5551234567" passes,
    ''' "555-123-4567" (12 characters) fails. Validated fires only when this handler does not
    ''' cancel, which is when the error gets cleared.
    ''' </summary>
    Private Sub txtWorkPhone_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtOfficePhone.Validating
        If Trim(txtOfficePhone.Text) = "" Then
        Else
            If Len(txtOfficePhone.Text) <> 10 Or Not IsNumeric(txtOfficePhone.Text) Then
                ' Cancelling keeps focus in the box, so the error set below stays until a valid
                ' value is entered; the cell, house, fax and pager boxes repeat the same rule.
                e.Cancel = True
                txtOfficePhone.SelectAll()
                ErrorProvider1.SetError(txtOfficePhone, "$Name_1")
            End If
        End If
    End Sub
    Private Sub txtWorkPhone_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOfficePhone.Validated
        ' all validation is ok, so clear the error
        ErrorProvider1.SetError(txtOfficePhone, "")
    End Sub

    Private Sub txtCellPhone_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCPhone.Validated
        ' all validation is ok, so clear the error
        ErrorProvider1.SetError(txtCPhone, "")
    End Sub
    Private Sub txtCellPhone_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCPhone.Validating
        If Trim(txtCPhone.Text) = "" Then
        Else
            If Len(txtCPhone.Text) <> 10 Or Not IsNumeric(txtCPhone.Text) Then
                e.Cancel = True
                txtCPhone.SelectAll()
                ErrorProvider1.SetError(txtCPhone, "$Name_1")
            End If
        End If
    End Sub
    Private Sub txtHousePhone_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHPhone.Validated
        ' all validation is ok, so clear the error
        ErrorProvider1.SetError(txtHPhone, "")
    End Sub
    Private Sub txtHousePhone_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtHPhone.Validating
        If Trim(txtHPhone.Text) = "" Then
        Else
            If Len(txtHPhone.Text) <> 10 Or Not IsNumeric(txtHPhone.Text) Then
                e.Cancel = True
                txtHPhone.SelectAll()
                ErrorProvider1.SetError(txtHPhone, "$Name_1")
            End If
        End If
    End Sub

    Private Sub txtFax_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFax.Validated
        ' all validation is ok, so clear the error
        ErrorProvider1.SetError(txtFax, "")
    End Sub

    Private Sub txtFax_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtFax.Validating
        If Trim(txtFax.Text) = "" Then
        Else
            If Len(txtFax.Text) <> 10 Or Not IsNumeric(txtFax.Text) Then
                e.Cancel = True
                txtFax.SelectAll()
                ErrorProvider1.SetError(txtFax, "$Name_1")
            End If
        End If
    End Sub
    Private Sub txtPager_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPager.Validated
        ' all validation is ok, so clear the error
        ErrorProvider1.SetError(txtPager, "")
    End Sub

    Private Sub txtPager_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPager.Validating
        If Trim(txtPager.Text) = "" Then
        Else
            If Len(txtPager.Text) <> 10 Or Not IsNumeric(txtPager.Text) Then
                e.Cancel = True
                txtPager.SelectAll()
                ErrorProvider1.SetError(txtPager, "$Name_1")
            End If
        End If
    End Sub

    Private Sub cboRegisteredName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboRegisteredName.GotFocus
        ' For this combo box OldValue stores the selected index as text, for example "-1" when
        ' nothing is selected, not the displayed item.
        OldValue = CStr(cboRegisteredName.SelectedIndex)
    End Sub

    Private Sub cboRegisteredName_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboRegisteredName.KeyDown
        RestoreIndexOnEscape(cboRegisteredName, e)
    End Sub

    Private Sub txtFax_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFax.KeyDown
        RestoreTextOnEscape(txtFax, e)
    End Sub

    Private Sub txtWorkPhone_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtOfficePhone.KeyDown
        RestoreTextOnEscape(txtOfficePhone, e)
    End Sub

    Private Sub txtHousePhone_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHPhone.KeyDown
        RestoreTextOnEscape(txtHPhone, e)
    End Sub

    Private Sub txtPager_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPager.KeyDown
        RestoreTextOnEscape(txtPager, e)
    End Sub

    Private Sub txtCellPhone_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCPhone.KeyDown
        RestoreTextOnEscape(txtCPhone, e)
    End Sub

    Private Sub cboAreaLicence_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboAreaLicence.KeyDown
        ' Enter runs the same lookup as leaving the box, so names can be reloaded without moving
        ' focus; KeyEventArgs is an EventArgs, so it passes straight through.
        If e.KeyCode = Keys.Enter Then
            cboAreaLicence_Leave(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' WinForms raises Leave before Validating, so this lookup runs even when the text later fails
    ''' the date check.
    ''' </summary>
    Private Sub cboAreaLicence_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAreaLicence.Leave
        ' Clearing first means a failed or empty lookup shows no names left from the previous
        ' area.
        cboRegisteredName.Items.Clear()
        Dim sel As String
        Dim myreader As SqlDataReader
        sel = CommandLoadName
        Try
            Dim cmd As New SqlCommand(sel, gConnection)
            ' The combo box's text is sent as it stands, without trimming.
            Dim para As SqlParameter = cmd.Parameters.AddWithValue(paramStateAuthID, cboAreaLicence.Text)
            cmd.CommandType = CommandType.StoredProcedure
            ' Opens only when the state is Closed; any other state is used as is.
            If gConnection.State = ConnectionState.Closed Then cmd.Connection.Open()
            myreader = cmd.ExecuteReader
            ' Each row adds its column 7 value to the name list, while txtLicence is overwritten
            ' on every pass, so after three rows it shows the third row's column 3; with no rows
            ' it keeps its previous text.
            Do While myreader.Read = True
                Me.cboRegisteredName.Items.Add("" + myreader.GetValue(7))
                Me.txtLicence.Text = "" + myreader.GetValue(3)
            Loop
            myreader.Close()
        Catch ex As Exception
            ' Errors from the query or the reading are passed to CreateErrorEMailMessage with the
            ' form, stack trace and message, and the form keeps running.
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        ' This closes the shared connection on every path, even when it was already open before
        ' this call, so callers cannot expect gConnection to stay open afterwards.
        gConnection.Close()
    End Sub

    Private Sub cboAreaLicence_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cboAreaLicence.Validating
        ' Same optional-field pattern as the phone boxes: blank passes, and any other text must be
        ' recognised by IsDate through checarData, under the current culture's date rules.
        If Trim(cboAreaLicence.Text) = "" Then
        Else
            If Not checarData(cboAreaLicence.Text) Then
                e.Cancel = True
                cboAreaLicence.SelectAll()
                ErrorProvider1.SetError(cboAreaLicence, "$Name_2")
            End If
        End If
    End Sub


    Private Sub cboAreaLicence_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAreaLicence.Validated
        ' all validation is ok, so clear the error
        ErrorProvider1.SetError(cboAreaLicence, "")
    End Sub
    Private Sub btnOpenConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenConfig.Click
        ' The default instance of frmOptions is shown modally, so this form waits until it closes.
        My.Forms.frmOptions.ShowDialog()
    End Sub
    ''' <summary>
    ''' Loads the login history into gridUserLogout, then sizes and centres its columns.
    ''' </summary>
    Sub GetLoggedInUsers()
        'Check when user logged in and log out. That can help in case someone delegates something
        'wrong.
        Dim dt As New DataTable
        Dim ds As New DataSet
        Dim da As New SqlDataAdapter
        Dim sel As String = LoggedInUsers
        ' Removing the view's columns lets the grid rebuild them from the new DataTable, so the
        ' formatting below applies to freshly created columns.
        gvUserLogout.Columns.Clear()
        dt.Clear()
        ds.Clear()
        Try
            ' Opens the shared connection unless it is already open; it is closed right after Fill
            ' because the DataSet keeps the rows without needing the connection.
            If gConnection.State <> ConnectionState.Open Then gConnection.Open()
            da.SelectCommand = New SqlCommand(sel, gConnection)
            da.SelectCommand.CommandType = CommandType.StoredProcedure
            Dim num As Integer = da.Fill(ds, table)
            da.Dispose()
            gConnection.Close()
            ' Reads back the table that Fill created under the name in the table constant.
            dt = ds.Tables(table)
            gridUserLogout.DataSource = dt
            ' Columns are looked up by the name constants, so if the result lacks one of these
            ' columns, this step fails and control goes to the catch block.
            Me.gvUserLogout.Columns(dblAut).Width = 140
            Me.gvUserLogout.Columns(DateLoggedIN).Width = 179
            ' Both the cell text and the header text of the login and logout time columns are
            ' centred.
            Me.gvUserLogout.Columns(TimeLoggedIn).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            Me.gvUserLogout.Columns(TimeLoggedOut).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            Me.gvUserLogout.Columns(TimeLoggedIn).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            Me.gvUserLogout.Columns(TimeLoggedOut).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Catch ex As Exception
            ' Closing here as well covers a failure after the open but before the close inside the
            ' Try block.
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub
End Class
