Imports System.Windows.Forms
Imports A.Basic_Validation_Module

' Clinical lists from their controls in the main window, two patients picked in turn: the treatment
' plan's pick lists and saved sheets, the latest height/weight and vitals, the alert list's names, the Add Diagnosis title.
Public Class ClinicalListTests
    Implements IClassFixture(Of SqlServerFixture)

    Public Sub New(fixture As SqlServerFixture)
        UseDatabase(fixture)
        If CInt(Sql("SELECT COUNT(*) FROM Locations")) = 0 Then Sql("INSERT INTO Locations (Name, ClinicID) VALUES ('North Clinic', 0)")
    End Sub

    ' The patient of that id picked in the main window's list, as a user picks one.
    Private Shared Sub Pick(main As Global.Platinum.frmMain, id As Integer)
        Dim i = main.cboPatients.Items.Cast(Of Combo_Item).ToList().FindIndex(Function(c) CInt(c.Item_Value) = id)
        Assert.Empty(Answered(Sub() main.cboPatients.SelectedIndex = i))
    End Sub

    Private Shared Function Listed(list As ComboBox) As String()
        Return list.Items.Cast(Of Object).Select(Function(x) x.ToString()).Where(Function(x) x <> "").ToArray()
    End Function

    <Fact>
    Public Sub TreatmentPlanPickListsShowTheirAddsAndEachPatientsSheetIsSavedUnderItsName()
        Dim ids = {AddPatient("Rowe", "Ann"), AddPatient("Lee", "Bo")}
        Dim main = MainWithPatient(ids(0))
        For Each k In {0, 1}
            Pick(main, ids(k))
            Answered(Sub() main.Show())
            main.tabPatientInformation.SelectedTab = main.tabPatientGeneral
            Answered(Sub() main.btnTreatmentPlan.PerformClick()) ' the patient's own plans are read through hidden SQL
            main.Hide()
            Dim plan = Global.Platinum.My.MyProject.Forms.frmTreatmentPlan
            If k = 0 Then
                Typed(Sub() plan.btnNewTreatment.PerformClick(), "Inhaler")
                Typed(Sub() plan.btnNewDosage.PerformClick(), "10 mg")
                Typed(Sub() plan.btnNewFrequency.PerformClick(), "Twice daily")
                Typed(Sub() plan.btnNewDuration.PerformClick(), "2 weeks")
            End If
            Dim sheet = {"Asthma sheet", "Diabetes sheet"}(k)
            Typed(Sub() plan.mnuAddPlan.PerformClick(), sheet)
            ' The lists are filled as the form opens, so the second patient's window lists the first one's adds.
            Assert.Equal({"Inhaler"}, Listed(plan.cmbTreatment))
            Assert.Equal({"10 mg"}, Listed(plan.cmbDosage))
            Assert.Equal({"Twice daily"}, Listed(plan.cmbFrequency))
            Assert.Equal({"2 weeks"}, Listed(plan.cmbDuration))
            Assert.Equal({"Asthma sheet", "Diabetes sheet"}.Take(k + 1), Listed(plan.cboPlanNames))
            ' The sheet's name is picked from its list; its saved rows are read through given SQL that cannot run (README).
            Assert.Equal({"Platinum Error"}, Answered(Sub() plan.cboPlanNames.Text = sheet))
            plan.btnNewPlan.PerformClick()
            plan.gridNotes.Rows(0).Cells(0).Value = "14" : plan.gridNotes.Rows(0).Cells(1).Value = "2" : plan.gridNotes.Rows(0).Cells(3).Value = "Dr Kim"
            plan.gridNotes.Rows(0).Cells(6).Value = "Review in May"
            ' "Successfully Saved"; the list is read again and the name picked in it, whose rows are read as above.
            Assert.Equal({"Platinum", "Platinum Error"}, Answered(Sub() plan.btnSavePlan.PerformClick()))
            Assert.Equal(sheet, plan.cboPlanNames.Text)
            Assert.Contains(sheet, Listed(plan.cboPlanNames))
            Answered(Sub() plan.Close(), "No")
            ' Date holds the plan's id: the block its rows are read and replaced under.
            Dim block = Sql("SELECT CAST(TreatmentPlanNameID AS nvarchar(10)) FROM TreatmentPlanName WHERE ColumnName = @p0", sheet)
            Assert.Equal(sheet & "|" & block & "|14|2|Dr Kim|Review in May", Sql("SELECT Record + '|' + [Date] + '|' + ToothNumb + '|' + CAST(Sequence AS nvarchar(10)) + '|' + TxProviders + '|' + Notes_ FROM Notes WHERE Pman_table = @p0", ids(k)))
        Next
    End Sub

    <Fact>
    Public Sub LatestHeightWeightAndVitalsAreShownBesideTheirGridsForEachPickedPatient()
        Dim ids = {AddPatient("Rowe", "Ann"), AddPatient("Lee", "Bo")}
        Dim main = MainWithPatient(ids(0))
        Answered(Sub() main.Show())
        main.tabPatientInformation.SelectedTab = main.tabPrescriptions
        InDialog(Of Global.Platinum.frmAddHeightWeight)(Sub() main.btnAddHeightWeight.PerformClick(),
            Sub(d)
                d.deRecordDate.DateTime = Today
                d.txtHeight.Text = "170"
                d.txtWeight.Text = "65"
                d.btnUpdate.PerformClick()
            End Sub)
        Pick(main, ids(1))
        Assert.Equal("...no data...", main.ceHeightWeight.Text)
        Assert.Equal("No anthropometrics on file.", main.txtLatestHeightWeight.Text)
        Pick(main, ids(0))
        main.Hide()
        Assert.Equal(CStr(Today) & " / 170 65", main.ceHeightWeight.Text)
        Assert.Equal(CStr(Today) & " 170 cm, 65", main.txtLatestHeightWeight.Text)
        ' No vitals can be stored (README), so each picked patient shows none.
        Assert.Equal("<<No Vitals Found>>", main.ceVitals.Text)
        Assert.Equal("Patient has no vitals on file.", main.txtLatestVitals.Text)
        For Each shown As Control In {main.ceHeightWeight, main.txtLatestHeightWeight, main.ceVitals, main.txtLatestVitals}
            Assert.Same(main.tabPrescriptions, shown.Parent)
        Next
    End Sub

    <Fact>
    Public Sub AlertListNamesThePatientAndTheUserWhoEnteredTheAlert()
        Dim ids = {AddPatient("Rowe", "Ann"), AddPatient("Lee", "Bo")}
        Assert.Empty(LogInNewUser("nurse", "Nina", "Ray", "J"))
        ' The two patients' appointments booked with the appointment form's alert fields (the calendar's booking writes them).
        For Each id In ids
            Sql("INSERT INTO Appointments (Type, StartDate, EndDate, Subject, PatientId, UserId, Alert, AlertActive, AlertRemarks) VALUES (0, @p1, @p2, 'Check-up', @p0, @p3, 1, 1, 'Bring X-rays')",
                id, Today.AddHours(9), Today.AddHours(10), A.modGeneral.gLoginID)
        Next
        Dim main = MainWithPatient(ids(0))
        main.bbViewAlerts.PerformClick()
        Dim alerts = Global.Platinum.My.MyProject.Forms.frmAlerts
        alerts.txtRemarks.Text = "Fire drill at noon"
        Answered(Sub() alerts.btnUpdate.PerformClick()) ' it tells "OK"
        Dim shown = Function(col As String) alerts.dgvAlerts.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(col).Value)).OrderBy(Function(x) x).ToArray()
        main.statusAlertsGeneral.PerformClick()
        alerts = Global.Platinum.My.MyProject.Forms.frmAlerts
        Assert.Equal({"nurse"}, shown("colEnteredBy"))
        main.statusAlertsAppointments.PerformClick()
        alerts = Global.Platinum.My.MyProject.Forms.frmAlerts
        Assert.Equal({"Lee, Bo", "Rowe, Ann"}, shown("colName"))
        Assert.Equal({"nurse", "nurse"}, shown("colEnteredBy"))
        alerts.Close()
    End Sub

    <Fact>
    Public Sub AddDiagnosisTitleNamesEachPickedPatient()
        Dim ids = {AddPatient("Rowe", "Ann"), AddPatient("Lee", "Bo")}
        Dim main = MainWithPatient(ids(0))
        Dim titles As New List(Of String)
        For Each id In ids
            Pick(main, id)
            Answered(Sub() main.Show())
            main.tabPatientInformation.SelectedTab = main.tabPrescriptions
            InDialog(Of Global.Platinum.frmDiagnosis)(Sub() main.btnAddDiagnosis.PerformClick(),
                Sub(d)
                    titles.Add(d.Text)
                    d.Close()
                End Sub)
        Next
        main.Hide()
        Assert.Equal({"Diagnosis for Rowe, Ann.", "Diagnosis for Lee, Bo."}, titles)
    End Sub
End Class
