' Windows Forms editor for lab location records. A combo lists the saved locations below a
' "--Add--" entry whose value is 0, and choosing an entry loads that row through a stored
' procedure into a DataSet whose first row backs the text boxes. Saving calls a create procedure
' when the value is 0; otherwise it copies the boxes into the cached row and pushes it through the
' adapter with generated update SQL, then reloads the combo. All database work shares the global
' gConnection, which is opened on demand and closed after each call. LocationDirty compares the
' boxes with the cached row to decide whether to prompt for a save when the form closes or the
' combo is entered.
Imports System.Data.SqlClient

Public Class frmLabLocation


    ''' <summary>
    ''' Holds the "LabLocations" table filled by SearchForLabLocationInfo; UpdateLabLocationInfo and
    ''' LocationDirty both read its Rows(0), so a search must run before an update can find a row to
    ''' edit.
    ''' </summary>
    Dim ds As New DataSet
    ''' <summary>
    ''' Gets a fresh SelectCommand on each search and a fresh UpdateCommand on each save, so no
    ''' command text carries over between calls.
    ''' </summary>
    Dim da As New SqlDataAdapter
    ''' <summary>
    ''' Set from the create procedure's scalar result just long enough to audit the new row, then
    ''' reset to 0, so UpdateAuditTransaction calls made after a create pass 0.
    ''' </summary>
    Dim LabLocationID As Long
    ''' <summary>
    ''' Set True when a save is refused for a duplicate name; the next FormClosing or combo Enter
    ''' resets it to False and skips the save prompt once.
    ''' </summary>
    Dim IsCancelled As Boolean

    ' The text a box held when it got focus (for cboCity, its selected index); Escape puts it back.
    Private strPreviousText As String = ""
    ' Seven-character zip codes.
    Private EnableNYStateFunction As Boolean
    ''' <summary>
    ''' Copied into a local in UpdateLocationInfoOverride.
    ''' </summary>
    Private LabLocationZipAuditID As String = "LabLocationZip"

    ''' <summary>
    ''' Nothing and DBNull both give "", anything else its ToString; for example DBNull.Value gives
    ''' "" and 42 gives "42".
    ''' </summary>
    Private Function FixNull(ByVal Value As Object) As String
        If Value Is Nothing OrElse IsDBNull(Value) Then Return ""
        Return Value.ToString
    End Function

    ''' <summary>
    ''' Restores the text saved by the GotFocus handler that ran last. Because strPreviousText is
    ''' shared by every box, this relies on the same box's GotFocus having stored it; keys other
    ''' than Escape are ignored.
    ''' </summary>
    Private Sub FillWithBlanks(ByVal txt As Control, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Escape Then txt.Text = strPreviousText
    End Sub

    ''' <summary>
    ''' cboCity's GotFocus stores the selected index as text, so "2" restores index 2, and "-1"
    ''' (nothing selected) passes IsNumeric and clears the selection. Non-numeric text left by
    ''' another box does nothing.
    ''' </summary>
    Private Sub FillComboWithBlanks(ByVal cbo As ComboBox, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Escape AndAlso IsNumeric(strPreviousText) Then cbo.SelectedIndex = CInt(strPreviousText)
    End Sub

    ''' <summary>
    ''' Returns basic_Validate.sub_Text_Box's result unchanged; btnUpdate_Click stops the save when
    ''' it is False.
    ''' </summary>
    Private Function FailFieldEdit(ByVal txt As TextBox, ByVal Caption As String) As Boolean
        Return basic_Validate.sub_Text_Box(txt, Caption)
    End Function

    ''' <summary>
    ''' Trims before checking. In seven-character mode only the length counts; otherwise the text
    ''' must be exactly five digits, so " 12345 " passes, "1234a" fails and "123456" fails.
    ''' txtZipCode_Validating is the caller.
    ''' </summary>
    Private Function IsValidZipCode(ByVal ZipCode As String) As Boolean
        ZipCode = Trim(ZipCode)
        If EnableNYStateFunction Then Return ZipCode.Length = 7
        Return ZipCode.Length = 5 AndAlso ZipCode.All(AddressOf Char.IsDigit)
    End Function

    ''' <summary>
    ''' Counts exact name matches across every row. It is used only for new records, where any match
    ''' is a duplicate. Finally closes the connection even when the query throws, and the exception
    ''' then reaches btnUpdate_Click's Catch.
    ''' </summary>
    Private Function LabLocationNameExists(ByVal LocationName As String) As Boolean
        Dim cmd As New SqlCommand("SELECT COUNT(*) FROM LabLocations WHERE LabLocation = @LabLocationName", gConnection)
        cmd.Parameters.AddWithValue("@LabLocationName", LocationName)
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            Return CInt(cmd.ExecuteScalar()) > 0
        Finally
            gConnection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Lists the cities of the zip code and sets the state from the last row.
    ''' </summary>
    Private Sub LoadCityInfoByZipCode(ByVal cbo As ComboBox, ByVal txtStateBox As TextBox, ByVal ZipCode As String)
        cbo.Items.Clear()
        ' The stored procedure's columns are read by position, 7 for the city and 3 for the state,
        ' so any change to its column order changes what lands in the boxes.
        Dim cmd As New SqlCommand("usp_Get_City_State_By_ZipCode", gConnection)
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.AddWithValue("@Zip", Trim(ZipCode))
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            Using dr As SqlDataReader = cmd.ExecuteReader()
                While dr.Read()
                    cbo.Items.Add("" & dr.GetValue(7))
                    txtStateBox.Text = "" & dr.GetValue(3)
                End While
            End Using
        Catch ex As Exception
            ' Errors are reported rather than rethrown, and the connection is closed after the Try
            ' either way.
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        gConnection.Close()
    End Sub

    Private Sub UpdateAuditTransaction(ByVal Source As String)
        ' Logs the form caption, the caller's source tag and LabLocationID, which is 0 except
        ' during CreateLabLocationInfo.
        InsertAudit(Me.Text, Source, LabLocationID)
    End Sub

    Private Sub DisplayMessage(ByVal Message As String, ByVal Title As String)
        MsgBox(Message, MsgBoxStyle.Exclamation, Title)
    End Sub

#Region "**************** Form Events & Related Procedures ****************"

    Private Sub frmLabLocation_FormClosing(ByVal sender As Object, _
                                           ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Needs a Combo_Item to be selected; the Load handler sets index 0 so there is always one.
        Dim currenLoc As Long = CType(cboLabLocation.SelectedItem, Combo_Item).Item_Value
        Dim result As Object

        ' A duplicate-name refusal has already shown its message, so closing skips the prompt and
        ' only disposes the data objects.
        If IsCancelled = True Then
            IsCancelled = False
            ds.Dispose()
            da.Dispose()
        Else
            If LocationDirty() Then
                result = MsgBox("Do you want to save your changes?", MsgBoxStyle.YesNo, "Save Changes")

                ' Answering Yes cancels the close so the form stays open while the save runs;
                ' answering No lets it close and discards the edits.
                If result = MsgBoxResult.Yes Then
                    e.Cancel = True
                    btnUpdate_Click(Me, e)
                End If

            End If
            txtSource.Text = ""
            ds.Dispose()
            da.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Builds the location list and sets the zip length limit; any error goes to the error e-mail
    ''' routine instead of stopping the form.
    ''' </summary>
    Private Sub frmLabLocation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim locationID As Long
        Dim mess As String = ""

        Try

            mess = "--Add--"

            ' locationID is still its default 0, so "--Add--" carries the value 0 that
            ' btnUpdate_Click treats as a new record.
            cboLabLocation.Items.Add(New Combo_Item(locationID, mess))
            ' LoadLabCombo adds the saved locations after the "--Add--" entry.
            LoadLabCombo(cboLabLocation, "cboLabLocation", 0)

            ' Matches the box's length limit to the zip format that IsValidZipCode accepts, 7 or 5
            ' characters.
            If EnableNYStateFunction Then
                Me.txtZipCode.MaxLength = 7
            Else
                Me.txtZipCode.MaxLength = 5
            End If
            ' Selecting index 0 raises SelectedIndexChanged, which clears the boxes and runs a
            ' search for ID 0.
            cboLabLocation.SelectedIndex = 0

            txtLocation.Focus()

        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try


    End Sub

    ''' <summary>
    ''' Resets every entry box, and sets Active to checked so a new record defaults to active. The
    ''' city list is emptied because it belongs to the previous zip code.
    ''' </summary>
    Private Sub ClearControls()


        txtLocation.Text = ""
        txtLocationContact.Text = ""
        txtLocationExt1.Text = ""
        txtLocationExt2.Text = ""
        txtLocationPhone1.Text = ""
        txtLocationPhone2.Text = ""
        txtLocationRemarks.Text = ""
        txtState.Text = ""
        txtZipCode.Text = ""
        ckActive.Checked = True
        txtAddr1.Text = ""
        txtAddr2.Text = ""
        cboCity.Items.Clear()

    End Sub

#End Region

#Region "*****************  Phone Events ************************************"

    ''' <summary>
    ''' Closing goes through FormClosing, so unsaved edits still get the save prompt.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Selecting all lets typing replace the number, and the old text is kept so Escape can restore
    ''' it.
    ''' </summary>
    Private Sub txtlocationPhone1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocationPhone1.GotFocus
        Me.txtLocationPhone1.SelectAll()
        strPreviousText = Me.txtLocationPhone1.Text
    End Sub

    ''' <summary>
    ''' Once the mask is fully filled, focus jumps to the extension box so entry flows on without a
    ''' Tab.
    ''' </summary>
    Private Sub txtLocationPhone1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocationPhone1.TextChanged
        If Me.txtLocationPhone1.MaskCompleted Then
            txtLocationExt1.Focus()
        End If
    End Sub

    Private Sub txtlocationPhone2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocationPhone2.GotFocus
        Me.txtLocationPhone2.SelectAll()
        strPreviousText = Me.txtLocationPhone2.Text
    End Sub

    Private Sub txtLocationPhone2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocationPhone2.TextChanged
        If Me.txtLocationPhone2.MaskCompleted Then
            txtLocationExt2.Focus()
        End If
    End Sub
#End Region

#Region "*************** Lab Update Button Procedures ************************"

    ''' <summary>
    ''' Checks the name, then inserts or updates depending on whether "--Add--" (value 0) is
    ''' selected. On success it rebuilds the combo, and it also refreshes frmAddLab's list when this
    ''' form was opened from there.
    ''' </summary>
    Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim locationID As Long = CType(cboLabLocation.SelectedItem, Combo_Item).Item_Value
        Dim zipcodeID As Long = 0
        Dim result2 As String = ""
        Dim LocationName As String = Trim(txtLocation.Text)

        IsCancelled = False

        '*********** Edits
        If FailFieldEdit(txtLocation, "Location Name") = False Then Exit Sub


        Try
            ' Value 0 is a new record, so any existing row with the name is a duplicate; an
            ' existing record is checked only against other IDs.
            If locationID = 0 Then
                If LabLocationNameExists(LocationName) Then
                    ' Marks the refusal so the Enter or close event that follows does not ask to
                    ' save the same rejected edits again.
                    IsCancelled = True
                    DisplayMessage("This Lab Location name already exists.", "Lab Location")
                    Exit Sub
                End If
                CreateLabLocationInfo()
            Else
                If CheckLabLocationNameExisting() Then
                    IsCancelled = True
                    DisplayMessage("This Lab Location name already exists.", "Lab Location")
                    gConnection.Close()
                    Exit Sub
                End If
                ' False means no changes or a failed update; the form keeps the current record and
                ' skips both the reload and the audit.
                If UpdateLabLocationInfo() = False Then Exit Sub

            End If
            ' Rebuilds the list so a new or renamed location shows. Selecting index 0 afterwards
            ' clears the boxes through SelectedIndexChanged.
            ds.Dispose()
            cboLabLocation.Items.Clear()
            result2 = "--Add--"
            cboLabLocation.Items.Add(New Combo_Item(zipcodeID, result2))
            LoadLabCombo(cboLabLocation, "cboLabLocation", 0)
            cboLabLocation.SelectedIndex = 0

            ' txtSource is a caller tag set elsewhere. When it names frmAddLab's add-location
            ' button, that form's combo is reloaded behind an empty first entry so the new
            ' location is offered there too.
            If txtSource.Text = "frmAddLab_btnAddLocation_Click" Then
                frmAddLab.cboLabLocation.Items.Clear()
                frmAddLab.cboLabLocation.Items.Add("")
                LoadLabCombo(frmAddLab.cboLabLocation, "cboLabLocation", 0)
                frmAddLab.cboLabLocation.SelectedIndex = 0
            End If


        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")

        End Try

        Me.Refresh()

        ' Runs after a caught exception as well, but not on the early Exit Sub paths above.
        UpdateAuditTransaction("btnUpdate_Click")
    End Sub

    ''' <summary>
    ''' Same name test as LabLocationNameExists, but it leaves out the selected record's own row, so
    ''' keeping an unchanged name is not a duplicate.
    ''' </summary>
    Function CheckLabLocationNameExisting() As Boolean
        ' This function checks to see if the LabLocationName is already used by another location.
        ' If the Location name already exists then True is returned
        Dim Success As Boolean
        Dim locationID As Long
        Dim locationName As String = Trim(txtLocation.Text)

        ' The selected combo value is the ID excluded by the query's != condition.
        locationID = CType(cboLabLocation.SelectedItem, Combo_Item).Item_Value

        Try
            Dim cmdText As String = "SELECT count(*) FROM LabLocations WHERE LabLocation =@LabLocationName AND " & _
                                "LabLocationID != @LabLocationID"
            Dim cmd As New SqlCommand(cmdText, gConnection)
            Dim paramName As SqlParameter = cmd.Parameters.AddWithValue("@LabLocationName", locationName)
            Dim paramLabID As SqlParameter = cmd.Parameters.AddWithValue("@LabLocationID", locationID)

            ' OPEN DATABASE...
            If gConnection.State = ConnectionState.Closed Then cmd.Connection.Open()

            ' CBool turns the count into a flag: 0 gives False, and 1, 2 or any higher count gives
            ' True. If the query throws, Success keeps its default False and the save goes ahead.
            Success = CBool(cmd.ExecuteScalar)

            cmd = Nothing
            gConnection.Close()

        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try

        Return Success
    End Function

    ''' <summary>
    ''' Fires before the user can pick another location, so pending edits are offered for saving
    ''' first.
    ''' </summary>
    Private Sub cboLabLocation_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLabLocation.Enter
        Dim result3 As Object


        ' Consumes a pending duplicate-name refusal: no prompt this time.
        If IsCancelled = True Then
            IsCancelled = False
        ElseIf LocationDirty() Then
            result3 = MsgBox("Do you want to save your changes?", MsgBoxStyle.YesNo, "Save Changes")
            If result3 = MsgBoxResult.Yes Then
                ' On success the save rebuilds the combo and returns it to "--Add--".
                btnUpdate_Click(Me, e)

            Else
                ' Declining discards the edits and returns to "--Add--", which clears the boxes
                ' again through SelectedIndexChanged.
                ClearControls()
                cboLabLocation.SelectedIndex = 0

            End If

        End If

    End Sub

    ''' <summary>
    ''' Each new selection clears the boxes before loading, so fields absent from the new record
    ''' never keep old values.
    ''' </summary>
    Private Sub cboLabLocation_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLabLocation.SelectedIndexChanged

        ClearControls()
        SearchForLabLocationInfo()
        txtLocation.Focus()

    End Sub
#End Region
  
#Region "********************  Procedures *******************************************"

    ''' <summary>
    ''' Loads the selected location's row into ds and copies its columns into the boxes. For
    ''' "--Add--" (ID 0) the boxes stay as ClearControls left them, unless the procedure returns a
    ''' row for ID 0.
    ''' </summary>
    Sub SearchForLabLocationInfo()


        Dim locationID As Long = CType(cboLabLocation.SelectedItem, Combo_Item).Item_Value
        Dim phone1 As String
        Dim phone2 As String
        Dim zipcode As String = ""
        Dim location As String = ""
        Dim dt As System.Data.DataTable


        ' Empties the previous row so Rows(0) can only be the record being loaded now.
        ds.Clear()
        ds.Dispose()

        ' Brings in key schema along with the data, so the table also holds the primary key
        ' definition.
        da.MissingSchemaAction = MissingSchemaAction.AddWithKey
        ' A new command each time, so @LabLocationID is never added twice to the same parameter
        ' list.
        da.SelectCommand = New SqlCommand("[usp_Get_LabLocation_Information_By_LabLocation_or_LabID]", gConnection)

        Try

            If Not gConnection.State = System.Data.ConnectionState.Open Then gConnection.Open()
            With da
                .SelectCommand.CommandType = CommandType.StoredProcedure
                .SelectCommand.Parameters.AddWithValue("@LabLocationID", locationID)
            End With
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            Exit Sub
        End Try

        ' Fill sits outside the Try, so a failure here reaches the SelectedIndexChanged handler
        ' rather than the error e-mail routine.
        Dim rows As Integer = da.Fill(ds, "LabLocations")
        da.Dispose()
        gConnection.Close()

        dt = ds.Tables("LabLocations")

        ' With no row the table stays empty, and LocationDirty then takes its blank-check branch.
        If dt.Rows.Count > 0 Then
            ' obtain Lab name ************************************
            txtLocation.Text = "" + dt.Rows(0)("LabLocation")

            ' obtain Address1 ************************************
            txtAddr1.Text = "" + dt.Rows(0)("LabLocationAddress1")

            ' obtain Address2 *******************************
            txtAddr2.Text = "" + dt.Rows(0)("LabLocationAddress2")

            ' obtain State *******************************
            txtState.Text = "" + dt.Rows(0)("LabLocationState")

            ' obtain City *******************************
            location = "" + dt.Rows(0)("LabLocationCity")

            ' obtain zipcode *******************************
            zipcode = "" + dt.Rows(0)("ZipCode")

            ' obtain Phone 1 and Phone 2 *******************************
            phone1 = "" + dt.Rows(0)("LabLocationPhone")
            phone2 = "" + dt.Rows(0)("LabLocationPhone2")
            txtLocationPhone1.Text = "" + phone1
            txtLocationPhone2.Text = "" + phone2

            ' obtain Contact *******************************
            txtLocationContact.Text = "" + dt.Rows(0)("LabLocationContact")

            ' obtain Phone 1 extension *******************************
            txtLocationExt1.Text = "" + dt.Rows(0)("LabLocationExt1")

            ' obtain Phone 2 extension *******************************
            txtLocationExt2.Text = "" + dt.Rows(0)("LabLocationExt2")

            ' obtain Remarks *******************************
            txtLocationRemarks.Text = "" + dt.Rows(0)("LabLocationRemarks")

            ' obtain Active *******************************
            ckActive.Checked = dt.Rows(0)("Active")

            ' obtain ZipCode ************************************************
            txtZipCode.Text = zipcode

            'populate dropdown with city info based on zip.
            If Trim(txtZipCode.Text) <> "" Then
                ' The lookup refills the city list and overwrites the state box with the zip's
                ' state, replacing the stored state read just above.
                LoadCityInfoByZipCode(cboCity, txtState, Me.txtZipCode.Text)
            Else
                cboCity.Items.Clear()
                txtState.Text = ""
            End If

            ' Set after the list is filled, so the stored city shows even when it is not one of
            ' the zip's cities.
            cboCity.Text = location


        End If

        dt = Nothing

    End Sub

    ''' <summary>
    ''' Copies the boxes into the cached row, builds update SQL from the changed columns and applies
    ''' it through the adapter. It returns False when nothing changed or the update failed.
    ''' </summary>
    Function UpdateLabLocationInfo() As Boolean

        Dim locationID As Long = CType(cboLabLocation.SelectedItem, Combo_Item).Item_Value
        ' Needs a search to have filled "LabLocations" with a row; this line sits outside the Try,
        ' so without one the exception goes to the caller.
        Dim dr As DataRow = ds.Tables("LabLocations").Rows(0)
        Dim strMessage As String = ""
        Dim updateText1 As String = ""
        Dim auditID As String = "LabLocation"
        Dim success As Boolean = True

        With dr
            .BeginEdit()
            .Item("LabLocation") = Trim(txtLocation.Text)
            .Item("LabLocationAddress1") = Trim(txtAddr1.Text)
            .Item("LabLocationAddress2") = Trim(txtAddr2.Text)
            .Item("LabLocationCity") = Trim(cboCity.Text)
            .Item("LabLocationState") = Trim(txtState.Text)
            .Item("ZipCode") = Trim(txtZipCode.Text)
            .Item("LabLocationPhone") = Trim(txtLocationPhone1.Text)
            .Item("LabLocationPhone2") = Trim(txtLocationPhone2.Text)
            .Item("LabLocationExt1") = Trim(txtLocationExt1.Text)
            .Item("LabLocationExt2") = Trim(txtLocationExt2.Text)
            ' Stores the checkbox state as a Boolean.
            .Item("Active") = IIf(ckActive.Checked = True, True, False)
            .Item("LabLocationContact") = Trim(txtLocationContact.Text)
            .Item("LabLocationRemarks") = Trim(txtLocationRemarks.Text)
            .EndEdit()
        End With

        Try
            '---- prepare the audit information
            strMessage = CreateUpdateAudit(ds, "LabLocations", "")
            Dim updateText As String = BuildUpdateSql(ds, "LabLocations", "LabLocationID", locationID)

            ' A generated text ending in " or " is taken to mean no column changed. For example,
            ' "...WHERE ... or " leads to the "no changes" message.
            updateText1 = Microsoft.VisualBasic.Strings.Right(updateText, 4)
            If updateText1 = " or " Then
                Dim result2 As MsgBoxResult = MsgBox("There are no changes on this page", MsgBoxStyle.Information, "Update Information")
                success = False
                ' Exit Function returns the function's default False rather than success, so the
                ' caller stops either way; the edited values stay in the cached row.
                Exit Function
            Else
                If Not gConnection.State = System.Data.ConnectionState.Open Then gConnection.Open()
            End If

            With da
                .UpdateCommand = gConnection.CreateCommand
                .UpdateCommand.CommandText = updateText
            End With


            ' The adapter runs the generated text as its UpdateCommand for the modified row; only
            ' then is the prepared audit written.
            Dim RowCount As Integer = da.Update(ds, "LabLocations")
            ' now write the audits that were prepared
            InsertAudit(auditID, strMessage, locationID)

        Catch ex As Exception
            ' Errors are reported, and False tells btnUpdate_Click not to reload or audit.
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            success = False
        End Try

        da.Dispose()
        gConnection.Close()
        Return success
    End Function

    ''' <summary>
    ''' Same pattern as UpdateLabLocationInfo, but on the "Lab_LocationZips" table keyed by
    ''' ZipCodeID. It always reloads the combo afterwards, even after an error.
    ''' </summary>
    Sub UpdateLocationInfoOverride()
        Dim locationID As Long = CType(cboLabLocation.SelectedItem, Combo_Item).Item_Value
        ' Needs ds to hold a "Lab_LocationZips" table with a row; SearchForLabLocationInfo fills
        ' only "LabLocations".
        Dim dr As DataRow = ds.Tables("Lab_LocationZips").Rows(0)
        Dim strMessage As String
        Dim result2 As String
        Dim newAuditID As String = ""
        Dim zipcodeID As Long = 0

        ' get the audit information for the records that will change

        Dim auditID As String = "Location"
        Dim zipAuditID As String = LabLocationZipAuditID
        strMessage = ""

        Try
            strMessage = CreateUpdateAudit(ds, "Lab_LocationZips", "")
            Dim updateText As String = BuildUpdateSql(ds, "Lab_LocationZips", "ZipCodeID", locationID)

            If Not gConnection.State = System.Data.ConnectionState.Open Then gConnection.Open()

            With da
                .UpdateCommand = gConnection.CreateCommand
                .UpdateCommand.CommandText = updateText
            End With

            da.Update(ds, "Lab_LocationZips")

            ' now write the audits that were prepared
            InsertAudit(auditID, strMessage, locationID)

        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try

        da.Dispose()
        gConnection.Close()

        cboLabLocation.Items.Clear()
        result2 = "--Add--"
        cboLabLocation.Items.Add(New Combo_Item(zipcodeID, result2))
        ' This reload passes "Value" where the other reloads pass "cboLabLocation".
        LoadLabCombo(cboLabLocation, "Value", 0)
        cboLabLocation.SelectedIndex = 0

        Me.Refresh()

        UpdateAuditTransaction("btnUpdate_Click")


    End Sub

    ''' <summary>
    ''' Used by the close and combo-Enter prompts. It compares the boxes with the cached row without
    ''' changing either.
    ''' </summary>
    Function LocationDirty() As Boolean
        ' LocationDirty() checks to see if the displayed record fields are different from that in the
        ' datatable.  If any field is different than the function returns true.

        Dim Active As Boolean
        Dim dr As DataRow
        Dim ischanged As Boolean = False
        Dim LabLocationName, LabLocationAddr1, LabLocationAddr2, LabLocationCity, LabLocationState, ZipCode, _
           localLocationPhone1, localLocationPhone2, LabLocationExt1, LabLocationExt2, LabLocationContact, LabLocationRemarks As String

        Try
            ' Rows(0) throws when nothing is loaded or the table is empty, as for "--Add--". In
            ' that case any non-blank box counts as a change, so typing a name for a new location
            ' gives True; the Active checkbox is not looked at in this branch.
            dr = ds.Tables("LabLocations").Rows(0)
        Catch

            If Trim(Me.txtLocation.Text) <> "" Then ischanged = True
            If Trim(Me.txtAddr1.Text) <> "" Then ischanged = True
            If Trim(Me.txtAddr2.Text) <> "" Then ischanged = True
            ' City and zip are compared untrimmed here, while the other boxes are trimmed.
            If Me.cboCity.Text <> "" Then ischanged = True
            If Trim(Me.txtState.Text) <> "" Then ischanged = True
            If Me.txtZipCode.Text <> "" Then ischanged = True
            If Trim(Me.txtLocationPhone1.Text) <> "" Then ischanged = True
            If Trim(Me.txtLocationPhone2.Text) <> "" Then ischanged = True
            If Trim(Me.txtLocationExt1.Text) <> "" Then ischanged = True
            If Trim(Me.txtLocationExt2.Text) <> "" Then ischanged = True
            If Trim(Me.txtLocationContact.Text) <> "" Then ischanged = True
            If Trim(Me.txtLocationRemarks.Text) <> "" Then ischanged = True

            Return ischanged
        End Try

        dr = ds.Tables("LabLocations").Rows(0)
        LabLocationName = "" & dr.Item("LabLocation")
        LabLocationAddr1 = "" & dr.Item("LabLocationAddress1")
        LabLocationAddr2 = "" & dr.Item("LabLocationAddress2")
        LabLocationCity = "" & dr.Item("LabLocationCity")
        LabLocationState = "" & dr.Item("LabLocationState")
        ZipCode = "" & dr.Item("ZipCode")
        localLocationPhone1 = "" & dr.Item("LabLocationPhone")
        localLocationPhone2 = "" & dr.Item("LabLocationPhone2")
        LabLocationExt1 = "" & dr.Item("LabLocationExt1")
        LabLocationExt2 = "" & dr.Item("LabLocationExt2")
        Active = CBool(dr.Item("Active"))
        LabLocationContact = "" & dr.Item("LabLocationContact")
        LabLocationRemarks = "" & dr.Item("LabLocationRemarks")

        ' Exact, case-sensitive and untrimmed comparisons: a stored "Main St" against "Main St "
        ' in the box counts as a change, because the Leave handlers do not trim.
        If LabLocationName <> ("" + Me.txtLocation.Text) Then ischanged = True
        If LabLocationAddr1 <> ("" + Me.txtAddr1.Text) Then ischanged = True
        If LabLocationAddr2 <> ("" + Me.txtAddr2.Text) Then ischanged = True
        If LabLocationCity <> ("" + Me.cboCity.Text) Then ischanged = True
        If LabLocationState <> ("" + Me.txtState.Text) Then ischanged = True
        If ZipCode <> ("" + Me.txtZipCode.Text) Then ischanged = True
        If localLocationPhone1 <> ("" + Me.txtLocationPhone1.Text) Then ischanged = True
        If localLocationPhone2 <> ("" + Me.txtLocationPhone2.Text) Then ischanged = True
        If LabLocationExt1 <> ("" + Me.txtLocationExt1.Text) Then ischanged = True
        If LabLocationExt2 <> ("" + Me.txtLocationExt2.Text) Then ischanged = True
        If Active <> Me.ckActive.Checked Then ischanged = True
        If LabLocationContact <> ("" + Me.txtLocationContact.Text) Then ischanged = True
        If LabLocationRemarks <> ("" + Me.txtLocationRemarks.Text) Then ischanged = True


        Return ischanged

    End Function


#End Region

#Region "_____________________ Location Table Procedures ______________________"

    ''' <summary>
    ''' Inserts a new location through a stored procedure using the trimmed box values, then audits
    ''' the creation under the ID the procedure returns.
    ''' </summary>
    Private Sub CreateLabLocationInfo()

        Dim Active As Boolean
        Dim LocationName As String = "" + Trim(Me.txtLocation.Text)
        Dim LabAddr1 As String = "" + Trim(Me.txtAddr1.Text)
        Dim LabAddr2 As String = "" + Trim(Me.txtAddr2.Text)
        Dim city As String = "" + Trim(Me.cboCity.Text)
        Dim State As String = "" + Trim(Me.txtState.Text)
        Dim Zipcode As String = "" + Trim(Me.txtZipCode.Text)
        Dim AreaCode As String = "" + Trim(Me.txtLocationPhone1.Text)
        Dim AreaCode2 As String = "" + Trim(Me.txtLocationPhone2.Text)
        Dim Ext As String = "" + Trim(Me.txtLocationExt1.Text)
        Dim Ext2 As String = "" + Trim(Me.txtLocationExt2.Text)
        Active = Me.ckActive.Checked
        Dim LocationContacts As String = "" + Trim(Me.txtLocationContact.Text)
        Dim Remarks As String = "" + Trim(Me.txtLocationRemarks.Text)


        Dim auditID As String = "LabLocation"
        Dim mess As String = "Created Lab Location: " + LocationName
        Dim cmdText As String = "Create_LabLocationInfo"

        Try
            If gConnection.State = ConnectionState.Closed Then
                gConnection.Open()
            End If

            Dim cmd As New SqlCommand(cmdText, gConnection)
            cmd.CommandType = CommandType.StoredProcedure
            ' The values are already non-Nothing strings, so FixNull passes them through
            ' unchanged.
            Dim param As SqlParameter = cmd.Parameters.AddWithValue("@LabLocation", FixNull(LocationName))
            Dim param2 As SqlParameter = cmd.Parameters.AddWithValue("@Address1", FixNull(LabAddr1))
            Dim param3 As SqlParameter = cmd.Parameters.AddWithValue("@Address2", FixNull(LabAddr2))
            Dim param4 As SqlParameter = cmd.Parameters.AddWithValue("@City", FixNull(city))
            Dim param5 As SqlParameter = cmd.Parameters.AddWithValue("@State", FixNull(State))
            Dim param6 As SqlParameter = cmd.Parameters.AddWithValue("@ZipCode", FixNull(Zipcode))
            Dim param7 As SqlParameter = cmd.Parameters.AddWithValue("@Phone", FixNull(AreaCode))
            Dim param8 As SqlParameter = cmd.Parameters.AddWithValue("@Phone2", FixNull(AreaCode2))
            Dim param9 As SqlParameter = cmd.Parameters.AddWithValue("@Ext1", FixNull(Ext))
            Dim param10 As SqlParameter = cmd.Parameters.AddWithValue("@Ext2", FixNull(Ext2))
            Dim param11 As SqlParameter = cmd.Parameters.AddWithValue("@Active", Active)
            Dim param12 As SqlParameter = cmd.Parameters.AddWithValue("@Contacts", FixNull(LocationContacts))
            Dim param13 As SqlParameter = cmd.Parameters.AddWithValue("@Remarks", FixNull(Remarks))

            ' The procedure's scalar result is taken as the new row's ID and used for the creation
            ' audit below.
            LabLocationID = CLng(cmd.ExecuteScalar)
            cmd.Dispose()

            InsertAudit(auditID, mess, LabLocationID)

        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try

        gConnection.Close()
        ' Cleared so later audits and the next create do not reuse this ID.
        LabLocationID = 0

    End Sub


#End Region

#Region "_____________ zipcode Support Tab  _______________________"

    ''' <summary>
    ''' Same trio as the other boxes: GotFocus stores the text, KeyDown restores it on Escape, and
    ''' Leave writes it back through FixNull, which returns a string unchanged.
    ''' </summary>
    Private Sub txtLocationContact_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocationContact.GotFocus
        strPreviousText = Me.txtLocationContact.Text
    End Sub

    Private Sub txtLocationContact_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLocationContact.KeyDown
        FillWithBlanks(Me.txtLocationContact, e)
    End Sub

    Private Sub txtLocationContact_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocationContact.Leave
        Me.txtLocationContact.Text = "" & FixNull(Me.txtLocationContact.Text)
    End Sub


    Private Sub txtZipCode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtZipCode.GotFocus
        strPreviousText = Me.txtZipCode.Text
    End Sub

    ''' <summary>
    ''' Enter runs the same city lookup as leaving the box, so the city list fills without moving
    ''' focus.
    ''' </summary>
    Private Sub txtZipCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtZipCode.KeyDown
        FillWithBlanks(Me.txtZipCode, e)
        If e.KeyCode = Keys.Return Then
            txtZipCode_Leave(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Same lookup as LoadCityInfoByZipCode, but it passes the zip untrimmed and closes the reader
    ''' explicitly. The cities come from column 7, and the state box ends with column 3 of the last
    ''' row.
    ''' </summary>
    Private Sub txtZipCode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtZipCode.Leave
        cboCity.Items.Clear()
        Dim reader As SqlDataReader
        Dim cmdText As String = "usp_Get_City_State_By_ZipCode"
        Dim cmd As SqlCommand

        Try
            cmd = New SqlCommand(cmdText, gConnection)
            Dim param As SqlParameter = cmd.Parameters.AddWithValue("@Zip", Me.txtZipCode.Text)
            cmd.CommandType = CommandType.StoredProcedure

            If gConnection.State = ConnectionState.Closed Then cmd.Connection.Open()

            reader = cmd.ExecuteReader()
            While reader.Read()
                cboCity.Items.Add("" + reader.GetValue(7))
                txtState.Text = "" + reader.GetValue(3)
            End While
            reader.Close()

        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try

        gConnection.Close()
    End Sub

    Private Sub txtlocationRemarks_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocationRemarks.GotFocus
        strPreviousText = Me.txtLocationRemarks.Text
    End Sub

    Private Sub txtlocationRemarks_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLocationRemarks.KeyDown
        FillWithBlanks(Me.txtLocationRemarks, e)
    End Sub

    Private Sub txtlocationRemarks_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocationRemarks.Leave
        Me.txtLocationRemarks.Text = "" & FixNull(Me.txtLocationRemarks.Text)
    End Sub

    Private Sub txtLocationExt2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocationExt2.GotFocus
        strPreviousText = Me.txtLocationExt2.Text
    End Sub

    Private Sub txtLocationExt2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLocationExt2.KeyDown
        FillWithBlanks(Me.txtLocationExt2, e)
    End Sub

    Private Sub txtLocationExt2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocationExt2.Leave
        Me.txtLocationExt2.Text = "" & FixNull(Me.txtLocationExt2.Text)
    End Sub

    Private Sub txtLocationExt1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocationExt1.GotFocus
        strPreviousText = Me.txtLocationExt1.Text
    End Sub

    Private Sub txtLocationExt1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLocationExt1.KeyDown
        FillWithBlanks(Me.txtLocationExt1, e)
    End Sub

    Private Sub txtLocationExt1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocationExt1.Leave
        Me.txtLocationExt1.Text = "" & FixNull(Me.txtLocationExt1.Text)
    End Sub

    Private Sub txtAddr2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAddr2.GotFocus
        strPreviousText = Me.txtAddr2.Text
    End Sub

    Private Sub txtAddr2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAddr2.KeyDown
        FillWithBlanks(Me.txtAddr2, e)
    End Sub

    Private Sub txtAddr2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAddr2.Leave
        Me.txtAddr2.Text = "" & FixNull(Me.txtAddr2.Text)
    End Sub

    Private Sub txtAddr1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAddr1.GotFocus
        strPreviousText = Me.txtAddr1.Text
    End Sub

    Private Sub txtAddr1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAddr1.KeyDown
        FillWithBlanks(Me.txtAddr1, e)
    End Sub

    Private Sub txtAddr1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAddr1.Leave
        Me.txtAddr1.Text = "" & FixNull(Me.txtAddr1.Text)
    End Sub

    Private Sub txtLocation_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocation.GotFocus
        strPreviousText = Me.txtLocation.Text
    End Sub

    Private Sub txtLocation_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLocation.KeyDown
        FillWithBlanks(Me.txtLocation, e)
    End Sub

    Private Sub txtLocation_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocation.Leave
        Me.txtLocation.Text = "" & FixNull(Me.txtLocation.Text)
    End Sub

#End Region

#Region "*****************  zipcode Support Phone Events ************************************"

    Private Sub txtZipCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtZipCode.TextChanged
    End Sub

    ''' <summary>
    ''' Raised only once validation has passed, so it clears any earlier zip error.
    ''' </summary>
    Private Sub txtZipCode_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtZipCode.Validated
        ErrorProviderLabLocation.SetError(Me.txtZipCode, "")
    End Sub

    ''' <summary>
    ''' A blank zip is allowed. Otherwise e.Cancel holds focus in the box and shows the error until
    ''' IsValidZipCode accepts the text.
    ''' </summary>
    Private Sub txtZipCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtZipCode.Validating
        If Trim(Me.txtZipCode.Text) <> "" Then
            If Not IsValidZipCode(Me.txtZipCode.Text) Then
                e.Cancel = True
                Me.txtZipCode.SelectAll()
                Me.ErrorProviderLabLocation.SetError(Me.txtZipCode, "Invalid Zip Code Entered")
            End If
        End If
    End Sub

    Private Sub txtLocationPhone1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLocationPhone1.KeyDown
        FillWithBlanks(Me.txtLocationPhone1, e)
    End Sub

    Private Sub txtLocationPhone1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocationPhone1.Validated
        ErrorProviderLabLocation.SetError(Me.txtLocationPhone1, "")
    End Sub

    ''' <summary>
    ''' A blank number is allowed. Otherwise the text must be 10 characters and numeric, so
    ''' "5551234567" passes and "555123456" fails; both tests are evaluated because Or does not
    ''' short-circuit.
    ''' </summary>
    Private Sub txtLocationPhone1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtLocationPhone1.Validating
        If Trim(Me.txtLocationPhone1.Text) <> "" Then
            If Not (Len(Me.txtLocationPhone1.Text) = 10) Or Not IsNumeric(Me.txtLocationPhone1.Text) Then
                e.Cancel = True
                Me.txtLocationPhone1.SelectAll()
                Me.ErrorProviderLabLocation.SetError(Me.txtLocationPhone1, "Invalid Phone Number Entered")
            End If
        End If
    End Sub

    Private Sub txtLocationPhone2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLocationPhone2.KeyDown
        FillWithBlanks(Me.txtLocationPhone2, e)
    End Sub
   
    Private Sub txtLocationPhone2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocationPhone2.Validated
        ErrorProviderLabLocation.SetError(Me.txtLocationPhone2, "")
    End Sub

    ''' <summary>
    ''' Same rule as phone 1: blank, or 10 numeric characters.
    ''' </summary>
    Private Sub txtLocationPhone2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtLocationPhone2.Validating
        If Trim(Me.txtLocationPhone2.Text) <> "" Then
            If Not (Len(Me.txtLocationPhone2.Text) = 10) Or Not IsNumeric(Me.txtLocationPhone2.Text) Then
                e.Cancel = True
                Me.txtLocationPhone2.SelectAll()
                Me.ErrorProviderLabLocation.SetError(Me.txtLocationPhone2, "Invalid Phone Number Entered")
            End If
        End If
    End Sub


    ''' <summary>
    ''' Stores the index rather than the text, so FillComboWithBlanks can restore the selection.
    ''' </summary>
    Private Sub cboCity_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCity.GotFocus
        strPreviousText = CStr(Me.cboCity.SelectedIndex)
    End Sub

    Private Sub cboCity_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboCity.KeyDown
        FillComboWithBlanks(Me.cboCity, e)
    End Sub

#End Region

#Region "_________ Access Form to Add ZipCode _________"

    ''' <summary>
    ''' Opens the zip code form modally; nothing here reads its result.
    ''' </summary>
    Private Sub btnAddZipCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddZipCode.Click
        Dim result As DialogResult
        result = frmZipCodes.ShowDialog
    End Sub

    ''' <summary>
    ''' Refuses while "--Add--" is shown. After a Yes on the confirmation it runs
    ''' AddCallUpdateZipCodeInfo, rebuilds the combo and writes an audit.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Dim zipCodeID As Long
        Dim result As String

        ' Tests the displayed text rather than the item value, so this relies on the "--Add--"
        ' caption.
        If cboLabLocation.Text = "--Add--" Then
            MsgBox("The state code cannot be added until a lab has been selected.", MsgBoxStyle.Exclamation, "Add Zip Code")
        Else
            If MsgBox("This will permanently save the record in the database.  " & _
                  vbNewLine & vbNewLine & "Do you want to add this record now?", MsgBoxStyle.YesNo, "Add record") = MsgBoxResult.No Then Exit Sub

            ' A wait cursor is shown during the call and reset to the default afterwards.
            Me.Cursor = Cursors.WaitCursor

            AddCallUpdateZipCodeInfo()


            cboLabLocation.Items.Clear()
            result = "--Add--"
            cboLabLocation.Items.Add(New Combo_Item(zipCodeID, result))
            LoadLabCombo(cboLabLocation, "cboLabLocation", 0)
            cboLabLocation.SelectedIndex = 0

            txtLocation.Focus()

            Me.Cursor = Cursors.Default
            UpdateAuditTransaction("btnUpdate_Click")

        End If

    End Sub

    ''' <summary>
    ''' Builds a command text around the selected combo value, runs it with ExecuteNonQuery and
    ''' closes the connection; any error is reported, not rethrown.
    ''' </summary>
    Private Sub AddCallUpdateZipCodeInfo()
        Try
            Dim cmd As SqlCommand
            Dim zipcodeID As Long = CType(cboLabLocation.SelectedItem, Combo_Item).Item_Value
            ' The item value is joined straight into the command text rather than passed as a
            ' parameter.
            Dim updateLink As String = "$/usp_Update_ZipCodeIDInfo/?& ID=" & zipcodeID & "&& Member ='LabLocationID' && Object ='ZipCodeID' && Property ='BF'"

            cmd = New SqlCommand(updateLink, gConnection)

            If gConnection.State = ConnectionState.Closed Then
                cmd.Connection.Open()
            End If

            Dim RowsAffected As Integer = cmd.ExecuteNonQuery()

            gConnection.Close()

        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try

    End Sub

  
    ''' <summary>
    ''' Same pattern as AddCallUpdateZipCodeInfo, with a different command text built around the
    ''' selected combo value.
    ''' </summary>
    Private Sub AddCallUpdateStateCodeInfo()
        Try
            Dim cmd As SqlCommand
            Dim stateCodeID As Long = CType(cboLabLocation.SelectedItem, Combo_Item).Item_Value
            Dim updateLink As String = "$/usp_Update_StateCodeIDInfo/?& ID=" & stateCodeID & "&& Member ='LabLocationID' && Object ='ZipCodeID' && Property ='BF'"

            cmd = New SqlCommand(updateLink, gConnection)

            If gConnection.State = ConnectionState.Closed Then
                cmd.Connection.Open()
            End If

            Dim RowsAffected As Integer = cmd.ExecuteNonQuery()

            gConnection.Close()

        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try

    End Sub
#End Region

    
End Class
