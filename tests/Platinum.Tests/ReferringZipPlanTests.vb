Imports System.Windows.Forms
Imports A.Basic_Validation_Module

' Issues 39, 44, 48 and 51 from the main window's controls: a referring provider edited after a pick, typed zips, a taken name refused, the mailing address's
' zip look-up of the zip codes entered in Tools > Zip Codes, a treatment plan row filled from the pick lists.
Public Class ReferringZipPlanTests
    Implements IClassFixture(Of SqlServerFixture)

    ''' <summary>
    ''' Adds a location only when the table has none, so repeated constructor runs against the
    ''' shared fixture never pile up duplicate locations.
    ''' </summary>
    Public Sub New(fixture As SqlServerFixture)
        UseDatabase(fixture)
        If CInt(Sql("SELECT COUNT(*) FROM Locations")) = 0 Then Sql("INSERT INTO Locations (Name, ClinicID) VALUES ('North Clinic', 0)")
    End Sub

    ' The referring provider window opened from the main window, the provider of that name picked in its list.
    Private Shared Function Picked(main As Global.Platinum.frmMain, name As String) As Global.Platinum.frmReferringProvider
        ' The menu button opens the default instance of frmReferringProvider, which is then
        ' reached through My.Forms.
        Answered(Sub() main.bbReferringResources.PerformClick())
        Dim f = Global.Platinum.My.MyProject.Forms.frmReferringProvider
        ' FindStringExact returns -1 when nothing matches, leaving no provider picked. Picking the
        ' "Tab Here to add new referring provider." item starts a new provider.
        f.cboProviders.SelectedIndex = f.cboProviders.FindStringExact(name)
        Return f
    End Function

    ' The treatment plan window of a new patient, opened from the patient tab of the main window.
    Friend Shared Function PlanOfNewPatient() As Global.Platinum.frmTreatmentPlan
        Dim main = MainWithPatient(AddPatient("Rowe", "Ann"))
        Answered(Sub() main.Show())
        main.tabPatientInformation.SelectedTab = main.tabPatientGeneral
        Answered(Sub() main.btnTreatmentPlan.PerformClick())
        main.Hide()
        Return Global.Platinum.My.MyProject.Forms.frmTreatmentPlan
    End Function

    ' A plan row started as a user starts one: the start date typed into the grid's new-row line.
    Friend Shared Sub StartRow(plan As Global.Platinum.frmTreatmentPlan)
        ' On an empty plan, row 0 is the grid's new-row line. Typing a start date there through
        ' the editing control and ending the edit commits it, so row 0 becomes the started plan
        ' row.
        plan.gridTreatment.CurrentCell = plan.gridTreatment.Rows(0).Cells("colStartDate")
        plan.gridTreatment.BeginEdit(True)
        plan.gridTreatment.EditingControl.Text = "5/1/2024"
        plan.gridTreatment.EndEdit()
    End Sub

    <Fact>
    Public Sub ReferringProviderEditedAfterAPickIsStoredAndShownOnReopening()
        Dim main = MainWithPatient()
        Dim f = Picked(main, "Tab Here to add new referring provider.")
        ' Every control must lie wholly inside the client area. A failing control is reported by
        ' its name.
        Assert.All(f.Controls.Cast(Of Control), Sub(c) Assert.True(f.ClientRectangle.Contains(c.Bounds), c.Name)) ' none below the form
        ' Both providers are added from the one new-provider pick. Button3 is pressed as the save,
        ' and it must raise no message.
        For Each name In {"Ann Lee", "Bo Orr"}
            f.txtFullname.Text = name
            Assert.Empty(Answered(Sub() f.Button3.PerformClick()))
        Next
        Answered(Sub() f.Close(), "No")
        ' Reopened and picked again, so the values checked come back from storage rather than from
        ' boxes still filled in.
        f = Picked(main, "Bo Orr")
        f.txtAddress1.Text = "2 Elm St"
        f.txtEmail.Text = "bo@orr.test"
        Assert.Empty(Answered(Sub() f.Button3.PerformClick()))
        Answered(Sub() f.Close(), "No")
        f = Picked(main, "Bo Orr")
        Dim shown = String.Join("/", f.txtFullname.Text, f.txtAddress1.Text, f.txtEmail.Text)
        Answered(Sub() f.Close(), "No")
        f = Picked(main, "Ann Lee")
        Dim other = String.Join("/", f.txtFullname.Text, f.txtAddress1.Text, f.txtEmail.Text)
        Answered(Sub() f.Close(), "No")
        Assert.Equal("Bo Orr/2 Elm St/bo@orr.test", shown)
        ' Ann Lee was never given an address or e-mail, so both parts are empty. This shows that
        ' Bo Orr's edit did not land on her.
        Assert.Equal("Ann Lee//", other)
    End Sub

    <Fact>
    Public Sub ReferringProvidersTypedZipsKeepTheirCityAndAZipOfToolsZipCodesGivesItsCityAndState()
        Dim main = MainWithPatient()
        Answered(Sub() main.bbZipCodes.PerformClick())
        Dim z = Global.Platinum.My.MyProject.Forms.frmZipCodes
        ' Typed answers the prompts of Add Zip Code in turn with the zip, the city and the state,
        ' the state typed in lowercase.
        Typed(Sub() z.btnAddZipCode.PerformClick(), "60601", "Chicago", "il")
        z.Close()
        Dim f = Picked(main, "Tab Here to add new referring provider.")
        ' Di Park pairs a zip entered in Tools > Zip Codes with a different typed city. Ed Voss
        ' has a zip that was never entered there.
        For Each provider In {({"Di Park", "Skokie", "60601"}), ({"Ed Voss", "Nome", "99501"})}
            f.txtFullname.Text = provider(0)
            f.txtCity.Text = provider(1)
            ' Focus goes into the zip box before the zip is typed and leaves it afterwards, so the
            ' box's leave handling runs as it would for a user tabbing out.
            f.cboZipCode.Focus()
            f.cboZipCode.Text = provider(2)
            Assert.Empty(Answered(Sub() f.txtAddress1.Focus()))
            Assert.Empty(Answered(Sub() f.Button3.PerformClick()))
        Next
        Answered(Sub() f.Close(), "No")
        Dim shown As New List(Of String)
        For Each name In {"Di Park", "Ed Voss"}
            f = Picked(main, name)
            ' The same focus in and out on reopening lets the zip look-up run against the stored
            ' zip.
            f.cboZipCode.Focus()
            Answered(Sub() f.txtAddress1.Focus())
            shown.Add(f.cboZipCode.Text & "/" & f.txtCity.Text & "/" & f.txtState.Text)
            Answered(Sub() f.Close(), "No")
        Next
        ' 60601 is in the Tools list, so it shows that entry's city and state uppercased
        ' ("CHICAGO", "IL") in place of the typed "Skokie". 99501 is not in the list, so it keeps
        ' "Nome" and an empty state.
        Assert.Equal({"60601/CHICAGO/IL", "99501/Nome/"}, shown)
    End Sub

    <Fact>
    Public Sub ANewProviderWithATakenNameIsRefusedAndAnEditKeepingItsNameSaves()
        Dim main = MainWithPatient()
        Dim f = Picked(main, "Tab Here to add new referring provider.")
        f.txtFullname.Text = "Cy Dunn"
        Assert.Empty(Answered(Sub() f.Button3.PerformClick()))
        Answered(Sub() f.Close(), "No")
        f = Picked(main, "Tab Here to add new referring provider.")
        f.txtFullname.Text = "Cy Dunn"
        ' The second new provider reuses the taken name and is expected to be refused with exactly
        ' one message.
        Dim refused = Answered(Sub() f.Button3.PerformClick())
        Answered(Sub() f.Close(), "No")
        f = Picked(main, "Cy Dunn")
        f.txtEmail.Text = "cy@dunn.test"
        ' An edit of the picked Cy Dunn keeps its own name and must not count as a duplicate.
        Dim kept = Answered(Sub() f.Button3.PerformClick())
        Answered(Sub() f.Close(), "No")
        Assert.Equal({"This name already exists in the database!"}, refused)
        Assert.Empty(kept)
        Assert.Equal("cy@dunn.test", Sql("SELECT ReferringEmail FROM tblReferringProvider WHERE ReferringProvLName = 'Dunn'"))
        ' A single Dunn row proves the refused add stored nothing.
        Assert.Equal(1, CInt(Sql("SELECT COUNT(*) FROM tblReferringProvider WHERE ReferringProvLName = 'Dunn'")))
    End Sub

    <Fact>
    Public Sub MailingAddressZipListsTheZipCodesEnteredInToolsZipCodes()
        Dim main = MainWithPatient(AddPatient("Orr", "Eve"))
        Answered(Sub() main.bbZipCodes.PerformClick())
        Dim z = Global.Platinum.My.MyProject.Forms.frmZipCodes
        ' Two zips in different states, with lowercase state text, to see each look-up fill its
        ' own state uppercased.
        Typed(Sub() z.btnAddZipCode.PerformClick(), "75001", "Addison", "tx")
        Typed(Sub() z.btnAddZipCode.PerformClick(), "97301", "Salem", "or")
        z.Close()
        Answered(Sub() main.Show())
        Answered(Sub() main.btnMailingAddr.PerformClick())
        main.Hide()
        Dim f = Global.Platinum.My.MyProject.Forms.frmMailingAddress
        Dim states As New List(Of String)
        For Each zip In {"75001", "97301"}
            f.txtZipCode.Focus()
            f.txtZipCode.Text = zip
            ' Moving focus to the first address line triggers the zip look-up, which must raise no
            ' message.
            Assert.Empty(Answered(Sub() f.txtAddress1.Focus()))
            ' Records the state filled in and the number of cities the city list now holds for
            ' that zip.
            states.Add(f.txtPatientState.Text & "/" & f.cboPatientCity.Items.Count)
        Next
        f.Close()
        ' Add Zip's given SQL stores the zip and its state, never the city (README): one blank city per zip.
        Assert.Equal({"TX/1", "OR/1"}, states)
    End Sub

    <Fact>
    Public Sub TreatmentPlanRowTakesTreatmentDosageAndFrequencyFromThePickLists()
        Dim plan = PlanOfNewPatient()
        For Each item In {"Inhaler", "Nebulizer"}
            ' Each new-item button prompts for a name that Typed supplies. Every list gets two
            ' items so each pick below must find the right one, not merely the only one.
            Typed(Sub() plan.btnNewTreatment.PerformClick(), item)
        Next
        For Each item In {"10 mg", "20 mg"}
            Typed(Sub() plan.btnNewDosage.PerformClick(), item)
        Next
        For Each item In {"Daily", "Twice daily"}
            Typed(Sub() plan.btnNewFrequency.PerformClick(), item)
        Next
        StartRow(plan) ' then each cell clicked and its list picked
        Dim row = plan.gridTreatment.Rows(0)
        For Each pick In {(plan.colTreatmentType, plan.cmbTreatment, "Nebulizer"), (plan.colDosage, plan.cmbDosage, "20 mg"), (plan.colFrequency, plan.cmbFrequency, "Twice daily")}
            ' Making the column's cell current ties that column's pick list to it. The selection
            ' in the list is then expected to be written into the cell.
            plan.gridTreatment.CurrentCell = row.Cells(pick.Item1.Index)
            pick.Item2.SelectedIndex = pick.Item2.FindStringExact(pick.Item3)
        Next
        ' The three cell values are read before the window closes.
        Dim filled = String.Join("/", row.Cells("colTreatmentType").Value, row.Cells("colDosage").Value, row.Cells("colFrequency").Value)
        Answered(Sub() plan.Close(), "No")
        Assert.Equal("Nebulizer/20 mg/Twice daily", filled)
    End Sub
End Class
