Imports Microsoft.Reporting.WinForms

' The Data Center through frmDataCenter on the SQL Server stand-in.
Public Class ReportJobTests
    Implements IClassFixture(Of SqlServerFixture)

    ''' <summary>
    ''' xUnit makes a new instance for each test, so UseDatabase runs before every test, always with
    ''' the one fixture the whole class shares.
    ''' </summary>
    Public Sub New(fixture As SqlServerFixture)
        UseDatabase(fixture)
    End Sub

    <Fact>
    Public Sub DataCenterQueriesTheDatesAndReportsTheContactsFound()
        Dim ann = CInt(Sql("INSERT INTO Patient (FirstName, LastName) VALUES ('Ann', 'Rowe'); SELECT SCOPE_IDENTITY()"))
        Dim bo = CInt(Sql("INSERT INTO Patient (FirstName, LastName) VALUES ('Bo', 'Lee'); SELECT SCOPE_IDENTITY()"))
        ' One appointment per patient, in different months; the range set below covers only the
        ' first, so the refresh should leave a single grid row for the first patient.
        Sql("INSERT INTO Appointments (StartDate, PatientId) VALUES (@p0, @p1), (@p2, @p3)", #3/4/2022 10:00 AM#, ann, #5/4/2022 10:00 AM#, bo)
        Dim f As New Platinum.frmDataCenter
        Assert.Empty(Answered(Sub() f.Show()))
        f.optAppointment.Checked = True
        f.dtStart.DateTime = #3/1/2022#
        f.dtEnd.DateTime = #3/31/2022#
        f.btnRefresh.PerformClick()
        Assert.Equal(1, f.gvData.RowCount)
        Assert.Equal(ann, CInt(f.gvData.GetRowCellValue(0, "contact_id")))

        f.cboReport.SelectedIndex = 0
        f.btnReport.PerformClick()
        ' The report is read from the My.Forms default instance of frmReports. Its first data
        ' source must be a DataTable whose contact ids, once made distinct, reduce to the first
        ' patient's id alone.
        Dim report = Platinum.My.MyProject.Forms.frmReports
        Dim rows = CType(report.ReportViewer1.LocalReport.DataSources(0).Value, DataTable).Rows.Cast(Of DataRow)()
        Assert.Equal({ann}, rows.Select(Function(r) CInt(r("contact_id"))).Distinct())
        Assert.NotNull(GetType(Platinum.frmDataCenter).Assembly.GetManifestResourceStream(report.ReportViewer1.LocalReport.ReportEmbeddedResource)) ' the layout ships
        report.Close()
        f.Close()
    End Sub
End Class
