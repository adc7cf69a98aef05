<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rptSchedulerMonth
    Inherits DevExpress.XtraScheduler.Reporting.XtraSchedulerReport

    'XtraReport overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Report Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the Report Designer
    ' It can be modified using the Report Designer.  
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand
        Me.WinControlContainer2 = New DevExpress.XtraReports.UI.WinControlContainer
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.XrLine3 = New DevExpress.XtraReports.UI.XRLine
        Me.XrLine1 = New DevExpress.XtraReports.UI.XRLine
        Me.XrLine2 = New DevExpress.XtraReports.UI.XRLine
        Me.FormatTimeIntervalInfo1 = New DevExpress.XtraScheduler.Reporting.FormatTimeIntervalInfo
        Me.HorizontalWeek1 = New DevExpress.XtraScheduler.Reporting.HorizontalWeek
        Me.HorizontalResourceHeaders1 = New DevExpress.XtraScheduler.Reporting.HorizontalResourceHeaders
        Me.ReportMonthView1 = New DevExpress.XtraScheduler.Reporting.ReportMonthView
        Me.SchedulerControlPrintAdapter1 = New DevExpress.XtraScheduler.Reporting.SchedulerControlPrintAdapter
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.WinControlContainer1 = New DevExpress.XtraReports.UI.WinControlContainer
        Me.PageFooter = New DevExpress.XtraReports.UI.PageFooterBand
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand
        Me.lblDatePrinted = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel1 = New DevExpress.XtraReports.UI.XRLabel
        CType(Me.ReportMonthView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SchedulerControlPrintAdapter1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.WinControlContainer2, Me.XrLine3, Me.XrLine1, Me.XrLine2, Me.FormatTimeIntervalInfo1, Me.HorizontalWeek1, Me.HorizontalResourceHeaders1})
        Me.Detail.HeightF = 753.125!
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.Detail.PageBreak = DevExpress.XtraReports.UI.PageBreak.AfterBand
        Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'WinControlContainer2
        '
        Me.WinControlContainer2.LocationFloat = New DevExpress.Utils.PointFloat(10.00001!, 10.00001!)
        Me.WinControlContainer2.Name = "WinControlContainer2"
        Me.WinControlContainer2.SizeF = New System.Drawing.SizeF(40.0!, 17.0!)
        Me.WinControlContainer2.WinControl = Me.LabelControl2
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(38, 16)
        Me.LabelControl2.TabIndex = 1
        Me.LabelControl2.Text = "xxxx"
        '
        'XrLine3
        '
        Me.XrLine3.LocationFloat = New DevExpress.Utils.PointFloat(10.00001!, 69.79166!)
        Me.XrLine3.Name = "XrLine3"
        Me.XrLine3.SizeF = New System.Drawing.SizeF(654.5833!, 14.58334!)
        '
        'XrLine1
        '
        Me.XrLine1.LocationFloat = New DevExpress.Utils.PointFloat(61.04174!, 19.79167!)
        Me.XrLine1.Name = "XrLine1"
        Me.XrLine1.SizeF = New System.Drawing.SizeF(603.5416!, 14.58333!)
        '
        'XrLine2
        '
        Me.XrLine2.LocationFloat = New DevExpress.Utils.PointFloat(10.00001!, 44.79167!)
        Me.XrLine2.Name = "XrLine2"
        Me.XrLine2.SizeF = New System.Drawing.SizeF(654.5833!, 14.58334!)
        '
        'FormatTimeIntervalInfo1
        '
        Me.FormatTimeIntervalInfo1.AutoFormat = False
        Me.FormatTimeIntervalInfo1.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormatTimeIntervalInfo1.FormatString = "MMMMM yyyy"
        Me.FormatTimeIntervalInfo1.LocationFloat = New DevExpress.Utils.PointFloat(697.9167!, 0.0!)
        Me.FormatTimeIntervalInfo1.Name = "FormatTimeIntervalInfo1"
        Me.FormatTimeIntervalInfo1.SizeF = New System.Drawing.SizeF(292.0833!, 36.45833!)
        Me.FormatTimeIntervalInfo1.TimeCells = Me.HorizontalWeek1
        '
        'HorizontalWeek1
        '
        Me.HorizontalWeek1.HorizontalHeaders = Me.HorizontalResourceHeaders1
        Me.HorizontalWeek1.LocationFloat = New DevExpress.Utils.PointFloat(10.00001!, 121.875!)
        Me.HorizontalWeek1.Name = "HorizontalWeek1"
        Me.HorizontalWeek1.SizeF = New System.Drawing.SizeF(980.0!, 621.25!)
        Me.HorizontalWeek1.View = Me.ReportMonthView1
        '
        'HorizontalResourceHeaders1
        '
        Me.HorizontalResourceHeaders1.LocationFloat = New DevExpress.Utils.PointFloat(10.00001!, 95.87501!)
        Me.HorizontalResourceHeaders1.Name = "HorizontalResourceHeaders1"
        Me.HorizontalResourceHeaders1.SizeF = New System.Drawing.SizeF(980.0!, 26.0!)
        Me.HorizontalResourceHeaders1.View = Me.ReportMonthView1
        '
        'ReportMonthView1
        '
        Me.ReportMonthView1.Appearance.ResourceHeaderCaption.Font = New System.Drawing.Font("Times New Roman", 12.0!)
        Me.ReportMonthView1.Appearance.ResourceHeaderCaption.Options.UseFont = True
        '
        'SchedulerControlPrintAdapter1
        '
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Times New Roman", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(159, 19)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Contoso Trading Co."
        '
        'WinControlContainer1
        '
        Me.WinControlContainer1.LocationFloat = New DevExpress.Utils.PointFloat(824.0!, 0.0!)
        Me.WinControlContainer1.Name = "WinControlContainer1"
        Me.WinControlContainer1.SizeF = New System.Drawing.SizeF(166.0!, 20.0!)
        Me.WinControlContainer1.WinControl = Me.LabelControl1
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel1, Me.lblDatePrinted, Me.WinControlContainer1})
        Me.PageFooter.HeightF = 44.99995!
        Me.PageFooter.Name = "PageFooter"
        '
        'TopMargin
        '
        Me.TopMargin.HeightF = 28.125!
        Me.TopMargin.Name = "TopMargin"
        '
        'BottomMargin
        '
        Me.BottomMargin.HeightF = 26.04167!
        Me.BottomMargin.Name = "BottomMargin"
        '
        'lblDatePrinted
        '
        Me.lblDatePrinted.LocationFloat = New DevExpress.Utils.PointFloat(10.00001!, 22.0!)
        Me.lblDatePrinted.Name = "lblDatePrinted"
        Me.lblDatePrinted.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblDatePrinted.SizeF = New System.Drawing.SizeF(340.625!, 19.99995!)
        Me.lblDatePrinted.Text = "Printed"
        '
        'XrLabel1
        '
        Me.XrLabel1.LocationFloat = New DevExpress.Utils.PointFloat(10.00001!, 0.0!)
        Me.XrLabel1.Name = "XrLabel1"
        Me.XrLabel1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel1.SizeF = New System.Drawing.SizeF(340.6249!, 19.99995!)
        Me.XrLabel1.Text = "Monthly Schedule"
        '
        'rptSchedulerMonth
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.PageFooter, Me.TopMargin, Me.BottomMargin})
        Me.Landscape = True
        Me.Margins = New System.Drawing.Printing.Margins(50, 50, 28, 26)
        Me.PageHeight = 850
        Me.PageWidth = 1100
        Me.SchedulerAdapter = Me.SchedulerControlPrintAdapter1
        Me.Version = "10.1"
        Me.Views.AddRange(New DevExpress.XtraScheduler.Reporting.ReportViewBase() {Me.ReportMonthView1})
        CType(Me.ReportMonthView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SchedulerControlPrintAdapter1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Usage", "CA2214:DoNotCallOverridableMethodsInConstructors")> Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents HorizontalWeek1 As DevExpress.XtraScheduler.Reporting.HorizontalWeek
    Friend WithEvents HorizontalResourceHeaders1 As DevExpress.XtraScheduler.Reporting.HorizontalResourceHeaders
    Friend WithEvents ReportMonthView1 As DevExpress.XtraScheduler.Reporting.ReportMonthView
    Friend WithEvents SchedulerControlPrintAdapter1 As DevExpress.XtraScheduler.Reporting.SchedulerControlPrintAdapter
    Friend WithEvents WinControlContainer1 As DevExpress.XtraReports.UI.WinControlContainer
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents FormatTimeIntervalInfo1 As DevExpress.XtraScheduler.Reporting.FormatTimeIntervalInfo
    Friend WithEvents XrLine3 As DevExpress.XtraReports.UI.XRLine
    Friend WithEvents XrLine1 As DevExpress.XtraReports.UI.XRLine
    Friend WithEvents XrLine2 As DevExpress.XtraReports.UI.XRLine
    Friend WithEvents WinControlContainer2 As DevExpress.XtraReports.UI.WinControlContainer
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PageFooter As DevExpress.XtraReports.UI.PageFooterBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents XrLabel1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblDatePrinted As DevExpress.XtraReports.UI.XRLabel
End Class
