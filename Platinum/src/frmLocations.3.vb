' Saves and checks the address details of a facility location edited on this form.
' UpdateLocationInfo reads the trimmed control values, sends them to the mpLocationsUpd procedure
' on gConnection, writes an audit entry and reloads the location list on the main form.
' UpdateLocationInfoOverride instead pushes the Facilities table of dsLocations through a built
' UPDATE statement and sends a concurrency failure to HandleUpdateError. LocationDirty compares
' the controls with row 0 of that table to tell whether anything changed. Both save paths open
' gConnection if needed and close it afterward, on success and on error.
Partial Public Class frmLocations
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adapter used by UpdateLocationInfoOverride, which gives it a fresh UpdateCommand on each
    ''' call and disposes it once the update attempt ends.
    ''' </summary>
    Private adcLocal As New SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Compared with "Y" after a save. Only that exact value makes the main form's LoadLocations
    ''' run with True; any other value, including the initial empty string, passes False.
    ''' </summary>
    Private AppUsesFacilityID As String = ""
    Friend WithEvents txtMailingZip As System.Windows.Forms.TextBox
    Friend WithEvents txtMailingState As System.Windows.Forms.TextBox
    Friend WithEvents txtMailingCity As System.Windows.Forms.TextBox
    Friend WithEvents txtMailingAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtPhone As System.Windows.Forms.MaskedTextBox
    Friend WithEvents chkEDIEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents cboState As System.Windows.Forms.ComboBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents cboFacility As System.Windows.Forms.ComboBox
    Friend WithEvents txtCounty As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Returns True when the procedure call, the audit and the list reload all complete. Returns
    ''' False when any of them throws; the error is then mailed through CreateErrorEMailMessage and
    ''' the connection is closed.
    ''' </summary>
    Function UpdateLocationInfo() As Boolean

        Dim FacilityID As Long = CType(cboFacility.SelectedItem, Combo_Item).Item_Value
        Dim sMessageEnding As String
        Dim sMessage As String
        sMessage = "vcAreaCode"
        ' The audit text uses the facility combo's display text, so a facility shown as North
        ' gives "North location updated."
        sMessageEnding = cboFacility.Text & " location updated."
        '
        Dim sSQL As String
        Dim cmdCmd As SqlClient.SqlCommand

        UpdateLocationInfo = True
        Try
            'Get data
            Dim sName, sAddress, sCity, sState, sZip, sCounty As String
            Dim sPhone, sFax, sMailingAddress, sMailingCity As String
            Dim sMailingState, sMailingZip As String
            Dim bEDIEnabled As Boolean

            ' Every value is trimmed, so a field holding only spaces is saved as if it were blank.
            sName = "" & Trim$(txtName.Text)
            sAddress = "" & Trim$(txtAddress.Text)
            sCity = "" & Trim$(txtCity.Text)
            sState = "" & Trim$(cboState.Text)
            sZip = "" & Trim$(txtZip.Text)
            sCounty = "" & Trim$(txtCounty.Text)
            sPhone = "" & Trim$(txtPhone.Text)
            sFax = "" & Trim$(txtFax.Text)
            sMailingAddress = "" & Trim$(txtMailingAddress.Text)
            sMailingCity = "" & Trim$(txtMailingCity.Text)
            bEDIEnabled = chkEDIEnabled.Checked
            sMailingState = "" & Trim$(txtMailingState.Text)
            sMailingZip = "" & Trim$(txtMailingZip.Text)

            '
            sSQL = "EXEC mpLocationsUpd " & FacilityID & _
                ", @vcAreaCode = @vcAreaCode, @vcStreetAddress = @vcStreetAddress, @vcCity = @vcCity" & _
                ", @vcState = @vcState, @vcZipCode = @vcZipCode, @vcCountyCode = @vcCountyCode" & _
                ", @vcPhoneNumber = @vcPhoneNumber, @vcFaxNumber = @vcFaxNumber" & _
                ", @vcMailingAddress = @vcMailingAddress, @vcMailingCity = @vcMailingCity" & _
                ", @vcEDIEnabled = @vcEDIEnabled, @vcMailingState = @vcMailingState" & _
                ", @vcMailingZipCode = @vcMailingZipCode"
            '
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            ' FacilityID is a Long, so it is written into the command text as a number. Every
            ' other value goes in as a named parameter, and each text value passes through
            ' NullIfEmpty first.
            cmdCmd = New SqlClient.SqlCommand(sSQL, gConnection)
            ' The name box feeds the vcAreaCode parameter, which is the same column that
            ' LocationDirty compares with txtName.
            cmdCmd.Parameters.AddWithValue("@vcAreaCode", NullIfEmpty(sName))
            Dim pAddress As SqlClient.SqlParameter = cmdCmd.Parameters.AddWithValue("@vcStreetAddress", NullIfEmpty(sAddress))
            cmdCmd.Parameters.AddWithValue("@vcCity", NullIfEmpty(sCity))
            cmdCmd.Parameters.AddWithValue("@vcState", NullIfEmpty(sState))
            Dim pZip As SqlClient.SqlParameter = cmdCmd.Parameters.AddWithValue("@vcZipCode", NullIfEmpty(sZip))
            Dim pCountyCode As SqlClient.SqlParameter = cmdCmd.Parameters.AddWithValue("@vcCountyCode", NullIfEmpty(sCounty))
            Dim pPhone As SqlClient.SqlParameter = cmdCmd.Parameters.AddWithValue("@vcPhoneNumber", NullIfEmpty(sPhone))
            cmdCmd.Parameters.AddWithValue("@vcFaxNumber", NullIfEmpty(sFax))
            Dim pMailingAddress As SqlClient.SqlParameter = cmdCmd.Parameters.AddWithValue("@vcMailingAddress", NullIfEmpty(sMailingAddress))
            cmdCmd.Parameters.AddWithValue("@vcMailingCity", NullIfEmpty(sMailingCity))
            ' The EDI flag is bound directly as a Boolean, with no empty-value handling.
            cmdCmd.Parameters.AddWithValue("@vcEDIEnabled", bEDIEnabled)
            Dim pMailingState As SqlClient.SqlParameter = cmdCmd.Parameters.AddWithValue("@vcMailingState", NullIfEmpty(sMailingState))
            Dim pMailingZip As SqlClient.SqlParameter = cmdCmd.Parameters.AddWithValue("@vcMailingZipCode", NullIfEmpty(sMailingZip))
            '
            Dim RowsAffected As Object = cmdCmd.ExecuteScalar()
            cmdCmd.Dispose()
            '
            gConnection.Close()
            ' The audit is written only after the procedure call returns without an exception. It
            ' passes the vcAreaCode column name as the audited field.
            InsertAudit(sMessage, sMessageEnding, FacilityID)
            ' The main form's location list is cleared and refilled so it shows the saved values,
            ' then reset to its first entry.
            My.Forms.frmMain.cboLocations.Properties.Items.Clear()
            '
            If AppUsesFacilityID = "Y" Then
                My.Forms.frmMain.LoadLocations(True)
            Else
                My.Forms.frmMain.LoadLocations(False)
            End If
            '
            My.Forms.frmMain.cboLocations.SelectedIndex = 0
        Catch ex As Exception
            ' Any failure in the call, audit or reload lands here, so a failed reload also reports
            ' False even if the procedure already ran.
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            UpdateLocationInfo = False
            gConnection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Saves through a built UPDATE statement instead of the stored procedure. The audit text is
    ''' built from dsLocations before the adapter runs, the adapter pushes the Facilities table, and
    ''' the facility combo is rebuilt afterward whatever the outcome.
    ''' </summary>
    Sub UpdateLocationInfoOverride()

        Dim FacilityID As Long = CType(cboFacility.SelectedItem, Combo_Item).Item_Value
        Dim facilityRow As DataRow
        facilityRow = dsLocations.Tables("Facilities").Rows(0)
        '
        Dim facilityUID As Long = 0
        Dim sFacilityName As String = ""
        Dim sMessage As String = "vcAreaCode"
        Dim sAppUsesFacility As String = AppUsesFacilityID
        Dim sbUpdateAudit As String = ""
        Dim sUpdateCommand As String
        '
        Try
            ' This is built before Update because DataAdapter.Update accepts row changes by
            ' default. After that, each row's original and current values match.
            sbUpdateAudit = CreateUpdateAudit(dsLocations, "Facilities", "") ' create the audit here
            sUpdateCommand = BuildUpdateSql(dsLocations, "Facilities", "vcFacilityID", FacilityID)
            'Send the queries
            If gConnection.State <> ConnectionState.Open Then gConnection.Open()
            '
            ' Update the DB from the UpdateCommand
            adcLocal.UpdateCommand = gConnection.CreateCommand()
            adcLocal.UpdateCommand.CommandText = sUpdateCommand
            ' Update runs the UpdateCommand for each changed row. A row whose command affects no
            ' records raises DBConcurrencyException, which opens the conflict dialog instead of
            ' sending the error mail.
            Dim RowsUpdated As Integer = adcLocal.Update(dsLocations, "Facilities")
            ' Update the auditing table
            InsertAudit(sMessage, sbUpdateAudit, FacilityID)
            '
        Catch ex As System.Data.DBConcurrencyException
            HandleUpdateError()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        ' This runs after either outcome, so the connection is closed even when the update failed.
        adcLocal.Dispose()
        gConnection.Close()
        cboFacility.Items.Clear()
        '
        Dim powerUserAllFacilitiesString As String
        powerUserAllFacilitiesString = "All Facilities"
        '
        Dim index As Integer = cboFacility.Items.Add(New Combo_Item(facilityUID, powerUserAllFacilitiesString))
        FillComboBox(cboFacility, "IsDefaultItem", 0)
        cboFacility.SelectedIndex = 0
        Refresh()
        FadeMessageBox("Location updated.")
    End Sub

    ''' <summary>
    ''' Returns True if any control differs from row 0 of the Facilities table. If that row can't be
    ''' read, returns True if any control holds a value.
    ''' </summary>
    Function LocationDirty() As Boolean
        LocationDirty = False
        Dim facilityRow As DataRow
        Dim sLocationName As String
        Dim sAddress As String
        Dim sCity As String
        Dim sState As String
        Dim sZip As String
        Dim sCounty As String
        Dim sPhone As String
        Dim sFax As String
        Dim sMailingAddress As String
        Dim sMailingCity As String
        Dim bEDIEnabled As Boolean
        Dim sMailingState As String
        Dim sMailingZip As String
        '
        Try
            ' Reading row 0 throws when the table is missing or has no rows, and the Catch then
            ' treats the form as a new location.
            facilityRow = dsLocations.Tables("Facilities").Rows(0)
        Catch
            If Trim$(txtName.Text) <> "" Then Return True
            If Trim$(txtAddress.Text) <> "" Then Return True
            If Trim$(txtCity.Text) <> "" Then Return True
            ' State and county are tested without trimming, so a county box holding only a space
            ' still counts as a change.
            If cboState.Text <> "" Then Return True
            If Trim$(txtZip.Text) <> "" Then Return True
            If txtCounty.Text <> "" Then Return True
            If Trim$(txtPhone.Text) <> "" Then Return True
            If Trim$(txtFax.Text) <> "" Then Return True
            If Trim$(txtMailingAddress.Text) <> "" Then Return True
            If Trim$(txtMailingCity.Text) <> "" Then Return True
            If Trim$(txtMailingState.Text) <> "" Then Return True
            If Trim$(txtMailingZip.Text) <> "" Then Return True
            If chkEDIEnabled.Checked Then Return True
            ' Every field is blank and EDI is unticked, so the result stays False.
            Exit Function
        End Try

        facilityRow = dsLocations.Tables("Facilities").Rows(0)
        ' Concatenating with "" turns a NULL column into an empty string, so a NULL column matches
        ' a blank box.
        sLocationName = "" & facilityRow.Item("vcAreaCode")
        sAddress = "" & facilityRow.Item("vcStreetAddress")
        sCity = "" & facilityRow.Item("vcCity")
        sState = "" & facilityRow.Item("vcState")
        sZip = "" & facilityRow.Item("vcZipCode")
        sCounty = "" & facilityRow.Item("vcCountyCode")
        sPhone = "" & facilityRow.Item("vcPhoneNumber")
        sFax = "" & facilityRow.Item("vcFaxNumber")
        sMailingAddress = "" & facilityRow.Item("vcMailingAddress")
        sMailingCity = "" & facilityRow.Item("vcMailingCity")
        bEDIEnabled = facilityRow.Item("vcEDIEnabled")
        sMailingState = "" & facilityRow.Item("vcMailingState")
        sMailingZip = "" & facilityRow.Item("vcMailingZipCode")

        ' Control text is compared untrimmed, unlike the trimmed values UpdateLocationInfo saves.
        ' For example, a stored "Main St" against a box holding "Main St " reports True.
        If sLocationName <> ("" & txtName.Text) Then _
        LocationDirty = True
        If sAddress <> ("" & txtAddress.Text) Then _
        LocationDirty = True
        If sCity <> ("" & txtCity.Text) Then _
        LocationDirty = True
        If sState <> ("" & cboState.Text) Then _
        LocationDirty = True
        If sZip <> ("" & txtZip.Text) Then _
        LocationDirty = True
        If sCounty <> ("" & txtCounty.Text) Then _
        LocationDirty = True
        If sPhone <> ("" & txtPhone.Text) Then _
        LocationDirty = True
        If sFax <> ("" & txtFax.Text) Then _
        LocationDirty = True
        If sMailingAddress <> ("" & txtMailingAddress.Text) Then _
        LocationDirty = True
        If sMailingCity <> ("" & txtMailingCity.Text) Then _
        LocationDirty = True
        ' Every comparison runs even after a difference is found, and the result only ever moves
        ' from False to True.
        If bEDIEnabled <> chkEDIEnabled.Checked Then
            LocationDirty = True
        End If
        If sMailingState <> ("" & txtMailingState.Text) Then _
        LocationDirty = True
        If sMailingZip <> ("" & txtMailingZip.Text) Then _
        LocationDirty = True
    End Function

    ''' <summary>
    ''' Fills the frmConcurrency dialog with one grid row per Facilities column, then waits for the
    ''' user to close it.
    ''' </summary>
    Private Sub HandleUpdateError()
        ' Shows the saved, edited and current values of each Facilities column so the user can
        ' decide whether to overwrite.
        Dim row As DataRow = dsLocations.Tables("Facilities").Rows(0)
        ' The grid is cleared first so rows left from an earlier conflict are not mixed in.
        frmConcurrency.dgvConcurrency.Rows.Clear()
        For Each col As DataColumn In dsLocations.Tables("Facilities").Columns
            ' Each grid row holds the column name, the row's DataRowVersion.Original value and its
            ' DataRowVersion.Current value, all as text.
            frmConcurrency.dgvConcurrency.Rows.Add(col.ColumnName, "" & row(col, DataRowVersion.Original).ToString, "" & row(col, DataRowVersion.Current).ToString)
        Next
        frmConcurrency.txtUpdate.Text = "Location"
        ' ShowDialog is modal, so UpdateLocationInfoOverride resumes its cleanup only after the
        ' dialog closes.
        frmConcurrency.ShowDialog()
    End Sub

End Class
