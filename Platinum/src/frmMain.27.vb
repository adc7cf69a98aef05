' Saves the patient picked in cmbPatient back to the database from the form's edit controls. It
' writes both the Patient row in dsPatient and the PatientAddress row in dsPatientAddress.
' UpdatePatientOverride copies the controls into both DataRows, gets each row's SQL from
' UpdateString, and runs both through daPatient inside one transaction on gConnection. It commits
' only when neither string ends in DEAD. A DBConcurrencyException passes control to
' PatientConcurrencyError, which re-reads the server rows, fills frmConcurrency's grid and merges
' the stored values under the user's edits. A finished save disposes the adapter and datasets,
' writes audit text and rebuilds the patient combo with the old index reselected.
Imports System.Data.SqlClient
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ' The patient's address record beside dsPatient, and the form that opened the record.
    Private dsPatientAddress As System.Data.DataSet
    ''' <summary>
    ''' UpdatePatientOverride captures this on entry and passes it to InsertAudit, and
    ''' PatientConcurrencyError sets it to "Patient" before showing its dialog.
    ''' </summary>
    Private CurrentFormRef As String = ""
    Private Const PatientTable As String = "Patient"
    Private Const PatientAddressTable As String = "PatientAddress"

#Region " Maintenance Other "

    ''' <summary>
    ''' Saves the patient row and its address row in one transaction on gConnection, writes audit text,
    ''' releases the record lock and reloads the patient list with the selection restored.
    ''' </summary>
    Public Sub UpdatePatientOverride()

        Dim PatientID As Long
        Dim FormDataRow As DataRow
        Dim FormLookupAddressRow As DataRow
        Dim ErrMsg As String = ""
        Dim SavedOK As Boolean
        Dim RowString As String = ""
        Dim CallingFormRef As String = CurrentFormRef
        Dim CallingFormPosition As Integer
        Dim SqlTransaction As SqlTransaction = Nothing
        Dim FormTableName As String
        Dim UpdateSQLString As String = ""

        ' Both rows are taken as Rows(0), so each dataset must already hold the loaded patient's
        ' row. An empty table throws here, before any transaction is begun.
        PatientID = CType(cmbPatient.SelectedItem, Combo_Item).Item_Value
        FormDataRow = dsPatient.Tables(PatientTable).Rows(0)
        FormLookupAddressRow = dsPatientAddress.Tables(PatientAddressTable).Rows(0)
        SavedOK = True
        FormTableName = PatientTable
        ' The index is kept so the same list position can be reselected after the combo is cleared
        ' and refilled at the end.
        CallingFormPosition = cmbPatient.SelectedIndex

        ' The connection is closed again on the DEAD rollback path and at the end of a normal
        ' save.
        If gConnection.State <> ConnectionState.Open Then gConnection.Open()
        ' The transaction starts before any update is sent, so the Patient and PatientAddress
        ' updates commit or roll back together.
        SqlTransaction = gConnection.BeginTransaction
        Me.Cursor = Cursors.WaitCursor

        With FormDataRow
            .BeginEdit()

            .Item("Confidential") = IIf(chkConfidential.Checked, True, False)
            .Item("LastName") = Trim(txtLastName.Text)
            .Item("FirstName") = Trim(txtFirstName.Text)
            .Item("MiddleInitials") = Trim(txtMI.Text)
            .Item("AlternateName") = Trim(txtAlternateName.Text)
            .Item("Sex") = Trim(cboGender.Text)
            .Item("MaritalStatus") = Trim(txtMaritalStatus.Text)
            .Item("SocialSecurityNumber") = Trim(txtSSN.Text)
            .Item("DOB") = Trim(txtDOB.Text)
            .Item("DOD") = Trim(txtDOD.Text)
            .Item("SpouseFirstName") = Trim(txtSpouseFirstName.Text)
            .Item("SpouseLastName") = Trim(txtSpouseLastName.Text)
            .Item("Accessories") = Trim(txtAccessories.Text)
            .Item("AllergicTo") = Trim(txtAllergicTo.Text)
            .Item("PolicyGroup") = Trim(txtPolicyGroup.Text)
            .Item("Comments") = Trim(txtComments.Text)
            .Item("Race") = Trim(cmbRace.Text)
            .Item("InPatient") = DecimalOrNull(txtInPatient.Text)
            .Item("PatientNumber") = Trim(txtPatientNumber.Text)
            .Item("Height") = DecimalOrNull(txtHeight.Text)
            .Item("Weight") = Trim(txtWeight.Text)
            .Item("BuildingName") = Trim(txtLocation.Text)
            .Item("Floor") = Trim(txtFloor.Text)
            .Item("Ward") = Trim(txtWard.Text)
            .Item("Room") = Trim(txtRoom.Text)
            .Item("Bed") = Trim(txtBed.Text)
            ' Index 0, or -1 with nothing picked, stores DBNull. Any later index stores the item's
            ' Item_Value.
            If cmbAddress1Format.SelectedIndex > 0 Then .Item("Address1FormatID") = CType(cmbAddress1Format.SelectedItem, Combo_Item).Item_Value Else .Item("Address1FormatID") = DBNull.Value
            If cmbAddress2FPCGroupID.SelectedIndex > 0 Then .Item("Address2FPCGroupID") = CType(cmbAddress2FPCGroupID.SelectedItem, Combo_Item).Item_Value Else .Item("Address2FPCGroupID") = DBNull.Value
            .Item("Address1Name") = Trim(txtAddress1Name.Text)
            .Item("Address1Street1") = Trim(txtAddress1.Text)
            .Item("Address1Street2") = Trim(txtAddress2.Text)
            .Item("Address1Street3") = Trim(txtAddress1Street3.Text)
            .Item("Address1Street4") = Trim(txtAddress1Street4.Text)
            .Item("Address1City") = Trim(txtCity.Text)
            .Item("Address1State") = Trim(txtState.Text)
            .Item("Address1Postcode") = Trim(txtZipCode.Text)
            .Item("Address1Country") = Trim(txtAddress1Country.Text)
            .Item("Address1Phone1") = Trim(txtHomePhone.Text)
            .Item("Address1Phone2") = Trim(txtWorkPhone.Text)
            .Item("Address1Distance") = DecimalOrNull(txtAddress1Distance.Text)
            .Item("Address1Rate") = DecimalOrNull(txtAddress1Rate.Text)
            .Item("Address1Fax") = Trim(txtFax.Text)
            .Item("Address1Mobile") = Trim(txtMobilePhone.Text)
            If cmbAddress1Type.SelectedIndex > 0 Then .Item("Address1TypeID") = CType(cmbAddress1Type.SelectedItem, Combo_Item).Item_Value Else .Item("Address1TypeID") = DBNull.Value
            If cmbAddress1Region.SelectedIndex > 0 Then .Item("Address1RegionID") = CType(cmbAddress1Region.SelectedItem, Combo_Item).Item_Value Else .Item("Address1RegionID") = DBNull.Value
            .Item("Address1IsInPhoneBook") = Trim(txtAddress1IsInPhoneBook.Text)
            .Item("Address1Email") = Trim(txtEmail.Text)
            .Item("Address1Contact") = Trim(txtAddress1Contact.Text)
            .Item("Address1Website") = Trim(txtAddress1Website.Text)
            ' The text is assigned only when IsNumeric accepts it, leaving conversion to the
            ' column's type. For example "3" is stored, while "" or "abc" becomes DBNull.
            If IsNumeric(txtAddress1PhoneBookPriority.Text) Then .Item("Address1PhoneBookPriority") = txtAddress1PhoneBookPriority.Text Else .Item("Address1PhoneBookPriority") = DBNull.Value
            If IsNumeric(txtAddress1PricePaidPriority.Text) Then .Item("Address1PricePaidPriority") = txtAddress1PricePaidPriority.Text Else .Item("Address1PricePaidPriority") = DBNull.Value
            .Item("Address1WAN") = Trim(txtAddress1WAN.Text)
            ' The formatted name is built from the same text boxes copied above, so it always
            ' matches the saved name and address columns.
            .Item("Address1FormattedName") = GetFormattedAddress()
            .EndEdit()

        End With

        Try

            'Create a database update audit records.
            ErrMsg = CreateUpdateAudit(dsPatient, PatientTable, "")
            UpdateSQLString = UpdateString(dsPatient, PatientTable, "PatientID", PatientID)
            ' A SQL string ending in "DEAD" is treated as the record having changed on the server.
            ' SavedOK = False defers the rollback until the address row has been checked too.
            RowString = Microsoft.VisualBasic.Right(UpdateSQLString, 4)
            If RowString = "DEAD" Then
                SavedOK = False
            Else
                'Update the database table for this view
                daPatient.UpdateCommand = gConnection.CreateCommand
                daPatient.UpdateCommand.CommandText = UpdateSQLString
                daPatient.UpdateCommand.Transaction = SqlTransaction
                daPatient.Update(dsPatient, PatientTable)
            End If

            FormTableName = PatientAddressTable
            ' The address row is edited inside the Try, after the Patient update may already have
            ' run within the same uncommitted transaction.
            With FormLookupAddressRow
                .BeginEdit()
                .Item("Address2Name") = Trim(txtAddress2Name.Text)
                .Item("Address2Street1") = Trim(txtAddress2Street1.Text)
                .Item("Address2Street2") = Trim(txtAddress2Street2.Text)
                .Item("Address2Street3") = Trim(txtAddress2Street3.Text)
                .Item("Address2Street4") = Trim(txtAddress2Street4.Text)
                .Item("Address2City") = Trim(txtAddress2City.Text)
                .Item("Address2State") = Trim(txtAddress2State.Text)
                .Item("Address2Postcode") = Trim(txtAddress2Postcode.Text)
                .Item("Address2Country") = Trim(txtAddress2Country.Text)
                .Item("Address2Phone1") = Trim(txtAddress2Phone1.Text)
                .Item("Address2Phone2") = Trim(txtAddress2Phone2.Text)
                .Item("Address2Fax") = Trim(txtAddress2Fax.Text)
                .Item("Address2Mobile") = Trim(txtAddress2Mobile.Text)
                .Item("Address2ContactName") = Trim(txtAddress2Name.Text)
                .Item("Address2IsInPhoneBook") = Trim(txtAddress2IsInPhoneBook.Text)
                .Item("Address2Email") = Trim(txtAddress2Email.Text)
                .Item("Address2WAN") = Trim(txtAddress2WAN.Text)
                .Item("Address2Phone3") = Trim(txtAddress2Phone3.Text)
                .Item("Address2Directions") = Trim(txtAddress2Directions.Text)
                .Item("Address2Region") = Trim(txtAddress2Region.Text)
                .Item("Address2Reference") = Trim(txtAddress2Reference.Text)
                .Item("Address2Notes") = Trim(txtAddress2Notes.Text)
                .Item("Period1Active") = chkPeriod1Active.Checked
                .Item("Period2Active") = chkPeriod2Active.Checked
                .Item("Period3Active") = chkPeriod3Active.Checked
                .Item("Period4Active") = chkPeriod4Active.Checked
                .Item("Period5Active") = chkPeriod5Active.Checked
                .Item("Period6Active") = chkPeriod6Active.Checked
                .Item("Period7Active") = chkPeriod7Active.Checked
                .Item("Period8Active") = chkPeriod8Active.Checked
                .Item("Period9Active") = chkPeriod9Active.Checked
                .Item("Period10Active") = chkPeriod10Active.Checked
                .Item("Period11Active") = chkPeriod11Active.Checked
                .Item("Period12Active") = chkPeriod12Active.Checked
                .Item("Note1") = Trim(txtNote1.Text)
                .Item("Note2") = Trim(txtNote2.Text)
                .Item("Note3") = Trim(txtNote3.Text)
                .Item("Note4") = Trim(txtNote4.Text)
                .Item("Note5") = Trim(txtNote5.Text)
                .Item("Note6") = Trim(txtNote6.Text)
                .Item("Note7") = Trim(txtNote7.Text)
                .Item("Period1Amount") = DecimalOrNull(txtPeriod1Amount.Text)
                .Item("Period2Amount") = DecimalOrNull(txtPeriod2Amount.Text)
                .Item("Period3Amount") = DecimalOrNull(txtPeriod3Amount.Text)
                .Item("Period4Amount") = DecimalOrNull(txtPeriod4Amount.Text)
                .Item("Period5Amount") = DecimalOrNull(txtPeriod5Amount.Text)
                .Item("Period6Amount") = DecimalOrNull(txtPeriod6Amount.Text)
                .Item("Period7Amount") = DecimalOrNull(txtPeriod7Amount.Text)
                .Item("Period8Amount") = DecimalOrNull(txtPeriod8Amount.Text)
                .Item("Period9Amount") = DecimalOrNull(txtPeriod9Amount.Text)
                .Item("Period10Amount") = DecimalOrNull(txtPeriod10Amount.Text)
                .Item("Period11Amount") = DecimalOrNull(txtPeriod11Amount.Text)
                .Item("Period12Amount") = DecimalOrNull(txtPeriod12Amount.Text)
                .EndEdit()

            End With

            If ErrMsg <> "" Then
                ErrMsg = ErrMsg & vbCrLf & CreateUpdateAudit(dsPatientAddress, PatientAddressTable, "")
                ' When the address audit returns nothing, the appended vbCrLf is left dangling and
                ' is cut off here. For example "A" & vbCrLf & "" becomes "A".
                Dim TestString As String = ErrMsg.Substring(Len(ErrMsg) - 2, 2)
                If TestString = vbCrLf Then ErrMsg = ErrMsg.Substring(0, Len(ErrMsg) - 2)
            Else
                ErrMsg = CreateUpdateAudit(dsPatientAddress, PatientAddressTable, "")
            End If

            UpdateSQLString = UpdateString(dsPatientAddress, PatientAddressTable, "PatientID", PatientID)
            RowString = Microsoft.VisualBasic.Right(UpdateSQLString, 4)
            ' Rollback happens when either row reports DEAD, so neither row's update is
            ' committed.
            If RowString = "DEAD" Or (Not SavedOK) Then
                ' Exiting here skips the disposal, audit and combo rebuild below, so dsPatient and
                ' dsPatientAddress keep the user's edits for another attempt.
                SqlTransaction.Rollback()
                SqlTransaction = Nothing
                Me.Cursor = Cursors.Default
                MsgBox("Someone has already changed this record on the server." & vbCrLf & "The update has failed; you will now have to try again.", MsgBoxStyle.Information, "Whoa matey!")
                gConnection.Close()
                Exit Sub
            Else
                If (RowString <> "DEAD") Then
                    ' The same daPatient adapter is reused with its command swapped for the
                    ' address SQL. Update is pointed at the PatientAddress table, so only that
                    ' table's changed rows are sent.
                    daPatient.UpdateCommand = gConnection.CreateCommand
                    daPatient.UpdateCommand.CommandText = UpdateSQLString
                    daPatient.UpdateCommand.Transaction = SqlTransaction
                    daPatient.Update(dsPatientAddress, PatientAddressTable)
                End If
            End If

            'and commit all the changes.
            SqlTransaction.Commit()

        Catch DBConcurErr As System.Data.DBConcurrencyException
            ' The rollback undoes the Patient update if it already ran. PatientConcurrencyError
            ' then shows frmConcurrency modally, so that dialog finishes before these datasets are
            ' disposed. Exit Sub skips the audit and the combo rebuild.
            SqlTransaction.Rollback()
            Me.Cursor = Cursors.Default
            PatientConcurrencyError()
            daPatient.Dispose()
            dsPatient.Dispose()
            dsPatientAddress.Dispose()
            Exit Sub
        Catch ex As Exception
            ' Other failures are rolled back and reported through CreateErrorEMailMessage. With no
            ' Exit Sub, the disposal, InsertAudit and combo rebuild below still run.
            SqlTransaction.Rollback()
            Me.Cursor = Cursors.Default
            CreateErrorEMailMessage(Me, "UpdatePatientOverride", ex.Message, True, "")

        End Try

        daPatient.Dispose()
        dsPatient.Dispose()
        dsPatientAddress.Dispose()
        ' CallingFormRef holds the value CurrentFormRef had on entry, so a change made to the
        ' field during this call does not alter the audit tag.
        InsertAudit(CallingFormRef, ErrMsg, CLng(PatientID))

        FillPatientComboBox()
        cmbPatient.Items.Clear()
        '++ 19/04/2010 - Adding Blank Item to the combobox PR00071733.
        Dim PatientItemID As Long = 0
        Dim PatientItemText As String = "(Blank Row)"
        ' The "(Blank Row)" item with ID 0 goes in at index 0 before FillInIDCombo adds the
        ' patients. So restoring CallingFormPosition reaches the same patient only if the refilled
        ' list keeps the earlier order.
        cmbPatient.Items.Add(New Combo_Item(PatientItemID, PatientItemText))

        FillInIDCombo(cmbPatient, PATIENT_TABLE, 0)

        ' If the refilled list is now too short, for example position 5 with only four items,
        ' setting SelectedIndex throws ArgumentOutOfRangeException.
        cmbPatient.SelectedIndex = CallingFormPosition
        gConnection.Close()
        Me.Cursor = Cursors.Default
        Refresh()
        SetMenu("Patient")

    End Sub

