// Stand-in for DevExpress XtraScheduler (old API shape): scheduler views, their options and the hit-test info types.
using System;
using System.Collections.Generic;
using System.Drawing;
using DevExpress.XtraScheduler.Drawing;

namespace DevExpress.XtraScheduler
{
    public enum SchedulerGroupType { None, Date, Resource }

    public class SchedulerOptionsCustomization
    {
        public UsedAppointmentType AllowAppointmentDrag { get; set; } = UsedAppointmentType.All;
        public UsedAppointmentType AllowAppointmentDragBetweenResources { get; set; } = UsedAppointmentType.All;
        public UsedAppointmentType AllowAppointmentResize { get; set; } = UsedAppointmentType.All;
        public UsedAppointmentType AllowAppointmentCreate { get; set; } = UsedAppointmentType.All;
        public UsedAppointmentType AllowAppointmentEdit { get; set; } = UsedAppointmentType.All;
        public UsedAppointmentType AllowAppointmentDelete { get; set; } = UsedAppointmentType.All;
        public UsedAppointmentType AllowAppointmentCopy { get; set; } = UsedAppointmentType.All;
        public UsedAppointmentType AllowAppointmentMultiSelect { get; set; } = UsedAppointmentType.All;
        public UsedAppointmentType AllowAppointmentConflicts { get; set; } = UsedAppointmentType.All;
        public bool AllowInplaceEditor { get; set; } = true;
        /// <summary>
        /// Custom counts the same as All here, so the action is allowed for every appointment. In
        /// XtraScheduler, Custom leaves the decision to the handler of the matching
        /// AllowAppointment event.
        /// </summary>
        internal static bool Allows(UsedAppointmentType u, Appointment a) =>
            u == UsedAppointmentType.All || u == UsedAppointmentType.Custom || u == UsedAppointmentType.Recurring && a.IsRecurring || u == UsedAppointmentType.NonRecurring && !a.IsRecurring;
    }

    public class SchedulerOptionsView
    {
        public FirstDayOfWeek FirstDayOfWeek { get; set; } = FirstDayOfWeek.System;
        public bool ShowOnlyResourceAppointments { get; set; }
        internal DayOfWeek FirstDay => FirstDayOfWeek == FirstDayOfWeek.System ? System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.FirstDayOfWeek : (DayOfWeek)((int)FirstDayOfWeek - 1);
    }

    public abstract class SchedulerViewBase
    {
        protected SchedulerViewBase(SchedulerControl control) { Control = control; }
        public SchedulerControl Control { get; }
        public SchedulerStorage Storage => Control.Storage;
        public abstract SchedulerViewType Type { get; }
        public string DisplayName { get; set; }
        public bool Enabled { get; set; } = true;
        public int ResourcesPerPage { get; set; }
        public SchedulerGroupType GroupType { get; set; }
        public SchedulerViewInfoBase ViewInfo => new SchedulerViewInfoBase(Control);
        internal abstract int VisibleDays { get; }
        internal virtual DateTime FirstDate(DateTime start) => start.Date;
        internal virtual bool TimeSlots => false;

        public TimeIntervalCollection GetVisibleIntervals()
        {
            var c = new TimeIntervalCollection();
            var d0 = FirstDate(Control.Start);
            for (int i = 0; i < VisibleDays; i++) c.Add(new TimeInterval(d0.AddDays(i), d0.AddDays(i + 1)));
            return c;
        }
        public void SetSelection(TimeInterval interval, Resource resource)
        {
            Control.SelectedInterval = interval;
            Control.SelectedResource = resource ?? Resource.Empty;
            Control.Invalidate();
        }
        internal DateTime WeekStart(DateTime d) { var f = Control.OptionsView.FirstDay; return d.Date.AddDays(-(((int)d.DayOfWeek - (int)f + 7) % 7)); }
    }

    public class DayView : SchedulerViewBase
    {
        public DayView(SchedulerControl control) : base(control) { }
        public override SchedulerViewType Type => SchedulerViewType.Day;
        public TimeOfDayInterval VisibleTime { get; set; } = new TimeOfDayInterval(TimeSpan.Zero, TimeSpan.FromDays(1));
        public TimeOfDayInterval WorkTime { get; set; } = new TimeOfDayInterval(TimeSpan.FromHours(8), TimeSpan.FromHours(17));
        public TimeSpan TimeScale { get; set; } = TimeSpan.FromMinutes(30);
        public int DayCount { get; set; } = 1;
        public bool ShowWorkTimeOnly { get; set; }
        public bool ShowAllDayArea { get; set; } = true;
        internal override bool TimeSlots => true;
        internal TimeOfDayInterval ShownTime => ShowWorkTimeOnly ? WorkTime : VisibleTime;
        internal override int VisibleDays => Math.Max(1, DayCount);
    }

