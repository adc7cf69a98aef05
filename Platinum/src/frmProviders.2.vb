' A provider-maintenance form that fills its scope combo, location checklist and provider picker
' from stored procedures over gConnection. Most methods open gConnection when it is closed and
' close it again when they finish. A save first checks the scope choice, the name and any
' duplicate name. SaveProviderProfile then updates the provider's row, or inserts a new one plus a
' row per ticked location, and snapshots the ticked locations. On closing, the IsSaved flag and
' the dirty check decide whether the user is offered a save, which keeps the form open.
Imports System.Data.SqlClient
Partial Public Class frmProviders
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents cboProviderLocationCode As System.Windows.Forms.ComboBox
    Friend WithEvents txtNPINumber As System.Windows.Forms.TextBox
    Friend WithEvents txtProviderName As System.Windows.Forms.TextBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents cboScope As System.Windows.Forms.ComboBox
    Friend WithEvents lstLocationWorksAt As System.Windows.Forms.CheckedListBox
    Friend WithEvents rdoActive As System.Windows.Forms.RadioButton
    Friend WithEvents grpActive As System.Windows.Forms.GroupBox

    ''' <summary>
    ''' The dataset and adapter are used in this part only when they are disposed, which happens on
    ''' every path through FormClosing.
    ''' </summary>
    Dim dsProviderLocation As New DataSet
    Dim adoProviderLocation As New SqlDataAdapter
    ''' <summary>
    ''' Snapshot of the ticked location texts, in list order, taken after a successful save. Unused
    ''' slots stay Nothing, so Dirty_Provider_Locations can compare position by position.
    ''' </summary>
    Dim sOrgListLocation(1000) As String
    ''' <summary>
    ''' Set after a save, and also when a duplicate name is rejected, so that the next close skips
    ''' the save prompt. FormClosing resets it.
    ''' </summary>
    Dim IsSaved As Boolean
    ''' <summary>
    ''' Written by the save handler: True for the key-0 (add) path and False for a chosen scope. It
    ''' is not read in this part.
    ''' </summary>
    Dim bAddNewProvider As Boolean
    ' Zip codes take 7 characters when set.
    Dim bFlagNewProviderID As Boolean

    ''' <summary>
    ''' Fills a combo from the stored procedure named: column 0 the key, column 1 the text.
    ''' </summary>
    Private Sub LoadComboBox(ByVal cbo As ComboBox, ByVal procName As String, ByVal userId As Long)
        Dim cmd As New SqlCommand(procName, gConnection)
        cmd.CommandType = CommandType.StoredProcedure
        ' Every call in this part passes 0, so none of them sends @user_id.
        If userId <> 0 Then cmd.Parameters.AddWithValue("@user_id", userId)
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            Dim reader As SqlDataReader = cmd.ExecuteReader
            While reader.Read
                ' Concatenating with "" forces the display text to a String; the key is kept as
                ' whatever type the reader returns.
                cbo.Items.Add(New Combo_Item(reader.GetValue(0), "" & reader.GetValue(1)))
            End While
            reader.Close()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        gConnection.Close()
    End Sub

    ''' <summary>
    ''' Same read loop as LoadComboBox, but with no user parameter and a checked list box as the
    ''' target.
    ''' </summary>
    Private Sub LoadCheckedListBox(ByVal lst As CheckedListBox, ByVal procName As String)
        Dim cmd As New SqlCommand(procName, gConnection)
        cmd.CommandType = CommandType.StoredProcedure
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            Dim reader As SqlDataReader = cmd.ExecuteReader
            While reader.Read
                lst.Items.Add(New Combo_Item(reader.GetValue(0), "" & reader.GetValue(1)))
            End While
            reader.Close()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        gConnection.Close()
    End Sub

    ''' <summary>
    ''' Puts the entry controls of the form in view mode (read only); EnableEntryScreens opens them.
    ''' </summary>
    Private Sub SetToolBarsForView(ByVal frm As Form, ByVal caller As String)
        SetEntryControls(frm, False)
    End Sub

    Private Sub EnableEntryScreens(ByVal frm As Form)
        SetEntryControls(frm, True)
    End Sub

    ''' <summary>
    ''' Walks the control tree. An entry control is switched directly and is not searched further,
    ''' while any other control, such as a GroupBox or TabPage, is searched for entry controls
    ''' inside it.
    ''' </summary>
    Private Sub SetEntryControls(ByVal parent As Control, ByVal enabled As Boolean)
        For Each ctl As Control In parent.Controls
            If TypeOf ctl Is TextBoxBase OrElse TypeOf ctl Is ComboBox OrElse TypeOf ctl Is CheckBox OrElse TypeOf ctl Is ListBox Then
                ctl.Enabled = enabled
            Else
                SetEntryControls(ctl, enabled)
            End If
        Next
    End Sub

    ''' <summary>
    ''' A provider can be saved only with a scope entry chosen.
    ''' </summary>
    Private Function ChkProviderProfile() As Boolean
        ' The blank key-0 entry that Load selects counts as a selection here, so this check fails
        ' only when no item at all is selected.
        If cboScope.SelectedItem Is Nothing Then
            MsgBox("Select the scope of service.", MsgBoxStyle.Exclamation, "Providers")
            Return False
        End If
        Return True
    End Function

    Private Sub LogMessage(ByVal message As String, ByVal category As String)
        MsgBox(message, MsgBoxStyle.Exclamation, category)
    End Sub

    ''' <summary>
    ''' Saves the provider under the scope chosen: its row is updated when the name already has one
    ''' there, and added otherwise. The locations are then snapshot for the dirty check.
    ''' </summary>
    Private Sub SaveProviderProfile()
        Dim iScope As Long = CType(cboScope.SelectedItem, Combo_Item).Item_Value
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            ' The update is tried first, matching on the trimmed name and the scope key. Zero
            ' affected rows is taken to mean that no such provider exists yet.
            Dim cmd As New SqlCommand("UPDATE providers SET NPI = @NPI, Disabled = @Disabled WHERE Provider = @Provider AND ProviderScopeListID = @ProviderScopeListID", gConnection)
            cmd.Parameters.AddWithValue("@Provider", Trim(txtProviderName.Text))
            cmd.Parameters.AddWithValue("@NPI", Trim(txtNPINumber.Text))
            ' Disabled is stored as the inverse of the Active radio button; for example, choosing
            ' Inactive saves Disabled = True.
            cmd.Parameters.AddWithValue("@Disabled", Not rdoActive.Checked)
            cmd.Parameters.AddWithValue("@ProviderScopeListID", iScope)
            If cmd.ExecuteNonQuery() = 0 Then
                cmd.CommandText = "INSERT INTO providers (Provider, NPI, Disabled, ProviderScopeListID) VALUES (@Provider, @NPI, @Disabled, @ProviderScopeListID); SELECT SCOPE_IDENTITY()"
                ' The command is reused. Its existing parameters stay attached, and the INSERT's
                ' trailing SELECT SCOPE_IDENTITY() returns the new key, which CLng converts so it
                ' can feed the location rows.
                cmd.Parameters.AddWithValue("@ProviderID", CLng(cmd.ExecuteScalar()))
                cmd.Parameters.AddWithValue("@UserID", gLoginID)
                ' A placeholder that is overwritten for each ticked location before each
                ' execution.
                cmd.Parameters.AddWithValue("@LocationID", 0)
                ' A new provider is one of the calendar's resources and one of the colour screen's rows
                ' at each location ticked, last in its order.
                cmd.CommandText = "INSERT INTO tOrganization (LocationID, ScopeID, ScopeName, Color, Ordinal) " &
                    "SELECT @LocationID, @ProviderID, @Provider, -1, COUNT(*) FROM tOrganization WHERE LocationID = @LocationID; " &
                    "INSERT INTO tblProvidersTemp (UserID, ScheduleID, Provider) VALUES (@UserID, @LocationID, @Provider)"
                ' Location rows are written only on the insert path, so updating an existing
                ' provider leaves its tOrganization and tblProvidersTemp rows as they were. With
                ' three tOrganization rows already at location 5, the new row there gets Ordinal
                ' 3.
                For Each item As Combo_Item In lstLocationWorksAt.CheckedItems
                    cmd.Parameters("@LocationID").Value = item.Item_Value
                    cmd.ExecuteNonQuery()
                Next
            End If
            IsSaved = True
            CollectProviderLocations()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        gConnection.Close()
        ' Runs after the connection is closed, whether or not the save succeeded. LoadComboBox
        ' reopens the connection itself.
        FillProviderList()
    End Sub

    ''' <summary>
    ''' The provider picker: the "Select a Provider" entry, then the saved providers.
    ''' </summary>
    Private Sub FillProviderList()
        cboProvider.Items.Clear()
        cboProvider.Items.Add(New Combo_Item(0, "Select a Provider"))
        LoadComboBox(cboProvider, "spDALVIRENGetProviderList", 0)
    End Sub

    ''' <summary>
    ''' Errors are ignored line by line. For example, ticked items beyond the array's 1001 slots are
    ''' skipped rather than stopping the snapshot.
    ''' </summary>
    Private Sub CollectProviderLocations()
        On Error Resume Next
        'Clean up
        Dim iCount As Integer = 0
        ' Clears the previous snapshot so that a shorter list does not keep stale trailing
        ' entries.
        Array.Clear(sOrgListLocation, 0, 1000)
        For Each o As Object In lstLocationWorksAt.CheckedItems
            sOrgListLocation(iCount) = o.ToString
            iCount += 1
        Next
    End Sub
    ''' <summary>
    ''' True as soon as any position differs from the saved snapshot. For example, a snapshot of
    ''' {"A","B"} against a current {"A"} differs at index 1, where Nothing meets "B". An error
    ''' jumps to Warning, and the function then returns its default False.
    ''' </summary>
    Public Function Dirty_Provider_Locations() As Boolean
        On Error GoTo Warning
        Dim sNewListLocations(1000) As String
        Dim bValue As Boolean
        Dim i As Integer = 0
        For Each o As Object In lstLocationWorksAt.CheckedItems
            Dim Values As String = o.ToString
            sNewListLocations(i) = Values
            i += 1
        Next
        bValue = False
        ' Compare each element.
        For i = 0 To sNewListLocations.Length - 1
            If sNewListLocations(i) <> sOrgListLocation(i) Then
                Return True
            End If
        Next
        Return bValue
