Imports System.Data.SqlClient

Partial Public Class frmUsers
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    ' Table and column names of the users row edited on this tab.
    Private Const STR_USERS_TABLE_NAME As String = "Users"
    ''' <summary>
    ''' STR_USERS_AUDIT_KEY, Macro_Base and USER_ID all hold the same column name. The first is
    ''' passed to CreateUpdateAudit and the second to BuildUpdateSql. The third names the key column
    ''' both in the edited row and in the select statement built by UserList_SelectedIndexChanged.
    ''' </summary>
    Private Const STR_USERS_AUDIT_KEY As String = "User_ID"
    Private Const Macro_Base As String = "User_ID"
    Private Const USER_ID As String = "User_ID"
    Private Const USER_LAST_NAME As String = "User_Last_Name"
    Private Const USER_MIDDLE_INITIAL As String = "User_Middle_Initial"
    Private Const USER_LOGIN_NAME As String = "User_Login_Name"
    Private Const USER_PROFILE_NAME As String = "User_Profile_Name"
    Private Const USER_PASSWORD As String = "User_Password"
    Private Const USER_TITLE As String = "User_Title"
    Private Const USER_NOTES As String = "User_Notes"
    Private Const USER_EMAIL_ADDRESS As String = "User_Email_Address"
    Private Const USER_CERTIFICATION As String = "User_Certification"
    Private Const USER_SPECIALTY As String = "User_Specialty"
    Private Const USER_LAST_NPI As String = "User_Last_NPI"
    Private Const USER_FIRST_NPI As String = "User_First_NPI"
    Private Const USER_CURRENTLY_ACTIVE As String = "User_Currently_Active"
    Private Const USER_GROUP_NPI As String = "User_Group_NPI"
    Private Const USER_TEXT As String = "User_Text"
    ''' <summary>
    ''' Placeholder text that UpdateUserInfo puts back at index 0 of cboUserList, with an id of 0,
    ''' when it rebuilds the list after a save.
    ''' </summary>
    Private Const USER_SELECT As String = "<Select a User>"
    ''' <summary>
    ''' Passed to InsertAudit as the function name for every audit row UpdateUserInfo writes, and
    ''' also compared with the tail of the built update statement.
    ''' </summary>
    Private Const msg_DIRTY_FUNCTION_NAME As String = "UpdateUserInfo"
    Private Const msg_LOCATION_CHANGED As String = "User locations changed"
    Private Const msg_PROVIDER_CHANGED As String = "User providers changed"
    Private Const msg_USER_UPDATE_SUCCESS As String = "User updated."
    Private Const msg_NO_DATA_HAS_CHANGED_FOR_UPDATE As String = "No data has changed."
    Private Const msgbox_INFORMATION As String = "Information"
    Private Const DATETIME_STRING As String = "DateTime"
    ''' <summary>
    ''' ConcurrencyError formats DateTime columns as 24-hour hour and minute only, so a value whose
    ''' time part is 2:05 PM shows as "14:05" and its date is not shown.
    ''' </summary>
    Private Const PERCENT_DATE_FORMAT As String = "{0:HH:mm}"
    ''' <summary>
    ''' The "last column" is the fourth grid cell, which GetCurrentDBValues fills with the values
    ''' read back from the database.
    ''' </summary>
    Private Const REFRESHED_RECORD As String = "The record was changed by another user. The current values are shown in the last column."

    ''' <summary>
    ''' Holds the single Users row loaded by UserList_SelectedIndexChanged. UpdateUserInfo and
    ''' ConcurrencyError both read Rows(0), so a user must be loaded before either runs.
    ''' </summary>
    Dim dsUsers As New DataSet
    ''' <summary>
    ''' Built with the select for that one row; UpdateUserInfo attaches an UpdateCommand to it
    ''' before calling Update.
    ''' </summary>
    Dim daUsers As New SqlDataAdapter

    Friend WithEvents tcUserProfile As System.Windows.Forms.TabControl
    Friend WithEvents tpProfile As System.Windows.Forms.TabPage
    Friend WithEvents txtIDNumber As System.Windows.Forms.TextBox
    ''' <summary>
    ''' UpdateUserInfo writes these masked boxes to columns: this one to User_Group_NPI,
    ''' ce38624b37cdb6ec5a8ff4e2139b8b35f to User_First_NPI, c233723b2bdfca0a3a3d1d0cf7385d86f to
    ''' User_Last_NPI, cbbe464355e6451e56a27b21d08b83a25 to User_Certification and
    ''' cf4912f7d48cf0f78323e603b386bb7e6 to User_Specialty.
    ''' </summary>
    Friend WithEvents c636045057bdf995133fff3634ca91d80 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents ce38624b37cdb6ec5a8ff4e2139b8b35f As System.Windows.Forms.MaskedTextBox
    Friend WithEvents c233723b2bdfca0a3a3d1d0cf7385d86f As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtUserText As System.Windows.Forms.TextBox
    Friend WithEvents txtRole As System.Windows.Forms.TextBox
    Friend WithEvents cf4912f7d48cf0f78323e603b386bb7e6 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents cbbe464355e6451e56a27b21d08b83a25 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents chkCurrentlyActive As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' UpdateUserInfo stores this combo box's text as User_Title, and the text box below it as
    ''' User_Notes.
    ''' </summary>
    Friend WithEvents c06abaa8602996480fbfe77fabeaaa8ea As System.Windows.Forms.ComboBox
    Friend WithEvents c1a0e2e7c6f57544ea0ae6e6fd220c05e As System.Windows.Forms.TextBox
    Friend WithEvents txtUserLastName As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtProfileName As System.Windows.Forms.TextBox
    Friend WithEvents cboUserList As System.Windows.Forms.ComboBox
    Friend WithEvents lbxUserProviders As System.Windows.Forms.CheckedListBox
    Friend WithEvents txtUserMiddleInitial As System.Windows.Forms.TextBox
    Friend WithEvents txtUserFirstName As System.Windows.Forms.TextBox
    Friend WithEvents cc30714d3d77098d643641fbcc831b032 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Its text is saved as User_Email_Address and checked for an "@" by Email_Validating.
    ''' </summary>
    Friend WithEvents cbb39bf5d13ec75bef7990bd4e6f3d73d As System.Windows.Forms.TextBox

