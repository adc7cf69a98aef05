' Each public routine opens the shared report form and points its report viewer at two data
' tables: one for the report and the company table. It then fills those tables from the database,
' picks an embedded report layout and renders it in print layout. Every routine works on the
' form's default instance and its data sets, so the most recent call decides what the viewer
' shows. Callers choose a variant by a report-type string, a date range or a filter value. Any
' exception is shown as a message box, and the routine then returns.
Imports Platinum
Namespace Global.A
Module modEmployeePatientReports
    ''' <summary>
    ''' Shows the appointments of every resource from the view table, under the company header. The
    ''' Bill and Alternate routines below repeat these steps with the same data and differ only in
    ''' the embedded layout they select.
    ''' </summary>
    Public Sub ShowTodaysApptsAllResources()
        Try
            ' The form is shown before any data work. If a later step throws, the form stays open
            ' with whatever the viewer last displayed, and the message box reports the error.
            frmReports.Show()
            Dim rdsMain As New Microsoft.Reporting.WinForms.ReportDataSource
            Dim rdsCompany As New Microsoft.Reporting.WinForms.ReportDataSource

            ' The data source name comes from a string resource. It has to match the dataset name
            ' inside the chosen layout, or the viewer cannot bind that data region when it
            ' renders.
            rdsMain.Name = StringResources.GetString(303620)
            ' Value refers to the data set's table object itself. Filling the table after this
            ' assignment still reaches the viewer, because both hold the same table.
            rdsMain.Value = frmReports.dsTodaysApptAllResources.vTodaysApptsAllResourcesReport
            rdsCompany.Name = StringResources.GetString(64049)
            rdsCompany.Value = frmReports.DsCompanyInformation.tblCompany

            ' The company table is refilled on every call, so the header reflects the current
            ' company row.
            frmReports.TblCompanyTableAdapter.Fill(frmReports.DsCompanyInformation.tblCompany)

            frmReports.VTodaysApptsAllResourcesReportTableAdapter.Fill(frmReports.dsTodaysApptAllResources.vTodaysApptsAllResourcesReport)

            ' Clearing first removes the sources added by an earlier report on this shared viewer.
            ' Without it, the viewer would hold several sources under the same names.
            frmReports.ReportViewer1.LocalReport.DataSources.Clear()
            frmReports.ReportViewer1.LocalReport.DataSources.Add(rdsMain)
            frmReports.ReportViewer1.LocalReport.DataSources.Add(rdsCompany)

            ' The layout is chosen after the sources are in place. RefreshReport then renders
            ' layout and data together.
            frmReports.ReportViewer1.LocalReport.ReportEmbeddedResource = StringResources.GetString(303731)
            frmReports.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)

            frmReports.ReportViewer1.RefreshReport()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same data and steps as ShowTodaysApptsAllResources, rendered through a different embedded
    ''' layout.
    ''' </summary>
    Public Sub ShowTodaysApptsAllResourcesBill()
        Try
            frmReports.Show()
            Dim rdsMain As New Microsoft.Reporting.WinForms.ReportDataSource
            Dim rdsCompany As New Microsoft.Reporting.WinForms.ReportDataSource

            rdsMain.Name = StringResources.GetString(303620)
            rdsMain.Value = frmReports.dsTodaysApptAllResources.vTodaysApptsAllResourcesReport
            rdsCompany.Name = StringResources.GetString(64049)
            rdsCompany.Value = frmReports.DsCompanyInformation.tblCompany

            frmReports.TblCompanyTableAdapter.Fill(frmReports.DsCompanyInformation.tblCompany)

            frmReports.VTodaysApptsAllResourcesReportTableAdapter.Fill(frmReports.dsTodaysApptAllResources.vTodaysApptsAllResourcesReport)

            frmReports.ReportViewer1.LocalReport.DataSources.Clear()
            frmReports.ReportViewer1.LocalReport.DataSources.Add(rdsMain)
            frmReports.ReportViewer1.LocalReport.DataSources.Add(rdsCompany)

            frmReports.ReportViewer1.LocalReport.ReportEmbeddedResource = StringResources.GetString(303806)
            frmReports.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)

            frmReports.ReportViewer1.RefreshReport()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same data and steps again, with a third embedded layout.
    ''' </summary>
    Public Sub ShowTodaysApptsAllResourcesAlternate()
        Try
            frmReports.Show()
            Dim rdsMain As New Microsoft.Reporting.WinForms.ReportDataSource
            Dim rdsCompany As New Microsoft.Reporting.WinForms.ReportDataSource

            rdsMain.Name = StringResources.GetString(303620)
            rdsMain.Value = frmReports.dsTodaysApptAllResources.vTodaysApptsAllResourcesReport
            rdsCompany.Name = StringResources.GetString(64049)
            rdsCompany.Value = frmReports.DsCompanyInformation.tblCompany

            frmReports.TblCompanyTableAdapter.Fill(frmReports.DsCompanyInformation.tblCompany)

            frmReports.VTodaysApptsAllResourcesReportTableAdapter.Fill(frmReports.dsTodaysApptAllResources.vTodaysApptsAllResourcesReport)

            frmReports.ReportViewer1.LocalReport.DataSources.Clear()
            frmReports.ReportViewer1.LocalReport.DataSources.Add(rdsMain)
            frmReports.ReportViewer1.LocalReport.DataSources.Add(rdsCompany)

            frmReports.ReportViewer1.LocalReport.ReportEmbeddedResource = StringResources.GetString(303895)
            frmReports.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)

            frmReports.ReportViewer1.RefreshReport()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Loads only the transportation rows in the startDate to endDate range that FillByDate
    ''' receives, then picks one of two layouts by reportType.
    ''' </summary>
    Public Sub ShowTransportationReport(ByVal startDate As Date, ByVal endDate As Date, ByVal reportType As String)
        Try
            frmReports.Show()
            Dim rdsMain As New Microsoft.Reporting.WinForms.ReportDataSource
            Dim rdsCompany As New Microsoft.Reporting.WinForms.ReportDataSource

            rdsMain.Name = StringResources.GetString(303992)
            rdsMain.Value = frmReports.DsTransportationRpt.vTransportationReport
            rdsCompany.Name = StringResources.GetString(64049)
            rdsCompany.Value = frmReports.DsCompanyInformation.tblCompany

            frmReports.TblCompanyTableAdapter.Fill(frmReports.DsCompanyInformation.tblCompany)

            frmReports.VTransportationReportTableAdapter.FillByDate(frmReports.DsTransportationRpt.vTransportationReport, startDate, endDate)

            frmReports.ReportViewer1.LocalReport.DataSources.Clear()
            frmReports.ReportViewer1.LocalReport.DataSources.Add(rdsMain)
            frmReports.ReportViewer1.LocalReport.DataSources.Add(rdsCompany)

            ' Only two report types are handled here. For any other value, no layout is set, and
            ' the viewer keeps the layout left by the previous call.
            Select Case reportType
                Case StringResources.GetString(142384)
                    frmReports.ReportViewer1.LocalReport.ReportEmbeddedResource = StringResources.GetString(304075) 'Which report should be loaded
                Case StringResources.GetString(211490)
                    frmReports.ReportViewer1.LocalReport.ReportEmbeddedResource = StringResources.GetString(304156) 'Which report should be loaded
            End Select

            frmReports.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)

            frmReports.ReportViewer1.RefreshReport()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Lists patient alerts. reportType decides only whether the alert view is loaded; the layout
    ''' is the same for every type.
    ''' </summary>
    Public Sub ShowPatientAlertsReport(ByVal reportType As String)
        Try
            frmReports.Show()
            Dim rdsMain As New Microsoft.Reporting.WinForms.ReportDataSource
            Dim rdsCompany As New Microsoft.Reporting.WinForms.ReportDataSource

            rdsMain.Name = StringResources.GetString(304245)
            rdsMain.Value = frmReports.dsPatientAlertsActive.vPatientAlerts
            rdsCompany.Name = StringResources.GetString(64049)
            rdsCompany.Value = frmReports.DsCompanyInformation.tblCompany

            frmReports.TblCompanyTableAdapter.Fill(frmReports.DsCompanyInformation.tblCompany)

            ' One type loads the table. For any other value, the table keeps whatever rows it held
            ' from an earlier fill, possibly none.
            Select Case reportType
                Case StringResources.GetString(52141)
                    frmReports.VPatientAlertsTableAdapter.Fill(frmReports.dsPatientAlertsActive.vPatientAlerts)
            End Select

            frmReports.ReportViewer1.LocalReport.DataSources.Clear()
            frmReports.ReportViewer1.LocalReport.DataSources.Add(rdsMain)
            frmReports.ReportViewer1.LocalReport.DataSources.Add(rdsCompany)

            frmReports.ReportViewer1.LocalReport.ReportEmbeddedResource = StringResources.GetString(304318) 'Which report should be loaded
            frmReports.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)

            frmReports.ReportViewer1.RefreshReport()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Loads alerts between startDate and endDate through one of three queries and shows the
    ''' matching layout. The two Select Case blocks must list the same types in step, or data and
    ''' layout would not match.
    ''' </summary>
    Public Sub ShowAlertsReport(ByVal startDate As Date, ByVal endDate As Date, ByVal reportType As String)
        Try
            frmReports.Show()
            Dim rdsMain As New Microsoft.Reporting.WinForms.ReportDataSource
            Dim rdsCompany As New Microsoft.Reporting.WinForms.ReportDataSource

            rdsMain.Name = StringResources.GetString(211691)
            rdsMain.Value = frmReports.DsAlerts.vAlerts
            rdsCompany.Name = StringResources.GetString(64049)
            rdsCompany.Value = frmReports.DsCompanyInformation.tblCompany

            frmReports.TblCompanyTableAdapter.Fill(frmReports.DsCompanyInformation.tblCompany)

            Select Case reportType
                Case StringResources.GetString(136757)
                    ' This query filters by the logged-in user's ID. If gLoginID cannot be
                    ' converted by CInt, the exception is caught below and shown as a message.
                    frmReports.VAlertsTableAdapter.FillByUser(frmReports.DsAlerts.vAlerts, CInt(gLoginID), startDate, endDate)
                Case StringResources.GetString(211495)
                    frmReports.VAlertsTableAdapter.FillByGen(frmReports.DsAlerts.vAlerts, startDate, endDate)
                Case StringResources.GetString(52141)
                    frmReports.VAlertsTableAdapter.FillByAppt(frmReports.DsAlerts.vAlerts, startDate, endDate)
            End Select

            frmReports.ReportViewer1.LocalReport.DataSources.Clear()
            frmReports.ReportViewer1.LocalReport.DataSources.Add(rdsMain)
            frmReports.ReportViewer1.LocalReport.DataSources.Add(rdsCompany)

            ' A type that matched none of the fill cases also matches none here, so nothing new is
            ' loaded or laid out for it.
            Select Case reportType
                Case StringResources.GetString(136757)
                    frmReports.ReportViewer1.LocalReport.ReportEmbeddedResource = StringResources.GetString(211724) 'Which report should be loaded
                Case StringResources.GetString(211495)
                    frmReports.ReportViewer1.LocalReport.ReportEmbeddedResource = StringResources.GetString(304379) 'Which report should be loaded
                Case StringResources.GetString(52141)
                    frmReports.ReportViewer1.LocalReport.ReportEmbeddedResource = StringResources.GetString(304440) 'Which report should be loaded
            End Select

            frmReports.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)

            frmReports.ReportViewer1.RefreshReport()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' birthdayFilter is passed unchanged to the birthday view's Fill as its query parameter. This
    ''' routine puts no range check on it.
    ''' </summary>
    Public Sub ShowPatientBirthdayReport(ByVal birthdayFilter As Integer)
        Try
            frmReports.Show()
            Dim rdsMain As New Microsoft.Reporting.WinForms.ReportDataSource
            Dim rdsCompany As New Microsoft.Reporting.WinForms.ReportDataSource

            rdsMain.Name = StringResources.GetString(304495)
            rdsMain.Value = frmReports.dsAppointmentHistory.vPatientBirthdayReport
            rdsCompany.Name = StringResources.GetString(64049)
            rdsCompany.Value = frmReports.DsCompanyInformation.tblCompany

            frmReports.TblCompanyTableAdapter.Fill(frmReports.DsCompanyInformation.tblCompany)

            frmReports.VPatientBirthdayReportTableAdapter.Fill(frmReports.dsAppointmentHistory.vPatientBirthdayReport, birthdayFilter)

            frmReports.ReportViewer1.LocalReport.DataSources.Clear()
            frmReports.ReportViewer1.LocalReport.DataSources.Add(rdsMain)
            frmReports.ReportViewer1.LocalReport.DataSources.Add(rdsCompany)

            frmReports.ReportViewer1.LocalReport.ReportEmbeddedResource = StringResources.GetString(304582)
            frmReports.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)

            frmReports.ReportViewer1.RefreshReport()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The patients with no appointment from startDate to endDate, as patient header rows, with
    ''' the company header.
    ''' </summary>
    Public Sub ShowLostPatientsReport(ByVal startDate As Date, ByVal endDate As Date)
        ' Unlike the other routines, this one queries through gConnection directly instead of a
        ' table adapter. It also uses literal data source names and a literal layout path.
        Try
            frmReports.Show()
            Dim rdsMain As New Microsoft.Reporting.WinForms.ReportDataSource
            Dim rdsCompany As New Microsoft.Reporting.WinForms.ReportDataSource

            ' These literal names must match the dataset names inside the lost patients layout.
            rdsMain.Name = "daTableEncounterHeader"
            rdsMain.Value = frmReports.dsEncounterHeader.vPatientEncounterHeaderReport
            rdsCompany.Name = "daTableCompany"
            rdsCompany.Value = frmReports.DsCompanyInformation.tblCompany

            frmReports.TblCompanyTableAdapter.Fill(frmReports.DsCompanyInformation.tblCompany)

            ' NOT EXISTS keeps each header row whose PatientId has no appointment starting in the
            ' range. BETWEEN includes both ends and compares full date-time values. For example,
            ' with endDate at midnight, an appointment later that same day falls outside the
            ' range, so that patient can still be listed.
            Dim da As New SqlClient.SqlDataAdapter("SELECT * FROM vPatientEncounterHeaderReport v WHERE NOT EXISTS " &
                "(SELECT 1 FROM Appointments a WHERE a.PatientId = v.PatientId AND a.StartDate BETWEEN @StartDate AND @EndDate)", gConnection)
            ' The dates are sent as typed parameters rather than joined into the SQL text, so no
            ' date-to-string formatting is involved.
            da.SelectCommand.Parameters.AddWithValue("@StartDate", startDate)
            da.SelectCommand.Parameters.AddWithValue("@EndDate", endDate)
            ' SqlDataAdapter.Fill appends or merges rows into the table it is given. Clearing
            ' first stops rows from an earlier run of this report from staying in the shared
            ' table.
            frmReports.dsEncounterHeader.vPatientEncounterHeaderReport.Clear()
            da.Fill(frmReports.dsEncounterHeader.vPatientEncounterHeaderReport)

            frmReports.ReportViewer1.LocalReport.DataSources.Clear()
            frmReports.ReportViewer1.LocalReport.DataSources.Add(rdsMain)
            frmReports.ReportViewer1.LocalReport.DataSources.Add(rdsCompany)

            ' The layout is named by its embedded resource path, so this string must match the
            ' layout file's embedded resource name.
            frmReports.ReportViewer1.LocalReport.ReportEmbeddedResource = "Platinum.rptLostPatients.rdlc"
            frmReports.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)

            frmReports.ReportViewer1.RefreshReport()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Module
End Namespace
