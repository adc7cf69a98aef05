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

    Private Sub cboLetterhead_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLetterhead.GotFocus
        Location_New = cboLetterhead.SelectedIndex
    End Sub

    Private Sub cboLetterhead_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboLetterhead.KeyDown
        cbo_down_key_handler(cboLetterhead, e)
    End Sub

    Private Sub txtBaseRate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBaseRate.KeyDown
        down_key_handler(txtBaseRate, e)
    End Sub

    Private Sub txtAdditionalRate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAdditionalRate.KeyDown
        down_key_handler(txtAdditionalRate, e)
    End Sub

    Private Sub txtName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.GotFocus
        Location_New = txtName.Text
    End Sub

    Private Sub txtName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyDown
        down_key_handler(txtName, e)
        ' Enter runs the same lookup as leaving the field. The Leave handler still runs again when
        ' focus actually moves.
        If e.KeyCode = Keys.Enter Then
            txtName_Leave(sender, e)
        End If
    End Sub

    Private Sub txtName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.Leave
        ' Clearing first keeps repeated lookups from appending duplicates. When no rows match, the
        ' list stays empty and the address keeps its previous text.
        cboLetterhead.Items.Clear()
        Dim line As SqlDataReader
        Dim sql = Rs(53349)
        Dim comma As SqlCommand
        Try
            comma = New SqlCommand(sql, cnn)
            comma.Parameters.AddWithValue(Rs(53390), txtName.Text)
            comma.CommandType = CommandType.StoredProcedure
            If cnn.State = ConnectionState.Closed Then
                comma.Connection.Open()
            End If
            line = comma.ExecuteReader()
            ' Every row adds one letterhead choice, but the address is overwritten each time, so
            ' the last row's address is the one left.
            While line.Read
                cboLetterhead.Items.Add("" + line.GetValue(7))
                txtAddress.Text = "" + line.GetValue(3)
            End While
            line.Close()
        Catch ex As Exception
            errmsg(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        ' This runs after the Catch as well, so the connection is closed even when the lookup
        ' fails.
        cnn.Close()
    End Sub

    Private Sub txtName_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.Validated
        ErrorProvider1.SetError(txtName, "")
    End Sub

    Private Sub txtName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtName.Validating
        ' A blank name is not checked, so the field can be left empty. An invalid name cancels
        ' validation and keeps focus, and the text is selected so typing replaces it.
        If Not Trim(txtName.Text) = "" Then
            If Validinput_ok(txtName.Text) = False Then
                e.Cancel = True
                txtName.SelectAll()
                ErrorProvider1.SetError(txtName, Rs(53407))
            End If
        End If
    End Sub


    Private Sub cmdSelectCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectCustomer.Click
        Dim dr = searchWindow.ShowDialog
    End Sub

    Private Sub cmdsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim loc_id As Int64
        Dim location_to_be_saved As String
        Dim msg As String
        ' When the group text equals this value, only a warning is shown and nothing is saved.
        If cboGaugeGroup.Text = Rs(60093) = True Then
            Dim dr = MsgBox(Rs(109416), MsgBoxStyle.Exclamation, Rs(42007))
        Else
            ' Either of the two Yes/No prompts answered No leaves before anything is checked or
            ' written.
            Dim dr = MsgBox(Rs(109471), MsgBoxStyle.YesNo, Rs(75144))
            If dr = vbNo Then
                Exit Sub
            End If
            msg = Rs(113053)
            dr = MsgBox(msg, MsgBoxStyle.YesNo, Rs(75144))
            If dr = vbNo Then
                Exit Sub
            End If


            ' Required fields are checked only after both confirmations and before any database
            ' change.
            If Not txt_chk() Then
                dr = MsgBox(Rs(113347), MsgBoxStyle.Exclamation, Rs(113533))
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' Each of these calls catches and reports its own error, so a failure in one does not
            ' stop the other, the list refresh or the closing message.
            update_tbl_system()
            SaveLocationInfo()

            frmInfo.cboLocation.Properties.Items.Clear()
            If Locationid = Rs(112051) Then
                frmInfo.LoadLocations(True)
            Else
                frmInfo.LoadLocations(False)
            End If
            frmInfo.cboLocation.SelectedIndex = 0

            cboGaugeGroup.Items.Clear()
            location_to_be_saved = Rs(60093)
            cboGaugeGroup.Items.Add(New ComboItem(loc_id, location_to_be_saved))
            cboSetItem(cboGaugeGroup, Rs(54198), 0)
            cboGaugeGroup.SelectedIndex = 0

            Dim boo As Boolean = txtContact.Focus()

            Me.Cursor = System.Windows.Forms.Cursors.Default

            errmsg1(Rs(41343))


        End If

    End Sub

    Private Sub update_tbl_system()
        Try
            Dim sqlcommand As SqlCommand
            ' If nothing is selected, reading intID throws. The Catch below reports that error and
            ' nothing is written.
            Dim intLoc As Int64 = CType(cboGaugeGroup.SelectedItem, ComboItem).intID
            Dim sql = Rs(109530) & intLoc & Rs(68543)
            sqlcommand = New SqlCommand(sql, cnn)
            If cnn.State = ConnectionState.Closed Then
                sqlcommand.Connection.Open()
            End If
            sqlcommand.ExecuteNonQuery()
            cnn.Close()
        Catch ex As Exception
            cnn.Close()
            errmsg(Me, ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

    Private Sub SaveLocationInfo()
        Try
            Dim sqlcommand As SqlCommand
            Dim intLoc As Int64 = CType(cboGaugeGroup.SelectedItem, ComboItem).intID
            Dim updt = Rs(113566) & intLoc & Rs(68543)
            sqlcommand = New SqlCommand(updt, cnn)
            If cnn.State = ConnectionState.Closed Then
                sqlcommand.Connection.Open()
            End If
            Dim rst4_updated As Integer = sqlcommand.ExecuteNonQuery()
            cnn.Close()
        Catch ex As Exception
            cnn.Close()
            errmsg(Me, ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

    Private Sub txtName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.TextChanged

    End Sub

End Class