#End Region

#Region "Edit User Info Methods"
    ''' <summary>
    ''' Sends the trimmed login name and the selected user's id to the stored procedure, whereas
    ''' CheckLoginName sends only the name. The scalar result is converted to Boolean, so a nonzero
    ''' number gives True and zero gives False. If the conversion or the query throws, the error is
    ''' mailed and the function returns its default, False.
    ''' </summary>
    Public Function CheckLoginNameExisting() As Boolean
        Dim sqlCmd As SqlCommand
        Dim myParam As SqlParameter
        Dim sqlText As String = ""
        Dim uname As String = "" & Trim(Me.txtLoginName.Text)
        ' This line sits outside the Try. With no selected item, CType yields Nothing and reading
        ' Item_Value throws straight to the caller.
        Dim id As Long = CType(Me.cboUserList.SelectedItem, Combo_Item).Item_Value


        Try

            sqlText = ResourceSQL.IDR_USER_LOGIN_NAME_DUPES_UPDATE
            sqlCmd = New SqlCommand(sqlText, gConnection)
            sqlCmd.CommandType = System.Data.CommandType.StoredProcedure
            myParam = sqlCmd.Parameters.AddWithValue("@login_name", uname)
            myParam = sqlCmd.Parameters.AddWithValue("@User_ID", id)
            ' The connection is opened only when it is Closed. An already open shared connection
            ' is reused as it is.
            If (gConnection.State = ConnectionState.Closed) Then
                sqlCmd.Connection.Open()
            End If

            CheckLoginNameExisting = sqlCmd.ExecuteScalar()

            sqlCmd = Nothing
        Catch oExcept As Exception
            CreateErrorEMailMessage(Me, oExcept.StackTrace, oExcept.Message, True, "")


        End Try
        ' The shared connection is closed on both the success and the error paths, so callers must
        ' not expect it to stay open.
        gConnection.Close()
    End Function
    ''' <summary>
    ''' Counts matching login names with the stored procedure and returns True when the count is
    ''' above zero. For example, a count of 1 gives True and 0 gives False. A failed query, or a
    ''' DBNull count that CInt cannot convert, is mailed and returns False, the same as "no
    ''' duplicate".
    ''' </summary>
    Public Function CheckLoginName() As Boolean
        Dim sqlCmd As SqlCommand
        Dim myParam As SqlParameter
        Dim sqlText As String = ""
        Dim uname As String = "" & Trim(Me.txtLoginName.Text)
        Dim itemCount As Integer

        Try
            sqlText = ResourceSQL.IDR_USER_LOGIN_NAME_DUPES
            sqlCmd = New SqlCommand(sqlText, gConnection)
            sqlCmd.CommandType = System.Data.CommandType.StoredProcedure
            myParam = sqlCmd.Parameters.AddWithValue("@login_name", uname)
            If (gConnection.State = ConnectionState.Closed) Then
                sqlCmd.Connection.Open()
            End If

            itemCount = CInt(sqlCmd.ExecuteScalar())

            If itemCount > 0 Then
                CheckLoginName = True
            Else
                CheckLoginName = False
            End If

            sqlCmd = Nothing
        Catch oExcept As Exception
            CreateErrorEMailMessage(Me, oExcept.StackTrace, oExcept.Message, True, "")

        End Try
        gConnection.Close()
    End Function

    Private Sub UserEmail_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Copies the e-mail box text into the shared OldValue on each change, so OldValue then
        ' follows the current text rather than the text at focus.
        OldValue = cbb39bf5d13ec75bef7990bd4e6f3d73d.Text
    End Sub

    Private Sub UserEmail_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Uses the same Escape helper as ProfileText_KeyDown, but on key release.
        RestoreTextOnEscape(cbb39bf5d13ec75bef7990bd4e6f3d73d, e)
    End Sub

    ''' <summary>
    ''' Calls DeleteUserProvider once for each checked item in lbxUserProviders, using the item's
    ''' Item_Value as the provider id. Each call opens and closes the connection itself.
    ''' </summary>
    Private Sub DeleteUserProviders(ByVal pUserId As Object)
        Dim drSelect As Object
        Dim i As Long
        For Each drSelect In lbxUserProviders.CheckedItems
            i = CType(drSelect, Combo_Item).Item_Value

            DeleteUserProvider(pUserId, i)


        Next
    End Sub

