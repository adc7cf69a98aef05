' Loads one provider's clinic record into the form's fields and writes edits back, with auditing,
' through a SqlDataAdapter and the shared gConnection. PopulateMyInfo fills the ClinicInfo table
' of myDS_UControl from procGetClinicInfo for the provider chosen in cbProviders.
' UpdateUserInfoOverride later pushes that same table's changes back, keyed by ProviderID, so it
' depends on PopulateMyInfo having run first and returned a row. Saving also stores dirty location
' and coverage pick lists and rebuilds the provider list, while helpers fill combo boxes from
' queries and reduce text to digits.
Imports System.Data.SqlClient

Partial Public Class frmUsers
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the ClinicInfo table that the load and the save share; the save reads its first row
    ''' and its row changes.
    ''' </summary>
    Private myDS_UControl As New DataSet
    ''' <summary>
    ''' Shared adapter whose SelectCommand is set on load and UpdateCommand on save.
    ''' </summary>
    Private myDA_UControl As New SqlDataAdapter
    ''' <summary>
    ''' Windows user name of the running process, passed on as the network ID for audits.
    ''' </summary>
    Private gstrNetworkID As String = Environment.UserName

    Friend WithEvents TabControl3 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents txtClinicName As System.Windows.Forms.TextBox
    Friend WithEvents txtClinicArea As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtClinicFax As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtLocPhone As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents txtClinicZip As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtClinicPhone As System.Windows.Forms.MaskedTextBox
    Friend WithEvents chkUseLocGroup As System.Windows.Forms.CheckBox
    Friend WithEvents cbLocation As System.Windows.Forms.ComboBox
    Friend WithEvents txtNPI As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxonomy As System.Windows.Forms.TextBox
    Friend WithEvents txtMedLicNum As System.Windows.Forms.TextBox
    Friend WithEvents cbProviders As System.Windows.Forms.ComboBox
    Friend WithEvents txtMedLicExp As System.Windows.Forms.TextBox
    Friend WithEvents txtCAQHLoginID As System.Windows.Forms.TextBox
    Friend WithEvents txtCAQHExp As System.Windows.Forms.TextBox
    Friend WithEvents txtCAZUtil As System.Windows.Forms.TextBox


    Private Sub PopulateMyInfo()

        ' The selected combo item's value is the key sent to the procedure; a non-numeric value
        ' makes CLng throw before any query runs.
        Dim clinicID As Long = CLng(CType(cbProviders.SelectedItem, Combo_Item).Item_Value)
        Dim strLocation As String
        Dim strPhone As String
        Dim strLocPhone As String
        Dim strFax As String
        Dim strArea As String
        Dim strZip As String
        Dim strCAZUtil As String = ""

        strLocation = ""

        Dim clinicDT As DataTable

        myDS_UControl.Clear()
        myDS_UControl.Dispose()
        ' AddWithKey brings the primary key into the filled table's schema, which lets later fills
        ' and the update match rows by key.
        myDA_UControl.MissingSchemaAction = MissingSchemaAction.AddWithKey

        myDA_UControl.SelectCommand = New SqlCommand("procGetClinicInfo", gConnection)

        Try
            If Not gConnection.State = ConnectionState.Open Then gConnection.Open()

            myDA_UControl.SelectCommand.CommandType = CommandType.StoredProcedure

            ' When opening the connection or setting up the command fails, the error is mailed and
            ' the method exits before Fill, so the fields keep whatever they showed before.
            Dim param16 As SqlParameter = myDA_UControl.SelectCommand.Parameters.AddWithValue("@ClinicID", clinicID)

        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            Exit Sub
        End Try

        ' Fill and close the data adapter
        myDA_UControl.Fill(myDS_UControl, "ClinicInfo")
        ' Fill leaves an already-open connection open, so the connection opened above is closed
        ' here explicitly.
        myDA_UControl.Dispose()
        gConnection.Close()

        ' Get the ClinicInfo table
        clinicDT = myDS_UControl.Tables("ClinicInfo")

        ' Verify we have a record was returned
        If clinicDT.Rows.Count > 0 Then

            ' Only the first returned row is shown; the "" prefix forces each column value to a
            ' string before it reaches a Text property.
            txtNPI.Text = "" + clinicDT.Rows(0)("NPI")
            txtCAQHLoginID.Text = "" + clinicDT.Rows(0)("CAQHLoginID")
            txtMedLicExp.Text = "" + clinicDT.Rows(0)("MedLicenseExp")
            txtCAQHExp.Text = "" + clinicDT.Rows(0)("CAQHExp")
            txtMedLicNum.Text = "" + clinicDT.Rows(0)("MedLicense")
            txtTaxonomy.Text = "" + clinicDT.Rows(0)("Taxonomy")
            txtState.Text = "" + clinicDT.Rows(0)("State")
            strLocation = "" + clinicDT.Rows(0)("LocName") 'location name
            strCAZUtil = "" + clinicDT.Rows(0)("CAZUtilization")
            strPhone = "" + clinicDT.Rows(0)("ClinicPhone")
            strLocPhone = "" + clinicDT.Rows(0)("LocPhone") ' location phone
            strFax = "" + clinicDT.Rows(0)("ClinicFax")
            strArea = "" + clinicDT.Rows(0)("ClinicAreaCode")
            strZip = "" + clinicDT.Rows(0)("ClinicZip")
            txtClinicPhone.Text = "" & strPhone
            txtLocPhone.Text = "" & strLocPhone
            txtClinicFax.Text = "" & strFax
            txtClinicArea.Text = "" & strArea
            txtClinicZip.Text = "" & strZip
            txtCity.Text = "" + clinicDT.Rows(0)("ClinicCity")
            ' UseLocGrp must convert to Boolean; CBool throws on a value it cannot convert.
            chkUseLocGroup.Checked = CBool(clinicDT.Rows(0)("UseLocGrp"))
            txtCAZUtil.Text = strCAZUtil

            ' if the text box is not blank
            If Not Trim(txtCAZUtil.Text) = "" Then
                ' we found/have an existing utilization number
                PopulateComboBox(cbLocation, txtState, txtCAZUtil.Text)
            Else
                ' With no utilization number there is nothing to look up, so stale locations and
                ' state from a previous provider are cleared.
                cbLocation.Items.Clear()
                txtState.Text = ""

            End If

            ' Set after the list is rebuilt, so the stored location name is shown even when the
            ' lookup returned no matching entry.
            cbLocation.Text = strLocation
            ' Info tab
            txtClinicName.Text = "" + clinicDT.Rows(0)("ClinicName")
            txtAddress.Text = "" + clinicDT.Rows(0)("ClinicAddress1")
        End If

        clinicDT = Nothing

    End Sub