#End Region

    ' The first address in one line: name, streets, city, state and postcode, blanks left out.
    Private Function GetFormattedAddress() As String
        ' Each part is trimmed and blanks are skipped. For example name "Jo Smith", street "1 High
        ' St", blank second street, city "Leeds", blank state and postcode "LS1" give "Jo Smith, 1
        ' High St, Leeds, LS1". All blanks give "".
        Dim parts As New List(Of String)
        For Each part As String In New String() {txtAddress1Name.Text, txtAddress1.Text, txtAddress2.Text, txtAddress1Street3.Text, txtAddress1Street4.Text, txtCity.Text, txtState.Text, txtZipCode.Text}
            If Trim(part) <> "" Then parts.Add(Trim(part))
        Next
        Return String.Join(", ", parts)
    End Function

    ''' <summary>
    ''' After a patient save clashes with another user's change, lists each column as read, as entered
    ''' and as now stored. The stored values become the ones the save compares with, and Overwrite
    ''' (frmConcurrency, "Patient") saves the entered record over them with its address record.
    ''' </summary>
    Private Sub PatientConcurrencyError()
        ' stored receives a fresh server copy, while read still holds the user's row with its
        ' Original (as read) and Current (as entered) versions.
        Dim stored As New DataTable(PatientTable)
        Dim read As DataTable = dsPatient.Tables(PatientTable)
        daPatient = DataAdaptor_Patient
        ' The query relies on a @PatientID parameter already present on DataAdaptor_Patient's
        ' SelectCommand.
        daPatient.SelectCommand.CommandText = "SELECT * FROM Patient WHERE PatientID = @PatientID"
        daPatient.Fill(stored)
        ' No server row means the patient was deleted. The method returns before frmConcurrency is
        ' shown and before dsPatientAddress is replaced.
        If stored.Rows.Count = 0 Then
            MsgBox("Someone has already deleted this record on the server.", MsgBoxStyle.Information, LabTitle_Update_Failed)
            Exit Sub
        End If
        dsPatientAddress = New DataSet
        ' The INSERT creates a PatientAddress row holding only the PatientID when none exists, so
        ' this Fill returns a row and a later save can read Rows(0) of the address table. This
        ' command is not given a transaction.
        daPatient.SelectCommand.CommandText = "INSERT INTO PatientAddress (PatientID) SELECT @PatientID WHERE NOT EXISTS (SELECT 1 FROM PatientAddress WHERE PatientID = @PatientID); " &
            "SELECT * FROM PatientAddress WHERE PatientID = @PatientID"
        daPatient.Fill(dsPatientAddress, PatientAddressTable)
        frmConcurrency.dgvConcurrency.Rows.Clear()
        For Each col As DataColumn In read.Columns
            ' Each grid row shows one column's three values. For example, LastName might show
            ' "Smith" as read, "Smyth" as entered and "Smithe" as now stored.
            frmConcurrency.dgvConcurrency.Rows.Add(col.ColumnName, "" & read.Rows(0)(col, DataRowVersion.Original).ToString, "" & read.Rows(0)(col).ToString, "" & stored.Rows(0)(col.ColumnName).ToString)
        Next
        ' A primary key lets Merge match the stored row to the existing row by PatientID instead
        ' of appending a second row.
        read.PrimaryKey = New DataColumn() {read.Columns("PatientID")}
        ' With preserveChanges True, the entered values stay as the Current version and the stored
        ' values become the Original version.
        read.Merge(stored, True)
        ' The next save's InsertAudit call is then tagged "Patient".
        CurrentFormRef = PatientTable
        frmConcurrency.txtUpdate.Text = "Patient"
        frmConcurrency.btnSave.Text = "&Overwrite"
        ' ShowDialog blocks until the dialog closes, and only then does control return to the
        ' caller's catch block.
        frmConcurrency.ShowDialog()
    End Sub

    ' Enables the menu of the record just saved ("Patient": the patient menu).
    Private Sub SetMenu(ByVal area As String)
        ' Any other area string leaves the menus unchanged, and this code only enables
        ' bbPatientStuff and never disables it.
        If area = "Patient" Then bbPatientStuff.Enabled = True
    End Sub
End Class
