''' <summary>
''' Lets the user pick a patient (or a clinic when gstrClientMachineType is "CLSC DEMO") from a
''' combo box filled by a stored procedure. It then sends the chosen ID to one of two reports,
''' depending on the text in txtSource. "PHReport" fills four tables on the frmReports default
''' instance and binds them to its report viewer. "MasterPatientList" fills a grid on the
''' frmMasterPatientList default instance from a second procedure. All database work shares
''' gConnection, which is opened when needed and closed after each use.
''' </summary>
Public Class frmPatientsForReports

    Private Sub frmPatientsForReports_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only the caption and label change for this machine type; the list still comes from the
        ' same patient procedure.
        If gstrClientMachineType = "CLSC DEMO" Then
            lblPatient.Text = "Clinic :"
            Me.Text = "Choose a Clinic"
        End If
        LoadComboBox(cboPatient)
    End Sub

    ' Fills the chooser with every active patient, last name first.
    Private Sub LoadComboBox(ByVal cbo As ComboBox)
        ' Column 0 becomes each item's value, which btnUpdate_Click reads back as the ID, and
        ' column 1 becomes its display text.
        Dim cmd As New SqlClient.SqlCommand("GetPatientIndexesWithDescription", gConnection)
        cmd.CommandType = CommandType.StoredProcedure
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            Using rdr As SqlClient.SqlDataReader = cmd.ExecuteReader()
                While rdr.Read()
                    ' Items are appended, not replaced, so a second call would list every row
                    ' twice.
                    cbo.Items.Add(New Combo_Item(rdr.GetValue(0), "" & rdr.GetValue(1).ToString()))
                End While
            End Using
        Catch ex As Exception
            ' If reading fails, the error is reported and the combo keeps whatever rows were read
            ' before the exception.
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        ' This sits outside the Try, so the connection is closed whether or not the read
        ' succeeded.
        gConnection.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        ' The source and the shown name are read into locals before the form is closed below.
        Dim strSource As String = txtSource.Text
        Dim strName As String = cboPatient.Text
        Dim intPatientID As Integer

        Me.Close()

        Try
            ' With no item selected, CType yields Nothing and reading Item_Value throws, so the
            ' catch shows the prompt. Typed text that matches no item ends up here too.
            intPatientID = CInt(CType(cboPatient.SelectedItem, Combo_Item).Item_Value)
        Catch
            MsgBox("Please choose a patient!", MsgBoxStyle.Exclamation, "Error!")
            Exit Sub
        End Try

        ' Any other source string matches no case, so no report is opened.
        Select Case strSource
            Case "PHReport"
                PatientHeaderReport(intPatientID)
            Case "MasterPatientList"
                ' The form is shown first, so the grid filled next and the label set after belong
                ' to the same default instance.
                frmMasterPatientList.Show()
                PopulateMasterPatientListGridInReports(intPatientID)

                frmMasterPatientList.lblPatient.Text = strName

        End Select

    End Sub

    Private Sub PopulateMasterPatientListGridInReports(ByVal int As Integer)
        Dim adoDataAdapter As SqlClient.SqlDataAdapter
        Dim adoDataSet As New DataSet
        Dim ado_table As DataTable

        Dim strSQL As String

        adoDataAdapter = New SqlClient.SqlDataAdapter
        ado_table = New DataTable

        strSQL = "ReptPatientList"

        ado_table.Dispose()
        adoDataSet.Clear()
        adoDataSet.Dispose()

        ' AddWithKey also brings primary-key information from the result into table "t1".
        adoDataAdapter.MissingSchemaAction = MissingSchemaAction.AddWithKey
        adoDataAdapter.SelectCommand = New SqlClient.SqlCommand(strSQL, gConnection)

        Try

            If gConnection.State <> ConnectionState.Open Then
                gConnection.Open()
            End If
            adoDataAdapter.SelectCommand.CommandType = CommandType.StoredProcedure
            adoDataAdapter.SelectCommand.Parameters.AddWithValue("@PatientId", int)

        Catch ex As Exception
            ' If the command can't be set up, the method returns silently and leaves the grid as
            ' it was.
            Exit Sub
        End Try


        Try
            adoDataAdapter.Fill(adoDataSet, "t1")
            ado_table = adoDataSet.Tables("t1")
            adoDataAdapter.Dispose()

            gConnection.Close()

            frmMasterPatientList.grdPatientList.DataSource = ado_table
            frmMasterPatientList.Refresh()

            frmMasterPatientList.grdvPatientList.BestFitColumns()

            ' If the result has fewer than four columns, this index fails and the catch shows the
            ' message.
            frmMasterPatientList.grdvPatientList.Columns(3).Width = 500


        Catch ex As Exception
            gConnection.Close()
            Dim Result As MsgBoxResult = MsgBox(ex.Message)
        End Try

        adoDataSet.Dispose()
    End Sub

    ''' <summary>
    ''' Fills the four report tables for one patient on frmReports and renders the embedded report
    ''' in print layout.
    ''' </summary>
    Public Sub PatientHeaderReport(ByVal intPatientID As Integer)
        Me.Cursor = Cursors.WaitCursor
        Dim rdsEncounterHeader As Microsoft.Reporting.WinForms.ReportDataSource
        Dim rdsCompany As Microsoft.Reporting.WinForms.ReportDataSource
        Dim rdsAppointmentHistory As Microsoft.Reporting.WinForms.ReportDataSource
        Dim rdsPreviousAppointment As Microsoft.Reporting.WinForms.ReportDataSource

        Try

            ' frmReports is the default instance: reused across calls and created on first use.

            frmReports.Show()

            rdsEncounterHeader = New Microsoft.Reporting.WinForms.ReportDataSource
            rdsCompany = New Microsoft.Reporting.WinForms.ReportDataSource
            rdsAppointmentHistory = New Microsoft.Reporting.WinForms.ReportDataSource
            rdsPreviousAppointment = New Microsoft.Reporting.WinForms.ReportDataSource

            'DataSource for the encounterheader report data
            rdsEncounterHeader.Name = "daTableEncounterHeader"
            rdsEncounterHeader.Value = frmReports.dsEncounterHeader.vPatientEncounterHeaderReport

            'DataSource for the company info
            rdsCompany.Name = "daTableCompany"
            rdsCompany.Value = frmReports.dsCompanyInformation.tblCompany

            'DataSource for the Appointment History data
            rdsAppointmentHistory.Name = "daTableAppointment"
            rdsAppointmentHistory.Value = frmReports.dsAppointmentHistory.vAppointmentHistoryReport

            'DataSource for the Previous Appointment data
            rdsPreviousAppointment.Name = "daTablePreviousAppointment"
            rdsPreviousAppointment.Value = frmReports.dsPreviousAppt.vAppointmentHistoryReportPrevAppt

            'Fill dataset
            frmReports.TblCompanyTableAdapter.Fill(frmReports.dsCompanyInformation.tblCompany)
            frmReports.vPatientEncounterHeaderReportTableAdapter.FillByPatientId(frmReports.dsEncounterHeader.vPatientEncounterHeaderReport, intPatientID)
            frmReports.vAppointmentHistoryReportTableAdapter.FillByNextAppointment(frmReports.dsAppointmentHistory.vAppointmentHistoryReport, intPatientID)
            frmReports.VAppointmentHistoryReportPrevApptTableAdapter.Fill(frmReports.dsPreviousAppt.vAppointmentHistoryReportPrevAppt, intPatientID)

            'Clear report
            frmReports.ReportViewer1.LocalReport.DataSources.Clear()

            'First datasource - Patient Encountered Header

            frmReports.ReportViewer1.LocalReport.DataSources.Add(rdsEncounterHeader)
            frmReports.ReportViewer1.LocalReport.DataSources.Add(rdsCompany)
            frmReports.ReportViewer1.LocalReport.DataSources.Add(rdsAppointmentHistory)
            frmReports.ReportViewer1.LocalReport.DataSources.Add(rdsPreviousAppointment)

            'Set path location 
            frmReports.ReportViewer1.LocalReport.ReportEmbeddedResource = "Platinum.frmReports.rdlc"
            frmReports.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
            frmReports.ReportViewer1.RefreshReport()


        Catch ex As Exception

            ' The cursor is reset before the message box, so it is not a wait cursor while the
            ' message shows.
            Me.Cursor = Cursors.Default
            Dim Result As MsgBoxResult = MsgBox(ex.Message)
        End Try

        Me.Cursor = Cursors.Default


    End Sub
End Class
