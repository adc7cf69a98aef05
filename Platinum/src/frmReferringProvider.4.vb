' Lets the user edit one referring provider record and save it back to SQL Server, with a
' comparison dialog when the save hits a concurrency conflict. FillDataSet loads the selected
' provider's row into _dstReferringProvider, and UpdateReferringProvider copies the controls into
' that row, builds audit text and update SQL, and runs the adapter's Update. When Update raises a
' DBConcurrencyException, UpdateReferringProviderGrid fills the conflict grid with each column's
' original and current values, and FillMixDataGrid1 adds the stored history values beside them.
' The methods share gConnection, opening and closing it themselves. FillDataSet must run before a
' save, because the save reads row 0 of the loaded table.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient

Partial Public Class frmReferringProvider
    Inherits Form

#Region "Variables"
    ''' <summary>
    ''' Holds the single provider row being edited. FillDataSet replaces this DataSet on each load,
    ''' and the save and conflict methods read row 0 of its ReferringProviders table.
    ''' </summary>
    Dim _dstReferringProvider As New DataSet
    ''' <summary>
    ''' FillDataSet sets this adapter's SelectCommand, and UpdateReferringProvider gives it a new
    ''' UpdateCommand on every save.
    ''' </summary>
    Dim _adpReferringProvider As New SqlDataAdapter
    ' Set when the history table audits the update itself.
    Dim _blnUseAudit As Boolean

    ''' <summary>
    ''' Columns of the ReferringProviders row edited here.
    ''' </summary>
    Private Class FN
        ''' <summary>
        ''' These DataColumn objects are never added to a table, so only their ColumnName strings
        ''' are used to index the loaded row. RefPrvID's name also serves as a stored procedure
        ''' parameter name.
        ''' </summary>
        Public Shared ReadOnly IsDME As New DataColumn("IsDME")
        Public Shared ReadOnly AcctNum As New DataColumn("AcctNum")
        Public Shared ReadOnly BAcctNum As New DataColumn("BAcctNum")
        Public Shared ReadOnly CurAcctNum As New DataColumn("CurAcctNum")
        Public Shared ReadOnly Description As New DataColumn("Description")
        Public Shared ReadOnly EmailAddress1 As New DataColumn("EmailAddress1")
        Public Shared ReadOnly EmailAddress2 As New DataColumn("EmailAddress2")
        Public Shared ReadOnly LicenseNumber As New DataColumn("LicenseNumber")
        Public Shared ReadOnly Fax As New DataColumn("Fax")
        Public Shared ReadOnly FirstName As New DataColumn("FirstName")
        Public Shared ReadOnly LastName As New DataColumn("LastName")
        Public Shared ReadOnly MiddleInitial As New DataColumn("MiddleInitial")
        Public Shared ReadOnly Notes As New DataColumn("Notes")
        Public Shared ReadOnly SpecialtyCode As New DataColumn("SpecialtyCode")
        Public Shared ReadOnly PhoneNum As New DataColumn("PhoneNum")
        Public Shared ReadOnly DSPhoneNum As New DataColumn("DSPhoneNum")
        Public Shared ReadOnly ProviderNum As New DataColumn("ProviderNum")
        Public Shared ReadOnly RefPrvID As New DataColumn("RefPrvID")
    End Class
