Imports System.Windows.Forms
Imports A.Basic_Validation_Module

' Patient jobs through frmMain's own pick list, buttons and menus on the SQL Server stand-in.
Public Class PatientEntryTests
    Implements IClassFixture(Of SqlServerFixture)

    Public Sub New(fixture As SqlServerFixture)
        UseDatabase(fixture)
        ' Each test seeds the location again on its own database.
        Sql("INSERT INTO Locations (Name, ClinicID) VALUES ('North Clinic', 0)") ' the load stops where the clinic has none
    End Sub

    <Fact>
    Public Sub PickListFillsFromTheDatabaseAndPickingAPatientShowsItsDiagnoses()
        Dim id = AddPatient("Rowe", "Ann")
        Sql("INSERT INTO ZItemPtDiagnosis (PatientID, Diagnosis) VALUES (@p0, 'J45 Asthma')", id)
        Dim main = MainWithPatient(id)
        ' The pick-list text is the name padded to 25 characters, then the phone: "Rowe, Ann" has
        ' 9 characters, so 16 spaces come before 5551234567.
        Assert.Equal("Rowe, Ann".PadRight(25) & "5551234567", main.cboPatients.Text)
        ' The diagnosis inserted above should be the first row of the activity data for the picked
        ' patient.
        Assert.Equal("J45 Asthma", main.DsActivity.usp_GetPatientActivity.Rows(0)("Description"))
    End Sub

    <Fact>
    Public Sub DeletedPatientLeavesThePickListOnlyOnceConfirmed()
        Dim id = AddPatient("Lee", "Bo")
        Dim main = MainWithPatient(id)
        ' Answering "No" must leave the patient active; only "Yes" clears Active.
        Answered(Sub() main.BtnPatientDelete.PerformClick(), "No")
        Assert.True(CBool(Sql("SELECT Active FROM Patient WHERE PatientID = @p0", id)))
        Answered(Sub() main.BtnPatientDelete.PerformClick(), "Yes")
        Assert.False(CBool(Sql("SELECT Active FROM Patient WHERE PatientID = @p0", id)))
        ' Once the patient is removed, it must be gone from the combo's items and the selection
        ' moves to the first entry.
        Assert.DoesNotContain(main.cboPatients.Items.Cast(Of Combo_Item), Function(c) CInt(c.Item_Value) = id)
        Assert.Equal(0, main.cboPatients.SelectedIndex)
    End Sub

    <Fact>
    Public Sub PrescriptionOfThePickedPatientIsDeletedOnceConfirmed()
        Dim id = AddPatient("Kim", "Al")
        Sql("INSERT INTO Prescriptions (PatientID, Prescription, PrescriptionDate) VALUES (@p0, 'Amoxicillin', @p1)", id, Today)
        Dim main = MainWithPatient(id)
        ' Button.PerformClick does nothing while the button cannot be selected, so the form is
        ' shown first.
        Answered(Sub() main.Show())
        main.tabPatientInformation.SelectedTab = main.tabPrescriptions ' its list shows the patient's prescription
        Answered(Sub() main.btnDeletePrescription.PerformClick(), "Yes")
        ' With the list now empty, a second click is expected to raise no box at all.
        Assert.Empty(Answered(Sub() main.btnDeletePrescription.PerformClick())) ' its list is empty now
        main.Hide()
        Assert.Equal(0, CInt(Sql("SELECT COUNT(*) FROM Prescriptions WHERE PatientID = @p0", id)))
    End Sub

    <Fact>
    Public Sub ProcedureIsAddedToThePickedPatientAndDeleted()
        Sql("INSERT INTO CodeValue_Screening (CodeTEXT, CodeDESCRIPTION, CodeTypeId) VALUES ('44950', 'Appendectomy', 3)") ' as "Add New Procedure" makes it
        Dim id = AddPatient("Day", "Cy")
        Dim main = MainWithPatient(id)
        ' The procedure dialog opens modal: its one code is chosen and saved.
        Dim saver As New Timer With {.Interval = 200}
        ' Any visible modal frmDiagnosis gets its first code chosen and saved. PerformClick on the
        ' menu item blocks until the dialog closes.
        AddHandler saver.Tick, Sub()
                                   For Each d In Application.OpenForms.OfType(Of Global.Platinum.frmDiagnosis).Where(Function(x) x.Modal AndAlso x.Visible).ToList()
                                       d.cboCode.SelectedIndex = 0
                                       d.btnUpdate.PerformClick()
                                   Next
                               End Sub
        saver.Start()
        main.mnuAddProcedure.PerformClick()
        saver.Stop()
        ' The stored name joins the code and its description with " - ".
        Assert.Equal("44950 - Appendectomy", Sql("SELECT ProcedureName FROM Procedures WHERE PatientID = @p0", id))
        ' The procedures data on the main form is expected to hold the one new row.
        Assert.Equal(1, main.DsProcedures.usp_GetPatientActivity.Rows.Count)
        Answered(Sub() main.mnuDeleteProcedure.PerformClick(), "Yes")
        Assert.Equal(0, CInt(Sql("SELECT COUNT(*) FROM Procedures WHERE PatientID = @p0", id)))
        ' A second delete with nothing left in the list shows no box.
        Assert.Empty(Answered(Sub() main.mnuDeleteProcedure.PerformClick())) ' its list is empty now
    End Sub
End Class
