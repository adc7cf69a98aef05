' Event handlers for the main form: opening the current appointment's patient in the dashboard,
' opening basic and legacy note windows locked to that patient, previewing scheduler reports,
' switching the theme, scanning, and pinning the patient banner. Most patient handlers share one
' sequence: load a clsAppointment by pCurAppUniqueID, take its PatientId, and select that patient
' in a combo box by exact text match. The basic-notes handler also builds a folder path from the
' configured notes path, then either loads the first file found there into the editor or writes a
' header naming the patient. The three report methods differ only in the report class they build.
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.Reporting
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.XtraReports

#Region " Class frmMain "

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Read by the pin handler; when True, pinning also clicks the patient ledger button.
    ''' </summary>
    Private bChecked As Boolean
    ''' <summary>
    ''' Set True only while the basic-notes load selects its patient and fills the editor, then
    ''' reset to False.
    ''' </summary>
    Private bIsClickEvent As Boolean
    ''' <summary>
    ''' Set False during the basic-notes load and back to True when it finishes.
    ''' </summary>
    Private bIsNewClick As Boolean

#Region " Events "

    ''' <summary>
    ''' Any exception from building the snapshot popup is reported to the user as missing patient
    ''' information.
    ''' </summary>
    Private Sub btnAppointmentPopupInformation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SnapshotToolStripMenuItem.Click
        Try
            GetAppointmentInformationPopUp()
        Catch ex As Exception
            Dim iReturn As MsgBoxResult
            iReturn = MsgBox("Unable to find patient information.", MsgBoxStyle.Information, "Patient Error")
        End Try
    End Sub

    Private Sub btnViewApp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewPatientInformationToolStripMenuItem.Click, bbViewPatients.ItemClick
        Try
            Dim i As Integer = 0
            Dim found As Boolean = False
            Dim oAppointment As New clsAppointment()
            ' The appointment currently selected in the scheduler gives the patient to show.
            oAppointment.GetAppointmentByUniqueID(pCurAppUniqueID)

            Dim x As Integer = oAppointment.PatientId

            plcHldrMain.Panel1Collapsed = True
            plcHldrOutstandingBilling.Panel2Collapsed = True
            Try
                Dim ciStartWith As Integer
                ' The match position in ddlPatientsNotes plus one becomes the index in
                ' ddlPatients. A miss (-1) therefore selects index 0, and an index beyond the list
                ' throws, which the Catch also turns into index 0.
                ciStartWith = ddlPatientsNotes.FindStringExact(x) + 1
                ddlPatients.SelectedIndex = ciStartWith
            Catch ex As Exception
                ddlPatients.SelectedIndex = 0
            End Try


            ' The caption is changed before DisableButtons runs. Because it is now neither "Back
            ' To Scheduler" nor "Back", DisableButtons takes its disabling branch.
            bbViewPatients.Caption = "View Patient Dashboard"
            bbViewPatients.Glyph = My.Resources.Period_16x16
            bbViewPatients.SuperTip.Items.Clear()
            bbViewPatients.SuperTip.Items.Add("View Patient Dashboard")
            DisableButtons()
            scMainSplit.Refresh()
        Catch ex As Exception
            Dim iReturn As MsgBoxResult
            iReturn = MsgBox("Unable to find patient information.", MsgBoxStyle.Information, "Patient Error")
        End Try
    End Sub

    ''' <summary>
    ''' Sets all fourteen patient-action buttons to one state chosen from the caption of
    ''' bbViewPatients. They are enabled only when the caption reads "Back To Scheduler" or "Back",
    ''' and disabled for any other caption.
    ''' </summary>
    Sub DisableButtons()
        If bbViewPatients.Caption = "Back To Scheduler" Or bbViewPatients.Caption = "Back" Then
            Me.btnNewPatientFile.Enabled = True
            Me.btnNewClinicalNote.Enabled = True
            Me.btnPrepareMedication.Enabled = True
            Me.btnSurgicalNotes.Enabled = True
            Me.btnVisionTests.Enabled = True
            Me.btnTestResults.Enabled = True
            Me.btnTreatmentReports.Enabled = True
            Me.btnContactLenses.Enabled = True
            Me.btnPatientMedical.Enabled = True
            Me.btnOptometry.Enabled = True
            Me.btnOphthalmic.Enabled = True
            Me.btnPatientLedger.Enabled = True
            Me.btnEmergency.Enabled = True
            Me.btnStartMedPrep2.Enabled = True
        Else
            Me.btnNewPatientFile.Enabled = False
            Me.btnNewClinicalNote.Enabled = False
            Me.btnPrepareMedication.Enabled = False
            Me.btnSurgicalNotes.Enabled = False
            Me.btnVisionTests.Enabled = False
            Me.btnTestResults.Enabled = False
            Me.btnTreatmentReports.Enabled = False
            Me.btnContactLenses.Enabled = False
            Me.btnPatientMedical.Enabled = False
            Me.btnOptometry.Enabled = False
            Me.btnOphthalmic.Enabled = False
            Me.btnPatientLedger.Enabled = False
            Me.btnEmergency.Enabled = False
            Me.btnStartMedPrep2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Opens the basic notes window without preselecting a patient. Unlike the notes-path handler,
    ''' its editor is disabled and the patient combo stays enabled.
    ''' </summary>
    Private Sub btnLegacy_Click(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbPatientNotesFreeform.ItemClick
        FormAlreadyOpen(frmNotesBasic, False)
        Me.Cursor = Cursors.WaitCursor
        frmNotesBasic.RichEditControl1.Enabled = False
        frmNotesBasic.Show()
        frmNotesBasic.FillPatientComboBoxNotes(True, 0)
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Opens the basic notes window for the current appointment's patient, with the patient combo
    ''' locked. The note is taken from the first file in the patient's folder under the configured
    ''' notes path.
    ''' </summary>
    Private Sub btnLoadDirectory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPatientNotesBasic.Click
        Dim oAppointment As clsAppointment
        Dim fileName As String
        Dim foundFile As String
        Dim i As Integer
        Dim iAssignedComboIndex As Integer
        Try
            Dim oProgramOptions As New clsProgramOptions()
            oProgramOptions.GetProgramOptions()
            ' With no notes path configured, nothing is opened and the cursor is left unchanged.
            If oProgramOptions.NotesPath = "" Then
                Dim slConfigureTemplates As String
                slConfigureTemplates = "Please configure the root path for all patient notes in the options menu or continue using legacy notes."
                MsgBox(slConfigureTemplates)
                Exit Sub
            Else
                Me.Cursor = Cursors.WaitCursor
                oAppointment = New clsAppointment()
                oAppointment.GetAppointmentByUniqueID(pCurAppUniqueID)
                i = oAppointment.PatientId
                ' With NotesPath "C:\Notes\" and patient 42, GetFileName gives "42\", so the path
                ' checked is "C:\Notes\42\".
                fileName = oProgramOptions.NotesPath & GetFileName(i)
                ' The check accepts a directory as well as a file, so a patient folder that exists
                ' passes.
                If R_FileExists(fileName) = False Then Exit Sub
                Cursor = Cursors.WaitCursor
                frmNotesBasic.Show()
                frmNotesBasic.FillPatientComboBoxNotes(False, i)
                bIsClickEvent = True
                Try
                    ' If FindStringExact returns -1 for no match, adding 1 gives index 0, the first
                    ' entry.
                    iAssignedComboIndex = frmNotesBasic.cboOrders.FindStringExact(i) + 1
                    frmNotesBasic.cboPatients.SelectedIndex = iAssignedComboIndex
                Catch ex As Exception
                    frmNotesBasic.cboPatients.SelectedIndex = 0
                End Try
                ' The combo is locked after selection, so the window stays bound to this patient.
                frmNotesBasic.cboPatients.Enabled = False
                bIsNewClick = False
                fileName = fileName & i & "\"

                ' Given a path ending in a backslash, Dir returns the name of the first file in
                ' that folder, or "" when it holds none.
                foundFile = Dir(fileName)
                If foundFile = "" Then
                    With frmNotesBasic
                        Dim oSubDoc As SubDocument
                        Dim oRange As DevExpress.XtraRichEdit.API.Native.DocumentRange
                        Dim oProperty As CharacterProperties
                        Dim oSecond As Section

                        ' With no saved file, the editor gets only a header: the patient name in
                        ' 14 pt black Arial with a single underline, placed in the odd-page header
                        ' of the first section.
                        oSecond = .RichEditControl1.Document.Sections.Item(0)
                        oSubDoc = oSecond.BeginUpdateHeader(HeaderFooterType.Odd)
                        oSubDoc.InsertText(oSubDoc.CreatePosition(0), oAppointment.PatientName)
                        oRange = oSubDoc.Range
                        ' BeginUpdateCharacters and EndUpdateCharacters must be paired, as must
                        ' BeginUpdateHeader and EndUpdateHeader; the formatting and header edits
                        ' take effect only when each pair is closed.
                        oProperty = oSubDoc.BeginUpdateCharacters(oRange)
                        With oProperty
                            .FontName = "Arial"
                            .FontSize = 14
                            .ForeColor = Color.Black
                            .Underline = DevExpress.XtraRichEdit.API.Native.UnderlineType.Single
                            .UnderlineColor = Color.Black
                        End With
                        oSubDoc.EndUpdateCharacters(oProperty)
                        oSecond.EndUpdateHeader(oSubDoc)
                    End With
                Else
                    With frmNotesBasic
                        ' Only the first file Dir reported is loaded, and it is read as RTF
                        ' whatever its extension.
                        .RichEditControl1.LoadDocument(fileName & foundFile, DevExpress.XtraRichEdit.DocumentFormat.Rtf)
                    End With
                End If
            End If
        Catch ex As Exception
            ' Any failure in the load is passed to the error-mail helper with the exception
            ' message.
            CreateErrorEMailMessage(Me, "An error has occured while loading the file.", ex.Message, True, "")
        End Try
        ' These resets run after a completed load or a caught error.
        bIsClickEvent = False
        bIsNewClick = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnLegacy1_Click(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbPatientNotesLegacy.ItemClick
        FormAlreadyOpen(frmNotesLegacy1, False)
        Me.Cursor = Cursors.WaitCursor
        frmNotesLegacy1.Show()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the legacy notes window for the current appointment's patient and locks its patient
    ''' combo.
    ''' </summary>
    Private Sub btnViewSavedNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPatientNotesLegacy.Click
        Dim oAppointment As clsAppointment
        Dim found As Boolean

        FormAlreadyOpen(frmNotesLegacy1, False)
        Dim i As Integer
        Dim iAssignedComboIndex As Integer

        oAppointment = New clsAppointment()
        oAppointment.GetAppointmentByUniqueID(pCurAppUniqueID)
        i = oAppointment.PatientId
        Me.Cursor = Cursors.WaitCursor
        frmNotesLegacy1.Show()
        Dim iPatientId As Integer
        Dim sPatientName As String
        sPatientName = oAppointment.PatientName

        found = False


        iPatientId = oAppointment.PatientId
        Try
            ' Unlike the other handlers, the match position is used without adding one, so a miss
            ' (-1) clears the selection rather than throwing.
            iAssignedComboIndex = frmNotesLegacy1.cboPatientIndex.FindStringExact(i)
            frmNotesLegacy1.cboPatient.SelectedIndex = iAssignedComboIndex
        Catch ex As Exception
            frmNotesLegacy1.cboPatient.SelectedIndex = 0
        End Try
        frmNotesLegacy1.cboPatient.Enabled = False
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Previews SchedulerControl1 through the rptSchedulerMonth layout. The print adapter links the
    ''' report to the control, so it must be assigned before CreateDocument.
    ''' </summary>
    Public Sub ShowMonthReport()
        Dim adapter As SchedulerControlPrintAdapter
        Dim report As DevExpress.XtraScheduler.Reporting.XtraSchedulerReport
        report = New rptSchedulerMonth()
        ' Create and initialize a monthly print adapter.
        adapter = New SchedulerControlPrintAdapter(Me.SchedulerControl1)

        ' Assign an adapter to the report.
        report.SchedulerAdapter = adapter

        ' Create the document.
        report.CreateDocument(True)

        ' Show the report preview.
        report.ShowPreview()
    End Sub

    ''' <summary>
    ''' Same sequence as ShowMonthReport, using the RptSchedulerWeek layout.
    ''' </summary>
    Public Sub ShowWeekReport()
        Dim adapter As SchedulerControlPrintAdapter
        Dim report As DevExpress.XtraScheduler.Reporting.XtraSchedulerReport
        report = New RptSchedulerWeek()
        ' Create and initialize a print adapter.
        adapter = New SchedulerControlPrintAdapter(Me.SchedulerControl1)

        ' Assign an adapter to the report.
        report.SchedulerAdapter = adapter

        ' Create the document.
        report.CreateDocument(True)

        ' Show the report preview.
        report.ShowPreview()
    End Sub

    ''' <summary>
    ''' Same sequence as ShowMonthReport, using the RptSchedulerDay layout.
    ''' </summary>
    Public Sub ShowDayReport()
        Dim adapter As SchedulerControlPrintAdapter
        Dim report As DevExpress.XtraScheduler.Reporting.XtraSchedulerReport
        report = New RptSchedulerDay()
        ' Create and initialize a print adapter.
        adapter = New SchedulerControlPrintAdapter(Me.SchedulerControl1)

        ' Assign an adapter to the report.
        report.SchedulerAdapter = adapter

        ' Create the document.
        report.CreateDocument(True)

        ' Show the report preview.
        report.ShowPreview()
    End Sub

    ''' <summary>
    ''' Chooses the report from the scheduler's active view. Work-week views share the week report,
    ''' and any view other than Day, Week, WorkWeek or Month produces no report.
    ''' </summary>
    Private Sub btnPrintReportView_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuPrintScheduleCurrentView.ItemClick, mnuReportCurrentView.ItemClick
        If Me.SchedulerControl1.ActiveViewType = DevExpress.XtraScheduler.SchedulerViewType.Day Then
            ShowDayReport()
        ElseIf Me.SchedulerControl1.ActiveViewType = DevExpress.XtraScheduler.SchedulerViewType.Week Then
            ShowWeekReport()
        ElseIf Me.SchedulerControl1.ActiveViewType = DevExpress.XtraScheduler.SchedulerViewType.WorkWeek Then
            ShowWeekReport()
        ElseIf Me.SchedulerControl1.ActiveViewType = DevExpress.XtraScheduler.SchedulerViewType.Month Then
            ShowMonthReport()
        End If
    End Sub

    Private Sub btnAppearance_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbTheme.ItemClick
        ' The skin and theme key are set before the screenshot is taken and the settings dialog is
        ' shown.
        DefaultLookAndFeel1.LookAndFeel.SkinName = "Coffee"
        clsOSSMUtils.CurrentThemeColor = "ThemeColor1"
        clsOSSMUtils.TakeApplicationScreenShot()
        clsOSSMUtils.ShowAppearanceSettings(Me)
    End Sub

    Private Sub btnScannerScanner_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnScannerScanner.ItemClick
        frmScanDocs.Show()
        ' Each scan starts with a default description that the user can overwrite.
        frmScanDocs.txtSDesc.Text = "Scanned document"
    End Sub


    Private Sub btnPin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPin.Click
        ' The Tag holds the pin state. The image shows the opposite action: the unpin icon while
        ' pinned, the pin icon while unpinned.
        If btnPin.Tag = "btnUnPinned" Then
            btnPin.Tag = "btnPinned"
            btnPin.Image = My.Resources.unpin1616
            ' Pinning hides the billing pane and the banner's second panel and shows its first
            ' panel. It also marks patient information as not displayed.
            pIsPatientInformationDisplayed = False
            plcHldrOutstandingBilling.Panel2Collapsed = True
            plcHldrPatientBanner.Panel2Collapsed = True
            plcHldrPatientBanner.Panel1Collapsed = False
            If bChecked = True Then
                btnPatientLedger.PerformClick()
            End If
        Else
            btnPin.Tag = "btnUnPinned"
            btnPin.Image = My.Resources.pin_black
        End If
    End Sub

    Private Sub mnuScheduleReportDayView_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuScheduleReportDayView.ItemClick
        ShowDayReport()
    End Sub

    Private Sub mnuScheduleReportWeek_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuScheduleReportWeek.ItemClick
        ShowWeekReport()
    End Sub

#End Region

    ' The folder of a patient's notes below the notes path.
    Private Function GetFileName(ByVal patientId As Integer) As String
        Return patientId & "\"
    End Function

    Private Function R_FileExists(ByVal path As String) As Boolean
        ' Returns True when the path names either a file or a directory.
        Return IO.File.Exists(path) OrElse IO.Directory.Exists(path)
    End Function

End Class

#End Region
