' Edits referring providers in a Windows form backed by SQL Server through the shared gConnection.
' Picking an entry in cboProviders clears the boxes and loads that provider's first row from the
' GetReferringProviders procedure, with a city and state look-up by zip code; entry 0 of the list
' stands for a new provider. Saving validates the name and counts matching names to refuse
' duplicates. It then inserts or updates according to isNewReferrer, which btnSave_Click sets just
' before SaveReferringProvider reads it. After a save the two referring-provider lists on frmMain
' are rebuilt and their shown text is put back. Closing the form, or entering the list, first
' offers to save when ReferringProviderDirty reports changes.
Partial Public Class frmReferringProvider
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the GetReferringProviders result; LoadReferringProvider clears and refills it on each
    ''' selection, so it reflects the latest pick.
    ''' </summary>
    Dim refProvDataSet As New DataSet
    Dim refProvdataAdapter As New SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Set by btnSave_Click from whether list entry 0 is selected; SaveReferringProvider reads it
    ''' to choose INSERT or UPDATE, so it has to be set before each save.
    ''' </summary>
    Private isNewReferrer As Boolean
    Friend WithEvents txtProviderAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents txtEmailAddress As System.Windows.Forms.TextBox
    Friend WithEvents chkIsActive As System.Windows.Forms.CheckBox
    Friend WithEvents cboProviderCity As System.Windows.Forms.ComboBox
    Friend WithEvents txtProviderTitle As System.Windows.Forms.TextBox
    Friend WithEvents txtProviderCredentials As System.Windows.Forms.TextBox
    Friend WithEvents cboProviders As System.Windows.Forms.ComboBox
    Friend WithEvents txtProviderAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents mtxtProviderPhone As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mtxtProviderFax As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mtxtProviderCell As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mtxtProviderPager As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mtxtProviderOther As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtDEA As System.Windows.Forms.TextBox

    ' The signed-in user's group, and whether the program runs as a demonstration (7-character zip).
    Private g_CurrentUserGroup As String = ""
    Private IsDemoMode As Boolean
    ''' <summary>
    ''' Cleared at the start of every save attempt.
    ''' </summary>
    Private g_IsRefProviderDirty As Boolean

    ''' <summary>
    ''' Captions the form for the screen named.
    ''' </summary>
    Private Sub FormSetup(ByVal frm As Form, ByVal screenName As String)
        frm.Text = screenName
    End Sub

    Private Sub PositionForm(ByVal frm As Form)
        frm.StartPosition = FormStartPosition.CenterScreen
    End Sub

    ''' <summary>
    ''' Shows the state of the zip code, and its city where the look-up gives one (a typed city stays otherwise).
    ''' </summary>
    Private Sub SelectZipForCity(ByVal txtCityBox As TextBox, ByVal txtStateBox As TextBox, ByVal zipCode As String)
        ' The state is blanked first, so a zip with no matching row leaves it empty. With several
        ' rows for one zip, each read overwrites the boxes, so the last row wins.
        txtStateBox.Text = ""
        Dim cmd As New SqlClient.SqlCommand("SELECT City, State FROM CityStateZip WHERE ZipCode = @ZipCode", gConnection)
        cmd.Parameters.AddWithValue("@ZipCode", zipCode)
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            Dim reader As SqlClient.SqlDataReader = cmd.ExecuteReader
            While reader.Read
                If "" & reader.GetValue(0) <> "" Then txtCityBox.Text = "" & reader.GetValue(0)
                txtStateBox.Text = "" & reader.GetValue(1)
            End While
            reader.Close()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        ' The shared connection is closed after the query whether or not it failed, so callers
        ' must reopen it; the other methods here check its state before running a command.
        gConnection.Close()
    End Sub

    ''' <summary>
    ''' Answering Yes cancels the close and saves, leaving the form open. Answering No, or having no
    ''' pending changes, lets the form close without saving.
    ''' </summary>
    Private Sub frmReferringProvider_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If ReferringProviderDirty() = True Then
            If MsgBox("Data on this form has changed.  Would you like to save it before exiting?", MsgBoxStyle.YesNo, "Data Dirty") = MsgBoxResult.Yes Then
                e.Cancel = True
                btnSave_Click(Me, e)
            End If
        End If
    End Sub

    Private Sub frmReferringProvider_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim referringProviderID As Long = 0
        Dim mySQL As String = ""
        Try
            'Lock the form down for security access
            FormSetup(Me, "Referring Provider Setup")
            PositionForm(Me)

            Select Case g_CurrentUserGroup
                Case "Administrator"
                Case "Management"
            End Select

            LoadReferringProvidersToDropdown()

            If IsDemoMode = True Then
                cboZipCode.MaxLength = 7
            Else
                cboZipCode.MaxLength = 5
            End If

            ' If this changes the selection, SelectedIndexChanged clears the boxes and loads entry
            ' 0, the slot that btnSave_Click treats as a new provider.
            cboProviders.SelectedIndex = 0

            txtFullname.Focus()
        Catch Ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, Ex.StackTrace, Ex.Message, True, "")
        End Try
        Exit Sub
    End Sub

    ''' <summary>
    ''' Runs when focus reaches the list, before the user can change the selection, so pending edits
    ''' can be saved while they still belong to the shown provider. Unlike closing, nothing is
    ''' cancelled here.
    ''' </summary>
    Private Sub cboProviders_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboProviders.Enter
        If ReferringProviderDirty() = True Then
            If MsgBox("Data on this form has changed.  Would you like to save it before exiting?", MsgBoxStyle.YesNo, "Data Dirty") = MsgBoxResult.Yes Then
                btnSave_Click(Me, e)
            End If
        End If

    End Sub

    Private Sub cboProviders_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboProviders.SelectedIndexChanged
        'run retrieve logic
        ClearReferringProviderForm()
        ' Clearing first matters because LoadReferringProvider fills the boxes only when a row
        ' comes back; with no row they stay blank rather than keeping the previous provider's
        ' data.
        LoadReferringProvider()
        txtFullname.Focus()
    End Sub

    'clears out the current referring provider data
    Private Sub ClearReferringProviderForm()

        'reset all controls here
        txtFullname.Text = ""
        txtEmail.Text = ""
        txtAddress1.Text = ""
        mtxtProviderPager.Text = ""
        mtbFax.Text = ""
        mtbTelephone2.Text = ""
        txtNPI.Text = ""
        txtState.Text = ""
        cboZipCode.Text = ""
        ' A cleared form defaults to an active provider, so a new entry saves as active unless the
        ' box is unchecked.
        chkIsActive.Checked = True
        txtProviderCredentials.Text = ""
        txtProviderTitle.Text = ""
        mtbTelephone1.Text = ""
        txtAddress2.Text = ""
        mtbMobile.Text = ""
        txtDEA.Text = ""

        'clear city box
        txtCity.Clear()

    End Sub

    'load current referring provider data to form
    Private Sub LoadReferringProvider()
        ' The selected Combo_Item's value is the provider ID passed to the stored procedure.
        Dim iEnteredID As Long = CLng(CType(cboProviders.SelectedItem, Combo_Item).Item_Value)

        'get the data for the selected provider
        refProvDataSet.Clear()
        refProvDataSet.Dispose()

        ' AddWithKey brings the primary key into the filled table's schema.
        refProvdataAdapter.MissingSchemaAction = MissingSchemaAction.AddWithKey


        ' A new command on each call keeps @pResourceNumber from being added twice to the same
        ' parameter collection.
        refProvdataAdapter.SelectCommand = New SqlClient.SqlCommand("GetReferringProviders", gConnection)

        Try
            If gConnection.State <> ConnectionState.Open Then
                gConnection.Open()
            End If

            refProvdataAdapter.SelectCommand.CommandType = CommandType.StoredProcedure

            refProvdataAdapter.SelectCommand.Parameters.AddWithValue("@pResourceNumber", iEnteredID)

        Catch Ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, Ex.StackTrace, Ex.Message, True, "")
            Exit Sub
        End Try

        refProvdataAdapter.Fill(refProvDataSet, "ReferringProviders")

        refProvdataAdapter.Dispose()

        gConnection.Close()

        With refProvDataSet.Tables("ReferringProviders")

            ' Only the first returned row is shown; with no rows the boxes keep what
            ' ClearReferringProviderForm left.
            If .Rows.Count > 0 Then
                txtFullname.Text = "" + .Rows(0)("ReferringProviderName")
                txtProviderCredentials.Text = "" + .Rows(0)("Credentials")
                txtProviderTitle.Text = "" + .Rows(0)("Title")

                chkIsActive.Checked = .Rows(0)("Active")
                cboZipCode.Text = "" + .Rows(0)("ZipCode")

                ' The zip look-up runs before the stored City and State are written, so those
                ' stored values replace whatever it filled. It also closes gConnection.
                If Trim(cboZipCode.Text) <> "" Then
                    SelectZipForCity(txtCity, txtState, cboZipCode.Text)
                Else
                    txtCity.Clear()
                    txtState.Text = ""
                End If

                txtCity.Text = "" + .Rows(0)("City")
                txtState.Text = "" + .Rows(0)("State")
                txtEmail.Text = "" + .Rows(0)("EmailAddress")
                mtbTelephone2.Text = "" + .Rows(0)("OtherPhone")
                mtxtProviderPager.Text = "" + .Rows(0)("Pager")
                mtbMobile.Text = "" + .Rows(0)("CellPhone")
                txtAddress2.Text = "" + .Rows(0)("Address2")
                mtbFax.Text = "" + .Rows(0)("Fax")
                mtbTelephone1.Text = "" + .Rows(0)("WorkPhone")
                txtNPI.Text = "" + .Rows(0)("NPI")
                txtAddress1.Text = "" + .Rows(0)("Address1")
                txtDEA.Text = "" + .Rows(0)("DEA")
            End If

        End With
    End Sub

    ''' <summary>
    ''' Saves the boxes LoadReferringProvider fills as a new referring provider, or over the one picked in
    ''' cboProviders. The name's last word is the last name, as the list joins first and last name.
    ''' </summary>
    Private Sub SaveReferringProvider()
        Dim strName As String = Trim(txtFullname.Text)
        Dim strSQL As String
        ' Inserting adds a row, while updating targets the row whose ReferringProviderID equals
        ' the list value selected in cboProviders.
        If isNewReferrer = True Then
            strSQL = "INSERT INTO tblReferringProvider (ReferringProvFName, ReferringProvLName, ReferringSignature, ReferringTitle, ReferringActive, " &
                " ReferringZipCode, ReferringCity, ReferringState, ReferringEmail, ReferringHomePhone, ReferringPager, ReferringMobilePhone, " &
                " ReferringAddress2, ReferringFax, ReferringOfficePhone, ReferringNPI, ReferringAddress, ReferringDEA) " &
                " VALUES (@FName, @LName, @Credentials, @Title, @Active, @ZipCode, @City, @State, @Email, @OtherPhone, @Pager, @CellPhone, " &
                " @Address2, @Fax, @WorkPhone, @NPI, @Address1, @DEA)"
        Else
            strSQL = "UPDATE tblReferringProvider SET ReferringProvFName = @FName, ReferringProvLName = @LName, ReferringSignature = @Credentials, " &
                " ReferringTitle = @Title, ReferringActive = @Active, ReferringZipCode = @ZipCode, ReferringCity = @City, ReferringState = @State, " &
                " ReferringEmail = @Email, ReferringHomePhone = @OtherPhone, ReferringPager = @Pager, ReferringMobilePhone = @CellPhone, " &
                " ReferringAddress2 = @Address2, ReferringFax = @Fax, ReferringOfficePhone = @WorkPhone, ReferringNPI = @NPI, " &
                " ReferringAddress = @Address1, ReferringDEA = @DEA WHERE ReferringProviderID = @ResourceNumber"
        End If
        Dim cmd As New SqlClient.SqlCommand(strSQL, gConnection)
        ' The name splits at its last space. For "Mary Ann Smith", InStrRev gives 9, so the first
        ' name is "Mary Ann" and the last name is "Smith". A name with no space gives 0, so the
        ' first name is empty and the whole name becomes the last name.
        cmd.Parameters.AddWithValue("@FName", NullIfEmpty(Trim(Mid(strName, 1, InStrRev(strName, " ")))))
        cmd.Parameters.AddWithValue("@LName", NullIfEmpty(Mid(strName, InStrRev(strName, " ") + 1)))
        ' Box and column names differ: credentials are stored as the signature, the other phone as
        ' the home phone, and the work phone as the office phone.
        cmd.Parameters.AddWithValue("@Credentials", NullIfEmpty(Trim(txtProviderCredentials.Text)))
        cmd.Parameters.AddWithValue("@Title", NullIfEmpty(Trim(txtProviderTitle.Text)))
        cmd.Parameters.AddWithValue("@Active", chkIsActive.Checked)
        cmd.Parameters.AddWithValue("@ZipCode", NullIfEmpty(Trim(cboZipCode.Text)))
        cmd.Parameters.AddWithValue("@City", NullIfEmpty(Trim(txtCity.Text)))
        cmd.Parameters.AddWithValue("@State", NullIfEmpty(Trim(txtState.Text)))
        cmd.Parameters.AddWithValue("@Email", NullIfEmpty(Trim(txtEmail.Text)))
        cmd.Parameters.AddWithValue("@OtherPhone", NullIfEmpty(Trim(mtbTelephone2.Text)))
        cmd.Parameters.AddWithValue("@Pager", NullIfEmpty(Trim(mtxtProviderPager.Text)))
        cmd.Parameters.AddWithValue("@CellPhone", NullIfEmpty(Trim(mtbMobile.Text)))
        cmd.Parameters.AddWithValue("@Address2", NullIfEmpty(Trim(txtAddress2.Text)))
        cmd.Parameters.AddWithValue("@Fax", NullIfEmpty(Trim(mtbFax.Text)))
        cmd.Parameters.AddWithValue("@WorkPhone", NullIfEmpty(Trim(mtbTelephone1.Text)))
        cmd.Parameters.AddWithValue("@NPI", NullIfEmpty(Trim(txtNPI.Text)))
        cmd.Parameters.AddWithValue("@Address1", NullIfEmpty(Trim(txtAddress1.Text)))
        cmd.Parameters.AddWithValue("@DEA", NullIfEmpty(Trim(txtDEA.Text)))
        ' Added for both statements, although the INSERT text does not refer to it.
        cmd.Parameters.AddWithValue("@ResourceNumber", CLng(CType(cboProviders.SelectedItem, Combo_Item).Item_Value))
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            ' Errors are reported rather than raised, so btnSave_Click goes on to refresh
            ' frmMain's lists even when the save failed.
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        gConnection.Close()
    End Sub

    ''' <summary>
    ''' Closing goes through FormClosing, so the unsaved-changes prompt still applies to each of
    ''' these buttons.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click, Button2.Click, btnGoToMailAddress.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim enteredID As Long = CLng(CType(cboProviders.SelectedItem, Combo_Item).Item_Value)
        Dim referringProviderID As Long = 0
        Dim iExistingResources As Long
        Dim myStr As String = ""
        g_IsRefProviderDirty = False

        ' An invalid name stops the save before any database work.
        If Not Basic_Validation_Module.basic_Validate.sub_Text_Box(txtFullname, "Provider Name") Then
            Exit Sub
        End If

        ' The result is taken as the number of stored providers that already have this name.
        iExistingResources = CheckRefProvName()

        ' For a new provider, any match is a duplicate. For an existing provider whose name is
        ' unchanged, its own row is one of the matches, so only a count above 1 is refused:
        ' editing "John Doe" with a count of 1 passes, but a count of 2 is refused. A renamed
        ' provider is refused on any match.
        If cboProviders.SelectedIndex = 0 Then
            If iExistingResources > 0 Then
                ShowErrorMessage("Duplicate Referring Provider", "This name already exists in the database!")
                gConnection.Close()
                Exit Sub
            End If
        Else
            If Trim(txtFullname.Text) = cboProviders.Text Then
                If iExistingResources > 1 Then
                    ShowErrorMessage("Duplicate Referring Provider", "This name already exists in the database!")
                    gConnection.Close()
                    Exit Sub
                End If
            Else
                If iExistingResources > 0 Then
                    ShowErrorMessage("Duplicate Referring Provider", "This name already exists in the database!")
                    gConnection.Close()
                    Exit Sub
                End If
            End If
        End If

        If cboProviders.SelectedIndex = 0 Then
            isNewReferrer = True
            Call SaveReferringProvider()
        Else
            isNewReferrer = False
            Call SaveReferringProvider()
        End If

        Dim x As String
        Dim y As String

        ' The two frmMain lists are rebuilt so the saved name appears there. Their shown text is
        ' kept first and put back afterwards, so the current picks on frmMain stay displayed.
        x = "" & frmMain.cboReferringProvider1.Text
        y = "" & frmMain.cboReferringProvider2.Text
        frmMain.cboReferringProvider1.Items.Clear()
        frmMain.cboReferringProvider2.Items.Clear()

        myStr = ""
        referringProviderID = 0
        ' A blank item with ID 0 heads each list, ahead of the items FillComboBox adds.
        frmMain.cboReferringProvider1.Items.Add(New Combo_Item(referringProviderID, myStr))
        FillComboBox(frmMain.cboReferringProvider1, "Referring Provider", 0)
        myStr = ""
        referringProviderID = 0
        frmMain.cboReferringProvider2.Items.Add(New Combo_Item(referringProviderID, myStr))
        FillComboBox(frmMain.cboReferringProvider2, "Referring Provider", 0)

        frmMain.cboReferringProvider1.Text = x
        frmMain.cboReferringProvider2.Text = y

    End Sub

End Class
