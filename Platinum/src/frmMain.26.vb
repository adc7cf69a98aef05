' Saves the edited patient record on the form, together with its deletion record, back to SQL
' Server in one transaction. UpdatePatient copies the form's controls into the first row of each
' DataSet. It asks UpdateString for an UPDATE that covers only the changed columns and runs it
' through DataAdaptor_Patient, whose RowUpdating event lets AddRowParameters supply both current
' and originally read values. Both updates share gConnection and one SqlTransaction: if neither
' row changed, it is rolled back; otherwise it is committed, the audit text is written and the
' patient lists are refilled. A concurrency failure or any other error rolls back the whole save.
Imports System.Data.SqlClient

Partial Public Class frmMain
	Inherits Form

	' The patient row and its deletion record, as UpdatePatient saves them, and their columns.
	Private DataSet_Patient As System.Data.DataSet
	Private DataSet_PatientDeletion As System.Data.DataSet
	''' <summary>
	''' WithEvents is needed so that AddRowParameters can handle its RowUpdating event. The same
	''' adaptor runs the update for both tables in turn.
	''' </summary>
	Private WithEvents DataAdaptor_Patient As System.Data.SqlClient.SqlDataAdapter
	Private Const TableName_Patient As String = "Patient"
	Private Const TableName_PatientDeletion As String = "PatientDeletion"
	''' <summary>
	''' Both tables are keyed on this column. UpdateString keeps it out of the SET list and uses it
	''' in the WHERE clause.
	''' </summary>
	Private Const Field_ID As String = "PatientID"
	Private Const Field_Patient_IsStaff As String = "IsStaff"
	Private Const Field_Patient_Salutation As String = "Salutation"
	Private Const Field_Patient_Title As String = "Title"
	Private Const Field_Patient_FirstName As String = "FirstName"
	Private Const Field_Patient_Surname As String = "LastName"
	Private Const Field_Patient_MiddleName As String = "MiddleName"
	Private Const Field_Patient_NickName As String = "NickName"
	Private Const Field_Patient_PreferredName As String = "PreferredName"
	Private Const Field_Patient_KnownAs As String = "KnownAs"
	Private Const Field_Patient_Next_of_Kin As String = "Next_of_Kin"
	Private Const Field_Patient_Emergency_Contact As String = "Emergency_Contact"
	Private Const Field_Patient_Carer As String = "Carer"
	Private Const Field_Patient_ResponsiblePersonSalutation As String = "ResponsiblePersonSalutation"
	Private Const Field_Patient_ResponsiblePersonFirstName As String = "ResponsiblePersonFirstName"
	Private Const Field_Patient_ResponsiblePersonSurname As String = "ResponsiblePersonSurname"
	Private Const Field_Patient_ResponsiblePersonPhone As String = "ResponsiblePersonPhone"
	Private Const Field_Patient_ResponsiblePersonMobile As String = "ResponsiblePersonMobile"
	Private Const Field_Patient_DateOfBirth As String = "DateOfBirth"
	Private Const Field_Patient_ResponsiblePersonEmail As String = "ResponsiblePersonEmail"
	Private Const Field_Patient_Children As String = "Children"
	Private Const Field_Patient_Street As String = "Address1"
	Private Const Field_Patient_Town As String = "City"
	Private Const Field_Patient_County As String = "State"
	Private Const Field_Patient_Postcode As String = "ZipCode"
	Private Const Field_Patient_Telephone As String = "HomePhone"
	Private Const Field_Patient_F10 As String = "F10"
	Private Const Field_Patient_Clinic As String = "Clinic"
	Private Const Field_Patient_GP As String = "GP"
	Private Const Field_Patient_Mobile As String = "CellPhone"
	Private Const Field_Patient_Pager As String = "Pager"
	Private Const Field_Patient_Email As String = "Email"
	Private Const Field_Patient_EmailDoctor As String = "EmailDoctor"
	Private Const Field_Patient_AllergySummary As String = "AllergySummary"
	Private Const Field_Patient_OthersummaryofRisk As String = "OthersummaryofRisk"
	Private Const Field_Patient_PatientNotes1 As String = "PatientNotes1"
	Private Const Field_Patient_PatientNotes2 As String = "PatientNotes2"
	Private Const Field_Patient_PatientNotes3 As String = "PatientNotes3"
	Private Const Field_Patient_Nexttaskitems As String = "Nexttaskitems"
	Private Const Field_Patient_Initialauditnotes As String = "Initialauditnotes"
	Private Const Field_Patient_Celebrateddate As String = "Celebrateddate"
	Private Const Field_Patient_YoungerchildrenAt As String = "YoungerchildrenAt"
	Private Const Field_Patient_Copyservice As String = "Copyservice"
	Private Const Field_Patient_Copybattery As String = "Copybattery"
	Private Const Field_Patient_Skypeprefeence1 As String = "Skypeprefeence1"
	Private Const Field_Patient_Skypeprefeence2 As String = "Skypeprefeence2"
	Private Const Field_Patient_Title2 As String = "Title2"
	Private Const Field_Patient_Firstname2 As String = "Firstname2"
	Private Const Field_Patient_Lastname2 As String = "Lastname2"
	Private Const Field_Patient_Medication As String = "Medication"
	Private Const Field_Patient_AHSHubCode As String = "AHSHubCode"
	Private Const Field_Patient_PersonNumber As String = "PersonNumber"
	Private Const Field_Patient_Reference As String = "Reference"
	Private Const Field_Patient_Dateofdeath As String = "Dateofdeath"
	Private Const Field_Patient_Notes As String = "Notes"
	Private Const Field_Patient_MightRequireDuty As String = "MightRequireDuty"
	Private Const Field_Patient_MightRequireCBT As String = "MightRequireCBT"
	Private Const Field_Patient_MightRequireRehab As String = "MightRequireRehab"
	''' <summary>
	''' The deletion table names several columns differently from the patient table, for example
	''' Surname rather than LastName and Street rather than Address1. The two sets of constants are
	''' therefore kept apart.
	''' </summary>
	Private Const Field_PatientDeletion_FirstName As String = "FirstName"
	Private Const Field_PatientDeletion_Surname As String = "Surname"
	Private Const Field_PatientDeletion_MiddleName As String = "MiddleName"
	Private Const Field_PatientDeletion_NickName As String = "NickName"
	Private Const Field_PatientDeletion_PreferredName As String = "PreferredName"
	Private Const Field_PatientDeletion_KnownAs As String = "KnownAs"
	Private Const Field_PatientDeletion_Next_of_Kin As String = "Next_of_Kin"
	Private Const Field_PatientDeletion_Emergency_Contact As String = "Emergency_Contact"
	Private Const Field_PatientDeletion_Carer As String = "Carer"
	Private Const Field_PatientDeletion_ResponsiblePersonFirstName As String = "ResponsiblePersonFirstName"
	Private Const Field_PatientDeletion_ResponsiblePersonSurname As String = "ResponsiblePersonSurname"
	Private Const Field_PatientDeletion_ResponsiblePersonPhone As String = "ResponsiblePersonPhone"
	Private Const Field_PatientDeletion_ResponsiblePersonMobile As String = "ResponsiblePersonMobile"
	Private Const Field_PatientDeletion_ResponsiblePersonEmail As String = "ResponsiblePersonEmail"
	Private Const Field_PatientDeletion_Street As String = "Street"
	Private Const Field_PatientDeletion_Town As String = "Town"
	Private Const Field_PatientDeletion_County As String = "County"
	Private Const Field_PatientDeletion_Postcode As String = "Postcode"
	Private Const Field_PatientDeletion_Telephone As String = "Telephone"
	Private Const Field_PatientDeletion_Mobile As String = "Mobile"
	Private Const Field_PatientDeletion_Pager As String = "Pager"
	Private Const Field_PatientDeletion_Email As String = "Email"
	Private Const Field_PatientDeletion_Item1 As String = "Item1"
	Private Const Field_PatientDeletion_Item2 As String = "Item2"
	Private Const Field_PatientDeletion_Item3 As String = "Item3"
	Private Const Field_PatientDeletion_Item4 As String = "Item4"
	Private Const Field_PatientDeletion_Item5 As String = "Item5"
	Private Const Field_PatientDeletion_Item6 As String = "Item6"
	Private Const Field_PatientDeletion_Item7 As String = "Item7"
	Private Const Field_PatientDeletion_Item8 As String = "Item8"
	Private Const Field_PatientDeletion_Item9 As String = "Item9"
	Private Const Field_PatientDeletion_Item10 As String = "Item10"
	Private Const Field_PatientDeletion_Item11 As String = "Item11"
	Private Const Field_PatientDeletion_Item12 As String = "Item12"
	Private Const Field_PatientDeletion_Reason As String = "Reason"
	Private Const Field_PatientDeletion_Status As String = "Status"
	Private Const Field_PatientDeletion_NINO As String = "NINO"
	Private Const Field_PatientDeletion_RehabDetails As String = "RehabDetails"
	Private Const Field_PatientDeletion_NHSNo As String = "NHSNo"
	Private Const Field_PatientDeletion_Gender As String = "Gender"
	Private Const Field_PatientDeletion_Age As String = "Age"
	Private Const Field_PatientDeletion_ItemDate1 As String = "ItemDate1"
	Private Const Field_PatientDeletion_ItemDate2 As String = "ItemDate2"
	Private Const Field_PatientDeletion_ItemDate3 As String = "ItemDate3"
	Private Const Field_PatientDeletion_ItemDate4 As String = "ItemDate4"
	Private Const Field_PatientDeletion_ItemDate5 As String = "ItemDate5"
	Private Const Field_PatientDeletion_ItemDate6 As String = "ItemDate6"
	Private Const Field_PatientDeletion_ItemDate7 As String = "ItemDate7"
	Private Const Field_PatientDeletion_ItemDate8 As String = "ItemDate8"
	Private Const Field_PatientDeletion_ItemDate9 As String = "ItemDate9"
	Private Const Field_PatientDeletion_ItemDate10 As String = "ItemDate10"
	Private Const Field_PatientDeletion_ItemDate11 As String = "ItemDate11"
	Private Const Field_PatientDeletion_ItemDate12 As String = "ItemDate12"
	' Separates the two records' audit text.
	Private Const AUDIT_SubTitle As String = vbLf
	' UpdateString ends the statement of an unchanged row with this.
	Private Const NoChangesString As String = "DEAD"
	Private Const NoChangesMadeMsg As String = "No changes have been made to this patient."
	Private Const NoChangesMadeTitle As String = "No Changes"
	Private Const LabTitle_Patients As String = "(Patients)"
	Private Const LabTitle_Update_Failed As String = "Update failed"
	Private Const StatusMsg_PatientSaved As String = "Patient saved."

	Public Sub UpdatePatient()

		Dim PatientRow As DataRow
		Dim DeletedRow As DataRow
		Dim PatientID As Long
		Dim MyException As DBConcurrencyException
		Dim SavePatientID As Long
		Dim ResultString As String
		Dim AuditString As String = ""
		Dim doConnect As String = gConnectionString
		Dim Msg As String
		Dim TransOK As Boolean
		Dim SelectedTable As String
		Dim SelectedIndex As Integer
		Dim Trans As SqlTransaction = Nothing

		TransOK = True
		AuditString = ""
		ResultString = ""
		Msg = ""

		SelectedTable = TableName_Patient
		' The cboPatient value identifies the row for the audit. The UPDATE statements themselves
		' take their key from each row's own PatientID column through AddRowParameters.
		PatientID = CType(cboPatient.SelectedItem, Combo_Item).Item_Value
		' Only the first row of each table is read or saved. Each table must already hold its
		' loaded row, because Rows(0) on an empty table throws before any transaction starts.
		PatientRow = DataSet_Patient.Tables(TableName_Patient).Rows(0)
		DeletedRow = DataSet_PatientDeletion.Tables(TableName_PatientDeletion).Rows(0)
		' The list position is remembered so that the same entry can be selected again after the
		' combo boxes are refilled at the end.
		SelectedIndex = cboPatient.SelectedIndex

		' The connection is opened only if needed, because BeginTransaction requires an open
		' connection.
		If gConnection.State <> ConnectionState.Open Then
			gConnection.Open()
		End If

		' Both updates run in this one transaction, so a failure in the deletion update also
		' undoes the patient update.
		Trans = gConnection.BeginTransaction()

		Me.Cursor = Cursors.WaitCursor

		Try

		' The field assignments are grouped into one edit, which EndEdit closes before the audit
		' and SQL are built from the row.
		PatientRow.BeginEdit()

		PatientRow(Field_Patient_IsStaff) = IIf(chkPatientIsStaff.Checked = True, True, False)
		PatientRow(Field_Patient_Salutation) = "" & Trim(txtPatientSalutation.Text)
		PatientRow(Field_Patient_Title) = Trim(txtTitle.Text)
		PatientRow(Field_Patient_FirstName) = Trim(txtFirstName.Text)
		PatientRow(Field_Patient_Surname) = Trim(txtLastName.Text)
		PatientRow(Field_Patient_MiddleName) = Trim(txtMI.Text)
		PatientRow(Field_Patient_NickName) = Trim(txtPatientNickName.Text)
		PatientRow(Field_Patient_PreferredName) = Trim(txtPatientPreferredName.Text)
		PatientRow(Field_Patient_KnownAs) = Trim(txtKnownAs.Text)
		PatientRow(Field_Patient_Next_of_Kin) = Trim(txtNextOfKin.Text)
		PatientRow(Field_Patient_Emergency_Contact) = Trim(txtEmergencyContact.Text)
		PatientRow(Field_Patient_Carer) = Trim(txtPatientCarer.Text)
		PatientRow(Field_Patient_ResponsiblePersonSalutation) = Trim(txtPatientResponsiblePersonSalutation.Text)
		PatientRow(Field_Patient_ResponsiblePersonFirstName) = Trim(txtPatientResponsiblePersonFirstName.Text)
		PatientRow(Field_Patient_ResponsiblePersonSurname) = Trim(txtPatientResponsiblePersonSurname.Text)
		PatientRow(Field_Patient_ResponsiblePersonPhone) = Trim(txtPatientResponsiblePersonPhone.Text)
		PatientRow(Field_Patient_ResponsiblePersonMobile) = Trim(txtPatientResponsiblePersonMobile.Text)
		PatientRow(Field_Patient_DateOfBirth) = DateOrNull(txtDOB.Text)
		PatientRow(Field_Patient_ResponsiblePersonEmail) = Trim(txtPatientResponsiblePersonEmail.Text)
		PatientRow(Field_Patient_Children) = DecimalOrNull(txtPatientChildren.Text)
		PatientRow(Field_Patient_Street) = Trim(txtAddress1.Text)
		PatientRow(Field_Patient_Town) = Trim(txtCity.Text)
		PatientRow(Field_Patient_County) = Trim(txtState.Text)
		PatientRow(Field_Patient_Postcode) = Trim(txtZipCode.Text)
		PatientRow(Field_Patient_Telephone) = Trim(txtHomePhone.Text)
		PatientRow(Field_Patient_F10) = Trim(txtF10.Text)

		' Index 0 and no selection (-1) both store NULL; only entries from index 1 upward store
		' their Combo_Item value.
		If cboPatientClinic.SelectedIndex > 0 Then
			PatientRow(Field_Patient_Clinic) = CType(cboPatientClinic.SelectedItem, Combo_Item).Item_Value
		Else
			PatientRow(Field_Patient_Clinic) = DBNull.Value
		End If

		If cboPatientGP.SelectedIndex > 0 Then
			PatientRow(Field_Patient_GP) = CType(cboPatientGP.SelectedItem, Combo_Item).Item_Value
		Else
			PatientRow(Field_Patient_GP) = DBNull.Value
		End If

		PatientRow(Field_Patient_Mobile) = Trim(txtMobilePhone.Text)
		PatientRow(Field_Patient_Pager) = Trim(txtPatientPager.Text)
		PatientRow(Field_Patient_Email) = Trim(txtEmail.Text)
		PatientRow(Field_Patient_EmailDoctor) = Trim(txtPatientEmailDoctor.Text)
		PatientRow(Field_Patient_AllergySummary) = Trim(txtPatientAllergySummary.Text)
		PatientRow(Field_Patient_OthersummaryofRisk) = Trim(txtPatientOthersummaryofRisk.Text)
		PatientRow(Field_Patient_PatientNotes1) = Trim(txtPatientPatientNotes1.Text)
		PatientRow(Field_Patient_PatientNotes2) = Trim(txtPatientPatientNotes2.Text)
		PatientRow(Field_Patient_PatientNotes3) = Trim(txtPatientPatientNotes3.Text)
		PatientRow(Field_Patient_Nexttaskitems) = Trim(txtPatientNext1upcomingtaskitems.Text)
		PatientRow(Field_Patient_Initialauditnotes) = Trim(txtPatientInitialauditnotes.Text)
		PatientRow(Field_Patient_Celebrateddate) = DateOrNull(txtPatientCelebrateddate.Text)
		PatientRow(Field_Patient_YoungerchildrenAt) = DecimalOrNull(txtPatientYounger.Text)
		PatientRow(Field_Patient_Copyservice) = Trim(txtPatientCopyservice.Text)
		PatientRow(Field_Patient_Copybattery) = Trim(txtPatientCopybattery.Text)

		If cboPatientSkype1.SelectedIndex > 0 Then
			PatientRow(Field_Patient_Skypeprefeence1) = CType(cboPatientSkype1.SelectedItem, Combo_Item).Item_Value
		Else
			PatientRow(Field_Patient_Skypeprefeence1) = DBNull.Value
		End If

		If cboPatientSkype2.SelectedIndex > 0 Then
			PatientRow(Field_Patient_Skypeprefeence2) = CType(cboPatientSkype2.SelectedItem, Combo_Item).Item_Value
		Else
			PatientRow(Field_Patient_Skypeprefeence2) = DBNull.Value
		End If

		PatientRow(Field_Patient_Title2) = Trim(txtPatientTitle2.Text)
		PatientRow(Field_Patient_Firstname2) = Trim(txtPatientFirstname2.Text)
		PatientRow(Field_Patient_Lastname2) = Trim(txtPatientLastname2.Text)
		PatientRow(Field_Patient_Medication) = Trim(txtPatientMedication.Text)

		' Non-numeric text, including an empty box, stores NULL. Otherwise the box text itself is
		' assigned and the column's type converts it.
		If Not IsNumeric(txtPatientAHSHubCode.Text) Then
			PatientRow(Field_Patient_AHSHubCode) = DBNull.Value
		Else
			PatientRow(Field_Patient_AHSHubCode) = txtPatientAHSHubCode.Text
		End If

		If Not IsNumeric(txtPatientPersonNumber.Text) Then
			PatientRow(Field_Patient_PersonNumber) = DBNull.Value
		Else
			PatientRow(Field_Patient_PersonNumber) = txtPatientPersonNumber.Text
		End If

		PatientRow(Field_Patient_Reference) = Trim(txtPatientReference.Text)
		PatientRow(Field_Patient_Dateofdeath) = PatientDateDeath()
		PatientRow(Field_Patient_Notes) = Trim(txtPatientNotes.Text)
		PatientRow(Field_Patient_MightRequireDuty) = chkMightRequireDuty.Checked
		PatientRow(Field_Patient_MightRequireCBT) = chkMightRequireCBT.Checked
		PatientRow(Field_Patient_MightRequireRehab) = chkMightRequireRehab.Checked
		PatientRow.EndEdit()
		PatientRow = Nothing

			' The audit and the UPDATE must be built before the adaptor's Update. By default,
			' Update accepts the row's changes, after which the original values equal the current
			' ones and UpdateString would find nothing changed.
			AuditString = CreateUpdateAudit(DataSet_Patient, TableName_Patient, "")

			Dim UpdateSQL As String
			UpdateSQL = ""
			UpdateSQL = UpdateString(DataSet_Patient, TableName_Patient, Field_ID, PatientID)

			' An unchanged row gives "-- DEAD", whose last four characters equal NoChangesString.
			' TransOK = False then records that the patient row needs no update.
			ResultString = Strings.Right(UpdateSQL, 4)
			If ResultString = NoChangesString Then
				TransOK = False
			Else
				' A new command is built for each save. Its Transaction must be set, because
				' SqlClient refuses to run a command on a connection that has a pending local
				' transaction unless the command carries it.
				DataAdaptor_Patient.UpdateCommand = gConnection.CreateCommand
				DataAdaptor_Patient.UpdateCommand.CommandText = UpdateSQL
				DataAdaptor_Patient.UpdateCommand.Transaction = Trans
				' AddRowParameters fills in the parameters just before the command runs. If the
				' statement updates no row because the read values no longer match, the adaptor
				' throws DBConcurrencyException, which the first Catch handles.
				DataAdaptor_Patient.Update(DataSet_Patient, TableName_Patient)

			End If

			' Every path that reaches InsertAudit passes here, so the audit is always recorded
			' under the deletion table's name.
			SelectedTable = TableName_PatientDeletion
			DeletedRow.BeginEdit()

			DeletedRow(Field_PatientDeletion_FirstName) = Trim(txtPatientDeletionFirstName.Text)
			DeletedRow(Field_PatientDeletion_Surname) = Trim(txtPatientDeletionSurname.Text)
			DeletedRow(Field_PatientDeletion_MiddleName) = Trim(txtPatientDeletionMiddleName.Text)
			DeletedRow(Field_PatientDeletion_NickName) = Trim(txtPatientDeletionNickName.Text)
			DeletedRow(Field_PatientDeletion_PreferredName) = Trim(txtPatientDeletionPreferredName.Text)
			DeletedRow(Field_PatientDeletion_KnownAs) = Trim(txtPatientDeletionKnownAs.Text)
			DeletedRow(Field_PatientDeletion_Next_of_Kin) = Trim(txtPatientDeletionNextofKin.Text)
			DeletedRow(Field_PatientDeletion_Emergency_Contact) = Trim(txtPatientDeletionEmergencyContact.Text)
			DeletedRow(Field_PatientDeletion_Carer) = Trim(txtPatientDeletionCarer.Text)
			DeletedRow(Field_PatientDeletion_ResponsiblePersonFirstName) = Trim(txtPatientDeletionResponsiblePersonFirstName.Text)
			DeletedRow(Field_PatientDeletion_ResponsiblePersonSurname) = Trim(txtPatientDeletionResponsiblePersonSurname.Text)
			DeletedRow(Field_PatientDeletion_ResponsiblePersonPhone) = Trim(txtPatientDeletionResponsiblePersonPhone.Text)
			DeletedRow(Field_PatientDeletion_ResponsiblePersonMobile) = Trim(txtPatientDeletionResponsiblePersonMobile.Text)
			DeletedRow(Field_PatientDeletion_ResponsiblePersonEmail) = Trim(txtPatientDeletionResponsiblePersonEmail.Text)
			DeletedRow(Field_PatientDeletion_Street) = Trim(txtPatientDeletionStreet.Text)
			DeletedRow(Field_PatientDeletion_Town) = Trim(txtPatientDeletionTown.Text)
			DeletedRow(Field_PatientDeletion_County) = Trim(txtPatientDeletionCounty.Text)
			DeletedRow(Field_PatientDeletion_Postcode) = Trim(txtPatientDeletionPostcode.Text)
			DeletedRow(Field_PatientDeletion_Telephone) = Trim(txtPatientDeletionTelephone.Text)
			DeletedRow(Field_PatientDeletion_Mobile) = Trim(txtPatientDeletionMobile.Text)
			DeletedRow(Field_PatientDeletion_Pager) = Trim(txtPatientDeletionPager.Text)
			DeletedRow(Field_PatientDeletion_Email) = Trim(txtPatientDeletionEmail.Text)

			' The twelve item check boxes are stored directly as Booleans, and each ItemDate box
			' below is paired with the item of the same number.
			DeletedRow(Field_PatientDeletion_Item1) = chkPatientDeletionItem1.Checked
			DeletedRow(Field_PatientDeletion_Item2) = chkPatientDeletionItem2.Checked
			DeletedRow(Field_PatientDeletion_Item3) = chkPatientDeletionItem3.Checked
			DeletedRow(Field_PatientDeletion_Item4) = chkPatientDeletionItem4.Checked
			DeletedRow(Field_PatientDeletion_Item5) = chkPatientDeletionItem5.Checked
			DeletedRow(Field_PatientDeletion_Item6) = chkPatientDeletionItem6.Checked
			DeletedRow(Field_PatientDeletion_Item7) = chkPatientDeletionItem7.Checked
			DeletedRow(Field_PatientDeletion_Item8) = chkPatientDeletionItem8.Checked
			DeletedRow(Field_PatientDeletion_Item9) = chkPatientDeletionItem9.Checked
			DeletedRow(Field_PatientDeletion_Item10) = chkPatientDeletionItem10.Checked
			DeletedRow(Field_PatientDeletion_Item11) = chkPatientDeletionItem11.Checked
			DeletedRow(Field_PatientDeletion_Item12) = chkPatientDeletionItem12.Checked

			DeletedRow(Field_PatientDeletion_Reason) = Trim(txtPatientDeletionReason.Text)
			DeletedRow(Field_PatientDeletion_Status) = Trim(txtPatientDeletionStatus.Text)
			DeletedRow(Field_PatientDeletion_NINO) = Trim(txtPatientDeletionNINO.Text)
			DeletedRow(Field_PatientDeletion_RehabDetails) = Trim(txtPatientDeletionRehabDetails.Text)
			DeletedRow(Field_PatientDeletion_NHSNo) = Trim(txtPatientDeletionNHSNo.Text)
			DeletedRow(Field_PatientDeletion_Gender) = Trim(txtPatientDeletionGender.Text)
			DeletedRow(Field_PatientDeletion_Age) = Trim(txtPatientDeletionAge.Text)

			DeletedRow(Field_PatientDeletion_ItemDate1) = DateOrNull(txtPatientDeletionItemDate1.Text)
			DeletedRow(Field_PatientDeletion_ItemDate2) = DateOrNull(txtPatientDeletionItemDate2.Text)
			DeletedRow(Field_PatientDeletion_ItemDate3) = DateOrNull(txtPatientDeletionItemDate3.Text)
			DeletedRow(Field_PatientDeletion_ItemDate4) = DateOrNull(txtPatientDeletionItemDate4.Text)
			DeletedRow(Field_PatientDeletion_ItemDate5) = DateOrNull(txtPatientDeletionItemDate5.Text)
			DeletedRow(Field_PatientDeletion_ItemDate6) = DateOrNull(txtPatientDeletionItemDate6.Text)
			DeletedRow(Field_PatientDeletion_ItemDate7) = DateOrNull(txtPatientDeletionItemDate7.Text)
			DeletedRow(Field_PatientDeletion_ItemDate8) = DateOrNull(txtPatientDeletionItemDate8.Text)
			DeletedRow(Field_PatientDeletion_ItemDate9) = DateOrNull(txtPatientDeletionItemDate9.Text)
			DeletedRow(Field_PatientDeletion_ItemDate10) = DateOrNull(txtPatientDeletionItemDate10.Text)
			DeletedRow(Field_PatientDeletion_ItemDate11) = DateOrNull(txtPatientDeletionItemDate11.Text)
			DeletedRow(Field_PatientDeletion_ItemDate12) = DateOrNull(txtPatientDeletionItemDate12.Text)

			DeletedRow.EndEdit()
			DeletedRow = Nothing

			' The two audit texts are joined with a line feed. When the deletion part is empty,
			' the join leaves a trailing line feed, which is trimmed. For example, "A" & vbLf & ""
			' becomes "A" & vbLf, and the trim leaves "A".
			If AuditString <> "" Then
				AuditString = AuditString & AUDIT_SubTitle & CreateUpdateAudit(DataSet_PatientDeletion, TableName_PatientDeletion, "")
				Dim EndString As String = AuditString.Substring((Len(AuditString) - 1), 1)

				If EndString = AUDIT_SubTitle Then
					AuditString = AuditString.Substring(0, (Len(AuditString) - 1))
				End If
			Else
				AuditString = CreateUpdateAudit(DataSet_PatientDeletion, TableName_PatientDeletion, "")
			End If

			' The deletion row is compared column by column, just as the patient row was.
			UpdateSQL = UpdateString(DataSet_PatientDeletion, TableName_PatientDeletion, Field_ID, PatientID)

			ResultString = Strings.Right(UpdateSQL, 4)
			' Neither row changed, so the transaction is rolled back and the user is told there
			' was nothing to save. Nothing is audited or refilled.
			If ResultString = NoChangesString And TransOK = False Then
				Trans.Rollback()
				Trans = Nothing
				Me.Cursor = Cursors.Default

				MsgBox(NoChangesMadeMsg, MsgBoxStyle.Information, NoChangesMadeTitle)
				Exit Sub
			Else
				' This runs when only the deletion row changed or when both did. The patient
				' update, if any, already ran in the same transaction.
				If ResultString <> NoChangesString Then
					DataAdaptor_Patient.UpdateCommand = gConnection.CreateCommand
					DataAdaptor_Patient.UpdateCommand.CommandText = UpdateSQL
					DataAdaptor_Patient.UpdateCommand.Transaction = Trans
					Dim numRows1 As Integer = DataAdaptor_Patient.Update(DataSet_PatientDeletion, TableName_PatientDeletion)

				End If
			End If

			' The commit makes both updates permanent together. The audit is written only after
			' this point.
			Trans.Commit()

		Catch MyException
			Trans.Rollback()

			Me.Cursor = Cursors.Default
			PatientConcurrencyError()

			'Close Connection
			gConnection.Close()
			Exit Sub
		Catch ex As Exception
			Trans.Rollback()

			Me.Cursor = Cursors.Default
			' Other failures are reported through CreateErrorEMailMessage with the exception text,
			' after the rollback.
			CreateErrorEMailMessage(Me, LabTitle_Update_Failed, ex.Message, True, "")

			gConnection.Close()
			Exit Sub
		End Try

		' Disposal happens only on success; both failure paths return before reaching this point.
		DataAdaptor_Patient.Dispose()
		DataSet_Patient.Dispose()
		DataSet_PatientDeletion.Dispose()

		' Let's end the journal 

		InsertAudit(SelectedTable, AuditString, PatientID)
		' end of journal

		' Now reset the lookups 
		FillPatientComboBox()

		' The list is rebuilt with the "(Patients)" entry, value 0, at index 0 and the patient
		' entries after it. This keeps the index saved at the start pointing to the same place as
		' long as the order of the list is unchanged.
		cboPatient.Items.Clear()

		SavePatientID = 0
		Msg = LabTitle_Patients

		cboPatient.Items.Add(New Combo_Item(SavePatientID, Msg))

		FillPatientComboBox()
		FillComboBoxQuickClick()
		' The saved position is restored, not the saved ID, so the entry selected depends on the
		' refilled list having the same order.
		cboPatient.SelectedIndex = SelectedIndex
		gConnection.Close()

		Me.Cursor = Cursors.Default
		Me.Refresh()

		ShowStatus(StatusMsg_PatientSaved)

	End Sub

	' Edit Patient: the picked patient's record on the General tab, saved by its Update buttons.
	Private Sub barButtonEditPatient_ItemClick(ByVal sender As Object, ByVal e As EventArgs) Handles barButtonEditPatient.ItemClick, EditPatientToolStripMenuItem.Click
		If ValidatePatient() = False Then Exit Sub
		tabPatientInformation.SelectedTab = tabPatientGeneral
		txtLastName.Focus()
	End Sub

	' The UPDATE of the changed columns of a table's first row, keyed on keyField; for a row without
	' changes, a statement ending in NoChangesString. It changes nothing where another user has changed
	' those columns since they were read, so the adaptor raises DBConcurrencyException. The adaptor gives
	' it the row's values, and as @Original_ the values read, as its parameters (AddRowParameters).
	Private Function UpdateString(ByVal ds As DataSet, ByVal tableName As String, ByVal keyField As String, ByVal keyValue As Long) As String
		' Only the table's first row is considered, matching how UpdatePatient uses Rows(0).
		Dim row As DataRow = ds.Tables(tableName).Rows(0)
		Dim columns As New List(Of String)
		Dim checks As New List(Of String)
		' Reading DataRowVersion.Original on an Added row throws. Only Modified rows are compared,
		' so Added and Unchanged rows yield no columns and return the no-change string.
		If row.RowState = DataRowState.Modified Then
			For Each col As DataColumn In row.Table.Columns
				' Values are compared as objects, so DBNull against DBNull counts as equal. A row
				' whose fields were all rewritten with the values read produces no columns.
				If col.ColumnName <> keyField AndAlso Not row(col, DataRowVersion.Original).Equals(row(col)) Then
					columns.Add("[" & col.ColumnName & "] = @" & col.ColumnName)
					' Each check accepts either a value equal to the one read or a column that is
					' NULL and was NULL when read, since NULL = NULL is not true in SQL. For
					' example, FirstName changed from "Jon" to "John" gives "UPDATE [Patient] SET
					' [FirstName] = @FirstName WHERE [PatientID] = @PatientID AND ([FirstName] =
					' @Original_FirstName OR [FirstName] IS NULL AND @Original_FirstName IS
					' NULL)".
					checks.Add(" AND ([" & col.ColumnName & "] = @Original_" & col.ColumnName & " OR [" & col.ColumnName & "] IS NULL AND @Original_" & col.ColumnName & " IS NULL)")
				End If
			Next
		End If
		' The "-- " prefix makes the no-change result an SQL comment. UpdatePatient only checks
		' its last four characters and never runs it.
		If columns.Count = 0 Then Return "-- " & NoChangesString
		Return "UPDATE [" & tableName & "] SET " & String.Join(", ", columns) & " WHERE [" & keyField & "] = @" & keyField & String.Join("", checks)
	End Function

	Private Sub AddRowParameters(ByVal sender As Object, ByVal e As SqlRowUpdatingEventArgs) Handles DataAdaptor_Patient.RowUpdating, daPatient.RowUpdating
		For Each col As DataColumn In e.Row.Table.Columns
			If e.Command.CommandText.Contains("@" & col.ColumnName) AndAlso Not e.Command.Parameters.Contains("@" & col.ColumnName) Then e.Command.Parameters.AddWithValue("@" & col.ColumnName, e.Row(col))
			' The trailing space in this match keeps a column from matching a longer name.
			' "@Original_Item1 " does not occur inside "@Original_Item10 OR", so Item1 gets no
			' original parameter when only Item10 changed.
			If e.Command.CommandText.Contains("@Original_" & col.ColumnName & " ") AndAlso Not e.Command.Parameters.Contains("@Original_" & col.ColumnName) Then e.Command.Parameters.AddWithValue("@Original_" & col.ColumnName, e.Row(col, DataRowVersion.Original))
		Next
	End Sub

	' Date of death of the patient, NULL while none is entered.
	Private Function PatientDateDeath() As Object
		' Any text IsDate rejects, including an empty box, saves NULL. IsDate and CDate both parse
		' using the current culture.
		If IsDate(txtDOD.Text) Then Return CDate(txtDOD.Text)
		Return DBNull.Value
	End Function

	Private Sub ShowStatus(ByVal message As String)
		' Saves report their result here, in the status bar item.
		BarStaticItem1.Caption = message
	End Sub


End Class