#End Region

    Friend WithEvents Phone_Number As TextBox
    Friend WithEvents Provider_Number As TextBox
    Friend WithEvents DME As CheckBox
    Friend WithEvents Description As ComboBox
    Friend WithEvents Acct_Num As TextBox
    Friend WithEvents Cur_Acct_Num As TextBox
    Friend WithEvents B_Acct_Num As TextBox
    Friend WithEvents Cbo_Provider As ComboBox
    Friend WithEvents Last_Name As TextBox
    Friend WithEvents MyNotesText As MaskedTextBox
    Friend WithEvents Middle_Initial As MaskedTextBox
    Friend WithEvents First_Name As MaskedTextBox
    Friend WithEvents Fax As MaskedTextBox
    Friend WithEvents Federal_License_Number As MaskedTextBox
    Friend WithEvents Email_Address1 As TextBox
    Friend WithEvents Dir_Super_Phone_Num As TextBox
    Friend WithEvents Specialty_Code As TextBox
    Friend WithEvents Email_Address2 As TextBox

    Public Sub UpdateReferringProvider()

        Dim lngIndex As Integer
        ' A selection is required: with nothing selected, DirectCast yields Nothing and reading
        ' Item_Value throws before anything is saved.
        Dim lngRefPrvID As Long = DirectCast(Cbo_Provider.SelectedItem, Combo_Item).Item_Value

        ' If FillDataSet returned no row, this throws, because the code reads row 0
        ' unconditionally.
        Dim drRow As DataRow = _dstReferringProvider.Tables(RESX.ReferringProviders).Rows(0)
        Dim strAuditMessage As String
        Dim strMessage As String
        Dim strResult As String = ""
        Dim strAction As String = RESX.DB_Update
        Dim strNewAcctNum As String

        strAuditMessage = ""

        ' Preset New Account Number
        strNewAcctNum = ""

        ' Save last selected Provider
        lngIndex = Cbo_Provider.SelectedIndex

        ' Open Saved Connection
        If gConnection.State <> ConnectionState.Open Then
            gConnection.Open()
        End If

        ' Set Cursor to Wait Cursor
        Me.Cursor = Cursors.WaitCursor

#Region "Insert Into Dataset"

        ' Between BeginEdit and EndEdit only the Current version changes, so the Original version
        ' keeps the loaded values. The adapter relies on this to send the row as modified, and the
        ' conflict grid relies on it to show both versions.
        With drRow
            .BeginEdit()
            .Item(FN.IsDME.ColumnName) = IIf(DME.Checked = True, True, False)
            .Item(FN.AcctNum.ColumnName) = Trim(Acct_Num.Text)
            .Item(FN.BAcctNum.ColumnName) = Trim(B_Acct_Num.Text)
            .Item(FN.CurAcctNum.ColumnName) = Trim(Cur_Acct_Num.Text)
            .Item(FN.Description.ColumnName) = Trim(Description.Text)
            .Item(FN.EmailAddress1.ColumnName) = Trim(Email_Address1.Text)
            .Item(FN.EmailAddress2.ColumnName) = Trim(Email_Address2.Text)
            .Item(FN.LicenseNumber.ColumnName) = Trim(Federal_License_Number.Text)
            .Item(FN.Fax.ColumnName) = Trim(Fax.Text)
            .Item(FN.FirstName.ColumnName) = Trim(First_Name.Text)
            .Item(FN.LastName.ColumnName) = Trim(Last_Name.Text)
            .Item(FN.MiddleInitial.ColumnName) = Trim(Middle_Initial.Text)
            .Item(FN.Notes.ColumnName) = Trim(MyNotesText.Text)
            .Item(FN.SpecialtyCode.ColumnName) = Trim(Specialty_Code.Text)
            .Item(FN.PhoneNum.ColumnName) = Trim(Phone_Number.Text)
            .Item(FN.DSPhoneNum.ColumnName) = Trim(Dir_Super_Phone_Num.Text)
            .Item(FN.ProviderNum.ColumnName) = Trim(Provider_Number.Text)
            .EndEdit()
        End With
#End Region

#Region "Update Back to Database"
        Try
            ' The audit text is built before Update because a successful Update accepts the
            ' changes, after which the Original and Current values match.
            strAuditMessage = CreateUpdateAudit(_dstReferringProvider, RESX.ReferringProviders, "")

            strMessage = ""
            If Not _blnUseAudit Then
                strMessage = BuildConcurrentUpdateSql(_dstReferringProvider, RESX.ReferringProviders, RESX.WithAudit, lngRefPrvID)

                ' The last four characters of the built SQL act as a flag. When they equal
                ' RESX.NO, the save stops with a rejection message and nothing is written.
                strResult = Microsoft.VisualBasic.Right(strMessage, 4)
                If strResult = RESX.NO Then
                    Me.Cursor = Cursors.Default
                    MsgBox(RESX.APPDATA_UPDATE_REJECTED, MsgBoxStyle.Information, RESX.MODULE_MIX)
                    Return
                End If
            Else
                strMessage = BuildUpdateSql(_dstReferringProvider, RESX.ReferringProviders, RESX.WithAudit, lngRefPrvID)

            End If
            ' The command gets no parameters, so the built SQL text must be complete on its own.
            _adpReferringProvider.UpdateCommand = gConnection.CreateCommand
            _adpReferringProvider.UpdateCommand.CommandText = strMessage

            ' Update runs the command for each modified row. If the command affects zero rows, the
            ' adapter raises DBConcurrencyException.
            Dim dp As Integer = _adpReferringProvider.Update(_dstReferringProvider, RESX.ReferringProviders)
        Catch ex2 As DBConcurrencyException
            Me.Cursor = Cursors.Default
            ' A conflict shows the comparison dialog and then leaves. No audit is written and the
            ' dropdown is not reloaded.
            UpdateReferringProviderGrid()

            Me.Cursor = Cursors.Default

            Exit Sub

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ' Any other failure is reported through the error e-mail helper, and the method ends
            ' without auditing.
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            Exit Sub

        End Try


        ' Close our DataAdapter
        _adpReferringProvider.Dispose()

        ' Empty our Dataset
        _dstReferringProvider.Dispose()

        ' The audit is written only after a successful Update, using the text captured before it.
        InsertAudit(strAction, strAuditMessage, lngRefPrvID)


