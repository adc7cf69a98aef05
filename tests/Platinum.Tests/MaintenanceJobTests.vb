' The zip code table through frmZipCodes on the SQL Server stand-in.
Public Class MaintenanceJobTests
    Implements IClassFixture(Of SqlServerFixture)

    Public Sub New(fixture As SqlServerFixture)
        UseDatabase(fixture)
    End Sub

    <Fact>
    Public Sub ZipCodeIsLookedUpAndDeletedWithItsCities()
        Sql("INSERT INTO CityStateZip (ZipCode, State, City) VALUES ('75001', 'TX', 'ADDISON'), ('75001', 'TX', 'DALLAS'), ('75002', 'TX', 'ALLEN')")
        Dim f As New Platinum.frmZipCodes
        Assert.Empty(Answered(Sub() f.Show()))
        f.txtZipCode.Focus()
        f.txtZipCode.Text = "75001"
        Assert.Empty(Answered(Sub() f.cboCity.Focus()))
        Assert.Equal({"ADDISON", "DALLAS"}, f.cboCity.Items.Cast(Of String)())
        Assert.Equal("TX", f.txtState.Text)
        f.cboCity.SelectedIndex = 1 ' one city deleted from the zip
        Assert.Equal("Confirm", Answered(Sub() f.btnDeleteCity.PerformClick(), "Yes").First())
        Assert.Equal({"ADDISON"}, f.cboCity.Items.Cast(Of String)())
        Assert.Equal("Confirm", Answered(Sub() f.btnDeleteZipCode.PerformClick(), "Yes").First())
        Assert.Equal(1, CInt(Sql("SELECT COUNT(*) FROM CityStateZip")))
        Assert.Empty(f.cboCity.Items)
        f.Close()
    End Sub
End Class
