' Saves the new-patient history popup for the prospective patient picked in cboNewPatientList,
' then empties the popup and reloads the patient lists. SaveNewPatientHistory reads the form's
' text boxes, combo boxes and check boxes into the parameters of one SqlCommand. It runs that
' command twice on the shared gConnection inside a single transaction, first with a history
' statement and then with a details statement, and commits only after both return. On success it
' writes audit entries, calls ResetNewPatientHistoryPopup and restores the patient combo's
' position; on failure it rolls back, closes the connection and reports the error instead.
Imports Platinum.clsGeneralFunctionsPU
Imports System.Data.SqlClient


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passed to InsertAudit as the caller name of the first audit entry, which is written only
    ''' after a successful commit.
    ''' </summary>
    Private Const PROC_NAME As String = "SaveNewPatientHistory"

    Private Sub SaveNewPatientHistory()
        ' Holds the combo position so it can be selected again after the list is cleared and
        ' refilled; restoring it needs the refilled list to have at least iIndexSaved + 1 items,
        ' otherwise setting SelectedIndex throws ArgumentOutOfRangeException.
        Dim iIndexSaved As Integer

        Dim sCaller As String = PROC_NAME

        Dim sCaption As String = GetMessageString(163446)
        Dim iProspectiveId As Long
        ' Stays Nothing until BeginTransaction succeeds, which is how the Catch block tells
        ' whether there is a transaction to roll back.
        Dim trans As SqlClient.SqlTransaction = Nothing

        Dim sSql As String

        ' Requires a patient to be selected and its Item_Value to convert to a Long; these reads
        ' happen before the Try, so an exception here bypasses the rollback and error report
        ' below.
        iProspectiveId = CLng(CType(cboNewPatientList.SelectedItem, Combo_Item).Item_Value)
        iIndexSaved = cboNewPatientList.SelectedIndex

        Cursor = Cursors.WaitCursor

        Dim oProgramOptions As New clsProgramOptions
        Dim sProgramOptions As String = ""

        oProgramOptions.GetProgramOptions()

        ' Concatenating with "" turns a Nothing result into an empty string, so the parameter
        ' built from it always receives a string rather than NULL.
        sProgramOptions = "" & GetUserName(txtLoginName.Text)

        ' The id is appended as digits only, because it is a Long turned into text with CStr; for
        ' example an id of 1052 appends "1052".
        sSql = GetMessageString(163501) & CStr(iProspectiveId)

        Try
            ' The shared connection is opened only when closed, so an already open one is reused;
            ' BeginTransaction needs it open.
            If gConnection.State = ConnectionState.Closed Then
                gConnection.Open()
            End If
            ' Both the history statement and the details statement run under this one transaction.
            trans = gConnection.BeginTransaction

            ' Save patient history
            Dim command As New SqlCommand(sSql, gConnection)

            ' Parameter names come from GetMessageString lookups and the statement text decides
            ' which are used, so a new field needs both a parameter here and a matching reference
            ' in that text.
            command.Parameters.AddWithValue(GetMessageString(52903), chkCompleted.Checked)
            command.Parameters.AddWithValue(GetMessageString(52918), sProgramOptions)

            command.Parameters.AddWithValue(GetMessageString(52947), NullIfEmpty(txtNewPatListYear.Text))
            command.Parameters.AddWithValue(GetMessageString(52968), NullIfEmpty(txtNewPatListName.Text))
            command.Parameters.AddWithValue(GetMessageString(52987), NullIfEmpty(txtNewPatListNote.Text))
            command.Parameters.AddWithValue(GetMessageString(52994), NullIfEmpty(txtHistory01.Text))
            command.Parameters.AddWithValue(GetMessageString(53011), NullIfEmpty(txtHistory02.Text))
            command.Parameters.AddWithValue(GetMessageString(53022), NullIfEmpty(txtHistory03.Text))
            command.Parameters.AddWithValue(GetMessageString(53035), NullIfEmpty(txtHistory04.Text))
            command.Parameters.AddWithValue(GetMessageString(53044), NullIfEmpty(txtHistory05.Text))
            command.Parameters.AddWithValue(GetMessageString(53065), NullIfEmpty(txtHistory06.Text))
            command.Parameters.AddWithValue(GetMessageString(53086), NullIfEmpty(txtHistory07.Text))
            command.Parameters.AddWithValue(GetMessageString(53107), NullIfEmpty(txtHistory08.Text))
            command.Parameters.AddWithValue(GetMessageString(53128), NullIfEmpty(txtHistory09.Text))
            command.Parameters.AddWithValue(GetMessageString(99999), NullIfEmpty(txtHistory10.Text))
            command.Parameters.AddWithValue(GetMessageString(99976), NullIfEmpty(txtHistory11.Text))
            command.Parameters.AddWithValue(GetMessageString(53157), NullIfEmpty(txtHistory12.Text))
            command.Parameters.AddWithValue(GetMessageString(148578), DecimalOrNull(txtHistoryAmount01.Text))
            command.Parameters.AddWithValue(GetMessageString(100033), NullIfEmpty(txtHistory13.Text))
            command.Parameters.AddWithValue(GetMessageString(148603), DateOrNull(txtHistoryDate01.Text))
            command.Parameters.AddWithValue(GetMessageString(100048), NullIfEmpty(txtHistory14.Text))
            command.Parameters.AddWithValue(GetMessageString(100063), NullIfEmpty(txtHistory15.Text))
            command.Parameters.AddWithValue(GetMessageString(100088), NullIfEmpty(txtHistory16.Text))
            command.Parameters.AddWithValue(GetMessageString(100103), NullIfEmpty(txtHistory17.Text))
            command.Parameters.AddWithValue(GetMessageString(148612), NullIfEmpty(txtHistory18.Text))
            command.Parameters.AddWithValue(GetMessageString(148633), NullIfEmpty(txtHistory19.Text))

            ' SelectedIndex > 0 sends NULL both for no selection (-1) and for the first list entry
            ' (0); for example index 3 sends the Item_Value of the fourth item. cboHistory02 to
            ' cboHistory06 follow the same rule.
            If cboHistory01.SelectedIndex > 0 Then
                command.Parameters.AddWithValue(GetMessageString(102950), CType(cboHistory01.SelectedItem, Combo_Item).Item_Value)
            Else
                command.Parameters.AddWithValue(GetMessageString(102950), DBNull.Value)
            End If

            If cboHistory02.SelectedIndex > 0 Then
                command.Parameters.AddWithValue(GetMessageString(148664), CType(cboHistory02.SelectedItem, Combo_Item).Item_Value)
            Else
                command.Parameters.AddWithValue(GetMessageString(148664), DBNull.Value)
            End If

            command.Parameters.AddWithValue(GetMessageString(148705), NullIfEmpty(txtHistory20.Text))
            command.Parameters.AddWithValue(GetMessageString(148736), NullIfEmpty(txtHistory21.Text))
            command.Parameters.AddWithValue(GetMessageString(148771), NullIfEmpty(txtHistory22.Text))
            command.Parameters.AddWithValue(GetMessageString(148804), NullIfEmpty(txtHistory23.Text))
            command.Parameters.AddWithValue(GetMessageString(148825), NullIfEmpty(txtHistory24.Text))
            command.Parameters.AddWithValue(GetMessageString(148856), NullIfEmpty(txtHistory25.Text))
            command.Parameters.AddWithValue(GetMessageString(148881), NullIfEmpty(txtHistory26.Text))
            command.Parameters.AddWithValue(GetMessageString(148908), NullIfEmpty(txtHistory27.Text))
            command.Parameters.AddWithValue(GetMessageString(148931), NullIfEmpty(txtHistory28.Text))
            command.Parameters.AddWithValue(GetMessageString(148966), NullIfEmpty(txtHistory29.Text))
            command.Parameters.AddWithValue(GetMessageString(149001), NullIfEmpty(txtHistory30.Text))
            command.Parameters.AddWithValue(GetMessageString(149036), DecimalOrNull(txtHistoryAmount02.Text))
            command.Parameters.AddWithValue(GetMessageString(149075), DateOrNull(txtHistoryDate02.Text))
            command.Parameters.AddWithValue(GetMessageString(149098), NullIfEmpty(txtHistory31.Text))
            command.Parameters.AddWithValue(GetMessageString(149127), NullIfEmpty(txtHistory32.Text))

            If cboHistory03.SelectedIndex > 0 Then
                command.Parameters.AddWithValue(GetMessageString(149148), CType(cboHistory03.SelectedItem, Combo_Item).Item_Value)
            Else
                command.Parameters.AddWithValue(GetMessageString(149148), DBNull.Value)
            End If

            If cboHistory04.SelectedIndex > 0 Then
                command.Parameters.AddWithValue(GetMessageString(149187), CType(cboHistory04.SelectedItem, Combo_Item).Item_Value)
            Else
                command.Parameters.AddWithValue(GetMessageString(149187), DBNull.Value)
            End If

            command.Parameters.AddWithValue(GetMessageString(149230), NullIfEmpty(txtHistory33.Text))
            command.Parameters.AddWithValue(GetMessageString(149257), NullIfEmpty(txtHistory34.Text))
            command.Parameters.AddWithValue(GetMessageString(149288), NullIfEmpty(txtHistory35.Text))
            command.Parameters.AddWithValue(GetMessageString(149317), NullIfEmpty(txtHistory36.Text))
            command.Parameters.AddWithValue(GetMessageString(149350), DecimalOrNull(txtHistoryNumber01.Text))
            command.Parameters.AddWithValue(GetMessageString(149363), DecimalOrNull(txtHistoryNumber02.Text))
            command.Parameters.AddWithValue(GetMessageString(149386), NullIfEmpty(txtHistory37.Text))
            ' The helper returns the trimmed business entity text, or DBNull when the box is
            ' blank.
            command.Parameters.AddWithValue(GetMessageString(149421), GetBusinessEntityNameList())
            command.Parameters.AddWithValue(GetMessageString(149462), NullIfEmpty(txtHistory38.Text))
            ' Check boxes always send True or False, never NULL, so an unchecked box is stored as
            ' False.
            command.Parameters.AddWithValue(GetMessageString(149489), chkHistory01.Checked)
            command.Parameters.AddWithValue(GetMessageString(149518), chkHistory02.Checked)
            command.Parameters.AddWithValue(GetMessageString(149549), chkHistory03.Checked)
            command.Parameters.AddWithValue(GetMessageString(149576), NullIfEmpty(txtHistory39.Text))

            If cboHistory05.SelectedIndex > 0 Then
                command.Parameters.AddWithValue(GetMessageString(149597), CType(cboHistory05.SelectedItem, Combo_Item).Item_Value)
            Else
                command.Parameters.AddWithValue(GetMessageString(149597), DBNull.Value)
            End If

            If cboHistory06.SelectedIndex > 0 Then
                command.Parameters.AddWithValue(GetMessageString(149622), CType(cboHistory06.SelectedItem, Combo_Item).Item_Value)
            Else
                command.Parameters.AddWithValue(GetMessageString(149622), DBNull.Value)
            End If

            ' A SqlCommand on a connection with a pending local transaction must have Transaction
            ' set, or ExecuteScalar throws InvalidOperationException; the scalar result is
            ' discarded and only the write matters.
            command.Transaction = trans
            command.ExecuteScalar()

            ' Save details
            sSql = GetMessageString(166951) & CStr(iProspectiveId)
            ' Changing CommandText does not clear the Parameters collection, so every history
            ' parameter stays attached and the details parameters are appended after them; their
            ' names must not repeat any name added above.
            command.CommandText = sSql
            If gConnection.State = ConnectionState.Closed Then
                gConnection.Open()
            End If

            ' Detail text fields go through the same NullIfEmpty conversion as the history fields.
            command.Parameters.AddWithValue(GetMessageString(151337), NullIfEmpty(txtDetail01.Text))
            command.Parameters.AddWithValue(GetMessageString(151346), NullIfEmpty(txtDetail02.Text))
            command.Parameters.AddWithValue(GetMessageString(151355), NullIfEmpty(txtDetail03.Text))
            command.Parameters.AddWithValue(GetMessageString(151364), NullIfEmpty(txtDetail04.Text))
            command.Parameters.AddWithValue(GetMessageString(151373), NullIfEmpty(txtDetail05.Text))
            command.Parameters.AddWithValue(GetMessageString(151382), NullIfEmpty(txtDetail06.Text))
            command.Parameters.AddWithValue(GetMessageString(151391), NullIfEmpty(txtDetail07.Text))
            command.Parameters.AddWithValue(GetMessageString(151400), NullIfEmpty(txtDetail08.Text))
            command.Parameters.AddWithValue(GetMessageString(151409), NullIfEmpty(txtDetail09.Text))
            command.Parameters.AddWithValue(GetMessageString(151418), NullIfEmpty(txtDetail10.Text))
            command.Parameters.AddWithValue(GetMessageString(151429), NullIfEmpty(txtDetail11.Text))
            command.Parameters.AddWithValue(GetMessageString(151440), NullIfEmpty(txtDetail12.Text))
            command.Parameters.AddWithValue(GetMessageString(151451), NullIfEmpty(txtDetail13.Text))
            command.Parameters.AddWithValue(GetMessageString(151462), NullIfEmpty(txtDetail14.Text))
            command.Parameters.AddWithValue(GetMessageString(151473), NullIfEmpty(txtDetail15.Text))
            command.Parameters.AddWithValue(GetMessageString(151484), NullIfEmpty(txtDetail16.Text))
            command.Parameters.AddWithValue(GetMessageString(151495), NullIfEmpty(txtDetail17.Text))
            command.Parameters.AddWithValue(GetMessageString(151506), NullIfEmpty(txtDetail18.Text))
            command.Parameters.AddWithValue(GetMessageString(151517), NullIfEmpty(txtDetail19.Text))
            command.Parameters.AddWithValue(GetMessageString(151528), NullIfEmpty(txtDetail20.Text))
            command.Parameters.AddWithValue(GetMessageString(151539), NullIfEmpty(txtDetail21.Text))
            command.Parameters.AddWithValue(GetMessageString(151554), NullIfEmpty(txtDetail22.Text))

            ' As with the history check boxes, each detail check box sends True or False.
            command.Parameters.AddWithValue(GetMessageString(151569), chkDetail01.Checked)
            command.Parameters.AddWithValue(GetMessageString(151582), chkDetail02.Checked)
            command.Parameters.AddWithValue(GetMessageString(151595), chkDetail03.Checked)
            command.Parameters.AddWithValue(GetMessageString(151608), chkDetail04.Checked)
            command.Parameters.AddWithValue(GetMessageString(151621), chkDetail05.Checked)
            command.Parameters.AddWithValue(GetMessageString(151634), chkDetail06.Checked)
            command.Parameters.AddWithValue(GetMessageString(151647), chkDetail07.Checked)
            command.Parameters.AddWithValue(GetMessageString(151660), chkDetail08.Checked)
            command.Parameters.AddWithValue(GetMessageString(151673), chkDetail09.Checked)
            command.Parameters.AddWithValue(GetMessageString(151686), chkDetail10.Checked)
            command.Parameters.AddWithValue(GetMessageString(151701), chkDetail11.Checked)
            command.Parameters.AddWithValue(GetMessageString(151716), chkDetail12.Checked)

            command.Parameters.AddWithValue(GetMessageString(151731), NullIfEmpty(txtDetail23.Text))
            command.Parameters.AddWithValue(GetMessageString(151744), NullIfEmpty(txtDetail24.Text))
            command.Parameters.AddWithValue(GetMessageString(151757), NullIfEmpty(txtDetail25.Text))
            command.Parameters.AddWithValue(GetMessageString(151770), NullIfEmpty(txtDetail26.Text))
            command.Parameters.AddWithValue(GetMessageString(151783), NullIfEmpty(txtDetail27.Text))
            command.Parameters.AddWithValue(GetMessageString(151796), NullIfEmpty(txtDetail28.Text))
            command.Parameters.AddWithValue(GetMessageString(151809), NullIfEmpty(txtDetail29.Text))

            ' Detail amounts are converted with DecimalOrNull, matching how the history amounts
            ' are sent.
            command.Parameters.AddWithValue(GetMessageString(151822), DecimalOrNull(txtDetailAmount01.Text))
            command.Parameters.AddWithValue(GetMessageString(151837), DecimalOrNull(txtDetailAmount02.Text))
            command.Parameters.AddWithValue(GetMessageString(151852), DecimalOrNull(txtDetailAmount03.Text))
            command.Parameters.AddWithValue(GetMessageString(151867), DecimalOrNull(txtDetailAmount04.Text))
            command.Parameters.AddWithValue(GetMessageString(151882), DecimalOrNull(txtDetailAmount05.Text))
            command.Parameters.AddWithValue(GetMessageString(151897), DecimalOrNull(txtDetailAmount06.Text))
            command.Parameters.AddWithValue(GetMessageString(151912), DecimalOrNull(txtDetailAmount07.Text))
            command.Parameters.AddWithValue(GetMessageString(151927), DecimalOrNull(txtDetailAmount08.Text))
            command.Parameters.AddWithValue(GetMessageString(151942), DecimalOrNull(txtDetailAmount09.Text))
            command.Parameters.AddWithValue(GetMessageString(151957), DecimalOrNull(txtDetailAmount10.Text))
            command.Parameters.AddWithValue(GetMessageString(151974), DecimalOrNull(txtDetailAmount11.Text))
            command.Parameters.AddWithValue(GetMessageString(151991), DecimalOrNull(txtDetailAmount12.Text))

            ' Commit follows only after this second execute returns, so a failure in either
            ' statement leaves neither saved.
            command.Transaction = trans
            command.ExecuteScalar()

            '-------------------------------------------'
            ' Everything committed to SQL successfully  '
            '-------------------------------------------'
            trans.Commit()

        Catch ex As Exception
            ' Rollback happens before Close because rolling back needs the connection still open.
            If trans IsNot Nothing Then
                trans.Rollback()
            End If
            Cursor = Cursors.Default
            gConnection.Close()

            ' Exit Sub skips the audit, reset and reload, so the user's entries stay on screen for
            ' another attempt.
            CreateErrorEMailMessage(Me, GetMessageString(168711), ex.Message, True, "")

            Exit Sub
        End Try

        ' First audit entry, keyed by the prospective id that was just saved.
        InsertAudit(sCaller, sCaption, iProspectiveId)

        ' Emptying the fields here keeps values from being carried over to the next patient.
        ResetNewPatientHistoryPopup()

        ' reload pat hist combo list
        cboNewPatientList.Items.Clear()
        ' Clearing first means the list holds only what FillPatientComboBox adds now.
        FillPatientComboBox()

        FillComboBoxQuickClick()

        ' default selected index of combobox to not confuse the next patient use
        cboNewPatientList.SelectedIndex = iIndexSaved

        ' On the success path the connection is closed here, after the reloads; the failure path
        ' closes it in the Catch block.
        gConnection.Close()

        Me.Cursor = Cursors.Default
        Me.Refresh()

        ' Second audit entry, under the form's name and with id 0, written after the form has been
        ' refreshed.
        InsertAudit(Me.Name, GetMessageString(41343), 0)
    End Sub

    ' Empties the new-patient history fields after a save.
    Private Sub ResetNewPatientHistoryPopup()
        ' Any text box added to the save must also be added here, or it keeps its old value when
        ' the next patient is entered.
        For Each box As TextBox In New TextBox() {txtNewPatListYear, txtNewPatListName, txtNewPatListNote, txtHistory01, txtHistory02, _
            txtHistory03, txtHistory04, txtHistory05, txtHistory06, txtHistory07, txtHistory08, _
            txtHistory09, txtHistory10, txtHistory11, txtHistory12, txtHistoryAmount01, txtHistory13, _
            txtHistoryDate01, txtHistory14, txtHistory15, txtHistory16, txtHistory17, txtHistory18, _
            txtHistory19, txtHistory20, txtHistory21, txtHistory22, txtHistory23, txtHistory24, _
            txtHistory25, txtHistory26, txtHistory27, txtHistory28, txtHistory29, txtHistory30, _
            txtHistoryAmount02, txtHistoryDate02, txtHistory31, txtHistory32, txtHistory33, txtHistory34, _
            txtHistory35, txtHistory36, txtHistoryNumber01, txtHistoryNumber02, txtHistory37, txtHistory38, _
            txtHistory39, txtDetail01, txtDetail02, txtDetail03, txtDetail04, txtDetail05, txtDetail06, _
            txtDetail07, txtDetail08, txtDetail09, txtDetail10, txtDetail11, txtDetail12, txtDetail13, _
            txtDetail14, txtDetail15, txtDetail16, txtDetail17, txtDetail18, txtDetail19, txtDetail20, _
            txtDetail21, txtDetail22, txtDetail23, txtDetail24, txtDetail25, txtDetail26, txtDetail27, _
            txtDetail28, txtDetail29, txtDetailAmount01, txtDetailAmount02, txtDetailAmount03, _
            txtDetailAmount04, txtDetailAmount05, txtDetailAmount06, txtDetailAmount07, txtDetailAmount08, _
            txtDetailAmount09, txtDetailAmount10, txtDetailAmount11, txtDetailAmount12}
            box.Text = ""
        Next
        For Each box As ComboBox In New ComboBox() {cboHistory01, cboHistory02, cboHistory03, cboHistory04, cboHistory05, cboHistory06}
            ' An index of -1 means no selection, which the save's SelectedIndex > 0 test turns
            ' into NULL.
            box.SelectedIndex = -1
        Next
        For Each box As CheckBox In New CheckBox() {chkCompleted, chkHistory01, chkHistory02, chkHistory03, chkDetail01, chkDetail02, chkDetail03, _
            chkDetail04, chkDetail05, chkDetail06, chkDetail07, chkDetail08, chkDetail09, chkDetail10, _
            chkDetail11, chkDetail12}
            ' Unchecked boxes are saved as False on the next save.
            box.Checked = False
        Next
    End Sub

    ' The business entity names entered for the patient, NULL when none.
    Private Function GetBusinessEntityNameList() As Object
        ' Trim removes leading and trailing spaces, so " North Clinic " is sent as "North Clinic"
        ' and a box of only spaces gives NULL; the Object return type lets it carry either DBNull
        ' or a String.
        If Trim(txtBusinessEntity.Text) = "" Then Return DBNull.Value
        Return Trim(txtBusinessEntity.Text)
    End Function

End Class
