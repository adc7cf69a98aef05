Imports System.Windows.Forms
Imports A.Basic_Validation_Module

' Patient record jobs through the program's own forms on the SQL Server stand-in.
Public Class PatientRecordTests
    Implements IClassFixture(Of SqlServerFixture)

    ''' <summary>
    ''' xUnit builds a new instance of this class for each test while the fixture is shared, so this
    ''' constructor, and its Locations insert, runs before every test.
    ''' </summary>
    Public Sub New(fixture As SqlServerFixture)
        UseDatabase(fixture)
        Sql("INSERT INTO Locations (Name, ClinicID) VALUES ('North Clinic', 0)") ' the load stops where the clinic has none
    End Sub

    <Fact>
    Public Sub PickedPatientShowsLabsLatestHeightWeightAndVitals()
        Dim id = AddPatient("Orr", "Eve")
        Sql("INSERT INTO ClientLabs (PatientId, LabDescription, LabResults) VALUES (@p0, 'Lipid panel', 'Normal')", id)
        Sql("INSERT INTO patientHeightWeight (nPatientID, dRecordDate, strHeight, strWeight) VALUES (@p0, @p1, '170', '65 kg')", id, Today)
        Sql("INSERT INTO pnrpvs (pnrsid, createddate, status, changedorig, changednew, changedprompt) VALUES (@p0, @p1, 1, '120/80', '72', '37.0')", id, New Date(2024, 3, 5, 9, 30, 0))
        Dim f = MainWithPatient(id)
        ' The first lab row carries the lab description under the column TestLink, not
        ' LabDescription.
        Assert.Equal("Lipid panel", CType(f.gcLabs.DataSource, DataTable).Rows(0)("TestLink"))
        ' Expected text: the record date as CStr renders it, then "170 cm, 65 kg". The height,
        ' stored as the bare "170", gets " cm" added, while the weight "65 kg" is shown as stored.
        Assert.Equal(CStr(Today) & " 170 cm, 65 kg", f.txtLatestHeightWeight.Text)
        ' The vitals line opens with the record date in day-month-year form: the 2024-03-05 09:30
        ' reading gives "05-Mar-2024". The blood pressure "120/80" appears somewhere later in the
        ' same text.
        Assert.StartsWith("05-Mar-2024", f.txtLatestVitals.Text)
        Assert.Contains("120/80", f.txtLatestVitals.Text)
    End Sub

    <Fact>
    Public Sub PatientNumberPatternChosenReachesTheOptions()
        Dim opts = Global.Platinum.My.MyProject.Forms.frmOptions
        Answered(Sub() opts.Show())
        ' The pattern dialog opens modal: the four-digit-year pattern is chosen and saved.
        Dim saver As New Timer With {.Interval = 200}
        AddHandler saver.Tick, Sub()
                                   ' Only modal, visible pattern dialogs are touched. ToList
                                   ' copies the open forms first, so a dialog closing inside the
                                   ' loop does not alter the collection being walked.
                                   For Each d In Application.OpenForms.OfType(Of Global.Platinum.frmPatientNumberPattern).Where(Function(x) x.Modal AndAlso x.Visible).ToList()
                                       d.optFourDigitYear.Checked = True
                                       d.btnUpdate.PerformClick()
                                   Next
                               End Sub
        saver.Start()
        opts.btnPatientNumbers.PerformClick()
        ' Stopped once the click has returned, so no further tick reaches into the options form or
        ' a later test.
        saver.Stop()
        ' The four-digit-year choice is expected to come back to the options as the text "2".
        Assert.Equal("2", opts.txtPatientNumberPattern.Text)
        opts.Close()
    End Sub

    <Fact>
    Public Sub ProviderMovedDownIsSavedWithItsNewOrderAndColour()
        ' The newest location is used so the combo pick below can find it by its value.
        Dim loc = CInt(Sql("SELECT MAX(LocationID) FROM Locations"))
        Sql("INSERT INTO tOrganization (LocationID, ScopeName, Color, Ordinal) VALUES (@p0, 'Dr Ash', -65536, 0), (@p0, 'Dr Birch', -16776961, 1)", loc)
        Dim f = MainWithPatient()
        f.bbProviderColors.PerformClick()
        Dim pc = Global.Platinum.My.MyProject.Forms.frmProviderColors
        ' FindIndex matches each combo item's Item_Value against the location id. A miss gives -1,
        ' which picks no location and fails the grid check that follows.
        pc.cboLocation.SelectedIndex = pc.cboLocation.Items.Cast(Of Combo_Item).ToList().FindIndex(Function(c) CInt(c.Item_Value) = loc)
        Assert.Equal("Dr Ash", pc.dgvProviders.Rows(0).Cells(1).Value)
        pc.dgvProviders.CurrentCell = pc.dgvProviders.Rows(0).Cells(1)
        ' Dr Ash, at ordinal 0, is moved down past Dr Birch. The expected result is Birch at 0 and
        ' Ash at 1, each keeping the colour it was inserted with.
        pc.btnDown.PerformClick()
        ' The save then refreshes the main calendar, which reports an error here (its user list ComboUser is never filled).
        Answered(Sub() pc.btnUpdate.PerformClick())
        ' Ordinal and Color are joined into one string so each provider's saved pair is checked
        ' with a single scalar query.
        Const saved = "SELECT CAST(Ordinal AS nvarchar) + ' ' + CAST(Color AS nvarchar) FROM tOrganization WHERE ScopeName = @p0"
        Assert.Equal("0 -16776961", Sql(saved, "Dr Birch"))
        Assert.Equal("1 -65536", Sql(saved, "Dr Ash"))
    End Sub
End Class
