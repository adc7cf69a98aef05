Imports System.Data.SqlClient

' Report jobs run through the program's own report forms against the SQL Server stand-in.
Public Class ReportFormsTests
    Implements IClassFixture(Of SqlServerFixture)

    Public Sub New(fixture As SqlServerFixture)
        A.modGeneral.gConnection = New SqlConnection(fixture.ConnectionString)
        Using cmd As New SqlCommand("INSERT INTO Patient (FirstName, LastName, Active) VALUES ('Ivy', 'Lane', 1)", A.modGeneral.gConnection)
            A.modGeneral.gConnection.Open()
            cmd.ExecuteNonQuery()
            A.modGeneral.gConnection.Close()
        End Using
    End Sub

    <Fact>
    Public Sub MasterPatientListShowsTheChosenPatient()
        Dim f As Platinum.frmPatientsForReports = Platinum.My.MyProject.Forms.frmPatientsForReports
        f.Show()
        f.cboPatient.SelectedIndex = f.cboPatient.FindString("Lane, Ivy")
        f.txtSource.Text = "MasterPatientList"
        f.btnUpdate.PerformClick()
        Dim grid As Platinum.frmMasterPatientList = Platinum.My.MyProject.Forms.frmMasterPatientList
        Assert.Equal("Lane, Ivy", grid.lblPatient.Text)
        Assert.Equal("Lane", grid.grdvPatientList.GetRowCellValue(0, "LastName"))
        grid.Close()
    End Sub
End Class
