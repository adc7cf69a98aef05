' Toolbar and button handlers on the main form that open and set up the patient-related child
' forms. The diagnosis, prescription and procedure commands all reuse frmAddDiagnosis, each
' setting its title, its condition text, its activity type and, for the code-list variants, which
' code list it loads. The two panel handlers only act while SplitContainer5's second panel is
' collapsed, and share the collapse button, the information-displayed flag and Timer2. Each
' form-opening handler calls FormAlreadyOpen first, then Show, and only then fills the shown
' form's fields, with a wait cursor in between.
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.Reporting
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic
Imports System.Net.Mail
Imports OSSMTP_Plus.OSSMTP.SMTPClient
Imports System.IO
Imports System.Drawing
Imports System.Windows.Forms
Imports DevExpress.XtraRichEdit
Imports System.Threading
Imports Microsoft.Office.Interop.Word
Imports Microsoft.Office.Interop.Excel
Imports DevExpress.XtraGrid
Imports DevExpress.XtraSpellChecker
Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraSplashScreen
Imports Microsoft.Reporting.WinForms
Imports Microsoft.Reporting
Imports DevExpress.XtraTreeList
Imports System.Math


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Read only by the add-prescription handler: while it is False, revealing the prescription
    ''' panel also starts Timer2.
    ''' </summary>
    Dim mIsCollapsingPatientInformationPanel As Boolean
    Friend WithEvents SplitContainer8 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer5 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer12 As System.Windows.Forms.SplitContainer
    ''' <summary>
    ''' Given a 5000 ms (five second) interval by the add-prescription handler each time it is
    ''' enabled there.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents ComboBoxPatientPrescriptions As System.Windows.Forms.ComboBox
    Friend WithEvents btnCollapsePatientInformationPanel As System.Windows.Forms.Button

    ''' <summary>
    ''' Switches the right-hand area to the patient information panel (SplitContainer12's second
    ''' panel) and marks the collapse button and pIsPatientInformationDisplayed to match.
    ''' SplitContainer12's second panel is expanded before its first is collapsed, so the container
    ''' ends with only the second panel showing.
    ''' </summary>
    Private Sub bbiAddNewDiagnosisICD9_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiAddNewDiagnosisICD9.ItemClick

        ' Nothing changes while SplitContainer5's second panel is showing.
        If Me.SplitContainer5.Panel2Collapsed = False Then Exit Sub

        Me.SplitContainer8.Panel2Collapsed = False
        Me.SplitContainer12.Panel2Collapsed = False

        Me.SplitContainer12.Panel1Collapsed = True
        ' The Tag text and pin image put the collapse button into its "collapse the information on
        ' the right" state.
        Me.btnCollapsePatientInformationPanel.Tag = "collapse patient information on the right"
        Me.btnCollapsePatientInformationPanel.Image = My.Resources.pin_black
        pIsPatientInformationDisplayed = True
    End Sub

    ''' <summary>
    ''' The opposite of the diagnosis handler: SplitContainer12 shows its first panel and collapses
    ''' its second. The container is hidden while its panels are switched and made visible again
    ''' afterwards, so it reappears with the final layout.
    ''' </summary>
    Private Sub bbiAddNewPrescription_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiAddNewPrescription.ItemClick
        If Me.SplitContainer5.Panel2Collapsed = False Then Exit Sub
        Me.SplitContainer12.Visible = False
        Me.SplitContainer8.Panel2Collapsed = False
        Me.SplitContainer12.Panel1Collapsed = False
        Me.SplitContainer12.Panel2Collapsed = True
        Me.SplitContainer12.Visible = True


        ' Timer2 is only (re)started when mIsCollapsingPatientInformationPanel is False; otherwise
        ' it is left as it was.
        If Me.mIsCollapsingPatientInformationPanel = False Then
            Me.Timer2.Interval = 5000
            Me.Timer2.Enabled = True
        End If

    End Sub

    Private Sub bbiAlerts_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbViewAlerts.ItemClick
        frmAlerts.Show()
    End Sub

    ''' <summary>
    ''' The two text boxes are filled after Show, so they are set on the form instance that is now
    ''' displayed.
    ''' </summary>
    Private Sub bbiListDiagnoses_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiListDiagnoses.ItemClick
        FormAlreadyOpen(frmAlerts, True)
        Me.Cursor = Cursors.WaitCursor
        frmAlerts.Show()
        frmAlerts.ConditionTextBox.Text = "diagnoses"
        frmAlerts.BenchmarkTextBox.Text = "list of diagnoses"
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens frmAddDiagnosis without loading a code list, so its filter and additional-info panel
    ''' stay as they are.
    ''' </summary>
    Private Sub bbiAddNewAllergyCurrentDiagnosis_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiAddNewAllergyCurrentDiagnosis.ItemClick
        FormAlreadyOpen(frmAddDiagnosis, True)
        Me.Cursor = Cursors.WaitCursor
        frmAddDiagnosis.Show()
        frmAddDiagnosis.ConditionTextBox.Text = "current diagnosis list"
        ' txtActivityTypeId follows the code list in use: "1" with LoadDiagnosisCodes, "2" with
        ' LoadPrescriptionCodes, "3" with LoadProcedureCodes.
        frmAddDiagnosis.txtActivityTypeId.Text = "1"
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Code-list variant for diagnoses: LoadDiagnosisCodes is called right after Show, before the
    ''' controls are switched.
    ''' </summary>
    Private Sub bbiAddNewAllergyPastDiagnosis_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiAddNewAllergyPastDiagnosis.ItemClick
        FormAlreadyOpen(frmAddDiagnosis, True)
        Me.Cursor = Cursors.WaitCursor
        frmAddDiagnosis.Show()
        frmAddDiagnosis.LoadDiagnosisCodes()
        ' The code-list variant of the form hides the filter, the hide button and the
        ' additional-info panel, and shows the code list instead.
        frmAddDiagnosis.lookUpEditFilter.Visible = False
        frmAddDiagnosis.bbiHide.Visible = False
        frmAddDiagnosis.cboCode.Visible = True
        frmAddDiagnosis.ConditionTextBox.Text = "current diagnosis list"
        frmAddDiagnosis.Text = "past diagnosis list"
        frmAddDiagnosis.PanelAdditionalInfo.Visible = False
        frmAddDiagnosis.txtActivityTypeId.Text = "1"
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Program options are read afresh on each click, so a changed images path takes effect without
    ''' restarting.
    ''' </summary>
    Private Sub bbiScanText_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiScanText.ItemClick
        Dim f1 As clsProgramOptions = New clsProgramOptions()
        f1.GetProgramOptions()
        ' Only an exactly empty ImagesPath stops the handler here; any other value is passed on
        ' unchecked.
        If f1.ImagesPath = "" Then
            Dim r As MsgBoxResult = MsgBox("please contact the system administrator to should be specified path of the folder that will contain the scanned images.", MsgBoxStyle.Exclamation, "no path specified")
            Exit Sub
        End If

        ' Text scanning needs no selected patient and passes False to FormAlreadyOpen, while image
        ' scanning passes True.
        FormAlreadyOpen(frmScanDocs, False)
        Me.Cursor = Cursors.WaitCursor
        frmScanDocs.Show()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same path check as text scanning, but a patient must be selected first, so the path message
    ''' is never shown without a selected patient.
    ''' </summary>
    Private Sub bbiScanImage_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuScanDocss.ItemClick
        If Not IsPatientSelected() Then Exit Sub
        Dim f1 As clsProgramOptions = New clsProgramOptions()
        f1.GetProgramOptions()
        If f1.ImagesPath = "" Then
            MsgBox("please contact the system administrator to should be specified path of the folder that will contain the scanned images.", MsgBoxStyle.Exclamation, "no path specified")
            Exit Sub
        End If
        FormAlreadyOpen(frmScanDocs, True)
        Me.Cursor = Cursors.WaitCursor
        frmScanDocs.Show()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens frmAddDiagnosis without a code list, with prescription condition text and activity
    ''' type "2", titled "current diagnosis list".
    ''' </summary>
    Private Sub bbiAddNewDiagnosisCurrentDiagnosis_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiAddNewDiagnosisCurrentDiagnosis.ItemClick
        FormAlreadyOpen(frmAddDiagnosis, True)
        Me.Cursor = Cursors.WaitCursor
        frmAddDiagnosis.Show()
        frmAddDiagnosis.ConditionTextBox.Text = "add new prescription"
        frmAddDiagnosis.txtActivityTypeId.Text = "2"
        frmAddDiagnosis.Text = "current diagnosis list"
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same plain variant with procedure condition text and activity type "3", titled "past
    ''' diagnosis list".
    ''' </summary>
    Private Sub bbiAddNewDiagnosisPastDiagnosis_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiAddNewDiagnosisPastDiagnosis.ItemClick
        FormAlreadyOpen(frmAddDiagnosis, True)
        Me.Cursor = Cursors.WaitCursor
        frmAddDiagnosis.Show()
        frmAddDiagnosis.ConditionTextBox.Text = "add new procedure"
        frmAddDiagnosis.txtActivityTypeId.Text = "3"
        frmAddDiagnosis.Text = "past diagnosis list"
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Code-list variant for prescriptions: it hides the same controls as the past-diagnosis
    ''' handler but loads prescription codes and uses type "2".
    ''' </summary>
    Private Sub bbiAddNewPrescriptionICD9_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiAddNewPrescriptionICD9.ItemClick
        FormAlreadyOpen(frmAddDiagnosis, True)
        Me.Cursor = Cursors.WaitCursor
        frmAddDiagnosis.Show()
        frmAddDiagnosis.LoadPrescriptionCodes()
        frmAddDiagnosis.lookUpEditFilter.Visible = False
        frmAddDiagnosis.bbiHide.Visible = False
        frmAddDiagnosis.cboCode.Visible = True
        frmAddDiagnosis.ConditionTextBox.Text = "add new prescription"
        frmAddDiagnosis.Text = "add prescription"
        frmAddDiagnosis.PanelAdditionalInfo.Visible = False
        frmAddDiagnosis.txtActivityTypeId.Text = "2"
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Code-list variant for procedures, with procedure codes and type "3".
    ''' </summary>
    Private Sub bbiAddNewProcedureICD9_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiAddNewProcedureICD9.ItemClick
        FormAlreadyOpen(frmAddDiagnosis, True)
        Me.Cursor = Cursors.WaitCursor
        frmAddDiagnosis.Show()
        frmAddDiagnosis.LoadProcedureCodes()
        frmAddDiagnosis.lookUpEditFilter.Visible = False
        frmAddDiagnosis.bbiHide.Visible = False
        frmAddDiagnosis.cboCode.Visible = True
        frmAddDiagnosis.ConditionTextBox.Text = "add new procedure"
        frmAddDiagnosis.Text = "add procedure"
        frmAddDiagnosis.PanelAdditionalInfo.Visible = False
        frmAddDiagnosis.txtActivityTypeId.Text = "3"
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Serves both the button and the bar item. It takes the Item_Value of the selected Combo_Item
    ''' and loads and opens frmDiagnosis modally for it. For example, an item whose value is 57 puts
    ''' "57" into txtPatientId, and the title reads "prescription for", a line break, then "patient:
    ''' " followed by CurrentPatient and " on date: ".
    ''' </summary>
    Private Sub ButtonPrescription_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddPrescription.Click, mnuAddPrescription.ItemClick
        Dim PrescriptionID As Long = 0
        If ComboBoxPatientPrescriptions.SelectedItem IsNot Nothing Then
            PrescriptionID = CType(ComboBoxPatientPrescriptions.SelectedItem, Combo_Item).Item_Value
        End If
        ' Zero covers both an empty selection and a selected item whose value is 0; both get the
        ' message and stop here.
        If PrescriptionID = 0 Then
            Dim r As MsgBoxResult = MsgBox("you must first select a prescription to edit!", MsgBoxStyle.Exclamation, "prescriptions")
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        FormAlreadyOpen(frmAddDiagnosis, True)
        ' The patient ID and type "2" are set before LoadPrescriptions is called.
        frmDiagnosis.txtPatientId.Text = CStr(PrescriptionID)
        frmDiagnosis.txtActivityTypeId.Text = "2"
        frmDiagnosis.LoadPrescriptions()
        frmDiagnosis.Text = "prescription for " & vbCrLf & "patient: " & CurrentPatient & " on date: "
        ' The cursor is reset before ShowDialog, because ShowDialog blocks until the dialog closes
        ' and the wait cursor would otherwise stay on for that time.
        Me.Cursor = Cursors.Default
        frmDiagnosis.ShowDialog()
    End Sub

    ''' <summary>
    ''' cboPatients.Text with leading and trailing spaces trimmed; for example "  A12 " gives "A12".
    ''' </summary>
    Private ReadOnly Property CurrentPatient() As String
        Get
            Return Trim(cboPatients.Text)
        End Get
    End Property

    ''' <summary>
    ''' The index must be above 0, so both no selection (-1) and the first entry (0) count as no
    ''' patient selected.
    ''' </summary>
    Private Function IsPatientSelected() As Boolean
        Return cboPatients.SelectedIndex > 0
    End Function


End Class
