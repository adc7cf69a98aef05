// Stand-in for DevExpress XtraScheduler (old API shape): basic types, enums and event args used by Platinum.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Drawing;
using System.Windows.Forms;

namespace DevExpress.XtraScheduler
{
    public enum AppointmentType { Normal, Pattern, Occurrence, ChangedOccurrence, DeletedOccurrence }
    public enum AppointmentStatusType { Free, Tentative, Busy, OutOfOffice, WorkingElsewhere, Custom }
    public enum RecurrenceType { Daily, Weekly, Monthly, Yearly, Minutely, Hourly }
    public enum RecurrenceRange { NoEndDate, OccurrenceCount, EndByDate }
    [Flags] public enum WeekDays { Sunday = 1, Monday = 2, Tuesday = 4, Wednesday = 8, Thursday = 16, Friday = 32, Saturday = 64, WeekendDays = 65, WorkDays = 62, EveryDay = 127 }
    public enum WeekOfMonth { None, First, Second, Third, Fourth, Last }
    public enum SchedulerViewType { Day, Week, Month, Timeline, WorkWeek }
    public enum UsedAppointmentType { None, Recurring, NonRecurring, All, Custom }
    public enum FirstDayOfWeek { System, Sunday, Monday, Tuesday, Wednesday, Thursday, Friday, Saturday }
    public enum SchedulerMenuItemId
    {
        Custom, DefaultMenu, AppointmentMenu, RulerMenu, AppointmentDragMenu, NewAppointment, NewAllDayEvent,
        NewRecurringAppointment, NewRecurringEvent, OpenAppointment, DeleteAppointment, GotoToday, GotoDate,
        SwitchToDayView, SwitchToGroupByNone, CustomizeTimeRuler, LabelSubMenu, StatusSubMenu,
        AppointmentDragMove, AppointmentDragCopy, AppointmentDragCancel
    }

    public class TimeInterval
    {
        public TimeInterval() : this(DateTime.Today, DateTime.Today) { }
        public TimeInterval(DateTime start, DateTime end) { Start = start; End = end < start ? start : end; }
        public TimeInterval(DateTime start, TimeSpan duration) : this(start, start + duration) { }
        public DateTime Start { get; set; }
        public DateTime End { get; set; }
        public TimeSpan Duration => End - Start;
        public bool IntersectsWith(DateTime s, DateTime e) => s < End && e > Start || s == e && s >= Start && s < End;
        public override string ToString() => Start + " - " + End;
    }

    public class TimeIntervalCollection : Collection<TimeInterval>
    {
        public DateTime Start => Count == 0 ? DateTime.MinValue : this[0].Start;
        public DateTime End => Count == 0 ? DateTime.MinValue : this[Count - 1].End;
    }

    public class TimeOfDayInterval
    {
        public TimeOfDayInterval() : this(TimeSpan.Zero, TimeSpan.FromDays(1)) { }
        public TimeOfDayInterval(TimeSpan start, TimeSpan end) { Start = start; End = end; }
        public TimeSpan Start { get; set; }
        public TimeSpan End { get; set; }
    }

    public class AppointmentLabel
    {
        public AppointmentLabel() { }
        public AppointmentLabel(Color color, string displayName, string menuCaption) { Color = color; DisplayName = displayName; MenuCaption = menuCaption; }
        public AppointmentLabel(Color color, string displayName) : this(color, displayName, displayName) { }
        public Color Color { get; set; }
        public string DisplayName { get; set; }
        public string MenuCaption { get; set; }
        public override string ToString() => DisplayName;
    }

    public class AppointmentStatus
    {
        public AppointmentStatus() { }
        public AppointmentStatus(AppointmentStatusType type, Color color, string displayName) : this(type, color, displayName, displayName) { }
        public AppointmentStatus(AppointmentStatusType type, Color color, string displayName, string menuCaption) { Type = type; Color = color; DisplayName = displayName; MenuCaption = menuCaption; }
        public AppointmentStatusType Type { get; set; }
        public Color Color { get; set; }
        public string DisplayName { get; set; }
        public string MenuCaption { get; set; }
        public override string ToString() => DisplayName;
    }

    public class UpdatableCollection<T> : Collection<T>
    {
        /// <summary>
        /// BeginUpdate and EndUpdate do nothing in this stub, and the collection raises no change
        /// notifications at all, unlike DevExpress collections, which hold back their change
        /// notifications between BeginUpdate and EndUpdate.
        /// </summary>
        public void BeginUpdate() { }
        public void EndUpdate() { }
        public void AddRange(IEnumerable<T> items) { foreach (var i in items) Add(i); }
    }
    public class AppointmentLabelCollection : UpdatableCollection<AppointmentLabel> { }
    public class AppointmentStatusCollection : UpdatableCollection<AppointmentStatus> { }

