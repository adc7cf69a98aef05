Imports System.Data.SqlClient

Partial Public Class frmUsers
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    Dim c46f72d788ec94c3ae7cc08388905eb49 As DataSet
    Dim c22425b9f70383822c8e34d4ba4ae0a8f As SqlDataAdapter

    Friend WithEvents cbb22de21c94682e460a5bedda4313962 As System.Windows.Forms.TabControl
    Friend WithEvents ca8b89685c1ebb435e30cd94a66a1afd0 As System.Windows.Forms.TabPage
    Friend WithEvents c0b431ec5c82dbab684ed9a2292a5f3e7 As System.Windows.Forms.TextBox
    Friend WithEvents c636045057bdf995133fff3634ca91d80 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents ce38624b37cdb6ec5a8ff4e2139b8b35f As System.Windows.Forms.MaskedTextBox
    Friend WithEvents c233723b2bdfca0a3a3d1d0cf7385d86f As System.Windows.Forms.MaskedTextBox
    Friend WithEvents c7685420b28fa883bbb386230b3b2c233 As System.Windows.Forms.TextBox
    Friend WithEvents c467f22cc4153fac0e5bde48d041b135c As System.Windows.Forms.TextBox
    Friend WithEvents cf4912f7d48cf0f78323e603b386bb7e6 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents cbbe464355e6451e56a27b21d08b83a25 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents c508b95378d786e83faaeb01da080861b As System.Windows.Forms.CheckBox
    Friend WithEvents c06abaa8602996480fbfe77fabeaaa8ea As System.Windows.Forms.ComboBox
    Friend WithEvents c1a0e2e7c6f57544ea0ae6e6fd220c05e As System.Windows.Forms.TextBox
    Friend WithEvents c5f840d50ed4d0952c8eb429d3e75831c As System.Windows.Forms.TextBox
    Friend WithEvents c9c7edd44119043ea5def849f2a468ec5 As System.Windows.Forms.TextBox
    Friend WithEvents ce871cdf0bd92df09f4362ca5ae988f95 As System.Windows.Forms.TextBox
    Friend WithEvents c5c6cf339327a87b85958159bc401bb84 As System.Windows.Forms.ComboBox
    Friend WithEvents c01f3c7689231d652ad9426f5ee2e578e As System.Windows.Forms.CheckedListBox
    Friend WithEvents c128c2b71d94718d99c9644caec965509 As System.Windows.Forms.TextBox
    Friend WithEvents c151a271fefb74f1be851bed4dd79379c As System.Windows.Forms.TextBox
    Friend WithEvents cc30714d3d77098d643641fbcc831b032 As System.Windows.Forms.TextBox
    Friend WithEvents cbb39bf5d13ec75bef7990bd4e6f3d73d As System.Windows.Forms.TextBox

#End Region

