' Handles saving and change detection for the insurance company edit form, working on the single
' row held in table tblInsuranceCo of the shared dataset dspw, keyed by the value of the item
' selected in cboList. UpdateInsuranceCompany copies trimmed control values into that row, builds
' update SQL and pushes it through the adapter taPWIC. On success it audits, reloads the row
' through ReloadCurrent and rebuilds the dropdown through LoadInsuranceToDropdown. On a
' concurrency failure, ConcurrencyHandling and LoadConcurrentDatagrid fill a grid on
' frmConcurrency with each column's original, edited and stored values, while InsuranceDirty
' compares the controls with the loaded row.
Imports System.Data.SqlClient

Partial Public Class frmInsuranceCompany
    Inherits System.Windows.Forms.Form

#Region " Procedures "

    Public Sub UpdateInsuranceCompany()
        'this sub updates this record
        Dim strReplicationCommand As String
        Dim drHeader As DataRow
        Dim intDRKey As Int64
        Dim strError As String = ""
        Dim intRowIndex As Integer
        Dim strAuditNum As String = ""
        Dim strTemptableID As String = "InsuranceCoTemptable"
        Dim strPolicyID As String = ""

        ' The key comes from the selected dropdown item and the row from Rows(0), so a company
        ' must already be loaded into dspw before this is called.
        intDRKey = CType(cboList.SelectedItem, Combo_Item).Item_Value   'datarow key
        drHeader = dspw.Tables("tblInsuranceCo").Rows(0)            'datarow
        ' The index is saved now because LoadInsuranceToDropdown clears the list later, and it is
        ' used to reselect the same entry afterwards.
        intRowIndex = cboList.SelectedIndex

        If gConnection.State <> ConnectionState.Open Then gConnection.Open()
        Me.Cursor = Cursors.WaitCursor

        'update the header record
        With drHeader
            ' Editing inside BeginEdit and EndEdit changes only the Current version of each field,
            ' so the Original version still holds the loaded values that ConcurrencyHandling later
            ' shows beside the edits.
            .BeginEdit()
            .Item("active") = IIf(chkActive.Checked = True, True, False)
            .Item("tblInsuranceCo") = Trim(txtname.Text)
            .Item("insco_address1") = Trim(txtaddress1.Text)
            .Item("insco_address2") = Trim(txtaddress2.Text)
            .Item("insco_attention") = Trim(txtattention.Text)
            .Item("insco_city") = Trim(txtcity.Text)
            .Item("insco_state") = Trim(txtState.Text)
            .Item("insco_zip") = Trim(txtzip.Text)
            .Item("insco_phone") = Trim(Me.txtPhone.Text)
            .Item("insco_fax") = Trim(Me.txtFax.Text)
            .Item("insco_website") = Trim(Me.txtWebsite.Text)
            .Item("insco_email") = Trim(Me.txtEMail.Text)
            .Item("edi_indicator") = Trim(Me.txtEDI.Text)
            .Item("eligibility_number") = Trim(txtEligibility.Text)
            .Item("insco_comment") = Trim(txtComment.Text)
            .Item("insco_payer_id") = Trim(txtPayerID.Text)
            .EndEdit()
        End With
        Try
            ' The audit number is taken before the update runs and is recorded only after the
            ' update succeeds.
            strAuditNum = CreateUpdateAudit(dspw, "tblInsuranceCo", "")
            strReplicationCommand = ""
            If bServer_Connect = False Then
                strReplicationCommand = BuildConcurrentUpdateSql(dspw, "tblInsuranceCo", "key", intDRKey)
                'retrieve the last 4 characters
                strPolicyID = Microsoft.VisualBasic.Right(strReplicationCommand, 4)
                'if the row just truncated is a ">, the record is locked and cannot be updated. Check first.
                If strPolicyID = " >>>" Then
                    Me.Cursor = Cursors.Default
                    MsgBox(My.Resources.strRecLocked, MsgBoxStyle.Information, My.Resources.rstUpdateProblem)
                    Exit Sub
                End If
            Else
                strReplicationCommand = BuildUpdateSql(dspw, "tblInsuranceCo", "key", intDRKey)
            End If

            'Update the database from the dataset
            taPWIC.UpdateCommand = gConnection.CreateCommand
            ' The built SQL replaces the adapter's update command, and Update then runs it for the
            ' modified row in tblInsuranceCo.
            taPWIC.UpdateCommand.CommandText = strReplicationCommand
            taPWIC.Update(dspw, "tblInsuranceCo")

        Catch excons As DBConcurrencyException
            Me.Cursor = Cursors.Default
            ' The cursor is reset both before and after the modal concurrency dialog, and the
            ' edits stay unsaved in the dataset.
            ConcurrencyHandling()
            Me.Cursor = Cursors.Default
            Exit Sub
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            Exit Sub
        End Try

        ' Both objects are discarded here because ReloadCurrent creates a new dataset and adapter
        ' from a fresh read.
        taPWIC.Dispose()
        dspw.Dispose()
        InsertAudit(strTemptableID, strAuditNum, intDRKey)

        ' ReloadCurrent must run before the dropdown reload, because it reads
        ' cboList.SelectedItem, which is still the company just saved only until
        ' LoadInsuranceToDropdown clears the list.
        ReloadCurrent()
        LoadInsuranceToDropdown()
        ' Restoring the saved index reselects the company, provided the rebuilt list keeps the
        ' same order with the placeholder at index 0.
        cboList.SelectedIndex = intRowIndex
        Dim iResult As Boolean = txtname.Focus()
        gConnection.Close()
        Me.Cursor = Cursors.Default
        Me.Refresh()
        ' The second audit entry records the action on the company itself, separate from the
        ' field-level audit stored under the temp table id.
        InsertAudit("Insurance Company", "Updated", intDRKey)
    End Sub
    Private Sub ConcurrencyHandling()
        'for concurrency violation
        'This causes the system to report what fields caused the violation.
        Dim drCustomer As DataRow

        drCustomer = dspw.Tables("tblInsuranceCo").Rows(0)
        Dim dtCustomer As DataTable
        Dim intDRKey As Int64

        intDRKey = CType(cboList.SelectedItem, Combo_Item).Item_Value
        'clear the datagrid in case of reuse
        frmConcurrency.dgvConcurrency.Rows.Clear()
        dtCustomer = dspw.Tables("tblInsuranceCo")
        'Loop thru each column and load its original and current values into the datagrid.
        Dim intCol As Int32
        ' Each column gives one grid row of name, original value and edited value, in column
        ' order. LoadConcurrentDatagrid relies on this order when it fills the fourth cell by the
        ' same index.
        For intCol = 0 To dspw.Tables("tblInsuranceCo").Columns.Count - 1
            With dspw.Tables("tblInsuranceCo")
                ' Concatenating with an empty string turns a null field into empty text, so the
                ' grid never receives a null.
                Dim curvalue As String = "" & drCustomer(.Columns(intCol), DataRowVersion.Current).ToString
                Dim origvalue As String = "" & drCustomer(.Columns(intCol), DataRowVersion.Original).ToString
                frmConcurrency.dgvConcurrency.Rows.Add(dtCustomer.Columns(intCol).ToString, origvalue, curvalue)
            End With
        Next
        Call LoadConcurrentDatagrid()
        frmConcurrency.txtUpdate.Text = "Insurance Provider"
        ' The dialog is modal, so the method returns only after the user closes frmConcurrency.
        Dim dlgres As DialogResult = frmConcurrency.ShowDialog
        dtCustomer.Dispose()
    End Sub
    Private Sub LoadConcurrentDatagrid()
        'Loads the dgconcurrency Datagrid (on frmconcurrency) with data
        Dim intDRKey As Int64
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet

        intDRKey = CType(cboList.SelectedItem, Combo_Item).Item_Value
        ds.Dispose()
        da.MissingSchemaAction = MissingSchemaAction.AddWithKey
        ' The stored procedure is called with the company key on the shared connection to read the
        ' row as it now stands in the database.
        da.SelectCommand = New SqlCommand("usp_Select_Concurrent_Data", gConnection)
        Try
            If gConnection.State <> ConnectionState.Open Then
                gConnection.Open()
            End If
            da.SelectCommand.CommandType = CommandType.StoredProcedure
            da.SelectCommand.Parameters.AddWithValue("ikey", intDRKey)
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            Exit Sub
        End Try

        'load up the concurrency datagrid
        Try
            ' Fill places the stored row in table currentdata, and the connection is closed
            ' straight after because the data is now held locally.
            Dim iReturn As Int32 = da.Fill(ds, "currentdata")
            da.Dispose()
            gConnection.Close()
            Dim dt As DataTable

            dt = ds.Tables("currentdata")
            ' With no stored row, for example when the record no longer exists, the fourth cells
            ' stay empty.
            If dt.Rows.Count > 0 Then
                Dim dispCol As Int32
                For dispCol = 0 To ds.Tables("currentdata").Columns.Count - 1
                    With frmConcurrency.dgvConcurrency
                        ' Grid row N gets the stored value of result column N, which assumes the
                        ' procedure returns columns in the same order as tblInsuranceCo. If it
                        ' returns more columns than grid rows, the row index fails and the catch
                        ' reports it.
                        .Rows(dispCol).Cells(3).Value = "" & ds.Tables("currentdata").Rows(0).Item(ds.Tables("currentdata").Columns(dispCol).ToString)
                    End With
                Next
            End If
            dt = Nothing
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            Exit Sub
        End Try
        ds.Dispose()
    End Sub

    Public Function InsuranceDirty() As Boolean
        'this does a check for all fields on the form to see if any changes are taking place so the 
        'cmdsave button can be activated.
        Dim active As Boolean
        Dim drheader As DataRow
        Dim changeindicator As Boolean = False
        Try
            ' When ReloadCurrent finds no row, or its fill fails, Rows(0) throws and the catch
            ' treats the form as a new entry.
            drheader = dspw.Tables("tblInsuranceCo").Rows(0)
        Catch
            'there was no darow so check control values against blank. This indicates an add has been done with one instead of all fields.
            If Trim(txtname.Text) <> "" Then : changeindicator = True : End If
            If Trim(txtaddress1.Text) <> "" Then : changeindicator = True : End If
            If Trim(txtaddress2.Text) <> "" Then : changeindicator = True : End If
            If txtattention.Text <> "" Then : changeindicator = True : End If
            If Trim(txtcity.Text) <> "" Then : changeindicator = True : End If
            If txtState.Text <> "" Then : changeindicator = True : End If
            If Trim(txtEligibility.Text) <> "" Then : changeindicator = True : End If
            If Trim(txtPayerID.Text) <> "" Then : changeindicator = True : End If
            If Trim(txtComment.Text) <> "" Then : changeindicator = True : End If
            If Trim(txtzip.Text) <> "" Then : changeindicator = True : End If
            If Trim(txtPhone.Text) <> "" Then : changeindicator = True : End If
            If Trim(txtFax.Text) <> "" Then : changeindicator = True : End If
            If Trim(Me.txtWebsite.Text) <> "" Then : changeindicator = True : End If
            If Trim(Me.txtEMail.Text) <> "" Then : changeindicator = True : End If
            If Trim(Me.txtEDI.Text) <> "" Then : changeindicator = True : End If
            Return changeindicator
        End Try

        drheader = dspw.Tables("tblInsuranceCo").Rows(0)
        ' Concatenating with an empty string turns null columns into empty text, so a null stored
        ' field matches an empty text box.
        Dim ocname As String = "" & drheader("tblInsuranceCo")
        Dim ocaddress1 As String = "" & drheader("insco_address1")
        Dim ocaddress2 As String = "" & drheader("insco_address2")
        Dim ocattention As String = "" & drheader("insco_attention")
        Dim occity As String = "" & drheader("insco_city")
        Dim ocstate As String = "" & drheader("insco_state")
        Dim ocEligibility As String = "" & drheader("eligibility_number")
        Dim ocPayerID As String = "" & drheader("insco_payer_id")
        Dim oczip As String = "" & drheader("insco_zip")
        Dim ocphone As String = "" & drheader("insco_phone")
        Dim ocfax As String = "" & drheader("insco_fax")
        Dim ocWeb As String = "" & drheader("insco_website")
        Dim ocEmail As String = "" & drheader("insco_email")
        Dim ocEDI As String = "" & drheader("edi_indicator")
        Dim occomment As String = "" & drheader("insco_comment")

        active = CBool(drheader("active"))

        'now check the fields here and the values from the original for changes
        If ocname <> "" & txtname.Text Then : changeindicator = True : End If
        If ocaddress1 <> "" & txtaddress1.Text Then : changeindicator = True : End If
        If ocaddress2 <> "" & txtaddress2.Text Then : changeindicator = True : End If
        If ocattention <> "" & txtattention.Text Then : changeindicator = True : End If
        If occity <> "" & txtcity.Text Then : changeindicator = True : End If
        If ocstate <> "" & txtState.Text Then : changeindicator = True : End If
        If ocEligibility <> "" & txtEligibility.Text Then : changeindicator = True : End If
        If ocPayerID <> "" & txtPayerID.Text Then : changeindicator = True : End If
        If oczip <> "" & txtzip.Text Then : changeindicator = True : End If
        If ocphone <> "" & txtPhone.Text Then : changeindicator = True : End If
        If ocfax <> "" & txtFax.Text Then : changeindicator = True : End If
        If ocWeb <> "" & Me.txtWebsite.Text Then : changeindicator = True : End If
        If ocEmail <> "" & Me.txtEMail.Text Then : changeindicator = True : End If
        If ocEDI <> "" & txtEDI.Text Then : changeindicator = True : End If
        If occomment <> "" & txtComment.Text Then : changeindicator = True : End If
        ' The active flag is compared separately as a Boolean, because the check box does not go
        ' through the string comparisons above.
        If active <> Me.chkActive.Checked Then : changeindicator = True : End If
        Return changeindicator
    End Function
    Public Sub LoadInsuranceToDropdown()
        'Loads the combobox at top used to search for records.
        Dim searchvalue As Int64 = 0
        Dim searchstring As String = ""

        Me.cboList.Items.Clear()
        searchstring = My.Resources.strSelectCompany
        ' A placeholder with value 0 is always inserted at index 0 before the real companies, so
        ' every company index is one higher than its position in the query result.
        cboList.Items.Add(New Combo_Item(searchvalue, searchstring))
        FillComboBox(Me.cboList, My.Resources.strInsuranceCoLoad, 0)
    End Sub
#End Region


    ''' <summary>
    ''' Reads the selected company's row again, so its Original values are the stored ones.
    ''' </summary>
    Private Sub ReloadCurrent()
        dspw = New DataSet
        ' The parameterized query reads only the selected company, so dspw holds at most one row,
        ' which the other methods read as Rows(0).
        taPWIC = New SqlDataAdapter("SELECT * FROM tblInsuranceCo WHERE [key] = @key", gConnection)
        taPWIC.SelectCommand.Parameters.AddWithValue("@key", CType(cboList.SelectedItem, Combo_Item).Item_Value)
        ' AddWithKey brings in the primary key so the update SQL builders and the concurrency
        ' check can find the row by its key.
        taPWIC.MissingSchemaAction = MissingSchemaAction.AddWithKey
        Try
            taPWIC.Fill(dspw, "tblInsuranceCo")
        Catch ex As Exception
            ' A failed fill is reported but not rethrown, which leaves dspw with an empty table.
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        gConnection.Close()
    End Sub
End Class
