Imports System.Data.SqlClient
Imports Microsoft.Win32

Partial Public Class frmUsers
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Receives the ExecuteScalar result in SaveRecord. After an insert that is the new idx. After
    ''' an update it is 0, because the UPDATE returns no row and CLng(Nothing) is 0. SaveRecord sets
    ''' it back to 0 before returning.
    ''' </summary>
    Private lngNewUserID As Long
    ''' <summary>
    ''' Cleared at the start of each save and set when a taken user name or login name stops the
    ''' save.
    ''' </summary>
    Private bSaveNew As Boolean
    ''' <summary>
    ''' Set by cmdSave_Click from the selected cboGroup entry and read by SaveRecord to choose
    ''' between INSERT and UPDATE, so SaveRecord must only run after cmdSave_Click has set it.
    ''' </summary>
    Private bNewUser As Boolean

    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents clstListGroupAccess As System.Windows.Forms.CheckedListBox
    Friend WithEvents txtBranch As System.Windows.Forms.TextBox
    Friend WithEvents txtBarangay As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtHouseStreet As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtcityTown As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtProvince As System.Windows.Forms.TextBox
    Friend WithEvents txtZip As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployeeID As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtPass As System.Windows.Forms.MaskedTextBox
    Friend WithEvents chkStatus As System.Windows.Forms.CheckBox
    Friend WithEvents cbbBranchAccess As System.Windows.Forms.ComboBox
    Friend WithEvents txtUsername As System.Windows.Forms.TextBox
    Friend WithEvents txtLoginName As System.Windows.Forms.TextBox
    Friend WithEvents txtSignature As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Despite its name, this combo lists users: each entry's value is a userlist idx, and the
    ''' entry with value 0 stands for a new user.
    ''' </summary>
    Friend WithEvents cboGroup As System.Windows.Forms.ComboBox
    Friend WithEvents clstListBranchAccess As System.Windows.Forms.CheckedListBox
    Friend WithEvents txtLastname As System.Windows.Forms.TextBox
    Friend WithEvents txtFirstname As System.Windows.Forms.TextBox
    Friend WithEvents txtMiddlename As System.Windows.Forms.TextBox
    Friend WithEvents txtMobile As System.Windows.Forms.TextBox

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim i As Long
        Dim userIDX As Long
        Dim userName As String

        ' This is read before validation, so an item must be selected. With none, the cast yields
        ' Nothing and reading Item_Value throws.
        i = CLng(CType(cboGroup.SelectedItem, Combo_Item).Item_Value)
        userIDX = 0
        userName = ""
        bSaveNew = False

        ' Each check returns False when its box fails, and the save stops at the first failing
        ' one. First name is not among the required boxes.
        If Not Basic_Validation_Module.basic_Validate.sub_Text_Box(txtUsername, modTranslator.Translate(20)) Then Exit Sub
        If Not Basic_Validation_Module.basic_Validate.sub_Text_Box(txtLastname, modTranslator.Translate(4)) Then Exit Sub
        If Not Basic_Validation_Module.basic_Validate.sub_Text_Box(txtMiddlename, modTranslator.Translate(31)) Then Exit Sub

        ' Value 0 is the new-user entry. A new user is checked with CheckUserName and
        ' CheckLoginName. An existing user goes through the ...Existing checks, which also receive
        ' the selected idx.
        If i = 0 Then
            bNewUser = True
            If CheckUserName() Then
                bSaveNew = True
                UserAlreadyExistMsg(modTranslator.Translate(25), modTranslator.Translate(28))
                gConnection.Close()
            ElseIf CheckLoginName() Then
                bSaveNew = True
                UserAlreadyExistMsg(modTranslator.Translate(330), modTranslator.Translate(28))
                gConnection.Close()
            Else
                SaveRecord()
            End If
        Else
            bNewUser = False
            If CheckUserNameExisting() Then
                bSaveNew = True
                UserAlreadyExistMsg(modTranslator.Translate(25), modTranslator.Translate(28))
                gConnection.Close()
            ElseIf CheckLoginNameExisting() Then
                bSaveNew = True
                UserAlreadyExistMsg(modTranslator.Translate(330), modTranslator.Translate(28))
                gConnection.Close()
            Else
                SaveRecord()
            End If
        End If
    End Sub


    Private Sub SaveRecord()
        ' Trim turns Nothing into "", so every value here is a non-null string, which
        ' RemoveInjection needs.
        Dim userName As String = "" & Trim(txtUsername.Text)
        Dim lastName As String = "" & Trim(txtLastname.Text)
        Dim firstName As String = "" & Trim(txtFirstname.Text)
        Dim middleName As String = "" & Trim(txtMiddlename.Text)
        Dim signature As String = "" & Trim(txtSignature.Text)
        Dim loginName As String = "" & Trim(txtLoginName.Text)
        Dim branchAccess As String = "" & Trim(cbbBranchAccess.Text)
        Dim fax As String = "" & Trim(txtFax.Text)
        Dim email As String = "" & Trim(txtEmail.Text)
        Dim pass As String = "" & Trim(txtPass.Text)
        Dim employeeID As String = "" & Trim(txtEmployeeID.Text)
        Dim cityTown As String = "" & Trim(txtcityTown.Text)
        Dim houseStreet As String = "" & Trim(txtHouseStreet.Text)
        Dim activeStatus As Boolean = chkStatus.Checked
        Dim barangay As String = "" & Trim(txtBarangay.Text)
        Dim zip As String = "" & Trim(txtZip.Text)
        Dim branch As String = "" & Trim(txtBranch.Text)
        Dim provinceState As String = "" & Trim(txtProvince.Text)
        ' Every new user gets the same encrypted value from this fixed string and gEncryptionKey.
        ' The UPDATE sets neither loginPassword nor dateregistered, so an existing user's stored
        ' password and registration date are kept.
        Dim loginPassword As String = clsSecurity.EncryptString("DEFAULT_PASSWORD", gEncryptionKey)
        Dim dateregistered As Date = Today()
        Dim mobile As String = "" & Trim(txtMobile.Text)
        ' This is the selected user's idx, used as the UPDATE key and for the access rows. It is 0
        ' for a new user, where lngNewUserID is used instead.
        Dim groupID As Long = CLng(CType(cboGroup.SelectedItem, Combo_Item).Item_Value)
        Dim historyType As String = modTranslator.Translate(120)
        Dim sDescription As String = "New user: " & userName & " " & lastName

        Dim userIDX As Long = 0
        Dim sQuery As String = ""
        Dim sSQL As String

        If (bNewUser = True) Then
            sDescription = "New user: " & userName & " " & lastName
            ' The trailing SELECT SCOPE_IDENTITY() returns the idx created by this INSERT, which
            ' ExecuteScalar hands back below.
            sSQL = "INSERT INTO userlist ( " & _
               "usersName, " & _
               "usersLname, " & _
               "usersFname, " & _
               "usersMname, " & _
               "signature, " & _
               "loginName, " & _
               "branchAccess, " & _
               "fax, " & _
               "email, " & _
               "activestatus, " & _
               "zip, " & _
               "pass, " & _
               "employeeID, " & _
               "cityTown, " & _
               "houseStreet, " & _
               "barangay, " & _
               "branch, " & _
               "provinceState, " & _
               "loginPassword, " & _
               "dateregistered, " & _
               "mobile " & _
             ") VALUES ( " & _
               "@usersName, " & _
               "@usersLname, " & _
               "@usersFname, " & _
               "@usersMname, " & _
               "@signature, " & _
               "@loginName, " & _
               "@branchAccess, " & _
               "@fax, " & _
               "@email, " & _
               "@activeStatus, " & _
               "@zip, " & _
               "@pass, " & _
               "@employeeID, " & _
               "@cityTown, " & _
               "@houseStreet, " & _
               "@barangay, " & _
               "@branch, " & _
               "@provinceState, " & _
               "@loginPassword, " & _
               "@dateregistered, " & _
               "@mobile " & _
             ") ; SELECT SCOPE_IDENTITY();"
        Else
            sDescription = "Updated user: " & userName & " " & lastName
            ' groupID is a Long, so concatenating it puts only digits into the statement.
            sSQL = "UPDATE userlist " & _
                 "SET usersName = @usersName, " & _
                       "usersLname = @usersLname, " & _
                       "usersFname = @usersFname, " & _
                       "usersMname = @usersMname, " & _
                       "signature = @signature, " & _
                       "loginName = @loginName, " & _
                       "branchAccess = @branchAccess, " & _
                       "fax = @fax, " & _
                       "email = @email, " & _
                       "activestatus = @activeStatus, " & _
                       "zip = @zip, " & _
                       "pass = @pass, " & _
                       "employeeID = @employeeID, " & _
                       "cityTown = @cityTown, " & _
                       "houseStreet = @houseStreet, " & _
                       "barangay = @barangay, " & _
                       "branch = @branch, " & _
                       "provinceState = @provinceState, " & _
                       "mobile = @mobile " & _
             "WHERE idx = " & CStr(groupID)
        End If

        Try
            ' ------- Connection for SQL -------------------------------------------------------------

            If gConnection.State = ConnectionState.Closed Then gConnection.Open()

            Dim cmd As New SqlCommand(sSQL, gConnection)

            With cmd
                .Parameters.AddWithValue("@usersName", RemoveInjection(userName))
                .Parameters.AddWithValue("@usersLname", RemoveInjection(lastName))
                .Parameters.AddWithValue("@usersFname", RemoveInjection(firstName))
                .Parameters.AddWithValue("@usersMname", RemoveInjection(middleName))
                .Parameters.AddWithValue("@signature", RemoveInjection(signature))
                .Parameters.AddWithValue("@loginName", RemoveInjection(loginName))
                .Parameters.AddWithValue("@branchAccess", RemoveInjection(branchAccess))
                .Parameters.AddWithValue("@fax", RemoveInjection(fax))
                .Parameters.AddWithValue("@email", RemoveInjection(email))
                .Parameters.AddWithValue("@activeStatus", activeStatus)
                .Parameters.AddWithValue("@zip", RemoveInjection(zip))
                .Parameters.AddWithValue("@pass", RemoveInjection(pass))
                .Parameters.AddWithValue("@employeeID", RemoveInjection(employeeID))
                .Parameters.AddWithValue("@cityTown", RemoveInjection(cityTown))
                .Parameters.AddWithValue("@houseStreet", RemoveInjection(houseStreet))
                .Parameters.AddWithValue("@barangay", RemoveInjection(barangay))
                .Parameters.AddWithValue("@branch", RemoveInjection(branch))
                .Parameters.AddWithValue("@provinceState", RemoveInjection(provinceState))
                .Parameters.AddWithValue("@loginPassword", loginPassword)
                .Parameters.AddWithValue("@dateregistered", dateregistered)
                .Parameters.AddWithValue("@mobile", RemoveInjection(mobile))
            End With

            ' Example: an INSERT that creates idx 42 returns 42, since SCOPE_IDENTITY gives a
            ' decimal that CLng converts. The UPDATE returns Nothing, giving 0.
            lngNewUserID = CLng(cmd.ExecuteScalar())

            cmd.Dispose()

            ' Order matters here. UpdateUserLevel deletes the group rows before subSaveGroupAccess
            ' inserts the checked ones. InsertUserAccess clears the branch rows and adds the
            ' combo's branch before subSaveBranchAccess adds the checked branches. A new user gets
            ' no branch rows on this path. Each access statement reports its own error, and the
            ' next one still runs.
            If bNewUser = True Then
                InsertAudit(historyType, sDescription, lngNewUserID)
                UpdateUserLevel(lngNewUserID)
                subSaveGroupAccess(lngNewUserID)
            Else
                InsertAudit(historyType, sDescription, groupID)
                InsertUserAccess(groupID)
                UpdateUserLevel(groupID)
                subSaveBranchAccess(groupID)
                subSaveGroupAccess(groupID)
            End If

        Catch ex As Exception
            ' A failure in the main statement skips the audit and every access update, but the
            ' form is still cleared and reloaded below.
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try

        gConnection.Close()

        lngNewUserID = 0 ' resets the global variable.

        ClearFields()

        ' The user list is rebuilt with only the new-user entry (value 0), so the next save is an
        ' insert unless another user is chosen.
        cboGroup.Items.Clear()

        sQuery = modTranslator.Translate(559)
        Dim iRow As Integer = cboGroup.Items.Add(New Combo_Item(userIDX, sQuery))

        SetComboBoxValue(cboGroup, "" & "", 0)

        cboGroup.SelectedIndex = 0

        tabMain.SelectedTab = Tab1
        Me.Refresh()

        ' The argument does not change which rows LoadUserlistGrid shows.
        LoadUserlistGrid("5")
    End Sub


    Private Sub ClearFields()
        Dim cirList As System.Windows.Forms.Control

        ' Only direct children of Tab2 and Tab1 are cleared. Boxes inside a panel or group box on
        ' those tabs keep their text.
        For Each cirList In Tab2.Controls
            If TypeOf cirList Is System.Windows.Forms.TextBox Then
                Dim tb As TextBox

                tb = CType(cirList, TextBox)
                tb.Text = ""

            ElseIf TypeOf cirList Is System.Windows.Forms.MaskedTextBox Then
                Dim tb As MaskedTextBox

                tb = CType(cirList, MaskedTextBox)
                tb.Text = ""
            End If
        Next

        For Each cirList In Tab1.Controls
            If TypeOf cirList Is System.Windows.Forms.TextBox Then
                Dim tb As TextBox

                tb = CType(cirList, TextBox)
                tb.Text = ""

            ElseIf TypeOf cirList Is System.Windows.Forms.MaskedTextBox Then
                Dim tb As MaskedTextBox

                tb = CType(cirList, MaskedTextBox)
                tb.Text = ""
            End If
        Next

        Dim id As Integer
        ' The access lists go back to every item checked, the same default frmUsers_Load gives its
        ' checked lists.
        For id = 0 To clstListGroupAccess.Items.Count - 1
            clstListGroupAccess.SetItemChecked(id, True)
        Next

        For iCount As Integer = 0 To Me.clstListBranchAccess.Items.Count - 1
            Me.clstListBranchAccess.SetItemChecked(iCount, True)
        Next

        chkStatus.Checked = True

        ' The branch combo loses its items, so it must be refilled before a branch can be picked
        ' from its list.
        cbbBranchAccess.Items.Clear()

    End Sub

    ''' <summary>
    ''' Gets its stored procedure name through goCH and counts matches on user name, last name and
    ''' first name; any count above 0 means the name is taken. If anything throws, the error is
    ''' reported and the function returns its default False, so the save goes ahead.
    ''' </summary>
    Public Function CheckUserName() As Boolean

        Dim userName As String = "" & Trim(txtUsername.Text)
        Dim lastName As String = "" & Trim(txtLastname.Text)
        Dim firstName As String = "" & Trim(txtFirstname.Text)

        Dim i As Integer

        Dim mCmd As SqlCommand
        Dim sQuery As String

        Try

            sQuery = goCH.LoadSQLCodeFromLibrary(503)
            mCmd = New SqlCommand(sQuery, gConnection)

            mCmd.CommandType = CommandType.StoredProcedure

            mCmd.Parameters.AddWithValue("@usersName", userName) '<--- "@usersName" is a parameter
            mCmd.Parameters.AddWithValue("@usersLname", lastName)
            mCmd.Parameters.AddWithValue("@usersFname", firstName)

            If gConnection.State = ConnectionState.Closed Then 'if the connection is close, open the connection again. 
                mCmd.Connection.Open()
            End If

            ' A null result converts to 0 here, which reads as not taken.
            i = CType(mCmd.ExecuteScalar(), Integer)

            If (i > 0) Then
                CheckUserName = True
            Else
                CheckUserName = False
            End If

            mCmd = Nothing

        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try

        ' Runs on both paths, leaving the shared connection closed for the caller.
        gConnection.Close()

    End Function

    Public Function CheckUserNameExisting() As Boolean

        Dim i As Integer

        Dim userName As String = "" & Trim(txtUsername.Text)
        Dim lastName As String = "" & Trim(txtLastname.Text)
        Dim firstName As String = "" & Trim(txtFirstname.Text)

        Dim iGroup As Long = CLng(CType(cboGroup.SelectedItem, Combo_Item).Item_Value)

        Dim mCmd As SqlCommand
        Dim sSql As String

        Try

            sSql = goCH.LoadSQLCodeFromLibraryEx39(202)
            mCmd = New SqlCommand(sSql, gConnection)

            mCmd.CommandType = CommandType.StoredProcedure

            mCmd.Parameters.AddWithValue("@usersName", userName) '<--- "@usersName" is a parameter
            mCmd.Parameters.AddWithValue("@usersLname", lastName)
            mCmd.Parameters.AddWithValue("@usersFname", firstName)
            mCmd.Parameters.AddWithValue("@usersID", iGroup)

            If gConnection.State = ConnectionState.Closed Then 'if the connection is close, open the connection again. 
                mCmd.Connection.Open()
            End If

            i = CType(mCmd.ExecuteScalar(), Integer)

            If (i > 0) Then
                CheckUserNameExisting = True
            Else
                CheckUserNameExisting = False
            End If

            mCmd = Nothing

        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try

        gConnection.Close()

    End Function

    Private Sub UserAlreadyExistMsg(ByVal message As String, ByVal title As String)
        MsgBox(message, MsgBoxStyle.Exclamation, title)
    End Sub

    ''' <summary>
    ''' Drops quotes, statement separators and comment dashes from a value before it is saved.
    ''' </summary>
    Private Function RemoveInjection(ByVal value As String) As String
        ' Example: "O'Neil;x" becomes "ONeilx", and "a---b" becomes "a-b", because Replace removes
        ' the first pair of dashes and leaves the third. The values are also passed as parameters,
        ' so this only changes the text that is stored.
        Return value.Replace("'", "").Replace(";", "").Replace("--", "")
    End Function

    ''' <summary>
    ''' Runs one statement with the user's idx as @idx, and @name when a name is given.
    ''' </summary>
    Private Sub ExecuteAccessSql(ByVal sql As String, ByVal userID As Long, Optional ByVal name As String = Nothing)
        ' Opens the connection only when it is closed and always closes it afterwards, so each
        ' access statement runs on its own open and close. A failure is reported without stopping
        ' the caller's loop.
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            Dim cmd As New SqlCommand(sql, gConnection)
            cmd.Parameters.AddWithValue("@idx", userID)
            If name IsNot Nothing Then cmd.Parameters.AddWithValue("@name", name)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        gConnection.Close()
    End Sub

    ''' <summary>
    ''' Clears the user's group access, so that subSaveGroupAccess sets it again from the list.
    ''' </summary>
    Private Sub UpdateUserLevel(ByVal userID As Long)
        ' Runs before subSaveGroupAccess in both save paths; without it, the checked groups would
        ' be added on top of the old rows.
        ExecuteAccessSql("DELETE FROM usergroupaccess WHERE userIdx = @idx", userID)
    End Sub

    Private Sub subSaveGroupAccess(ByVal userID As Long)
        ' groupName takes each checked item's ToString text. With nothing checked, the user is
        ' left with no group rows.
        For Each item As Object In clstListGroupAccess.CheckedItems
            ExecuteAccessSql("INSERT INTO usergroupaccess (userIdx, groupName) VALUES (@idx, @name)", userID, item.ToString)
        Next
    End Sub

    ''' <summary>
    ''' Replaces the user's branch access with the branch chosen in the combo.
    ''' </summary>
    Private Sub InsertUserAccess(ByVal userID As Long)
        ' Delete, then insert: an empty combo leaves the user with no branch row from it.
        ExecuteAccessSql("DELETE FROM userbranchaccess WHERE userIdx = @idx", userID)
        If Trim(cbbBranchAccess.Text) <> "" Then ExecuteAccessSql("INSERT INTO userbranchaccess (userIdx, branchName) VALUES (@idx, @name)", userID, Trim(cbbBranchAccess.Text))
    End Sub

    Private Sub subSaveBranchAccess(ByVal userID As Long)
        ' Has no DELETE of its own and relies on InsertUserAccess clearing the rows just before;
        ' otherwise rows pile up. A checked item whose text matches the combo gets a second row.
        For Each item As Object In clstListBranchAccess.CheckedItems
            ExecuteAccessSql("INSERT INTO userbranchaccess (userIdx, branchName) VALUES (@idx, @name)", userID, item.ToString)
        Next
    End Sub

    ''' <summary>
    ''' Shows every userlist row in the users grid, whatever list type is asked for.
    ''' </summary>
    Private Sub LoadUserlistGrid(ByVal listType As String)
        ' Fill opens gConnection if it is closed and closes it again. The Close below covers the
        ' case where it was already open.
        Dim da As New SqlDataAdapter("SELECT idx, usersName, usersLname, usersFname, loginName FROM userlist", gConnection)
        Dim dt As New DataTable
        Try
            da.Fill(dt)
            ' Setting DataSource rebinds the grid to a fresh table on each call.
            dgvUsers.DataSource = dt
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        gConnection.Close()
    End Sub
End Class