#Region "Edit User Info Methods"
    Public Function CheckLoginNameExisting() As Boolean
        Dim sqlCmd As SqlCommand
        Dim myParam As SqlParameter
        Dim sqlText As String = ""
        Dim uname As String = "" & Trim(Me.cc30714d3d77098d643641fbcc831b032.Text)
        Dim id As Long = CType(Me.c5c6cf339327a87b85958159bc401bb84.SelectedItem, ItemX).Value


        Try

            sqlText = ResourceSQL.IDR_USER_LOGIN_NAME_DUPES_UPDATE
            sqlCmd = New SqlCommand(sqlText, CMacroDBConnection)
            sqlCmd.CommandType = System.Data.CommandType.StoredProcedure
            myParam = sqlCmd.Parameters.AddWithValue("@login_name", uname)
            myParam = sqlCmd.Parameters.AddWithValue("@User_ID", id)
            If (CMacroDBConnection.State = ConnectionState.Closed) Then
                sqlCmd.Connection.Open()
            End If

            CheckLoginNameExisting = sqlCmd.ExecuteScalar()

            sqlCmd = Nothing
        Catch oExcept As Exception
            SharedMethods.ShowError(Me, oExcept.StackTrace, oExcept.Message, True, "")


        End Try
        CMacroDBConnection.Close()
    End Function
    Public Function CheckLoginName() As Boolean
        Dim sqlCmd As SqlCommand
        Dim myParam As SqlParameter
        Dim sqlText As String = ""
        Dim uname As String = "" & Trim(Me.cc30714d3d77098d643641fbcc831b032.Text)
        Dim itemCount As Integer

        Try
            sqlText = ResourceSQL.IDR_USER_LOGIN_NAME_DUPES
            sqlCmd = New SqlCommand(sqlText, CMacroDBConnection)
            sqlCmd.CommandType = System.Data.CommandType.StoredProcedure
            myParam = sqlCmd.Parameters.AddWithValue("@login_name", uname)
            If (CMacroDBConnection.State = ConnectionState.Closed) Then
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
            SharedMethods.ShowError(Me, oExcept.StackTrace, oExcept.Message, True, "")

        End Try
        CMacroDBConnection.Close()
    End Function

    Private Sub UserEmail_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Global_Unsaved_Data = cbb39bf5d13ec75bef7990bd4e6f3d73d.Text
    End Sub

    Private Sub UserEmail_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Global_AutoCompleteTextBoxKeyUp(cbb39bf5d13ec75bef7990bd4e6f3d73d, e)
    End Sub

    Private Sub DeleteUserProviders(ByVal pUserId As Object)
        Dim drSelect As Object
        Dim i As Long
        For Each drSelect In c01f3c7689231d652ad9426f5ee2e578e.CheckedItems
            i = CType(drSelect, ItemX).Value

            DeleteUserProvider(pUserId, i)


        Next
    End Sub