    public class CustomFieldCollection
    {
        readonly Dictionary<string, object> values = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);
        public object this[string name]
        {
            get { return values.TryGetValue(name, out var v) ? v : null; }
            set { values[name] = value; }
        }
        public int Count => values.Count;
        public IEnumerable<string> Names => values.Keys;
        internal void CopyFrom(CustomFieldCollection other) { values.Clear(); foreach (var kv in other.values) values[kv.Key] = kv.Value; }
    }

    public class Resource
    {
        public static readonly Resource Empty = new Resource { Caption = "" };
        public Resource() { }
        public Resource(object id, string caption) { Id = id; Caption = caption; }
        public object Id { get; set; }
        public string Caption { get; set; }
        public Color Color { get; set; }
        public Image Image { get; set; }
        public bool Visible { get; set; } = true;
        public CustomFieldCollection CustomFields { get; } = new CustomFieldCollection();
        internal object SourceObject;
        /// <summary>
        /// The storage argument is ignored in this stub, and the result is only what was stored in
        /// SourceObject, whereas DevExpress looks up the bound data-source object for the resource
        /// through the storage.
        /// </summary>
        public object GetSourceObject(SchedulerStorage storage) => SourceObject;
        public override string ToString() => Caption ?? Convert.ToString(Id);
    }
    public class ResourceCollection : UpdatableCollection<Resource> { }
    public class ResourceBaseCollection : ResourceCollection { }

    public class WorkDaysCollection : UpdatableCollection<WeekDays>
    {
        public bool IsWorkDay(DateTime d) { foreach (var w in this) if ((w & RecurrenceInfo.ToWeekDay(d.DayOfWeek)) != 0) return true; return false; }
    }

    public class PersistentObjectEventArgs : EventArgs
    {
        public PersistentObjectEventArgs(object obj) { Object = obj; }
        public object Object { get; }
    }
    public class PersistentObjectCancelEventArgs : PersistentObjectEventArgs
    {
        public PersistentObjectCancelEventArgs(object obj) : base(obj) { }
        public bool Cancel { get; set; }
    }
    public class PersistentObjectsEventArgs : EventArgs
    {
        public PersistentObjectsEventArgs(System.Collections.IList objects) { Objects = objects; }
        public System.Collections.IList Objects { get; }
    }
    public class FetchAppointmentsEventArgs : EventArgs
    {
        public FetchAppointmentsEventArgs(TimeInterval interval) { Interval = interval; }
        public TimeInterval Interval { get; }
        public bool ForceReloadAppointments { get; set; }
    }
    public class AppointmentFormEventArgs : EventArgs
    {
        public AppointmentFormEventArgs(Appointment apt) { Appointment = apt; }
        public Appointment Appointment { get; }
        public bool Handled { get; set; }
        public DialogResult DialogResult { get; set; }
        public bool OpenRecurrenceForm { get; set; }
        public bool ReadOnly { get; set; }
    }
    public class AppointmentDragEventArgs : EventArgs
    {
        public AppointmentDragEventArgs(Appointment source, Appointment edited, Resource hitResource) { SourceAppointment = source; EditedAppointment = edited; HitResource = hitResource; }
        public Appointment SourceAppointment { get; }
        public Appointment EditedAppointment { get; }
        public Resource HitResource { get; }
        public bool Allow { get; set; } = true;
        public bool Handled { get; set; }
    }
    public class AppointmentResizeEventArgs : EventArgs
    {
        public AppointmentResizeEventArgs(Appointment source, Appointment edited) { SourceAppointment = source; EditedAppointment = edited; }
        public Appointment SourceAppointment { get; }
        public Appointment EditedAppointment { get; }
        public bool Allow { get; set; } = true;
        public bool Handled { get; set; }
    }
    public class SchedulerPopupMenu : ContextMenuStrip
    {
        public SchedulerPopupMenu(SchedulerMenuItemId id) { Id = id; }
        public SchedulerMenuItemId Id { get; }
        public void RemoveMenuItem(SchedulerMenuItemId id)
        {
            for (int i = Items.Count - 1; i >= 0; i--) if (Items[i].Tag is SchedulerMenuItemId m && m == id) Items.RemoveAt(i);
        }
    }
    public class PopupMenuShowingEventArgs : EventArgs
    {
        public PopupMenuShowingEventArgs(SchedulerPopupMenu menu) { Menu = menu; }
        public SchedulerPopupMenu Menu { get; }
    }
    public delegate void PersistentObjectCancelEventHandler(object sender, PersistentObjectCancelEventArgs e);
    public delegate void PersistentObjectsEventHandler(object sender, PersistentObjectsEventArgs e);
    public delegate void FetchAppointmentsEventHandler(object sender, FetchAppointmentsEventArgs e);
    public delegate void AppointmentFormEventHandler(object sender, AppointmentFormEventArgs e);
    public delegate void AppointmentDragEventHandler(object sender, AppointmentDragEventArgs e);
    public delegate void AppointmentResizeEventHandler(object sender, AppointmentResizeEventArgs e);
    public delegate void PopupMenuShowingEventHandler(object sender, PopupMenuShowingEventArgs e);
}

namespace DevExpress.XtraScheduler.Native
{
    public static class DateTimeHelper
    {
        public static readonly TimeSpan DaySpan = TimeSpan.FromDays(1);
        public static readonly TimeSpan WeekSpan = TimeSpan.FromDays(7);
    }
}
