' Handles the patient commands of the main form: adding a diagnosis, deleting prescriptions,
' procedures and patients, and opening the waiting list, scan, letter and options forms. It also
' edits the image category settings held in ProgramOptions. Each database write runs one command
' on the shared gConnection, opening it only when it is closed and closing it again on success and
' on failure, with failures passed to CreateErrorEMailMessage. After a delete the matching grid or
' patient list is refilled. Most commands first check for a chosen patient, appointment or grid
' row and stop when there is none.
Imports System.Data.SqlClient
Imports Platinum.modGeneric

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Const strApplication As String = "Platinum"
    Private Const strInformation As String = "Information"
    Private Const strNoPatientSelected As String = "No patient is selected."
    ''' <summary>
    ''' Prefix joined to a noun for InputBox prompts, e.g. adding "Tooth Image category" gives
    ''' "Please enter the new Tooth Image category".
    ''' </summary>
    Private Const strInputBoxPleaseEnterNew As String = "Please enter the new "
    Private Const strCategoriesChangedTeethImages As String = "The image categories have been changed."

    ''' <summary>
    ''' Set to True when cmdPatientProcedures_Click reveals the procedure selector and print button.
    ''' </summary>
    Private blnPatientProcedures As Boolean
    ''' <summary>
    ''' Key used by cmdPatientWaitingList_Click to load the appointment whose patient and start date
    ''' fill in the waiting-list form.
    ''' </summary>
    Private AppointmentID As Integer
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents tabPatientProcedures As System.Windows.Forms.TabPage
    Friend WithEvents cboSelectPatients As System.Windows.Forms.ComboBox
    Friend WithEvents grdPatientProcedures As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents grdPatientPrescriptions As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents cmdPatientProceduresPrint As System.Windows.Forms.Button
    Friend WithEvents cboPatientProceduresSelect As System.Windows.Forms.ComboBox
    Friend WithEvents cmdPatientProcedures As System.Windows.Forms.Button

    Private Sub cmdPatientDiagnosisAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddProcedure.Click, mnuAddProcedure.ItemClick
        Dim PatientID As Long = CLng(CType(cboSelectPatients.SelectedItem, Combo_Item).Item_Value)
        ' An ID of 0 is treated as no patient, so the user gets a message and the dialog is not
        ' opened.
        If (PatientID = 0) Then MsgBox(strNoPatientSelected, MsgBoxStyle.Exclamation, strInformation) : Exit Sub
        Me.Cursor = Cursors.WaitCursor
        ' The patient ID and activity type 3 are written into the dialog's text boxes before
        ' LoadProcedures is called, so they are in place when it runs.
        FormAlreadyOpen(frmAddDiagnosis, True)
        frmDiagnosis.txtPatientId.Text = PatientID
        frmDiagnosis.txtActivityTypeId.Text = 3
        frmDiagnosis.LoadProcedures()
        ' The title uses the trimmed text of cboSelectPatients, giving "Add Diagnosis - <name> -
        ' Platinum".
        frmDiagnosis.Text = "Add Diagnosis - " + strSelectedPatientName + " - Platinum"
        ' The cursor is reset before ShowDialog, because ShowDialog blocks until the dialog
        ' closes.
        Me.Cursor = Cursors.Default
        frmDiagnosis.ShowDialog()
    End Sub

    Private Sub cmdDeletePrescription_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeletePrescription.Click, mnuDeletePrescription.ItemClick
        Dim strText As String
        Dim intPrescriptionID As Integer
        ' GetDataRow gives Nothing when the focused handle has no data row, so the handler quits
        ' without a prompt.
        Dim row As DataRow = grdPatientPrescriptions.GetDataRow(grdPatientPrescriptions.FocusedRowHandle)
        If row Is Nothing Then Exit Sub
        ' Column 1 of the grid row supplies the text shown in the prompt, and column 0 supplies
        ' the prescription ID used as the key.
        strText = row(1)
        intPrescriptionID = row(0)
        If MsgBox("Delete prescription - " + strText + "?", MsgBoxStyle.YesNo, strApplication) = MsgBoxResult.No Then Exit Sub
        Dim strSQL As String
        Dim cmdWrite As SqlCommand
        Try
            strSQL = "DELETE From Prescriptions WHERE PrescriptionID = " & intPrescriptionID
            cmdWrite = New SqlCommand(strSQL, gConnection)
            ' The connection is shared by the form, so it is opened only if closed and is closed
            ' again after the write.
            If gConnection.State = ConnectionState.Closed Then cmdWrite.Connection.Open()
            Dim intRowsChanged As Integer = cmdWrite.ExecuteNonQuery
            gConnection.Close()
        Catch ex As Exception
            gConnection.Close()
            Call CreateErrorEMailMessage(Me, "cmdDeletePrescription_Click", ex.Message, True, "")
            Call gConnection.Close()
        End Try
        ' The grid is reloaded after the Try block whether or not the delete worked, so it shows
        ' the table as it now stands.
        GetPatientPrescriptions()
    End Sub

    Private Sub cmdDeleteProcedure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteProcedure.Click, mnuDeleteProcedure.ItemClick, mnuDeleteProcedures.ItemClick
        Dim strText As String
        Dim intProcedureID As Integer
        ' Same steps as the prescription delete: column 1 for the prompt text, column 0 for the
        ' procedure key.
        Dim row As DataRow = grdPatientProcedures.GetDataRow(grdPatientProcedures.FocusedRowHandle)
        If row Is Nothing Then Exit Sub
        strText = row(1)
        intProcedureID = row(0)
        If MsgBox("Delete procedure - " + strText + "?", MsgBoxStyle.YesNo, strApplication) = MsgBoxResult.No Then Exit Sub
        Dim strSQL As String
        Dim cmdWrite As SqlCommand
        Try
            strSQL = "DELETE From Procedures WHERE ProcedureID = " & intProcedureID
            cmdWrite = New SqlCommand(strSQL, gConnection)
            If gConnection.State = ConnectionState.Closed Then cmdWrite.Connection.Open()
            Dim intRowsChanged As Integer = cmdWrite.ExecuteNonQuery
            gConnection.Close()
        Catch ex As Exception
            gConnection.Close()
            Call CreateErrorEMailMessage(Me, "cmdDeleteProcedure_Click", ex.Message, True, "")
            Call gConnection.Close()
        End Try
        ' The procedures grid is reloaded whether or not the delete succeeded.
        GetPatientProcedures()
    End Sub

    ' GetPatients lists active patients only, so the patient is made inactive and the list refilled.
    Private Sub btnDeletePatient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeletePatient.Click, BtnPatientDelete.ItemClick, DeletePatientToolStripMenuItem.Click
        If ValidatePatient() = False Then Exit Sub
        If MsgBox("Delete patient - " + CurrentPatient + "?", MsgBoxStyle.YesNo, strApplication) = MsgBoxResult.No Then Exit Sub
        ' The ID comes from cboPatients and is sent as a parameter, not from cboSelectPatients,
        ' which the diagnosis command reads.
        Dim cmdWrite As New SqlCommand("UPDATE Patient SET Active = 0 WHERE PatientID = @PatientID", gConnection)
        cmdWrite.Parameters.AddWithValue("@PatientID", CType(cboPatients.SelectedItem, Combo_Item).Item_Value)
        Try
            If gConnection.State = ConnectionState.Closed Then cmdWrite.Connection.Open()
            cmdWrite.ExecuteNonQuery()
            gConnection.Close()
        Catch ex As Exception
            gConnection.Close()
            Call CreateErrorEMailMessage(Me, "btnDeletePatient_Click", ex.Message, True, "")
        End Try
        ' Selecting index 0 after the refill moves the selection off the removed patient to the
        ' first entry of the list.
        FillPatientComboBox()
        cboPatients.SelectedIndex = 0
    End Sub

    Private Sub cmdPatientDiagnosis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewPatientDiagInfo.Click, bbDiagnosis.ItemClick
        ' The button, the menu item and the label all lead to ShowPatientDiagnosis.
        ShowPatientDiagnosis(Me, e)
    End Sub

    Private Sub lblPatientDiagnosis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDiagnosis.Click
        ShowPatientDiagnosis(Me, e)
    End Sub

    Private Sub mnuPatientOpportunity_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuPatientOpportunity.ItemClick
       If ValidatePatient() = False Then Exit Sub
       frmPatientOpportunity.Show()
    End Sub

    Private Sub mnuAddNewPatient_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbWaitingList.ItemClick
        ' As with the other child forms here, FormAlreadyOpen is called with True before the form
        ' is shown.
        FormAlreadyOpen(frmWaitingList, True)
        frmWaitingList.Show()
    End Sub

    Private Sub cmdPatientWaitingList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddToWaitingList.Click
        Dim objAppointment As New clsAppointment
        ' The appointment loaded by AppointmentID supplies both the patient ID and the start date
        ' used below.
        objAppointment.GetAppointmentByUniqueID(AppointmentID)
        Dim intPatientID As Integer = objAppointment.PatientId

        Dim intLoc As Integer
        FormAlreadyOpen(frmAddWaitingList, True)
        frmAddWaitingList.Show()
        Try
            ' FindStringExact returns the first item that is the ID text, or -1 when none
            ' is. An index of -1 clears the selection.
            intLoc = frmAddWaitingList.cbopatientIndex.FindStringExact(intPatientID)
            ' The index found in cbopatientIndex is applied to cboPatient, so both lists must
            ' be in the same order.
            frmAddWaitingList.cboPatient.SelectedIndex = intLoc
        Catch
            ' If the lookup throws, the first entry of cboPatient is selected instead.
            frmAddWaitingList.cboPatient.SelectedIndex = 0
        End Try
        ' The expiry date defaults to the appointment's start, and the patient box is locked so
        ' the entry stays tied to that patient.
        frmAddWaitingList.deExpires.DateTime = objAppointment.AppointmentStartDate
        frmAddWaitingList.cboPatient.Enabled = False

    End Sub

    Private Sub cmdPatientDoctorsLetters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPatientDoctorsLetters.Click
        ' The doctors' letters button and the patient letters button open the same form letters
        ' window.
        cmdStandardLetters_Click(Me, e)
    End Sub

    Private Sub cmdPatientLetters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPatientLetters.Click
        cmdStandardLetters_Click(Me, e)
    End Sub

    Private Sub cmdPatientProceduresPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPatientProceduresPrint.Click
        ' Prints the page named after TabPage6, then hides the button that reveals the procedure
        ' selector.
        PrintPatientPage(TabPage6.Name.ToString())
        cmdPatientProcedures.Visible = False
    End Sub

    Private Sub cmdPatientProcedures_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPatientProcedures.Click
        blnPatientProcedures = True
        ' The selector and print button are made visible and brought in front of the other tab
        ' controls before the selector is filled from the database.
        cboPatientProceduresSelect.Visible = True
        cboPatientProceduresSelect.BringToFront()
        cmdPatientProceduresPrint.Visible = True
        cmdPatientProceduresPrint.BringToFront()
        PopulateComboFromDatabase(tabPatientProcedures, cboPatientProceduresSelect)
    End Sub

    Private Sub cboPatientProceduresSelect_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPatientProceduresSelect.SelectedIndexChanged
        ' Picking an entry fills the procedures tab from that selection.
        PopulatePatientPage(cboPatientProceduresSelect, tabPatientProcedures)
    End Sub

    Private Sub cmdScanDocs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuScanDocs.Click, bbScanDocs.ItemClick
        If ValidateAppointment() = False Then Exit Sub
        Dim objAppointment As clsAppointment
        Dim intPatientID As Integer
        Dim intLoc As Integer
        Dim strPatientName As String = ""

        FormAlreadyOpen(frmScanDocs, True)

        objAppointment = New clsAppointment
        ' Takes the appointment selected in the calendar through GetAppointmentId, unlike the
        ' waiting-list command, which uses AppointmentID.
        objAppointment.GetAppointmentByUniqueID(GetAppointmentId())
        intPatientID = objAppointment.PatientId
        strPatientName = objAppointment.PatientName
        frmScanDocs.Show()

        Try
            ' The patient ID is searched in cmbsearchName and the index found is applied to
            ' cmb_Physicians, so both lists must be in the same order; a miss gives -1 and clears
            ' the selection.
            intLoc = frmScanDocs.cmbsearchName.FindStringExact(intPatientID)
            frmScanDocs.cmb_Physicians.SelectedIndex = intLoc
        Catch
            frmScanDocs.cmb_Physicians.SelectedIndex = 0
        End Try

        ' Locked so the scan stays with the appointment's patient.
        frmScanDocs.cmb_Physicians.Enabled = False
    End Sub

    Private Sub mnuCategoriesImages_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuAddDocCategory.ItemClick
        Dim strImageCategories As String = InputBox("Please enter new Image category", "User Image Categories", "")
        ' InputBox also returns an empty string on Cancel, so cancelling ends here with the
        ' message.
        If strImageCategories = "" Then
            MsgBox("Category cannot be empty", MsgBoxStyle.Information, "Image Categories")
            Exit Sub
        Else
            ' Longer input is cut to its first 50 characters, e.g. a 60-character entry keeps
            ' characters 1 to 50.
            If Len(strImageCategories) > 50 Then
                strImageCategories = strImageCategories.Substring(0, 50).ToString
            End If
            Try
                Dim strSQL As String
                ' ProgramOptions holds one row; each value written there becomes a new image
                ' category, which the scan form offers and Delete Category lists.
                strSQL = "UPDATE ProgramOptions SET ImageCategories = @ImageCategories"
                Dim cmdWrite As New SqlCommand(strSQL, gConnection)
                cmdWrite.Parameters.AddWithValue("@ImageCategories", strImageCategories)
                If gConnection.State = ConnectionState.Closed Then cmdWrite.Connection.Open()
                cmdWrite.ExecuteNonQuery()
                gConnection.Close()
                LogMessage(strCategoriesChangedTeethImages)
            Catch ex As Exception
                gConnection.Close()
                Call CreateErrorEMailMessage(Me, "mnuCategoriesImages_ItemClick", ex.Message, True, "")
            End Try
        End If
    End Sub

    Private Sub mnuScanDocuments_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuScanDocuments.ItemClick
        If ValidateAppointment() = False Then Exit Sub
        Dim objProgramOptions As New clsProgramOptions
        objProgramOptions.GetProgramOptions()

        ' With no images path set, the user is sent to the program options instead of the scan
        ' form.
        If objProgramOptions.ImagesPath = "" Then
            MsgBox("Please set the images path in the program options first.", MsgBoxStyle.Exclamation, "Images Path")
            ShowProgramOptions()
        Else
            FormAlreadyOpen(frmScanDocs, True)
            Me.Cursor = Cursors.WaitCursor
            frmScanDocs.Show()
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub mnuUserDeleteImageCategory_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuDeleteCategory.ItemClick
        FormAlreadyOpen(frmDeleteImageCategory, True)
        Me.Cursor = Cursors.WaitCursor
        frmDeleteImageCategory.Show()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub mnuToothCategories_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuAnnotation.ItemClick
        Dim objProgramOptions As New clsProgramOptions
        objProgramOptions.GetProgramOptions()

        ' The current ScannerAnnotation is offered as the InputBox default, so the user edits the
        ' existing value rather than retyping it.
        Dim strTemp As String = objProgramOptions.ScannerAnnotation
        Dim strToothCategories As String = InputBox(strInputBoxPleaseEnterNew + "Tooth Image category", "User Defined Image Categories", strTemp)
        If strToothCategories = "" Then
            MsgBox("Image category cannot be empty", MsgBoxStyle.Information, "Image Categories")
            Exit Sub
        Else
            ' Longer input is cut to 200 characters, four times the limit used for image
            ' categories.
            If Len(strToothCategories) > 200 Then
                strToothCategories = strToothCategories.Substring(0, 200).ToString
            End If
            Try
                Dim strSQL As String
                strSQL = "UPDATE ProgramOptions SET ScannerAnnotation = @ScannerAnnotation"
                Dim cmdWrite As New SqlCommand(strSQL, gConnection)
                cmdWrite.Parameters.AddWithValue("@ScannerAnnotation", strToothCategories)
                If gConnection.State = ConnectionState.Closed Then cmdWrite.Connection.Open()
                Dim intRowsChanged As Integer = cmdWrite.ExecuteNonQuery
                gConnection.Close()
                LogMessage(strCategoriesChangedTeethImages)
            Catch ex As Exception
                gConnection.Close()
                Call CreateErrorEMailMessage(Me, "mnuToothCategories_ItemClick", ex.Message, True, "")
            End Try
        End If
    End Sub

    Private ReadOnly Property strSelectedPatientName() As String
        Get
            ' Trim removes the spaces around the patient text shown in the combo box.
            Return Trim(cboSelectPatients.Text)
        End Get
    End Property

    ' A patient must be picked for the job; if none is, the user is told so.
    Private Function ValidatePatient() As Boolean
        If IsPatientSelected() Then Return True
        MsgBox(strNoPatientSelected, MsgBoxStyle.Exclamation, strInformation)
        Return False
    End Function

    ' An appointment must be selected in the calendar for the job; if none is, the user is told so.
    Private Function ValidateAppointment() As Boolean
        ' A returned ID of 0 is taken to mean no appointment is selected.
        If GetAppointmentId() <> 0 Then Return True
        MsgBox("No appointment is selected.", MsgBoxStyle.Exclamation, strInformation)
        Return False
    End Function

    ' Shows the diagnoses of the patient on the patient tabs.
    Private Sub ShowPatientDiagnosis(ByVal sender As Object, ByVal e As EventArgs)
        ' The tab is switched even when no patient is chosen, but diagnoses load only for an index
        ' above 0, so the first entry of cboPatients loads nothing.
        tabPatientInformation.SelectedTab = tabPrescriptions
        If cboPatients.SelectedIndex > 0 Then GetPatientDiagnosis()
    End Sub

    ' The standard letters of the patient are the form letters.
    Private Sub cmdStandardLetters_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' The sender and event arguments are not used; every caller gets the same form.
        frmFormLetters.Show()
    End Sub

    Private Sub ShowProgramOptions()
        ' Modal with the main form as owner, so the options dialog must be closed before the user
        ' returns to the main form.
        frmOptions.ShowDialog(Me)
    End Sub

End Class
