Imports System.Windows.Forms
Imports A.Basic_Validation_Module

' Patients and insurance: the Extended tab's insurers, the mailing address, patient numbers,
' the insurers' refresh after a company save and the referring provider's pick, from frmMain's controls.
Public Class PatientInsuranceTests
    Implements IClassFixture(Of SqlServerFixture)

    Public Sub New(fixture As SqlServerFixture)
        UseDatabase(fixture)
        Sql("INSERT INTO Locations (Name, ClinicID) VALUES ('North Clinic', 0)") ' the load stops where the clinic has none
    End Sub

    ''' <summary>
    ''' Cast throws if any item is not a Combo_Item, so only lists built entirely of Combo_Items can
    ''' be passed in.
    ''' </summary>
    Private Shared Function Texts(cbo As ComboBox) As List(Of String)
        Return cbo.Items.Cast(Of Combo_Item).Select(Function(c) c.Item_Text).ToList()
    End Function

    <Fact>
    Public Sub ExtendedTabListsTheInsurersAndThePickedOneOpensInTheCompanyWindow()
        ' The company save is hidden SQL (DataAccess.FetchUserData(105131...)): the companies are put in the stand-in.
        Sql("DELETE FROM tblInsuranceCo; INSERT INTO tblInsuranceCo (tblInsuranceCo) VALUES ('Best Care'), ('Acme Health')")
        Dim main = MainWithPatient(AddPatient("Orr", "Eve"))
        ' The insurers come back sorted with an empty first entry: "Best Care" was inserted before
        ' "Acme Health", yet "Acme Health" is listed first.
        Assert.Equal({"", "Acme Health", "Best Care"}, Texts(main.cboPrimaryInsuranceCompany))
        Assert.Equal({"", "Acme Health", "Best Care"}, Texts(main.cboSecondaryInsuranceCompany))
        Answered(Sub() main.Show()) ' hidden buttons take no click
        main.tabPatientInformation.SelectedTab = main.tabPatientExtended
        ' Given that order, index 2 is "Best Care".
        main.cboPrimaryInsuranceCompany.SelectedIndex = 2
        Answered(Sub() main.btnInsuranceCompany.PerformClick())
        main.Hide()
        Dim f = Global.Platinum.My.MyProject.Forms.frmInsuranceCompany
        ' The company name is read before Close, whose save prompt is answered "No".
        Dim picked = f.txtInsuranceCompany.Text
        Answered(Sub() f.Close(), "No")
        Assert.Equal("Best Care", picked)
    End Sub

    <Fact>
    Public Sub MailingAddressButtonShowsThePatientsMailingAddressAndUpdateSavesIt()
        ' The home and mailing addresses differ, so the test can tell which columns each form
        ' reads and writes.
        Dim id = CInt(Sql("INSERT INTO Patient (FirstName, LastName, HomePhone, Address1, MailingAddress1, MailingAddress2, MailingCity, MailingState, MailingZip, Email2) " &
                          "VALUES ('Tom', 'Baker', '5551234567', '1 Main St', 'PO Box 9', 'Unit 2', 'Salem', 'OR', '97301', 'tom@home.test'); SELECT SCOPE_IDENTITY()"))
        ' Two cities share one zip, so the city box has more than one choice.
        Sql("INSERT INTO CityStateZip (ZipCode, State, City) VALUES ('97301', 'OR', 'Salem'), ('97301', 'OR', 'Keizer')") ' the zip table the form lists its cities from
        Dim main = MainWithPatient(id)
        Answered(Sub() main.Show())
        Dim shown = Answered(Sub() main.btnMailingAddr.PerformClick())
        main.Hide()
        Dim f = Global.Platinum.My.MyProject.Forms.frmMailingAddress
        ' The fields are captured before any edit, to check what the button loaded.
        Dim fields = String.Join("/", f.txtAddress1.Text, f.txtAddress2.Text, f.cboPatientCity.Text, f.txtPatientState.Text, f.txtZipCode.Text, f.txtEmail.Text)
        f.txtAddress1.Text = "PO Box 10"
        Answered(Sub() f.btnUpdate.PerformClick())
        Assert.Empty(shown)
        Assert.Equal("PO Box 9/Unit 2/Salem/OR/97301/tom@home.test", fields)
        ' Only the first mailing line changed. Address1 must still be '1 Main St', showing that
        ' the mailing save leaves the home address alone.
        Assert.Equal("PO Box 10/Unit 2/Salem/1 Main St", Sql("SELECT MailingAddress1 + '/' + MailingAddress2 + '/' + MailingCity + '/' + Address1 FROM Patient WHERE PatientID = @p0", id))
    End Sub

    <Fact>
    Public Sub NewPatientsFromThePatientTabGetSuccessiveNumbers()
        Dim main = MainWithPatient(AddPatient("Orr", "Eve"))
        Answered(Sub() main.bbOptions.PerformClick())
        Dim opts = Global.Platinum.My.MyProject.Forms.frmOptions
        ' Patient numbering is switched on through the same OK button, with the three checked
        ' boxes filled.
        opts.txtSystemName.Text = "Clinic" : opts.txtRingTime.Text = "5" : opts.txtStamp.Text = "S" ' checked before the save
        opts.txtRoomCols.Text = "4" : opts.teTrackingInterval.Text = "15"
        opts.ckAutoGeneratePatientNumbers.Checked = True
        opts.txtPatientNumberPattern.Text = "2" ' the year in full, then the number
        Answered(Sub() opts.btnUpdate.PerformClick())
        opts.Close()
        Answered(Sub() main.Show()) ' hidden buttons take no click
        Dim shown As New List(Of String)
        For Each first In {"Ned", "Ida"}
            ' "No" declines the save prompt the menu raises before clearing the fields.
            Answered(Sub() main.NewPatientToolStripMenuItem.PerformClick(), "No")
            main.txtFirstName.Text = first
            main.txtLastName.Text = "Pike"
            ' The boxes from both saves are gathered, so any error box from either one fails the
            ' test.
            shown.AddRange(Answered(Sub() main.btnUpdate.PerformClick(), "No"))
        Next
        main.Hide()
        Assert.DoesNotContain("Platinum Error", shown)
        ' The patient number is read back from the Password column of tblPatientDetails.
        Dim number = Function(first As String) CStr(Sql("SELECT Password FROM tblPatientDetails WHERE Firstname = @p0 AND Lastname = 'Pike'", first))
        Dim ned = number("Ned")
        Assert.StartsWith(Today.Year & "-", ned)
        ' Numbers should run on by one: if Ned got "Y-7" for the current year Y, Ida must get
        ' "Y-8".
        Assert.Equal(Today.Year & "-" & (CInt(ned.Split("-"c)(1)) + 1), number("Ida"))
    End Sub

    <Fact>
    Public Sub SavingAnInsuranceCompanyRefillsThePatientTabInsurers()
        ' Only one company exists before the window is opened.
        Sql("DELETE FROM tblInsuranceCo; INSERT INTO tblInsuranceCo (tblInsuranceCo) VALUES ('Acme Health')")
        Dim main = MainWithPatient()
        Assert.Empty(Answered(Sub() main.bbInsuranceCompanies.PerformClick()))
        Dim f = Global.Platinum.My.MyProject.Forms.frmInsuranceCompany
        ' The company the hidden save (DataAccess.FetchUserData(105131...)) stands for is put in the stand-in.
        Sql("INSERT INTO tblInsuranceCo (tblInsuranceCo) VALUES ('Best Care')")
        f.txtInsName.Text = "Best Care"
        f.txtInsComName.Text = "Best Care"
        ' Accept is clicked and its prompt answered "No". The later assertions expect both insurer
        ' combos on the main form to be refilled with the new company.
        Answered(Sub() f.sbtnAccept.PerformClick(), "No")
        Answered(Sub() f.Close(), "No")
        Assert.Equal({"", "Acme Health", "Best Care"}, Texts(main.cboAllInsurance))
        Assert.Equal({"", "Acme Health", "Best Care"}, Texts(main.cboPreferInsurance))
    End Sub

    <Fact>
    Public Sub PickedReferringProviderShowsItsFieldsAndSavesWithoutAskingForTheName()
        Dim main = MainWithPatient()
        Answered(Sub() main.bbReferringResources.PerformClick())
        Dim f = Global.Platinum.My.MyProject.Forms.frmReferringProvider
        ' "Ann Lee" is typed as one full name; the row is later found by the last name "Lee".
        f.txtFullname.Text = "Ann Lee"
        f.txtAddress1.Text = "1 Oak St"
        f.txtEmail.Text = "ann@lee.test"
        f.txtProviderTitle.Text = "Dr"
        Answered(Sub() f.Button3.PerformClick())
        Answered(Sub() f.Close(), "No")
        Answered(Sub() main.bbReferringResources.PerformClick()) ' opened again, it lists the provider saved
        f = Global.Platinum.My.MyProject.Forms.frmReferringProvider
        Dim id = CInt(Sql("SELECT ReferringProviderID FROM tblReferringProvider WHERE ReferringProvLName = 'Lee'"))
        ' FindIndex gives -1 if the saved provider is missing, which leaves nothing selected and
        ' fails the field check below.
        f.cboProviders.SelectedIndex = f.cboProviders.Items.Cast(Of Combo_Item).ToList().FindIndex(Function(c) CInt(c.Item_Value) = id)
        Assert.Equal("Ann Lee/Dr/1 Oak St/ann@lee.test", String.Join("/", f.txtFullname.Text, f.txtProviderTitle.Text, f.txtAddress1.Text, f.txtEmail.Text))
        ' Saving the picked provider a second time must raise no box.
        Dim shown = Answered(Sub() f.Button3.PerformClick())
        Answered(Sub() f.Close(), "No")
        Assert.Empty(shown) ' no "Provider Name is required"
        ' A single row means the second save changed the existing provider rather than adding
        ' another.
        Assert.Equal(1, CInt(Sql("SELECT COUNT(*) FROM tblReferringProvider")))
    End Sub
End Class
