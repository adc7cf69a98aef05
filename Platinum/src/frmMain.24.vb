' Builds the side-by-side comparison shown when saving a doctor record runs into a concurrency
' conflict. ConcurrencyError deep-copies the form's data set and writes every editor on the form
' into the first doctor row of the copy. It then lists each column's original and current values
' in the concurrency dialog's grid. It calls GetCurrentDBValues and shows that dialog modally with
' its save button relabelled, then deletes the scratch row and disposes the copy. Working on a
' copy leaves dstData and any controls bound to it unchanged while the comparison is built.
Option Strict Off

Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils
Imports DevExpress.XtraScheduler


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ' Format of the dates the concurrency list shows, and the name of the row version column type.
    Private Const DATA_VIEW_DATE_FORMAT As String = "{0:d}"
    ''' <summary>
    ''' Compared against Type.Name, which for a byte array column is "Byte[]", so the loop below can
    ''' tell the row version column apart from the others.
    ''' </summary>
    Private Const DB_TIME_STAMP_DATA_TYPE As String = "Byte[]"

    ''' <summary>
    ''' Expects dstData to hold the doctor table with at least one row and cboPL to have a selected
    ''' item. The statements before the Try throw otherwise, and those exceptions go to the caller
    ''' instead of the error mail.
    ''' </summary>
    Private Sub ConcurrencyError()

        Dim iTemp As Long = CType(cboPL.SelectedItem, Combo_Item).Item_Value

        ' Client values
        Dim drVA_DOCTORSCurrent As DataRow = dstData.Tables(TBL.VA_DOCTORS).Rows(0)

        ' DataSet.Copy copies the schema, the data and the row states, so the copied row keeps an
        ' Original version to compare against.
        Dim dstVA_DOCTORSServerVersion As DataSet = dstData.Copy
        Dim dtbVA_DOCTORSServerVersion As New DataTable
        ' The loop below reads column names and types from this same table.
        dtbVA_DOCTORSServerVersion = dstVA_DOCTORSServerVersion.Tables(TBL.VA_DOCTORS)
        ' Only the first row of the copied doctor table is edited and compared.
        Dim drVA_DOCTORSServerVersion As DataRow = dstVA_DOCTORSServerVersion.Tables(TBL.VA_DOCTORS).Rows(0)

        Try
            With drVA_DOCTORSServerVersion
                ' The edit is batched, and EndEdit commits it to the row's Current version. After
                ' that, Current holds the form's values and Original keeps those copied from
                ' dstData. A copied row in the Added state has no Original version, so the read in
                ' the loop fails into the Catch.
                .BeginEdit()
                ' IIf reduces the check box to a plain Boolean equal to its Checked state.
                .Item("VA_DOCTORS_EXPIRE") = IIf(chkVA_DOCTORS_EXPIRE.Checked = True, True, False)
                ' Text fields are trimmed and stored as strings, so an empty box is stored as an
                ' empty string.
                .Item("VA_DOCTORS_CODE") = Trim(cboVA_DOCTORS_CODE.Text)
                .Item("VA_DOCTORS_FIRST_NAME") = Trim(cboVA_DOCTORS_FIRST_NAME.Text)
                .Item("VA_DOCTORS_ALPHA_NAME") = Trim(cboVA_DOCTORS_ALPHA_NAME.Text)
                .Item("VA_DOCTORS_MIDDLE_INIT") = Trim(cboVA_DOCTORS_MIDDLE_INIT.Text)
                .Item("VA_DOCTORS_NAME_SUFFIX") = Trim(cboVA_DOCTORS_NAME_SUFFIX.Text)
                .Item("VA_DOCTORS_NAME_PREFIX") = Trim(cboVA_DOCTORS_NAME_PREFIX.Text)
                .Item("VA_DOCTORS_LEGAL_NAME") = Trim(cboVA_DOCTORS_LEGAL_NAME.Text)
                .Item("VA_DOCTORS_ADDRESS_GROUP") = Trim(cboVA_DOCTORS_ADDRESS_GROUP.Text)
                .Item("VA_DOCTORS_ADDRESS_1") = Trim(cboVA_DOCTORS_ADDRESS_1.Text)
                .Item("VA_DOCTORS_ADDRESS_2") = Trim(cboVA_DOCTORS_ADDRESS_2.Text)
                .Item("VA_DOCTORS_ADDRESS_3") = Trim(cboVA_DOCTORS_ADDRESS_3.Text)
                .Item("VA_DOCTORS_ADDRESS_CITY") = Trim(cboVA_DOCTORS_ADDRESS_CITY.Text)
                .Item("VA_DOCTORS_ADDRESS_ZIP_CODE_5") = Trim(cboVA_DOCTORS_ADDRESS_ZIP_CODE_5.Text)
                .Item("VA_DOCTORS_ADDRESS_ZIP_CODE_4") = Trim(cboVA_DOCTORS_ADDRESS_ZIP_CODE_4.Text)
                .Item("VA_DOCTORS_ADDRESS_PHONE") = Trim(cboVA_DOCTORS_ADDRESS_PHONE.Text)
                .Item("VA_DOCTORS_NOTES") = Trim(cboVA_DOCTORS_NOTES.Text)
                .Item("VA_DOCTORS_IMAGE") = NullIfEmpty(cboVA_DOCTORS_IMAGE.Text)
                .Item("VA_DOCTORS_BUSINESS_CARD") = Trim(cboVA_DOCTORS_BUSINESS_CARD.Text)
                .Item("VA_DOCTORS_ADDRESS_STATE") = Trim(cboVA_DOCTORS_ADDRESS_STATE.Text)
                .Item("VA_DOCTORS_ADDRESS_FAX") = Trim(cboVA_DOCTORS_ADDRESS_FAX.Text)
                .Item("VA_DOCTORS_ADDRESS_EMAIL") = Trim(cboVA_DOCTORS_ADDRESS_EMAIL.Text)
                .Item("VA_DOCTORS_ADDRESS_COUNTY") = Trim(cboVA_DOCTORS_ADDRESS_COUNTY.Text)
                .Item("VA_DOCTORS_WEBSITE") = Trim(cboVA_DOCTORS_WEBSITE.Text)
                .Item("VA_DOCTORS_NPI") = Trim(cboVA_DOCTORS_NPI.Text)
                .Item("VA_DOCTORS_TAX_ID") = Trim(cboVA_DOCTORS_TAX_ID.Text)
                ' Index 0 of these lookup combos counts as no choice and stores DBNull. For
                ' example, SelectedIndex 3 stores the Item_Value of the Combo_Item at that
                ' position.
                If cboVA_DOCTORS_DEF_PAY_TO.SelectedIndex > 0 Then
                    .Item("VA_DOCTORS_DEF_PAY_TO") = CType(cboVA_DOCTORS_DEF_PAY_TO.SelectedItem, Combo_Item).Item_Value
                Else
                    .Item("VA_DOCTORS_DEF_PAY_TO") = DBNull.Value
                End If
                If cboVA_REF_DOC_TYPE.SelectedIndex > 0 Then
                    .Item("VA_DOCTORS_PID_TYPE") = CType(cboVA_REF_DOC_TYPE.SelectedItem, Combo_Item).Item_Value
                Else
                    .Item("VA_DOCTORS_PID_TYPE") = DBNull.Value
                End If
                .Item("VA_DOCTORS_PID_LICENCE") = Trim(cboVA_DOCTORS_PID_LICENCE.Text)
                .Item("VA_DOCTORS_CONTACT_FNAME") = Trim(cboVA_DOCTORS_CONTACT_FNAME.Text)
                .Item("VA_DOCTORS_CONTACT_PREFIX") = Trim(cboVA_DOCTORS_CONTACT_PREFIX.Text)
                .Item("VA_DOCTORS_CONTACT_SUFFIX") = Trim(cboVA_DOCTORS_CONTACT_SUFFIX.Text)
                .Item("VA_DOCTORS_CONTACT_MI") = Trim(cboVA_DOCTORS_CONTACT_MI.Text)
                .Item("VA_DOCTORS_CONTACT_LNAME") = Trim(cboVA_DOCTORS_CONTACT_LNAME.Text)
                .Item("VA_DOCTORS_CONTACT_PHONE_1") = Trim(cboVA_DOCTORS_CONTACT_PHONE_1.Text)
                .Item("VA_DOCTORS_CONTACT_PHONE_2") = Trim(cboVA_DOCTORS_CONTACT_PHONE_2.Text)
                .Item("VA_DOCTORS_CONTACT_PHONE_3") = Trim(cboVA_DOCTORS_CONTACT_PHONE_3.Text)
                .Item("VA_DOCTORS_CONTACT_FAX_1") = Trim(cboVA_DOCTORS_CONTACT_FAX_1.Text)
                .Item("VA_DOCTORS_CONTACT_FAX_2") = Trim(cboVA_DOCTORS_CONTACT_FAX_2.Text)
                .Item("VA_DOCTORS_CONTACT_PAGER") = NullIfEmpty(cboVA_DOCTORS_CONTACT_PAGER.Text)
                .Item("VA_DOCTORS_CONTACT_ALT_1") = Trim(cboVA_DOCTORS_CONTACT_ALT_1.Text)
                .Item("VA_DOCTORS_CONTACT_ALT_2") = Trim(cboVA_DOCTORS_CONTACT_ALT_2.Text)
                .Item("VA_DOCTORS_CONTACT_ALT_3") = Trim(cboVA_DOCTORS_CONTACT_ALT_3.Text)
                If cboVA_REF_PID_STATE.SelectedIndex > 0 Then
                    .Item("VA_DOCTORS_PID_STATE") = CType(cboVA_REF_PID_STATE.SelectedItem, Combo_Item).Item_Value
                Else
                    .Item("VA_DOCTORS_PID_STATE") = DBNull.Value
                End If
                If cboVA_REF_SPECIALTY.SelectedIndex > 0 Then
                    .Item("VA_DOCTORS_SPECIALTY") = CType(cboVA_REF_SPECIALTY.SelectedItem, Combo_Item).Item_Value
                Else
                    .Item("VA_DOCTORS_SPECIALTY") = DBNull.Value
                End If
                .Item("VA_DOCTORS_CONTACT_ALT_4") = Trim(cboVA_DOCTORS_CONTACT_ALT_4.Text)
                .Item("VA_DOCTORS_OMIT_FLAG") = Trim(cboVA_DOCTORS_OMIT_FLAG.Text)
                .Item("VA_DOCTORS_OMIT_REASON") = Trim(cboVA_DOCTORS_OMIT_REASON.Text)
                .Item("VA_DOCTORS_OMIT_DATE") = Trim(cboVA_DOCTORS_OMIT_DATE.Text)
                ' Only text that IsNumeric accepts is stored, untrimmed. For example, "123456" is
                ' kept, while "AB123" or an empty box stores DBNull.
                If IsNumeric(cboVA_REF_DEA.Text) Then
                    .Item("VA_DOCTORS_DEA") = cboVA_REF_DEA.Text
                Else
                    .Item("VA_DOCTORS_DEA") = DBNull.Value
                End If
                ' The same numeric rule as the DEA field applies here.
                If IsNumeric(cboVA_REF_SSN.Text) Then
                    .Item("VA_DOCTORS_SSN") = cboVA_REF_SSN.Text
                Else
                    .Item("VA_DOCTORS_SSN") = DBNull.Value
                End If
                .Item("VA_DOCTORS_BIRTH_DATE") = Trim(cboVA_DOCTORS_BIRTH_DATE.Text)
                ' The comment column is filled by GetComments rather than read from a single
                ' control.
                .Item("VA_DOCTORS_COMMENT") = GetComments()
                .Item("VA_DOCTORS_312_FILE_RELEASE") = Trim(c312_Release.Text)
                .Item("VA_DOCTORS_312_FILE_CREATE_DATE") = Trim(c312_Create_Date.Text)
                .Item("VA_DOCTORS_312_FILE_RESP_CODE") = Trim(c312_Resp_Code.Text)
                .Item("VA_DOCTORS_AMA_STATUS") = Trim(cboVA_DOCTORS_AMA_STATUS.Text)
                .Item("VA_DOCTORS_AMA_STATUS_FROM") = Trim(CBO_VA_DOCTORS_AMA_STATUS_FROM.Text)
                .Item("VA_DOCTORS_AMA_STATUS_TO") = Trim(CBO_VA_DOCTORS_AMA_STATUS_TO.Text)
                .Item("VA_DOCTORS_IMLC") = Trim(CBO_VA_DOCTORS_IMLC.Text)
                .Item("VA_DOCTORS_CLASS1") = Trim(CBO_VA_DOCTORS_CLASS1.Text)
                .Item("VA_DOCTORS_LEAD") = Trim(CBO_VA_DOCTORS_LEAD.Text)
                .Item("VA_DOCTORS_VA_MSA_CODE") = Trim(CBO_VA_DOCTORS_VA_MSA_CODE.Text)
                .Item("VA_DOCTORS_MANUAL_RATE") = Trim(CBO_VA_DOCTORS_MANUAL_RATE.Text)
                .Item("VA_DOCTORS_PERD_DIEM_RATE") = Trim(CBO_VA_DOCTORS_PERD_DIEM_RATE.Text)
                .Item("VA_DOCTORS_STATE_ACCREDITED_BY") = Trim(UCStateAccreditedBy.Text)
                .Item("VA_DOCTORS_RESERVED1") = Trim(c312_Release.Text)
                .Item("VA_DOCTORS_RESERVED2") = Trim(cboVA_DOCTORS_RESERVED2.Text)
                .Item("VA_DOCTORS_RESERVED4") = Trim(cboVA_DOCTORS_RESERVED4.Text)
                .Item("VA_DOCTORS_YEARS_IN_PRACTICE") = Trim(cboVA_DOCTORS_YEARS_IN_PRACTICE.Text)
                .Item("VA_DOCTORS_OFF_HRS_CALL_COVERAGE") = Trim(cboVA_DOCTORS_OFF_HRS_CALL_COVERAGE.Text)
                .Item("VA_DOCTORS_PATIENT_ALTERCATION") = Trim(cboVA_DOCTORS_PATIENT_ALTERCATION.Text)
                .Item("VA_DOCTORS_ANTAGONISTIC_ATTORNEY") = Trim(cboVA_DOCTORS_ANTAGONISTIC_ATTORNEY.Text)
                .Item("VA_DOCTORS_SUCCESSFUL_TESTIFICATION") = Trim(cboVA_DOCTORS_SUCCESSFUL_TESTIFICATION.Text)
                .Item("VA_DOCTORS_PLF_INVOLVED") = Trim(cboVA_DOCTORS_PLF_INVOLVED.Text)

                ' The twelve specialty check boxes map, in this order, onto chkSPECIALTY_1 through
                ' chkSPECIALTY_12 as Booleans.
                .Item("chkSPECIALTY_1") = chkVA_DOCTORS_ALLOPATHIC_OSTEOPATH.Checked
                .Item("chkSPECIALTY_2") = chkVA_DOCTORS_AIRCREW_MEDICAL_CERT.Checked
                .Item("chkSPECIALTY_3") = chkVA_DOCTORS_BARIATRICS.Checked
                .Item("chkSPECIALTY_4") = chkVA_DOCTORS_BOARD_ELIGIBLE.Checked
                .Item("chkSPECIALTY_5") = chkVA_DOCTORS_BOARD_CERTIFIED.Checked
                .Item("chkSPECIALTY_6") = chkVA_DOCTORS_CRIT_CARE_MED.Checked
                .Item("chkSPECIALTY_7") = chkVA_DOCTORS_ELECTROPHYS_MED.Checked
                .Item("chkSPECIALTY_8") = chkVA_DOCTORS_NEURO_STIM_IMPANT.Checked
                .Item("chkSPECIALTY_9") = chkVA_DOCTORS_OMT.Checked
                .Item("chkSPECIALTY_10") = chkVA_DOCTORS_PTSD_IED.Checked
                .Item("chkSPECIALTY_11") = chkVA_DOCTORS_QUALIF_EXAM.Checked
                .Item("chkSPECIALTY_12") = chkVA_DOCTORS_SPORTS_MED.Checked
                .Item("VA_DOCTORS_EMERG_CONTACT_GRP") = Trim(cboVA_DOCTORS_EMERG_CONTACT_GRP.Text)
                .Item("VA_DOCTORS_SUPERVISOR") = Trim(cboVA_DOCTORS_SUPERVISOR.Text)
                .Item("VA_DOCTORS_MEDICAL_LIABILITY_INSUR") = Trim(cboVA_DOCTORS_MEDICAL_LIABILITY_INSUR.Text)
                .Item("VA_DOCTORS_EMERG_CONTACT_PHONE") = Trim(cboVA_DOCTORS_EMERG_CONTACT_PHONE.Text)
                .Item("VA_DOCTORS_CONTACT_PAGER_TYPE") = Trim(cboVA_DOCTORS_CONTACT_PAGER_TYPE.Text)
                .Item("VA_DOCTORS_HOSPITAL_AFFILIATION") = Trim(cboVA_DOCTORS_HOSPITAL_AFFILIATION.Text)
                .Item("VA_DOCTORS_LIABILITY_POLICY_NUMBER") = Trim(cboVA_DOCTORS_LIABILITY_POLICY_NUMBER.Text)
                .Item("VA_DOCTORS_EMERG_CONTACT_PHONESEC") = NullIfEmpty(cboVA_DOCTORS_EMERG_CONTACT_PHONESEC.Text)

                .Item("VA_DOCTORS_CORP_PROV_STATUS") = NullIfEmpty(cboVA_DOCTORS_CORP_PROV_STATUS.Text)
                .Item("VA_DOCTORS_MD_CERT_OTHER_STATE_ANSWER") = NullIfEmpty(cboVA_DOCTORS_MD_CERT_OTHER_STATE_ANSWER.Text)
                .Item("VA_DOCTORS_CERT_USA_PASS_EXAM_DATE") = NullIfEmpty(CBO_VA_DOCTORS_CERT_USA_PASS_EXAM_DATE.Text)
                .Item("VA_DOCTORS_Action_ID") = NullIfEmpty(dtpVA_DOCTORS_Action_ID.Text)
                .Item("VA_DOCTORS_LICENSE_EXP_DATE") = NullIfEmpty(cboVA_DOCTORS_LICENSE_EXP_DATE.Text)
                .Item("VA_DOCTORS_DEA_EXP_DATE") = NullIfEmpty(cboVA_DOCTORS_DEA_EXP_DATE.Text)
                .Item("VA_DOCTORS_BOARD_CERT_DATE") = NullIfEmpty(cboVA_DOCTORS_BOARD_CERT_DATE.Text)
                .Item("VA_DOCTORS_INSUR_EXP_DATE") = NullIfEmpty(cboVA_DOCTORS_INSUR_EXP_DATE.Text)
                .Item("VA_DOCTORS_HIRE_DATE") = NullIfEmpty(cboVA_DOCTORS_HIRE_DATE.Text)
                .Item("VA_DOCTORS_TERM_DATE") = NullIfEmpty(cboVA_DOCTORS_TERM_DATE.Text)
                .Item("VA_DOCTORS_CREDENTIAL_DATE") = NullIfEmpty(cboVA_DOCTORS_CREDENTIAL_DATE.Text)
                ' From this point on, both row versions are available to the comparison loop.
                .EndEdit()
            End With

            'Delete all previous rows then populate with the new rows
            frmConcurrency.dgvConcurrency.Rows.Clear()


            ' The loop adds one grid row per column of the doctor table, in column order. Each
            ' grid row is the column name, the original value and the current value.
            For iVA_DOCTORSColumn As Integer = 0 To dstVA_DOCTORSServerVersion.Tables(TBL.VA_DOCTORS).Columns.Count - 1

                ' This is the same table as dtbVA_DOCTORSServerVersion, fetched again on each
                ' pass.
                Dim dtbColumn As DataTable = dstVA_DOCTORSServerVersion.Tables(TBL.VA_DOCTORS)

                Dim dataType As Type = dstVA_DOCTORSServerVersion.Tables(TBL.VA_DOCTORS).Columns(iVA_DOCTORSColumn).DataType
                ' Concatenating onto "" turns both versions into strings. A DBNull becomes an
                ' empty string because its ToString is empty.
                Dim iCurrent As String = "" & drVA_DOCTORSServerVersion(dtbColumn.Columns(iVA_DOCTORSColumn), DataRowVersion.Current).ToString
                Dim iOriginal As String = "" & drVA_DOCTORSServerVersion(dtbColumn.Columns(iVA_DOCTORSColumn), DataRowVersion.Original).ToString

                ' Every column whose type name is not Byte[] is shown as its plain text.
                If dataType.Name <> DB_TIME_STAMP_DATA_TYPE Then
                    frmConcurrency.dgvConcurrency.Rows.Add(dtbVA_DOCTORSServerVersion.Columns(iVA_DOCTORSColumn).ToString, iOriginal, iCurrent)
                Else
                    ' For Byte[] columns, a non-empty value goes through DateValue and is shown
                    ' with the short-date pattern in DATA_VIEW_DATE_FORMAT, while an empty value
                    ' stays empty. Text that DateValue cannot parse throws into the Catch.
                    If iCurrent <> "" Then iCurrent = String.Format(DATA_VIEW_DATE_FORMAT, DateValue(iCurrent)) Else iCurrent = ""
                    If iOriginal <> "" Then iOriginal = String.Format(DATA_VIEW_DATE_FORMAT, DateValue(iOriginal)) Else iOriginal = ""
                    frmConcurrency.dgvConcurrency.Rows.Add(dtbVA_DOCTORSServerVersion.Columns(iVA_DOCTORSColumn).ToString, iOriginal, iCurrent)
                End If

            Next

            ' This call runs after the grid has been filled and before the dialog opens.
            GetCurrentDBValues()

            ' The ampersand makes O the button's keyboard access key.
            frmConcurrency.btnSave.Text = "&Overwrite"
            ' ShowDialog blocks until the concurrency dialog closes, so the cleanup below runs
            ' only afterwards.
            Dim DR As DialogResult = frmConcurrency.ShowDialog

            '  Dispose unused data 
            drVA_DOCTORSServerVersion.Delete()
            ' These disposals are skipped when anything earlier in the Try throws.
            dtbVA_DOCTORSServerVersion.Dispose()
            dstVA_DOCTORSServerVersion.Dispose()

        Catch ex As Exception
            ' Any exception raised inside the Try is reported with this method's name and the
            ' exception message, and it does not propagate to the caller.
            CreateErrorEMailMessage(Me, "ConcurrencyError", ex.Message, True, "")
        End Try
    End Sub

End Class
