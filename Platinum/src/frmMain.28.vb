Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ' The patient table PatientDirty compares the fields with, its columns, and the text of an empty
    ' date box.
    Private Const PATIENT_TABLE As String = "Patient"
    ''' <summary>
    ''' Compared with the raw Text of the masked date boxes and never trimmed. A box counts as empty
    ''' only when its text is exactly these characters, including the two leading spaces. Any other
    ''' text, even one differing only by trailing spaces, counts as entered.
    ''' </summary>
    Private Const EMPTY_DATE_MASK As String = "  /  /"
    ''' <summary>
    ''' The stored gender column. On screen it is matched against the single cboMale checkbox. That
    ''' means only two stored values can ever match: -1 for ticked and 0 for clear.
    ''' </summary>
    Private Const GENDER_FIELD As String = "Gender"
    ''' <summary>
    ''' The names from here down are column names in the row PatientDirty reads. If the table lacks
    ''' one of them, reading it throws ArgumentException, which the Catch at the end of PatientDirty
    ''' swallows. All columns are loaded before any comparison, so a missing column makes the
    ''' function return False.
    ''' </summary>
    Private Const PAT_SUFFIX As String = "Suffix"
    ''' <summary>
    ''' Name columns are compared with their boxes as exact text on the stored-record path.
    ''' MiddleName is paired with the txtMI box.
    ''' </summary>
    Private Const PAT_LAST_NAME As String = "LastName"
    Private Const PAT_FIRST_NAME As String = "FirstName"
    Private Const PAT_MIDDLE_NAME As String = "MiddleName"
    ''' <summary>
    ''' Address1 and Address2 are compared with the txtAddress1 and txtAddress2 boxes.
    ''' </summary>
    Private Const PAT_ADDRESS1 As String = "Address1"
    Private Const PAT_STATUS As String = "Status"
    Private Const PAT_TYPE As String = "Type"
    Private Const PAT_ADDRESS2 As String = "Address2"
    Private Const PAT_CITY As String = "City"
    Private Const PAT_STATE As String = "State"
    ''' <summary>
    ''' The zip column is matched against txtZIPCode with no reformatting. For example, "12345-6789"
    ''' stored and "123456789" entered count as a change.
    ''' </summary>
    Private Const PAT_ZIP_CODE As String = "ZipCode"
    Private Const PAT_HOME_PHONE As String = "HomePhone"
    Private Const PAT_WORK_PHONE As String = "WorkPhone"
    ''' <summary>
    ''' CellPhone is compared with the txtMobilePhone box, which is also the box the new-record path
    ''' tests for a mobile number.
    ''' </summary>
    Private Const PAT_CELL_PHONE As String = "CellPhone"
    Private Const PAT_EMAIL_ADDRESS As String = "Email"
    Private Const PAT_PREFIX As String = "Prefix"
    ''' <summary>
    ''' DateOfBirth is read as text and passed through DateOrNull before comparison, unlike the
    ''' plain text columns.
    ''' </summary>
    Private Const PAT_BIRTH_DATE As String = "DateOfBirth"
    Private Const PAT_NICKNAME As String = "Nickname"
    ''' <summary>
    ''' SSN and GuarantorSSN are the only columns passed through clsSecurity.DecryptString before
    ''' they are compared.
    ''' </summary>
    Private Const SS_NUMBER As String = "SSN"
    Private Const EMPLOYER_NAME As String = "EmployerName"
    Private Const PAT_OCCUPATION As String = "Occupation"
    Private Const EMPLOYER_ADDRESS1 As String = "EmployerAddress1"
    Private Const EMPLOYER_ADDRESS2 As String = "EmployerAddress2"
    Private Const EMPLOYER_PHONE As String = "EmployerPhone"
    Private Const EMPLOYER_FAX As String = "EmployerFax"
    ''' <summary>
    ''' Race, MaritalStatus, GuarantorRelationship and GuarantorGender are compared with the
    ''' selected combo item's Item_Value as text, not with what the combo displays.
    ''' </summary>
    Private Const RACE As String = "Race"
    Private Const MARITAL_STATUS As String = "MaritalStatus"
    ''' <summary>
    ''' The guarantor columns follow the same kinds of rule as the patient's own: exact text, one
    ''' date, one decrypted number and two combo values.
    ''' </summary>
    Private Const GUAR_LAST_NAME As String = "GuarantorLastName"
    Private Const GUAR_FIRST_NAME As String = "GuarantorFirstName"
    Private Const GUAR_MIDDLE_NAME As String = "GuarantorMiddleName"
    Private Const GUAR_ADDRESS1 As String = "GuarantorAddress1"
    Private Const GUAR_ADDRESS2 As String = "GuarantorAddress2"
    Private Const GUAR_CITY As String = "GuarantorCity"
    Private Const GUAR_ZIP_CODE As String = "GuarantorZipCode"
    Private Const GUAR_PHONE As String = "GuarantorPhone"
    Private Const GUAR_STATE As String = "GuarantorState"
    Private Const GUAR_CELL_PHONE As String = "GuarantorCellPhone"
    Private Const GUAR_EMAIL_ADDRESS As String = "GuarantorEmail"
    Private Const GUAR_BIRTH_DATE As String = "GuarantorBirthDate"
    Private Const GUAR_SS_NUMBER As String = "GuarantorSSN"
    Private Const GUAR_EMPLOYER As String = "GuarantorEmployer"
    Private Const GUAR_OCCUPATION As String = "GuarantorOccupation"
    Private Const GUAR_RELATIONSHIP As String = "GuarantorRelationship"
    Private Const GUAR_GENDER As String = "GuarantorGender"
    ''' <summary>
    ''' The emergency contact, referral, physician and comments columns are all exact-text
    ''' comparisons.
    ''' </summary>
    Private Const EMERGENCY_LAST As String = "EmergencyLastName"
    Private Const EMERGENCY_FIRST As String = "EmergencyFirstName"
    Private Const EMERGENCY_PHONE As String = "EmergencyPhone"
    Private Const EMERGENCY_CELL_PHONE As String = "EmergencyCellPhone"
    Private Const REFERRED_BY As String = "ReferredBy"
    Private Const PRIMARY_PHYSICIAN As String = "PrimaryPhysician"
    Private Const COMMENTS As String = "Comments"
    ''' <summary>
    ''' There are twenty medication columns, each paired with the txtMedication box of the same
    ''' number. Adding another slot needs a constant, a load and a compare here, plus a test on the
    ''' new-record path.
    ''' </summary>
    Private Const MEDICATION_1 As String = "Medication1"
    Private Const MEDICATION_2 As String = "Medication2"
    Private Const MEDICATION_3 As String = "Medication3"
    Private Const MEDICATION_4 As String = "Medication4"
    Private Const MEDICATION_5 As String = "Medication5"
    Private Const MEDICATION_6 As String = "Medication6"
    Private Const MEDICATION_7 As String = "Medication7"
    Private Const MEDICATION_8 As String = "Medication8"
    Private Const MEDICATION_9 As String = "Medication9"
    Private Const MEDICATION_10 As String = "Medication10"
    Private Const MEDICATION_11 As String = "Medication11"
    Private Const MEDICATION_12 As String = "Medication12"
    Private Const MEDICATION_13 As String = "Medication13"
    Private Const MEDICATION_14 As String = "Medication14"
    Private Const MEDICATION_15 As String = "Medication15"
    Private Const MEDICATION_16 As String = "Medication16"
    Private Const MEDICATION_17 As String = "Medication17"
    Private Const MEDICATION_18 As String = "Medication18"
    Private Const MEDICATION_19 As String = "Medication19"
    Private Const MEDICATION_20 As String = "Medication20"
    ''' <summary>
    ''' Pharmacy name and phone are plain exact-text comparisons.
    ''' </summary>
    Private Const PHARMACY_NAME As String = "PharmacyName"
    Private Const PHARMACY_PHONE As String = "PharmacyPhone"
    ''' <summary>
    ''' There are twelve consent flags, each read with CInt. Each must be a non-null number, and
    ''' only -1 or 0 can ever match a checkbox.
    ''' </summary>
    Private Const CONSENT_1 As String = "Consent1"
    Private Const CONSENT_2 As String = "Consent2"
    Private Const CONSENT_3 As String = "Consent3"
    Private Const CONSENT_4 As String = "Consent4"
    Private Const CONSENT_5 As String = "Consent5"
    Private Const CONSENT_6 As String = "Consent6"
    Private Const CONSENT_7 As String = "Consent7"
    Private Const CONSENT_8 As String = "Consent8"
    Private Const CONSENT_9 As String = "Consent9"
    Private Const CONSENT_10 As String = "Consent10"
    Private Const CONSENT_11 As String = "Consent11"
    Private Const CONSENT_12 As String = "Consent12"
    ''' <summary>
    ''' There are seven allergy columns, each compared as exact text with the allergy box of the
    ''' same number.
    ''' </summary>
    Private Const ALLERGY_1 As String = "Allergy1"
    Private Const ALLERGY_2 As String = "Allergy2"
    Private Const ALLERGY_3 As String = "Allergy3"
    Private Const ALLERGY_4 As String = "Allergy4"
    Private Const ALLERGY_5 As String = "Allergy5"
    Private Const ALLERGY_6 As String = "Allergy6"
    Private Const ALLERGY_7 As String = "Allergy7"
    ''' <summary>
    ''' There are twelve consent dates, each paired with the txtConsentDate box of the same number.
    ''' Each is compared through DateOrNull under the same four cases as the birth date.
    ''' </summary>
    Private Const CONSENT_DATE_1 As String = "ConsentDate1"
    Private Const CONSENT_DATE_2 As String = "ConsentDate2"
    Private Const CONSENT_DATE_3 As String = "ConsentDate3"
    Private Const CONSENT_DATE_4 As String = "ConsentDate4"
    Private Const CONSENT_DATE_5 As String = "ConsentDate5"
    Private Const CONSENT_DATE_6 As String = "ConsentDate6"
    Private Const CONSENT_DATE_7 As String = "ConsentDate7"
    Private Const CONSENT_DATE_8 As String = "ConsentDate8"
    Private Const CONSENT_DATE_9 As String = "ConsentDate9"
    Private Const CONSENT_DATE_10 As String = "ConsentDate10"
    Private Const CONSENT_DATE_11 As String = "ConsentDate11"
    Private Const CONSENT_DATE_12 As String = "ConsentDate12"

    ' The user-defined fields' layout saved in form_details is put back when the window opens.
    Private Sub frmMain_LoadFormLayout(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Runs on the form's Load event, so the saved layout is applied before the form is first
        ' shown. The user-defined tab is restored first, then the general tab.
        LoadFormLayout(Me, tabUserDefined)
        LoadFormLayout(Me, tabPatientGeneral)
    End Sub

    ' Add Control: the first hidden user-defined field of the kind picked (with its caption) is
    ' shown again, and its row in form_details kept.
    Private Sub btnAddControl_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAddControl.Click
        ' The order of these prefixes must match the order of the items in cboControlType. The
        ' selected index picks the prefix here and the caption prefix below. An index of 5 or more
        ' has no entry and throws IndexOutOfRangeException.
        Dim kinds() As String = {"txtUD", "dteUD", "txtPhUD", "ckUD", "txtBigUD"}
        ' An index of -1 means nothing is picked in the combo, so the click does nothing.
        If cboControlType.SelectedIndex < 0 Then Exit Sub
        ' The anchored pattern needs the prefix followed only by digits. For example, "^txtUD\d+$"
        ' matches "txtUD7" but not "txtBigUD7" or "txtPhUD7". Only controls placed directly on
        ' tabUserDefined are searched. First means first in Controls collection order, not lowest
        ' number, so txtUD10 can be chosen before txtUD2.
        Dim field = tabUserDefined.Controls.Cast(Of Control).FirstOrDefault(Function(c) Not c.Visible AndAlso
            System.Text.RegularExpressions.Regex.IsMatch(c.Name, "^" & kinds(cboControlType.SelectedIndex) & "\d+$"))
        ' When every field of the chosen kind is already visible, there is nothing to add and the
        ' click ends without saving anything.
        If field Is Nothing Then Exit Sub
        ' The field is made visible before SaveControlLayout is called, so that call sees a field
        ' that is already shown.
        field.Visible = True
        SaveControlLayout(Me, field, field.Text)
        ' The caption prefixes are in the same order as kinds. The checkbox kind has an empty
        ' prefix, so its caption name is just the number: "ckUD4" gives "4". A caption is then
        ' shown only if a control has that bare name.
        Dim captions() As String = {"lblUD", "lblDate", "LblPh", "", "lblBigUD"}
        ' The number is cut from the field's name after the kind prefix. For example, "dteUD3"
        ' minus "dteUD" leaves "3", giving "lblDate3"; "txtPhUD12" gives "LblPh12".
        Dim captionName = captions(cboControlType.SelectedIndex) & field.Name.Substring(kinds(cboControlType.SelectedIndex).Length)
        ' The search covers tabUserDefined's direct children, hidden or not. No match leaves the
        ' caption step out.
        Dim caption = tabUserDefined.Controls.Cast(Of Control).FirstOrDefault(Function(c) c.Name = captionName)
        ' A missing caption is not an error. Only the field itself has then been shown and saved.
        If caption IsNot Nothing Then
            caption.Visible = True
            ' The caption is saved the same way as the field, so its state is stored alongside the
            ' field's.
            SaveControlLayout(Me, caption, caption.Text)
        End If
    End Sub

    ' Patient > User Defined: the user-defined fields' tab, or the insurance (extended) tab.
    Private Sub mnuUserDefined_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuUserDefinedTab.ItemClick, mnuUserDefinedInsurance.ItemClick
        ' If validation fails, the selected tab stays as it is and nothing else happens.
        If ValidatePatient() = False Then Exit Sub
        ' Only the two handled menu items reach here. Any item other than mnuUserDefinedTab,
        ' including the insurance item, selects tabPatientExtended.
        tabPatientInformation.SelectedTab = If(e.Item Is mnuUserDefinedTab, tabUserDefined, tabPatientExtended)
    End Sub

    ''' <summary>
    ''' Returns True when any field on screen differs from the first row of dsPatient's
    ''' PATIENT_TABLE. With no such row, it returns True when anything has been entered. Only row 0
    ''' is read; any other rows in the table play no part.
    ''' </summary>
    Public Function PatientDirty() As Boolean
        ' Set from row 0 of the patient table. The first Try uses it only to test that the row
        ' exists, and the second Try reads it again.
        Dim dRow As DataRow

        ' Gender and the twelve consent flags are held as integers so they can be matched against
        ' CInt of a checkbox state.
        Dim intGender As Integer
        Dim intConsent1 As Integer
        Dim intConsent2 As Integer
        Dim intConsent3 As Integer
        Dim intConsent4 As Integer
        Dim intConsent5 As Integer
        Dim intConsent6 As Integer
        Dim intConsent7 As Integer
        Dim intConsent8 As Integer
        Dim intConsent9 As Integer
        Dim intConsent10 As Integer
        Dim intConsent11 As Integer
        Dim intConsent12 As Integer

        ' Stored text values, one per compared column. Each is filled with "" & column, so none of
        ' them is ever Nothing when compared.
        Dim strSuffix As String
        Dim strLastName As String
        Dim strFirstName As String
        Dim strMiddleName As String
        Dim strAddress1 As String
        Dim strStatus As String
        Dim strType As String
        Dim strAddress2 As String
        Dim strCity As String
        Dim strState As String
        Dim strZIPCode As String
        Dim strHomePhone As String
        Dim strWorkPhone As String
        Dim strCellPhone As String
        Dim strEmail As String
        Dim strPrefix As String
        Dim strBirthDate As String
        Dim strNickname As String
        Dim strSSN As String
        Dim strEmployer As String
        Dim strOccupation As String
        Dim strEmployerAddress1 As String
        Dim strEmployerAddress2 As String
        Dim strEmployerPhone As String
        Dim strEmployerFAX As String
        Dim strRace As String
        Dim strMaritalStatus As String
        Dim strGuarLastName As String
        Dim strGuarFirstName As String
        Dim strGuarMiddleName As String
        Dim strGuarAddress1 As String
        Dim strGuarAddress2 As String
        Dim strGuarCity As String
        Dim strGuarZIPCode As String
        Dim strGuarPhone As String
        Dim strGuarState As String
        Dim strGuarCellPhone As String
        Dim strGuarEmail As String
        Dim strGuarBirthDate As String
        Dim strGuarSSN As String
        Dim strGuarEmployer As String
        Dim strGuarOccupation As String
        Dim strGuarRelationship As String
        Dim strGuarGender As String
        Dim strEmergencyLastName As String
        Dim strEmergencyFirstName As String
        Dim strEmergencyPhone As String
        Dim strEmergencyCellPhone As String
        Dim strReferredBy As String
        Dim strPrimaryPhysician As String
        Dim strComments As String
        Dim strMedication1 As String
        Dim strMedication2 As String
        Dim strMedication3 As String
        Dim strMedication4 As String
        Dim strMedication5 As String
        Dim strMedication6 As String
        Dim strMedication7 As String
        Dim strMedication8 As String
        Dim strMedication9 As String
        Dim strMedication10 As String
        Dim strMedication11 As String
        Dim strMedication12 As String
        Dim strMedication13 As String
        Dim strMedication14 As String
        Dim strMedication15 As String
        Dim strMedication16 As String
        Dim strMedication17 As String
        Dim strMedication18 As String
        Dim strMedication19 As String
        Dim strMedication20 As String
        Dim strPharmacyName As String
        Dim strPharmacyPhone As String
        Dim strAllergy1 As String
        Dim strAllergy2 As String
        Dim strAllergy3 As String
        Dim strAllergy4 As String
        Dim strAllergy5 As String
        Dim strAllergy6 As String
        Dim strAllergy7 As String
        Dim strConsentDate1 As String
        Dim strConsentDate2 As String
        Dim strConsentDate3 As String
        Dim strConsentDate4 As String
        Dim strConsentDate5 As String
        Dim strConsentDate6 As String
        Dim strConsentDate7 As String
        Dim strConsentDate8 As String
        Dim strConsentDate9 As String
        Dim strConsentDate10 As String
        Dim strConsentDate11 As String
        Dim strConsentDate12 As String

        ' Each check below can only set the result to True and none sets it back to False. The
        ' result is therefore true if any check fires, and the order of the checks does not change
        ' it.
        PatientDirty = False       'default

        ' The first Try only probes for row 0. It chooses between the new-record path in its Catch
        ' and the stored-record path that follows.
        Try
            ' A bare Catch means any failure reaching the first row counts as having no stored
            ' record. That includes an empty table as well as a missing table or data set.
            dRow = dsPatient.Tables(PATIENT_TABLE).Rows(0)
        Catch
            'No stored record: anything entered counts as a change
            If Trim(txtLastName.Text) <> "" Then
                ' Setting the result does not leave the function. All the remaining checks still
                ' run, and they cannot change a True back.
                PatientDirty = True
            End If
            ' Like the last-name test above, Trim means a box holding only spaces counts as empty
            ' on this path. The stored-record comparison does not trim.
            If Trim(txtFirstName.Text) <> "" Then
                PatientDirty = True
            End If
            ' txtMI is tested here as entered text. On the stored path it is compared with the
            ' MiddleName column.
            If Trim(txtMI.Text) <> "" Then
                PatientDirty = True
            End If
            ' Both address boxes are tested separately, so text in either one alone is enough.
            If Trim(txtAddress1.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtAddress2.Text) <> "" Then
                PatientDirty = True
            End If
            ' Age and account number are tested only here. The comparison against a stored record
            ' does not read them, so editing them on a loaded record does not by itself make it
            ' dirty.
            If Trim(txtAge.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtAccountNumber.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtCity.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtState.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtZIPCode.Text) <> "" Then
                PatientDirty = True
            End If
            ' Because of Trim, a phone box counts as entered for any non-blank text, even a lone
            ' separator such as "-".
            If Trim(txtHomePhone.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtWorkPhone.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtMobilePhone.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtEmail.Text) <> "" Then
                PatientDirty = True
            End If
            ' Prefix and suffix boxes are tested like names: any non-blank text counts.
            If Trim(txtPrefix.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtSuffix.Text) <> "" Then
                PatientDirty = True
            End If
            ' A date box counts as empty only when its text equals EMPTY_DATE_MASK exactly, with
            ' no Trim applied. Any other text, even partly typed, counts as entered.
            If txtDOB.Text <> EMPTY_DATE_MASK Then
                ' For example, "01/  /" differs from the mask and counts as entered, though it
                ' holds only part of a date.
                PatientDirty = True
            End If
            If Trim(txtNickname.Text) <> "" Then
                PatientDirty = True
            End If
            ' The number box is tested as typed text; nothing is decrypted on this path because
            ' there is no stored value.
            If Trim(txtSSN.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtEmployer.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtOccupation.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtEmployerAddress1.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtEmployerAddress2.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtEmployerPhone.Text) <> "" Then
                PatientDirty = True
            End If
            ' The fax box is txtEmployerFAXPhone, the same box the stored path compares with the
            ' EmployerFax column.
            If Trim(txtEmployerFAXPhone.Text) <> "" Then
                PatientDirty = True
            End If
            ' Without a stored record, the combo's visible Text is tested. With one, the selected
            ' item's Item_Value is compared instead. A combo showing text with no matching
            ' item behaves differently on the two paths.
            If Trim(cboRace.Text) <> "" Then
                PatientDirty = True
            End If
            ' Marital status is tested by the combo's visible text here too, so any text shown in
            ' it makes a new record dirty.
            If Trim(cboMaritalStatus.Text) <> "" Then
                PatientDirty = True
            End If
            ' Every guarantor text box follows the same non-blank rule as the patient's boxes.
            If Trim(txtGuarantorLastName.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtGuarantorFirstName.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtGuarantorMiddleName.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtGuarantorAddress1.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtGuarantorAddress2.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtGuarantorCity.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtGuarantorState.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtGuarantorZIPCode.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtGuarantorPhone.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtGuarantorCellPhone.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtGuarantorEmail.Text) <> "" Then
                PatientDirty = True
            End If
            ' The guarantor birth date uses the same untrimmed mask test as the patient's, so a
            ' partly typed date counts as entered.
            If txtGuarantorBirthDate.Text <> EMPTY_DATE_MASK Then
                PatientDirty = True
            End If
            If Trim(txtGuarantorSSN.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtGuarantorEmployer.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtGuarantorOccupation.Text) <> "" Then
                PatientDirty = True
            End If
            ' Relationship and gender combos on the guarantor are tested by visible text, not by
            ' selected item.
            If Trim(cboGuarantorRelationship.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(cboGuarantorGender.Text) <> "" Then
                PatientDirty = True
            End If
            ' The emergency contact boxes follow the same non-blank rule.
            If Trim(txtEmergencyLastName.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtEmergencyFirstName.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtEmergencyPhone.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtEmergencyCellPhone.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtReferredBy.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtPrimaryPhysician.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtComments.Text) <> "" Then
                PatientDirty = True
            End If
            ' Any one of the twenty medication boxes holding text makes a new record dirty.
            If Trim(txtMedication1.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtMedication2.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtMedication3.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtMedication4.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtMedication5.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtMedication6.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtMedication7.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtMedication8.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtMedication9.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtMedication10.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtMedication11.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtMedication12.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtMedication13.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtMedication14.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtMedication15.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtMedication16.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtMedication17.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtMedication18.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtMedication19.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtMedication20.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtPharmacyName.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtPharmacyPhone.Text) <> "" Then
                PatientDirty = True
            End If
            ' The seven allergy boxes follow the same non-blank rule.
            If Trim(txtAllergy1.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtAllergy2.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtAllergy3.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtAllergy4.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtAllergy5.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtAllergy6.Text) <> "" Then
                PatientDirty = True
            End If
            If Trim(txtAllergy7.Text) <> "" Then
                PatientDirty = True
            End If
            ' Each of the twelve consent date boxes is compared with the mask without Trim.
            If txtConsentDate1.Text <> EMPTY_DATE_MASK Then
                PatientDirty = True
            End If
            If txtConsentDate2.Text <> EMPTY_DATE_MASK Then
                PatientDirty = True
            End If
            If txtConsentDate3.Text <> EMPTY_DATE_MASK Then
                PatientDirty = True
            End If
            If txtConsentDate4.Text <> EMPTY_DATE_MASK Then
                PatientDirty = True
            End If
            If txtConsentDate5.Text <> EMPTY_DATE_MASK Then
                PatientDirty = True
            End If
            If txtConsentDate6.Text <> EMPTY_DATE_MASK Then
                PatientDirty = True
            End If
            If txtConsentDate7.Text <> EMPTY_DATE_MASK Then
                PatientDirty = True
            End If
            If txtConsentDate8.Text <> EMPTY_DATE_MASK Then
                PatientDirty = True
            End If
            If txtConsentDate9.Text <> EMPTY_DATE_MASK Then
                PatientDirty = True
            End If
            If txtConsentDate10.Text <> EMPTY_DATE_MASK Then
                PatientDirty = True
            End If
            If txtConsentDate11.Text <> EMPTY_DATE_MASK Then
                PatientDirty = True
            End If
            If txtConsentDate12.Text <> EMPTY_DATE_MASK Then
                PatientDirty = True
            End If

            ' Only the ticked state counts here. A clear cboMale is the new-record default and
            ' adds nothing.
            If cboMale.Checked Then
                PatientDirty = True
            End If
            ' Or evaluates all four Checked values. Reading Checked has no side effects, so the
            ' outcome is simply whether any of the four is ticked.
            If chkConsent1.Checked Or chkConsent2.Checked Or chkConsent3.Checked Or chkConsent4.Checked Then
                PatientDirty = True
            End If
            If chkConsent5.Checked Or chkConsent6.Checked Or chkConsent7.Checked Or chkConsent8.Checked Then
                PatientDirty = True
            End If
            ' Together, the three consent tests cover all twelve boxes; any one ticked makes a new
            ' record dirty.
            If chkConsent9.Checked Or chkConsent10.Checked Or chkConsent11.Checked Or chkConsent12.Checked Then
                PatientDirty = True
            End If

            ' Return the new-record result here, because everything below reads a stored row.
            ' Gender and the consent checkboxes are read above, so a new record where only boxes
            ' are ticked returns True.
            Exit Function
        End Try

        ' This Try ends with an empty Catch, so any exception inside it stops the checks and the
        ' function returns PatientDirty as it stands. Every load, including each CInt and
        ' DecryptString call, runs before the first comparison, so a failure while loading returns
        ' False. A failure during a later comparison, such as a combo cast, keeps any True already
        ' set.
        Try
            ' Gender, loaded just below, follows the same rule as the consent flags.
            ' CInt(cboMale.Checked) is -1 when checked and 0 when not, so the stored gender must
            ' be -1 or 0 to match. A null gender column makes CInt throw before any field is
            ' compared.
            dRow = dsPatient.Tables(PATIENT_TABLE).Rows(0)

            'Load the stored values
            intGender = CInt(dRow(GENDER_FIELD))
            ' Concatenating with "" turns a null column into "", so a null column and an empty box
            ' compare equal. Without it, a DBNull value could not be compared as a string.
            strSuffix = "" & dRow(PAT_SUFFIX)
            ' Strings loaded from here onward are compared later as exact text; neither side is
            ' trimmed.
            strLastName = "" & dRow(PAT_LAST_NAME)
            strFirstName = "" & dRow(PAT_FIRST_NAME)
            strMiddleName = "" & dRow(PAT_MIDDLE_NAME)
            strAddress1 = "" & dRow(PAT_ADDRESS1)
            strStatus = "" & dRow(PAT_STATUS)
            strType = "" & dRow(PAT_TYPE)
            strAddress2 = "" & dRow(PAT_ADDRESS2)
            strCity = "" & dRow(PAT_CITY)
            strState = "" & dRow(PAT_STATE)
            strZIPCode = "" & dRow(PAT_ZIP_CODE)
            strHomePhone = "" & dRow(PAT_HOME_PHONE)
            strWorkPhone = "" & dRow(PAT_WORK_PHONE)
            strCellPhone = "" & dRow(PAT_CELL_PHONE)
            strEmail = "" & dRow(PAT_EMAIL_ADDRESS)
            strPrefix = "" & dRow(PAT_PREFIX)
            ' The stored birth date is kept as text here. The date comparison below passes it
            ' through DateOrNull rather than comparing it to the box text directly.
            strBirthDate = "" & dRow(PAT_BIRTH_DATE)
            strNickname = "" & dRow(PAT_NICKNAME)
            ' Loaded like the other text columns first, then decrypted only when non-empty.
            strSSN = "" & dRow(SS_NUMBER)
            ' The stored number is ciphertext and the box holds plain text, so it must be
            ' decrypted before the comparison below. Otherwise every record with a stored number
            ' would always look changed. An empty column is left as "" and is not passed to
            ' DecryptString, so it matches an empty box.
            If strSSN <> "" Then
                ' If DecryptString throws, control goes to the Catch at the end. No comparison has
                ' run yet, so the function returns False.
                strSSN = clsSecurity.DecryptString(strSSN, gEncryptionKey)
            End If
            strEmployer = "" & dRow(EMPLOYER_NAME)
            strOccupation = "" & dRow(PAT_OCCUPATION)
            strEmployerAddress1 = "" & dRow(EMPLOYER_ADDRESS1)
            strEmployerAddress2 = "" & dRow(EMPLOYER_ADDRESS2)
            strEmployerPhone = "" & dRow(EMPLOYER_PHONE)
            strEmployerFAX = "" & dRow(EMPLOYER_FAX)
            ' The race column is expected to hold the selected combo item's value written as text,
            ' since that is what it is compared with below.
            strRace = "" & dRow(RACE)
            strMaritalStatus = "" & dRow(MARITAL_STATUS)
            strGuarLastName = "" & dRow(GUAR_LAST_NAME)
            strGuarFirstName = "" & dRow(GUAR_FIRST_NAME)
            strGuarMiddleName = "" & dRow(GUAR_MIDDLE_NAME)
            strGuarAddress1 = "" & dRow(GUAR_ADDRESS1)
            strGuarAddress2 = "" & dRow(GUAR_ADDRESS2)
            strGuarCity = "" & dRow(GUAR_CITY)
            strGuarZIPCode = "" & dRow(GUAR_ZIP_CODE)
            strGuarPhone = "" & dRow(GUAR_PHONE)
            strGuarState = "" & dRow(GUAR_STATE)
            strGuarCellPhone = "" & dRow(GUAR_CELL_PHONE)
            strGuarEmail = "" & dRow(GUAR_EMAIL_ADDRESS)
            ' Kept as text like the patient's birth date and interpreted only through DateOrNull
            ' in the comparison.
            strGuarBirthDate = "" & dRow(GUAR_BIRTH_DATE)
            strGuarSSN = "" & dRow(GUAR_SS_NUMBER)
            ' Same as the patient's number: decrypt only a non-empty value, so that the later
            ' comparison is plain text against plain text.
            If strGuarSSN <> "" Then
                ' A throw here also reaches the final Catch before any comparison, so the result
                ' is False.
                strGuarSSN = clsSecurity.DecryptString(strGuarSSN, gEncryptionKey)
            End If
            strGuarEmployer = "" & dRow(GUAR_EMPLOYER)
            strGuarOccupation = "" & dRow(GUAR_OCCUPATION)
            strGuarRelationship = "" & dRow(GUAR_RELATIONSHIP)
            ' Guarantor gender is a text column compared with a combo value. The patient's own
            ' gender is an integer compared with a checkbox.
            strGuarGender = "" & dRow(GUAR_GENDER)
            strEmergencyLastName = "" & dRow(EMERGENCY_LAST)
            strEmergencyFirstName = "" & dRow(EMERGENCY_FIRST)
            strEmergencyPhone = "" & dRow(EMERGENCY_PHONE)
            strEmergencyCellPhone = "" & dRow(EMERGENCY_CELL_PHONE)
            strReferredBy = "" & dRow(REFERRED_BY)
            strPrimaryPhysician = "" & dRow(PRIMARY_PHYSICIAN)
            ' Comments are compared exactly, so two texts differing only in line endings or
            ' spacing count as a change.
            strComments = "" & dRow(COMMENTS)
            ' Each medication is loaded into its own slot variable; slots are never compared
            ' across numbers.
            strMedication1 = "" & dRow(MEDICATION_1)
            strMedication2 = "" & dRow(MEDICATION_2)
            strMedication3 = "" & dRow(MEDICATION_3)
            strMedication4 = "" & dRow(MEDICATION_4)
            strMedication5 = "" & dRow(MEDICATION_5)
            strMedication6 = "" & dRow(MEDICATION_6)
            strMedication7 = "" & dRow(MEDICATION_7)
            strMedication8 = "" & dRow(MEDICATION_8)
            strMedication9 = "" & dRow(MEDICATION_9)
            strMedication10 = "" & dRow(MEDICATION_10)
            strMedication11 = "" & dRow(MEDICATION_11)
            strMedication12 = "" & dRow(MEDICATION_12)
            strMedication13 = "" & dRow(MEDICATION_13)
            strMedication14 = "" & dRow(MEDICATION_14)
            strMedication15 = "" & dRow(MEDICATION_15)
            strMedication16 = "" & dRow(MEDICATION_16)
            strMedication17 = "" & dRow(MEDICATION_17)
            strMedication18 = "" & dRow(MEDICATION_18)
            strMedication19 = "" & dRow(MEDICATION_19)
            strMedication20 = "" & dRow(MEDICATION_20)
            strPharmacyName = "" & dRow(PHARMACY_NAME)
            strPharmacyPhone = "" & dRow(PHARMACY_PHONE)
            ' CInt of a Boolean gives -1 for True and 0 for False. So a stored consent flag
            ' matches a checked box only when it holds -1, and an unchecked box only when it holds
            ' 0. For example, a stored 1 with the box checked compares 1 against -1 and counts as
            ' a change. CInt of a null column throws InvalidCastException, so each of these twelve
            ' columns must hold a number.
            intConsent1 = CInt(dRow(CONSENT_1))
            intConsent2 = CInt(dRow(CONSENT_2))
            intConsent3 = CInt(dRow(CONSENT_3))
            intConsent4 = CInt(dRow(CONSENT_4))
            intConsent5 = CInt(dRow(CONSENT_5))
            intConsent6 = CInt(dRow(CONSENT_6))
            intConsent7 = CInt(dRow(CONSENT_7))
            ' For example, a null Consent7 throws here, after Consent1 to Consent6 loaded but
            ' before any comparison. The function then returns False even when other fields have
            ' changed.
            intConsent8 = CInt(dRow(CONSENT_8))
            intConsent9 = CInt(dRow(CONSENT_9))
            intConsent10 = CInt(dRow(CONSENT_10))
            intConsent11 = CInt(dRow(CONSENT_11))
            intConsent12 = CInt(dRow(CONSENT_12))
            ' Allergies are loaded after the consent flags, so a failed consent conversion also
            ' leaves them unread.
            strAllergy1 = "" & dRow(ALLERGY_1)
            strAllergy2 = "" & dRow(ALLERGY_2)
            strAllergy3 = "" & dRow(ALLERGY_3)
            strAllergy4 = "" & dRow(ALLERGY_4)
            strAllergy5 = "" & dRow(ALLERGY_5)
            strAllergy6 = "" & dRow(ALLERGY_6)
            strAllergy7 = "" & dRow(ALLERGY_7)
            ' The consent dates are loaded as text through "" & so that a null column becomes "".
            ' DateOrNull then decides whether that text counts as a stored date.
            strConsentDate1 = "" & dRow(CONSENT_DATE_1)
            ' The remaining consent dates load the same way; each is used only by its own date
            ' block below.
            strConsentDate2 = "" & dRow(CONSENT_DATE_2)
            strConsentDate3 = "" & dRow(CONSENT_DATE_3)
            strConsentDate4 = "" & dRow(CONSENT_DATE_4)
            strConsentDate5 = "" & dRow(CONSENT_DATE_5)
            strConsentDate6 = "" & dRow(CONSENT_DATE_6)
            strConsentDate7 = "" & dRow(CONSENT_DATE_7)
            strConsentDate8 = "" & dRow(CONSENT_DATE_8)
            strConsentDate9 = "" & dRow(CONSENT_DATE_9)
            strConsentDate10 = "" & dRow(CONSENT_DATE_10)
            strConsentDate11 = "" & dRow(CONSENT_DATE_11)
            strConsentDate12 = "" & dRow(CONSENT_DATE_12)

            'Compare against the screen
            If intGender <> CInt(cboMale.Checked) Then
                ' For example, a stored 0 with cboMale clear gives 0 = 0 and no change. A stored 0
                ' with it ticked gives 0 against -1 and a change.
                PatientDirty = True
            End If
            ' Unlike the new-record path, text here is compared exactly with no Trim. A stored
            ' "Smith" against a box holding "Smith " counts as a change.
            If strSuffix <> "" & txtSuffix.Text Then
                PatientDirty = True
            End If
            ' This uses the same last-name box as the new-record path, but here leading or
            ' trailing spaces count as a difference.
            If strLastName <> "" & txtLastName.Text Then
                PatientDirty = True
            End If
            If strFirstName <> "" & txtFirstName.Text Then
                PatientDirty = True
            End If
            ' MiddleName is compared with the txtMI box.
            If strMiddleName <> "" & txtMI.Text Then
                PatientDirty = True
            End If
            If strAddress1 <> "" & txtAddress1.Text Then
                PatientDirty = True
            End If
            If strAddress2 <> "" & txtAddress2.Text Then
                PatientDirty = True
            End If
            If strCity <> "" & txtCity.Text Then
                PatientDirty = True
            End If
            If strState <> "" & txtState.Text Then
                PatientDirty = True
            End If
            ' Zip text must match exactly, with the same separators and spacing as stored.
            If strZIPCode <> "" & txtZIPCode.Text Then
                PatientDirty = True
            End If
            If strHomePhone <> "" & txtHomePhone.Text Then
                PatientDirty = True
            End If
            If strWorkPhone <> "" & txtWorkPhone.Text Then
                PatientDirty = True
            End If
            ' The CellPhone column is compared with txtMobilePhone.
            If strCellPhone <> "" & txtMobilePhone.Text Then
                PatientDirty = True
            End If
            If strEmail <> "" & txtEmail.Text Then
                PatientDirty = True
            End If
            If strPrefix <> "" & txtPrefix.Text Then
                PatientDirty = True
            End If
            ' There are four cases for a date. If the screen is filled and the stored date is
            ' usable, the two are compared after DateOrNull rather than as raw text. If the
            ' screen is filled and the stored value gives DBNull, that counts as a change. If the
            ' screen is empty and a stored date is present, that is a change. If both are empty,
            ' there is no change. A stored value counts as absent whenever DateOrNull returns
            ' DBNull for it, not only when the column is null.
            If txtDOB.Text <> EMPTY_DATE_MASK Then
                ' DateOrNull runs on the stored text twice, once for the null test and once for
                ' the comparison.
                If Not IsDBNull(DateOrNull(strBirthDate)) Then
                    ' The comparison uses DateOrNull's results, so stored text and box text
                    ' written differently still match when both give the same value.
                    If DateOrNull(strBirthDate) <> DateOrNull(txtDOB.Text) Then
                        PatientDirty = True
                    End If
                Else
                    ' A filled box against a stored value that DateOrNull does not turn into a
                    ' date always counts as a change.
                    PatientDirty = True
                End If
            Else
                ' For example, clearing a stored birth date back to the mask counts as a change.
                If Not IsDBNull(DateOrNull(strBirthDate)) Then
                    PatientDirty = True
                End If
            End If
            ' Nickname is an exact-text comparison.
            If strNickname <> "" & txtNickname.Text Then
                PatientDirty = True
            End If
            ' Both sides are plain text: the stored number was decrypted above. The match is
            ' exact, so a difference in punctuation or spacing between the stored value and the
            ' box counts as a change.
            If strSSN <> "" & txtSSN.Text Then
                PatientDirty = True
            End If
            ' The employer fields are exact-text comparisons against their boxes.
            If strEmployer <> "" & txtEmployer.Text Then
                PatientDirty = True
            End If
            If strOccupation <> "" & txtOccupation.Text Then
                PatientDirty = True
            End If
            If strEmployerAddress1 <> "" & txtEmployerAddress1.Text Then
                PatientDirty = True
            End If
            If strEmployerAddress2 <> "" & txtEmployerAddress2.Text Then
                PatientDirty = True
            End If
            If strEmployerPhone <> "" & txtEmployerPhone.Text Then
                PatientDirty = True
            End If
            ' The EmployerFax column is compared with txtEmployerFAXPhone.
            If strEmployerFAX <> "" & txtEmployerFAXPhone.Text Then
                PatientDirty = True
            End If
            ' An empty stored value is a change only when the selected item's Item_Value is
            ' greater than 0, so items with 0 or less stand for no choice. A filled stored value
            ' is compared as text with CStr of Item_Value. For example, a stored "3" against
            ' item data 3 gives "3" = "3" and no change, while a stored "03" would count as a
            ' change. SelectedItem must be a Combo_Item; with nothing selected the cast yields
            ' Nothing and reading Item_Value throws.
            If strRace <> "" Then
                If strRace <> CStr(CType(cboRace.SelectedItem, Combo_Item).Item_Value) Then
                    PatientDirty = True
                End If
            ElseIf CType(cboRace.SelectedItem, Combo_Item).Item_Value > 0 Then
                ' For example, a stored "" with item data 0 gives no change, while a stored ""
                ' with item data 2 gives a change.
                PatientDirty = True
            End If
            If strMaritalStatus <> "" Then
                ' Same rule as race: an empty stored status is a change only when the selected
                ' item's Item_Value is above 0. Otherwise the stored text must equal CStr of
                ' that data.
                If strMaritalStatus <> CStr(CType(cboMaritalStatus.SelectedItem, Combo_Item).Item_Value) Then
                    ' For example, a stored "2" with item data 2 gives "2" = "2" and no change;
                    ' with item data 5 it gives a change.
                    PatientDirty = True
                End If
            ElseIf CType(cboMaritalStatus.SelectedItem, Combo_Item).Item_Value > 0 Then
                PatientDirty = True
            End If

            'Guarantor
            If strGuarLastName <> "" & txtGuarantorLastName.Text Then
                PatientDirty = True
            End If
            If strGuarFirstName <> "" & txtGuarantorFirstName.Text Then
                PatientDirty = True
            End If
            If strGuarMiddleName <> "" & txtGuarantorMiddleName.Text Then
                PatientDirty = True
            End If
            If strGuarAddress1 <> "" & txtGuarantorAddress1.Text Then
                PatientDirty = True
            End If
            If strGuarAddress2 <> "" & txtGuarantorAddress2.Text Then
                PatientDirty = True
            End If
            If strGuarCity <> "" & txtGuarantorCity.Text Then
                PatientDirty = True
            End If
            If strGuarZIPCode <> "" & txtGuarantorZIPCode.Text Then
                PatientDirty = True
            End If
            If strGuarPhone <> "" & txtGuarantorPhone.Text Then
                PatientDirty = True
            End If
            If strGuarState <> "" & txtGuarantorState.Text Then
                PatientDirty = True
            End If
            If strGuarCellPhone <> "" & txtGuarantorCellPhone.Text Then
                PatientDirty = True
            End If
            If strGuarEmail <> "" & txtGuarantorEmail.Text Then
                PatientDirty = True
            End If
            ' Same four cases as the patient's birth date, applied to the guarantor's stored and
            ' entered dates.
            If txtGuarantorBirthDate.Text <> EMPTY_DATE_MASK Then
                If Not IsDBNull(DateOrNull(strGuarBirthDate)) Then
                    If DateOrNull(strGuarBirthDate) <> DateOrNull(txtGuarantorBirthDate.Text) Then
                        PatientDirty = True
                    End If
                Else
                    ' A filled guarantor date box against a stored value DateOrNull cannot use is
                    ' always a change.
                    PatientDirty = True
                End If
            Else
                If Not IsDBNull(DateOrNull(strGuarBirthDate)) Then
                    PatientDirty = True
                End If
            End If
            ' The stored guarantor number was decrypted above, so this is also an exact plain-text
            ' comparison. An empty stored value matches only an empty box.
            If strGuarSSN <> "" & txtGuarantorSSN.Text Then
                PatientDirty = True
            End If
            ' Guarantor employer and occupation are exact-text comparisons.
            If strGuarEmployer <> "" & txtGuarantorEmployer.Text Then
                PatientDirty = True
            End If
            If strGuarOccupation <> "" & txtGuarantorOccupation.Text Then
                PatientDirty = True
            End If
            ' Same rule as race: compare against CStr of the selected item's Item_Value. With
            ' nothing stored, only data above 0 counts as a change.
            If strGuarRelationship <> "" Then
                If strGuarRelationship <> CStr(CType(cboGuarantorRelationship.SelectedItem, Combo_Item).Item_Value) Then
                    PatientDirty = True
                End If
            ElseIf CType(cboGuarantorRelationship.SelectedItem, Combo_Item).Item_Value > 0 Then
                ' With no stored relationship, item data of 0 or less means none chosen and gives
                ' no change.
                PatientDirty = True
            End If
            ' Same rule as race. The guarantor gender is stored as text and matched against CStr
            ' of Item_Value, not against the combo's visible text.
            If strGuarGender <> "" Then
                If strGuarGender <> CStr(CType(cboGuarantorGender.SelectedItem, Combo_Item).Item_Value) Then
                    PatientDirty = True
                End If
            ElseIf CType(cboGuarantorGender.SelectedItem, Combo_Item).Item_Value > 0 Then
                ' Guarantor gender uses the same rule: with nothing stored, only item data above 0
                ' is a change.
                PatientDirty = True
            End If

            'Emergency contact
            If strEmergencyLastName <> "" & txtEmergencyLastName.Text Then
                ' The emergency contact fields are exact-text comparisons.
                PatientDirty = True
            End If
            If strEmergencyFirstName <> "" & txtEmergencyFirstName.Text Then
                PatientDirty = True
            End If
            If strEmergencyPhone <> "" & txtEmergencyPhone.Text Then
                PatientDirty = True
            End If
            If strEmergencyCellPhone <> "" & txtEmergencyCellPhone.Text Then
                PatientDirty = True
            End If
            ' Referral and physician are free text here, compared exactly.
            If strReferredBy <> "" & txtReferredBy.Text Then
                PatientDirty = True
            End If
            If strPrimaryPhysician <> "" & txtPrimaryPhysician.Text Then
                PatientDirty = True
            End If
            If strComments <> "" & txtComments.Text Then
                PatientDirty = True
            End If

            'Medications
            If strMedication1 <> "" & txtMedication1.Text Then
                ' Each medication slot is compared only with its own number. Moving a medication
                ' from slot 1 to slot 2 makes both slots differ.
                PatientDirty = True
            End If
            If strMedication2 <> "" & txtMedication2.Text Then
                PatientDirty = True
            End If
            If strMedication3 <> "" & txtMedication3.Text Then
                PatientDirty = True
            End If
            If strMedication4 <> "" & txtMedication4.Text Then
                PatientDirty = True
            End If
            If strMedication5 <> "" & txtMedication5.Text Then
                PatientDirty = True
            End If
            If strMedication6 <> "" & txtMedication6.Text Then
                PatientDirty = True
            End If
            If strMedication7 <> "" & txtMedication7.Text Then
                PatientDirty = True
            End If
            If strMedication8 <> "" & txtMedication8.Text Then
                PatientDirty = True
            End If
            If strMedication9 <> "" & txtMedication9.Text Then
                PatientDirty = True
            End If
            If strMedication10 <> "" & txtMedication10.Text Then
                PatientDirty = True
            End If
            If strMedication11 <> "" & txtMedication11.Text Then
                PatientDirty = True
            End If
            If strMedication12 <> "" & txtMedication12.Text Then
                PatientDirty = True
            End If
            If strMedication13 <> "" & txtMedication13.Text Then
                PatientDirty = True
            End If
            If strMedication14 <> "" & txtMedication14.Text Then
                PatientDirty = True
            End If
            If strMedication15 <> "" & txtMedication15.Text Then
                PatientDirty = True
            End If
            If strMedication16 <> "" & txtMedication16.Text Then
                PatientDirty = True
            End If
            If strMedication17 <> "" & txtMedication17.Text Then
                PatientDirty = True
            End If
            If strMedication18 <> "" & txtMedication18.Text Then
                PatientDirty = True
            End If
            If strMedication19 <> "" & txtMedication19.Text Then
                PatientDirty = True
            End If
            If strMedication20 <> "" & txtMedication20.Text Then
                PatientDirty = True
            End If
            ' Pharmacy name and phone are compared exactly.
            If strPharmacyName <> "" & txtPharmacyName.Text Then
                PatientDirty = True
            End If
            If strPharmacyPhone <> "" & txtPharmacyPhone.Text Then
                PatientDirty = True
            End If

            'Checkboxes
            If intConsent1 <> CInt(chkConsent1.Checked) Then
                ' For example, a stored -1 with chkConsent1 clear compares -1 against 0 and counts
                ' as a change.
                PatientDirty = True
            End If
            If intConsent2 <> CInt(chkConsent2.Checked) Then
                PatientDirty = True
            End If
            If intConsent3 <> CInt(chkConsent3.Checked) Then
                PatientDirty = True
            End If
            If intConsent4 <> CInt(chkConsent4.Checked) Then
                PatientDirty = True
            End If
            If intConsent5 <> CInt(chkConsent5.Checked) Then
                PatientDirty = True
            End If
            If intConsent6 <> CInt(chkConsent6.Checked) Then
                PatientDirty = True
            End If
            If intConsent7 <> CInt(chkConsent7.Checked) Then
                PatientDirty = True
            End If
            If intConsent8 <> CInt(chkConsent8.Checked) Then
                PatientDirty = True
            End If
            If intConsent9 <> CInt(chkConsent9.Checked) Then
                PatientDirty = True
            End If
            If intConsent10 <> CInt(chkConsent10.Checked) Then
                PatientDirty = True
            End If
            If intConsent11 <> CInt(chkConsent11.Checked) Then
                PatientDirty = True
            End If
            If intConsent12 <> CInt(chkConsent12.Checked) Then
                PatientDirty = True
            End If

            'Allergies
            If strAllergy1 <> "" & txtAllergy1.Text Then
                ' Allergy slots, like medications, are compared slot by slot.
                PatientDirty = True
            End If
            If strAllergy2 <> "" & txtAllergy2.Text Then
                PatientDirty = True
            End If
            If strAllergy3 <> "" & txtAllergy3.Text Then
                PatientDirty = True
            End If
            If strAllergy4 <> "" & txtAllergy4.Text Then
                PatientDirty = True
            End If
            If strAllergy5 <> "" & txtAllergy5.Text Then
                PatientDirty = True
            End If
            If strAllergy6 <> "" & txtAllergy6.Text Then
                PatientDirty = True
            End If
            If strAllergy7 <> "" & txtAllergy7.Text Then
                PatientDirty = True
            End If

            'Dates
            If txtConsentDate1.Text <> EMPTY_DATE_MASK Then
                ' Each of the twelve consent dates follows the birth-date rule. An empty box is
                ' detected by EMPTY_DATE_MASK, a stored value counts as absent when DateOrNull
                ' returns DBNull, and filled values are compared after DateOrNull.
                If Not IsDBNull(DateOrNull(strConsentDate1)) Then
                    If DateOrNull(strConsentDate1) <> DateOrNull(txtConsentDate1.Text) Then
                        PatientDirty = True
                    End If
                Else
                    PatientDirty = True
                End If
            Else
                If Not IsDBNull(DateOrNull(strConsentDate1)) Then
                    PatientDirty = True
                End If
            End If
            ' Consent date 2 follows the same four-case rule; each block reads only its own stored
            ' value and box.
            If txtConsentDate2.Text <> EMPTY_DATE_MASK Then
                If Not IsDBNull(DateOrNull(strConsentDate2)) Then
                    If DateOrNull(strConsentDate2) <> DateOrNull(txtConsentDate2.Text) Then
                        PatientDirty = True
                    End If
                Else
                    PatientDirty = True
                End If
            Else
                If Not IsDBNull(DateOrNull(strConsentDate2)) Then
                    PatientDirty = True
                End If
            End If
            If txtConsentDate3.Text <> EMPTY_DATE_MASK Then
                If Not IsDBNull(DateOrNull(strConsentDate3)) Then
                    If DateOrNull(strConsentDate3) <> DateOrNull(txtConsentDate3.Text) Then
                        PatientDirty = True
                    End If
                Else
                    PatientDirty = True
                End If
            Else
                If Not IsDBNull(DateOrNull(strConsentDate3)) Then
                    PatientDirty = True
                End If
            End If
            If txtConsentDate4.Text <> EMPTY_DATE_MASK Then
                If Not IsDBNull(DateOrNull(strConsentDate4)) Then
                    If DateOrNull(strConsentDate4) <> DateOrNull(txtConsentDate4.Text) Then
                        PatientDirty = True
                    End If
                Else
                    PatientDirty = True
                End If
            Else
                If Not IsDBNull(DateOrNull(strConsentDate4)) Then
                    PatientDirty = True
                End If
            End If
            If txtConsentDate5.Text <> EMPTY_DATE_MASK Then
                If Not IsDBNull(DateOrNull(strConsentDate5)) Then
                    If DateOrNull(strConsentDate5) <> DateOrNull(txtConsentDate5.Text) Then
                        PatientDirty = True
                    End If
                Else
                    PatientDirty = True
                End If
            Else
                If Not IsDBNull(DateOrNull(strConsentDate5)) Then
                    PatientDirty = True
                End If
            End If
            If txtConsentDate6.Text <> EMPTY_DATE_MASK Then
                If Not IsDBNull(DateOrNull(strConsentDate6)) Then
                    If DateOrNull(strConsentDate6) <> DateOrNull(txtConsentDate6.Text) Then
                        PatientDirty = True
                    End If
                Else
                    PatientDirty = True
                End If
            Else
                If Not IsDBNull(DateOrNull(strConsentDate6)) Then
                    PatientDirty = True
                End If
            End If
            ' The blocks are independent, so a change found in an earlier date block does not stop
            ' later ones from running.
            If txtConsentDate7.Text <> EMPTY_DATE_MASK Then
                If Not IsDBNull(DateOrNull(strConsentDate7)) Then
                    If DateOrNull(strConsentDate7) <> DateOrNull(txtConsentDate7.Text) Then
                        PatientDirty = True
                    End If
                Else
                    PatientDirty = True
                End If
            Else
                If Not IsDBNull(DateOrNull(strConsentDate7)) Then
                    PatientDirty = True
                End If
            End If
            If txtConsentDate8.Text <> EMPTY_DATE_MASK Then
                If Not IsDBNull(DateOrNull(strConsentDate8)) Then
                    If DateOrNull(strConsentDate8) <> DateOrNull(txtConsentDate8.Text) Then
                        PatientDirty = True
                    End If
                Else
                    PatientDirty = True
                End If
            Else
                If Not IsDBNull(DateOrNull(strConsentDate8)) Then
                    PatientDirty = True
                End If
            End If
            If txtConsentDate9.Text <> EMPTY_DATE_MASK Then
                If Not IsDBNull(DateOrNull(strConsentDate9)) Then
                    If DateOrNull(strConsentDate9) <> DateOrNull(txtConsentDate9.Text) Then
                        PatientDirty = True
                    End If
                Else
                    PatientDirty = True
                End If
            Else
                If Not IsDBNull(DateOrNull(strConsentDate9)) Then
                    PatientDirty = True
                End If
            End If
            If txtConsentDate10.Text <> EMPTY_DATE_MASK Then
                If Not IsDBNull(DateOrNull(strConsentDate10)) Then
                    If DateOrNull(strConsentDate10) <> DateOrNull(txtConsentDate10.Text) Then
                        PatientDirty = True
                    End If
                Else
                    PatientDirty = True
                End If
            Else
                If Not IsDBNull(DateOrNull(strConsentDate10)) Then
                    PatientDirty = True
                End If
            End If
            If txtConsentDate11.Text <> EMPTY_DATE_MASK Then
                If Not IsDBNull(DateOrNull(strConsentDate11)) Then
                    If DateOrNull(strConsentDate11) <> DateOrNull(txtConsentDate11.Text) Then
                        PatientDirty = True
                    End If
                Else
                    PatientDirty = True
                End If
            Else
                If Not IsDBNull(DateOrNull(strConsentDate11)) Then
                    PatientDirty = True
                End If
            End If
            If txtConsentDate12.Text <> EMPTY_DATE_MASK Then
                If Not IsDBNull(DateOrNull(strConsentDate12)) Then
                    If DateOrNull(strConsentDate12) <> DateOrNull(txtConsentDate12.Text) Then
                        PatientDirty = True
                    End If
                Else
                    PatientDirty = True
                End If
            Else
                ' This is the last check. Only an empty box against a usable stored date marks a
                ' change here.
                If Not IsDBNull(DateOrNull(strConsentDate12)) Then
                    ' After this the Try ends normally, and the accumulated result is returned.
                    PatientDirty = True
                End If
            End If
        Catch ex As Exception
        End Try

    End Function

End Class
