' The zip code table through frmZipCodes on the SQL Server stand-in.
Public Class MaintenanceJobTests
    Implements IClassFixture(Of SqlServerFixture)

    Public Sub New(fixture As SqlServerFixture)
        UseDatabase(fixture)
    End Sub

    <Fact>
    Public Sub ZipCodeIsLookedUpAndDeletedWithItsCities()
        ' 75001 has two cities and 75002 has one, so the look-up lists several cities and the zip
        ' delete has a zip it must refuse.
        Sql("INSERT INTO CityStateZip (ZipCode, State, City) VALUES ('75001', 'TX', 'ADDISON'), ('75001', 'TX', 'DALLAS'), ('75002', 'TX', 'ALLEN')")
        ' This UPDATE has no WHERE, so it sets 75002 on every patient, which ties that zip to a
        ' client.
        AddPatient("Lee", "Al") : Sql("UPDATE Patient SET ZipCode = '75002'") ' a client at 75002
        Dim f As New Platinum.frmZipCodes
        Assert.Empty(Answered(Sub() f.Show()))
        f.txtZipCode.Focus()
        f.txtZipCode.Text = "75001"
        ' Moving focus off txtZipCode runs the look-up that fills cboCity and txtState.
        Assert.Empty(Answered(Sub() f.cboCity.Focus()))
        Assert.Equal({"ADDISON", "DALLAS"}, f.cboCity.Items.Cast(Of String)())
        Assert.Equal("TX", f.txtState.Text)
        ' "Plano" is typed into the input box, and the list then shows it in upper case.
        Typed(Sub() f.btnAddCity.PerformClick(), "Plano")
        Assert.Equal({"ADDISON", "DALLAS", "PLANO"}, f.cboCity.Items.Cast(Of String)())
        f.cboCity.SelectedIndex = 1 ' one city deleted from the zip
        Assert.Equal("Confirm", Answered(Sub() f.btnDeleteCity.PerformClick(), "Yes").First())
        Assert.Equal({"ADDISON", "PLANO"}, f.cboCity.Items.Cast(Of String)())
        Assert.Equal("Confirm", Answered(Sub() f.btnDeleteZipCode.PerformClick(), "Yes").First())
        ' The zip delete removed ADDISON and PLANO under 75001, which leaves only the ALLEN row of
        ' 75002.
        Assert.Equal(1, CInt(Sql("SELECT COUNT(*) FROM CityStateZip")))
        Assert.Empty(f.cboCity.Items)
        f.txtZipCode.Text = "75002" ' the client's zip is kept
        ' The confirm box comes first, then an Error box, because a patient still has 75002, so
        ' the count stays 1.
        Assert.Equal({"Confirm", "Error"}, Answered(Sub() f.btnDeleteZipCode.PerformClick(), "Yes"))
        Assert.Equal(1, CInt(Sql("SELECT COUNT(*) FROM CityStateZip")))
        ' The three texts answer the three prompts in turn: the zip, the city, then the state.
        Typed(Sub() f.btnAddZipCode.PerformClick(), "75003", "Irving", "tx")
        ' City is stored in upper case, while CityAndState keeps "Irving" as it was typed.
        Assert.Equal("Irving", Sql("SELECT CityAndState FROM CityStateZip WHERE ZipCode = '75003' AND City = 'IRVING'"))
        f.Close()
    End Sub
End Class