#End Region
    ''' <summary>
    ''' Runs the IDR_USER_PROVIDERS_DELETE text with the user and provider ids, leaving the command
    ''' type at its default of Text. Errors are mailed and swallowed, so one failure does not stop
    ''' the loop in DeleteUserProviders.
    ''' </summary>
    Private Sub DeleteUserProvider(ByVal pUserId As Object, ByVal pProviderId As Object)
        Dim strProc As String

        strProc = ResourceSQL.IDR_USER_PROVIDERS_DELETE

        Try
            If (gConnection.State = ConnectionState.Closed) Then
                gConnection.Open()
            End If


            Dim cmd As SqlCommand


            cmd = New SqlCommand(strProc, gConnection)

            Dim myParam As SqlParameter
            myParam = cmd.Parameters.AddWithValue("@User_ID", pUserId)
            myParam = cmd.Parameters.AddWithValue("@Provider_ID", pProviderId)

            cmd.ExecuteScalar()


            cmd.Dispose()
        Catch eox As Exception

            CreateErrorEMailMessage(Me, eox.StackTrace, eox.Message, True, "")

        End Try

        gConnection.Close()
    End Sub
    ''' <summary>
    ''' Copies the profile controls into the loaded row and builds both an audit text and an update
    ''' statement from it. It then runs the update through daUsers, writes audit rows, saves
    ''' location and provider changes, and rebuilds the user list. It returns False on a concurrency
    ''' conflict, on a caught database error, or when nothing changed, and True otherwise.
    ''' </summary>
    Public Function UpdateUserInfo() As Boolean
        Dim selectItemId As Long
        Dim myUserId As Long = CType(Me.cboUserList.SelectedItem, Combo_Item).Item_Value

        Dim drCurrent As DataRow


        Dim sqlInsertCommand As String
        Dim controlId As String = ""
        Dim functionName As String = msg_DIRTY_FUNCTION_NAME
        Dim UserText As String = ""
        Dim retval As Boolean = True


        ' Only the first row is edited. UserList_SelectedIndexChanged fills just the row matching
        ' the chosen id, and if none matched, Rows(0) throws outside the Try.
        drCurrent = Me.dsUsers.Tables(STR_USERS_TABLE_NAME).Rows(0)

        With drCurrent
            ' The values the row had when it was filled stay in its Original version.
            ' ConcurrencyError later shows them beside these new Current values.
            .BeginEdit()

            .Item(USER_LAST_NAME) = Trim(Me.txtUserLastName.Text)
            .Item(USER_MIDDLE_INITIAL) = Trim(Me.txtUserMiddleInitial.Text)
            .Item("User_First_Name") = Trim(Me.txtUserFirstName.Text)
            .Item(USER_LOGIN_NAME) = Trim(Me.txtLoginName.Text)
            .Item(USER_PROFILE_NAME) = Trim(Me.txtProfileName.Text)
            .Item(USER_PASSWORD) = Trim(Me.txtPassword.Text)
            .Item(USER_TITLE) = Trim(Me.c06abaa8602996480fbfe77fabeaaa8ea.Text)
            .Item(USER_NOTES) = Trim(Me.c1a0e2e7c6f57544ea0ae6e6fd220c05e.Text)
            .Item(USER_EMAIL_ADDRESS) = Trim(Me.cbb39bf5d13ec75bef7990bd4e6f3d73d.Text)
            .Item(USER_CERTIFICATION) = Trim(Me.cbbe464355e6451e56a27b21d08b83a25.Text)
            .Item(USER_SPECIALTY) = Trim(Me.cf4912f7d48cf0f78323e603b386bb7e6.Text)
            .Item(USER_LAST_NPI) = Trim(Me.c233723b2bdfca0a3a3d1d0cf7385d86f.Text)
            .Item(USER_FIRST_NPI) = Trim(Me.ce38624b37cdb6ec5a8ff4e2139b8b35f.Text)
            ' The checkbox state is stored as a Boolean, while the other columns receive trimmed
            ' strings.
            .Item(USER_CURRENTLY_ACTIVE) = IIf(Me.chkCurrentlyActive.Checked, True, False)
            .Item(USER_GROUP_NPI) = Trim(Me.c636045057bdf995133fff3634ca91d80.Text)
            .Item("User_Role") = Trim(Me.txtRole.Text)
            ' The row's id column takes the id text box value. The key passed to BuildUpdateSql,
            ' though, is myUserId taken from the combo box.
            .Item(USER_ID) = Trim(Me.txtIDNumber.Text)
            .Item(USER_TEXT) = Trim(Me.txtUserText.Text)


            .EndEdit()
        End With

        Try
            ' This audit text is written only after the row update succeeds. The location and
            ' provider branches replace it with their own messages.
            UserText = CreateUpdateAudit(Me.dsUsers, STR_USERS_TABLE_NAME, STR_USERS_AUDIT_KEY)
            sqlInsertCommand = BuildUpdateSql(Me.dsUsers, STR_USERS_TABLE_NAME, Macro_Base, myUserId)
            controlId = Microsoft.VisualBasic.Strings.Right(sqlInsertCommand, 4)
            ' When this matches, the row itself counts as unchanged. If neither list is dirty, the
            ' user gets a notice and False. Otherwise only the list changes are saved and audited,
            ' and True is returned without running the row update.
            If controlId = msg_DIRTY_FUNCTION_NAME Then


                ' And, not AndAlso, so both dirty checks always run. Each one compares the checked
                ' items with the snapshot taken when the user was loaded.
                If Dirty_User_Locations() = False And Dirty_User_Providers() = False Then

                    Dim res As MsgBoxResult = MsgBox(msg_NO_DATA_HAS_CHANGED_FOR_UPDATE, _
                             MsgBoxStyle.Information, msgbox_INFORMATION)

                    ' On the no-change path, the data objects are disposed and the connection is
                    ' closed, but the selection and tab are left as they were.
                    retval = False
                    Me.daUsers.Dispose()
                    Me.dsUsers.Dispose()

                    gConnection.Close()
                    Return retval

                Else
                    If Dirty_User_Locations() = True Then

                        UpdateUserLocations(myUserId)
                        ' Order matters: checked locations are inserted first (mSetLocation skips
                        ' existing rows), then rows for unchecked ones are deleted. Together these
                        ' make User_Locations match the list.
                        DeleteLocationsForUser(myUserId)
                        UserText = msg_LOCATION_CHANGED
                        InsertAudit(functionName, UserText, myUserId)
                    End If

                    If Dirty_User_Providers() = True Then

                        UpdateUserProvider(myUserId)
                        ' Both calls walk the same checked items of lbxUserProviders: the first
                        ' inserts a row for each one, the second deletes a row for each one.
                        DeleteUserProviders(myUserId)

                        UserText = msg_PROVIDER_CHANGED
                        InsertAudit(functionName, UserText, myUserId)
                    End If


                    Me.daUsers.Dispose()
                    Me.dsUsers.Dispose()

                    gConnection.Close()

                    ' Returns to the placeholder entry and the profile tab before the success
                    ' message.
                    Me.cboUserList.SelectedIndex = 0
                    Me.tcUserProfile.SelectedTab = Me.tpProfile
                    Me.Refresh()
                    MsgBox(msg_USER_UPDATE_SUCCESS)
                    Return retval

                End If


            End If

            ' Update runs on gConnection, which the earlier helpers may have closed.
            If (gConnection.State <> ConnectionState.Open) Then
                gConnection.Open()
            End If

            ' The update command is a plain text command carrying the built SQL with no parameters
            ' added, so the statement must be complete by itself.
            Me.daUsers.UpdateCommand = gConnection.CreateCommand
            Me.daUsers.UpdateCommand.CommandText = sqlInsertCommand

            ' Update runs the command for the Modified row. If it affects zero rows, the adapter
            ' raises DBConcurrencyException, which is handled below.
            Dim rowsaffected As Integer = Me.daUsers.Update(Me.dsUsers, STR_USERS_TABLE_NAME)

            ' The row audit is written only once Update has returned without throwing.
            InsertAudit(functionName, UserText, myUserId)
        Catch dbx As DBConcurrencyException
            retval = False
            ' Shows the conflict dialog and returns False, skipping the list saves and the list
            ' rebuild below.
            Call ConcurrencyError()
            Return retval

        Catch oExcept As Exception

            ' For any other error, the method mails it, sets False, and still carries on to the
            ' list saves, the rebuild and the success message.
            CreateErrorEMailMessage(Me, oExcept.StackTrace, oExcept.Message, True, "")
            retval = False

        End Try

        Me.daUsers.Dispose()

        ' The same insert-then-delete order as the list-only branch, but here the audit row is
        ' written before the lists are saved.
        If Dirty_User_Locations() = True Then
            UserText = msg_LOCATION_CHANGED
            InsertAudit(functionName, UserText, myUserId)

            UpdateUserLocations(myUserId)
            DeleteLocationsForUser(myUserId)
        End If

        If Dirty_User_Providers() = True Then
            UserText = msg_PROVIDER_CHANGED
            InsertAudit(functionName, UserText, myUserId)

            UpdateUserProvider(myUserId)
            DeleteUserProviders(myUserId)
        End If
  
        gConnection.Close()

        Dim newItem As String
        ' The list is rebuilt as the placeholder at index 0 followed by the users from
        ' FillComboBox. Setting index 0 afterwards raises SelectedIndexChanged, which reloads
        ' dsUsers for id 0.
        Me.cboUserList.Items.Clear()
        newItem = USER_SELECT
        ' Add the Select an Item entry with an Id of zero

        Dim itmx As New Combo_Item(selectItemId, newItem)
        Dim count As Integer = Me.cboUserList.Items.Add(itmx)
        FillComboBox(Me.cboUserList, "Users", 0)

        Me.cboUserList.SelectedIndex = 0
        Me.tcUserProfile.SelectedTab = Me.tpProfile

        Me.dsUsers.Dispose()
        Me.Refresh()
        MsgBox(msg_USER_UPDATE_SUCCESS)

        Return retval


    End Function

  
    Private Sub ConcurrencyError()
        ' Fills the frmConcurrency grid with one row per Users column: the column name, its
        ' Original value and its Current edited value. GetCurrentDBValues then writes the database
        ' value into the fourth cell of row i for column i, so the grid must be built first, in
        ' column order.
        Dim drCurrent As DataRow = Me.dsUsers.Tables(STR_USERS_TABLE_NAME).Rows(0)

        Dim dt As DataTable

        Dim myId As Long
        myId = CType(Me.cboUserList.SelectedItem, Combo_Item).Item_Value


        Try
            ' Clearing first keeps grid row i aligned with column i.
            My.Forms.frmConcurrency.dgvConcurrency.Rows.Clear()

            dt = Me.dsUsers.Tables(STR_USERS_TABLE_NAME)

            Dim col As DataColumn

            For Each col In dsUsers.Tables(STR_USERS_TABLE_NAME).Columns


                Dim dColumn As Type = dsUsers.Tables(STR_USERS_TABLE_NAME).Columns(col.Ordinal()).DataType

                ' For a null column the value is DBNull, whose ToString is empty, so the cell
                ' shows blank.
                Dim currVal As String = "" & drCurrent(dt.Columns(col.Ordinal()), DataRowVersion.Current).ToString
                Dim origVal As String = "" & drCurrent(dt.Columns(col.Ordinal()), DataRowVersion.Original).ToString

                If dColumn.Name <> DATETIME_STRING Then
                    My.Forms.frmConcurrency.dgvConcurrency.Rows.Add(dt.Columns(col.Ordinal()).ToString(), origVal, currVal)
                Else
                    ' An empty DateTime value makes TimeValue throw, which lands in the catch, so
                    ' the dialog is not shown.
                    currVal = String.Format(PERCENT_DATE_FORMAT, TimeValue(currVal))
                    origVal = String.Format(PERCENT_DATE_FORMAT, TimeValue(origVal))

                    My.Forms.frmConcurrency.dgvConcurrency.Rows.Add(dt.Columns(col.Ordinal()).ToString(), origVal, currVal)
                End If

            Next

       
            ' Must follow the loop, because it writes into rows the loop created.
            GetCurrentDBValues()

            My.Forms.frmConcurrency.txtMessage.Text = REFRESHED_RECORD

            Dim result = My.Forms.frmConcurrency.ShowDialog()



       
            ' dt is the table inside dsUsers, not a copy of it.
            dt.Dispose()

        Catch oex As Exception
            CreateErrorEMailMessage(Me, oex.StackTrace, oex.Message, True, "")
        End Try

    End Sub

   
    ''' <summary>
    ''' Saves the checked locations for the user.
    ''' </summary>
    Private Sub UpdateUserLocations(ByVal pUserId As Object)
        ' UpdateLawyerLocs calls mSetLocation for each checked location, and mSetLocation inserts
        ' a row only if that user and location pair is missing.
        UpdateLawyerLocs(pUserId)
    End Sub

    ''' <summary>
    ''' Removes the user's rows for the locations left unchecked.
    ''' </summary>
    Private Sub DeleteLocationsForUser(ByVal pUserId As Object)
        ' Runs one DELETE per unchecked location. Locations never stored simply affect zero rows.
        ' An error stops the loop and leaves the remaining unchecked locations in place.
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            For i As Integer = 0 To lbxLocs.Items.Count - 1
                If Not lbxLocs.GetItemChecked(i) Then
                    ' Uses the same Key_value and Location columns that mSetLocation inserts.
                    Dim cmd As New SqlCommand("DELETE FROM User_Locations WHERE Key_value = @key AND Location = @location", gConnection)
                    cmd.Parameters.AddWithValue("@key", pUserId)
                    cmd.Parameters.AddWithValue("@location", CType(lbxLocs.Items(i), Combo_Item).Item_Value)
                    cmd.ExecuteNonQuery()
                End If
            Next
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        gConnection.Close()
    End Sub

    ''' <summary>
    ''' Adds a row for each checked provider of the user.
    ''' </summary>
    Private Sub UpdateUserProvider(ByVal pUserId As Object)
        ' Inserts one row per checked provider. Unlike mSetLocation, it first checks nothing, and
        ' an error on one insert skips the rest.
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            For Each item As Object In lbxUserProviders.CheckedItems
                Dim cmd As New SqlCommand("INSERT INTO User_Providers (User_ID, Provider_ID) VALUES (@User_ID, @Provider_ID)", gConnection)
                cmd.Parameters.AddWithValue("@User_ID", pUserId)
                cmd.Parameters.AddWithValue("@Provider_ID", CType(item, Combo_Item).Item_Value)
                cmd.ExecuteNonQuery()
            Next
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        gConnection.Close()
    End Sub


