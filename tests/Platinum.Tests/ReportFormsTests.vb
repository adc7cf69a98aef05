Imports System.Data.SqlClient

' Patient report jobs run through the program's own report forms against the SQL Server stand-in.
Public Class ReportFormsTests
    Implements IClassFixture(Of SqlServerFixture)

    Private ReadOnly mPatientId As Integer

    Public Sub New(fixture As SqlServerFixture)
        UseDatabase(fixture)
        Using cn As New SqlConnection(fixture.ConnectionString)
            cn.Open()
            mPatientId = CInt(New SqlCommand("INSERT INTO Patient (FirstName, LastName, Active) VALUES ('Ivy', 'Lane', 1); SELECT SCOPE_IDENTITY()", cn).ExecuteScalar())
        End Using
    End Sub

    <Fact>
    Public Sub MasterPatientListShowsTheChosenPatient()
        Dim f = Platinum.My.MyProject.Forms.frmPatientsForReports
        f.Show()
        f.cboPatient.SelectedIndex = f.cboPatient.FindString("Lane, Ivy")
        f.txtSource.Text = "MasterPatientList"
        f.btnUpdate.PerformClick()
        Dim list = Platinum.My.MyProject.Forms.frmMasterPatientList
        Assert.Equal("Lane, Ivy", list.lblPatient.Text)
        Assert.Equal("Lane", list.grdvPatientList.GetRowCellValue(0, "LastName"))
        list.Close()
    End Sub

    <Fact>
    Public Sub PatientHeaderReportOpensForThePatient()
        Platinum.My.MyProject.Forms.frmPatientsForReports.PatientHeaderReport(mPatientId)
        Dim report = Platinum.My.MyProject.Forms.frmReports
        Assert.Equal("Ivy Lane", Assert.Single(report.dsEncounterHeader.vPatientEncounterHeaderReport).FullName)
        Assert.Equal(4, report.ReportViewer1.LocalReport.DataSources.Count)
        report.Close()
    End Sub
End Class
