Imports System.Drawing.Printing
Imports DevExpress.XtraScheduler.Reporting
Imports DevExpress.XtraScheduler

''' <summary>
''' One-day client schedule report. The designer sets 6:00 to 19:00 in 30-minute cells, but
''' lblDatePrinted_BeforePrint replaces both with the values from the on-screen work-week view.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class RptSchedulerDay
    Inherits XtraSchedulerReport

    ''' <summary>
    ''' A one-day schedule report. Its designer-built detail band holds a time ruler, time cells,
    ''' resource headers, a date caption and a calendar, all tied to ReportDayView1. The ruler,
    ''' caption and calendar take their time range from DayViewTimeCells1. The report's BeforePrint
    ''' copies the visible hours and time scale from frmMain's work-week view, so the designer's
    ''' 6:00 to 19:00 at 30 minutes last only until printing starts. The footer label's own
    ''' BeforePrint stamps the print time.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

    End Sub

    'XtraReport overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components is disposed only when disposing is True, while the base Dispose runs in both
        ' cases.
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Designer
    'It can be modified using the Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim TimeOfDayInterval1 As DevExpress.XtraScheduler.TimeOfDayInterval = New DevExpress.XtraScheduler.TimeOfDayInterval
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand
        Me.XrLine3 = New DevExpress.XtraReports.UI.XRLine
        Me.XrLine2 = New DevExpress.XtraReports.UI.XRLine
        Me.XrLine1 = New DevExpress.XtraReports.UI.XRLine
        Me.WinControlContainer2 = New DevExpress.XtraReports.UI.WinControlContainer
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.FormatTimeIntervalInfo1 = New DevExpress.XtraScheduler.Reporting.FormatTimeIntervalInfo
        Me.DayViewTimeCells1 = New DevExpress.XtraScheduler.Reporting.DayViewTimeCells
        Me.HorizontalResourceHeaders1 = New DevExpress.XtraScheduler.Reporting.HorizontalResourceHeaders
        Me.ReportDayView1 = New DevExpress.XtraScheduler.Reporting.ReportDayView
        Me.CalendarControl1 = New DevExpress.XtraScheduler.Reporting.CalendarControl
        Me.DayViewTimeRuler1 = New DevExpress.XtraScheduler.Reporting.DayViewTimeRuler
        Me.PageHeader = New DevExpress.XtraReports.UI.PageHeaderBand
        Me.PageFooter = New DevExpress.XtraReports.UI.PageFooterBand
        Me.lblDatePrinted = New DevExpress.XtraReports.UI.XRLabel
        Me.XrLabel1 = New DevExpress.XtraReports.UI.XRLabel
        Me.WinControlContainer1 = New DevExpress.XtraReports.UI.WinControlContainer
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.SchedulerControlPrintAdapter1 = New DevExpress.XtraScheduler.Reporting.SchedulerControlPrintAdapter
        CType(Me.ReportDayView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SchedulerControlPrintAdapter1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLine3, Me.XrLine2, Me.XrLine1, Me.WinControlContainer2, Me.FormatTimeIntervalInfo1, Me.CalendarControl1, Me.DayViewTimeRuler1, Me.HorizontalResourceHeaders1, Me.DayViewTimeCells1})
        Me.Detail.HeightF = 953.125!
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.Detail.PageBreak = DevExpress.XtraReports.UI.PageBreak.AfterBand
        Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLine3
        '
        Me.XrLine3.LocationFloat = New DevExpress.Utils.PointFloat(10.00009!, 148.0!)
        Me.XrLine3.Name = "XrLine3"
        Me.XrLine3.SizeF = New System.Drawing.SizeF(551.0416!, 2.0!)
        '
        'XrLine2
        '
        Me.XrLine2.LocationFloat = New DevExpress.Utils.PointFloat(10.00009!, 120.9167!)
        Me.XrLine2.Name = "XrLine2"
        Me.XrLine2.SizeF = New System.Drawing.SizeF(550.0!, 2.083336!)
        '
        'XrLine1
        '
        Me.XrLine1.LocationFloat = New DevExpress.Utils.PointFloat(50.00008!, 96.95832!)
        Me.XrLine1.Name = "XrLine1"
        Me.XrLine1.SizeF = New System.Drawing.SizeF(508.9583!, 2.083328!)
        '
        'WinControlContainer2
        '
        Me.WinControlContainer2.LocationFloat = New DevExpress.Utils.PointFloat(10.00009!, 82.04164!)
        Me.WinControlContainer2.Name = "WinControlContainer2"
        Me.WinControlContainer2.SizeF = New System.Drawing.SizeF(40.0!, 17.0!)
        Me.WinControlContainer2.WinControl = Me.LabelControl2
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(38, 16)
        Me.LabelControl2.TabIndex = 1
        Me.LabelControl2.Text = "Ver: 8"
        '
        'FormatTimeIntervalInfo1
        '
        Me.FormatTimeIntervalInfo1.AutoFormat = False
        Me.FormatTimeIntervalInfo1.FormatString = "dddd, MMMM dd, yyyy"
        Me.FormatTimeIntervalInfo1.LocationFloat = New DevExpress.Utils.PointFloat(10.00009!, 0.0!)
        Me.FormatTimeIntervalInfo1.Name = "FormatTimeIntervalInfo1"
        Me.FormatTimeIntervalInfo1.SizeF = New System.Drawing.SizeF(250.0!, 38.54167!)
        Me.FormatTimeIntervalInfo1.TimeCells = Me.DayViewTimeCells1
        '
        'DayViewTimeCells1
        '
        Me.DayViewTimeCells1.HorizontalHeaders = Me.HorizontalResourceHeaders1
        Me.DayViewTimeCells1.LocationFloat = New DevExpress.Utils.PointFloat(60.00007!, 199.375!)
        Me.DayViewTimeCells1.Name = "DayViewTimeCells1"
        Me.DayViewTimeCells1.SizeF = New System.Drawing.SizeF(679.9999!, 750.0!)
        Me.DayViewTimeCells1.TimeScale = System.TimeSpan.Parse("00:30:00")
        Me.DayViewTimeCells1.View = Me.ReportDayView1
        TimeOfDayInterval1.End = System.TimeSpan.Parse("19:00:00")
        TimeOfDayInterval1.Start = System.TimeSpan.Parse("06:00:00")
        Me.DayViewTimeCells1.VisibleTime = TimeOfDayInterval1
        '
        'HorizontalResourceHeaders1
        '
        Me.HorizontalResourceHeaders1.LocationFloat = New DevExpress.Utils.PointFloat(60.0001!, 173.375!)
        Me.HorizontalResourceHeaders1.Name = "HorizontalResourceHeaders1"
        Me.HorizontalResourceHeaders1.SizeF = New System.Drawing.SizeF(679.9999!, 26.0!)
        Me.HorizontalResourceHeaders1.View = Me.ReportDayView1
        '
        'ReportDayView1
        '
        Me.ReportDayView1.Appearance.ResourceHeaderCaption.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.ReportDayView1.Appearance.ResourceHeaderCaption.Options.UseFont = True
        Me.ReportDayView1.VisibleResourceCount = 4
        '
        'CalendarControl1
        '
        Me.CalendarControl1.LocationFloat = New DevExpress.Utils.PointFloat(590.0!, 0.0!)
        Me.CalendarControl1.Name = "CalendarControl1"
        Me.CalendarControl1.SizeF = New System.Drawing.SizeF(150.0!, 150.0!)
        Me.CalendarControl1.TimeCells = Me.DayViewTimeCells1
        Me.CalendarControl1.View = Me.ReportDayView1
        '
        'DayViewTimeRuler1
        '
        Me.DayViewTimeRuler1.LocationFloat = New DevExpress.Utils.PointFloat(10.00001!, 199.4167!)
        Me.DayViewTimeRuler1.Name = "DayViewTimeRuler1"
        Me.DayViewTimeRuler1.SizeF = New System.Drawing.SizeF(49.99998!, 749.9583!)
        Me.DayViewTimeRuler1.TimeCells = Me.DayViewTimeCells1
        Me.DayViewTimeRuler1.View = Me.ReportDayView1
        '
        'PageHeader
        '
        Me.PageHeader.HeightF = 15.625!
        Me.PageHeader.Name = "PageHeader"
        Me.PageHeader.Visible = False
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblDatePrinted, Me.XrLabel1, Me.WinControlContainer1})
        Me.PageFooter.HeightF = 39.9999!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblDatePrinted
        '
        Me.lblDatePrinted.LocationFloat = New DevExpress.Utils.PointFloat(10.00001!, 19.99995!)
        Me.lblDatePrinted.Name = "lblDatePrinted"
        Me.lblDatePrinted.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblDatePrinted.SizeF = New System.Drawing.SizeF(340.625!, 19.99995!)
        Me.lblDatePrinted.Text = "Printed:"
        '
        'XrLabel1
        '
        Me.XrLabel1.LocationFloat = New DevExpress.Utils.PointFloat(10.00009!, 0.0!)
        Me.XrLabel1.Name = "XrLabel1"
        Me.XrLabel1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel1.SizeF = New System.Drawing.SizeF(340.6249!, 19.99995!)
        Me.XrLabel1.Text = "Ver: 8.0 (30 June 2011)"
        '
        'WinControlContainer1
        '
        Me.WinControlContainer1.LocationFloat = New DevExpress.Utils.PointFloat(574.0!, 0.0!)
        Me.WinControlContainer1.Name = "WinControlContainer1"
        Me.WinControlContainer1.SizeF = New System.Drawing.SizeF(166.0!, 20.0!)
        Me.WinControlContainer1.WinControl = Me.LabelControl1
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(159, 19)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Client Time Schedule"
        '
        'RptSchedulerDay
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.PageHeader, Me.PageFooter})
        Me.Margins = New System.Drawing.Printing.Margins(50, 50, 50, 30)
        Me.SchedulerAdapter = Me.SchedulerControlPrintAdapter1
        Me.Version = "10.1"
        Me.Views.AddRange(New DevExpress.XtraScheduler.Reporting.ReportViewBase() {Me.ReportDayView1})
        CType(Me.ReportDayView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SchedulerControlPrintAdapter1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents DayViewTimeRuler1 As DevExpress.XtraScheduler.Reporting.DayViewTimeRuler
    ''' <summary>
    ''' Every time-based control here reads DayViewTimeCells1, so changing its VisibleTime or
    ''' TimeScale also moves the ruler, date caption and calendar.
    ''' </summary>
    Friend WithEvents DayViewTimeCells1 As DevExpress.XtraScheduler.Reporting.DayViewTimeCells
    ''' <summary>
    ''' Resource headers and time cells share this view, which lays out up to four resources side by
    ''' side.
    ''' </summary>
    Friend WithEvents ReportDayView1 As DevExpress.XtraScheduler.Reporting.ReportDayView
    Friend WithEvents HorizontalResourceHeaders1 As DevExpress.XtraScheduler.Reporting.HorizontalResourceHeaders
    Friend WithEvents PageHeader As DevExpress.XtraReports.UI.PageHeaderBand
    Friend WithEvents PageFooter As DevExpress.XtraReports.UI.PageFooterBand
    Friend WithEvents SchedulerControlPrintAdapter1 As DevExpress.XtraScheduler.Reporting.SchedulerControlPrintAdapter
    Friend WithEvents CalendarControl1 As DevExpress.XtraScheduler.Reporting.CalendarControl
    Friend WithEvents FormatTimeIntervalInfo1 As DevExpress.XtraScheduler.Reporting.FormatTimeIntervalInfo
    Friend WithEvents WinControlContainer1 As DevExpress.XtraReports.UI.WinControlContainer
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents XrLine3 As DevExpress.XtraReports.UI.XRLine
    Friend WithEvents XrLine2 As DevExpress.XtraReports.UI.XRLine
    Friend WithEvents XrLine1 As DevExpress.XtraReports.UI.XRLine
    Friend WithEvents WinControlContainer2 As DevExpress.XtraReports.UI.WinControlContainer
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDatePrinted As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel1 As DevExpress.XtraReports.UI.XRLabel

    ''' <summary>
    ''' Copies the visible hours and time scale from the work-week view before the detail band is laid out.
    ''' </summary>
    Private Sub RptSchedulerDay_BeforePrint(ByVal sender As System.Object, _
    ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        ' frmMain.SchedulerControl1 must be set up before printing. For example, a work-week view
        ' showing 8:00 to 17:00 makes the cells run 8:00 to 17:00 instead of the designer's 6:00
        ' to 19:00.
        DayViewTimeCells1.VisibleTime.Start = frmMain.SchedulerControl1.Views.WorkWeekView.VisibleTime.Start
        DayViewTimeCells1.VisibleTime.End = frmMain.SchedulerControl1.Views.WorkWeekView.VisibleTime.End

        ' The time scale sets the row count. For example, 6:00 to 19:00 at 30 minutes gives 26
        ' rows.
        DayViewTimeCells1.TimeScale = frmMain.SchedulerControl1.Views.WorkWeekView.TimeScale
    End Sub

    ''' <summary>
    ''' Stamps the print time.
    ''' </summary>
    Private Sub lblDatePrinted_BeforePrint(ByVal sender As System.Object, _
    ByVal e As System.Drawing.Printing.PrintEventArgs) Handles lblDatePrinted.BeforePrint
        ' Joining Now to a string formats it with the current culture's date and time settings.
        lblDatePrinted.Text = "Printed: " & Now
    End Sub
End Class
