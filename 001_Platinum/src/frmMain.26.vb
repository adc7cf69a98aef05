Imports System.Data.SqlClient

Partial Public Class frmMain
	Inherits Form

	Public Sub UpdatePatient()

		Dim PatientRow As DataRow
		Dim DeletedRow As DataRow
		Dim PatientID As Long
		Dim MyException As DBConcurrencyException
		Dim SavePatientID As Long
		Dim ResultString As String
		Dim AuditString As String = ""
		' The connection string is captured for the journal call, which runs after the transaction
		' has committed.
		Dim doConnect As String = ConnexionString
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
		PatientID = CType(cboPatient.SelectedItem, ComboBoxItem).ID
		' Both datasets must already hold the loaded record at row 0. An empty table throws here,
		' before the connection or transaction is touched.
		PatientRow = DataSet_Patient.Tables(TableName_Patient).Rows(0)
		DeletedRow = DataSet_PatientDeletion.Tables(TableName_PatientDeletion).Rows(0)
		' The index is captured now because cboPatient is cleared and refilled after the save. It
		' is restored at the end and points to the same patient only if the list order is
		' unchanged.
		SelectedIndex = cboPatient.SelectedIndex

		If SQLConnection.State <> ConnectionState.Open Then
			SQLConnection.Open()
		End If

		' Both updates run in this one transaction, so the patient row and the second record are
		' committed or rolled back together.
		Trans = SQLConnection.BeginTransaction()

		' Every exit path below resets the cursor to Default before returning.
		Me.Cursor = Cursors.WaitCursor

		' BeginEdit/EndEdit applies all field changes as one edit, so the row's change events and
		' constraints are checked once at EndEdit.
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
		PatientRow(Field_Patient_DateOfBirth) = ConvertToDate(txtDOB.Text)
		PatientRow(Field_Patient_ResponsiblePersonEmail) = Trim(txtPatientResponsiblePersonEmail.Text)
		PatientRow(Field_Patient_Children) = ConvertToNumber(txtPatientChildren.Text)
		PatientRow(Field_Patient_Street) = Trim(txtAddress1.Text)
		PatientRow(Field_Patient_Town) = Trim(txtCity.Text)
		PatientRow(Field_Patient_County) = Trim(txtState.Text)
		PatientRow(Field_Patient_Postcode) = Trim(txtZipCode.Text)
		PatientRow(Field_Patient_Telephone) = Trim(txtHomePhone.Text)
		PatientRow(Field_Patient_F10) = Trim(txtF10.Text)

		' Index 0 counts as "no selection" and is stored as NULL rather than as an ID.
		If cboPatientClinic.SelectedIndex > 0 Then
			PatientRow(Field_Patient_Clinic) = CType(cboPatientClinic.SelectedItem, ComboBoxItem).ID
		Else
			PatientRow(Field_Patient_Clinic) = DBNull.Value
		End If

		If cboPatientGP.SelectedIndex > 0 Then
			PatientRow(Field_Patient_GP) = CType(cboPatientGP.SelectedItem, ComboBoxItem).ID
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
		PatientRow(Field_Patient_Celebrateddate) = ConvertToDate(txtPatientCelebrateddate.Text)
		PatientRow(Field_Patient_YoungerchildrenAt) = ConvertToNumber(txtPatientYounger.Text)
		PatientRow(Field_Patient_Copyservice) = Trim(txtPatientCopyservice.Text)
		PatientRow(Field_Patient_Copybattery) = Trim(txtPatientCopybattery.Text)

		If cboPatientSkype1.SelectedIndex > 0 Then
			PatientRow(Field_Patient_Skypeprefeence1) = CType(cboPatientSkype1.SelectedItem, ComboBoxItem).ID
		Else
			PatientRow(Field_Patient_Skypeprefeence1) = DBNull.Value
		End If

		If cboPatientSkype2.SelectedIndex > 0 Then
			PatientRow(Field_Patient_Skypeprefeence2) = CType(cboPatientSkype2.SelectedItem, ComboBoxItem).ID
		Else
			PatientRow(Field_Patient_Skypeprefeence2) = DBNull.Value
		End If

		PatientRow(Field_Patient_Title2) = Trim(txtPatientTitle2.Text)
		PatientRow(Field_Patient_Firstname2) = Trim(txtPatientFirstname2.Text)
		PatientRow(Field_Patient_Lastname2) = Trim(txtPatientLastname2.Text)
		PatientRow(Field_Patient_Medication) = Trim(txtPatientMedication.Text)

		' Empty or non-numeric text is stored as NULL. Numeric text is stored as typed, without
		' Trim.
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

		Try
			' The audit is built before any Update call, while the row still holds its pending
			' changes.
			AuditString = CreateUpdateAudit(DataSet_Patient, TableName_Patient, "")

			Dim UpdateSQL As String
			UpdateSQL = ""
			UpdateSQL = UpdateString(DataSet_Patient, TableName_Patient, Field_ID, PatientID)

			' UpdateString marks a row with no pending changes by ending its SQL with
			' NoChangesString, so only the last four characters are compared. TransOK = False
			' records that the patient row was unchanged, and the second record is still checked
			' below.
			ResultString = Strings.Right(UpdateSQL, 4)
			If ResultString = NoChangesString Then
				TransOK = False
			Else
				DataAdaptor_Patient.UpdateCommand = SQLConnection.CreateCommand
				DataAdaptor_Patient.UpdateCommand.CommandText = UpdateSQL
				' SqlClient rejects a command on a connection with a pending local transaction
				' unless that transaction is assigned to the command.
				DataAdaptor_Patient.UpdateCommand.Transaction = Trans
				DataAdaptor_Patient.Update(DataSet_Patient, TableName_Patient)

			End If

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
			DeletedRow(Field_PatientDeletion_ResponsiblePersonEmail) = Trim(txtPatientDeletionFirstName.Text)
			DeletedRow(Field_PatientDeletion_Street) = Trim(txtPatientDeletionStreet.Text)
			DeletedRow(Field_PatientDeletion_Town) = Trim(txtPatientDeletionTown.Text)
			DeletedRow(Field_PatientDeletion_County) = Trim(txtPatientDeletionCounty.Text)
			DeletedRow(Field_PatientDeletion_Postcode) = Trim(txtPatientDeletionPostcode.Text)
			DeletedRow(Field_PatientDeletion_Telephone) = Trim(txtPatientDeletionTelephone.Text)
			DeletedRow(Field_PatientDeletion_Mobile) = Trim(txtPatientDeletionMobile.Text)
			DeletedRow(Field_PatientDeletion_Pager) = Trim(txtPatientDeletionPager.Text)
			DeletedRow(Field_PatientDeletion_Email) = Trim(txtPatientDeletionEmail.Text)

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

			DeletedRow(Field_PatientDeletion_ItemDate1) = ConvertToDate(txtPatientDeletionItemDate1.Text)
			DeletedRow(Field_PatientDeletion_ItemDate2) = ConvertToDate(txtPatientDeletionItemDate2.Text)
			DeletedRow(Field_PatientDeletion_ItemDate3) = ConvertToDate(txtPatientDeletionItemDate3.Text)
			DeletedRow(Field_PatientDeletion_ItemDate4) = ConvertToDate(txtPatientDeletionItemDate4.Text)
			DeletedRow(Field_PatientDeletion_ItemDate5) = ConvertToDate(txtPatientDeletionItemDate5.Text)
			DeletedRow(Field_PatientDeletion_ItemDate6) = ConvertToDate(txtPatientDeletionItemDate6.Text)
			DeletedRow(Field_PatientDeletion_ItemDate7) = ConvertToDate(txtPatientDeletionItemDate7.Text)
			DeletedRow(Field_PatientDeletion_ItemDate8) = ConvertToDate(txtPatientDeletionItemDate8.Text)
			DeletedRow(Field_PatientDeletion_ItemDate9) = ConvertToDate(txtPatientDeletionItemDate9.Text)
			DeletedRow(Field_PatientDeletion_ItemDate10) = ConvertToDate(txtPatientDeletionItemDate10.Text)
			DeletedRow(Field_PatientDeletion_ItemDate11) = ConvertToDate(txtPatientDeletionItemDate11.Text)
			DeletedRow(Field_PatientDeletion_ItemDate12) = ConvertToDate(txtPatientDeletionItemDate12.Text)

			DeletedRow.EndEdit()
			DeletedRow = Nothing

			If AuditString <> "" Then
				AuditString = AuditString & AUDIT_SubTitle & CreateUpdateAudit(DataSet_PatientDeletion, TableName_PatientDeletion, "")
				' AuditString is non-empty in this branch, so Len - 1 is at least 0.
				Dim EndString As String = AuditString.Substring((Len(AuditString) - 1), 1)

				' EndString holds one character, so this trim only matches if AUDIT_SubTitle is a
				' single character. It removes the trailing separator left when the second record
				' adds no audit text.
				If EndString = AUDIT_SubTitle Then
					AuditString = AuditString.Substring(0, (Len(AuditString) - 1))
				End If
			Else
				AuditString = CreateUpdateAudit(DataSet_PatientDeletion, TableName_PatientDeletion, "")
			End If

			' The second record is keyed by the same PatientID as the patient row.
			UpdateSQL = UpdateString(DataSet_PatientDeletion, TableName_PatientDeletion, Field_ID, PatientID)

			ResultString = Strings.Right(UpdateSQL, 4)
			' The transaction is rolled back with the "no changes" message only when both the
			' patient row and the second record are unchanged. If either one changed, the code
			' goes on to commit.
			If ResultString = NoChangesString And TransOK = False Then
				Trans.Rollback()
				Trans = Nothing
				Me.Cursor = Cursors.Default

				MsgBox(NoChangesMadeMsg, MsgBoxStyle.Information, NoChangesMadeTitle)
				Exit Sub
			Else
				If ResultString <> NoChangesString Then
					' The patient adaptor is reused here, with its update command pointed at the
					' second record's SQL.
					DataAdaptor_Patient.UpdateCommand = SQLConnection.CreateCommand
					DataAdaptor_Patient.UpdateCommand.CommandText = UpdateSQL
					DataAdaptor_Patient.UpdateCommand.Transaction = Trans
					Dim numRows1 As Integer = DataAdaptor_Patient.Update(DataSet_PatientDeletion, TableName_PatientDeletion)

				End If
			End If

			' Commit is reached only when at least one of the two records had changes.
			Trans.Commit()

		Catch MyException
			Trans.Rollback()

			Me.Cursor = Cursors.Default
			ConcurrencyError()

			'Close Connection
			SQLConnection.Close()
			Exit Sub
		Catch ex As Exception
			Trans.Rollback()

			Me.Cursor = Cursors.Default
			ShowMessage(Me, LabTitle_Update_Failed, ex.Message, True, "")

			SQLConnection.Close()
			Exit Sub
		End Try

		' This line is reached only after a successful commit. The journal and list refresh that
		' follow are outside the transaction, so a failure there does not undo the saved data.
		DataAdaptor_Patient.Dispose()
		DataSet_Patient.Dispose()
		DataSet_PatientDeletion.Dispose()

		' Let's end the journal 

		Journalling(doConnect, AuditString, PatientID)
		' end of journal

		' Now reset the lookups 
		FillComboBoxPatient()

		' The patient list is rebuilt with a placeholder entry with ID 0 at index 0, the same
		' layout the restored SelectedIndex assumes.
		cboPatient.Items.Clear()

		SavePatientID = 0
		Msg = LabTitle_Patients

		cboPatient.Items.Add(New ComboBoxItem(SavePatientID, Msg))

		FillPatientComboBox()
		FillComboBoxQuickClick()
		cboPatient.SelectedIndex = SelectedIndex
		SQLConnection.Close()

		Me.Cursor = Cursors.Default
		Me.Refresh()

		ShowStatus(StatusMsg_PatientSaved)

	End Sub


End Class