Warning:
    End Function
#Region "Control Events"
    ''' <summary>
    ''' Also handles btnAddNew clicks, so both buttons close the form.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click, btnAddNew.Click
        Me.Close()
    End Sub

    Private Sub frmProviders_FormClosing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.FormClosing
        Dim iScopeSelected As Long = CType(cboScope.SelectedItem, Combo_Item).Item_Value
        If IsSaved = True Then
            IsSaved = False
            dsProviderLocation.Dispose() : adoProviderLocation.Dispose()
        Else
            ' Choosing Yes sets e.Cancel before the save runs, so the form stays open. The dataset
            ' and adapter are disposed whichever answer is given.
            If ProviderDirty = True Then
                Dim Response As Object
                Response = MsgBox("Provider Data have been modified, Do you want to save the Provider ", MsgBoxStyle.YesNo, "Confirmation")
                If Response = MsgBoxResult.Yes Then e.Cancel = True : btnSaveProvider_Click(Me, e)
                dsProviderLocation.Dispose() : adoProviderLocation.Dispose()
            Else
                dsProviderLocation.Dispose() : adoProviderLocation.Dispose()
            End If
        End If
    End Sub
    Private Sub frmProviders_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ProviderScopeListID As Long = 0
        Dim ProviderScopeListDesc As String = ""
        Try
            ' TabPage2 is removed from the tab control when the form loads.
            TabControl1.TabPages.Remove(TabPage2)
            SetToolBarsForView(Me, "frmProvider.vb | frmProviders_Load")
            ' Runs straight after the view-mode call, so the entry controls end up enabled.
            EnableEntryScreens(Me)
            ProviderScopeListDesc = ""
            For Each ctlToDisable As System.Windows.Forms.Control In grpActive.Controls
                If TypeOf ctlToDisable Is DateTimePicker Then
                    ctlToDisable.Text = "" ' must set the text to blank, not null ""
                End If
            Next
            'scope of service
            cboScope.Items.Add(New Combo_Item(ProviderScopeListID, ProviderScopeListDesc))
            ' The blank key-0 entry added just above stays first, ahead of the procedure's rows.
            LoadComboBox(cboScope, "ProviderScopeList_sp", 0)
            LoadCheckedListBox(lstLocationWorksAt, "spIS_GetLocationList")
            FillProviderList()
            ' A new provider starts out ticked at every location.
            For i As Integer = 0 To lstLocationWorksAt.Items.Count - 1
                lstLocationWorksAt.SetItemChecked(i, True)
            Next
            If bFlagNewProviderID Then txtZipCode.MaxLength = 7 Else txtZipCode.MaxLength = 5
            ' Selects the blank key-0 scope, which sends a save down the add path.
            cboScope.SelectedIndex = 0
            txtProviderName.Focus()
        Catch ex As System.Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub
    Private Sub lstLocationWorksAt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstLocationWorksAt.LostFocus
        lstLocationWorksAt.ClearSelected()
    End Sub
    ''' <summary>
    ''' Looks up provider locations by the zip code text. Column 7 of each row is added to the
    ''' location-code combo, and txtNPINumber takes column 3 of each row in turn, so the last row's
    ''' value is the one shown.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        cboProviderLocationCode.Items.Clear()
        Dim sSQL As String = "sel_plat_Provider_locations_spe"
        Dim sqlCmd As SqlCommand
        Dim reader As SqlDataReader
        Try
            sqlCmd = New SqlCommand(sSQL, gConnection)
            sqlCmd.Parameters.AddWithValue("@zipcode", txtZipCode.Text)
            sqlCmd.CommandType = CommandType.StoredProcedure
            If gConnection.State = ConnectionState.Closed Then sqlCmd.Connection.Open()
            reader = sqlCmd.ExecuteReader
            While reader.Read
                cboProviderLocationCode.Items.Add("" + reader.GetValue(7))
                txtNPINumber.Text = "" + reader.GetValue(3)
            End While
            reader.Close()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        gConnection.Close()
    End Sub
    Private Sub rdoActive_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoActive.CheckedChanged
        If rdoActive.Checked = True Then
            grpActive.Enabled = True
        Else
            grpActive.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Both radio handlers read rdoActive, so grpActive follows the Active state whichever button
    ''' raised the event.
    ''' </summary>
    Private Sub rdoInactive_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoInactive.CheckedChanged
        If rdoActive.Checked = True Then
            grpActive.Enabled = True
        Else
            grpActive.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Runs on btnUnassign clicks, and FormClosing calls it directly when the user chooses to save.
    ''' </summary>
    Private Sub btnSaveProvider_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUnassign.Click
        If ChkProviderProfile() = False Then Exit Sub
        Dim iScopeSelected As Long = CType(cboScope.SelectedItem, Combo_Item).Item_Value
        Dim LocationID As Long = 0
        Dim ScopeDesc As String = ""
        Dim ProviderName As String = Trim(txtProviderName.Text)
        IsSaved = False
        If Basic_Validation_Module.basic_Validate.sub_Text_Box(txtProviderName, "Provider Name") = False Then Exit Sub
        ' Scope key 0 is the add path: the name is checked through CheckProviderName. Any other
        ' key checks the name through CheckProviderNameExisting together with that scope.
        If iScopeSelected = 0 Then
            'ADD
            bAddNewProvider = True
            If CheckProviderName(ProviderName) = True Then
                IsSaved = True
                LogMessage("Add new Provider name  already exist", "Data Entry")
                ' Closing the connection on each rejection path matches how the other methods
                ' leave gConnection closed.
                gConnection.Close()
                Exit Sub
            Else
                SaveProviderProfile()
            End If
        Else
            'Update
            bAddNewProvider = False
            If CheckProviderNameExisting() = True Then
                IsSaved = True
                LogMessage("Provider name already exist", "Data Entry")
                gConnection.Close()
                Exit Sub
            Else
                'Update provider table
                SaveProviderProfile()
            End If
        End If
        ' Reached after a save attempt on either path, even if SaveProviderProfile caught an
        ' error. A rejected duplicate exits before this line.
        My.Forms.frmMain.RefreshSchedulerData()
    End Sub
    Public Function CheckProviderNameExisting() As Boolean
        Dim StrProviderName As String = "" & Trim(txtProviderName.Text)
        Dim IntProvider As Long = CType(cboScope.SelectedItem, Combo_Item).Item_Value
        Try
            Dim sProviderExisting As String = "SEL_Plat_CHECK_existing_PROVIDER_spi"
            Dim Sqlcmd As New SqlCommand(sProviderExisting, gConnection)
            Sqlcmd.CommandType = CommandType.StoredProcedure
            Dim nrp As SqlParameter = Sqlcmd.Parameters.AddWithValue("@providername", StrProviderName)
            Dim tp As SqlParameter = Sqlcmd.Parameters.AddWithValue("@ProviderScopeListID", IntProvider)
            If gConnection.State = ConnectionState.Closed Then Sqlcmd.Connection.Open()
            ' The scalar result is converted to the Boolean return value. If the call throws, the
            ' default False is returned, so the save is not blocked.
            CheckProviderNameExisting = Sqlcmd.ExecuteScalar
            Sqlcmd = Nothing
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        gConnection.Close()
    End Function
#End Region
End Class
