' Loads the patient picked in cboPatients into the main form. Picking a patient clears the detail
' and comment fields, then fills the diagnosis, prescription and procedure grids, the General-tab
' fields, the account label, the latest anthropometrics and vitals summaries, and the labs grid.
' The loaders either read the patient ID again from cboPatients.SelectedItem or are handed it by
' the selection handler. GetLabs, GetHeightWeight and LoadPatientRecord share gConnection, close
' it after a failure and report errors through CreateErrorEMailMessage. Entering the combo first
' offers to save unsaved edits, because a new pick overwrites the fields.
Imports OSSMTP_Plus
Imports System.Net.Mail
Imports System.Data
Imports System.Data.SqlClient
Imports System.Math
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports DevExpress
Imports DevExpress.XtraEditors
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.Xml
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTab

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ' Set while a patient is being loaded from the list, and the names as they stood after it.
    Private lfw_tabPatients As Boolean
    ''' <summary>
    ''' Raised at the start of cboPatients_SelectedIndexChanged and lowered at its last steps, so it
    ''' reads True only while that handler is running.
    ''' </summary>
    Private lfw_cbo_SelectedIndexChanged As Boolean
    Private lfw_strOriginalLName As String
    Private lfw_strOriginalFName As String

    ''' <summary>
    ''' Runs when the combo gains focus, before the user can pick another patient, because the pick
    ''' clears the fields and would lose any unsaved edits.
    ''' </summary>
    Private Sub cboPatients_Enter(sender As System.Object, e As System.EventArgs) Handles cboPatients.Enter
        If PatientDirty() Then
            If MsgBox(modGlobal.applicationName & " has not been saved. Do you want to save the changes now?", vbYesNo, modGlobal.applicationName) = vbYes Then
                ' Goes through the save button's handler rather than saving directly. Answering No
                ' keeps the edits only until the next pick clears them.
                Call btnSaveChk_Click(Me, e)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Moves focus to the last-name box. The result of Focus is not used.
    ''' </summary>
    Private Sub cboPatients_Leave(sender As System.Object, e As System.EventArgs) Handles cboPatients.Leave
        Dim blnSuccess As Boolean = txtLastName.Focus()
    End Sub

    Private Sub cboPatients_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPatients.SelectedIndexChanged
        ' This handler clears lfw_tabPatients, so any later test of it sees False after a pick.
        lfw_tabPatients = False
        lfw_cbo_SelectedIndexChanged = True

        ' The clearing runs before any load, so a field that no loader fills is left empty rather
        ' than showing the previous patient's value.
        ClearPatientDetails()    ' Clear the Details
        ClearPatientComments()    ' Clear the Comments
        lfw_strOriginalLName = "" & Trim(txtLastName.Text)
        lfw_strOriginalFName = "" & Trim(txtFirstName.Text)

        Dim lngPatID As Long
        ' Each of these three fills the same activity procedure with type 1, 2 or 3 and reads the
        ' patient from the combo itself. A patient ID beyond Integer range would make their CInt
        ' throw.
        GetPatientDiagnosis()
        GetPatientPrescriptions()
        GetPatientProcedures()
        ' SelectedItem must be a Combo_Item. Each loader above reads it again on its own rather
        ' than taking this value.
        lngPatID = CType(cboPatients.SelectedItem, Combo_Item).Item_Value
        ' LoadPatientRecord overwrites the last and first name boxes, so _CurrentCtx below is
        ' built from the newly loaded names.
        LoadPatientRecord(lngPatID)
        _CurrentCtx = Trim(txtLastName.Text) & ", " & Trim(txtFirstName.Text) ' the picked patient, as the diagnosis form's title names it
        ' Any count above zero counts as having an account. For example, 2 gives the dark-blue
        ' "exists" text, and 0 gives the black "No account" text.
        Dim CurrRowAccount As Integer = modGlobal.GetPatientAccountCount(CInt(lngPatID))
        If CurrRowAccount > 0 Then
            lblPatientAccount.Text = "Account exists for patient."
            lblPatientAccount.ForeColor = Color.DarkBlue
        Else
            lblPatientAccount.Text = "No account for this patient."
            lblPatientAccount.ForeColor = Color.Black
        End If
        ' Fills dgvHeightWeight in the order the procedure returns rows, and the summaries below
        ' read only its first row.
        GetHeightWeight(CInt(lngPatID))

        Dim blnsuccess As Boolean
        ' GetHeightWeight clears the grid first and logs its own errors, so a failed load shows
        ' the no-anthropometrics text, the same as an empty result. The grid's new-row line is no record.
        blnsuccess = IIf(dgvHeightWeight.RowCount > 0 AndAlso Not dgvHeightWeight.Rows(0).IsNewRow, True, False)
        If blnsuccess = True Then
            ' In VB, + binds tighter than &, so " " + cell 2 is joined first. With cells 1..3
            ' holding "5", "170" and "72", the result is "5 170 cm, 72". Cell 0 is not shown.
            txtLatestHeightWeight.Text = dgvHeightWeight.Rows(0).Cells(1).Value & " " + dgvHeightWeight.Rows(0).Cells(2).Value & " cm, " & dgvHeightWeight.Rows(0).Cells(3).Value
            ceHeightWeight.Text = dgvHeightWeight.Rows(0).Cells(1).Value & " / " + dgvHeightWeight.Rows(0).Cells(2).Value & " " & dgvHeightWeight.Rows(0).Cells(3).Value
        Else
            txtLatestHeightWeight.Text = "No anthropometrics on file."
            ceHeightWeight.Text = "...no data..."
        End If
        ' The vitals grid is checked the same way as the height grid, and its first row feeds both
        ' summaries.
        GetVitals(CInt(lngPatID))
        blnsuccess = IIf(dgvVitals.RowCount > 0 AndAlso Not dgvVitals.Rows(0).IsNewRow, True, False)
        If blnsuccess = True Then
            ' Cell 1 is formatted as day, short month name and year here, and as month/day/year
            ' for ceVitals. Cells 2 to 4 are joined unformatted.
            txtLatestVitals.Text = Format(dgvVitals.Rows(0).Cells(1).Value, "dd-MMM-yyyy") & " at " + dgvVitals.Rows(0).Cells(2).Value & ": BP " & dgvVitals.Rows(0).Cells(3).Value & " - Complaint " & dgvVitals.Rows(0).Cells(4).Value
            ceVitals.Text = Format(dgvVitals.Rows(0).Cells(1).Value, "MM/dd/yyyy") & "                  " + dgvVitals.Rows(0).Cells(2).Value & " / " & dgvVitals.Rows(0).Cells(3).Value & "                  " & dgvVitals.Rows(0).Cells(4).Value
        Else
            txtLatestVitals.Text = "Patient has no vitals on file."
            ceVitals.Text = "<<No Vitals Found>>"
        End If
        GetLabs()
        ' Focus returns to the combo, which fires cboPatients_Enter again, so the unsaved-edit
        ' prompt runs against the freshly loaded record.
        Dim bln As Boolean = cboPatients.Focus()

        lfw_cbo_SelectedIndexChanged = False

        ' The label is enabled only after a pick has run this far.
        lblPatientAccount.Enabled = True

    End Sub

    ' Reads the picked patient's record and its deletion record, as UpdatePatient saves them, and
    ' shows its name, address, date of birth and phones on the General tab. Where the quick add and
    ' the patient tab keep one value under two names, the quick add's is shown first.
    Private Sub LoadPatientRecord(ByVal lngPatID As Long)
        ' Fresh DataSets on every call mean no rows from the previous patient remain in either
        ' set.
        DataSet_Patient = New DataSet
        DataSet_PatientDeletion = New DataSet
        DataAdaptor_Patient = New SqlDataAdapter("SELECT * FROM Patient WHERE PatientID = @PatientID", gConnection)
        DataAdaptor_Patient.SelectCommand.Parameters.AddWithValue("@PatientID", lngPatID)
        Try
            DataAdaptor_Patient.Fill(DataSet_Patient, TableName_Patient)
            dsPatient = DataSet_Patient ' the stored record the unsaved-edit check compares with
            ' A patient without a deletion record gets an empty one, which UpdatePatient then updates.
            DataAdaptor_Patient.SelectCommand.CommandText = "INSERT INTO PatientDeletion (PatientID) SELECT PatientID FROM Patient WHERE PatientID = @PatientID " &
                "AND NOT EXISTS (SELECT 1 FROM PatientDeletion WHERE PatientID = @PatientID); SELECT * FROM PatientDeletion WHERE PatientID = @PatientID"
            ' The same adapter is reused with new command text. Its @PatientID parameter stays
            ' attached, so the insert and the select both use lngPatID, and Fill takes the rows
            ' from the batch's SELECT.
            DataAdaptor_Patient.Fill(DataSet_PatientDeletion, TableName_PatientDeletion)
        Catch ex As Exception
            ' On failure the method returns before touching the text boxes, so they keep whatever
            ' the caller's clearing left.
            gConnection.Close()
            CreateErrorEMailMessage(Me, "LoadPatientRecord", ex.Message, True, "")
            Exit Sub
        End Try
        ' No patient (the blank entry): the fields are emptied.
        Dim row As DataRow = DataSet_Patient.Tables(TableName_Patient).NewRow()
        If DataSet_Patient.Tables(TableName_Patient).Rows.Count > 0 Then row = DataSet_Patient.Tables(TableName_Patient).Rows(0)
        ' Returns column name unless it is DBNull, and otherwise column other, as trimmed text.
        ' For example, if City is null and Suburb holds text, the Suburb text shows, and if both
        ' are null the result is "". Both columns must exist in the SELECT * result, and this
        ' lookup runs outside the Try.
        Dim value = Function(name As String, other As String) ("" & If(IsDBNull(row(name)), row(other), row(name)).ToString).Trim()
        txtLastName.Text = value("LastName", "LastName")
        txtFirstName.Text = value("FirstName", "FirstName")
        txtMI.Text = value("MiddleName", "MiddleName")
        txtTitle.Text = value("Title", "Title")
        ' The patient number falls back to the Password column when PatientNumber is null.
        txtPatientNumber.Text = value("PatientNumber", "Password")
        txtAddress1.Text = value("Address1", "AddressLine1")
        txtAddress2.Text = value("Address2", "AddressLine2")
        txtCity.Text = value("City", "Suburb")
        txtState.Text = value("State", "State")
        txtZipCode.Text = value("ZipCode", "Postcode")
        ' A null date of birth shows as empty. Otherwise CDate needs a value convertible to a
        ' date, and the box shows it as month/day/year.
        txtDOB.Text = If(IsDBNull(row("DateOfBirth")), "", Format(CDate(row("DateOfBirth")), "MM/dd/yyyy"))
        txtHomePhone.Text = value("HomePhone", "Home")
        txtWorkPhone.Text = value("WorkPhone", "Work")
        txtMobilePhone.Text = value("CellPhone", "Mobile")
        txtEmail.Text = value("Email", "Email")
    End Sub

    ''' <summary>
    ''' Reloads the labs grid for the combo's current patient from usp_GetPatientLabs, then sets
    ''' column widths, alignment and editors by field name.
    ''' </summary>
    Public Sub GetLabs()
        Dim lngPatID As Long
        lngPatID = CType(cboPatients.SelectedItem, Combo_Item).Item_Value

        Dim dtb As New DataTable()
        Dim dst As New DataSet()

        Dim sdtb As New SqlDataAdapter()
        Dim strSQL As String = "usp_GetPatientLabs"
        ' Removing the old columns lets the grid build its columns from the new table, so the
        ' settings below find fresh columns.
        gvLabs.Columns.Clear()
        dtb.Clear()
        dst.Clear()

        Try
            ' Opens the connection only when it is not already open, and closes it after Fill
            ' whatever state it was in before.
            If gConnection.State <> ConnectionState.Open Then
                gConnection.Open()
            End If
            sdtb.SelectCommand = New SqlCommand(strSQL, gConnection)
            sdtb.SelectCommand.CommandType = CommandType.StoredProcedure
            ' The parameter name is spelled as the stored procedure expects it and must match
            ' exactly.
            sdtb.SelectCommand.Parameters.AddWithValue("@par_intPatietntID", lngPatID)
            Dim intX As Integer
            intX = sdtb.Fill(dst, "ReturnLabs")
            sdtb.Dispose()
            gConnection.Close()
            dtb = dst.Tables("ReturnLabs")
            gcLabs.DataSource = dtb

            ' Any exception while styling the columns, such as one named here being absent from
            ' the result, silently ends the remaining settings. The data stays bound.
            Try
                gvLabs.Columns("LbID").Visible = False
                gvLabs.Columns("Meta_LastDateSaved").Width = 130
                gvLabs.Columns("Meta_LastDateSaved").AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
                gvLabs.Columns("Meta_LastUser").Width = 160
                gvLabs.Columns("Meta_LastUser").AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
                gvLabs.Columns("Lab_Name").Width = 90
                gvLabs.Columns("Lab_Name").AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
                gvLabs.Columns("TestLink").Width = 300
                gvLabs.Columns("TestLink").AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
                gvLabs.Columns("TestLink").ColumnEdit = riTestLink
                gvLabs.Columns("Learn_More").Width = 100
                gvLabs.Columns("Learn_More").AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
                gvLabs.Columns("Date_Results_Saved").Width = 130
                gvLabs.Columns("Date_Results_Saved").AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
                gvLabs.Columns("Lab_Result").Width = 400
                gvLabs.Columns("Lab_Result").ColumnEdit = riMemoEditLabResults
                gvLabs.Columns("Lab_Result").AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
            Catch ex As Exception

            End Try

        Catch ex As Exception
            ' A load failure closes the connection and reports the error. The grid keeps its
            ' previous data source, with its columns already cleared.
            gConnection.Close()
            CreateErrorEMailMessage(Me, "GetLabs", ex.Message, True, "")
        End Try

    End Sub

    ''' <summary>
    ''' The caller reads only row 0 of the grid afterwards, and the grid's own errors are reported
    ''' from here.
    ''' </summary>
    Public Sub GetHeightWeight(intPatID As Integer)


        ' Cleared before the query, so a failure or an empty result leaves no rows, which the
        ' caller treats as no data.
        dgvHeightWeight.Rows.Clear()

        Try

            Dim cmd As SqlCommand
            Dim reader As SqlDataReader
            Dim strSQL As String = "usp_GetLatestHeightWeight"
            cmd = New SqlCommand(strSQL, gConnection)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@par_intPatietntID", intPatID)
            ' Opens only from the Closed state. Unlike GetLabs, a connection in any other non-open
            ' state is used as it is.
            If gConnection.State = ConnectionState.Closed Then
                cmd.Connection.Open()
            End If
            reader = cmd.ExecuteReader()
            Do While reader.Read()
                ' Rows whose first column is null are skipped entirely, so they never reach the
                ' grid.
                If reader.IsDBNull(0) = False Then
                    ' IIf evaluates both branches, but this line runs only when column 0 is not
                    ' null, so CInt always receives the stored value.
                    Dim intHtFt As Integer = CInt(IIf(reader.IsDBNull(0) = True, "", reader.GetValue(0)))
                    Dim intHtIn As String = CStr(IIf(reader.IsDBNull(1) = True, "", reader.GetValue(1)))
                    ' GetString requires columns 2 and 3 to be string-typed, while columns 0 and 1
                    ' are read as any type.
                    Dim dtKgCm As String = CStr(If(reader.IsDBNull(2) = True, "", reader.GetString(2)))
                    Dim dtLbOz As String = CStr(If(reader.IsDBNull(3) = True, "", reader.GetString(3)))
                    ' Grid cells 0 to 3 take the four values in this order, which is what the
                    ' selection handler's cell indexes rely on.
                    dgvHeightWeight.Rows.Add((intHtFt), (intHtIn), (dtKgCm), (dtLbOz))
                End If
            Loop

            ' The reader is closed before the connection so the connection can be released.
            reader.Close()
            cmd = Nothing
            gConnection.Close()
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, "GetHeightWeight", ex.Message, True, "")
        End Try


    End Sub

    Public Sub GetPatientDiagnosis()
        ' PURPOSE   : GET PATIENT DIAGNOSIS CONDITIONS
        Dim lngPatID As Long
        lngPatID = CType(cboPatients.SelectedItem, Combo_Item).Item_Value
        ' Activity type 1 selects diagnoses. The typed table is replaced by the adapter's Fill for
        ' this patient.
        Me.Usp_GetPatientActivityTableAdapter.Fill(Me.DsActivity.usp_GetPatientActivity, CInt(lngPatID), 1)
    End Sub

    Public Sub GetPatientPrescriptions()
        ' PURPOSE   : GET PATIENT PRESCRIPTIONS
        Dim lngPatID As Long
        lngPatID = CType(cboPatients.SelectedItem, Combo_Item).Item_Value
        ' The same procedure with activity type 2 fills the prescriptions dataset.
        Me.Usp_PrescriptionTableAdapter.Fill(Me.DsPrescriptions.usp_GetPatientActivity, CInt(lngPatID), 2)
    End Sub

    Public Sub GetPatientProcedures()
        ' PURPOSE   : GET PATIENT PROCEDURES CONDITIONS 
        Dim lngPatID As Long
        lngPatID = CType(cboPatients.SelectedItem, Combo_Item).Item_Value
        ' Activity type 3 fills the procedures dataset.
        Me.Usp_ProceduresTableAdapter.Fill(Me.DsProcedures.usp_GetPatientActivity, CInt(lngPatID), 3)
    End Sub


    ''' <summary>
    ''' Resets the detail tab's boxes, combos, options and checks. The last and first name boxes are
    ''' emptied here as well, while the other General-tab fields are left for LoadPatientRecord to
    ''' overwrite.
    ''' </summary>
    Private Sub ClearPatientDetails()
        '
        ' PURPOSE   : CLEAR FIELDS ON TAB
        '
        optDetail1.Checked = True
        txtLastName.Text = ""
        txtFirstName.Text = ""
        txtDetail01.Text = ""
        txtDetail02.Text = ""
        txtDetail03.Text = ""
        cboDetail1.Text = ""
        txtDetail04.Text = ""
        txtDetail05.Text = ""
        txtDetail06.Text = ""
        txtDetail07.Text = ""
        txtDetail08.Text = ""
        txtDetail09.Text = ""
        txtDetail10.Text = ""
        txtDetail11.Text = ""
        txtDetail12.Text = ""
        txtDetail13.Text = ""
        txtDetail14.Text = ""
        txtDetail15.Text = ""
        txtDetail16.Text = ""
        txtDetail17.Text = ""
        txtDetail18.Text = ""
        txtDetail19.Text = ""
        txtDetail20.Text = ""
        txtDetail21.Text = ""
        txtDetail22.Text = ""
        txtDetail23.Text = ""
        txtDetail24.Text = ""
        txtDetail25.Text = ""
        txtDetail26.Text = ""
        txtDetail27.Text = ""
        txtDetail28.Text = ""
        txtDetail29.Text = ""
        txtDetail30.Text = ""
        cboDetail2.Text = ""
        txtDetail31.Text = ""
        txtDetail32.Text = ""
        txtDetail33.Text = ""
        txtDetail34.Text = ""
        txtDetail35.Text = ""
        txtDetail36.Text = ""
        txtDetail37.Text = ""
        txtDetail38.Text = ""
        txtDetail39.Text = ""
        txtDetail40.Text = ""
        txtDetail41.Text = ""
        txtDetail42.Text = ""
        txtDetail43.Text = ""
        txtDetail44.Text = ""
        txtDetail45.Text = ""
        txtDetail46.Text = ""
        txtDetail47.Text = ""
        ' optDetail1 was set first. If both options share a container, this later setting is the
        ' one that stays checked.
        optDetail2.Checked = True
        txtDetail48.Text = ""
        txtDetail49.Text = ""
        txtDetail50.Text = ""
        chkDetail01.CheckState = CheckState.Unchecked
        txtDetail51.Text = ""
        txtDetail52.Text = ""
        txtDetail53.Text = ""
        txtDetail54.Text = ""
        txtDetail55.Text = ""
        txtDetail56.Text = ""
        txtDetail57.Text = ""
        txtDetail58.Text = ""
        txtDetail59.Text = ""
        txtDetail60.Text = ""
        txtDetail61.Text = ""
        txtDetail62.Text = ""
        txtDetail63.Text = ""
        txtDetail64.Text = ""
        txtDetail65.Text = ""
        txtDetail66.Text = ""
        txtDetail67.Text = ""
        txtDetail68.Text = ""
        txtDetail69.Text = ""
        txtDetail70.Text = ""
        txtDetail71.Text = ""

        chkDetail02.Checked = False
        chkDetail03.Checked = False
        chkDetail04.Checked = False
        chkDetail05.Checked = False
        chkDetail06.Checked = False
        chkDetail07.Checked = False
        chkDetail08.Checked = False
        chkDetail09.Checked = False
        chkDetail10.Checked = False
        chkDetail11.Checked = False
        chkDetail12.Checked = False
        chkDetail13.Checked = False
        txtDetail72.Text = ""
        txtDetail73.Text = ""
        txtDetail74.Text = ""
        txtDetail75.Text = ""
        txtDetail76.Text = ""
        txtDetail77.Text = ""
        txtDetail78.Text = ""
        txtDetail79.Text = ""
        txtDetail80.Text = ""
        txtDetail81.Text = ""
        txtDetail82.Text = ""
        txtDetail83.Text = ""
        txtDetail84.Text = ""
        txtDetail85.Text = ""

        txtDetail86.Text = ""
        txtDetail87.Text = ""
        txtDetail88.Text = ""
        txtDetail89.Text = ""
        txtDetail90.Text = ""
        ' Both combos lose their item lists as well as their text, so their choices must be filled
        ' again before they can be picked from.
        cboDetail1.Items.Clear()

        cboDetail2.Items.Clear()
        txtDetail91.Text = ""

    End Sub

    ''' <summary>
    ''' The selection handler clears the comments but loads none back, so they stay empty after a
    ''' pick.
    ''' </summary>
    Private Sub ClearPatientComments()
        txtComments.Text = ""
    End Sub

End Class
