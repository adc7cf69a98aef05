Imports DevExpress.XtraScheduler

''' <summary>
''' A printable weekly appointment report built on the DevExpress scheduler reporting layer. The
''' designer sets up one ReportDayView showing seven days and one DayViewTimeCells grid. The time
''' ruler, date headers, caption, resource title and mini calendar all read from that grid.
''' Appointment data reaches the view through the print adapter assigned as SchedulerAdapter. On
''' every print, the BeforePrint handler overwrites the hour range, time scale and printed stamp.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class RptSchedulerWeek
    Inherits DevExpress.XtraScheduler.Reporting.XtraSchedulerReport

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components is only set when the designer registers non-visual components, so it may be
        ' Nothing. It is disposed only on an explicit Dispose, not during finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call always runs, so the report's own bands and controls are released even when
        ' components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Designer
    'It can be modified using the Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim TimeOfDayInterval1 As DevExpress.XtraScheduler.TimeOfDayInterval = New DevExpress.XtraScheduler.TimeOfDayInterval()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.XrLabel1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.lblDatePrinted = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLine3 = New DevExpress.XtraReports.UI.XRLine()
        Me.FormatTimeIntervalInfo1 = New DevExpress.XtraScheduler.Reporting.FormatTimeIntervalInfo()
        Me.DayViewTimeCells1 = New DevExpress.XtraScheduler.Reporting.DayViewTimeCells()
        Me.HorizontalDateHeaders1 = New DevExpress.XtraScheduler.Reporting.HorizontalDateHeaders()
        Me.ReportDayView1 = New DevExpress.XtraScheduler.Reporting.ReportDayView()
        Me.WinControlContainer2 = New DevExpress.XtraReports.UI.WinControlContainer()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.XrLine2 = New DevExpress.XtraReports.UI.XRLine()
        Me.XrLine1 = New DevExpress.XtraReports.UI.XRLine()
        Me.CalendarControl1 = New DevExpress.XtraScheduler.Reporting.CalendarControl()
        Me.ResourceInfo1 = New DevExpress.XtraScheduler.Reporting.ResourceInfo()
        Me.DayViewTimeRuler1 = New DevExpress.XtraScheduler.Reporting.DayViewTimeRuler()
        Me.WinControlContainer1 = New DevExpress.XtraReports.UI.WinControlContainer()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.SchedulerControlPrintAdapter1 = New DevExpress.XtraScheduler.Reporting.SchedulerControlPrintAdapter()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        CType(Me.ReportDayView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SchedulerControlPrintAdapter1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel1, Me.lblDatePrinted, Me.XrLine3, Me.FormatTimeIntervalInfo1, Me.WinControlContainer2, Me.XrLine2, Me.XrLine1, Me.CalendarControl1, Me.ResourceInfo1, Me.DayViewTimeRuler1, Me.HorizontalDateHeaders1, Me.DayViewTimeCells1, Me.WinControlContainer1})
        Me.Detail.HeightF = 1053.0!
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel1
        '
        Me.XrLabel1.LocationFloat = New DevExpress.Utils.PointFloat(8.958323!, 994.0!)
        Me.XrLabel1.Name = "XrLabel1"
        Me.XrLabel1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel1.SizeF = New System.Drawing.SizeF(340.6249!, 19.99995!)
        Me.XrLabel1.Text = "Location"
        '
        'lblDatePrinted
        '
        Me.lblDatePrinted.LocationFloat = New DevExpress.Utils.PointFloat(8.958323!, 1014.0!)
        Me.lblDatePrinted.Name = "lblDatePrinted"
        Me.lblDatePrinted.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.lblDatePrinted.SizeF = New System.Drawing.SizeF(340.625!, 19.99995!)
        Me.lblDatePrinted.Text = "Date Printed"
        '
        'XrLine3
        '
        Me.XrLine3.LocationFloat = New DevExpress.Utils.PointFloat(8.958323!, 133.25!)
        Me.XrLine3.Name = "XrLine3"
        Me.XrLine3.SizeF = New System.Drawing.SizeF(565.0!, 2.083328!)
        '
        'FormatTimeIntervalInfo1
        '
        Me.FormatTimeIntervalInfo1.AutoFormat = False
        Me.FormatTimeIntervalInfo1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormatTimeIntervalInfo1.FormatString = "dddd, d MMMM yyyy"
        Me.FormatTimeIntervalInfo1.LocationFloat = New DevExpress.Utils.PointFloat(350.0!, 0.0!)
        Me.FormatTimeIntervalInfo1.Name = "FormatTimeIntervalInfo1"
        Me.FormatTimeIntervalInfo1.SizeF = New System.Drawing.SizeF(239.5833!, 38.54167!)
        Me.FormatTimeIntervalInfo1.TimeCells = Me.DayViewTimeCells1
        '
        'DayViewTimeCells1
        '
        Me.DayViewTimeCells1.HorizontalHeaders = Me.HorizontalDateHeaders1
        Me.DayViewTimeCells1.LocationFloat = New DevExpress.Utils.PointFloat(60.41667!, 176.0!)
        Me.DayViewTimeCells1.Name = "DayViewTimeCells1"
        Me.DayViewTimeCells1.SizeF = New System.Drawing.SizeF(679.5833!, 810.5419!)
        Me.DayViewTimeCells1.TimeScale = System.TimeSpan.Parse("00:30:00")
        Me.DayViewTimeCells1.View = Me.ReportDayView1
        TimeOfDayInterval1.End = System.TimeSpan.Parse("23:59:59.9999999")
        TimeOfDayInterval1.Start = System.TimeSpan.Parse("00:00:00")
        Me.DayViewTimeCells1.VisibleTime = TimeOfDayInterval1
        '
        'HorizontalDateHeaders1
        '
        Me.HorizontalDateHeaders1.LocationFloat = New DevExpress.Utils.PointFloat(60.41667!, 150.0!)
        Me.HorizontalDateHeaders1.Name = "HorizontalDateHeaders1"
        Me.HorizontalDateHeaders1.SizeF = New System.Drawing.SizeF(679.5833!, 26.0!)
        Me.HorizontalDateHeaders1.View = Me.ReportDayView1
        '
        'ReportDayView1
        '
        Me.ReportDayView1.VisibleDayCount = 7
        '
        'WinControlContainer2
        '
        Me.WinControlContainer2.LocationFloat = New DevExpress.Utils.PointFloat(8.958323!, 72.45833!)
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
        Me.LabelControl2.Text = "Week"
        '
        'XrLine2
        '
        Me.XrLine2.LocationFloat = New DevExpress.Utils.PointFloat(8.958323!, 111.375!)
        Me.XrLine2.Name = "XrLine2"
        Me.XrLine2.SizeF = New System.Drawing.SizeF(565.0!, 2.083336!)
        '
        'XrLine1
        '
        Me.XrLine1.LocationFloat = New DevExpress.Utils.PointFloat(48.9583!, 87.37501!)
        Me.XrLine1.Name = "XrLine1"
        Me.XrLine1.SizeF = New System.Drawing.SizeF(525.0!, 2.083328!)
        '
        'CalendarControl1
        '
        Me.CalendarControl1.LocationFloat = New DevExpress.Utils.PointFloat(590.0!, 0.0!)
        Me.CalendarControl1.Name = "CalendarControl1"
        Me.CalendarControl1.SizeF = New System.Drawing.SizeF(150.0!, 150.0!)
        Me.CalendarControl1.TimeCells = Me.DayViewTimeCells1
        Me.CalendarControl1.View = Me.ReportDayView1
        '
        'ResourceInfo1
        '
        Me.ResourceInfo1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResourceInfo1.LocationFloat = New DevExpress.Utils.PointFloat(10.00001!, 0.0!)
        Me.ResourceInfo1.Name = "ResourceInfo1"
        Me.ResourceInfo1.SizeF = New System.Drawing.SizeF(341.0417!, 38.54167!)
        Me.ResourceInfo1.TimeCells = Me.DayViewTimeCells1
        '
        'DayViewTimeRuler1
        '
        Me.DayViewTimeRuler1.LocationFloat = New DevExpress.Utils.PointFloat(10.00001!, 176.0!)
        Me.DayViewTimeRuler1.Name = "DayViewTimeRuler1"
        Me.DayViewTimeRuler1.SizeF = New System.Drawing.SizeF(50.0!, 810.5417!)
        Me.DayViewTimeRuler1.TimeCells = Me.DayViewTimeCells1
        Me.DayViewTimeRuler1.View = Me.ReportDayView1
        '
        'WinControlContainer1
        '
        Me.WinControlContainer1.LocationFloat = New DevExpress.Utils.PointFloat(574.0!, 994.0!)
        Me.WinControlContainer1.Name = "WinControlContainer1"
        Me.WinControlContainer1.SizeF = New System.Drawing.SizeF(166.0!, 20.0!)
        Me.WinControlContainer1.WinControl = Me.LabelControl1
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Arial Black", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(159, 19)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Weekly Appointments"
        '
        'BottomMargin
        '
        Me.BottomMargin.HeightF = 27.2082!
        Me.BottomMargin.Name = "BottomMargin"
        '
        'TopMargin
        '
        Me.TopMargin.HeightF = 32.29167!
        Me.TopMargin.Name = "TopMargin"
        '
        'RptSchedulerWeek
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.BottomMargin, Me.TopMargin})
        Me.Margins = New System.Drawing.Printing.Margins(50, 50, 32, 27)
        Me.SchedulerAdapter = Me.SchedulerControlPrintAdapter1
        Me.Version = "9.3"
        Me.Views.AddRange(New DevExpress.XtraScheduler.Reporting.ReportViewBase() {Me.ReportDayView1})
        CType(Me.ReportDayView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SchedulerControlPrintAdapter1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    ''' <summary>
    ''' The report draws its appointments and resources only through this adapter, because it is the
    ''' value assigned to SchedulerAdapter.
    ''' </summary>
    Friend WithEvents SchedulerControlPrintAdapter1 As DevExpress.XtraScheduler.Reporting.SchedulerControlPrintAdapter
    Friend WithEvents WinControlContainer1 As DevExpress.XtraReports.UI.WinControlContainer
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' This is the only entry in Views, and its VisibleDayCount of 7 is what makes the report span
    ''' a week.
    ''' </summary>
    Friend WithEvents ReportDayView1 As DevExpress.XtraScheduler.Reporting.ReportDayView
    Friend WithEvents DayViewTimeRuler1 As DevExpress.XtraScheduler.Reporting.DayViewTimeRuler
    ''' <summary>
    ''' The ruler, caption, resource title and calendar all take their TimeCells from this grid, so
    ''' replacing it means rewiring each of them.
    ''' </summary>
    Friend WithEvents DayViewTimeCells1 As DevExpress.XtraScheduler.Reporting.DayViewTimeCells
    Friend WithEvents HorizontalDateHeaders1 As DevExpress.XtraScheduler.Reporting.HorizontalDateHeaders
    Friend WithEvents ResourceInfo1 As DevExpress.XtraScheduler.Reporting.ResourceInfo
    Friend WithEvents XrLine2 As DevExpress.XtraReports.UI.XRLine
    Friend WithEvents XrLine1 As DevExpress.XtraReports.UI.XRLine
    Friend WithEvents CalendarControl1 As DevExpress.XtraScheduler.Reporting.CalendarControl
    Friend WithEvents FormatTimeIntervalInfo1 As DevExpress.XtraScheduler.Reporting.FormatTimeIntervalInfo
    Friend WithEvents WinControlContainer2 As DevExpress.XtraReports.UI.WinControlContainer
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents XrLine3 As DevExpress.XtraReports.UI.XRLine
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents XrLabel1 As DevExpress.XtraReports.UI.XRLabel
    ''' <summary>
    ''' The designer text is only a placeholder, since BeforePrint replaces it with the print time
    ''' on every run.
    ''' </summary>
    Friend WithEvents lblDatePrinted As DevExpress.XtraReports.UI.XRLabel

    ''' <summary>
    ''' Runs before each print or preview, so the stamp and the hour range are refreshed every time
    ''' the report is printed, not once at construction.
    ''' </summary>
    Private Sub XtraSchedulerReport1_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        ' Now() is turned into text with the current culture's date and time format.
        CType(Me.lblDatePrinted, DevExpress.XtraReports.UI.XRLabel).Text = "Date Printed: " & Now()

        ' The report shows seven days but takes its hours from the screen's WorkWeekView,
        ' replacing the designer's full-day 00:00 to 23:59:59.9999999 range. Only the hours are
        ' copied, not the days.
        Me.DayViewTimeCells1.VisibleTime.Start = frmMain.SchedulerControl1.WorkWeekView.VisibleTime.Start
        Me.DayViewTimeCells1.VisibleTime.End = frmMain.SchedulerControl1.WorkWeekView.VisibleTime.End

        ' Copying the scale keeps the printed rows the same height in time as the screen,
        ' replacing the designer's 30 minutes.
        Me.DayViewTimeCells1.TimeScale = frmMain.SchedulerControl1.WorkWeekView.TimeScale

    End Sub
End Class
