Imports System.IO
Imports A.modGeneral

' Scanned documents and letters (F1-F9) through their forms on the SQL Server stand-in.
Public Class DocumentTests
    Implements IClassFixture(Of SqlServerFixture)

    Public Sub New(fixture As SqlServerFixture)
        UseDatabase(fixture)
    End Sub

    <Fact>
    Public Sub ScannedPageIsFiledInThePatientsFolder()
        Dim folder = Path.Combine(Path.GetTempPath(), "scan-" & Guid.NewGuid().ToString("N")) & "/"
        Sql("UPDATE tblProgramOptions SET ImagesPath = @p0", folder)
        Dim pid = CInt(Sql("INSERT INTO Patient (LastName, FirstName) VALUES ('Rowe', 'Ann'); SELECT SCOPE_IDENTITY()"))
        Sql("INSERT INTO ImagesCategory (ImagesCategoryName) VALUES ('Referrals')")
        Dim login = gLoginID
        gLoginID = CInt(Sql("INSERT INTO tblUser (LoginName) VALUES ('scan'); SELECT SCOPE_IDENTITY()"))
        Dim f As New Platinum.frmScanDocs
        Assert.Empty(Answered(Sub() f.Show()))
        f.cmb_Physicians.SelectedIndex = f.cmbsearchName.FindString(pid)
        f.cmbSCategory.SelectedIndex = 0
        f.BarButtonItem6.PerformClick()
        f.cmbScanForm.EditValue = "tif"
        f.txtSDesc.Text = "Referral letter"
        Assert.Empty(Answered(Sub() f.barSaveAsItem.PerformClick()))
        gLoginID = login
        f.Close()
        Assert.True(File.Exists(folder & pid & "/1.tif"))
        Assert.Equal(pid & "/1.tif|Referral letter|Admin", Sql("SELECT ImagesPath + '|' + ImagesRemarks + '|' + ScannedBy FROM Images WHERE PatientId = @p0", pid))
        Directory.Delete(folder, True)
    End Sub
End Class
