' Manages a location-editing form: looking up a name fills the letterhead list and address, and
' the save button writes the chosen gauge group's settings and then refreshes the main form's
' location list. Focus handlers store the pre-edit value in the shared OldValue so Escape can
' restore it. All database work shares gConnection, opening it only when closed and closing it
' afterward. Saving runs confirmations, then a field check, then update_tbl_system, then
' SaveLocationInfo, then rebuilds the lists.
Imports System.Data.SqlClient
Imports Platinum.EX_CODE_HANDLER
Imports Platinum.Classes
Imports Platinum.SYLEDOR

Partial Public Class frmLocations
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtAdditionalRate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtBaseRate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents cboLetterhead As System.Windows.Forms.ComboBox
    Friend WithEvents txtContact As System.Windows.Forms.TextBox
    Friend WithEvents cboGaugeGroup As System.Windows.Forms.ComboBox
    ' No customer search form stands in the program, so the dialog opens empty.
    Private searchWindow As New Form

    ''' <summary>
    ''' OldValue holds an index here but text in txtName_GotFocus, so it is only meaningful for the
    ''' control that last took focus.
    ''' </summary>
    Private Sub cboLetterhead_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLetterhead.GotFocus
        OldValue = cboLetterhead.SelectedIndex
    End Sub

    Private Sub cboLetterhead_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboLetterhead.KeyDown
        RestoreIndexOnEscape(cboLetterhead, e)
    End Sub

    Private Sub txtBaseRate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBaseRate.KeyDown
        RestoreTextOnEscape(txtBaseRate, e)
    End Sub

    Private Sub txtAdditionalRate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAdditionalRate.KeyDown
        RestoreTextOnEscape(txtAdditionalRate, e)
    End Sub

    Private Sub txtName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.GotFocus
        OldValue = txtName.Text
    End Sub

    Private Sub txtName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyDown
        RestoreTextOnEscape(txtName, e)
        ' Enter runs the same lookup as leaving the box, so it runs again when focus later leaves.
        If e.KeyCode = Keys.Enter Then
            txtName_Leave(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Calls a stored procedure with the typed name as its one parameter. Each row adds column 7 to
    ''' the letterhead list, while the address is overwritten per row, so the last row's column 3
    ''' remains. Prepending "" turns each value into a string. The close after the Try runs on
    ''' success and on failure.
    ''' </summary>
    Private Sub txtName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.Leave
        cboLetterhead.Items.Clear()
        Dim line As SqlDataReader
        Dim sql = Rs(53349)
        Dim comma As SqlCommand
        Try
            comma = New SqlCommand(sql, gConnection)
            comma.Parameters.AddWithValue(Rs(53390), txtName.Text)
            comma.CommandType = CommandType.StoredProcedure
            If gConnection.State = ConnectionState.Closed Then
                comma.Connection.Open()
            End If
            line = comma.ExecuteReader()
            While line.Read
                cboLetterhead.Items.Add("" + line.GetValue(7))
                txtAddress.Text = "" + line.GetValue(3)
            End While
            line.Close()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        gConnection.Close()
    End Sub

    Private Sub txtName_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.Validated
        ErrorProvider1.SetError(txtName, "")
    End Sub

    ''' <summary>
    ''' Blank or whitespace-only names skip the check. Otherwise the trimmed text must be all
    ''' digits: " 123 " passes, "12a" cancels and keeps focus in the box.
    ''' </summary>
    Private Sub txtName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtName.Validating
        If Not Trim(txtName.Text) = "" Then
            If Validinput_ok(txtName.Text) = False Then
                e.Cancel = True
                txtName.SelectAll()
                ErrorProvider1.SetError(txtName, Rs(53407))
            End If
        End If
    End Sub


    ''' <summary>
    ''' Shows searchWindow modally and discards the dialog result.
    ''' </summary>
    Private Sub cmdSelectCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim dr = searchWindow.ShowDialog
    End Sub

    Private Sub cmdsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOKSub.Click
        Dim loc_id As Int64
        Dim location_to_be_saved As String
        Dim msg As String
        ' A gauge group whose text matches Rs(60093) only gets a warning, and nothing is saved.
        If cboGaugeGroup.Text = Rs(60093) = True Then
            Dim dr = MsgBox(Rs(109416), MsgBoxStyle.Exclamation, Rs(42007))
        Else
            Dim dr = MsgBox(Rs(109471), MsgBoxStyle.YesNo, Rs(75144))
            If dr = vbNo Then
                Exit Sub
            End If
            msg = Rs(113053)
            dr = MsgBox(msg, MsgBoxStyle.YesNo, Rs(75144))
            If dr = vbNo Then
                Exit Sub
            End If


            ' Both name and contact must be non-blank. Checking this only after both confirmations
            ' means the user answers them first.
            If Not txt_chk() Then
                dr = MsgBox(Rs(113347), MsgBoxStyle.Exclamation, Rs(113533))
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' Both updates read the selected gauge item, so they must run before the combo is
            ' cleared below. With no selection, the cast yields Nothing, and reading Item_Value
            ' fails inside their Try blocks.
            update_tbl_system()
            SaveLocationInfo()

            My.Forms.frmMain.cboLocations.Properties.Items.Clear()
            ' The flag passed to LoadLocations depends on whether AppUsesFacilityID matches
            ' Rs(112051).
            If AppUsesFacilityID = Rs(112051) Then
                My.Forms.frmMain.LoadLocations(True)
            Else
                My.Forms.frmMain.LoadLocations(False)
            End If
            My.Forms.frmMain.cboLocations.SelectedIndex = 0

            ' The rebuilt list starts with an item pairing loc_id, still its default 0, with the
            ' same Rs(60093) text tested above. FillComboBox then appends the rest, and index 0 is
            ' selected.
            cboGaugeGroup.Items.Clear()
            location_to_be_saved = Rs(60093)
            cboGaugeGroup.Items.Add(New Combo_Item(loc_id, location_to_be_saved))
            FillComboBox(cboGaugeGroup, Rs(54198), 0)
            cboGaugeGroup.SelectedIndex = 0

            Dim boo As Boolean = txtContact.Focus()

            Me.Cursor = System.Windows.Forms.Cursors.Default

            FadeMessageBox(Rs(41343))


        End If

    End Sub

    ''' <summary>
    ''' The SQL is two text pieces joined around the selected item's Int64 value, so only digits and
    ''' a possible minus sign come from the form. The connection is closed on both success and
    ''' failure.
    ''' </summary>
    Private Sub update_tbl_system()
        Try
            Dim sqlcommand As SqlCommand
            Dim intLoc As Int64 = CType(cboGaugeGroup.SelectedItem, Combo_Item).Item_Value
            Dim sql = Rs(109530) & intLoc & Rs(68543)
            sqlcommand = New SqlCommand(sql, gConnection)
            If gConnection.State = ConnectionState.Closed Then
                sqlcommand.Connection.Open()
            End If
            sqlcommand.ExecuteNonQuery()
            gConnection.Close()
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as update_tbl_system with different leading text. The affected-row count is
    ''' stored but not read.
    ''' </summary>
    Private Sub SaveLocationInfo()
        Try
            Dim sqlcommand As SqlCommand
            Dim intLoc As Int64 = CType(cboGaugeGroup.SelectedItem, Combo_Item).Item_Value
            Dim updt = Rs(113566) & intLoc & Rs(68543)
            sqlcommand = New SqlCommand(updt, gConnection)
            If gConnection.State = ConnectionState.Closed Then
                sqlcommand.Connection.Open()
            End If
            Dim rst4_updated As Integer = sqlcommand.ExecuteNonQuery()
            gConnection.Close()
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

    Private Sub txtName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.TextChanged

    End Sub

    ''' <summary>
    ''' Char.IsDigit also accepts non-ASCII decimal digits. An all-blank string returns True because
    ''' All on no characters is True.
    ''' </summary>
    Private Function Validinput_ok(ByVal zipCode As String) As Boolean
        Return zipCode.Trim.All(AddressOf Char.IsDigit)
    End Function

    Private Function txt_chk() As Boolean
        Return Trim(txtName.Text) <> "" AndAlso Trim(txtContact.Text) <> ""
    End Function

End Class
