' Runs the user maintenance form's load and close steps and fills its lists. Load removes the
' single-user page and shows the users list. It then runs the password-expiry check, which can
' only arrange a close for once the form is shown. It seeds cbo_UserGroup and cboGroup each with a
' zero-id item, checks every entry of the two checked lists, sizes the sign-on box and finally
' calls GetLoggedInUsers. Closing either skips the save question when UserDirty1 is set or asks it
' when UserDirty reports changes, and both paths dispose myData and da.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class frmUsers
    Inherits System.Windows.Forms.Form

    Friend WithEvents tab_User As System.Windows.Forms.TabPage
    Friend WithEvents cbo_UserGroup As System.Windows.Forms.ComboBox
    Friend WithEvents lblUserGroup As System.Windows.Forms.Label
    Friend WithEvents btn_Expire As System.Windows.Forms.Button
    Friend WithEvents tab_UserGroup As System.Windows.Forms.Button
    Friend WithEvents lblLastLogin As System.Windows.Forms.Label
    Friend WithEvents chk_OnSchedule As System.Windows.Forms.CheckedListBox
    Friend WithEvents txtUser_Name As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Name As System.Windows.Forms.Label
    Friend WithEvents txt_Password As System.Windows.Forms.TextBox
    Friend WithEvents lblUserName As System.Windows.Forms.Label
    Friend WithEvents txtPass_word As System.Windows.Forms.TextBox
    Friend WithEvents lblPassWord As System.Windows.Forms.Label
    Friend WithEvents txtExpire As System.Windows.Forms.TextBox
    Friend WithEvents lblExpire As System.Windows.Forms.Label
    Friend WithEvents btnUnlock As System.Windows.Forms.Button
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents txtSign_on As System.Windows.Forms.TextBox
    Friend WithEvents cmd_PopulateUsers As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents tab_Users As System.Windows.Forms.TabPage
    Friend WithEvents dgvUsers As DevExpress.XtraGrid.GridControl
    Friend WithEvents dgvwUsers As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents clmnID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents clmnUserName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents clmnUser_Name As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents clmnUserGroup As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents lblCount As DevExpress.XtraEditors.LabelControl

    ' Set to close without the save prompt.
    Private UserDirty1 As Boolean
    ' Sign-on codes take 7 characters when set.
    Private gLongSignOn As Boolean
    Private Const CLR016 As String = "Do you wish to save the information for this User?"
    Private Const CLR286 As String = "Users"

    ''' <summary>
    ''' When UserDirty1 is set, the flag is cleared and the data objects are released without
    ''' asking. Otherwise a Yes answer cancels the close and hands over to cmdSave_Click, passing
    ''' the closing event arguments as its EventArgs.
    ''' </summary>
    Private Sub frmUsers_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Dim Response As Object
        Dim val_UserID As Long
        ' Load selects index 0 of cbo_UserGroup; a load that failed before that leaves none.
        If cbo_UserGroup.SelectedItem IsNot Nothing Then val_UserID = CLng(CType(cbo_UserGroup.SelectedItem, Combo_Item).Item_Value)

        If UserDirty1 = True Then

            ' Cleared first, so a later FormClosing on this form goes through the prompt path.
            UserDirty1 = False
            Me.myData.Dispose()
            Me.da.Dispose()

        Else

            If UserDirty() Then

                Response = MsgBox(CLR016, MsgBoxStyle.YesNo, CLR286)
                If Response = MsgBoxResult.Yes Then

                    e.Cancel = True
                    cmdSave_Click(Me, e)

                End If

            End If

            ' Reached on every answer to the prompt, including a Yes that cancelled the close.
            Me.myData.Dispose()
            Me.da.Dispose()

        End If

    End Sub

    Private Sub frmUsers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim val_UserID As Long
        Dim sqlUserGroupName As String = ""
        val_UserID = 0

        Try

            ' Once the single-user page is gone, tab_Users is the page left to select.
            tabUnit.TabPages.Remove(tab_User)
            tabUnit.SelectedIndex = -1 : tabUnit.SelectedTab = tab_Users ' shows the remaining page (Mono leaves it hidden after the removal)
            ' Runs before any list is filled. An expired password only attaches a Shown handler,
            ' so the rest of Load still completes before the form closes.
            ClerksPasswordExpire(Me, "Clerk.Password_Expire")
            AddDeleteBtn(Me)
            sqlUserGroupName = "UserGroup_Name"

            Select Case gUserName
                Case "System"
                Case "BillingClerk"
                Case Else
            End Select

            ' This item becomes index 0, which the SelectedIndex = 0 below picks and which
            ' FormClosing later reads back as id 0.
            Dim CmbItem28a As New Combo_Item(val_UserID, sqlUserGroupName)
            cbo_UserGroup.Items.Add(CmbItem28a)

            ' Passing an empty name leaves cbo_UserGroup with only the item just added, so
            ' selecting index 0 stays valid.
            FillAComboBoxWithMRUAndValue(cbo_UserGroup, "", 0)

            'Fill CHECKBOX WITH VALUES
            FillControl(chkOffices, "")
            ' Every entry starts checked. With no entries the range is 0 To -1 and the body never
            ' runs.
            For i As Integer = 0 To chkOffices.Items.Count - 1
                chkOffices.SetItemChecked(i, True)
            Next

            FillControl(chk_OnSchedule, "")
            For j As Integer = 0 To chk_OnSchedule.Items.Count - 1
                chk_OnSchedule.SetItemChecked(j, True)
            Next

            ' For example, a six-character code is cut off at five characters unless gLongSignOn
            ' is True.
            If gLongSignOn Then
                txtSign_on.MaxLength = 7
            Else
                txtSign_on.MaxLength = 5
            End If

            cbo_UserGroup.SelectedIndex = 0
            ' The user list's first entry (id 0: a new user), as after a save.
            cboGroup.Items.Add(New Combo_Item(val_UserID, modTranslator.Translate(559)))
            SetComboBoxValue(cboGroup, "" & "", 0)
            cboGroup.SelectedIndex = 0
            txtFind.Focus()

        Catch ex As Exception
            ' Errors are reported rather than rethrown, so the form still opens with whatever was
            ' filled before the failure.
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try

        ' This call sits outside the Try, so it runs even after an earlier load step failed, and
        ' its own exceptions are not caught here.
        GetLoggedInUsers()

    End Sub


    Private Sub AddDeleteBtn(ByVal frm As Form)
        btnDelete.Visible = True
    End Sub

    ''' <summary>
    ''' Fills a checked list from the stored procedure named, column 0 the key and column 1 the text.
    ''' </summary>
    Private Sub FillControl(ByVal lst As CheckedListBox, ByVal procName As String)
        ' An empty name returns before gConnection is touched, leaving the list unchanged.
        If procName = "" Then Exit Sub
        Dim cmd As New SqlClient.SqlCommand(procName, gConnection)
        cmd.CommandType = CommandType.StoredProcedure
        Try
            ' The connection is opened only when it is closed, yet the close after the Try runs
            ' whether or not it was open on entry and whether or not the read failed.
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            Dim reader As SqlClient.SqlDataReader = cmd.ExecuteReader
            While reader.Read
                ' Concatenating with "" turns a DBNull text into an empty string, while the key is
                ' stored exactly as the reader returns it.
                lst.Items.Add(New Combo_Item(reader.GetValue(0), "" & reader.GetValue(1)))
            End While
            reader.Close()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        gConnection.Close()
    End Sub

    ''' <summary>
    ''' Fills the list from the source named, as FillComboBox does; an empty name leaves it as it is.
    ''' </summary>
    Private Sub FillAComboBoxWithMRUAndValue(ByVal cbo As ComboBox, ByVal tableName As String, ByVal userId As Long)
        If tableName = "" Then Exit Sub
        FillComboBox(cbo, tableName, userId)
    End Sub

    ''' <summary>
    ''' When the Options' passwords expire, a signed-in user whose password has expired must change
    ''' it before maintaining users: the form closes after the warning.
    ''' </summary>
    Private Sub ClerksPasswordExpire(ByVal frm As Form, ByVal settingName As String)
        ' With gLoginID equal to 0 the whole check is skipped.
        If gLoginID = 0 Then Exit Sub
        Dim user As New clsUser
        user.GetUserInfoByUserId(gLoginID)
        Dim Options As New clsProgramOptions
        Options.GetProgramOptions()
        ' Both conditions must hold. An expiration date of yesterday blocks only when
        ' PasswordExpires is on, and a date equal to Today still passes because the test is
        ' strictly greater.
        If Options.PasswordExpires AndAlso Today > user.PasswordExpirationDate Then
            MsgBox("Your password has expired. Change it before maintaining users.", MsgBoxStyle.Exclamation, settingName)
            ' The close is deferred to Shown because this runs during Load.
            AddHandler frm.Shown, Sub() frm.Close()
        End If
    End Sub
End Class
