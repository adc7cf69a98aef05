Imports System.Windows.Forms
Imports A.Basic_Validation_Module

' Patient and insurance jobs from frmMain's own controls on the SQL Server stand-in.
Public Class PatientJobTests
    Implements IClassFixture(Of SqlServerFixture)

    Public Sub New(fixture As SqlServerFixture)
        UseDatabase(fixture)
        ' Each test seeds the location again on its own database.
        Sql("INSERT INTO Locations (Name, ClinicID) VALUES ('North Clinic', 0)") ' the load stops where the clinic has none
    End Sub

    Private Shared Function Listed(main As Global.Platinum.frmMain) As List(Of String)
        ' Items are trimmed because the combo text pads the name before the phone; with no phone,
        ' trimming leaves just "Last, First".
        Return main.cboPatients.Items.Cast(Of Combo_Item).Select(Function(c) c.Item_Text.Trim()).ToList()
    End Function

    <Fact>
    Public Sub SearchByNameNumberOrPhoneFillsTheGridAndPicksTheChosenPatient()
        ' The patient has a number and a phone, so each search mode has a value to match.
        Dim id = CInt(Sql("INSERT INTO Patient (PatientNumber, FirstName, LastName, HomePhone) VALUES ('Q-77', 'Zed', 'Quill', '5557770000'); SELECT SCOPE_IDENTITY()"))
        ' A second patient is added that none of the search strings should match; its phone does
        ' not begin with 555777.
        AddPatient("Ames", "Bo")
        Dim main = MainWithPatient()
        Answered(Sub() main.Show()) ' hidden buttons take no click
        ' The radio button picks the search mode, and both search boxes get the same text. Each
        ' search must raise no box, and the first cell of every real row is returned.
        Dim found = Function(opt As RadioButton, text As String) As List(Of Object)
                        opt.Checked = True
                        main.txtNameSearch.Text = text
                        main.txtPhoneSearch.Text = text
                        Assert.Empty(Answered(Sub() main.btnSearch.PerformClick()))
                        ' The grid's empty new-row is left out of the results.
                        Return main.dgvSearch.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(0).Value).ToList()
                    End Function
        ' Both sides are converted to Long and boxed, so the cell's value compares equal to the
        ' Integer key whatever numeric type the grid holds.
        Assert.Equal({CObj(CLng(id))}, found(main.optLastName, "Qu").Select(Function(v) CObj(CLng(v))))
        ' Each prefix ("Ze", "Q-7", "555777") matches Zed Quill only, so each search yields
        ' exactly one row.
        Assert.Equal(1, found(main.optFirstName, "Ze").Count)
        Assert.Equal(1, found(main.optPatientNumber, "Q-7").Count)
        Assert.Equal(1, found(main.optPhone, "555777").Count)
        ' OnCellDoubleClick is protected, so reflection is the way to raise it as a double-click
        ' would.
        Dim choose = GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        Answered(Sub() choose.Invoke(main.dgvSearch, {New DataGridViewCellEventArgs(1, 0)}), "No") ' the list, focused, asks to save the fields shown

        main.Hide()
        ' Choosing the row must select that patient in the pick list and load its record into the
        ' fields.
        Assert.Equal(id, CInt(CType(main.cboPatients.SelectedItem, Combo_Item).Item_Value))
        Assert.Equal("Quill", main.txtLastName.Text)
    End Sub

    <Fact>
    Public Sub PickedPatientShowsItsRecordAndNoEmptySummaries()
        Dim id = CInt(Sql("INSERT INTO Patient (FirstName, LastName, Address1, City, State, ZipCode, DateOfBirth, HomePhone, CellPhone) VALUES ('Tom', 'Baker', '4 Oak Rd', 'Salem', 'OR', '97301', '1975-06-01', '5550001111', '5550002222'); SELECT SCOPE_IDENTITY()"))
        Dim main = MainWithPatient(id)
        ' Every record field is joined with spaces, so one assertion covers the whole load; the
        ' date of birth comes back as 06/01/1975.
        Assert.Equal("Baker Tom 4 Oak Rd Salem OR 97301 06/01/1975 5550001111 5550002222",
                     String.Join(" ", main.txtLastName.Text, main.txtFirstName.Text, main.txtAddress1.Text, main.txtCity.Text, main.txtState.Text, main.txtZipCode.Text, main.txtDOB.Text, main.txtHomePhone.Text, main.txtMobilePhone.Text))
        ' With no vitals or measurements stored, the summaries show their fixed texts rather than
        ' staying empty.
        Assert.Equal("Patient has no vitals on file.", main.txtLatestVitals.Text)
        Assert.Equal("No anthropometrics on file.", main.txtLatestHeightWeight.Text)
        Assert.False(main.PatientDirty()) ' the record as loaded asks for no save
    End Sub

    <Fact>
    Public Sub NewPatientFromThePatientTabAppearsInTheListAndNeedsItsName()
        Dim main = MainWithPatient(AddPatient("Orr", "Eve"))
        Answered(Sub() main.Show()) ' hidden buttons take no click
        Answered(Sub() main.NewPatientToolStripMenuItem.PerformClick(), "No")
        ' The row count is taken only after the new-patient fields are cleared.
        Dim before = CInt(Sql("SELECT COUNT(*) FROM Patient"))
        main.txtFirstName.Text = "Ned"
        Assert.NotEmpty(Answered(Sub() main.btnUpdate.PerformClick())) ' "Last Name is required"
        ' The refused save must not insert a row.
        Assert.Equal(before, CInt(Sql("SELECT COUNT(*) FROM Patient")))
        main.txtLastName.Text = "Pike"
        main.txtAddress1.Text = "1 Elm St"
        main.txtDOB.Text = "02/03/1980"
        ' With a last name set, the save goes through, and its prompt is answered "No".
        Answered(Sub() main.btnUpdate.PerformClick(), "No")
        main.Hide()
        Assert.Equal("1 Elm St 1980", Sql("SELECT AddressLine1 + ' ' + CAST(YEAR(DateOfBirth) AS nvarchar) FROM tblPatientDetails WHERE Firstname = 'Ned' AND Lastname = 'Pike'"))
        ' With no phone given, the trimmed list text is just "Pike, Ned".
        Assert.Contains("Pike, Ned", Listed(main))
        Assert.Equal("Pike", main.txtLastName.Text)
    End Sub

    <Fact>
    Public Sub EditedPatientIsSavedToItsRecordAndList()
        Dim id = AddPatient("Orr", "Eva")
        Dim main = MainWithPatient(id)
        Answered(Sub() main.Show())
        ' The edit button has to be clicked before the fields are changed.
        main.barButtonEditPatient.PerformClick()
        main.txtFirstName.Text = "Eve"
        main.txtAddress1.Text = "9 Bay St"
        Answered(Sub() main.btnUpdate.PerformClick(), "No")
        main.Hide()
        Assert.Equal("Eve 9 Bay St", Sql("SELECT FirstName + ' ' + Address1 FROM Patient WHERE PatientID = @p0", id))
        ' The list entry is rebuilt with the new first name, padded to 25 characters, before the
        ' phone.
        Assert.Contains("Orr, Eve".PadRight(25) & "5551234567", Listed(main))
    End Sub

    <Fact>
    Public Sub UnsavedPatientIsSavedWhenQuickClickAsksAndYesIsAnswered()
        Dim main = MainWithPatient()
        Answered(Sub() main.Show())
        Answered(Sub() main.NewPatientToolStripMenuItem.PerformClick(), "No")
        main.txtFirstName.Text = "Ned"
        main.txtLastName.Text = "Hart"
        ' "Yes" answers the save question. Record.Exception swallows the exception raised
        ' afterwards, so the test can still check that the row was written.
        Answered(Sub() Record.Exception(Sub() main.mnuQuickClick.PerformClick()), "Yes") ' the item list it resets next is filled by nothing (README)
        main.Hide()
        Assert.Equal(1, CInt(Sql("SELECT COUNT(*) FROM tblPatientDetails WHERE Firstname = 'Ned' AND Lastname = 'Hart'")))
    End Sub

    <Fact>
    Public Sub PatientChangedMeanwhileShowsTheClashAndIsOverwrittenOnRequest()
        Dim id = AddPatient("Orr", "Eva")
        Dim main = MainWithPatient(id)
        Answered(Sub() main.Show())
        main.barButtonEditPatient.PerformClick()
        main.txtFirstName.Text = "Eve"
        ' The row is changed in the database after the form loaded it, so the save meets a clash.
        Sql("UPDATE Patient SET FirstName = 'Ada' WHERE PatientID = @p0", id) ' another workstation's save
        Dim shown As New List(Of String)
        InDialog(Of Global.Platinum.frmConcurrency)(Sub() main.btnUpdate.PerformClick(),
            Sub(d)
                ' Each visible row is joined as field/loaded/typed/stored: "FirstName/Eva/Eve/Ada"
                ' means Eva was loaded, Eve typed, and Ada saved in between.
                shown = d.dgvConcurrency.Rows.Cast(Of DataGridViewRow).Where(Function(r) r.Visible).Select(Function(r) String.Join("/", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value)))).ToList()
                d.btnSave.PerformClick() ' Overwrite
            End Sub)
        main.Hide()
        Assert.Equal({"FirstName/Eva/Eve/Ada"}, shown)
        ' Overwrite must replace Ada with the typed Eve.
        Assert.Equal("Eve", Sql("SELECT FirstName FROM Patient WHERE PatientID = @p0", id))
    End Sub

    <Fact>
    Public Sub ReferringProviderNeedsItsNameAndIsSaved()
        Dim main = MainWithPatient()
        Assert.Empty(Answered(Sub() main.bbReferringResources.PerformClick()))
        Dim f = Global.Platinum.My.MyProject.Forms.frmReferringProvider
        Assert.Equal(0, f.cboProviders.SelectedIndex)
        ' A save with no name is refused, and no row is written.
        Assert.NotEmpty(Answered(Sub() f.Button3.PerformClick())) ' "Provider Name is required"
        Assert.Equal(0, CInt(Sql("SELECT COUNT(*) FROM tblReferringProvider")))
        f.txtFullname.Text = "Ann Lee"
        Answered(Sub() f.Button3.PerformClick())
        Answered(Sub() f.Close(), "No") ' closed as a user does, so the next opening loads afresh
        ' The single full name is split into "Ann" and "Lee" when saved.
        Assert.Equal(1, CInt(Sql("SELECT COUNT(*) FROM tblReferringProvider WHERE ReferringProvFName = 'Ann' AND ReferringProvLName = 'Lee'")))
        ' The main form's referring-provider combo is expected to list the new provider.
        Assert.Contains(main.cboReferringProvider1.Items.Cast(Of Combo_Item), Function(c) c.Item_Text = "Ann Lee")
    End Sub

    <Fact>
    Public Sub InsuranceCompanyListedIsShown()
        ' Its save is hidden SQL (DataAccess.FetchUserData(105131...)): the company is put in the stand-in.
        Dim id = CInt(Sql("INSERT INTO Insurance_Maintenance (IC, ICemail, ICpanel_ID, ICpanel, ICaccountno, ICIcCode, ICcode, ICacode, ICsalestel1, ICtel1, ICstafftel1, ICpic1, ICfax1, ICmtel1, ICadd1, ICadd4) " &
                              "VALUES ('Acme Health', 'claims@acme.test', 'P1', 1, '', 'AC', 'A1', 'X1', '', '5550100', '', 'Jo', '', '', '1 Main St', ''); SELECT SCOPE_IDENTITY()"))
        Dim main = MainWithPatient()
        Assert.Empty(Answered(Sub() main.bbInsuranceCompanies.PerformClick()))
        Dim f = Global.Platinum.My.MyProject.Forms.frmInsuranceCompany
        ' The first entry is selected before the company is picked.
        Assert.Equal(0, f.cboInsComInsType.SelectedIndex)
        f.cboInsComInsType.SelectedIndex = f.cboInsComInsType.Items.Cast(Of Combo_Item).ToList().FindIndex(Function(c) CInt(c.Item_Value) = id)
        ' The fields are read before Close. The assertion expects ICadd1 to show in txtInsComAdd2.
        Dim shown = String.Join(" ", f.txtInsComName.Text, f.txtInsComEmail.Text, f.txtInsComAdd2.Text)
        Answered(Sub() f.Close(), "No")
        Assert.Equal("Acme Health claims@acme.test 1 Main St", shown)
    End Sub

    <Fact>
    Public Sub UserDefinedFieldAddedAndPlacedIsBackInTheNextWindow()
        Dim main = MainWithPatient(AddPatient("Fay", "Di"))
        Answered(Sub() main.Show()) ' a hidden button takes no click
        Answered(Sub() main.mnuUserDefinedTab.PerformClick())
        ' The menu item switches the patient tabs to the user-defined tab.
        Assert.Same(main.tabUserDefined, main.tabPatientInformation.SelectedTab)
        main.txtUD2.Visible = False ' as the tab's Remove leaves it (its menu's source control is not set here)
        main.cboControlType.SelectedItem = "Text"
        ' Adding a "Text" control makes txtUD2 visible again.
        Answered(Sub() main.btnAddControl.PerformClick())
        Assert.True(main.txtUD2.Visible)
        ' The width and position set here are what the layout save should store.
        main.txtUD2.SetBounds(40, 60, 120, 20)
        main.txtUD2.Text = "Allergy"
        Answered(Sub() main.btnSaveLayout.PerformClick())
        main.Hide()
        ' Text, left, top and width are joined into one string from the frmMain row for txtUD2.
        Assert.Equal("Allergy 40 60 120", Sql("SELECT control_text + ' ' + CAST(control_left AS nvarchar) + ' ' + CAST(control_top AS nvarchar) + ' ' + CAST(control_width AS nvarchar) FROM form_details WHERE form_name = 'frmMain' AND control_name = 'txtUD2'"))
        Dim again = MainWithPatient()
        ' The window that MainWithPatient returns next must get back the same bounds, height
        ' included, and the same text.
        Assert.Equal(New Drawing.Rectangle(40, 60, 120, 20), again.txtUD2.Bounds)
        Assert.Equal("Allergy", again.txtUD2.Text)
    End Sub
End Class
