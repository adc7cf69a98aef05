' The document and image settings (F4, F6) through their forms on the SQL Server stand-in.
Public Class ImagingJobTests
    Implements IClassFixture(Of SqlServerFixture)

    Public Sub New(fixture As SqlServerFixture)
        UseDatabase(fixture)
    End Sub

    <Fact>
    Public Sub PdfPropertiesAreStored()
        Sql("INSERT INTO SMT_PDF_PRINT_CONTROL (PDF_Author) VALUES ('old')")
        Dim f As New Platinum.frmPDFProperties
        Assert.Empty(Answered(Sub() f.Show()))
        f.txtAuthor.Text = "Dr Rowe"
        f.txtTitle.Text = "Referral"
        Assert.Single(Answered(Sub() f.btnUpdate.PerformClick()))
        Assert.Equal("Dr Rowe|Referral", Sql("SELECT PDF_Author + '|' + PDF_Title FROM SMT_PDF_PRINT_CONTROL"))
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub ImageCategoryIsDeletedWhenConfirmed()
        Dim id = CInt(Sql("INSERT INTO MetaData (MetaData, ukey) VALUES ('X-rays', '23'); SELECT SCOPE_IDENTITY()"))
        Dim f As New Platinum.frmDeleteImageCategory
        Assert.Empty(Answered(Sub() f.Show()))
        f.cboCategory.SelectedIndex = 0
        Assert.Equal({"Confirm"}, Answered(Sub() f.btnUpdate.PerformClick(), "Yes"))
        Assert.Equal(0, CInt(Sql("SELECT COUNT(*) FROM MetaData WHERE MetaDataID = @p0", id)))
        f.Close()
    End Sub
End Class