#Region "Profile Tab Events"
    ' The profile's text boxes: Escape puts back the text they had when they took focus; the text
    ' is trimmed when they are left.
    Private Sub ProfileText_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtIDNumber.GotFocus, txtUserMiddleInitial.GotFocus, txtUserFirstName.GotFocus, _
            txtRole.GotFocus, txtUserLastName.GotFocus, txtUserText.GotFocus, _
            txtPassword.GotFocus, txtLoginName.GotFocus, txtProfileName.GotFocus
        ' OldValue is one shared field, so only the control that most recently took focus can have
        ' its text restored.
        OldValue = CType(sender, Control).Text
    End Sub
    Private Sub ProfileText_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtIDNumber.KeyDown, txtUserMiddleInitial.KeyDown, txtUserFirstName.KeyDown, _
            txtRole.KeyDown, txtUserLastName.KeyDown, txtUserText.KeyDown, _
            txtPassword.KeyDown, txtLoginName.KeyDown, txtProfileName.KeyDown, _
            c233723b2bdfca0a3a3d1d0cf7385d86f.KeyDown, c636045057bdf995133fff3634ca91d80.KeyDown, cbbe464355e6451e56a27b21d08b83a25.KeyDown, _
            ce38624b37cdb6ec5a8ff4e2139b8b35f.KeyDown, cf4912f7d48cf0f78323e603b386bb7e6.KeyDown, cbb39bf5d13ec75bef7990bd4e6f3d73d.KeyDown
        ' Besides the text boxes, this also covers the five masked boxes and the e-mail box.
        ' TenDigits_GotFocus sets OldValue for the masked boxes.
        RestoreTextOnEscape(CType(sender, Control), e)
    End Sub
    Private Sub ProfileText_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtIDNumber.Leave, txtUserMiddleInitial.Leave, txtUserFirstName.Leave, _
            txtRole.Leave, txtUserLastName.Leave, txtUserText.Leave, _
            txtPassword.Leave, txtLoginName.Leave, txtProfileName.Leave, _
            cbb39bf5d13ec75bef7990bd4e6f3d73d.Leave
        ' FormatText reformats the text on leaving. Prefixing "" turns a Nothing result into an
        ' empty string. The masked boxes are not in this list, so their text is not reformatted.
        CType(sender, Control).Text = "" & FormatText(CType(sender, Control).Text)
    End Sub
    Private Sub FirstName_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles txtUserFirstName.MouseClick
        txtUserFirstName.SelectAll()
    End Sub
    ' The five 10-digit numbers (NPIs, certification, specialty): the whole number is selected on
    ' entry, and a filled one must be 10 digits.
    Private Sub TenDigits_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles c233723b2bdfca0a3a3d1d0cf7385d86f.GotFocus, c636045057bdf995133fff3634ca91d80.GotFocus, cbbe464355e6451e56a27b21d08b83a25.GotFocus, _
            ce38624b37cdb6ec5a8ff4e2139b8b35f.GotFocus, cf4912f7d48cf0f78323e603b386bb7e6.GotFocus
        CType(sender, TextBoxBase).SelectAll()
        OldValue = CType(sender, Control).Text
    End Sub
    Private Sub TenDigits_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles c233723b2bdfca0a3a3d1d0cf7385d86f.Validating, c636045057bdf995133fff3634ca91d80.Validating, cbbe464355e6451e56a27b21d08b83a25.Validating, _
            ce38624b37cdb6ec5a8ff4e2139b8b35f.Validating, cf4912f7d48cf0f78323e603b386bb7e6.Validating
        Dim box As TextBoxBase = CType(sender, TextBoxBase)
        ' A blank box passes. Otherwise the text needs exactly 10 characters and must be numeric:
        ' "12345" fails on length, "123456789a" fails IsNumeric, and "1234567890" passes.
        ' "1.23456789" is also 10 characters and numeric, so it passes too.
        If Trim(box.Text) <> "" AndAlso (Len(box.Text) <> 10 Or Not IsNumeric(box.Text)) Then
            ' Cancelling keeps focus in the box, and the error mark stays until Checked_Validated
            ' clears it.
            e.Cancel = True
            box.SelectAll()
            ErrorProvider1.SetError(box, "Enter 10 digits")
        End If
    End Sub
    Private Sub Checked_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles c233723b2bdfca0a3a3d1d0cf7385d86f.Validated, c636045057bdf995133fff3634ca91d80.Validated, cbbe464355e6451e56a27b21d08b83a25.Validated, _
            ce38624b37cdb6ec5a8ff4e2139b8b35f.Validated, cf4912f7d48cf0f78323e603b386bb7e6.Validated, cbb39bf5d13ec75bef7990bd4e6f3d73d.Validated
        ' Validated fires only when Validating was not cancelled, so the mark is cleared once the
        ' value is accepted.
        ErrorProvider1.SetError(CType(sender, Control), "")
    End Sub
    Private Sub LastNPI_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles c233723b2bdfca0a3a3d1d0cf7385d86f.TextChanged
        ' Completing a mask moves focus along a chain: specialty goes to last NPI, last NPI to
        ' group NPI, group NPI to txtIDNumber, first NPI to group NPI, and certification to
        ' txtRole.
        If c233723b2bdfca0a3a3d1d0cf7385d86f.MaskCompleted Then c636045057bdf995133fff3634ca91d80.Focus()
    End Sub
    Private Sub GroupNPI_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles c636045057bdf995133fff3634ca91d80.TextChanged
        If c636045057bdf995133fff3634ca91d80.MaskCompleted Then txtIDNumber.Focus()
    End Sub
    Private Sub Certification_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbbe464355e6451e56a27b21d08b83a25.TextChanged
        If cbbe464355e6451e56a27b21d08b83a25.MaskCompleted Then txtRole.Focus()
    End Sub
    Private Sub FirstNPI_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ce38624b37cdb6ec5a8ff4e2139b8b35f.TextChanged
        If ce38624b37cdb6ec5a8ff4e2139b8b35f.MaskCompleted Then c636045057bdf995133fff3634ca91d80.Focus()
    End Sub
    Private Sub Specialty_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cf4912f7d48cf0f78323e603b386bb7e6.TextChanged
        If cf4912f7d48cf0f78323e603b386bb7e6.MaskCompleted Then c233723b2bdfca0a3a3d1d0cf7385d86f.Focus()
    End Sub
    Private Sub Email_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cbb39bf5d13ec75bef7990bd4e6f3d73d.Validating
        ' Only the presence of an "@" is checked. "a@" passes, "abc" fails, and a blank box
        ' passes.
        If Trim(cbb39bf5d13ec75bef7990bd4e6f3d73d.Text) <> "" AndAlso Not cbb39bf5d13ec75bef7990bd4e6f3d73d.Text.Contains("@") Then
            e.Cancel = True
            cbb39bf5d13ec75bef7990bd4e6f3d73d.SelectAll()
            ErrorProvider1.SetError(cbb39bf5d13ec75bef7990bd4e6f3d73d, "Enter an e-mail address")
        End If
    End Sub
    Private Sub Title_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles c06abaa8602996480fbfe77fabeaaa8ea.GotFocus
        ' For combo boxes, OldValue holds the selected index as text rather than the displayed
        ' text, for example "-1" when nothing is selected.
        OldValue = CStr(c06abaa8602996480fbfe77fabeaaa8ea.SelectedIndex)
    End Sub
    Private Sub Title_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles c06abaa8602996480fbfe77fabeaaa8ea.KeyDown
        RestoreIndexOnEscape(c06abaa8602996480fbfe77fabeaaa8ea, e)
    End Sub
    Private Sub UserList_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles cboUserList.Enter
        OldValue = CStr(cboUserList.SelectedIndex)
    End Sub
    Private Sub UserList_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboUserList.SelectedIndexChanged
        ' Reads the chosen user's row, which UpdateUserInfo edits and saves.
        If cboUserList.SelectedItem Is Nothing Then Exit Sub
        ' Each selection replaces the data set and adapter, discarding any unsaved edits to the
        ' previous user's row.
        Me.dsUsers = New DataSet
        ' The id goes in as a parameter; only the fixed table and column constants are
        ' concatenated.
        Me.daUsers = New SqlDataAdapter("SELECT * FROM " & STR_USERS_TABLE_NAME & " WHERE " & USER_ID & " = @User_ID", gConnection)
        Me.daUsers.SelectCommand.Parameters.AddWithValue("@User_ID", CType(cboUserList.SelectedItem, Combo_Item).Item_Value)
        ' AddWithKey brings the table's primary key into the schema along with the columns.
        Me.daUsers.MissingSchemaAction = MissingSchemaAction.AddWithKey
        Try
            ' If no row matches, the table stays empty, and UpdateUserInfo then throws on Rows(0).
            Me.daUsers.Fill(Me.dsUsers, STR_USERS_TABLE_NAME)
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        ' Closes the shared connection whatever state the fill left it in.
        gConnection.Close()
    End Sub
#End Region

End Class
