' Handles the main form's error-log emailing and the buttons that open appointment history, basic
' notes, legacy notes and patient alerts for the patient picked in cboPatients. Each patient
' button first returns when the combo is empty or shows the no-patient placeholder, then reads the
' patient ID from the selected Combo_Item and shows the target form. It then fills that form and
' sets the wait cursor around the slow part. Error mailing only runs when a network is available
' and the log file is present; it then sends the log and deletes it along with the temporary
' files.
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.Reporting
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraBars
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.XtraSpellChecker
Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms
Imports System.IO


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' In the basic notes handler this is cleared both before the notes load and again after the
    ''' Try block.
    ''' </summary>
    Private bolLoadingAllNotes As Boolean
    ''' <summary>
    ''' Set before the notes form's patient combo changes selection, and left True when the basic
    ''' notes handler ends.
    ''' </summary>
    Private bolLoadingRecord As Boolean
    Private Const ERROR_CREATING_NOTES As String = "The notes could not be created."
    Private Const NOTES_PATH As String = "Please set the notes path in the program options."

    Friend WithEvents lblName2 As System.Windows.Forms.Label
    Friend WithEvents cmbPatient As System.Windows.Forms.ComboBox
    Friend WithEvents lblName1 As System.Windows.Forms.Label
    Friend WithEvents cmbPatientID As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Declared WithEvents so SMTPSession_ErrorSMTP receives its ErrorSMTP event; a new session is
    ''' created for each send and the field is cleared after sending.
    ''' </summary>
    Private WithEvents mSMTP As OSSMTP_Plus.SMTPSession

#Region "Errors"

    'Send errors found to LANVILIN
    Public Sub SendErrorsToLANVILIN()
        ' Receives the return value of Attachments.Add.
        Dim result As Integer
        Dim objLicense As clsProgLic
        Dim objCompany As clsCompany
        Dim objAttachment As New OSSMTP_Plus.Attachment
        'File
        Dim strFile As String = "PlatinumErrorLog.txt"
        Dim eaKey As String
        Dim strBodyText As String
        'Company code
        Dim strCompanyCode As String = modUtilities.RetrieveShortPracticeName()

        'Activation key
        objLicense = New clsProgLic
        eaKey = objLicense.DecryptCode

        strBodyText = ""

        'Company
        objCompany = New clsCompany
        ' Must run before the body text is built, because the body reads the company fields this
        ' call fills.
        objCompany.GetCompanyInfo()

        'Body text
        strBodyText = "" & objCompany.CompanyName & vbCrLf & objCompany.CompanyAddress & vbCrLf & objCompany.CompanyCity & vbCrLf & "Phone: " & objCompany.CompanyPhone & vbCrLf & "Fax: " & objCompany.CompanyFax & vbCrLf & objCompany.CompanyEmail & vbCrLf & "Company Code: " & strCompanyCode & vbCrLf & "Activation Key: " & eaKey & vbCrLf & "Version: " & My.Application.Info.Version.ToString

        ' A fresh session per call, so settings from an earlier send are not carried over.
        mSMTP = New OSSMTP_Plus.SMTPSession

        'Attachment file name
        objAttachment.AttachmentName = "PlatinumErrorLog.txt"

        'Path and file to be sent
        objAttachment.FilePath = strFile

        'Check for an attachment and whether you have Internet access
        If Internet() Then
            ' The log name is a relative path, so the file is looked for in the current working
            ' directory, as are the attachment and the later Kill.
            If FilesExist() Then
                'Send email
                Try
                    ' If SendEmail throws, control jumps to the empty Catch before DeleteFiles and
                    ' Kill, so the log and temporary files stay for a later attempt.
                    With mSMTP
                        ' The error mail server is a setting of the program (127.0.0.1 unless set).
                        .Server = My.Settings.ErrorMailServer
                        .MailFrom = "mailer@vendor.example"
                        .SendTo = "helpdesk@vendor.example"
                        .MessageSubject = "Error log from customer"
                        .MessageText = strBodyText
                        .Port = My.Settings.ErrorMailPort
                        .Username = "mailer@vendor.example"
                        .Password = "SMTP_PASSWORD"
                        .AuthenticationType = CType(2, OSSMTP_Plus.SMTPSession.authentication_type)
                        result = .Attachments.Add(objAttachment)
                        .SendEmail()

                    End With

                    mSMTP = Nothing

                    'Delete the files
                    DeleteFiles()

                    'Delete the file
                    Kill(strFile)

                Catch
                End Try

            End If
        End If

    End Sub

#End Region

#Region "Events"

    ''' <summary>
    ''' Empty, so SMTP errors raised through this event change nothing; only exceptions thrown by
    ''' the calls reach the Catch in SendErrorsToLANVILIN.
    ''' </summary>
    Private Sub SMTPSession_ErrorSMTP(ByVal intError As Integer, ByVal strError As String) Handles mSMTP.ErrorSMTP


    End Sub

#End Region

