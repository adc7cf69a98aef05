Imports System.IO
Imports System.Windows.Forms
Imports System.Data.SqlClient

' The document and mail jobs from frmMain's controls on the SQL Server stand-in.
Public Class DocumentMailJobTests
    Implements IClassFixture(Of SqlServerFixture)

    ''' <summary>
    ''' Unlike the clinical tests, no location is seeded here.
    ''' </summary>
    Public Sub New(fixture As SqlServerFixture)
        UseDatabase(fixture)
    End Sub

    ' A patient's appointment tomorrow, on the main window's calendar and selected as by a click on it.
    Private Shared Function Booked(main As Platinum.frmMain, patientId As Integer) As Integer
        ' Tomorrow at 9:00 for thirty minutes, so the week fetched below always contains it.
        Dim start As Date = Today.AddDays(1).AddHours(9)
        ' The insert and SELECT SCOPE_IDENTITY() run in one batch, so the new appointment's id
        ' comes back from the same call.
        Dim id = CInt(Sql("INSERT INTO Appointments (Type, StartDate, EndDate, OrigStartDate, OrigEndDate, Subject, PatientId, Label, Status, LocationId, RecurrenceId, Transportation, TransportationAddress, TransportationRemarks, Alert, AlertActive, AlertRemarks) " &
                          "VALUES (0, @p0, @p1, @p0, @p1, 'Visit', @p2, 0, 0, 1, 0, 0, '', '', 0, 0, ''); SELECT SCOPE_IDENTITY()", start, start.AddMinutes(30), patientId))
        ' The main window's dataset is refilled for the next seven days so the scheduler storage
        ' holds the row just inserted.
        main.AppointmentsTableAdapter.FillByFetch(main.PlatinumDataSet.Appointments, Today, Today.AddDays(7))
        ' Single throws unless exactly one stored appointment has the id, and that one is then
        ' marked selected as a click would.
        main.SchedulerControl1.SelectedAppointments.Add(main.SchedulerStorage1.Appointments.Items.Single(Function(a) CInt(a.Id) = id))
        Return id
    End Function

    <Fact>
    Public Sub ScanDocsFilesThePageOfTheSelectedAppointmentUnderTheOptionsImagesPath()
        ' A fresh temp folder per run; it ends in "/" because file paths are later built by plain
        ' concatenation, as folder & saved.
        Dim folder = Path.Combine(Path.GetTempPath(), "scan-" & Guid.NewGuid().ToString("N")) & "/"
        Dim opts = Global.Platinum.My.MyProject.Forms.frmOptions
        Answered(Sub() opts.Show())
        ' The OK button checks these three before it saves.
        opts.txtSystemName.Text = "Clinic" : opts.txtRingTime.Text = "5" : opts.txtStamp.Text = "S"
        opts.txtImagesPath.Text = folder
        ' The options are saved through the form, so the scan job reads this folder as its images
        ' path.
        Answered(Sub() opts.btnUpdate.PerformClick())
        opts.Close()
        Dim pid = AddPatient("Rowe", "Ann")
        Dim main = MainWithPatient()
        ' A category is added through the menu's input box so the scan form has one to pick.
        Typed(Sub() main.mnuAddDocCategory.PerformClick(), "Referrals")
        Booked(main, pid)
        ' The session of a start without login: user 0, "Admin".
        A.modGeneral.gLoginID = 0
        Assert.Empty(Answered(Sub() main.bbScanDocs.PerformClick()))
        Dim f = Global.Platinum.My.MyProject.Forms.frmScanDocs
        ' Opened for a selected appointment, the patient choice is locked, and its index points at
        ' the patient id in the parallel list cmbsearchName.
        Assert.False(f.cmb_Physicians.Enabled)
        Assert.Equal(pid, CInt(f.cmbsearchName.Items(f.cmb_Physicians.SelectedIndex)))
        f.cmbSCategory.SelectedIndex = 0
        f.BarButtonItem6.PerformClick()
        f.cmbScanForm.SelectedIndex = 0
        f.txtSDesc.Text = "Referral letter"
        ' Saving the scan raises no message box.
        Assert.Empty(Answered(Sub() f.barSaveAsItem.PerformClick()))
        f.Close()
        ' The saved row carries the description and the name of user 0's session.
        Assert.Equal("Referral letter|Admin", Sql("SELECT ImagesRemarks + '|' + ScannedBy FROM Images WHERE PatientId = @p0", pid))
        Dim saved = CStr(Sql("SELECT ImagesPath FROM Images WHERE PatientId = @p0", pid))
        ' ImagesPath is stored relative to the images folder, so only folder plus that path finds
        ' the file.
        Assert.True(File.Exists(folder & saved))
        Directory.Delete(folder, True)
    End Sub

    <Fact>
    Public Sub ImageCategoryAddedIsOfferedByTheScanFormAndDeleted()
        Dim main = MainWithPatient()
        Typed(Sub() main.mnuAddDocCategory.PerformClick(), "X-rays")
        ' A new form rather than the default instance, so its category list is loaded after the
        ' add.
        Dim scan As New Platinum.frmScanDocs
        Answered(Sub() scan.Show())
        Assert.Contains("X-rays", scan.cmbSCategory.Properties.Items.Cast(Of Object).Select(Function(i) i.ToString()))
        scan.Close()
        ' The delete form lists every category: each is deleted in turn.
        Dim deleted As New List(Of String)
        ' Every category is deleted, including those left by other tests, until the delete form
        ' lists none; only then is the table expected empty.
        Do
            Answered(Sub() main.mnuDeleteCategory.PerformClick())
            Dim f = Global.Platinum.My.MyProject.Forms.frmDeleteImageCategory
            If f.cboCategory.Properties.Items.Count = 0 Then f.Close() : Exit Do
            f.cboCategory.SelectedIndex = 0
            deleted.Add(f.cboCategory.Text)
            ' The delete asks for confirmation, and answering "Yes" carries it out.
            Assert.Contains("Confirm", Answered(Sub() f.btnUpdate.PerformClick(), "Yes"))
            f.Close()
        Loop
        Assert.Contains("X-rays", deleted)
        Assert.Equal(0, CInt(Sql("SELECT COUNT(*) FROM ImagesCategory")))
    End Sub

    <Fact>
    Public Sub PdfPropertiesAreLoadedStoredAndWrittenIntoTheScannedPdf()
        Dim main = MainWithPatient()
        Answered(Sub() main.mnuPDFProperties.PerformClick())
        Dim f = Global.Platinum.My.MyProject.Forms.frmPDFProperties
        Assert.Equal("lorvaNix", f.txtCreator.Text)
        f.txtAuthor.Text = "Dr Rowe"
        f.txtTitle.Text = "Referral"
        ' One message box follows the update, and the form then disposes of itself.
        Assert.Single(Answered(Sub() f.btnUpdate.PerformClick()))
        Assert.Equal("Dr Rowe|Referral", Sql("SELECT PDF_Author + '|' + PDF_Title FROM SMT_PDF_PRINT_CONTROL"))
        Assert.True(f.IsDisposed)

        Dim pid = AddPatient("Lee", "Bo")
        Dim scan As New Platinum.frmScanDocs
        Answered(Sub() scan.Show())
        ' The category is put straight into the list and picked as its last item, so the PDF
        ' subject comes from it.
        scan.cmbSCategory.Properties.Items.Add(New A.Basic_Validation_Module.Combo_Item(1, "Letters"))
        scan.cmbSCategory.SelectedIndex = scan.cmbSCategory.Properties.Items.Count - 1
        ' The patient's details are read through a hidden look-up (its error box is answered).
        Answered(Sub()
                                  ' The id's index in cmbsearchName is used on the physician list
                                  ' because the two lists are kept in parallel, as the scan test
                                  ' above also relies on.
                                  scan.cmb_Physicians.SelectedIndex = scan.cmbsearchName.FindString(pid)
                                  ' Called directly, it copies the stored author and title and the
                                  ' picked category into the scanner's PDF settings.
                                  scan.PdfSecureSetting()
                              End Sub)
        Assert.Equal("Dr Rowe", scan.scnDocs.PDFAuthor)
        Assert.Equal("Referral", scan.scnDocs.PDFTitle)
        Assert.Equal("Letters", scan.scnDocs.PDFSubject)
        scan.Close()
    End Sub

    <Fact>
    Public Sub RemindersListIsFixedToThePatientOnlyFromTheCalendar()
        Dim pid = CInt(Sql("INSERT INTO Patient (FirstName, LastName, Email, HomePhone) VALUES ('Cy', 'Hart', 'cy@example.com', '5551234567'); SELECT SCOPE_IDENTITY()"))
        ' A second patient whose id is Hart's id times ten, so its id text starts with Hart's: for
        ' id 7 it is 70. With last name Abe it is listed first, so only a pick by the exact id
        ' lands on Hart.
        Sql("SET IDENTITY_INSERT Patient ON; INSERT INTO Patient (PatientID, FirstName, LastName, Email) VALUES (@p0, 'Al', 'Abe', 'al@example.com')", pid * 10) ' listed first, its id starting with Hart's
        Dim main = MainWithPatient()
        Answered(Sub() main.mnuEmailRemindersReport.PerformClick())
        Dim f = Global.Platinum.My.MyProject.Forms.frmPatientEmailReminders
        ' Opened from the menu, the patient can be chosen and the send button is shown.
        Assert.True(f.cboPatient.Enabled)
        Assert.True(f.SendEmailButton.Visible)
        f.Close()

        ' From a selected appointment the same form opens fixed to that appointment's patient.
        Booked(main, pid)
        Answered(Sub() main.EmailRemindersToolStripMenuItem.PerformClick())
        f = Global.Platinum.My.MyProject.Forms.frmPatientEmailReminders
        Assert.False(f.cboPatient.Enabled)
        Assert.StartsWith("Hart, Cy", f.cboPatient.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub PatientLettersButtonOpensTheLetterOfTheOptionsToEditAndPrint()
        Dim opts = Global.Platinum.My.MyProject.Forms.frmOptions
        Answered(Sub() opts.Show())
        opts.txtSystemName.Text = "Clinic" : opts.txtRingTime.Text = "5" : opts.txtStamp.Text = "S"
        opts.txtLetterTitle.Text = "Recall"
        opts.txtLetterBody.Text = "Your check-up is due."
        ' The letter's title and body are saved in the options that the letters button reads.
        Answered(Sub() opts.btnUpdate.PerformClick())
        opts.Close()
        Dim main = MainWithPatient()
        Assert.Same(main.tabPatientGeneral, main.cmdPatientLetters.Parent)
        Assert.Same(main.tabPatientGeneral, main.cmdPatientDoctorsLetters.Parent)
        Answered(Sub() main.Show())
        main.tabPatientInformation.SelectedTab = main.tabPatientGeneral ' a hidden button takes no click
        Answered(Sub() main.cmdPatientLetters.PerformClick())
        main.Hide()
        Dim f = Global.Platinum.My.MyProject.Forms.frmFormLetters
        Assert.Equal("Form Letters - Recall", f.Text)
        Assert.Equal("Your check-up is due.", f.richEditControl.Text)
        ' The first four characters are selected so that upper-casing changes only "Your".
        f.richEditControl.TextBox.Select(0, 4)
        f.richEditMakeTextUpperCaseItem.PerformClick()
        Assert.Equal("YOUR check-up is due.", f.richEditControl.Text)
        ' The print preview opens (with no printer here, the printing system's own error box too).
        Assert.NotEmpty(Answered(Sub() f.richEditPrintPreviewItem.PerformClick()))
        f.Close()
    End Sub

    <Fact>
    Public Sub RemindersMenuOpensTheReminderSenderWithTheDaysAppointments()
        Dim pid = CInt(Sql("INSERT INTO Patient (FirstName, LastName, Email, HomePhone) VALUES ('Ann', 'Rowe', 'ann@example.com', '5551234567'); SELECT SCOPE_IDENTITY()"))
        ' A bare appointment for today, with only the fields this job reads filled in.
        Sql("INSERT INTO Appointments (StartDate, PatientId, ResourceID) VALUES (@p0, @p1, 0)", Today.AddHours(9), pid)
        Dim main = MainWithPatient()
        Answered(Sub() main.mnuSendEmailReminders.PerformClick())
        Dim f = Global.Platinum.My.MyProject.Forms.frmEmail
        ' The form's timer is stopped so no tick runs while the test reads the grid and closes the
        ' form.
        f.Timer1.Enabled = False
        Assert.Equal("Ann Rowe", f.gwEmail.GetRowCellValue(0, "Patient_name"))
        f.Close()

        Answered(Sub() main.mnuReSendReminderEmails.PerformClick())
        ' The resend job first asks for dates; accepting the dates it offers brings today's
        ' appointment back.
        Answered(Sub() Global.Platinum.My.MyProject.Forms.frmReportDates.btnUpdate.PerformClick())
        f = Global.Platinum.My.MyProject.Forms.frmEmail
        Assert.True(f.Visible)
        f.Timer1.Enabled = False
        Assert.Equal(1, f.gwEmail.RowCount)
        f.Close()
    End Sub
End Class