#Region "User Methods"

    ''' <summary>
    ''' Pushes the edited ClinicInfo row back, writes audits, saves dirty pick lists, then resets
    ''' the provider list to "All Providers".
    ''' </summary>
    Public Sub UpdateUserInfoOverride()

        Dim providerID As Long = CLng(CType(cbProviders.SelectedItem, Combo_Item).Item_Value)
        ' Rows(0) requires PopulateMyInfo to have returned at least one row; an empty table throws
        ' here, outside the Try.
        Dim thisDR As DataRow = myDS_UControl.Tables("ClinicInfo").Rows(0)
        Dim ClinicID As Long
        Dim auditString As String
        Dim allReps As String
        Dim addString As String = ""

        ClinicID = 0

        Dim auditTitle As String = "Update Provider Info"
        Dim networkID As String = gstrNetworkID

        auditString = ""

        Dim updateString As String

        Try

            ' Call on the audit function to log the audit string
            auditString = CreateUpdateAudit(myDS_UControl, "ClinicInfo", "tbl_Provider")

            updateString = BuildUpdateSql(myDS_UControl, "ClinicInfo", "ProviderID", providerID)

            If Not gConnection.State = ConnectionState.Open Then gConnection.Open()

            myDA_UControl.UpdateCommand = gConnection.CreateCommand()
            ' Update runs this SQL text for each modified row in ClinicInfo.
            myDA_UControl.UpdateCommand.CommandText = updateString

            ' Now execute the command
            Dim rowsAffected As Integer = myDA_UControl.Update(myDS_UControl, "ClinicInfo")
            InsertAudit(auditTitle, auditString, providerID)

        Catch ex As DBConcurrencyException
            ' Raised when the update command affects zero rows for a modified row.
            ConcurrencyError()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")

        End Try

        ' Neither catch exits the method, so the pick-list saves below still run when the main
        ' update failed.
        myDA_UControl.Dispose()

        '----------------------------------------------------------------
        ' Second, Check each Pick List Table:
        '----------------------------------------------------------------

        ' If its dirty, we will save it
        If Dirty_User_Locations() Then

            ' Each pick list gets its own audit entry naming the list, logged before it is saved;
            ' when both lists are dirty, UpdateGroupCombos runs twice.
            auditString = "ProviderLocations"
            InsertAudit(auditTitle, auditString, providerID)

            SaveProviderLocations(providerID)

            UpdateGroupCombos(providerID)

        End If


        If Dirty_User_Providers() Then

            auditString = "ProviderCoverages"
            InsertAudit(auditTitle, auditString, providerID)

            SaveProviderCoverages(providerID)

            UpdateGroupCombos(providerID)


        End If

        ' Closes the connection opened for the main update.
        gConnection.Close()

        ' Reload everything
        cbProviders.Items.Clear()
        ' ClinicID is still 0, so "All Providers" carries key 0, and AddComboString receives 0 and
        ' sends no @user_id parameter.
        allReps = "All Providers"

        cbProviders.Items.Add(New Combo_Item(ClinicID, allReps))

        AddComboString(cbProviders, "procGetProviders", 0)

        TabControl3.SelectedTab = TabPage4
        ' Index 0 is the "All Providers" entry added above.
        cbProviders.SelectedIndex = 0

        myDS_UControl.Dispose()
        Me.Refresh()


        FadeMessageBox("Provider Info Saved Successfully")

    End Sub

