// Stand-in for DevExpress XtraScheduler (old API shape): SchedulerStorage with appointment and resource storages
// bound to a data source (DataTable, DataView, BindingSource, list) through field mappings and custom field mappings.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace DevExpress.XtraScheduler
{
    public class AppointmentBaseCollection : Collection<Appointment>
    {
        public void AddRange(IEnumerable<Appointment> items) { foreach (var a in items) Add(a); }
    }

    public class AppointmentCollection : AppointmentBaseCollection
    {
        public static TimeInterval CalcPatternInterval(Appointment pattern)
        {
            var last = OccurrenceCalculator.CreateInstance(pattern.RecurrenceInfo).CalcLastOccurrenceStart(pattern);
            return new TimeInterval(pattern.Start, last == DateTime.MaxValue ? last : last + pattern.Duration);
        }
    }

    public class AppointmentMappingInfo
    {
        public string AppointmentId { get; set; }
        public string Start { get; set; }
        public string End { get; set; }
        public string Subject { get; set; }
        public string Description { get; set; }
        public string Location { get; set; }
        public string Label { get; set; }
        public string Status { get; set; }
        public string ResourceId { get; set; }
        public string AllDay { get; set; }
        public string Type { get; set; }
        public string RecurrenceInfo { get; set; }
        public string ReminderInfo { get; set; }
    }
    public class ResourceMappingInfo
    {
        public string Id { get; set; }
        public string Caption { get; set; }
        public string Color { get; set; }
        public string Image { get; set; }
        public string ParentId { get; set; }
    }

    public class CustomFieldMappingBase
    {
        public CustomFieldMappingBase() { }
        public CustomFieldMappingBase(string name, string member) { Name = name; Member = member; }
        public string Name { get; set; }
        public string Member { get; set; }
        public FieldValueType ValueType { get; set; }
    }
    public enum FieldValueType { None, Integer, String, Boolean, DateTime, Decimal, Object }
    public class AppointmentCustomFieldMapping : CustomFieldMappingBase
    {
        public AppointmentCustomFieldMapping() { }
        public AppointmentCustomFieldMapping(string name, string member) : base(name, member) { }
        public AppointmentCustomFieldMapping(string name, string member, FieldValueType type) : base(name, member) { ValueType = type; }
    }
    public class ResourceCustomFieldMapping : CustomFieldMappingBase
    {
        public ResourceCustomFieldMapping() { }
        public ResourceCustomFieldMapping(string name, string member) : base(name, member) { }
    }
    public class AppointmentCustomFieldMappingCollection : UpdatableCollection<AppointmentCustomFieldMapping> { public void AddRange(AppointmentCustomFieldMapping[] items) => base.AddRange(items); }
    public class ResourceCustomFieldMappingCollection : UpdatableCollection<ResourceCustomFieldMapping> { public void AddRange(ResourceCustomFieldMapping[] items) => base.AddRange(items); }

    // Shared part of both storages: the bound list, reading and writing one mapped member of a list item.
    public abstract class BoundStorage
    {
        object dataSource; string dataMember = "";
        IBindingList watched;
        internal bool Dirty = true, Writing;
        internal SchedulerStorage Storage;
        public object DataSource { get => dataSource; set { dataSource = value; Rebind(); } }
        public string DataMember { get => dataMember; set { dataMember = value ?? ""; Rebind(); } }
        void Rebind()
        {
            if (watched != null) watched.ListChanged -= OnListChanged;
            watched = List as IBindingList;
            if (watched != null) watched.ListChanged += OnListChanged;
            Dirty = true; Storage?.OnChanged();
        }
        void OnListChanged(object s, ListChangedEventArgs e) { if (!Writing) { Dirty = true; Storage?.OnChanged(); } }
        internal IList List => dataSource == null ? null : ListBindingHelper.GetList(dataSource, dataMember) as IList;

        internal static object Read(object item, string member)
        {
            if (item == null || string.IsNullOrEmpty(member)) return null;
            var pd = TypeDescriptor.GetProperties(item).Find(member, true);
            return pd?.GetValue(item);
        }
        internal static void Write(object item, string member, object value)
        {
            if (item == null || string.IsNullOrEmpty(member)) return;
            var pd = TypeDescriptor.GetProperties(item).Find(member, true);
            if (pd == null || pd.IsReadOnly) return;
            if (item is System.Data.DataRowView) { pd.SetValue(item, value ?? DBNull.Value); return; }
            var t = Nullable.GetUnderlyingType(pd.PropertyType) ?? pd.PropertyType;
            if (value == null || value is DBNull) { if (!pd.PropertyType.IsValueType || t != pd.PropertyType) pd.SetValue(item, null); return; }
            pd.SetValue(item, t.IsInstanceOfType(value) ? value : t.IsEnum ? Enum.ToObject(t, value) : Convert.ChangeType(value, t));
        }
        internal static bool Has(string member) => !string.IsNullOrEmpty(member);
        internal static int ToInt(object v) => v == null || v is DBNull ? 0 : Convert.ToInt32(v);
        internal static DateTime ToDate(object v) => v == null || v is DBNull ? DateTime.MinValue : Convert.ToDateTime(v);
        internal static bool ToBool(object v) => v != null && !(v is DBNull) && Convert.ToBoolean(v);
        internal static object Db(object v) => v ?? DBNull.Value;
    }

    public class AppointmentStorage : BoundStorage
    {
        readonly AppointmentCollection items = new AppointmentCollection();
        internal AppointmentStorage(SchedulerStorage storage)
        {
            Storage = storage;
            foreach (var l in new[] { "None:White", "Important:255,194,190", "Business:168,213,255", "Personal:193,244,156", "Vacation:243,228,199", "Must Attend:244,206,147",
                                      "Travel Required:199,244,255", "Needs Preparation:207,219,152", "Birthday:224,207,233", "Anniversary:141,233,223", "Phone Call:255,247,165" })
            {
                var p = l.Split(':'); var c = p[1].Split(',');
                Labels.Add(new AppointmentLabel(c.Length == 3 ? Color.FromArgb(int.Parse(c[0]), int.Parse(c[1]), int.Parse(c[2])) : Color.FromName(c[0]), p[0], p[0]));
            }
            Statuses.Add(new AppointmentStatus(AppointmentStatusType.Free, Color.White, "Free"));
            Statuses.Add(new AppointmentStatus(AppointmentStatusType.Tentative, Color.LightBlue, "Tentative"));
            Statuses.Add(new AppointmentStatus(AppointmentStatusType.Busy, Color.Blue, "Busy"));
            Statuses.Add(new AppointmentStatus(AppointmentStatusType.OutOfOffice, Color.Purple, "Out Of Office"));
        }
        public AppointmentMappingInfo Mappings { get; } = new AppointmentMappingInfo();
        public AppointmentCustomFieldMappingCollection CustomFieldMappings { get; } = new AppointmentCustomFieldMappingCollection();
        public AppointmentLabelCollection Labels { get; } = new AppointmentLabelCollection();
        public AppointmentStatusCollection Statuses { get; } = new AppointmentStatusCollection();
        public AppointmentCollection Items { get { Load(); return items; } }
        public int Count => Items.Count;
        public Appointment this[int index] => Items[index];

        public Appointment CreateAppointment(AppointmentType type) => new Appointment(type);
        public Appointment CreateAppointment(AppointmentType type, DateTime start, DateTime end) => new Appointment(type) { Start = start, End = end };
        public bool IsNewAppointment(Appointment apt) => apt != null && !Items.Contains(apt.Type == AppointmentType.Occurrence ? apt.RecurrencePattern : apt);
        public Appointment GetAppointmentById(object id) => Items.FirstOrDefault(a => Equals(a.Id, id) || a.Id != null && id != null && a.Id.ToString() == id.ToString());

        public int Add(Appointment apt)
        {
            var ce = new PersistentObjectCancelEventArgs(apt);
            Storage.RaiseAppointmentInserting(ce);
            if (ce.Cancel) return -1;
            Load();
            var list = List;
            if (list != null)
            {
                Writing = true;
                try
                {
                    object row = list is IBindingList bl && bl.AllowNew ? bl.AddNew() : null;
                    if (row != null) { WriteTo(apt, row); (row as IEditableObject)?.EndEdit(); (list as ICancelAddNew)?.EndNew(list.IndexOf(row)); apt.SourceObject = row; if (Has(Mappings.AppointmentId)) apt.Id = Read(row, Mappings.AppointmentId); }
                }
                finally { Writing = false; }
            }
            items.Add(apt); apt.Owner = this;
            Storage.RaiseAppointmentsInserted(new PersistentObjectsEventArgs(new[] { apt }));
            Storage.OnChanged();
            return items.Count - 1;
        }
        public void AddRange(Appointment[] apts) { foreach (var a in apts) Add(a); }

        public void Remove(Appointment apt)
        {
            if (apt == null) return;
            if (apt.Type == AppointmentType.Occurrence) apt = apt.RecurrencePattern;
            var ce = new PersistentObjectCancelEventArgs(apt);
            Storage.RaiseAppointmentDeleting(ce);
            if (ce.Cancel) return;
            var list = List;
            if (list != null && apt.SourceObject != null && list.Contains(apt.SourceObject))
            {
                Writing = true;
                try { list.Remove(apt.SourceObject); } finally { Writing = false; }
            }
            items.Remove(apt); apt.Owner = null; apt.SourceObject = null;
            Storage.RaiseAppointmentsDeleted(new PersistentObjectsEventArgs(new[] { apt }));
            Storage.OnChanged();
        }

        internal void OnAppointmentChanged(Appointment apt)
        {
            var ce = new PersistentObjectCancelEventArgs(apt);
            Storage.RaiseAppointmentChanging(ce);
            if (ce.Cancel) { if (apt.SourceObject != null) { apt.Owner = null; ReadFrom(apt, apt.SourceObject); apt.Owner = this; } return; }
            if (apt.SourceObject != null)
            {
                Writing = true;
                try { (apt.SourceObject as IEditableObject)?.BeginEdit(); WriteTo(apt, apt.SourceObject); (apt.SourceObject as IEditableObject)?.EndEdit(); }
                finally { Writing = false; }
            }
            Storage.RaiseAppointmentsChanged(new PersistentObjectsEventArgs(new[] { apt }));
            Storage.OnChanged();
        }

        internal void Load()
        {
            if (!Dirty) return;
            Dirty = false;
            var list = List;
            if (list == null) return;
            foreach (var a in items) a.Owner = null;
            items.Clear();
            foreach (var row in list)
            {
                if (row is System.Data.DataRowView rv && rv.Row.RowState == System.Data.DataRowState.Deleted) continue;
                var type = Has(Mappings.Type) ? (AppointmentType)ToInt(Read(row, Mappings.Type)) : AppointmentType.Normal;
                // In this stub, rows typed as deleted occurrences are dropped and every other
                // non-pattern type, changed occurrences included, loads as a standalone Normal
                // appointment. DevExpress instead keeps deleted and changed occurrences as
                // exceptions attached to their recurrence pattern.
                if (type == AppointmentType.DeletedOccurrence) continue;
                if (type != AppointmentType.Pattern) type = AppointmentType.Normal;
                var apt = new Appointment(type);
                ReadFrom(apt, row);
                items.Add(apt); apt.Owner = this;
            }
        }
        void ReadFrom(Appointment apt, object row)
        {
            var m = Mappings;
            apt.SourceObject = row;
            if (Has(m.AppointmentId)) apt.Id = Read(row, m.AppointmentId);
            var s = ToDate(Read(row, m.Start)); var e = Has(m.End) ? ToDate(Read(row, m.End)) : s;
            apt.Start = s; apt.End = e;
            if (Has(m.Subject)) apt.Subject = Convert.ToString(Read(row, m.Subject) is DBNull ? "" : Read(row, m.Subject));
            if (Has(m.Description)) apt.Description = Read(row, m.Description) is DBNull ? "" : Convert.ToString(Read(row, m.Description));
            if (Has(m.Location)) apt.Location = Read(row, m.Location) is DBNull ? "" : Convert.ToString(Read(row, m.Location));
            if (Has(m.Label)) apt.LabelId = ToInt(Read(row, m.Label));
            if (Has(m.Status)) apt.StatusId = ToInt(Read(row, m.Status));
            if (Has(m.ResourceId)) { var r = Read(row, m.ResourceId); apt.ResourceId = r is DBNull ? null : r; }
            if (Has(m.AllDay)) apt.AllDay = ToBool(Read(row, m.AllDay));
            if (apt.Type == AppointmentType.Pattern && Has(m.RecurrenceInfo))
            {
                try { apt.SetRecurrenceInfo(RecurrenceInfo.FromXml(Convert.ToString(Read(row, m.RecurrenceInfo)))); }
                catch (System.Xml.XmlException) { apt.SetType(AppointmentType.Normal); apt.SetRecurrenceInfo(null); }
            }
            foreach (var cf in CustomFieldMappings) apt.CustomFields[cf.Name] = Read(row, cf.Member);
        }
        void WriteTo(Appointment apt, object row)
        {
            var m = Mappings;
            Write(row, m.Start, apt.Start); Write(row, m.End, apt.End);
            Write(row, m.Subject, apt.Subject); Write(row, m.Description, apt.Description); Write(row, m.Location, apt.Location);
            Write(row, m.Label, apt.LabelId); Write(row, m.Status, apt.StatusId); Write(row, m.ResourceId, Db(apt.ResourceId));
            Write(row, m.AllDay, apt.AllDay); Write(row, m.Type, (int)apt.Type);
            if (Has(m.RecurrenceInfo)) Write(row, m.RecurrenceInfo, apt.RecurrenceInfo == null ? (object)DBNull.Value : apt.RecurrenceInfo.ToXml());
            foreach (var cf in CustomFieldMappings) Write(row, cf.Member, Db(apt.CustomFields[cf.Name]));
        }
    }

    public class ResourceStorage : BoundStorage
    {
        readonly ResourceCollection items = new ResourceCollection();
        internal ResourceStorage(SchedulerStorage storage) { Storage = storage; }
        public ResourceMappingInfo Mappings { get; } = new ResourceMappingInfo();
        public ResourceCustomFieldMappingCollection CustomFieldMappings { get; } = new ResourceCustomFieldMappingCollection();
        public ResourceCollection Items { get { Load(); return items; } }
        public int Count => Items.Count;
        public Resource this[int index] => Items[index];
        public Resource GetResourceById(object id) => Items.FirstOrDefault(r => Equals(r.Id, id) || r.Id != null && id != null && r.Id.ToString() == id.ToString()) ?? Resource.Empty;
        public int Add(Resource r) { Load(); items.Add(r); Storage.OnChanged(); return items.Count - 1; }
        public void Remove(Resource r) { Load(); items.Remove(r); Storage.OnChanged(); }
        public void Clear() { Load(); items.Clear(); Storage.OnChanged(); }

        internal void Load()
        {
            if (!Dirty) return;
            Dirty = false;
            var list = List;
            if (list == null) return;
            items.Clear();
            foreach (var row in list)
            {
                var r = new Resource { SourceObject = row, Id = Read(row, Mappings.Id) };
                r.Caption = Has(Mappings.Caption) ? Convert.ToString(Read(row, Mappings.Caption)) : Convert.ToString(r.Id);
                var c = Has(Mappings.Color) ? Read(row, Mappings.Color) : null;
                if (c is Color col) r.Color = col; else if (c != null && !(c is DBNull)) r.Color = Color.FromArgb(Convert.ToInt32(c));
                if (Has(Mappings.Image) && Read(row, Mappings.Image) is Image img) r.Image = img;
                foreach (var cf in CustomFieldMappings) r.CustomFields[cf.Name] = Read(row, cf.Member);
                items.Add(r);
            }
        }
    }

    [ToolboxItem(true)]
    public class SchedulerStorage : Component, ISupportInitialize
    {
        int updateCount;
        public SchedulerStorage() { Appointments = new AppointmentStorage(this); Resources = new ResourceStorage(this); }
        public SchedulerStorage(IContainer container) : this() { container?.Add(this); }
        public AppointmentStorage Appointments { get; }
        public ResourceStorage Resources { get; }
        /// <summary>
        /// In this stub the flag is only stored and nothing reads it, so no reminders are ever
        /// raised. In DevExpress, enabling it turns on reminder processing and alert events.
        /// </summary>
        public bool EnableReminders { get; set; }
        /// <summary>
        /// Always true in this stub. In DevExpress the value depends on the appointment mappings:
        /// recurrence counts as supported only when the recurrence info and type members are
        /// mapped.
        /// </summary>
        public bool SupportsRecurrence => true;

        public event PersistentObjectCancelEventHandler AppointmentInserting, AppointmentChanging, AppointmentDeleting;
        public event PersistentObjectsEventHandler AppointmentsInserted, AppointmentsChanged, AppointmentsDeleted;
        public event FetchAppointmentsEventHandler FetchAppointments;
        internal event EventHandler Changed;

        public Appointment CreateAppointment(AppointmentType type) => Appointments.CreateAppointment(type);
        public void BeginUpdate() => updateCount++;
        public void EndUpdate() { if (--updateCount <= 0) { updateCount = 0; OnChanged(); } }
        public void RefreshData() { Appointments.Dirty = Resources.Dirty = true; OnChanged(); }
        /// <summary>
        /// Both initialization methods are empty in this stub, so loading is not deferred between
        /// them. Property changes made during designer initialization rebind and raise Changed at
        /// once, unlike DevExpress, which holds updates until EndInit.
        /// </summary>
        public void BeginInit() { }
        public void EndInit() { }

        // Appointments (patterns expanded into their occurrences) that fall into the interval.
        public AppointmentBaseCollection GetAppointments(TimeInterval interval)
        {
            // This stub never raises FetchAppointments here. DevExpress raises that event before
            // returning the appointments for an interval, which lets handlers load data on demand.
            // In this stub, handlers attached to it are not called from this method.
            var result = new AppointmentBaseCollection();
            foreach (var a in Appointments.Items)
            {
                if (a.Type == AppointmentType.Pattern && a.RecurrenceInfo != null)
                    result.AddRange(OccurrenceCalculator.CreateInstance(a.RecurrenceInfo).CalcOccurrences(interval, a));
                else if (interval.IntersectsWith(a.Start, a.End)) result.Add(a);
            }
            return result;
        }
        public AppointmentBaseCollection GetAppointments(DateTime start, DateTime end) => GetAppointments(new TimeInterval(start, end));

        internal void RaiseFetchAppointments(FetchAppointmentsEventArgs e) => FetchAppointments?.Invoke(this, e);
        internal void RaiseAppointmentInserting(PersistentObjectCancelEventArgs e) => AppointmentInserting?.Invoke(this, e);
        internal void RaiseAppointmentChanging(PersistentObjectCancelEventArgs e) => AppointmentChanging?.Invoke(this, e);
        internal void RaiseAppointmentDeleting(PersistentObjectCancelEventArgs e) => AppointmentDeleting?.Invoke(this, e);
        internal void RaiseAppointmentsInserted(PersistentObjectsEventArgs e) => AppointmentsInserted?.Invoke(this, e);
        internal void RaiseAppointmentsChanged(PersistentObjectsEventArgs e) => AppointmentsChanged?.Invoke(this, e);
        internal void RaiseAppointmentsDeleted(PersistentObjectsEventArgs e) => AppointmentsDeleted?.Invoke(this, e);
        internal void OnChanged() { if (updateCount == 0) Changed?.Invoke(this, EventArgs.Empty); }
    }
}
