' Reports opened from frmMain's report menus on frmReports (H2, H4), the report selector (H12) and the
' patient import (J1), over the SQL Server stand-in.
Public Class ReportAndImportTests
    Implements IClassFixture(Of SqlServerFixture)

    Private ReadOnly mMain As Platinum.frmMain

    Public Sub New(fixture As SqlServerFixture)
        UseDatabase(fixture)
        Global.Platinum.My.MyProject.Forms.frmMain = Nothing
        mMain = Global.Platinum.My.MyProject.Forms.frmMain
    End Sub

    <Fact>
    Public Sub TodaysAppointmentsReportListsTodaysOnly()
        Sql("INSERT INTO Appointments (StartDate, EndDate, Subject) VALUES (@p0, @p1, 'Cleaning'), (@p2, @p2, 'Tomorrow visit')", Today.AddHours(9), Today.AddHours(10), Today.AddDays(1))
        Assert.Empty(Answered(Sub() mMain.mnuTodaysApptsAll.PerformClick()))
        Dim report = Global.Platinum.My.MyProject.Forms.frmReports
        Dim shown = report.ReportViewer1.LocalReport.DataSources(0).Value
        report.Close()
        Assert.Equal({"Cleaning"}, report.dsTodaysApptAllResources.vTodaysApptsAllResourcesReport.Select(Function(r) r.Subject))
        Assert.Same(report.dsTodaysApptAllResources.vTodaysApptsAllResourcesReport, shown)
    End Sub

    <Fact>
    Public Sub ActivePatientAlertsReportListsTheActiveAlerts()
        Dim p = Sql("INSERT INTO Patient (FirstName, LastName) VALUES ('Dee', 'Alert'); SELECT SCOPE_IDENTITY()")
        Sql("INSERT INTO tblAlerts (intAlertType, intPatientID, bitActive, strRemarks) VALUES (2, @p0, 1, 'Latex allergy'), (2, @p0, 0, 'Old note')", p)
        Assert.Empty(Answered(Sub() mMain.mnuActivePatientAlertsRpt.PerformClick()))
        Dim report = Global.Platinum.My.MyProject.Forms.frmReports
        Dim shown = report.ReportViewer1.LocalReport.DataSources(0).Value
        report.Close()
        Assert.Equal({"Latex allergy"}, report.dsPatientAlertsActive.vPatientAlerts.Select(Function(r) r.PatientAlert))
        Assert.Same(report.dsPatientAlertsActive.vPatientAlerts, shown)
    End Sub

    <Fact>
    Public Sub ImportAddsThePatientsOfTheTextFile()
        Dim file = IO.Path.Combine(IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName, "patients.txt") ' a folder the dialog lists at once
        IO.File.WriteAllLines(file, {"First" & vbTab & "Last", "Eve" & vbTab & "Stone", "Max" & vbTab & "Reed"})
        Dim f = Global.Platinum.My.MyProject.Forms.frmImport
        f.Show()
        f.ofdChooseFile.FileName = file
        Dim boxes = Answered(Sub() f.c0179af0680f0297b2dd6b2a2efb0fb57.PerformClick(), "Open") ' the import button, its file dialog
        Assert.Equal({"First", "Last"}, f.c6dbbab8f881a039b5eeb2f96a1be1311.Items.Cast(Of String)()) ' the file's columns to drag
        ' What dropping "First" and "Last" on the first two fields leaves: the column's text and index.
        f.cbe9961d19409354b75b2500a208e9c91.Rows(0).SetValues("LastName", "First", 0)
        f.cbe9961d19409354b75b2500a208e9c91.Rows(1).SetValues("FirstName", "Last", 1)
        f.optAppend.Checked = True
        Dim saved = Answered(Sub() f.ca75fc91480b377fefc5bfa4f70d6750c.PerformClick()) ' save
        Assert.Equal({"Open"}, boxes)
        Assert.Equal("Import", saved.Last()) ' the closing message: imported
        Assert.Equal(2, CInt(Sql("SELECT COUNT(*) FROM PatientMaster m JOIN Patient p ON m.[identifier] = 'i' + CAST(p.PatientID AS varchar(10)) WHERE m.[First Name] + '/' + p.Nombre2 IN ('Eve/Stone', 'Max/Reed')")))
        IO.Directory.Delete(IO.Path.GetDirectoryName(file), True)
    End Sub
End Class
