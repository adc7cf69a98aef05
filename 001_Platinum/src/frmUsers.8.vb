Imports DevExpress.XtraGrid
Imports System.Data
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Base

Partial Public Class frmUsers
    Inherits System.Windows.Forms.Form

    Private Sub txtFirstName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFirstName.KeyDown
        PressedKey(txtFirstName, e)
    End Sub

    Private Sub txtFirstName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFirstName.Leave
        ' Concatenating with "" turns a Nothing result into an empty string, so Text is never set
        ' to Nothing.
        txtFirstName.Text = "" & FormatText(txtFirstName.Text)
    End Sub

#Region "Text Boxes"
    '    '**********************************************************************
    '    '* Adiciona foco em caixa de texto 
    Private Sub txtMiddleName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMiddleName.GotFocus
        ' The value is kept when focus arrives, before any edit is made.
        SaveText = txtMiddleName.Text
    End Sub
    Private Sub txtLastName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLastName.GotFocus
        txtLastName.SelectAll()
        SaveText = txtLastName.Text
    End Sub
    Private Sub txtName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.GotFocus
        txtName.SelectAll()
        SaveText = txtName.Text
    End Sub
    Private Sub txtPassword_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPassword.GotFocus
        SaveText = txtPassword.Text
    End Sub
    Private Sub txtConfirmPwd_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConfirmPwd.GotFocus
        SaveText = txtConfirmPwd.Text
    End Sub
    Private Sub txtReportHead_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReportHead.GotFocus
        SaveText = txtReportHead.Text
    End Sub
    '    '***********************************************************************
    Private Sub txtName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyDown
        PressedKey(txtName, e)
    End Sub
    Private Sub txtMiddleName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMiddleName.KeyDown
        PressedKey(txtMiddleName, e)
    End Sub
    Private Sub txtLastName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLastName.KeyDown
        PressedKey(txtLastName, e)
    End Sub
    Private Sub txtPassword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPassword.KeyDown
        PressedKey(txtPassword, e)
    End Sub
    Private Sub txtConfirmPwd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtConfirmPwd.KeyDown
        PressedKey(txtConfirmPwd, e)
    End Sub
    Private Sub txtReportHead_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtReportHead.KeyDown
        PressedKey(txtReportHead, e)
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
    Private Sub txtPassword_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPassword.Leave
        ' Passwords go through the same FormatText as names. The confirm box is treated the same
        ' way so both values are changed alike before they are compared.
        txtPassword.Text = "" & FormatText(txtPassword.Text)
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

    Private Sub txtWorkPhone_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtWorkPhone.Validating
        If Trim(txtWorkPhone.Text) = "" Then
        Else
            ' Len counts the untrimmed text, so spaces count toward the ten. Any ten-character
            ' text that IsNumeric accepts passes, including a sign or a decimal point. Blank or
            ' all-space input skips the check, and Validated then clears the error.
            If Len(txtWorkPhone.Text) <> 10 Or Not IsNumeric(txtWorkPhone.Text) Then
                ' Cancelling keeps focus in the box until the value passes or is cleared.
                e.Cancel = True
                txtWorkPhone.SelectAll()
                ErrorProvider1.SetError(txtWorkPhone, "$Name_1")
            End If
        End If
    End Sub
    Private Sub txtWorkPhone_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWorkPhone.Validated
        ' all validation is ok, so clear the error
        ErrorProvider1.SetError(txtWorkPhone, "")
    End Sub

    Private Sub txtCellPhone_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCellPhone.Validated
        ' all validation is ok, so clear the error
        ErrorProvider1.SetError(txtCellPhone, "")
    End Sub
    Private Sub txtCellPhone_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCellPhone.Validating
        If Trim(txtCellPhone.Text) = "" Then
        Else
            If Len(txtCellPhone.Text) <> 10 Or Not IsNumeric(txtCellPhone.Text) Then
                e.Cancel = True
                txtCellPhone.SelectAll()
                ErrorProvider1.SetError(txtCellPhone, "$Name_1")
            End If
        End If
    End Sub
    Private Sub txtHousePhone_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHousePhone.Validated
        ' all validation is ok, so clear the error
        ErrorProvider1.SetError(txtHousePhone, "")
    End Sub
    Private Sub txtHousePhone_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtHousePhone.Validating
        If Trim(txtHousePhone.Text) = "" Then
        Else
            If Len(txtHousePhone.Text) <> 10 Or Not IsNumeric(txtHousePhone.Text) Then
                e.Cancel = True
                txtHousePhone.SelectAll()
                ErrorProvider1.SetError(txtHousePhone, "$Name_1")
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
        ' This stores the index, not the text, so it is -1 when nothing is selected.
        SaveText = CStr(cboRegisteredName.SelectedIndex)
    End Sub

    Private Sub cboRegisteredName_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboRegisteredName.KeyDown
        PressedCbo(cboRegisteredName, e)
    End Sub

    Private Sub txtFax_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFax.KeyDown
        PressedKey(txtFax, e)
    End Sub

    Private Sub txtWorkPhone_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtWorkPhone.KeyDown
        PressedKey(txtWorkPhone, e)
    End Sub

    Private Sub txtHousePhone_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHousePhone.KeyDown
        PressedKey(txtHousePhone, e)
    End Sub

    Private Sub txtPager_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPager.KeyDown
        PressedKey(txtPager, e)
    End Sub

    Private Sub txtCellPhone_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCellPhone.KeyDown
        PressedKey(txtCellPhone, e)
    End Sub

    Private Sub cboAreaLicence_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboAreaLicence.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter runs the same lookup without moving focus. The lookup runs again when focus
            ' actually leaves, so the list is loaded twice in that case.
            cboAreaLicence_Leave(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Leave fires before Validating, so this lookup runs on text that checarData has not yet
    ''' accepted. The list is cleared first so repeated runs do not add duplicates, and it stays
    ''' empty if the query fails.
    ''' </summary>
    Private Sub cboAreaLicence_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAreaLicence.Leave
        cboRegisteredName.Items.Clear()
        Dim sel As String
        Dim myreader As SqlDataReader
        sel = CommandLoadName
        Try
            Dim cmd As New SqlCommand(sel, ConexDB)
            Dim para As SqlParameter = cmd.Parameters.AddWithValue(paramStateAuthID, cboAreaLicence.Text)
            cmd.CommandType = CommandType.StoredProcedure
            ' The connection is opened only when it is Closed. A connection in any other state is
            ' used as it is.
            If ConexDB.State = ConnectionState.Closed Then cmd.Connection.Open()
            myreader = cmd.ExecuteReader
            Do While myreader.Read = True
                ' Columns are read by ordinal (7 for the name, 3 for the licence), so reordering
                ' the procedure's result columns breaks this silently.
                Me.cboRegisteredName.Items.Add("" + myreader.GetValue(7))
                ' This is overwritten on every row, so the licence from the last row is what
                ' remains. If no rows come back, the box keeps its previous text.
                Me.txtLicence.Text = "" + myreader.GetValue(3)
            Loop
            myreader.Close()
        Catch ex As Exception
            ShowErrors(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        ' This closes the shared connection on every path, even when it was already open before
        ' this call, so callers cannot expect ConexDB to stay open afterwards.
        ConexDB.Close()
    End Sub

    Private Sub cboAreaLicence_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cboAreaLicence.Validating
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
        ' This opens the dialog modally and blocks this form until it is closed.
        frmConfigUser.ShowDialog()
    End Sub
    Sub GetLoggedInUsers()
        'Check when user logged in and log out. That can help in case someone delegates something
        'wrong.
        Dim dt As New DataTable
        Dim ds As New DataSet
        Dim da As New SqlDataAdapter
        Dim sel As String = LoggedInUsers
        ' Old columns are removed so the grid builds new ones from the returned table. The lines
        ' below look those columns up by field name, so each name must exist in the result or the
        ' error goes to the Catch.
        GridView5.Columns.Clear()
        dt.Clear()
        ds.Clear()
        Try
            If ConexDB.State <> ConnectionState.Open Then ConexDB.Open()
            da.SelectCommand = New SqlCommand(sel, ConexDB)
            da.SelectCommand.CommandType = CommandType.StoredProcedure
            Dim num As Integer = da.Fill(ds, table)
            da.Dispose()
            ' The connection can close before binding because the DataTable holds its rows without
            ' a connection.
            ConexDB.Close()
            dt = ds.Tables(table)
            GridControl1.DataSource = dt
            Me.GridView5.Columns(dblAut).Width = 140
            Me.GridView5.Columns(DateLoggedIN).Width = 179
            Me.GridView5.Columns(TimeLoggedIn).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            Me.GridView5.Columns(TimeLoggedOut).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            Me.GridView5.Columns(TimeLoggedIn).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            Me.GridView5.Columns(TimeLoggedOut).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Catch ex As Exception
            ' The connection is closed here too, so a failed fill does not leave it open.
            ConexDB.Close()
            ShowErrors(Me, ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub
End Class
