' Edits an insurance company chosen from a combo box. A confirmed save clears that company's plan
' and class rows, then asks the paramInsPlan procedure whether the company already exists. If it
' does not, the save renames the matching Insurance_Maintenance row, reloads this form's list and
' two lists on frmMain, and records an audit entry. A code box looks up city choices and a
' cellphone number through a stored procedure and accepts only digits, while leaving most text
' boxes trims and proper-cases their text. Every database step shares gConnection, opening it when
' needed and closing it when done.
Imports System.Data.SqlClient

Partial Public Class frmInsuranceCompany
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtInsuranceID As System.Windows.Forms.TextBox
    Friend WithEvents txtCellphoneNo As System.Windows.Forms.TextBox
    Friend WithEvents txtFaxNo As System.Windows.Forms.TextBox
    Friend WithEvents txtTelephoneNo As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtCity As System.Windows.Forms.ComboBox
    Friend WithEvents txtPrimaryContact As System.Windows.Forms.TextBox
    Friend WithEvents txtSecondaryContact As System.Windows.Forms.TextBox
    Friend WithEvents txtCompany As System.Windows.Forms.ComboBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents txtCode As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Runs on sbtnCancel clicks. Nothing happens when the selected item's value is 0; otherwise
    ''' the user must confirm before any change is made.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnCancel.Click
        Dim cmd As SqlCommand
        Dim intResult As Integer
        Dim iCompany As Long
        ' The prompt names the company from txtZIPCode, the same text that is later written as the
        ' new company name and logged in the audit entry.
        Dim strMessage As String = "Are you sure you want to add the new Insurance Company " & txtZIPCode.Text & "?"

        ' A company must be selected before saving, because the selected item is cast to
        ' Combo_Item and its Item_Value is read.
        iCompany = CLng(CType(txtCompany.SelectedItem, Combo_Item).Item_Value)

        Dim strsql, strInsPlan1, strClass As String
        Dim strMessage1 As String = ""
        Dim strHead As String = "Existing Record"

        ' Single quotes are doubled so the name stays one SQL literal, e.g. O'Neil becomes
        ' 'O''Neil'; UpdateRecord appends the WHERE clause.
        strsql = "UPDATE Insurance_Maintenance SET " & _
                " Insurance_Company_Name = '" & txtZIPCode.Text.Replace("'", "''") & "'"
        intResult = 0

        If iCompany = 0 Then
        Else
            If MsgBox(strMessage, vbYesNo, "New Information") = MsgBoxResult.No Then
                Exit Sub
            End If

            ' These deletes run and commit before the existence check below, so exiting there
            ' leaves them deleted. DeleteRecord reports its own errors and returns, so the save
            ' goes on after a failed delete.
            DeleteRecord("Insurance_Plan", CInt(iCompany))
            DeleteRecord("Insurance_Class", CInt(iCompany))

            cmd = New SqlCommand("paramInsPlan", gConnection)
            Try
                If gConnection.State <> ConnectionState.Open Then gConnection.Open()
                Dim Param1 As SqlParameter = _
                     cmd.Parameters.AddWithValue("@iCompany", iCompany)
                cmd.CommandType = CommandType.StoredProcedure
                intResult = CInt(cmd.ExecuteScalar())
                gConnection.Close()
                cmd.Dispose()

                ' A result of 1 means the company already exists, and the save stops before the
                ' rename.
                If intResult = 1 Then
                    CreateErrorEMailMessage(Me, "Company already exists", "Company already exists", False, "Existing Record")
                    Exit Sub
                End If
            Catch ex As Exception
                ' On failure the connection is closed, the error is reported and the rename is
                ' skipped.
                gConnection.Close()
                CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
                Exit Sub
            End Try

            UpdateRecord(strHead, strsql, iCompany)
            LoadInsuranceToDropdown()
            txtCompany.SelectedIndex = 0

            ' The current texts are kept so they can be put back after the lists are rebuilt;
            ' prefixing "" turns Nothing into an empty string.
            strInsPlan1 = "" & frmMain.cboInsPlan1.Text
            strClass = "" & frmMain.cboClass.Text

            frmMain.cboInsPlan1.Items.Clear()
            strMessage1 = ""

            ' Each list starts with a blank entry of value 0 before FillComboBox adds the rest.
            frmMain.cboInsPlan1.Items.Add(New Combo_Item(0, strMessage1))
            FillComboBox(frmMain.cboInsPlan1, "Value", 0)
            frmMain.cboInsPlan1.Text = strInsPlan1

            frmMain.cboClass.Items.Clear()
            strMessage1 = ""

            frmMain.cboClass.Items.Add(New Combo_Item(0, strMessage1))
            FillComboBox(frmMain.cboClass, "Value", 0)
            frmMain.cboClass.Text = strClass

            Me.Refresh()

            ' Logged only after a confirmed save that passed the existence check.
            AuditTrail_Save("SAVE INSCO")

        End If

    End Sub

    Private Sub txtZIPCode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtZIPCode.Leave
        ' ToProperCase trims the text and capitalises each word, e.g. "  acme health " becomes
        ' "Acme Health".
        txtZIPCode.Text = "" & ToProperCase(txtZIPCode.Text)
    End Sub

    Private Sub txtSecondaryContact_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSecondaryContact.Leave
        txtSecondaryContact.Text = "" & ToProperCase(txtSecondaryContact.Text)
    End Sub

    Private Sub txtPrimaryContact_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrimaryContact.Leave
        txtPrimaryContact.Text = "" & ToProperCase(txtPrimaryContact.Text)
    End Sub

    Private Sub txtInsuranceID_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInsuranceID.Leave
        txtInsuranceID.Text = "" & ToProperCase(txtInsuranceID.Text)
    End Sub

    Private Sub txtAddress_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAddress.Leave
        txtAddress.Text = "" & ToProperCase(txtAddress.Text)
    End Sub

    Private Sub txtFaxNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFaxNo.Leave
        ' Proper-casing leaves digits and symbols as they are, so a number like "(02) 555" only
        ' loses its outer spaces.
        txtFaxNo.Text = "" & ToProperCase(txtFaxNo.Text)
    End Sub

    Private Sub txtTelephoneNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTelephoneNo.Leave
        txtTelephoneNo.Text = "" & ToProperCase(txtTelephoneNo.Text)
    End Sub

    ''' <summary>
    ''' Enter in txtCode runs the same lookup as leaving the field, so the city list can be
    ''' refreshed without moving focus; Leave still fires again later.
    ''' </summary>
    Private Sub txtInsuranceID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCode.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call txtCode_Leave(sender, e)
        End If
    End Sub

    Private Sub txtCode_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCode.Leave
        Dim sSQL As String
        Dim myreader As SqlDataReader

        ' A blank code clears the city choices and cellphone number without touching the database.
        If Trim(txtCode.Text) = "" Then
            txtCity.Items.Clear()
            txtCellphoneNo.Text = ""
        Else
            ' Cleared first so choices from an earlier code don't pile up.
            txtCity.Items.Clear()
            sSQL = "generic.Query_Insurance_Maintenance "
            Try
                Dim cmd As SqlCommand = New SqlCommand(sSQL, gConnection)
                Dim Param1 As SqlParameter = _
                     cmd.Parameters.AddWithValue("@Param1", txtCode.Text)
                cmd.CommandType = CommandType.StoredProcedure
                If gConnection.State = ConnectionState.Closed Then
                    cmd.Connection.Open()

                End If
                myreader = cmd.ExecuteReader()
                ' Each row adds column 7 as a city choice, while column 3 overwrites the cellphone
                ' number, so with several rows the last row's number remains.
                While myreader.Read()
                    txtCity.Items.Add("" + myreader.GetValue(7))
                    txtCellphoneNo.Text = "" + myreader.GetValue(3)
                End While
                myreader.Close()
            Catch ex As Exception
                CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            End Try

            ' Closed on success and failure alike; it was opened here only if it was closed.
            gConnection.Close()
        End If
    End Sub

    ''' <summary>
    ''' Removes the error shown by the Validating handler once the code passes.
    ''' </summary>
    Private Sub txtInsuranceID_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCode.Validated
        Me.ErrorProvider1.SetError(txtCode, "")
    End Sub

    ''' <summary>
    ''' A non-blank code must be digits only, e.g. " 1234 " passes and "12a4" fails. A failure keeps
    ''' focus in the box, selects its text and shows the error. A blank code passes.
    ''' </summary>
    Private Sub txtInsuranceID_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCode.Validating
        If Trim(txtCode.Text) <> "" Then
            If chkZipCode(txtCode.Text) = False Then
                e.Cancel = True
                Me.txtCode.SelectAll()
                Me.ErrorProvider1.SetError(txtCode, "Incomplete data.")
            End If
        End If
    End Sub


    Private Sub btnInsurance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddOthers.Click
        Dim myresult As DialogResult
        ' Opens the insurance plan form modally, and this handler waits until it closes.
        myresult = frmMaintenanceInsurancePlan.ShowDialog()
    End Sub

    ''' <summary>
    ''' Deletes every row in the given table whose iCompany matches. The table name goes into the
    ''' SQL text as is, while the id is passed as a parameter. Errors are reported and swallowed,
    ''' and the connection is closed either way.
    ''' </summary>
    Private Sub DeleteRecord(ByVal tableName As String, ByVal iCompany As Integer)
        Dim cmd As New SqlCommand("DELETE FROM " & tableName & " WHERE iCompany = @iCompany", gConnection)
        cmd.Parameters.AddWithValue("@iCompany", iCompany)
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        gConnection.Close()
    End Sub

    ''' <summary>
    ''' Runs the update for the company's row; a warning under the heading given when no row matched.
    ''' </summary>
    Private Sub UpdateRecord(ByVal heading As String, ByVal sql As String, ByVal iCompany As Long)
        ' The sql given must be a complete statement without a WHERE clause, since only the InsID
        ' filter is appended here.
        Dim cmd As New SqlCommand(sql & " WHERE InsID = @InsID", gConnection)
        cmd.Parameters.AddWithValue("@InsID", iCompany)
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            ' ExecuteNonQuery returns the number of rows affected, so 0 means no row had this
            ' InsID.
            If cmd.ExecuteNonQuery() = 0 Then MsgBox("The record was not found.", MsgBoxStyle.Exclamation, heading)
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        gConnection.Close()
    End Sub

    Private Sub AuditTrail_Save(ByVal action As String)
        ' The trimmed company name from txtZIPCode is logged with the action.
        InsertAudit(action, Trim(txtZIPCode.Text), 0)
    End Sub

    Private Function ToProperCase(ByVal value As String) As String
        Return StrConv(Trim(value), VbStrConv.ProperCase)
    End Function

    Private Function chkZipCode(ByVal code As String) As Boolean
        ' True when every character of the trimmed code is a digit. An empty or all-space code
        ' also returns True, since All holds on an empty sequence.
        Return code.Trim.All(AddressOf Char.IsDigit)
    End Function
End Class
