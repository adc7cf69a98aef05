<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReports
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ReportDataSource1 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReports))
        Me.ReportViewer1 = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.tblCompanyBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.dsCompanyInformation = New Platinum.dsCompanyInformation()
        Me.dsTodaysApptAllResources = New Platinum.dsTodaysApptAllResources()
        Me.vPatientEncounterHeaderReportBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.dsEncounterHeader = New Platinum.dsEncounterHeader()
        Me.TblCompanyTableAdapter = New Platinum.dsCompanyInformationTableAdapters.tblCompanyTableAdapter()
        Me.vPatientEncounterHeaderReportTableAdapter = New Platinum.dsEncounterHeaderTableAdapters.vPatientEncounterHeaderReportTableAdapter()
        Me.DsPreviousAppt = New Platinum.dsPreviousAppt()
        Me.VAppointmentHistoryReportPrevApptTableAdapter = New Platinum.dsPreviousApptTableAdapters.vAppointmentHistoryReportPrevApptTableAdapter()
        Me.vTodaysApptsAllResourcesReportTableAdapter = New Platinum.dsTodaysApptAllResourcesTableAdapters.vTodaysApptsAllResourcesReportTableAdapter()
        Me.dsTransportationRpt = New Platinum.dsTransportationRpt()
        Me.vTransportationReportTableAdapter = New Platinum.dsTransportationRptTableAdapters.vTransportationReportTableAdapter()
        Me.dsPatientAlertsActive = New Platinum.dsPatientAlertsActive()
        Me.vPatientAlertsTableAdapter = New Platinum.dsPatientAlertsActiveTableAdapters.vPatientAlertsTableAdapter()
        Me.dsAlerts = New Platinum.dsAlerts()
        Me.vAlertsTableAdapter = New Platinum.dsAlertsTableAdapters.vAlertsTableAdapter()
        Me.vAppointmentHistoryReportBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.dsAppointmentHistory = New Platinum.dsAppointmentHistory()
        Me.vAppointmentHistoryReportTableAdapter = New Platinum.dsAppointmentHistoryTableAdapters.vAppointmentHistoryReportTableAdapter()
        Me.VPatientBirthdayReportBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.VPatientBirthdayReportTableAdapter = New Platinum.dsAppointmentHistoryTableAdapters.vPatientBirthdayReportTableAdapter()
        CType(Me.tblCompanyBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsCompanyInformation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsTodaysApptAllResources, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vPatientEncounterHeaderReportBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsEncounterHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsPreviousAppt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsTransportationRpt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsPatientAlertsActive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsAlerts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vAppointmentHistoryReportBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsAppointmentHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VPatientBirthdayReportBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ReportViewer1
        '
        Me.ReportViewer1.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource1.Name = "dsCompanyInformation"
        ReportDataSource1.Value = Nothing
        Me.ReportViewer1.LocalReport.DataSources.Add(ReportDataSource1)
        Me.ReportViewer1.LocalReport.ReportEmbeddedResource = "Platinum.PrintEncounter.rdlc"
        Me.ReportViewer1.Location = New System.Drawing.Point(0, 0)
        Me.ReportViewer1.Name = "ReportViewer1"
        Me.ReportViewer1.Size = New System.Drawing.Size(763, 629)
        Me.ReportViewer1.TabIndex = 0
        '
        'tblCompanyBindingSource
        '
        Me.tblCompanyBindingSource.DataMember = "tblCompany"
        Me.tblCompanyBindingSource.DataSource = Me.dsCompanyInformation
        '
        'dsCompanyInformation
        '
        Me.dsCompanyInformation.DataSetName = "dsCompanyInformation"
        Me.dsCompanyInformation.EnforceConstraints = False
        Me.dsCompanyInformation.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'dsTodaysApptAllResources
        '
        Me.dsTodaysApptAllResources.DataSetName = "dsTodaysApptAllResources"
        Me.dsTodaysApptAllResources.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'vPatientEncounterHeaderReportBindingSource
        '
        Me.vPatientEncounterHeaderReportBindingSource.DataMember = "vPatientEncounterHeaderReport"
        Me.vPatientEncounterHeaderReportBindingSource.DataSource = Me.dsEncounterHeader
        '
        'dsEncounterHeader
        '
        Me.dsEncounterHeader.DataSetName = "dsEncounterHeader"
        Me.dsEncounterHeader.EnforceConstraints = False
        Me.dsEncounterHeader.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'TblCompanyTableAdapter
        '
        Me.TblCompanyTableAdapter.ClearBeforeFill = True
        '
        'vPatientEncounterHeaderReportTableAdapter
        '
        Me.vPatientEncounterHeaderReportTableAdapter.ClearBeforeFill = True
        '
        'DsPreviousAppt
        '
        Me.DsPreviousAppt.DataSetName = "DsPreviousAppt"
        Me.DsPreviousAppt.EnforceConstraints = False
        Me.DsPreviousAppt.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'VAppointmentHistoryReportPrevApptTableAdapter
        '
        Me.VAppointmentHistoryReportPrevApptTableAdapter.ClearBeforeFill = True
        '
        'vTodaysApptsAllResourcesReportTableAdapter
        '
        Me.vTodaysApptsAllResourcesReportTableAdapter.ClearBeforeFill = True
        '
        'dsTransportationRpt
        '
        Me.dsTransportationRpt.DataSetName = "dsTransportationRpt"
        Me.dsTransportationRpt.EnforceConstraints = False
        Me.dsTransportationRpt.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'vTransportationReportTableAdapter
        '
        Me.vTransportationReportTableAdapter.ClearBeforeFill = True
        '
        'dsPatientAlertsActive
        '
        Me.dsPatientAlertsActive.DataSetName = "dsPatientAlertsActive"
        Me.dsPatientAlertsActive.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'vPatientAlertsTableAdapter
        '
        Me.vPatientAlertsTableAdapter.ClearBeforeFill = True
        '
        'dsAlerts
        '
        Me.dsAlerts.DataSetName = "dsAlerts"
        Me.dsAlerts.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'vAlertsTableAdapter
        '
        Me.vAlertsTableAdapter.ClearBeforeFill = True
        '
        'vAppointmentHistoryReportBindingSource
        '
        Me.vAppointmentHistoryReportBindingSource.DataMember = "vAppointmentHistoryReport"
        Me.vAppointmentHistoryReportBindingSource.DataSource = Me.dsAppointmentHistory
        '
        'dsAppointmentHistory
        '
        Me.dsAppointmentHistory.DataSetName = "dsAppointmentHistory"
        Me.dsAppointmentHistory.EnforceConstraints = False
        Me.dsAppointmentHistory.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'vAppointmentHistoryReportTableAdapter
        '
        Me.vAppointmentHistoryReportTableAdapter.ClearBeforeFill = True
        '
        'VPatientBirthdayReportBindingSource
        '
        Me.VPatientBirthdayReportBindingSource.DataMember = "vAppointmentHistoryReport"
        Me.VPatientBirthdayReportBindingSource.DataSource = Me.dsAppointmentHistory
        '
        'VPatientBirthdayReportTableAdapter
        '
        Me.VPatientBirthdayReportTableAdapter.ClearBeforeFill = True
        '
        'frmReports
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(763, 629)
        Me.Controls.Add(Me.ReportViewer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmReports"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Printing"
        CType(Me.tblCompanyBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsCompanyInformation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsTodaysApptAllResources, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vPatientEncounterHeaderReportBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsEncounterHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsPreviousAppt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsTransportationRpt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsPatientAlertsActive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsAlerts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vAppointmentHistoryReportBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsAppointmentHistory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VPatientBirthdayReportBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ReportViewer1 As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents vAppointmentHistoryReportBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents dsAppointmentHistory As Platinum.dsAppointmentHistory
    Friend WithEvents vAppointmentHistoryReportTableAdapter As Platinum.dsAppointmentHistoryTableAdapters.vAppointmentHistoryReportTableAdapter
    Friend WithEvents TblCompanyTableAdapter As Platinum.dsCompanyInformationTableAdapters.tblCompanyTableAdapter
    Friend WithEvents dsCompanyInformation As Platinum.dsCompanyInformation
    Friend WithEvents vPatientEncounterHeaderReportBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents tblCompanyBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents dsEncounterHeader As Platinum.dsEncounterHeader
    Friend WithEvents vPatientEncounterHeaderReportTableAdapter As Platinum.dsEncounterHeaderTableAdapters.vPatientEncounterHeaderReportTableAdapter
    Friend WithEvents DsPreviousAppt As Platinum.dsPreviousAppt
    Friend WithEvents VAppointmentHistoryReportPrevApptTableAdapter As Platinum.dsPreviousApptTableAdapters.vAppointmentHistoryReportPrevApptTableAdapter
    Friend WithEvents dsTodaysApptAllResources As Platinum.dsTodaysApptAllResources
    Friend WithEvents vTodaysApptsAllResourcesReportTableAdapter As Platinum.dsTodaysApptAllResourcesTableAdapters.vTodaysApptsAllResourcesReportTableAdapter
    Friend WithEvents dsTransportationRpt As Platinum.dsTransportationRpt
    Friend WithEvents vTransportationReportTableAdapter As Platinum.dsTransportationRptTableAdapters.vTransportationReportTableAdapter
    Friend WithEvents dsPatientAlertsActive As Platinum.dsPatientAlertsActive
    Friend WithEvents vPatientAlertsTableAdapter As Platinum.dsPatientAlertsActiveTableAdapters.vPatientAlertsTableAdapter
    Friend WithEvents dsAlerts As Platinum.dsAlerts
    Friend WithEvents vAlertsTableAdapter As Platinum.dsAlertsTableAdapters.vAlertsTableAdapter
    Friend WithEvents VPatientBirthdayReportBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents VPatientBirthdayReportTableAdapter As Platinum.dsAppointmentHistoryTableAdapters.vPatientBirthdayReportTableAdapter
End Class
