Imports System.Windows.Forms
Imports A.Basic_Validation_Module

' Clinical record jobs from their controls in the main window, for a picked patient, on data typed into the program's forms.
Public Class ClinicalJobTests
    Implements IClassFixture(Of SqlServerFixture)

    Public Sub New(fixture As SqlServerFixture)
        ' xUnit creates a new instance of the class for each test while the database is shared
        ' across the class, so North Clinic is inserted only when no location exists yet.
        UseDatabase(fixture)
        If CInt(Sql("SELECT COUNT(*) FROM Locations")) = 0 Then Sql("INSERT INTO Locations (Name, ClinicID) VALUES ('North Clinic', 0)")
    End Sub

    ' A code made through one of the "Add New..." items of the main window.
    Private Shared Sub MakeCode(newItem As DevExpress.XtraBars.BarItem, code As String, description As String)
        ' The click shows the frmAddDiagnosis default instance, which the next line reads to fill
        ' in the new code.
        newItem.PerformClick()
        Dim f = Global.Platinum.My.MyProject.Forms.frmAddDiagnosis
        f.txtCode.Text = code
        f.txtDescription.Text = description
        ' The save must raise nothing for Answered to report.
        Assert.Empty(Answered(Sub() f.btnUpdate.PerformClick()))
    End Sub

    ' The allocation dialog that the step opens: its code of the given text is chosen and saved.
    Private Shared Sub Allocate(stepToRun As Action, code As String)
        ' The callback gets the frmDiagnosis that the step opens, picks the code and saves it.
        InDialog(Of Global.Platinum.frmDiagnosis)(stepToRun,
            Sub(d)
                ' The dialog's list shows each code as "code - description"; a text not in the
                ' list gives -1.
                d.cboCode.SelectedIndex = d.cboCode.FindStringExact(code)
                d.btnUpdate.PerformClick()
            End Sub)
    End Sub

    ' The main window shown on the patient's tab, for its buttons to take clicks.
    Private Shared Function MainOnTab(id As Integer, tab As Func(Of Global.Platinum.frmMain, TabPage)) As Global.Platinum.frmMain
        Dim main = MainWithPatient(id)
        ' The window is shown inside Answered, so any box raised while it loads is closed.
        Answered(Sub() main.Show())
        main.tabPatientInformation.SelectedTab = tab(main)
        Return main
    End Function

    <Fact>
    Public Sub DiagnosesAreAllocatedToThePickedPatient()
        Dim id = AddPatient("Rowe", "Ann")
        Dim main = MainOnTab(id, Function(m) m.tabPrescriptions)
        ' Both codes are made through the same Add New item; the allocation dialogs below then
        ' look for them by their "code - description" text.
        MakeCode(main.bbiAddNewAllergyCurrentDiagnosis, "J45", "Asthma")
        MakeCode(main.bbiAddNewAllergyCurrentDiagnosis, "E11", "Diabetes")
        ' One code goes through the tab's button and the other through the bar item, so both ways
        ' of allocating are covered.
        Allocate(Sub() main.btnAddDiagnosis.PerformClick(), "J45 - Asthma")
        Allocate(Sub() main.bbAddDiagnosis.PerformClick(), "E11 - Diabetes")
        main.Hide()
        ' Sorted by Description, E11 comes before J45, whatever order they were allocated in.
        Assert.Equal({"E11 - Diabetes", "J45 - Asthma"}, main.DsActivity.usp_GetPatientActivity.Select("", "Description").Select(Function(r) r("Description")))
        ' Both allocations must be stored for this patient, not only shown in the grid.
        Assert.Equal(2, CInt(Sql("SELECT COUNT(*) FROM ZItemPtDiagnosis WHERE PatientID = @p0", id)))
    End Sub

    <Fact>
    Public Sub PrescriptionsAreAllocatedToThePickedPatient()
        Dim id = AddPatient("Lee", "Bo")
        Dim main = MainOnTab(id, Function(m) m.tabPrescriptions)
        MakeCode(main.bbiAddNewDiagnosisCurrentDiagnosis, "RX1", "Amoxicillin")
        MakeCode(main.bbiAddNewDiagnosisCurrentDiagnosis, "RX2", "Metformin")
        ' As with diagnoses, one prescription goes through the button and one through the menu
        ' item.
        Allocate(Sub() main.btnAddPrescription.PerformClick(), "RX1 - Amoxicillin")
        Allocate(Sub() main.mnuAddPrescription.PerformClick(), "RX2 - Metformin")
        main.Hide()
        Assert.Equal(2, main.DsPrescriptions.usp_GetPatientActivity.Rows.Count)
        ' MIN and MAX pick the two texts in alphabetical order, so the result names both
        ' prescriptions and nothing else.
        Assert.Equal("RX1 - Amoxicillin RX2 - Metformin", Sql("SELECT MIN(Prescription) + ' ' + MAX(Prescription) FROM Prescriptions WHERE PatientID = @p0", id))
    End Sub

    <Fact>
    Public Sub ProceduresOfThePickedPatientAreListedForPrinting()
        Dim id = AddPatient("Rowe", "Ann")
        Dim main = MainOnTab(id, Function(m) m.tabPrescriptions)
        MakeCode(main.bbiAddNewDiagnosisPastDiagnosis, "99213", "Office visit")
        MakeCode(main.bbiAddNewDiagnosisPastDiagnosis, "93000", "ECG")
        Allocate(Sub() main.btnAddProcedure.PerformClick(), "99213 - Office visit")
        Allocate(Sub() main.btnAddProcedure.PerformClick(), "93000 - ECG")
        main.tabPatientInformation.SelectedTab = main.tabPatientProcedures
        ' The command fills the select combo with the patient's procedures, two here.
        main.cmdPatientProcedures.PerformClick()
        Assert.Equal(2, main.cboPatientProceduresSelect.Items.Count)
        ' FindString matches a prefix: today's short date, then the code; both sides use
        ' Format(Today, "d"), so this works under any culture.
        main.cboPatientProceduresSelect.SelectedIndex = main.cboPatientProceduresSelect.FindString(Format(Today, "d") & " 93000")
        ' Choosing an item sets the tab's caption to that item's text.
        Assert.Equal(Format(Today, "d") & " 93000 - ECG", main.tabPatientProcedures.Text)
        ' The page is found and sent to the printer; this machine has none, so the printer's error is told.
        Assert.Equal({"Platinum"}, Answered(Sub() main.cmdPatientProceduresPrint.PerformClick()))
        main.Hide()
    End Sub

    <Fact>
    Public Sub LabsAreAddedToThePickedPatientOneRemovedAndOneEdited()
        Dim id = AddPatient("Lee", "Bo")
        Dim main = MainWithPatient(id)
        ' The lab type and the lab location are made through their own forms before any lab can be
        ' added.
        main.mnuLabTypes.PerformClick()
        Dim types = Global.Platinum.My.MyProject.Forms.frmLabTypes
        types.txtType.Text = "CBC"
        Answered(Sub() types.btnUpdate.PerformClick())
        Answered(Sub() types.Close())
        main.mnuLabLocation.PerformClick()
        Dim locations = Global.Platinum.My.MyProject.Forms.frmLabLocation
        locations.txtLocation.Text = "Quest Labs"
        Answered(Sub() locations.btnUpdate.PerformClick())
        Answered(Sub() locations.Close())
        Answered(Sub() main.Show())
        main.tabPatientInformation.SelectedTab = main.tabLabs
        For Each description In {"Fasting", "Follow-up"}
            InDialog(Of Global.Platinum.frmAddLab)(Sub() main.btnAddLab.PerformClick(),
                Sub(d)
                    ' Index 1 is picked in both lists, not index 0.
                    d.cboLabType.SelectedIndex = 1
                    d.cboLabLocation.SelectedIndex = 1
                    d.txtLabDescription.Text = description
                    Answered(Sub() d.btnUpdate.PerformClick()) ' "Updated Successfully"
                End Sub)
        Next
        ' Both labs must be listed, sorted by TestLink, the column that holds the description
        ' typed in.
        Assert.Equal({"Fasting", "Follow-up"}, CType(main.gcLabs.DataSource, DataTable).Select("", "TestLink").Select(Function(r) r("TestLink")))
        ' The focused row handle is taken from the table's row index, which assumes the grid shows
        ' its rows in the table's order.
        main.gvLabs.FocusedRowHandle = CType(main.gcLabs.DataSource, DataTable).Rows.IndexOf(CType(main.gcLabs.DataSource, DataTable).Select("TestLink = 'Fasting'")(0))
        ' The delete asks for confirmation, which is answered Yes.
        Answered(Sub() main.btnDeleteLab.PerformClick(), "Yes")
        Assert.Equal({"Follow-up"}, CType(main.gcLabs.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) r("TestLink")))
        ' The lab left is edited: only its own row changes, not the other labs of its type.
        main.gvLabs.FocusedRowHandle = 0
        Answered(Sub() main.btnEditLab.PerformClick()) ' the form's load of the lab is a hidden look-up
        Dim edit = Global.Platinum.My.MyProject.Forms.frmAddLab
        edit.cboLabType.SelectedIndex = 1 : edit.cboLabLocation.SelectedIndex = 1
        edit.txtLabDescription.Text = "Follow-up visit"
        Answered(Sub() edit.btnUpdate.PerformClick())
        main.Hide()
        Assert.Equal(2, CInt(Sql("SELECT COUNT(*) FROM ClientLabs WHERE PatientId = @p0 AND LabId IS NOT NULL", id)))
        Assert.Equal("Fasting|Follow-up visit", Sql("SELECT group_concat(LabDescription, '|') FROM (SELECT LabDescription FROM ClientLabs WHERE PatientId = @p0 ORDER BY ClientLabId)", id))
    End Sub

    <Fact>
    Public Sub LabTypesAreAddedOneAfterTheOther()
        Dim main = MainWithPatient(AddPatient("Rowe", "Ann"))
        main.mnuLabTypes.PerformClick()
        Dim types = Global.Platinum.My.MyProject.Forms.frmLabTypes
        For Each name In {"Lipid panel", "CBC"}
            types.txtType.Text = name
            Assert.Empty(Answered(Sub() types.btnUpdate.PerformClick()))
            ' After each save the combo is back on its prompt, so the next name is saved as
            ' another type.
            Assert.Equal("Select A New Lab...", types.cboLabType.Text)
        Next
        Answered(Sub() types.Close())
        ' MIN and MAX in alphabetical order give CBC first, then Lipid panel.
        Assert.Equal("CBC Lipid panel", Sql("SELECT MIN(LabType) + ' ' + MAX(LabType) FROM tblLabTypes"))
    End Sub

    <Fact>
    Public Sub HeightsAndWeightsAreAddedToThePickedPatient()
        Dim id = AddPatient("Lee", "Bo")
        Dim main = MainOnTab(id, Function(m) m.tabPrescriptions)
        ' Each entry holds height, weight and a day offset: the first record is dated yesterday
        ' (-1), the second today (0).
        For Each hw In {({"170", "65", "-1"}), ({"171", "64", "0"})}
            InDialog(Of Global.Platinum.frmAddHeightWeight)(Sub() main.btnAddHeightWeight.PerformClick(),
                Sub(d)
                    ' CInt("-1") gives -1, so the first record is dated Today.AddDays(-1).
                    d.deRecordDate.DateTime = Today.AddDays(CInt(hw(2)))
                    d.txtHeight.Text = hw(0)
                    d.txtWeight.Text = hw(1)
                    d.btnUpdate.PerformClick()
                End Sub)
        Next
        main.Hide()
        Assert.Equal(2, CInt(Sql("SELECT COUNT(*) FROM patientHeightWeight WHERE nPatientID = @p0", id)))
        ' The box shows the record dated today, the second one entered, as its date then height
        ' and weight.
        Assert.Equal(CStr(Today) & " / 171 64", main.ceHeightWeight.Text)
    End Sub

    <Fact>
    Public Sub VitalsTypedIntoTheVitalsFormAreSavedForThePickedPatient()
        Dim id = AddPatient("Lee", "Bo")
        Dim main = MainOnTab(id, Function(m) m.tabPrescriptions)
        InDialog(Of Global.Platinum.frmVitals)(Sub() main.btnAddVitals.PerformClick(),
            Sub(v)
                v.txtBloodPressure.Text = "120/80"
                Answered(Sub() v.btnUpdate.PerformClick())
                ' If the save has already closed the form, it is disposed and must not be closed
                ' again.
                If Not v.IsDisposed Then v.Close()
            End Sub)
        main.Hide()
        ' The blood pressure must be saved in the changedorig column, on the row whose pnrsid is
        ' the patient's id.
        Assert.Equal("120/80", Sql("SELECT changedorig FROM pnrpvs WHERE pnrsid = @p0", id))
    End Sub

    <Fact>
    Public Sub TreatmentPlanOfThePickedPatientIsSaved()
        Dim id = AddPatient("Lee", "Bo")
        Dim main = MainOnTab(id, Function(m) m.tabPatientGeneral)
        Answered(Sub() main.btnTreatmentPlan.PerformClick()) ' the patient's own plans are read through hidden SQL
        main.Hide()
        Dim plan = Global.Platinum.My.MyProject.Forms.frmTreatmentPlan
        ' The plan form names the patient as last name, comma, first name.
        Assert.StartsWith("Lee, Bo", plan.lblPatient.Caption)
        plan.cboTitle.Text = "Asthma plan"
        Dim grid = plan.dgvPlanItems
        ' Rows are added only until there are two, so rows the grid already has are reused.
        While grid.RowCount < 2
            grid.Rows.Add()
        End While
        grid.Rows(0).Cells(0).Value = "Use inhaler"
        grid.Rows(1).Cells(0).Value = "Review in May"
        ' Saved; the patient's plans are then read again through hidden SQL, which reports an error, and the save is told.
        Assert.Equal({"Platinum Error", "Platinum"}, Answered(Sub() plan.btnSaveTreatmentPlan.PerformClick()))
        ' A new treatment sheet with a row is printed under its name: the print form (its company details read
        ' through hidden SQL, which reports an error) asks for the printer.
        plan.btnNewPlan.PerformClick()
        ' The treatment text goes in the seventh cell (index 6) of the sheet's first row.
        plan.gridNotes.Rows(0).Cells(6).Value = "Scale and polish"
        plan.cboPlanNames.Text = "Sheet A"
        Assert.Equal({"Platinum Error", "Print"}, Answered(Sub() plan.btnPrintTreatmentPlan.PerformClick()))
        ' The name typed in the plan-name box becomes the selected plan's name.
        Assert.Equal("Sheet A", plan.SelectedPlanName)
        ' The box raised on closing is answered No.
        Answered(Sub() plan.Close(), "No")
        ' Both items of the saved plan must be stored under this patient id and the plan's title;
        ' MIN and MAX list them in alphabetical order.
        Assert.Equal("Review in May|Use inhaler", Sql("SELECT MIN(recComment) + '|' + MAX(recComment) FROM tblTreatmentPlans WHERE recPracticeID = @p0 AND recTitle = 'Asthma plan'", id))
    End Sub

    ' Two appointments of the patient booked with the appointment form's alert fields (the calendar's booking writes them).
    Private Shared Sub BookWithAlerts(id As Integer, remarks1 As String, remarks2 As String)
        ' @p0 is the patient, @p1 to @p3 are 09:00, 10:00 and 11:00 today, so the visits run
        ' 09:00-10:00 and 10:00-11:00; @p4 and @p5 are their remarks, and both alerts are active.
        Sql("INSERT INTO Appointments (Type, StartDate, EndDate, Subject, PatientId, Alert, AlertActive, AlertRemarks) VALUES (0, @p1, @p2, 'Rowe, Ann', @p0, 1, 1, @p4), (0, @p2, @p3, 'Rowe, Ann', @p0, 1, 1, @p5)",
            id, Today.AddHours(9), Today.AddHours(10), Today.AddHours(11), remarks1, remarks2)
    End Sub

    <Fact>
    Public Sub AppointmentAlertsAreListedAndUpdated()
        Dim id = AddPatient("Rowe", "Ann")
        BookWithAlerts(id, "Bring X-rays", "Fasting")
        Dim main = MainWithPatient(id)
        main.statusAlertsAppointments.PerformClick()
        Dim alerts = Global.Platinum.My.MyProject.Forms.frmAlerts
        ' Each call reads the grid again, keeps only remarks starting "Bring" or "Fasting", so
        ' alerts from other tests' appointments are left out, and sorts them.
        Dim remarks = Function() alerts.dgvAlerts.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("colRemarks").Value)).Where(Function(x) x.StartsWith("Bring") OrElse x.StartsWith("Fasting")).OrderBy(Function(x) x).ToArray()
        Assert.Equal({"Bring X-rays", "Fasting"}, remarks())
        ' The remark is edited in the grid cell, as the user would type it.
        alerts.dgvAlerts.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("colRemarks").Value) = "Fasting").Cells("colRemarks").Value = "Fasting from midnight"
        ' The update button writes the grid back, and the next read shows the changed remark.
        Answered(Sub() alerts.btnUpdateGrid.PerformClick())
        Assert.Equal({"Bring X-rays", "Fasting from midnight"}, remarks()) ' the list is read again
        alerts.Close()
        Assert.Equal(1, CInt(Sql("SELECT COUNT(*) FROM Appointments WHERE PatientId = @p0 AND AlertRemarks = 'Fasting from midnight'", id)))
    End Sub

    <Fact>
    Public Sub PickedPatientsAlertsAreShownFromThePatientMenu()
        Dim id = AddPatient("Rowe", "Ann")
        BookWithAlerts(id, "Latex allergy", "Needs interpreter")
        ' Another patient's alerts are booked too; none of them may show for the picked patient.
        BookWithAlerts(AddPatient("Lee", "Bo"), "Other patient", "Other patient")
        Dim main = MainWithPatient(id)
        main.bbPatientAlerts.PerformClick()
        Dim shown = Global.Platinum.My.MyProject.Forms.frmPatientAlerts
        ' Sorted by Remarks, only the picked patient's two alerts are expected.
        Assert.Equal({"Latex allergy", "Needs interpreter"}, CType(shown.gcPatientAlerts.DataSource, DataTable).Select("", "Remarks").Select(Function(r) r("Remarks")))
        Assert.Equal("Rowe, Ann", shown.lblPatient.Text)
        shown.Close()
    End Sub

    <Fact>
    Public Sub EstimateOfThePickedPatientIsDeletedOnceConfirmed()
        Dim id = AddPatient("Rowe", "Ann")
        Sql("INSERT INTO tbl_estimate (patient_id) VALUES (@p0)", id) ' no job of the program makes an estimate
        Dim main = MainOnTab(id, Function(m) m.tabPatientGeneral)
        ' The delete asks for confirmation, which is answered Yes; the query afterwards checks
        ' that the estimate row is gone.
        Answered(Sub() main.btnDeleteEstimate.PerformClick(), "Yes")
        main.Hide()
        Assert.Equal(0, CInt(Sql("SELECT COUNT(*) FROM tbl_estimate WHERE patient_id = @p0", id)))
    End Sub
End Class