#End Region
    Private Sub DeleteUserProvider(ByVal pUserId As Object, ByVal pProviderId As Object)
        Dim strProc As String

        strProc = ResourceSQL.IDR_USER_PROVIDERS_DELETE

        Try
            If (CMacroDBConnection.State = ConnectionState.Closed) Then
                CMacroDBConnection.Open()
            End If


            Dim cmd As SqlCommand


            cmd = New SqlCommand(strProc, CMacroDBConnection)

            Dim myParam As SqlParameter
            myParam = cmd.Parameters.AddWithValue("@User_ID", pUserId)
            myParam = cmd.Parameters.AddWithValue("@Provider_ID", pProviderId)

            cmd.ExecuteScalar()


            cmd.Dispose()
        Catch eox As Exception

            SharedMethods.ShowError(Me, eox.StackTrace, eox.Message, True, "")

        End Try

        CMacroDBConnection.Close()
    End Sub
    Public Function UpdateUserInfo() As Boolean
        Dim selectItemId As Long
        Dim myUserId As Long = CType(Me.c5c6cf339327a87b85958159bc401bb84.SelectedItem, ItemX).Value

        Dim drCurrent As DataRow


        Dim sqlInsertCommand As String
        Dim controlId As String = ""
        Dim functionName As String = msg_DIRTY_FUNCTION_NAME
        Dim UserText As String = ""
        Dim retval As Boolean = True


        drCurrent = Me.c46f72d788ec94c3ae7cc08388905eb49.Tables(STR_USERS_TABLE_NAME).Rows(0)

        With drCurrent
            .BeginEdit()

            .Item(USER_LAST_NAME) = Trim(Me.c5f840d50ed4d0952c8eb429d3e75831c.Text)
            .Item(USER_MIDDLE_INITIAL) = Trim(Me.c128c2b71d94718d99c9644caec965509.Text)
            .Item("User_First_Name") = Trim(Me.c151a271fefb74f1be851bed4dd79379c.Text)
            .Item(USER_LOGIN_NAME) = Trim(Me.cc30714d3d77098d643641fbcc831b032.Text)
            .Item(USER_PROFILE_NAME) = Trim(Me.ce871cdf0bd92df09f4362ca5ae988f95.Text)
            .Item(USER_PASSWORD) = Trim(Me.c9c7edd44119043ea5def849f2a468ec5.Text)
            .Item(USER_TITLE) = Trim(Me.c06abaa8602996480fbfe77fabeaaa8ea.Text)
            .Item(USER_NOTES) = Trim(Me.c1a0e2e7c6f57544ea0ae6e6fd220c05e.Text)
            .Item(USER_EMAIL_ADDRESS) = Trim(Me.cbb39bf5d13ec75bef7990bd4e6f3d73d.Text)
            .Item(USER_CERTIFICATION) = Trim(Me.cbbe464355e6451e56a27b21d08b83a25.Text)
            .Item(USER_SPECIALTY) = Trim(Me.cf4912f7d48cf0f78323e603b386bb7e6.Text)
            .Item(USER_LAST_NPI) = Trim(Me.c233723b2bdfca0a3a3d1d0cf7385d86f.Text)
            .Item(USER_FIRST_NPI) = Trim(Me.ce38624b37cdb6ec5a8ff4e2139b8b35f.Text)
            .Item(USER_CURRENTLY_ACTIVE) = IIf(Me.c508b95378d786e83faaeb01da080861b.Checked, True, False)
            .Item(USER_GROUP_NPI) = Trim(Me.c636045057bdf995133fff3634ca91d80.Text)
            .Item("User_Role") = Trim(Me.c467f22cc4153fac0e5bde48d041b135c.Text)
            .Item(USER_ID) = Trim(Me.c0b431ec5c82dbab684ed9a2292a5f3e7.Text)
            .Item(USER_TEXT) = Trim(Me.c7685420b28fa883bbb386230b3b2c233.Text)


            .EndEdit()
        End With

        Try
            UserText = CreateUpdateAudit(Me.c46f72d788ec94c3ae7cc08388905eb49, STR_USERS_TABLE_NAME, STR_USERS_AUDIT_KEY)
            sqlInsertCommand = CreateInsertStatement(Me.c46f72d788ec94c3ae7cc08388905eb49, STR_USERS_TABLE_NAME, Macro_Base, myUserId)
            controlId = Microsoft.VisualBasic.Strings.Right(sqlInsertCommand, 4)
            If controlId = msg_DIRTY_FUNCTION_NAME Then


                If Dirty_User_Locations() = False And Dirty_User_Providers() = False Then

                    Dim res As MsgBoxResult = MsgBox(msg_NO_DATA_HAS_CHANGED_FOR_UPDATE, _
                             MsgBoxStyle.Information, msgbox_INFORMATION)

                    retval = False
                    Me.c22425b9f70383822c8e34d4ba4ae0a8f.Dispose()
                    Me.c46f72d788ec94c3ae7cc08388905eb49.Dispose()

                    CMacroDBConnection.Close()
                    Return retval

                Else
                    If Dirty_User_Locations() = True Then

                        UpdateUserLocations(myUserId)
                        DeleteLocationsForUser(myUserId)
                        UserText = msg_LOCATION_CHANGED
                        AuditChange(functionName, UserText, myUserId)
                    End If

                    If Dirty_User_Providers() = True Then

                        UpdateUserProvider(myUserId)
                        DeleteUserProviders(myUserId)

                        UserText = msg_PROVIDER_CHANGED
                        AuditChange(functionName, UserText, myUserId)
                    End If


                    Me.c22425b9f70383822c8e34d4ba4ae0a8f.Dispose()
                    Me.c46f72d788ec94c3ae7cc08388905eb49.Dispose()

                    CMacroDBConnection.Close()

                    Me.c5c6cf339327a87b85958159bc401bb84.SelectedIndex = 0
                    Me.cbb22de21c94682e460a5bedda4313962.SelectedTab = Me.ca8b89685c1ebb435e30cd94a66a1afd0
                    Me.Refresh()
                    CMsgBoxWrapper.Show(msg_USER_UPDATE_SUCCESS)
                    Return retval

                End If


            End If

            If (CMacroDBConnection.State <> ConnectionState.Open) Then
                CMacroDBConnection.Open()
            End If

            Me.c22425b9f70383822c8e34d4ba4ae0a8f.UpdateCommand = CMacroDBConnection.CreateCommand
            Me.c22425b9f70383822c8e34d4ba4ae0a8f.UpdateCommand.CommandText = sqlInsertCommand

            Dim rowsaffected As Integer = Me.c22425b9f70383822c8e34d4ba4ae0a8f.Update(Me.c46f72d788ec94c3ae7cc08388905eb49, STR_USERS_TABLE_NAME)

            AuditChange(functionName, UserText, myUserId)
        Catch dbx As DBConcurrencyException
            retval = False
            Call ConcurrencyError()
            Return retval

        Catch oExcept As Exception

            SharedMethods.ShowError(Me, oExcept.StackTrace, oExcept.Message, True, "")
            retval = False

        End Try

        Me.c22425b9f70383822c8e34d4ba4ae0a8f.Dispose()

        If Dirty_User_Locations() = True Then
            UserText = msg_LOCATION_CHANGED
            AuditChange(functionName, UserText, myUserId)

            UpdateUserLocations(myUserId)
            DeleteLocationsForUser(myUserId)
        End If

        If Dirty_User_Providers() = True Then
            UserText = msg_PROVIDER_CHANGED
            AuditChange(functionName, UserText, myUserId)

            UpdateUserProvider(myUserId)
            DeleteLocationsForUser(myUserId)
        End If
  
        CMacroDBConnection.Close()

        Dim newItem As String
        Me.c5c6cf339327a87b85958159bc401bb84.Items.Clear()
        newItem = USER_SELECT
        ' Add the Select an Item entry with an Id of zero

        Dim itmx As New ItemX(selectItemId, newItem)
        Dim count As Integer = Me.c5c6cf339327a87b85958159bc401bb84.Items.Add(itmx)
        PopulateComboBox(Me.c5c6cf339327a87b85958159bc401bb84, "Users", 0)

        Me.c5c6cf339327a87b85958159bc401bb84.SelectedIndex = 0
        Me.cbb22de21c94682e460a5bedda4313962.SelectedTab = Me.ca8b89685c1ebb435e30cd94a66a1afd0

        Me.c46f72d788ec94c3ae7cc08388905eb49.Dispose()
        Me.Refresh()
        CMsgBoxWrapper.Show(msg_USER_UPDATE_SUCCESS)

        Return retval


    End Function

  
    Private Sub ConcurrencyError()
        Dim drCurrent As DataRow = Me.c46f72d788ec94c3ae7cc08388905eb49.Tables(STR_USERS_TABLE_NAME).Rows(0)

        Dim dt As DataTable

        Dim myId As Long
        myId = CType(Me.c5c6cf339327a87b85958159bc401bb84.SelectedItem, ItemX).Value


        Try
            My.Forms.CDataGridView11.CreateGrid.Rows.Clear()

            dt = Me.c46f72d788ec94c3ae7cc08388905eb49.Tables(STR_USERS_TABLE_NAME)

            Dim col As DataColumn

            For Each col In c46f72d788ec94c3ae7cc08388905eb49.Tables(STR_USERS_TABLE_NAME).Columns


                Dim dColumn As Type = c46f72d788ec94c3ae7cc08388905eb49.Tables(STR_USERS_TABLE_NAME).Columns(col.Ordinal()).DataType

                Dim currVal As String = "" & drCurrent(dt.Columns(col.Ordinal()), DataRowVersion.Current).ToString
                Dim origVal As String = "" & drCurrent(dt.Columns(col.Ordinal()), DataRowVersion.Original).ToString

                If dColumn.Name <> DATETIME_STRING Then
                    My.Forms.CDataGridView11.CreateGrid.Rows.Add(dt.Columns(col.Ordinal()).ToString(), origVal, currVal)
                Else
                    currVal = String.Format(PERCENT_DATE_FORMAT, TimeValue(currVal))
                    origVal = String.Format(PERCENT_DATE_FORMAT, TimeValue(origVal))

                    My.Forms.CDataGridView11.CreateGrid.Rows.Add(dt.Columns(col.Ordinal()).ToString(), origVal, currVal)
                End If

            Next

       
            GetCurrentDBValues()

            My.Forms.CDataGridView11.RefreshedRecord.Text = REFRESHED_RECORD

            Dim result = My.Forms.CDataGridView11.ShowDialog()



       
            dt.Dispose()

        Catch oex As Exception
            SharedMethods.ShowError(Me, oex.StackTrace, oex.Message, True, "")
        End Try

    End Sub

   
End Class
