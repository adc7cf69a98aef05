' Saves edits to the selected provider's record, writes audit entries and handles update
' conflicts, then reloads the provider's locations and row. UpdateProviderInfo copies the form
' controls into the single Providers row in ds, which Load_Provider_Doctors must have filled
' first. It then runs the SQL from BuildConcurrentUpdateSql through sqlProviders. A
' DBConcurrencyException goes to ConcurrencyError, which shows each column's loaded and edited
' values in the concurrency dialog. All methods share gConnection and close it when they finish.
Imports DevExpress.XtraScheduler
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports OSSMTP_Plus
Imports System.Windows.Forms
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraRichEdit

Partial Public Class frmProviders
    Inherits System.Windows.Forms.Form

    ' The selected provider's Providers row, as Load_Provider_Doctors reads it.
    Private ds As New DataSet
    ''' <summary>
    ''' Each Load_Provider_Doctors call replaces this adapter, and UpdateProviderInfo disposes it,
    ''' so a reload must come before the next save.
    ''' </summary>
    Private sqlProviders As New SqlDataAdapter
    ''' <summary>
    ''' Names the DataSet table, and is also passed to FillComboBox when the provider list is
    ''' rebuilt.
    ''' </summary>
    Private Const DTproviders As String = "Providers"
    Private Const msgAdd As String = "Provider saved."


    ''' <summary>
    ''' Returns False when nothing changed, on a conflict or on any other exception, and True
    ''' otherwise. cboProviders.SelectedItem must be a Combo_Item and ds must hold the provider's
    ''' row at Rows(0), otherwise the code throws before reaching the Try.
    ''' </summary>
    Public Function UpdateProviderInfo() As Boolean
        Dim newItemID As Long = 0
        Dim dr As DataRow
        Dim providerID As Long = CType(cboProviders.SelectedItem, Combo_Item).Item_Value
        dr = ds.Tables(DTproviders).Rows(0)
        Dim AuditRec, userLine As String
        Dim strChange As String = ""
        Dim strSource As String = ""
        AuditRec = ""
        userLine = ""
        Dim debug As Boolean = True
        Dim Audit As String

        ' The row's Original version keeps the loaded values, and ConcurrencyError later compares
        ' it with the Current values set between here and EndEdit.
        dr.BeginEdit()

        dr("ProviderName") = Trim(txtProvName.Text)
        dr("ProviderSurname") = Trim(txtProvSurname.Text)
        dr("ProviderInitials") = Trim(txtProvInitials.Text)
        dr("ProviderTitle") = Trim(txtProvTitle.Text)
        dr("idnumber") = Trim(txtIDNo.Text)
        dr("SANumber") = Trim(txtSANO.Text)
        dr("BadDebt") = Trim(txtBADDEBT.Text)
        dr("physicaladdress") = Trim(txtaddress1.Text)
        dr("physicaladdress2") = Trim(txtaddress2.Text)
        dr("Website") = Trim(txtWebsite.Text)

        ' IIf returns a boxed Boolean equal to Checked, so each flag column gets True or False.
        dr("AllowWebDisplay") = IIf(chkAllowWebDisplay.Checked, True, False)
        dr("Contact") = Trim(txtcontact.Text)
        dr("ContactNo") = Trim(txtcontactNo.Text)
        dr("Mobile") = Trim(txtmobile.Text)
        dr("Fax") = Trim(txtFax.Text)

        ' If neither radio button is checked, BCentity keeps the value it was loaded with.
        If rdBCCompany.Checked Then
            dr("BCentity") = "Company"
        ElseIf rdBCContact.Checked Then
            dr("BCentity") = "Contact"
        End If

        dr("NoAuth") = IIf(chkNoAuth.Checked, True, False)
        dr("Sim") = IIf(chkSIM.Checked, True, False)
        dr("internal") = IIf(chkInternal.Checked, True, False)
        dr("WCA") = IIf(chkWCA.Checked, True, False)
        dr("assisted") = IIf(chkAssisted.Checked, True, False)
        dr("assmain") = IIf(chkAssMain.Checked, True, False)
        dr("facisunknown") = IIf(chkFacIsUnknown.Checked, True, False)
        dr("Headoffice") = IIf(chkHead.Checked, True, False)
        dr("OpcAdmin") = IIf(chkOpcAdmin.Checked, True, False)
        dr("GPNotContract") = IIf(chkGPNotContract.Checked, True, False)
        dr("Emergency") = IIf(chkEmergency.Checked, True, False)
        dr("Resus") = IIf(chkResus.Checked, True, False)
        dr("Walk") = IIf(chkWalk.Checked, True, False)
        dr("Sterile") = IIf(chkSterile.Checked, True, False)
        ' Editor values are stored as the controls return them, without the trimming applied to
        ' the text boxes above.
        dr("Description") = txtDescription.Value
        dr("Important") = txtImportantNote.Value
        dr("ActiveComments") = txtActiveComments.Value
        dr("Transactional") = txtTransactional.Value
        dr("Contacts") = txtAdminComments.Value
        dr("OpcComments") = txtOpcComments.Value
        dr("NursingComments") = txtNursingComments.Value
        dr("AccountsComments") = txtAccountsComments.Value
        dr("ConsComments") = txtConsumablesComments.Value
        dr("Value10") = edtValue10.Value
        dr("Value11") = edtValue11.Value
        dr("Value12") = edtValue12.Value
        dr("Value13") = edtValue13.Value
        dr("Value14") = edtValue14.Value
        dr("Value15") = edtValue15.Value
        dr("Value16") = edtValue16.Value
        dr("Value17") = edtValue17.Value
        dr("Value18") = edtValue18.Value
        dr("Value19") = edtValue19.Value
        dr("Value20") = edtValue20.Value
        dr("Value21") = edtValue21.Value
        dr("Value22") = edtValue22.Value
        dr("Value23") = edtValue23.Value
        dr("Value24") = edtValue24.Value
        dr("Value25") = edtValue25.Value
        dr("Value26") = edtValue26.Value
        dr("Value27") = edtValue27.Value
        dr("Value28") = edtValue28.Value

        dr.EndEdit()

        ' Code to check for concurrency lock and do Audit Trail
        Try
            ' The audit text is built while the row's changes are still pending, before the
            ' adapter accepts them.
            AuditRec = CreateUpdateAudit(ds, DTproviders, "ProviderID")

            Audit = BuildConcurrentUpdateSql(ds, DTproviders, "ProviderID", providerID)


            ' The last four characters of the generated text choose the path: a result ending in
            ' "None" means no column of the row changed, so no update is sent.
            strChange = Strings.Right(Audit, 4)
            If strChange = "None" Then

                ' If neither the row nor the location ticks changed, nothing is written and False
                ' is returned. The DataSet and adapter are disposed here, so the form must reload
                ' before another save.
                If Not Dirty_Provider_Locations() Then
                    MsgBox("Provider information on this inline form has not been changed in any way. Please rectify", MsgBoxStyle.Information, "Update Warning")
                    debug = False
                    sqlProviders.Dispose()
                    ds.Dispose()
                    gConnection.Close()
                    Return debug

                Else
                    ' Only the locations changed: the locations and the row are reloaded, a
                    ' "Provider Updated" entry is logged with an empty source, and the combo goes
                    ' back to its first item.
                    Call Load_Provider_Locations(providerID)
                    Call Load_Provider_Doctors(providerID)

                    AuditRec = "Provider Updated"
                    InsertAudit(strSource, AuditRec, providerID)
                    sqlProviders.Dispose()
                    ds.Dispose()
                    gConnection.Close()
                    cboProviders.SelectedIndex = 0
                    tctProviders.SelectedTab = ProviderTab
                    Me.Refresh()
                    FadeMessageBox(msgAdd)
                    Return debug
                End If
            Else
                If gConnection.State <> ConnectionState.Open Then
                    gConnection.Open()
                End If
                ' The adapter runs the generated SQL as its UpdateCommand for each modified row. A
                ' row reported as unaffected raises DBConcurrencyException, which is handled
                ' below.
                sqlProviders.UpdateCommand = gConnection.CreateCommand()
                sqlProviders.UpdateCommand.CommandText = Audit
                Dim i As Integer = sqlProviders.Update(ds, DTproviders)
                ' The audit record is inserted only after Update returns without an exception.
                InsertAudit(strSource, AuditRec, providerID)

            End If

        Catch ex As DBConcurrencyException
            ' ds is still intact at this point, so ConcurrencyError can read both versions of the
            ' row.
            debug = False
            ConcurrencyError()
            sqlProviders.Dispose()
            gConnection.Close()
            Return debug

        Catch ex As Exception
            ' Other errors are reported by email and then fall through to the cleanup below, so
            ' the combo is still rebuilt and False is returned.
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            debug = False
        End Try

        sqlProviders.Dispose()
        ' After a row update, changed locations get their own "Provider Updated" entry and are
        ' reloaded.
        If Dirty_Provider_Locations() = True Then

            AuditRec = "Provider Updated"
            InsertAudit(strSource, AuditRec, providerID)
            Call Load_Provider_Locations(providerID)
            Call Load_Provider_Doctors(providerID)
        End If

        gConnection.Close()
        ' Item 0 is a placeholder with value 0 and FillComboBox appends the providers, so
        ' selecting index 0 leaves no provider chosen.
        cboProviders.Items.Clear()
        userLine = "To Add New, scroll below"
        cboProviders.Items.Add(New Combo_Item(newItemID, userLine))

        FillComboBox(cboProviders, DTproviders, 0)
        cboProviders.SelectedIndex = 0

        tctProviders.SelectedTab = ProviderTab

        ds.Dispose()
        Me.Refresh()
        FadeMessageBox(msgAdd)

        Return debug


    End Function
    ''' <summary>
    ''' Fills the concurrency grid with one row per column (name, Original value, Current value),
    ''' then calls GetCurrentDBValues and shows the dialog modally. Any failure is reported by
    ''' email.
    ''' </summary>
    Private Sub ConcurrencyError()
        Dim dr As DataRow = ds.Tables(DTproviders).Rows(0)
        Dim myTable As DataTable
        Dim providerid As Long = CType(cboProviders.SelectedItem, Combo_Item).Item_Value

        Try

            frmConcurrency.dgvConcurrency.Rows.Clear()
            myTable = ds.Tables(DTproviders)


            ' Three columns give three grid rows, and each row reads the same DataRow at both
            ' versions.
            For i As Integer = 0 To ds.Tables(DTproviders).Columns.Count - 1
                Dim colType As Type = ds.Tables(DTproviders).Columns(i).DataType
                Dim strCurVal As String
                Dim strOrigVal As String
                strCurVal = "" & dr(myTable.Columns(i), DataRowVersion.Current).ToString
                strOrigVal = "" & dr(myTable.Columns(i), DataRowVersion.Original).ToString
                If colType.Name = "" Then
                    strCurVal = String.Format("{0:t}", TimeValue(strCurVal))
                    strOrigVal = String.Format("{0:t}", TimeValue(strOrigVal))
                    frmConcurrency.dgvConcurrency.Rows.Add(myTable.Columns(i).ToString, strOrigVal, strCurVal)
                Else
                    frmConcurrency.dgvConcurrency.Rows.Add(myTable.Columns(i).ToString, strOrigVal, strCurVal)
                End If
            Next

            ' The grid is already filled when GetCurrentDBValues runs, and the dialog opens after
            ' both steps.
            GetCurrentDBValues()
            frmConcurrency.txtMessage.Text = "The red fields below have been changed. Please scroll through to make sure you have all of the information required."
            Dim result As System.Windows.Forms.DialogResult = _
            frmConcurrency.ShowDialog()

            myTable.Dispose()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")

        End Try
    End Sub

    ''' <summary>
    ''' Ticks the provider's locations in the location list and snapshots them for the dirty check.
    ''' </summary>
    Private Sub Load_Provider_Locations(ByVal providerID As Long)
        Dim locations As New List(Of Long)
        ' The value at ordinal 2 of each result row is taken as a location ID. A value that CLng
        ' cannot convert ends the reading, and only the IDs read before it are kept.
        Dim cmd As New SqlCommand("spDALVIRENGetProvLocs", gConnection)
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.AddWithValue("@piProviderID", providerID)
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            Dim reader As SqlDataReader = cmd.ExecuteReader
            While reader.Read
                locations.Add(CLng(reader.GetValue(2)))
            End While
            reader.Close()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        gConnection.Close()
        ' Each item is ticked exactly when its Item_Value is among the returned IDs, and all
        ' others are cleared. For example, returned IDs {3, 7} tick the items valued 3 and 7 and
        ' untick the rest.
        For i As Integer = 0 To lstLocationWorksAt.Items.Count - 1
            lstLocationWorksAt.SetItemChecked(i, locations.Contains(CLng(CType(lstLocationWorksAt.Items(i), Combo_Item).Item_Value)))
        Next
        ' Runs after the ticks are set, so the snapshot matches what was just loaded.
        CollectProviderLocations()
    End Sub

    ''' <summary>
    ''' Reads the provider's row into the DataSet that UpdateProviderInfo edits.
    ''' </summary>
    Private Sub Load_Provider_Doctors(ByVal providerID As Long)
        ' A fresh DataSet replaces the earlier one, which drops any pending edits or conflict
        ' state.
        ds = New DataSet
        sqlProviders = New SqlDataAdapter("SELECT * FROM providers WHERE ProviderID = @ProviderID", gConnection)
        sqlProviders.SelectCommand.Parameters.AddWithValue("@ProviderID", providerID)
        ' AddWithKey also loads the table's primary key, so the table carries the key information
        ' that the update path relies on.
        sqlProviders.MissingSchemaAction = MissingSchemaAction.AddWithKey
        Try
            ' If Fill fails, ds has no Providers table, and a later UpdateProviderInfo or
            ' ConcurrencyError call will fail at Rows(0).
            sqlProviders.Fill(ds, DTproviders)
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        gConnection.Close()
    End Sub
End Class