    public class WorkWeekView : DayView
    {
        public WorkWeekView(SchedulerControl control) : base(control) { }
        public override SchedulerViewType Type => SchedulerViewType.WorkWeek;
        public bool ShowFullWeek { get; set; }
        /// <summary>
        /// Without ShowFullWeek, the five days always start on Monday whatever
        /// OptionsView.FirstDayOfWeek says: for a Sunday (DayOfWeek 0), (0 + 6) % 7 = 6 days back.
        /// XtraScheduler instead takes the shown days from its work-days setting.
        /// </summary>
        internal override DateTime FirstDate(DateTime start) => ShowFullWeek ? WeekStart(start) : start.Date.AddDays(-(((int)start.DayOfWeek + 6) % 7));
        internal override int VisibleDays => ShowFullWeek ? 7 : 5;
    }

    public class WeekView : SchedulerViewBase
    {
        public WeekView(SchedulerControl control) : base(control) { }
        public override SchedulerViewType Type => SchedulerViewType.Week;
        internal override DateTime FirstDate(DateTime start) => WeekStart(start);
        internal override int VisibleDays => 7;
    }

    public class MonthView : SchedulerViewBase
    {
        public MonthView(SchedulerControl control) : base(control) { }
        public override SchedulerViewType Type => SchedulerViewType.Month;
        public int WeekCount { get; set; } = 5;
        public bool CompressWeekend { get; set; }
        internal override DateTime FirstDate(DateTime start) => WeekStart(start);
        internal override int VisibleDays => 7 * Math.Max(1, WeekCount);
    }

    public class TimelineView : SchedulerViewBase
    {
        public TimelineView(SchedulerControl control) : base(control) { }
        public override SchedulerViewType Type => SchedulerViewType.Timeline;
        public int IntervalCount { get; set; } = 7;
        internal override int VisibleDays => Math.Max(1, IntervalCount);
    }

    public class SchedulerViewRepository
    {
        internal SchedulerViewRepository(SchedulerControl c) { DayView = new DayView(c); WorkWeekView = new WorkWeekView(c); WeekView = new WeekView(c); MonthView = new MonthView(c); TimelineView = new TimelineView(c); }
        public DayView DayView { get; }
        public WorkWeekView WorkWeekView { get; }
        public WeekView WeekView { get; }
        public MonthView MonthView { get; }
        public TimelineView TimelineView { get; }
        internal SchedulerViewBase this[SchedulerViewType t] => t == SchedulerViewType.Day ? DayView : t == SchedulerViewType.WorkWeek ? WorkWeekView : t == SchedulerViewType.Week ? WeekView : t == SchedulerViewType.Month ? (SchedulerViewBase)MonthView : TimelineView;
    }
}

namespace DevExpress.XtraScheduler.Drawing
{
    public enum SchedulerHitTest { None, AppointmentContent, Cell, AllDayArea, DayHeader, ResourceHeader, Ruler }

    public class SelectableIntervalViewInfo
    {
        public SelectableIntervalViewInfo(TimeInterval interval, Resource resource, Rectangle bounds) { Interval = interval; Resource = resource; Bounds = bounds; }
        public TimeInterval Interval { get; }
        public Resource Resource { get; }
        public Rectangle Bounds { get; }
    }

    public class AppointmentViewInfo : SelectableIntervalViewInfo
    {
        public AppointmentViewInfo(Appointment apt, Resource resource, Rectangle bounds) : base(new TimeInterval(apt.Start, apt.End), resource, bounds) { Appointment = apt; }
        public Appointment Appointment { get; }
    }

    public class SchedulerHitInfo
    {
        public static readonly SchedulerHitInfo None = new SchedulerHitInfo(null, SchedulerHitTest.None);
        public SchedulerHitInfo(SelectableIntervalViewInfo viewInfo, SchedulerHitTest hitTest) { ViewInfo = viewInfo; HitTest = hitTest; }
        public SelectableIntervalViewInfo ViewInfo { get; }
        public SchedulerHitTest HitTest { get; }
    }

    public class SchedulerViewInfoBase
    {
        readonly SchedulerControl control;
        internal SchedulerViewInfoBase(SchedulerControl control) { this.control = control; }
        // With layoutOnly the cell under the point is returned even where an appointment covers it.
        public SchedulerHitInfo CalcHitInfo(Point pt, bool layoutOnly)
        {
            var l = control.Layout;
            if (!layoutOnly)
                for (int i = l.Appointments.Count - 1; i >= 0; i--)
                    if (l.Appointments[i].Bounds.Contains(pt))
                        return new SchedulerHitInfo(l.Appointments[i], SchedulerHitTest.AppointmentContent);
            // Only appointments and time cells are hit here. Points on the all-day area, day or
            // resource headers or the ruler give None, while XtraScheduler reports those areas
            // with their own SchedulerHitTest values.
            foreach (var c in l.Cells) if (c.Bounds.Contains(pt)) return new SchedulerHitInfo(c, SchedulerHitTest.Cell);
            return SchedulerHitInfo.None;
        }
    }

    internal class SchedulerLayout
    {
        public readonly List<SelectableIntervalViewInfo> Cells = new List<SelectableIntervalViewInfo>();
        public readonly List<AppointmentViewInfo> Appointments = new List<AppointmentViewInfo>();
    }
}