#End Region

#Region "Clinic Tabs"


    Private Sub txtClinicPhone_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtClinicPhone.GotFocus
        txtClinicPhone.SelectAll()
        ' Records the text on entry so an Escape press can put it back.
        OldValue = txtClinicPhone.Text

    End Sub

    Private Sub txtCAQHLoginID_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCAQHLoginID.GotFocus
        txtCAQHLoginID.SelectAll()
        OldValue = txtCAQHLoginID.Text

    End Sub

    Private Sub txtCAQHLoginID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCAQHLoginID.KeyDown
        RestoreTextOnEscape(txtCAQHLoginID, e)

    End Sub

    Private Sub txtCAQHLoginID_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCAQHLoginID.Leave
        ' On leaving, the login ID keeps only its digits, for example "AB-12 3" becomes "123".
        txtCAQHLoginID.Text = "" & Clean_Phone_Fax(txtCAQHLoginID.Text)

    End Sub

    Private Sub txtCAQHLoginID_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtCAQHLoginID.MouseClick
        txtCAQHLoginID.SelectAll()

    End Sub

#End Region


    ''' <summary>
    ''' Fills the location list of a utilization number from CityStateZip and shows its state.
    ''' </summary>
    Private Sub PopulateComboBox(ByVal cbo As ComboBox, ByVal txtStateBox As TextBox, ByVal utilization As String)
        ' Cleared first so the list holds only cities for this lookup; with no rows it stays empty
        ' and the state box is left unchanged.
        cbo.Items.Clear()
        Dim cmd As New SqlCommand("SELECT City, State FROM CityStateZip WHERE ZipCode = @ZipCode", gConnection)
        cmd.Parameters.AddWithValue("@ZipCode", utilization)
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            Dim reader As SqlDataReader = cmd.ExecuteReader
            While reader.Read
                cbo.Items.Add("" & reader.GetValue(0))
                ' Every row overwrites the state box, so with several rows it ends with the last
                ' row's state.
                txtStateBox.Text = "" & reader.GetValue(1)
            End While
            reader.Close()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        ' Outside the Try, so the connection is closed whether or not the query failed.
        gConnection.Close()
    End Sub

    Private Sub SaveProviderLocations(ByVal providerID As Long)
        ' Updates run before deletes for the provider's locations.
        UpdateUserLocations(providerID)
        DeleteLocationsForUser(providerID)
    End Sub

    Private Sub SaveProviderCoverages(ByVal providerID As Long)
        UpdateUserProvider(providerID)
    End Sub

    ''' <summary>
    ''' Reloads the user group list after a provider's lists changed.
    ''' </summary>
    Private Sub UpdateGroupCombos(ByVal providerID As Long)
        cbo_UserGroup.Items.Clear()
        ' Placeholder entry with key 0 sits at index 0 before the filled entries and is selected
        ' below.
        cbo_UserGroup.Items.Add(New Combo_Item(0, "UserGroup_Name"))
        FillAComboBoxWithMRUAndValue(cbo_UserGroup, "", 0)
        cbo_UserGroup.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Adds the rows of the stored procedure to the combo: column 0 the key, column 1 the text.
    ''' </summary>
    Private Sub AddComboString(ByVal cbo As ComboBox, ByVal procName As String, ByVal userId As Long)
        Dim cmd As New SqlCommand(procName, gConnection)
        cmd.CommandType = CommandType.StoredProcedure
        ' A zero ID means the procedure is called without @user_id.
        If userId <> 0 Then cmd.Parameters.AddWithValue("@user_id", userId)
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            Dim reader As SqlDataReader = cmd.ExecuteReader
            While reader.Read
                ' Column 0 becomes the item's key and column 1, forced to a string, its display
                ' text.
                cbo.Items.Add(New Combo_Item(reader.GetValue(0), "" & reader.GetValue(1)))
            End While
            reader.Close()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        gConnection.Close()
    End Sub

    Private Function Clean_Phone_Fax(ByVal value As String) As String
        ' Keeps only the characters Char.IsDigit accepts, in their original order; an empty or
        ' digit-free value gives an empty string.
        Return New String(value.Where(AddressOf Char.IsDigit).ToArray())
    End Function
End Class
