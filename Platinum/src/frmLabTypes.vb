' Lets the user pick, add, edit and delete lab type records through the shared SQL Server
' connection gConnection. The combo starts with a placeholder item of value 0, followed by entries
' from LoadLabCombo. Choosing an item loads its row into dsLabType through daLabType and shows
' LabType and Remarks in the text boxes. Saving inserts a new record when value 0 is selected;
' otherwise it writes the edited dataset row back, and deleting runs a direct DELETE. LabTypeDirty
' compares the boxes with the loaded row, so entering the combo or closing the form can offer to
' save first.
Imports System.Data.SqlClient
Public Class frmLabTypes
    ''' <summary>
    ''' Holds the selected lab type's row in table "tblLabTypes"; LabTypeDirty and UpdateLabTypeInfo
    ''' both read Rows(0).
    ''' </summary>
    Dim dsLabType As New DataSet
    Dim daLabType As New SqlDataAdapter
    ''' <summary>
    ''' Receives the ID returned by the insert for the audit entry and is reset to 0 right after.
    ''' </summary>
    Dim lngNewLabTypeID As Long

    ' Messages of the save, duplicate and unsaved-changes prompts.
    Private Const InsertedMSGHdr As String = "Lab Type"
    Private Const NotSavedMSG As String = "Do you want to save your changes?"
    Private Const SaveMSGHdr As String = "Save Changes"
    ''' <summary>
    ''' Compared with the last four characters of the text BuildUpdateSql returns.
    ''' </summary>
    Private Const DuplicateKeyCode As String = "2627"
    Private Const DuplicateKeyHDR As String = "Duplicate Entry"
    Private Const DuplicateKeyMSG4 As String = "This Lab Type already exists.  Please try a different one."
    ' The text of the box being edited when it got focus; Escape puts it back.
    Private EventLogLastActivity As String = ""

    ''' <summary>
    ''' Nothing and DBNull both become ""; any other value gives its ToString, so DBNull.Value
    ''' yields "" and 5 yields "5".
    ''' </summary>
    Private Function CheckDBNull(ByVal Value As Object) As String
        If Value Is Nothing OrElse IsDBNull(Value) Then Return ""
        Return Value.ToString
    End Function

    Private Sub CommonEditBox(ByVal txt As TextBox, ByVal e As KeyEventArgs)
        ' Only Escape acts here: it restores the text captured when the box got focus, and any
        ' other key is left to the box.
        If e.KeyCode = Keys.Escape Then txt.Text = EventLogLastActivity
    End Sub

    Private Function CheckDataEntered(ByVal txt As TextBox, ByVal Caption As String) As Boolean
        ' A False result makes btnUpdate_Click stop before any database work.
        Return basic_Validate.sub_Text_Box(txt, Caption)
    End Function

    ''' <summary>
    ''' Runs the name lookup with ID 0 and treats a scalar above 0 as an existing name; a Nothing
    ''' result converts to 0, meaning not found. Finally closes the connection even if the call
    ''' throws, and the exception then reaches btnUpdate_Click's Catch.
    ''' </summary>
    Private Function CheckLabTypeNameExists(ByVal LabTypeName As String) As Boolean
        Dim cmd As New SqlCommand("Modalities_Get_By_Name", gConnection)
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.AddWithValue("@LabTypeName", LabTypeName)
        cmd.Parameters.AddWithValue("@LabTypeID", 0)
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            Return CInt(cmd.ExecuteScalar()) > 0
        Finally
            gConnection.Close()
        End Try
    End Function

    Private Sub EventLog_Entry(ByVal Message As String)
        ' General form events are logged with ID 0; record-specific changes go through
        ' EventLog_MultiField with the real ID.
        InsertAudit(InsertedMSGHdr, Message, 0)
    End Sub

    Private Sub EventLog_MultiField(ByVal Header As String, ByVal Changes As String, ByVal LabTypeID As Long)
        InsertAudit(Header, Changes, LabTypeID)
    End Sub

    Private Sub ShowMessage(ByVal Message As String, ByVal Title As String)
        MsgBox(Message, MsgBoxStyle.Exclamation, Title)
    End Sub

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private Sub frmLabTypes_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim lngLabTypeID As Long 'LabTypeID
        lngLabTypeID = CType(cboLabType.SelectedItem, Combo_Item).Item_Value
        Dim MsgResult As Object
        ' With unsaved edits, Yes cancels the close and runs the save, so the form stays open; No
        ' lets it close and the edits are dropped.
        If LabTypeDirty() = True Then
            MsgResult = MsgBox(NotSavedMSG, MsgBoxStyle.YesNo, SaveMSGHdr)
            If MsgResult = MsgBoxResult.Yes Then
                e.Cancel = True
                btnUpdate_Click(Me, e)
            End If
        End If
        ' These lines run whether or not the close was cancelled above.
        txtSource.Text = ""
        dsLabType.Dispose()
        daLabType.Dispose()
    End Sub
    Private Sub frmLabTypes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim lngLabTypeID As Long = 0 'LabTypeID
        Dim strLabType As String = ""
        Try
            ' The placeholder has value 0, which btnUpdate_Click reads as "insert new". Setting
            ' index 0 fires SelectedIndexChanged, which loads the dataset for ID 0.
            strLabType = "Select A New Lab..."
            cboLabType.Items.Add(New Combo_Item(lngLabTypeID, strLabType))
            LoadLabCombo(cboLabType, "cboLabType", 0)
            cboLabType.SelectedIndex = 0
            Dim MyResult As Boolean = txtType.Focus()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

#End Region


    Public Function LabTypeDirty() As Boolean
        Dim strLabType As String
        Dim strRemarks As String
        Dim dr As DataRow
        Dim DataChanged As Boolean = False
        Try
            ' Rows(0) throws when nothing is loaded, and the Catch then counts any non-blank box
            ' as a change and returns early.
            dr = dsLabType.Tables("tblLabTypes").Rows(0)
        Catch
            If Trim(txtType.Text) <> "" Then DataChanged = True
            If Trim(txtRemarks.Text) <> "" Then DataChanged = True
            GoTo Bye
        End Try
        dr = dsLabType.Tables("tblLabTypes").Rows(0)
        ' Concatenating with "" turns DBNull into "". The comparison below is untrimmed, so a
        ' stored "Blood" against a box holding "Blood " counts as changed.
        strLabType = "" & dr.Item("LabType")
        strRemarks = "" & dr.Item("Remarks") 'Remarks

        If strLabType <> "" & txtType.Text Then
            DataChanged = True
        End If
        If strRemarks <> "" & txtRemarks.Text Then
            DataChanged = True
        End If

Bye:
        Return DataChanged
    End Function

    Private Sub ClearLabTypeFields()
        txtType.Text = ""
        txtRemarks.Text = ""
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Value 0 means a new record: check the name, then insert. Any other value checks for a
    ''' duplicate with the selected ID, then updates the loaded row.
    ''' </summary>
    Public Sub btnUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim lngLabTypeID As Long = CType(cboLabType.SelectedItem, Combo_Item).Item_Value 'LabTypeID
        Dim CurrLabTypeID As Long = 0
        Dim strCurrLabTypeName As String = ""
        Dim newLabName As String = Trim(txtType.Text)
        If CheckDataEntered(txtType, InsertedMSGHdr) = False Then
            Exit Sub
        End If
        Try
            If lngLabTypeID = 0 Then
                If CheckLabTypeNameExists(newLabName) = True Then
                    ShowMessage("This Lab Type already exists.  Please try a different one.", "Duplicate Entry")
                    Exit Sub
                End If
                InsertNewLabType()
            Else
                If CheckLabTypeExisting() = True Then
                    ShowMessage("This Lab Type already exists.  Please try a different one.", "Duplicate Entry")
                    gConnection.Close()
                    Exit Sub
                End If
                If UpdateLabTypeInfo() = False Then Exit Sub
            End If

            ' Rebuilds the combo and reselects the placeholder. Through SelectedIndexChanged this
            ' clears the boxes and reloads the dataset for ID 0, so the next dirty check starts
            ' fresh.
            dsLabType.Dispose()
            cboLabType.Items.Clear()
            strCurrLabTypeName = "Select A New Lab..."
            cboLabType.Items.Add(New Combo_Item(CurrLabTypeID, strCurrLabTypeName))
            LoadLabCombo(cboLabType, "cboLabType", 0)
            cboLabType.SelectedIndex = 0
            ' When txtSource holds "NEWLAB", frmAddLab's combo is reloaded too; its first item is
            ' a plain empty string rather than a Combo_Item.
            If txtSource.Text = "NEWLAB" Then
                frmAddLab.cboLabType.Items.Clear()
                frmAddLab.cboLabType.Items.Add("")
                LoadLabCombo(frmAddLab.cboLabType, "cboLabType", 0)
                frmAddLab.cboLabType.SelectedIndex = 0
            End If
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        ' Reached after success or after an exception caught above; the early Exit Sub paths skip
        ' the refresh and the audit entry.
        Me.Refresh()
        EventLog_Entry("Updated Lab Info in frmLabTypes")
    End Sub

    ''' <summary>
    ''' Sends the trimmed name together with the selected ID, and converts the scalar to Boolean:
    ''' nonzero gives True and 0 gives False. After a reported exception it returns False.
    ''' </summary>
    Public Function CheckLabTypeExisting() As Boolean
        Dim MyRetVal As Boolean
        Dim lngLabTypeID As Long
        Dim SQLString As String
        Dim strLabType As String = Trim(txtType.Text)
        lngLabTypeID = CType(cboLabType.SelectedItem, Combo_Item).Item_Value 'LabTypeID
        Try
            SQLString = "Modalities_Get_By_Name"
            Dim cmd As New SqlCommand(SQLString, gConnection)
            cmd.CommandType = CommandType.StoredProcedure
            Dim prmLabTypeName As SqlParameter = cmd.Parameters.AddWithValue("@LabTypeName", strLabType)
            Dim prmLabTypeID As SqlParameter = cmd.Parameters.AddWithValue("@LabTypeID", lngLabTypeID)
            If gConnection.State = ConnectionState.Closed Then cmd.Connection.Open()
            MyRetVal = cmd.ExecuteScalar
            cmd = Nothing
            gConnection.Close()
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        Return MyRetVal
    End Function
    Private Sub cboLabType_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLabType.Enter
        Dim MsgResult As Object
        ' Checked on entering the combo, before any new selection wipes the boxes. Yes saves,
        ' which also resets the combo; No clears the boxes and goes back to the placeholder.
        If LabTypeDirty() = True Then
            MsgResult = MsgBox(NotSavedMSG, MsgBoxStyle.YesNo, SaveMSGHdr)
            If MsgResult = MsgBoxResult.Yes Then
                btnUpdate_Click(Me, e)
            Else
                ClearLabTypeFields()
                cboLabType.SelectedIndex = 0
            End If
        End If

    End Sub

    Private Sub cboLabType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLabType.SelectedIndexChanged
        ' Any selection change discards what is in the boxes, so unsaved edits must be caught in
        ' cboLabType_Enter first.
        ClearLabTypeFields()
        fill_dsLabType()
        Dim MyResult As Boolean = txtType.Focus()
    End Sub

    Private Sub fill_dsLabType()
        Dim lngLabTypeID As Long = CType(cboLabType.SelectedItem, Combo_Item).Item_Value 'LabTypeID
        ' Clearing stops a previous lab type's row from staying at Rows(0) when the new query
        ' returns none.
        dsLabType.Clear() 'navigator will try to update changes vs the DB
        dsLabType.Dispose() 'so we have to clear the dataset first

        ' AddWithKey brings the table's primary key into the schema during Fill.
        daLabType.MissingSchemaAction = MissingSchemaAction.AddWithKey
        ' A new command on each call keeps its parameter collection empty, so @LabTypeID is added
        ' only once.
        daLabType.SelectCommand = New SqlClient.SqlCommand("Modalities_Get_Info", gConnection)

        Try
            If gConnection.State <> ConnectionState.Open Then gConnection.Open()
            daLabType.SelectCommand.CommandType = CommandType.StoredProcedure
            daLabType.SelectCommand.Parameters.AddWithValue("@LabTypeID", lngLabTypeID)
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            Exit Sub
        End Try

        'fill the dataset
        daLabType.Fill(dsLabType, "tblLabTypes")
        daLabType.Dispose()
        gConnection.Close()

        'always populate fields with values from row zero
        Dim dt As DataTable = dsLabType.Tables("tblLabTypes")
        ' With no rows, for example for the placeholder, the boxes stay as ClearLabTypeFields left
        ' them.
        If dt.Rows.Count > 0 Then
            txtType.Text = "" + dt.Rows(0).Item("LabType")
            txtRemarks.Text = "" + dt.Rows(0).Item("Remarks") 'Remarks
        End If
        dt = Nothing
    End Sub

    Public Function UpdateLabTypeInfo() As Boolean
        Dim dr As DataRow
        Dim lngLabTypeID As Long = CType(cboLabType.SelectedItem, Combo_Item).Item_Value 'LabTypeID
        dr = dsLabType.Tables("tblLabTypes").Rows(0)
        Dim ChangesMade As String
        Dim CheckCode As String = ""
        Dim RetMsgHdr As String = InsertedMSGHdr
        ChangesMade = ""
        Dim Success As Boolean = True
        Dim strReturnMessage As String
        Dim RowsAffected As Integer

        With dr
            ' Editing the row in place marks it as Modified, which is how daLabType.Update picks
            ' the rows to write.
            .BeginEdit()
            dr.Item("LabType") = Trim(txtType.Text)
            .Item("Remarks") = Trim(txtRemarks.Text) 'Remarks
            .EndEdit()
        End With
        Try
            ' The audit text is built from the dataset after the edit but before anything is
            ' written.
            ChangesMade = CreateUpdateAudit(dsLabType, "tblLabTypes", "")
            strReturnMessage = BuildUpdateSql(dsLabType, "tblLabTypes", "LabTypeID", lngLabTypeID)
            CheckCode = Strings.Right(strReturnMessage, 4)
            ' On a match the function shows the duplicate message and returns False; the edits
            ' stay in the dataset and the connection is not touched.
            If CheckCode = DuplicateKeyCode Then
                MsgBox(DuplicateKeyMSG4, vbInformation, DuplicateKeyHDR)
                Success = False
                Exit Function
            End If
            If gConnection.State <> ConnectionState.Open Then
                gConnection.Open()
            End If
            ' The returned text becomes the UpdateCommand, which Update runs for each modified row
            ' in tblLabTypes.
            daLabType.UpdateCommand = gConnection.CreateCommand
            daLabType.UpdateCommand.CommandText = strReturnMessage
            RowsAffected = daLabType.Update(dsLabType, "tblLabTypes")
            ' Written only if Update did not throw; after an exception Success becomes False and
            ' btnUpdate_Click stops.
            EventLog_MultiField(RetMsgHdr, ChangesMade, lngLabTypeID)
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            Success = False
        End Try
        daLabType.Dispose()
        gConnection.Close()
        Return Success
    End Function

    Private Sub InsertNewLabType()
        Dim SQLString, LabTypeAdded As String
        Dim strLabTypeName As String = "" & Trim(txtType.Text)
        Dim strRemarks As String = "" & Trim(txtRemarks.Text)
        Dim RetMsgHdr As String = InsertedMSGHdr
        LabTypeAdded = "Added New Lab Type: " & strLabTypeName

        ' Runs as command text with named parameters rather than as a stored procedure, and
        ' ExecuteScalar supplies the new record's ID.
        SQLString = "Modalities_Add_New @LabTypeName, @Remarks"
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            Dim cmd As New SqlCommand(SQLString, gConnection)
            Dim LabTypeNameParam As SqlParameter = cmd.Parameters.AddWithValue("@LabTypeName", CheckDBNull(strLabTypeName))
            cmd.Parameters.AddWithValue("@Remarks", CheckDBNull(strRemarks))
            ' If this or the audit call throws, the error is reported and btnUpdate_Click still
            ' goes on to rebuild the combo.
            lngNewLabTypeID = cmd.ExecuteScalar
            cmd.Dispose()
            EventLog_MultiField(RetMsgHdr, LabTypeAdded, lngNewLabTypeID)
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        gConnection.Close()
        lngNewLabTypeID = 0
    End Sub

    Private Sub txtType_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtType.GotFocus
        ' Captures the starting text that CommonEditBox restores when Escape is pressed.
        EventLogLastActivity = txtType.Text
    End Sub

    Private Sub txtType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtType.KeyDown
        CommonEditBox(txtType, e)
    End Sub

    Private Sub txtType_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtType.Leave
        ' Passes the text through CheckDBNull, so a Nothing value becomes "".
        txtType.Text = "" & CheckDBNull(txtType.Text)
    End Sub

    Private Sub txtRemarks_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRemarks.GotFocus
        EventLogLastActivity = txtRemarks.Text
    End Sub

    Private Sub txtRemarks_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRemarks.KeyDown
        CommonEditBox(txtRemarks, e)
    End Sub

    Private Sub txtRemarks_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRemarks.Leave
        txtRemarks.Text = "" & CheckDBNull(txtRemarks.Text)
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim lngLabTypeID As Long
        Dim strLabTypeName As String
        ' The placeholder is recognised by its display text, not its value.
        If cboLabType.Text = "Select A New Lab..." Then
            MsgBox("Cannot delete a blank entry.  There is no record selected.  ", MsgBoxStyle.Exclamation, "No Selection")
            Exit Sub
        End If
        If MsgBox("Are you sure you want to delete this Lab?  ", MsgBoxStyle.YesNo, "Are You Sure?") = MsgBoxResult.No Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        ' DeleteLabType reads the selected item, so it has to run before the combo is cleared
        ' below. It handles its own exceptions, so the steps that follow, including the audit
        ' entry, run even if the delete failed.
        DeleteLabType()
        cboLabType.Items.Clear()
        strLabTypeName = "Select A New Lab..."
        ' lngLabTypeID was never assigned, so this placeholder gets value 0, the same as in
        ' frmLabTypes_Load.
        cboLabType.Items.Add(New Combo_Item(lngLabTypeID, strLabTypeName))
        LoadLabCombo(cboLabType, "cboLabType", 0)
        cboLabType.SelectedIndex = 0
        Dim MyResult As Boolean = txtType.Focus()
        Me.Cursor = Cursors.Default
        EventLog_Entry("Updated Lab Info in frmLabTypes")
    End Sub

    Private Sub DeleteLabType()
        Try
            Dim lngLabTypeID As Long = CType(cboLabType.SelectedItem, Combo_Item).Item_Value 'LabTypeID
            ' The selected ID is a Long, so only its digits go into the statement text.
            Dim SQLString As String = "DELETE FROM tblLabTypes " & _
                                      "WHERE  tblLabTypes.LabTypeID=" & lngLabTypeID & ";"
            Dim cmd As New SqlCommand(SQLString, gConnection)
            If gConnection.State = ConnectionState.Closed Then cmd.Connection.Open()
            cmd.ExecuteNonQuery()
            gConnection.Close()
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

End Class