#End Region


        ''''''''''''''''''''''''''''''''''''''''''
        ' Reload Referring Provider List
        ''''''''''''''''''''''''''''''''''''''''''
        FillDataSet()
        ' FillDataSet has already rebuilt the disposed DataSet and adapter from the current
        ' selection. The dropdown is then reloaded, and the saved index puts the user back on the
        ' same position in the list.
        LoadReferringProvidersToDropdown()

        ' Reset Selected Provider to last selected Provider
        Cbo_Provider.SelectedIndex = lngIndex

        ' Return focus back to Acct_Num field
        Acct_Num.Focus()


        ' Close our SQL connection
        gConnection.Close()

        ' Reset our cursor
        Me.Cursor = Cursors.Default

        ' Redraw the Window
        Me.Refresh()

        ' Take care of logging.
        WriteTraceMessage(RESX.ReferringProviders)

    End Sub

    ''' <summary>
    ''' Builds one grid row per table column, containing the column name, the original value and the
    ''' current value. FillMixDataGrid1 then writes history values into cell 3 of the same rows by
    ''' column index, so the history table's column order must match this table's. For example, grid
    ''' row 0 holds column 0's name, its loaded value, its edited value and the history's column 0.
    ''' </summary>
    Private Sub UpdateReferringProviderGrid()
        Dim drRowData As DataRow = _dstReferringProvider.Tables(RESX.ReferringProviders).Rows(0)
        Dim dtbReferringProviderData As DataTable
        Dim strCurrentValue As String
        Dim strOriginalValue As String
        Dim lngRefPrvID As Long = DirectCast(Cbo_Provider.SelectedItem, Combo_Item).Item_Value

        ' Clear out our Data Grid since we will be re-loading it
        frmConcurrency.dgvConcurrency.Rows.Clear()

        ' Create our DataTable object
        dtbReferringProviderData = _dstReferringProvider.Tables(RESX.ReferringProviders)

        ' Loop through our table
        For intIndex As Integer = 0 To _dstReferringProvider.Tables(RESX.ReferringProviders).Columns.Count - 1
            ' Check our row data
            strCurrentValue = "" & drRowData(dtbReferringProviderData.Columns(intIndex), DataRowVersion.Current).ToString
            ' DBNull values display as empty text, because DBNull.ToString returns an empty
            ' string.
            strOriginalValue = "" & drRowData(dtbReferringProviderData.Columns(intIndex), DataRowVersion.Original).ToString

            ' Load our data grid
            With frmConcurrency.dgvConcurrency
                .Rows.Add(New Object() {dtbReferringProviderData.Columns(intIndex).ToString, strOriginalValue, strCurrentValue})
            End With
        Next


        ' Load our dataset
        FillMixDataGrid1()

        ' Show the Mix
        frmConcurrency.Text = RESX.ReferringProviderMix
        ' ShowDialog blocks until the user closes the dialog.
        Dim mixResult As DialogResult = frmConcurrency.ShowDialog()

        dtbReferringProviderData.Dispose()

    End Sub

    ''' <summary>
    ''' Reads the history for the selected provider and copies the first history row into column 3
    ''' of the conflict grid.
    ''' </summary>
    Private Sub FillMixDataGrid1()
        Dim lngRefPrvID As Long = DirectCast(Cbo_Provider.SelectedItem, Combo_Item).Item_Value

        Dim intIndex As Integer
        Dim dtbHistoryReferringProviders As DataTable
        Dim sqlDadHistoryReferringProviders As SqlDataAdapter
        Dim dstHistoryReferringProviders As New DataSet


        ' Create Instances
        dstHistoryReferringProviders.Dispose()
        sqlDadHistoryReferringProviders = New SqlDataAdapter

        ' Load records from the SQL Server
        With sqlDadHistoryReferringProviders
            ' AddWithKey brings the primary key schema into the history table.
            .MissingSchemaAction = MissingSchemaAction.AddWithKey

            ' Populate our Select SQL Statement
            .SelectCommand = New SqlCommand(RESX.SP_getHistoryReferringProviders, gConnection)
            Try

                ' Open our connection to the SQL Server
                If gConnection.State <> ConnectionState.Open Then
                    ' The command is only built in this block. The connection is opened so the
                    ' later Fill runs on it.
                    gConnection.Open()
                End If

                ' Our SQL Statement is a Stored Procedure
                .SelectCommand.CommandType = CommandType.StoredProcedure

                ' Add in our Stored Procedure Parameters
                .SelectCommand.Parameters.AddWithValue(FN.RefPrvID.ColumnName, lngRefPrvID)

            Catch ex As Exception
                ' On failure the connection is closed, the error is reported, and column 3 stays
                ' empty.
                gConnection.Close()
                CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
                Return

            End Try

            Try

                ' Fill our DataSet
                .Fill(dstHistoryReferringProviders, RESX.HistoryReferringProviders)

                ' Close our DataAdapter
                .Dispose()

                ' Close our Connection to the SQL Server
                gConnection.Close()

                ' Access the table in the DataSet.
                dtbHistoryReferringProviders = dstHistoryReferringProviders.Tables(RESX.HistoryReferringProviders)

                ' Only the first history row is used. With no history rows, the loop is skipped
                ' and column 3 stays empty.
                If dtbHistoryReferringProviders.Rows.Count > 0 Then
                    For intIndex = 0 To dstHistoryReferringProviders.Tables(RESX.HistoryReferringProviders).Columns.Count - 1
                        ' Grid row intIndex receives history column intIndex. The value is looked
                        ' up by that column's name in history row 0.
                        frmConcurrency.dgvConcurrency.Rows(intIndex).Cells(3).Value = "" & dstHistoryReferringProviders.Tables(RESX.HistoryReferringProviders).Rows(0)(dstHistoryReferringProviders.Tables(RESX.HistoryReferringProviders).Columns(intIndex).ToString)
                    Next
                End If


            Catch ex As Exception
                gConnection.Close()
                CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
                Return

            End Try

            ' Close our DataSet
            dstHistoryReferringProviders.Dispose()

        End With
    End Sub

    ''' <summary>
    ''' Reads the selected provider's ReferringProviders row for editing.
    ''' </summary>
    Private Sub FillDataSet()
        ' A new DataSet is created on every load, so no rows carry over from an earlier provider.
        _dstReferringProvider = New DataSet
        _adpReferringProvider = New SqlDataAdapter("GetReferringProviders", gConnection)
        _adpReferringProvider.SelectCommand.CommandType = CommandType.StoredProcedure
        ' The stored procedure receives the selected item's value as @pResourceNumber.
        _adpReferringProvider.SelectCommand.Parameters.AddWithValue("@pResourceNumber", CType(Cbo_Provider.SelectedItem, Combo_Item).Item_Value)
        _adpReferringProvider.MissingSchemaAction = MissingSchemaAction.AddWithKey
        Try
            ' A failed Fill is reported here and leaves the DataSet without a ReferringProviders
            ' table.
            _adpReferringProvider.Fill(_dstReferringProvider, RESX.ReferringProviders)
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        ' The connection is closed whether or not Fill succeeded.
        gConnection.Close()
    End Sub

    Private Sub WriteTraceMessage(ByVal message As String)
        ' The message goes to whatever Trace listeners are configured for the application.
        Trace.WriteLine(message)
    End Sub
End Class
