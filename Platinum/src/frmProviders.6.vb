' Edits a provider record and the provider's location links over the shared connection
' gConnection, and reads the provider's current database values into column 3 of the concurrency
' grid on frmConcurrency. Saving runs in a fixed order: the update statement is built, the edited
' dataset is applied, and an audit row is written. Then, if the locations were changed, every
' existing location link is deleted before one link is inserted for each ticked location.
' ProvLocations ticks the location list from the stored links, using ProvLocs as a lookup. The
' masked boxes keep the value they had on focus in OldValue and move focus along a fixed chain
' once their mask is complete.
Imports System.Data
Imports System.Data.SqlClient
Partial Public Class frmProviders
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' UpdateProviderInfoOverride needs this to hold a table named tmpProviderDetail with at least
    ''' one row; the dataset is disposed after each save.
    ''' </summary>
    Dim dsProviderDetail As New DataSet
    ''' <summary>
    ''' The UpdateCommand of this adapter is replaced with freshly built SQL on every save, and the
    ''' adapter is disposed afterwards.
    ''' </summary>
    Dim daProviderDetail As New SqlDataAdapter
    ''' <summary>
    ''' The DELETE and INSERT statements below write out the same table name literally, so renaming
    ''' the table means changing those statements too.
    ''' </summary>
    Private Const gsNAMEPROVLOCCHILDTABLE As String = "DALVIRENSysProviderLocations"

    Friend WithEvents tcProviderProfile As System.Windows.Forms.TabControl
    Friend WithEvents tpProfile As System.Windows.Forms.TabPage
    Friend WithEvents txtRole As System.Windows.Forms.TextBox
    Friend WithEvents cf4912f7d48cf0f78323e603b386bb7e6 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents cbbe464355e6451e56a27b21d08b83a25 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents cboProviderList As System.Windows.Forms.ComboBox
    Friend WithEvents c233723b2bdfca0a3a3d1d0cf7385d86f As System.Windows.Forms.MaskedTextBox
    Friend WithEvents ce38624b37cdb6ec5a8ff4e2139b8b35f As System.Windows.Forms.MaskedTextBox
    Friend WithEvents c636045057bdf995133fff3634ca91d80 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtIDNumber As System.Windows.Forms.TextBox
    Friend WithEvents clbProviderLocations As System.Windows.Forms.CheckedListBox

    '-------------------------------------------------------------------------------------------------------
    '   Get the current DB values for each control
    '-------------------------------------------------------------------------------------------------------
    Private Sub GetCurrentDBValues()

        Dim cmdProviderDetail As SqlDataAdapter
        Dim dtsProviderDetail As DataSet
        Dim lngProviderKey As Long
        Dim objFieldType As System.Type
        Dim strValue As String

        ' A provider must be selected before this runs, because a missing selection makes the
        ' Item_Value access fail.
        lngProviderKey = CLng(CType(cboProviderList.SelectedItem, Combo_Item).Item_Value)

        dtsProviderDetail = New Data.DataSet
        cmdProviderDetail = New SqlDataAdapter

        '   This bit of code gets the current values from the database
        '   and writes them into the value column of the grid.
        '-----------------------------------------------------------

        ' Get the value of each record
        dtsProviderDetail.Dispose()
        ' AddWithKey brings the primary-key information into the filled table's schema as well as
        ' the columns.
        cmdProviderDetail.MissingSchemaAction = MissingSchemaAction.AddWithKey
        cmdProviderDetail.SelectCommand = _
                New SqlCommand("spDALVIRENGetProviderDetails", gConnection)

        ' If the connection cannot be opened, the error is reported and the method returns before
        ' any grid cell is touched.
        Try
            If gConnection.State <> ConnectionState.Open Then
                gConnection.Open()
            End If

            cmdProviderDetail.SelectCommand.CommandType = CommandType.StoredProcedure
            cmdProviderDetail.SelectCommand.Parameters.AddWithValue("@piProviderID", lngProviderKey)
        Catch ex As System.Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            Exit Sub
        End Try

        Try
            ' Fill leaves an already-open connection open, so the connection is closed explicitly
            ' on the next lines.
            cmdProviderDetail.Fill(dtsProviderDetail, "ProviderDetail")
            cmdProviderDetail.Dispose()
            gConnection.Close()

            With dtsProviderDetail.Tables("ProviderDetail")
                ' Get the value of each record
                If .Rows.Count > 0 Then
                    Dim iLoop As Integer

                    ' Column iLoop of the first result row goes to grid row iLoop. The grid
                    ' therefore needs at least as many rows as the result has columns, in the same
                    ' order, and only the first record is ever read.
                    For iLoop = 0 To dtsProviderDetail.Tables("ProviderDetail").Columns.Count - 1
                        With My.Forms.frmConcurrency.dgvConcurrency
                            objFieldType = dtsProviderDetail.Tables("ProviderDetail").Columns(iLoop).DataType
                            ' DateTime columns are shown as time only. The "HH" format is the
                            ' 24-hour clock, so 14:30 shows as "14:30".
                            If objFieldType.Name <> "DateTime" Then
                                .Rows(iLoop).Cells(3).Value = dtsProviderDetail.Tables("ProviderDetail").Rows(0).Item(dtsProviderDetail.Tables("ProviderDetail").Columns(iLoop).ToString)
                            Else
                                ' A null date here is shown as an empty value.
                                strValue = dtsProviderDetail.Tables("ProviderDetail").Rows(0).Item(dtsProviderDetail.Tables("ProviderDetail").Columns(iLoop).ToString).ToString
                                ' TimeValue keeps only the time part of the parsed value, so a
                                ' stored value of 9:05 PM shows as "21:05".
                                If strValue <> "" Then strValue = String.Format("{0:HH:mm}", TimeValue(strValue))
                                .Rows(iLoop).Cells(3).Value = strValue
                            End If
                        End With
                    Next iLoop
                End If
            End With
        Catch ex As System.Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            Exit Sub
        End Try

        dtsProviderDetail.Dispose()

    End Sub

    '-------------------------------------------------------------------------------------------------------
    '   Updates the selected provider record in the database
    '-------------------------------------------------------------------------------------------------------
    Public Sub UpdateProviderInfoOverride()

        Dim lngProviderKey As Long
        Dim objChangedRecord As DataRow
        Dim strTempData As String

        lngProviderKey = CLng(CType(cboProviderList.SelectedItem, Combo_Item).Item_Value)
        objChangedRecord = dsProviderDetail.Tables("tmpProviderDetail").Rows(0)

        Dim strAuditString As String = ""
        Dim lngTableID As Long = 0
        Dim strTableName As String = "Providers"
        Dim strControlName As String = gsNAMEPROVLOCCHILDTABLE
        Dim strAudit As String = ""
        Dim strUpdateStatement As String

        Try
            '   Update details of the selected provider
            strAudit = CreateUpdateAudit(dsProviderDetail, "tmpProviderDetail", "ProviderTable")

            ' The key column fragment and the key value are passed so that the built statement is
            ' tied to this provider.
            strUpdateStatement = BuildUpdateSql(dsProviderDetail, "tmpProviderDetail", "StaffKey = ", lngProviderKey)

            '   Try and run the update statement
            If gConnection.State <> ConnectionState.Open Then
                gConnection.Open()
            End If

            ' The command carries only text and no parameters, so the built statement must contain
            ' its own values. If the statement reports zero rows affected, Update raises
            ' DBConcurrencyException, which ConcurrencyError handles.
            daProviderDetail.UpdateCommand = gConnection.CreateCommand
            daProviderDetail.UpdateCommand.CommandText = strUpdateStatement

            daProviderDetail.Update(dsProviderDetail, "tmpProviderDetail")

            ' The audit row is written only when the update did not throw.
            InsertAudit(strTableName, strAudit, lngProviderKey)

        Catch objException As DBConcurrencyException
            ConcurrencyError()
        Catch ex As System.Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try

        daProviderDetail.Dispose()

        ' Location changes are saved even if the detail update above failed, because this block is
        ' outside that Try.
        If Dirty_Provider_Locations() = True Then
            strAudit = "Provider locations amended"
            InsertAudit(strTableName, strAudit, lngProviderKey)

            'Remove the existing provider locations
            Call UpdateProviderLocations(lngProviderKey)

            ' The delete must come before this call; in the opposite order the new links would be
            ' removed straight after being inserted.
            Call SaveProviderLocations(lngProviderKey)
        End If

        ' The connection is closed only after both the detail update and the location update have
        ' finished.
        gConnection.Close()

        Me.cboProviderList.Items.Clear()
        strTempData = "(None)"
        ' A placeholder item with key 0 goes first, so selecting index 0 below leaves no real
        ' provider selected after the save.
        cboProviderList.Items.Add(New Combo_Item(lngTableID, strTempData))
        LoadComboBox(cboProviderList, "spDALVIRENGetProviderList", 0)
        tcProviderProfile.SelectedTab = tpProfile
        cboProviderList.SelectedIndex = 0
        dsProviderDetail.Dispose()
        Me.Refresh()

        FadeMessageBox("Ready")

    End Sub

    ''' <summary>
    ''' Removes every location link for the provider. On failure the connection is closed and the
    ''' error is reported but not rethrown, so the caller still goes on to the inserts.
    ''' </summary>
    Private Sub UpdateProviderLocations(ByVal p_lngProviderID As Object)

        Dim strSQL As String

        strSQL = "DELETE FROM DALVIRENSysProviderLocations WHERE ProviderID = @piProviderID"

        Try
            If gConnection.State = ConnectionState.Closed Then
                gConnection.Open()
            End If
            Dim objDAO As SqlCommand
            objDAO = New SqlCommand(strSQL, gConnection)
            objDAO.Parameters.AddWithValue("@piProviderID", p_lngProviderID)
            Dim iRecordsAffected As Integer
            iRecordsAffected = objDAO.ExecuteNonQuery()
            objDAO.Dispose()
        Catch ex As System.Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try

    End Sub

    ''' <summary>
    ''' Ticks each item in clbProviderLocations whose key appears among the provider's stored
    ''' location links.
    ''' </summary>
    Private Sub ProvLocations()

        Dim i As Integer
        Dim arrCurrentLocations() As Long
        Dim lngProviderKey As Long

        lngProviderKey = CLng(CType(cboProviderList.SelectedItem, Combo_Item).Item_Value)
        ' ReDim with 1000 gives 1001 zero-filled slots; any slots left unfilled stay 0. A 1002nd
        ' row raises an index error, which the Catch below reports.
        ReDim arrCurrentLocations(1000)

        i = 0

        Dim lngCurrentLocation As Long
        Dim rsTemp As SqlDataReader
        Dim strSQL As String = "spDALVIRENGetProvLocs"
        Dim cmdProvLocs As SqlCommand
        Dim intLoopCounter As Integer

        Try
            cmdProvLocs = New SqlCommand(strSQL, gConnection)
            cmdProvLocs.Parameters.AddWithValue("@piProviderID", lngProviderKey)
            cmdProvLocs.CommandType = CommandType.StoredProcedure
            If gConnection.State = ConnectionState.Closed Then
                cmdProvLocs.Connection.Open()
            End If
            rsTemp = cmdProvLocs.ExecuteReader
            Do While rsTemp.Read
                ' The location key is read from the third column (ordinal 2) of each returned row.
                lngCurrentLocation = rsTemp.GetValue(2)
                arrCurrentLocations(i) = lngCurrentLocation
                i = i + 1
            Loop
            rsTemp.Close()
        Catch ex As System.Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        ' The connection is closed whether or not the read succeeded, and the list is still ticked
        ' from whatever keys were collected.
        gConnection.Close()

        With Me.clbProviderLocations
            For intLoopCounter = 0 To Me.clbProviderLocations.Items.Count - 1
                lngCurrentLocation = CType(clbProviderLocations.Items(intLoopCounter), Combo_Item).Item_Value
                ' An item stays unticked unless its Item_Value equals one of the collected keys.
                Me.clbProviderLocations.SetItemChecked(intLoopCounter, ProvLocs(lngCurrentLocation, arrCurrentLocations))
            Next
        End With

    End Sub

    ''' <summary>
    ''' Does a linear scan with late-bound comparisons and returns True at the first match. For
    ''' example, key 7 against the array 3, 7, 0 returns True at index 1, and an empty array returns
    ''' False.
    ''' </summary>
    Public Function ProvLocs(ByVal lngKey As Object, ByRef arrayLocations As Object) As Boolean

        Dim blnTempFlag As Boolean
        Dim i As Object

        blnTempFlag = False

        For i = 0 To arrayLocations.Length - 1
            If lngKey = arrayLocations(i) Then
                blnTempFlag = True
                Exit For
            End If
        Next

        ProvLocs = blnTempFlag

    End Function

    ''' <summary>
    ''' Each GotFocus handler in this chain selects all the text and copies it into the shared
    ''' OldValue, so OldValue always reflects the box that was focused last.
    ''' </summary>
    Private Sub txtExtEntityName_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbbe464355e6451e56a27b21d08b83a25.GotFocus

        cbbe464355e6451e56a27b21d08b83a25.SelectAll()

        OldValue = (cbbe464355e6451e56a27b21d08b83a25.Text)

    End Sub

    Private Sub txtExtEntityName_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbbe464355e6451e56a27b21d08b83a25.TextChanged

        ' Once the mask is fully filled in, focus moves on to txtRole.
        If cbbe464355e6451e56a27b21d08b83a25.MaskCompleted Then
            txtRole.Focus()
        End If

    End Sub

    Private Sub txtProvDesignation_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cf4912f7d48cf0f78323e603b386bb7e6.GotFocus

        cf4912f7d48cf0f78323e603b386bb7e6.SelectAll()

        OldValue = (cf4912f7d48cf0f78323e603b386bb7e6.Text)

    End Sub

    Private Sub txtProvDesignation_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cf4912f7d48cf0f78323e603b386bb7e6.TextChanged

        If cf4912f7d48cf0f78323e603b386bb7e6.MaskCompleted Then
            ' The completed-mask chain runs from this box through the next two masked boxes and on
            ' to txtIDNumber.
            c233723b2bdfca0a3a3d1d0cf7385d86f.Focus()
        End If

    End Sub

    Private Sub mtxtEntityCRNo_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles c233723b2bdfca0a3a3d1d0cf7385d86f.GotFocus

        c233723b2bdfca0a3a3d1d0cf7385d86f.SelectAll()

        OldValue = (c233723b2bdfca0a3a3d1d0cf7385d86f.Text)

    End Sub

    Private Sub mtxtEntityCRNo_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles c233723b2bdfca0a3a3d1d0cf7385d86f.TextChanged

        If c233723b2bdfca0a3a3d1d0cf7385d86f.MaskCompleted Then
            ce38624b37cdb6ec5a8ff4e2139b8b35f.Focus()
        End If

    End Sub

    Private Sub mtxtEntityMobileNo_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ce38624b37cdb6ec5a8ff4e2139b8b35f.GotFocus

        ce38624b37cdb6ec5a8ff4e2139b8b35f.SelectAll()

        OldValue = (ce38624b37cdb6ec5a8ff4e2139b8b35f.Text)

    End Sub

    Private Sub mtxtEntityMobileNo_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ce38624b37cdb6ec5a8ff4e2139b8b35f.TextChanged

        If ce38624b37cdb6ec5a8ff4e2139b8b35f.MaskCompleted Then
            c636045057bdf995133fff3634ca91d80.Focus()
        End If

    End Sub

    Private Sub mtxtEntityVATNo_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles c636045057bdf995133fff3634ca91d80.GotFocus

        c636045057bdf995133fff3634ca91d80.SelectAll()

        OldValue = (c636045057bdf995133fff3634ca91d80.Text)

    End Sub

    Private Sub mtxtEntityVATNo_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles c636045057bdf995133fff3634ca91d80.TextChanged

        If c636045057bdf995133fff3634ca91d80.MaskCompleted Then
            txtIDNumber.Focus()
        End If

    End Sub


    ''' <summary>
    ''' Adds a location row for each location ticked for the provider.
    ''' </summary>
    Private Sub SaveProviderLocations(ByVal p_lngProviderID As Long)
        ' The connection is left open here, because the caller closes it after this method
        ' returns.
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            ' One INSERT is run for each checked item. If one fails, the loop stops there and the
            ' links inserted before it remain in place.
            For Each item As Object In clbProviderLocations.CheckedItems
                Dim cmd As New SqlCommand("INSERT INTO DALVIRENSysProviderLocations (ProviderID, LocationID) VALUES (@piProviderID, @piLocationID)", gConnection)
                cmd.Parameters.AddWithValue("@piProviderID", p_lngProviderID)
                cmd.Parameters.AddWithValue("@piLocationID", CType(item, Combo_Item).Item_Value)
                cmd.ExecuteNonQuery()
            Next
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub
End Class
