// Stand-in for DevExpress XtraScheduler.Reporting (old API shape): scheduler reports, print adapter, report views and
// print controls. The renderer is plain: CreateDocument lists the appointments of the adapter's scheduler per day and resource.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Printing;
using System.Linq;
using DevExpress.Utils;
using DevExpress.XtraReports.UI;

namespace DevExpress.XtraScheduler.Reporting
{
    public abstract class SchedulerPrintAdapter : Component, ISupportInitialize
    {
        public TimeInterval TimeInterval { get; set; }
        public abstract SchedulerStorage Storage { get; }
        internal abstract TimeInterval VisibleInterval { get; }
        internal virtual IEnumerable<Resource> VisibleResources => Storage == null ? Enumerable.Empty<Resource>() : Storage.Resources.Items.Where(r => r.Visible);
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class SchedulerControlPrintAdapter : SchedulerPrintAdapter
    {
        public SchedulerControlPrintAdapter() { }
        public SchedulerControlPrintAdapter(SchedulerControl control) { SchedulerControl = control; }
        public SchedulerControl SchedulerControl { get; set; }
        public override SchedulerStorage Storage => SchedulerControl?.Storage;
        internal override TimeInterval VisibleInterval
        {
            get
            {
                if (TimeInterval != null) return TimeInterval;
                if (SchedulerControl == null) return new TimeInterval(DateTime.Today, DateTime.Today.AddDays(1));
                var v = SchedulerControl.ActiveView.GetVisibleIntervals();
                return new TimeInterval(v.Start, v.End);
            }
        }
    }

    public class SchedulerStoragePrintAdapter : SchedulerPrintAdapter
    {
        SchedulerStorage storage;
        public SchedulerStoragePrintAdapter() { }
        public SchedulerStoragePrintAdapter(SchedulerStorage storage) { this.storage = storage; }
        public SchedulerStorage SchedulerStorage { get => storage; set => storage = value; }
        public override SchedulerStorage Storage => storage;
        internal override TimeInterval VisibleInterval => TimeInterval ?? new TimeInterval(DateTime.Today, DateTime.Today.AddDays(7));
    }

    public class ReportViewAppearance
    {
        public AppearanceObject ResourceHeaderCaption { get; } = new AppearanceObject();
        public AppearanceObject HeaderCaption { get; } = new AppearanceObject();
        public AppearanceObject Appointment { get; } = new AppearanceObject();
    }

    public abstract class ReportViewBase : Component, ISupportInitialize
    {
        public ReportViewAppearance Appearance { get; } = new ReportViewAppearance();
        public int VisibleResourceCount { get; set; } = 1;
        public SchedulerGroupType GroupType { get; set; } = SchedulerGroupType.Resource;
        public void BeginInit() { }
        public void EndInit() { }
    }
    public class ReportDayView : ReportViewBase { public int VisibleDayCount { get; set; } = 1; }
    public class ReportWeekView : ReportViewBase { }
    public class ReportMonthView : ReportViewBase { public int VisibleWeekCount { get; set; } = 5; }
    public class ReportTimelineView : ReportViewBase { }

    public class ReportViewCollection : Collection<ReportViewBase>
    {
        public void AddRange(ReportViewBase[] views) { foreach (var v in views) Add(v); }
    }

    public abstract class ReportRelatedControlBase : XRControl
    {
        public ReportViewBase View { get; set; }
    }
    public abstract class HorizontalHeadersControlBase : ReportRelatedControlBase { }
    public class HorizontalResourceHeaders : HorizontalHeadersControlBase { }
    public class HorizontalDateHeaders : HorizontalHeadersControlBase { }
    public abstract class TimeCellsControlBase : ReportRelatedControlBase
    {
        public HorizontalHeadersControlBase HorizontalHeaders { get; set; }
    }
    public class DayViewTimeCells : TimeCellsControlBase
    {
        public TimeOfDayInterval VisibleTime { get; set; } = new TimeOfDayInterval();
        public TimeSpan TimeScale { get; set; } = TimeSpan.FromMinutes(30);
    }
    public class HorizontalWeek : TimeCellsControlBase { }
    public class DayViewTimeRuler : ReportRelatedControlBase { public TimeCellsControlBase TimeCells { get; set; } }
    public class CalendarControl : ReportRelatedControlBase { public TimeCellsControlBase TimeCells { get; set; } }
    public class ResourceInfo : ReportRelatedControlBase { public TimeCellsControlBase TimeCells { get; set; } }

    public class FormatTimeIntervalInfo : XRControl
    {
        public TimeCellsControlBase TimeCells { get; set; }
        public bool AutoFormat { get; set; } = true;
        public string FormatString { get; set; } = "";
        protected override string PrintedText()
        {
            var i = (Report as XtraSchedulerReport)?.SchedulerAdapter?.VisibleInterval;
            if (i == null) return null;
            var f = AutoFormat || string.IsNullOrEmpty(FormatString) ? "D" : FormatString;
            var last = i.End > i.Start ? i.End.AddTicks(-1) : i.End;
            return i.Start.Date == last.Date ? i.Start.ToString(f) : i.Start.ToString(f) + " - " + last.ToString(f);
        }
    }

    public class XtraSchedulerReport : XtraReport
    {
        public SchedulerPrintAdapter SchedulerAdapter { get; set; }
        public ReportViewCollection Views { get; } = new ReportViewCollection();

        // The detail band prints its controls, then the appointments of the adapter's interval, day by day and resource by resource.
        internal override void RenderDetail(DetailBand band)
        {
            base.RenderDetail(band);
            var storage = SchedulerAdapter?.Storage;
            if (storage == null) return;
            var interval = SchedulerAdapter.VisibleInterval;
            // Of the report's own controls, only a DayViewTimeCells is read, and only its
            // VisibleTime, to cut each day. The views, headers, time scale and appearances take no
            // part, whereas the real report draws the schedule through those controls.
            var dayCells = band.Controls.OfType<DayViewTimeCells>().FirstOrDefault();
            var resources = SchedulerAdapter.VisibleResources.ToList();
            if (resources.Count == 0) resources.Add(Resource.Empty);
            for (var d = interval.Start.Date; d < interval.End; d = d.AddDays(1))
            {
                var from = dayCells == null ? d : d + dayCells.VisibleTime.Start; var to = dayCells == null ? d.AddDays(1) : d + dayCells.VisibleTime.End;
                var apts = storage.GetAppointments(new TimeInterval(from, to)).OrderBy(a => a.Start).ToList();
                if (apts.Count == 0) continue;
                Lines.Add(d.ToString("D"));
                foreach (var r in resources)
                    foreach (var a in apts.Where(a => r == Resource.Empty || Equals(a.ResourceId, r.Id) || a.ResourceId != null && r.Id != null && a.ResourceId.ToString() == r.Id.ToString()))
                        Lines.Add("  " + a.Start.ToString("t") + " - " + a.End.ToString("t") + (r == Resource.Empty ? "" : "  [" + r.Caption + "]") + "  " + a.Subject);
            }
        }
    }
}