#Region "Button Clicks"

    ''' <summary>
    ''' Wired to btnApptHistory. It loads the full appointment history into frmAppointmentHistory
    ''' and passes the patient ID and name across.
    ''' </summary>
    Private Sub btnLoadNotesAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApptHistory.Click
        Dim intPatient As Integer

        'check for patient selected
        If cboPatients.Text = "" Or cboPatients.Text = clsGeneral.NO_PATIENT_SELECTED Then
            Return
        End If


        'get patient
        intPatient = CInt(CType(cboPatients.SelectedItem, Combo_Item).Item_Value)

        'move patient to frmAppointmentHistory
        FormAlreadyOpen(frmAppointmentHistory, True)

        Me.Cursor = Cursors.WaitCursor

        ' History is loaded before Show, and txtPId keeps the ID as text.
        frmAppointmentHistory.GetAllAppointmentHistoryAll(intPatient)
        frmAppointmentHistory.txtPId.Text = CStr(intPatient)

        frmAppointmentHistory.Show()
        ' The label is filled after Show so the history form displays the picked patient's name (the
        ' list pads names to 25 characters before the phone).
        frmAppointmentHistory.lblPatient.Text = Trim(Strings.Left(cboPatients.Text, 25))

        Me.Cursor = Cursors.Default


    End Sub


    ''' <summary>
    ''' Wired to btnPatientNotesBasic. It needs a notes path option and an existing patient folder
    ''' beneath it. It shows frmNotesBasic locked to the patient, then either loads the first .rtf
    ''' found or starts a blank note whose header reads "First Last - DOB".
    ''' </summary>
    Private Sub btnLoadNotesBasic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPatientNotesBasic.Click
        Dim intPatient As Integer
        Dim strPatient As String
        Dim strFile As String
        Dim intNoteDetail As Integer
        Dim objProgramOptions As clsProgramOptions
        Dim strNotePath As String
        Dim formatters As DevExpress.XtraRichEdit.API.Native.CharacterProperties
        Dim currentHeader As DevExpress.XtraRichEdit.API.Native.SubDocument
        Dim section As DevExpress.XtraRichEdit.API.Native.Section
        Dim rng As DevExpress.XtraRichEdit.API.Native.DocumentRange

        'check for patient selected
        If cboPatients.Text = "" Or cboPatients.Text = clsGeneral.NO_PATIENT_SELECTED Then
            Return
        End If

        'get patient
        intPatient = CInt(CType(cboPatients.SelectedItem, Combo_Item).Item_Value)

        'patient header text
        strPatient = "" & Me.txtFirstName.Text & " " & Me.txtLastName.Text & " - " & Me.txtDOB.Text


        Try
            'get note path
            objProgramOptions = New clsProgramOptions
            objProgramOptions.GetProgramOptions()

            ' An empty path shows the message and exits before the wait cursor is set; any other
            ' value switches to the wait cursor.
            Select Case objProgramOptions.NotesPath
                Case ""
                    MsgBox(NOTES_PATH)
                    Exit Sub
                Case Else
                    Me.Cursor = Cursors.WaitCursor
                    ' No separator is added, so the option value must end with one for the patient
                    ' folder to sit inside it.
                    strNotePath = objProgramOptions.NotesPath & modUtilities.FormatPatientID(intPatient)
            End Select

            'check for directory
            If DirectoryExists(strNotePath) = False Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If


            'show frmNotesBasic
            frmNotesBasic.Show()
            ' The notes form's combos are filled before the index lookup below, which searches
            ' cboOrders.
            frmNotesBasic.FillPatientComboBoxNotes(False, intPatient)

            bolLoadingRecord = True

            'move patient to frmNotesBasic
            Try
                ' FindStringExact returns -1 when the ID is absent, so the +1 turns a miss into index
                ' 0. A hit is shifted by one because the name combo's index is one ahead of the ID
                ' combo's, e.g. an ID found at 3 selects name 4.
                intNoteDetail = frmNotesBasic.cboOrders.FindStringExact(CStr(intPatient)) + 1
                ' An index past the end throws, and the Catch falls back to the first entry.
                frmNotesBasic.cboPatients.SelectedIndex = intNoteDetail
            Catch
                frmNotesBasic.cboPatients.SelectedIndex = 0
            End Try

            'disable dropdowns
            frmNotesBasic.cboPatients.Enabled = False

            bolLoadingAllNotes = False

            'read the notes in the patient directory
            strNotePath = strNotePath & intPatient & "\*.rtf"
            strFile = Dir(strNotePath, vbNormal)

            If strFile = "" Then
                '**LOADING NON RTF DATA
                'Load basic information and insert into document
                section = frmNotesBasic.RichEditControl1.Document.Sections(0)

                ' Edits the odd-page header of the first section; BeginUpdateHeader must be paired
                ' with EndUpdateHeader before the document is used again.
                currentHeader = section.BeginUpdateHeader(DevExpress.XtraRichEdit.API.Native.HeaderFooterType.Odd)
                currentHeader.InsertText(currentHeader.CreatePosition(0), strPatient)

                rng = currentHeader.Range

                ' Applies the font to the whole header range just inserted; BeginUpdateCharacters
                ' must be paired with EndUpdateCharacters.
                formatters = currentHeader.BeginUpdateCharacters(rng)
                With formatters
                    .FontName = "Times New Roman"
                    .FontSize = 14
                    .ForeColor = Color.Black
                    .Underline = DevExpress.XtraRichEdit.API.Native.UnderlineType.Single
                    .UnderlineColor = Color.Black
                End With
                currentHeader.EndUpdateCharacters(formatters)

                section.EndUpdateHeader(currentHeader)

            Else
                'Read and load the RichEditControl.
                frmNotesBasic.RichEditControl1.LoadDocument(System.IO.Path.Combine(System.IO.Path.GetDirectoryName(strNotePath), strFile), DevExpress.XtraRichEdit.DocumentFormat.Rtf)

            End If

        Catch ex As Exception
            ' Any failure while reading options or building the note is reported with the
            ' exception text, and execution continues to the resets below.
            CreateErrorEMailMessage(Me, ERROR_CREATING_NOTES, ex.Message, True, "")
        End Try

        'set flags
        bolLoadingAllNotes = False
        bolLoadingRecord = True
        Me.Cursor = Cursors.Default


    End Sub

    ''' <summary>
    ''' Wired to btnPatientNotesLegacy. It shows frmNotesLegacy1 and selects the patient by finding
    ''' the ID in cboPatientIndex and applying the same index to cboPatient, with no offset.
    ''' </summary>
    Private Sub btnLoadNotesProgress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPatientNotesLegacy.Click
        Dim bolCheckLetters As Boolean
        Dim intPatientID As Integer
        Dim intPatient As Integer
        Dim intPos As Integer
        Dim strPatient As String

        'check for patient selected
        If cboPatients.Text = "" Or cboPatients.Text = clsGeneral.NO_PATIENT_SELECTED Then
            Return
        End If

        'get patient
        intPatient = CInt(CType(cboPatients.SelectedItem, Combo_Item).Item_Value)

        'move patient to frmNotesLegacy1
        FormAlreadyOpen(frmNotesLegacy1, False)
        Me.Cursor = Cursors.WaitCursor

        frmNotesLegacy1.Show()

        strPatient = "" & Me.txtFirstName.Text & " " & Me.txtLastName.Text & " - " & Me.txtDOB.Text

        bolCheckLetters = False

        intPatientID = intPatient

        Try

            intPos = frmNotesLegacy1.cboPatientIndex.FindStringExact(CStr(intPatient))
            ' A missing ID gives -1, which a ComboBox accepts as "no selection", so that case does
            ' not reach the Catch.
            frmNotesLegacy1.cboPatient.SelectedIndex = intPos
        Catch
            frmNotesLegacy1.cboPatient.SelectedIndex = 0
        End Try

        frmNotesLegacy1.cboPatient.Enabled = False

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Shows frmPatientAlerts, loads the alerts for the patient ID held in intPos, and labels the
    ''' form "First Last - DOB".
    ''' </summary>
    Private Sub btnPatientAlerts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPatientAlerts.Click
        Dim intPos As Integer
        Dim strPatient As String

        'check for patient selected
        If cboPatients.Text = "" Or cboPatients.Text = clsGeneral.NO_PATIENT_SELECTED Then
            Return
        End If

        'get patient
        intPos = CInt(CType(cboPatients.SelectedItem, Combo_Item).Item_Value)

        'move patient to frmPatientAlerts form
        FormAlreadyOpen(frmPatientAlerts, True)

        Me.Cursor = Cursors.WaitCursor

        strPatient = "" & Me.txtFirstName.Text & " " & Me.txtLastName.Text & " - " & Me.txtDOB.Text

        frmPatientAlerts.Show()
        ' Called after Show, so the alerts are filled into a form that is already visible.
        GetAllPatientAlerts(intPos)
        frmPatientAlerts.lblPatient.Text = strPatient

        Me.Cursor = Cursors.Default


    End Sub
#End Region

    Private Function Internet() As Boolean
        ' Reports whether any network connection is up, not whether a given server can be reached.
        Return My.Computer.Network.IsAvailable
    End Function

    ' The error log waits to be sent.
    Private Function FilesExist() As Boolean
        Return IO.File.Exists("PlatinumErrorLog.txt")
    End Function

    ' Empties the folder of the program's temporary files.
    Private Sub DeleteFiles()
        ' A missing folder means nothing to delete. Only files directly in the folder are removed;
        ' subfolders are left alone.
        If Not IO.Directory.Exists(Temporary_Files) Then Exit Sub
        For Each file As String In IO.Directory.GetFiles(Temporary_Files)
            IO.File.Delete(file)
        Next
    End Sub

    Private Function DirectoryExists(ByVal path As String) As Boolean
        Return IO.Directory.Exists(path)
    End Function


End Class
