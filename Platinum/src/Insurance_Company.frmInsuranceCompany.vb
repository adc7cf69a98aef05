' Maintains insurance company records on a Windows form: SaveicData reads and trims every input
' control, sends the values as parameters through the shared gConnection, writes an audit entry,
' then reloads the company combo box and takes a fresh company number. The SQL texts, parameter
' names and messages all come from DataAccess.FetchUserData by numeric key, and bEmpSelect picks
' which pair of query texts is used. CheckICName runs a stored procedure with the trimmed company
' name and returns its scalar result, or 0 after a logged failure. Each phone box has three
' handlers: one moves focus once its mask is complete, one rejects bad input and one clears the
' error marker.
Option Explicit On
Imports System.Data.SqlClient
Partial Public Class frmInsuranceCompany
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Company id shared by the save path and getNewICId: SaveicData sets it from the scalar the
    ''' save command returns, then resets it to 0 and getNewICId sets it to the next free number.
    ''' </summary>
    Dim icID As Long
    ''' <summary>
    ''' Chooses the query pair in SaveicData; when True, the update text gets no id appended and the
    ''' audit entry uses the id returned by the save command rather than the selected one.
    ''' </summary>
    Dim bEmpSelect As Boolean

    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents mskPageTel As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mskHometel As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mskBustel As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mskFaxtel As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mskCellTel As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtcontact_cname As System.Windows.Forms.TextBox
    Friend WithEvents txtCounty As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents cboState As System.Windows.Forms.ComboBox
    Friend WithEvents txtInsName As System.Windows.Forms.TextBox
    Friend WithEvents txtsuite_number As System.Windows.Forms.TextBox
    Friend WithEvents txtstr_Address As System.Windows.Forms.TextBox
    Friend WithEvents cboExistingICName As System.Windows.Forms.ComboBox
    Friend WithEvents txtzip_code As System.Windows.Forms.TextBox

    Private Sub SaveicData()
        Dim NewRecord As Boolean
        Dim oldicID As Long
        Dim icname As String
        Dim stort_address As String
        Dim suite_number As String
        Dim city As String
        Dim state As String
        Dim zipcode As String
        Dim icbustel As String
        Dim ickattel As String
        Dim icfaxtel As String
        Dim ichometel As String
        Dim icpagetel As String
        Dim iccontactname As String
        Dim company_email As String
        Dim company_notes As String
        Dim userDefined1 As String


        ' Each value is trimmed and prefixed with "" so that every variable holds a String before
        ' it is passed to NullIfEmpty as a parameter value.
        icname = "" & Trim(txtInsName.Text)
        stort_address = "" & Trim(txtstr_Address.Text)
        suite_number = "" & Trim(txtsuite_number.Text)
        state = "" & Trim(cboState.Text)
        city = "" & Trim(txtcity.Text)


        zipcode = "" & Trim(txtzip_code.Text)
        userDefined1 = "" & Trim(txtCounty.Text)
        icbustel = "" & Trim(mskBustel.Text)
        ichometel = "" & Trim(mskHometel.Text)
        ickattel = "" & Trim(mskCellTel.Text)
        icfaxtel = "" & Trim(mskFaxtel.Text)
        ' The check box state goes into the command as a plain Boolean at the NewRecord parameter,
        ' not through NullIfEmpty.
        NewRecord = CheckBox2.Checked
        icpagetel = "" & Trim(mskPageTel.Text)
        company_email = "" & Trim(txtEmail.Text)
        company_notes = "" & Trim(txtNotes.Text)
        iccontactname = "" & Trim(txtcontact_cname.Text)
        Dim UpdateQuery As String = ""
        ' This runs before the Try block, so an empty selection or an item that is not a Combo_Item
        ' raises out of this method instead of being logged.
        oldicID = CLng(CType(cboExistingICName.SelectedItem, Combo_Item).Item_Value)
        ' Key for the text passed as the first argument of InsertAudit on both branches.
        Const insert As Integer = 105108
        Dim l_str_Insert As String = DataAccess.FetchUserData(insert)
        Dim insertquery As String
        insertquery = ""
        ' Never changed here, so the first entry added back to the combo box after the save always
        ' carries the value 0.
        Dim nxt_cid As Long = 0
        Dim qry_select As String = ""


        ' With bEmpSelect True the update text is used as fetched; otherwise the selected
        ' company's id is appended to it, e.g. oldicID 17 adds "17". The company name is appended
        ' to the audit text on both branches.
        If bEmpSelect = True Then
            insertquery = DataAccess.FetchUserData(105131) & icname
            UpdateQuery = DataAccess.FetchUserData(105192)
        Else
            insertquery = DataAccess.FetchUserData(105920) & icname
            UpdateQuery = DataAccess.FetchUserData(105979) & CStr(oldicID)
        End If

        Try
            ' The connection is shared (gConnection) and is opened only when closed. Both the
            ' success and the failure paths below close it again.
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            Dim icincmd As SqlCommand
            ' Every value is bound as a parameter, keyed by a fetched parameter name, rather than
            ' written into the query text.
            icincmd = New SqlCommand(UpdateQuery, gConnection)
            icincmd.Parameters.AddWithValue(DataAccess.FetchUserData(106733), NullIfEmpty(icname))
            icincmd.Parameters.AddWithValue(DataAccess.FetchUserData(106748), NullIfEmpty(stort_address))
            icincmd.Parameters.AddWithValue(DataAccess.FetchUserData(106761), NullIfEmpty(suite_number))
            icincmd.Parameters.AddWithValue(DataAccess.FetchUserData(53011), NullIfEmpty(state))
            icincmd.Parameters.AddWithValue(DataAccess.FetchUserData(53022), NullIfEmpty(city))
            icincmd.Parameters.AddWithValue(DataAccess.FetchUserData(53035), NullIfEmpty(zipcode))
            icincmd.Parameters.AddWithValue(DataAccess.FetchUserData(52903), NewRecord)
            icincmd.Parameters.AddWithValue(DataAccess.FetchUserData(106774), NullIfEmpty(icbustel))

            icincmd.Parameters.AddWithValue(DataAccess.FetchUserData(99999), NullIfEmpty(ichometel))

            icincmd.Parameters.AddWithValue(DataAccess.FetchUserData(106799), NullIfEmpty(ickattel))
            icincmd.Parameters.AddWithValue(DataAccess.FetchUserData(106814), NullIfEmpty(icfaxtel))
            icincmd.Parameters.AddWithValue(DataAccess.FetchUserData(106829), NullIfEmpty(icpagetel))
            icincmd.Parameters.AddWithValue(DataAccess.FetchUserData(106844), NullIfEmpty(company_email))
            icincmd.Parameters.AddWithValue(DataAccess.FetchUserData(53157), NullIfEmpty(company_notes))
            icincmd.Parameters.AddWithValue(DataAccess.FetchUserData(57787), NullIfEmpty(iccontactname))
            icincmd.Parameters.AddWithValue(DataAccess.FetchUserData(106877), NullIfEmpty(userDefined1))
            ' The first column of the first row the command returns becomes icID; that value is
            ' only used as the audited id when bEmpSelect is True.
            icID = CLng(icincmd.ExecuteScalar)
            icincmd.Dispose()



            ' The audit entry is written on the same open connection, after the save, so it runs
            ' only if the save command did not throw.
            If bEmpSelect = True Then
                InsertAudit(l_str_Insert, insertquery, icID)
            Else
                InsertAudit(l_str_Insert, insertquery, oldicID)
            End If
            gConnection.Close()
        Catch ex As Exception
            ' A failure is logged with its stack trace, but execution still continues past End
            ' Try, so the form is reset and the closing message is shown either way.
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try

        ' Clearing icID first means that if getNewICId fails, icID stays 0 instead of keeping the
        ' id just saved.
        icID = 0
        getNewICId()

        ' Rebuilds the list so that a newly saved or renamed company appears: an entry with value
        ' 0 and fetched text is added, then FillComboBox runs with a fetched query.
        cboExistingICName.Items.Clear()
        qry_select = DataAccess.FetchUserData(60093)
        cboExistingICName.Items.Add(New Combo_Item(nxt_cid, qry_select))
        FillComboBox(cboExistingICName, DataAccess.FetchUserData(104474), 0)
        ' Selects the first entry in the list, so the form returns to the entry added before the
        ' fill.
        cboExistingICName.SelectedIndex = 0
        Me.Refresh()
        FadeMessageBox(DataAccess.FetchUserData(41343))
    End Sub

    Public Function CheckICName() As Long
        Dim Name As String
        Dim Existingic As Long
        ' The lookup uses the trimmed name, so " Acme " and "Acme" are sent as the same value.
        Name = "" & Trim(txtInsName.Text)
        Try
            Dim sp_name As String = DataAccess.FetchUserData(106894)
            Dim cmd As SqlCommand
            cmd = New SqlCommand(sp_name, gConnection)
            ' Unlike SaveicData, the fetched text here is run as a stored procedure name, with the
            ' name bound to the same parameter key used for the company name in the save.
            cmd.CommandType = CommandType.StoredProcedure
            Dim pareceicname As SqlParameter
            pareceicname = (cmd.Parameters.AddWithValue(DataAccess.FetchUserData(106733), Name))

            ' The connection is opened through cmd.Connection, which is gConnection, and only when
            ' it is closed.
            If gConnection.State = ConnectionState.Closed Then
                cmd.Connection.Open()
            End If
            ' If the call throws, the error is logged and Existingic keeps its default of 0, so
            ' callers cannot tell a failure from a 0 result.
            Existingic = CLng(cmd.ExecuteScalar)
            cmd = Nothing
            gConnection.Close()

        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        Return Existingic
    End Function


    Private Sub mskCellTel_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mskCellTel.TextChanged
        ' Once all mask positions are filled, focus jumps on: cell to fax, fax to business,
        ' business to email.
        If mskCellTel.MaskCompleted = True Then
            mskFaxtel.Focus()
        End If
    End Sub

    Private Sub mskCellTel_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles mskCellTel.Validated
        ' Runs only after Validating did not cancel, so the error marker set there is cleared as
        ' soon as the entry is accepted.
        ErrorProvider1.SetError(mskCellTel, "")
    End Sub

    Private Sub mskCellTel_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles mskCellTel.Validating
        ' An empty box is accepted. Otherwise Text must be exactly 10 characters and numeric:
        ' "5551234567" passes, while "555123456" (9 characters) cancels validation, keeps focus in
        ' the box, selects its text and shows a fetched error message.
        If Trim(mskCellTel.Text) <> "" Then
            If Len(mskCellTel.Text) <> 10 Or Not IsNumeric(mskCellTel.Text) Then e.Cancel = True : mskCellTel.SelectAll() : ErrorProvider1.SetError(mskCellTel, DataAccess.FetchUserData(106943))
        End If
    End Sub

    Private Sub mskFaxtel_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mskFaxtel.TextChanged
        If mskFaxtel.MaskCompleted = True Then
            mskBustel.Focus()
        End If
    End Sub

    Private Sub mskFaxtel_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles mskFaxtel.Validated
        ErrorProvider1.SetError(mskFaxtel, "")
    End Sub

    Private Sub mskFaxtel_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles mskFaxtel.Validating
        If Trim(mskFaxtel.Text) <> "" Then
            If Len(mskFaxtel.Text) <> 10 Or Not IsNumeric(mskFaxtel.Text) Then e.Cancel = True : mskFaxtel.SelectAll() : ErrorProvider1.SetError(mskFaxtel, DataAccess.FetchUserData(106943))
        End If
    End Sub

    Private Sub mskBustel_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mskBustel.TextChanged
        If mskBustel.MaskCompleted = True Then
            txtEmail.Focus()
        End If
    End Sub

    Private Sub mskBustel_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles mskBustel.Validated
        ErrorProvider1.SetError(mskBustel, "")
    End Sub

    Private Sub mskBustel_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles mskBustel.Validating
        If Trim(mskBustel.Text) <> "" Then
            If Len(mskBustel.Text) <> 10 Or Not IsNumeric(mskBustel.Text) Then e.Cancel = True : mskBustel.SelectAll() : ErrorProvider1.SetError(mskBustel, DataAccess.FetchUserData(106943))
        End If
    End Sub

    Private Sub mskPageTel_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mskPageTel.TextChanged
        ' The pager box moves focus to the contact name; the home box below moves focus to the
        ' pager box.
        If mskPageTel.MaskCompleted = True Then
            txtcontact_cname.Focus()
        End If
    End Sub

    Private Sub mskPageTel_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles mskPageTel.Validated
        ErrorProvider1.SetError(mskPageTel, "")
    End Sub

    Private Sub mskPageTel_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles mskPageTel.Validating
        If Trim(mskPageTel.Text) <> "" Then
            If Len(mskPageTel.Text) <> 10 Or Not IsNumeric(mskPageTel.Text) Then e.Cancel = True : mskPageTel.SelectAll() : ErrorProvider1.SetError(mskPageTel, DataAccess.FetchUserData(106943))
        End If
    End Sub

    Private Sub mskHometel_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mskHometel.TextChanged
        If mskHometel.MaskCompleted = True Then
            mskPageTel.Focus()
        End If
    End Sub

    Private Sub mskHometel_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles mskHometel.Validated
        ErrorProvider1.SetError(mskHometel, "")
    End Sub

    Private Sub mskHometel_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles mskHometel.Validating
        If Trim(mskHometel.Text) <> "" Then
            If Len(mskHometel.Text) <> 10 Or Not IsNumeric(mskHometel.Text) Then e.Cancel = True : mskHometel.SelectAll() : ErrorProvider1.SetError(mskHometel, DataAccess.FetchUserData(106943))
        End If
    End Sub


    ''' <summary>
    ''' Takes the next company number for the blank record.
    ''' </summary>
    Private Sub getNewICId()
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            ' Takes one more than the highest InsID in Insurance_Maintenance: for a highest InsID
            ' of 41 it returns 42, and ISNULL makes an empty table return 1.
            icID = CLng(New SqlCommand("SELECT ISNULL(MAX(InsID), 0) + 1 FROM Insurance_Maintenance", gConnection).ExecuteScalar())
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        ' Placed after End Try so the shared connection is closed on both the success and failure
        ' paths.
        gConnection.Close()
    End Sub
End Class
