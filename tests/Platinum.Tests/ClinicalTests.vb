Imports System.Windows.Forms
Imports A.Basic_Validation_Module

' Clinical jobs through frmMain's menus and the forms they open, on the SQL Server stand-in.
Public Class ClinicalTests
    Implements IClassFixture(Of SqlServerFixture)

    ''' <summary>
    ''' Points the shared helpers at the fixture's database and seeds one location only when
    ''' Locations is empty, so running this constructor before each test never adds a second copy.
    ''' </summary>
    Public Sub New(fixture As SqlServerFixture)
        UseDatabase(fixture)
        If CInt(Sql("SELECT COUNT(*) FROM Locations")) = 0 Then Sql("INSERT INTO Locations (Name, ClinicID) VALUES ('North Clinic', 0)")
    End Sub

    <Fact>
    Public Sub NewCodeIsMadeAndAddedToTheCodeList()
        Dim main = MainWithPatient(AddPatient("Rowe", "Ann"))
        ' The current-diagnosis menu opens frmAddDiagnosis; a brand-new code saved from it raises
        ' no message box, which the empty list from Answered asserts.
        main.bbiAddNewAllergyCurrentDiagnosis.PerformClick()
        Dim f = Global.Platinum.My.MyProject.Forms.frmAddDiagnosis
        f.txtCode.Text = "J45"
        f.txtDescription.Text = "Asthma"
        Assert.Empty(Answered(Sub() f.btnUpdate.PerformClick()))
        ' Opening the same form again from the past-diagnosis menu re-reads the code list, so the
        ' code saved a moment ago comes back as its first item in the form "code - description".
        main.bbiAddNewAllergyPastDiagnosis.PerformClick()
        f = Global.Platinum.My.MyProject.Forms.frmAddDiagnosis
        Assert.Equal("J45 - Asthma", f.cboCode.Items(0).ToString())
        f.cboCode.SelectedIndex = 0
        ' Saving a diagnosis from an existing code asks a yes/no question before it writes, and
        ' "Yes" lets the save go ahead.
        Answered(Sub() f.btnUpdate.PerformClick(), "Yes")
        ' The join checks that exactly one code-list row points at the J45 value of code type 1.
        Assert.Equal(1, CInt(Sql("SELECT COUNT(*) FROM CodeList_Screening l JOIN CodeValue_Screening v ON v.CodeValueId = l.CodeValueId WHERE v.CodeTEXT = 'J45' AND v.CodeTypeId = 1")))
    End Sub
    <Fact>
    Public Sub LegacyNoteIsAddedForThePickedPatient()
        Dim id = AddPatient("Rowe", "Ann")
        Dim main = MainWithPatient(id)
        ' The window is shown and the tab selected first because a button on a hidden tab takes no
        ' click.
        Answered(Sub() main.Show())
        main.tabPatientInformation.SelectedTab = main.tabPatientGeneral
        main.btnPatientNotesLegacy.PerformClick()
        main.Hide()
        Dim notes = Global.Platinum.My.MyProject.Forms.frmNotesLegacy1
        ' The legacy notes form opens with the main window's patient already picked in its own
        ' list.
        Assert.Equal(id, CInt(CType(notes.cboPatient.SelectedItem, Combo_Item).Item_Value))
        notes.btnUpdate.PerformClick()
        Dim add = Global.Platinum.My.MyProject.Forms.frmNotesLegacyAdd
        add.txtNote.Text = "Seen for asthma review"
        ' Saving the note shows no box and puts its text in the third column of the notes grid's
        ' first row.
        Assert.Empty(Answered(Sub() add.btnUpdate.PerformClick()))
        Assert.Equal("Seen for asthma review", notes.dgvNotes(2, 0).Value)
        notes.Close()
        Assert.Equal(1, CInt(Sql("SELECT COUNT(*) FROM PatientsNotesLegacy WHERE PatientId = @p0", id)))
    End Sub

    <Fact>
    Public Sub TreatmentPlanGroupIsDeletedFromItsPickList()
        ' The only group in the table, so it must be the one item the delete dialog lists and,
        ' once deleted, the table is empty.
        Sql("INSERT INTO tblTreatmentPlanGroups (Groups) VALUES ('Physiotherapy')")
        Dim main = MainWithPatient(AddPatient("Rowe", "Ann"))
        Answered(Sub() main.Show())
        main.tabPatientInformation.SelectedTab = main.tabPatientGeneral
        Answered(Sub() main.btnTreatmentPlan.PerformClick()) ' the patient's own plans are read through hidden SQL
        main.Hide()
        Dim plan = Global.Platinum.My.MyProject.Forms.frmTreatmentPlan
        Dim listed As New List(Of String)
        InDialog(Of Global.Platinum.frmDropdownDelete)(Sub() plan.btnDeleteGroup.PerformClick(),
                          Sub(d)
                              ' The dialog's items are copied out before the delete, because the
                              ' dialog is gone when the assertions run.
                              listed.AddRange(d.cboItems.Items.Cast(Of String))
                              d.cboItems.SelectedIndex = 0
                              Answered(Sub() d.btnDelete.PerformClick(), "Yes")
                          End Sub)
        plan.Close()
        Assert.Equal({"Physiotherapy"}, listed)
        Assert.Equal(0, CInt(Sql("SELECT COUNT(*) FROM tblTreatmentPlanGroups")))
    End Sub

    <Fact>
    Public Sub GeneralAlertIsAddedListedAndUpdated()
        Dim main = MainWithPatient(AddPatient("Rowe", "Ann"))
        main.bbViewAlerts.PerformClick()
        Dim alerts = Global.Platinum.My.MyProject.Forms.frmAlerts
        alerts.txtRemarks.Text = "Fire drill at noon"
        Answered(Sub() alerts.btnUpdate.PerformClick()) ' it tells "OK"
        main.statusAlertsGeneral.PerformClick()
        alerts = Global.Platinum.My.MyProject.Forms.frmAlerts
        Dim row = alerts.dgvAlerts.Rows(0)
        Assert.Equal("Fire drill at noon", row.Cells("colRemarks").Value)
        row.Cells("colRemarks").Value = "Fire drill at one"
        ' The edited remarks cell is written back by the grid's own update button, not by the
        ' form's add button used above.
        Answered(Sub() alerts.btnUpdateGrid.PerformClick())
        alerts.Close()
        ' Exactly one row now holds the edited text under alert type 0, the type the general alert
        ' is stored with.
        Assert.Equal(1, CInt(Sql("SELECT COUNT(*) FROM tblAlerts WHERE strRemarks = 'Fire drill at one' AND intAlertType = 0")))
    End Sub
End Class
