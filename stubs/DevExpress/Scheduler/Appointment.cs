// Stand-in for DevExpress XtraScheduler (old API shape): Appointment, RecurrenceInfo and occurrence expansion.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Xml;

namespace DevExpress.XtraScheduler
{
    public class Appointment
    {
        DateTime start = DateTime.Today, end = DateTime.Today.AddMinutes(30);
        string subject = "", description = "", location = "";
        int labelId, statusId, updateCount;
        object resourceId = Resource.Empty.Id;
        bool allDay;
        RecurrenceInfo recurrenceInfo;
        internal AppointmentStorage Owner;
        internal object SourceObject;

        public Appointment() : this(AppointmentType.Normal) { }
        public Appointment(AppointmentType type) { Type = type; if (type == AppointmentType.Pattern) recurrenceInfo = new RecurrenceInfo(start); }
        public Appointment(DateTime start, DateTime end, string subject = "") : this() { this.start = start; this.end = end; this.subject = subject ?? ""; }

        public object Id { get; set; }
        public AppointmentType Type { get; internal set; }
        public DateTime Start { get => start; set { var d = Duration; start = value; end = value + d; Changed(); } }
        public DateTime End { get => end; set { end = value < start ? start : value; Changed(); } }
        public TimeSpan Duration { get => end - start; set { end = start + value; Changed(); } }
        public string Subject { get => subject; set { subject = value ?? ""; Changed(); } }
        public string Description { get => description; set { description = value ?? ""; Changed(); } }
        public string Location { get => location; set { location = value ?? ""; Changed(); } }
        public int LabelId { get => labelId; set { labelId = value; Changed(); } }
        public int StatusId { get => statusId; set { statusId = value; Changed(); } }
        public object ResourceId { get => resourceId; set { resourceId = value; Changed(); } }
        public bool AllDay { get => allDay; set { allDay = value; Changed(); } }
        public CustomFieldCollection CustomFields { get; } = new CustomFieldCollection();
        public RecurrenceInfo RecurrenceInfo => recurrenceInfo;
        public Appointment RecurrencePattern { get; internal set; }
        public int RecurrenceIndex { get; internal set; } = -1;
        public bool IsRecurring => Type != AppointmentType.Normal;
        public bool IsBase => Type == AppointmentType.Normal || Type == AppointmentType.Pattern;

        /// <summary>
        /// The storage argument is ignored: the object comes from SourceObject, or from the
        /// pattern's for an occurrence, unlike the real class, which resolves it through the given
        /// storage.
        /// </summary>
        public object GetSourceObject(SchedulerStorage storage) => SourceObject ?? RecurrencePattern?.SourceObject;

        public void BeginUpdate() => updateCount++;
        public void CancelUpdate() => updateCount--;
        public void EndUpdate() { if (--updateCount <= 0) { updateCount = 0; Changed(); } }
        void Changed() { if (updateCount == 0) Owner?.OnAppointmentChanged(this); }
        internal void SetRecurrenceInfo(RecurrenceInfo info) { recurrenceInfo = info; }
        internal void SetType(AppointmentType type) { Type = type; if (type == AppointmentType.Pattern && recurrenceInfo == null) recurrenceInfo = new RecurrenceInfo(start); }

        public Appointment Copy()
        {
            var a = new Appointment(Type);
            a.Assign(this);
            a.Id = Id; a.SourceObject = SourceObject; a.RecurrencePattern = RecurrencePattern; a.RecurrenceIndex = RecurrenceIndex;
            return a;
        }
        internal void Assign(Appointment src)
        {
            start = src.start; end = src.end; subject = src.subject; description = src.description; location = src.location;
            labelId = src.labelId; statusId = src.statusId; resourceId = src.resourceId; allDay = src.allDay;
            CustomFields.CopyFrom(src.CustomFields);
            recurrenceInfo = src.recurrenceInfo?.Clone();
            if (Type != src.Type && (Type == AppointmentType.Normal || Type == AppointmentType.Pattern)) Type = src.Type == AppointmentType.Pattern ? AppointmentType.Pattern : AppointmentType.Normal;
        }
        internal Appointment CreateOccurrence(DateTime occStart, int index)
        {
            var a = new Appointment(AppointmentType.Occurrence);
            a.Assign(this); a.Type = AppointmentType.Occurrence; a.recurrenceInfo = null;
            a.start = occStart; a.end = occStart + Duration; a.RecurrencePattern = this; a.RecurrenceIndex = index; a.Id = Id;
            return a;
        }
        public override string ToString() => Subject;
    }


    public class RecurrenceInfo
    {
        public RecurrenceInfo() : this(DateTime.Today) { }
        public RecurrenceInfo(DateTime start) { Start = start; End = start; }
        public object Id { get; set; } = Guid.NewGuid();
        public RecurrenceType Type { get; set; } = RecurrenceType.Daily;
        public DateTime Start { get; set; }
        public DateTime End { get; set; }
        public RecurrenceRange Range { get; set; } = RecurrenceRange.NoEndDate;
        public int OccurrenceCount { get; set; } = 1;
        public int Periodicity { get; set; } = 1;
        public WeekDays WeekDays { get; set; }
        public WeekOfMonth WeekOfMonth { get; set; } = WeekOfMonth.None;
        public int DayNumber { get; set; } = 1;
        public int Month { get; set; } = 1;
        public bool AllDay { get; set; }
        public TimeSpan Duration => End - Start;

        public RecurrenceInfo Clone() => (RecurrenceInfo)MemberwiseClone();
        public void Assign(RecurrenceInfo src) { Id = src.Id; Type = src.Type; Start = src.Start; End = src.End; Range = src.Range; OccurrenceCount = src.OccurrenceCount; Periodicity = src.Periodicity; WeekDays = src.WeekDays; WeekOfMonth = src.WeekOfMonth; DayNumber = src.DayNumber; Month = src.Month; AllDay = src.AllDay; }

        internal static WeekDays ToWeekDay(DayOfWeek d) => (WeekDays)(1 << (int)d);

        public string ToXml()
        {
            var c = CultureInfo.InvariantCulture;
            return string.Format(c, "<RecurrenceInfo Id=\"{0}\" Type=\"{1}\" Start=\"{2:s}\" End=\"{3:s}\" Range=\"{4}\" OccurrenceCount=\"{5}\" Periodicity=\"{6}\" WeekDays=\"{7}\" WeekOfMonth=\"{8}\" DayNumber=\"{9}\" Month=\"{10}\" AllDay=\"{11}\" />",
                Id, (int)Type, Start, End, (int)Range, OccurrenceCount, Periodicity, (int)WeekDays, (int)WeekOfMonth, DayNumber, Month, AllDay);
        }
        public static RecurrenceInfo FromXml(string xml)
        {
            var r = new RecurrenceInfo();
            if (string.IsNullOrEmpty(xml)) return r;
            var doc = new XmlDocument(); doc.LoadXml(xml);
            var e = doc.DocumentElement; var c = CultureInfo.InvariantCulture;
            string A(string n) => e.GetAttribute(n);
            int I(string n, int def) => int.TryParse(A(n), NumberStyles.Integer, c, out var v) ? v : def;
            if (A("Id") != "") r.Id = Guid.TryParse(A("Id"), out var g) ? (object)g : A("Id");
            r.Type = (RecurrenceType)I("Type", 0);
            if (DateTime.TryParse(A("Start"), c, DateTimeStyles.None, out var s)) r.Start = s;
            if (DateTime.TryParse(A("End"), c, DateTimeStyles.None, out var en)) r.End = en;
            r.Range = (RecurrenceRange)I("Range", 0); r.OccurrenceCount = I("OccurrenceCount", 1); r.Periodicity = I("Periodicity", 1);
            r.WeekDays = (WeekDays)I("WeekDays", 0); r.WeekOfMonth = (WeekOfMonth)I("WeekOfMonth", 0); r.DayNumber = I("DayNumber", 1); r.Month = I("Month", 1);
            r.AllDay = A("AllDay").Equals("true", StringComparison.OrdinalIgnoreCase);
            return r;
        }

        // Every occurrence date of the rule in order, from Start, until the range ends or 'until' is passed.
        internal IEnumerable<DateTime> Dates(DateTime until)
        {
            int per = Math.Max(1, Periodicity), count = 0;
            DateTime first = Start.Date;
            WeekDays days = WeekDays == 0 ? ToWeekDay(Start.DayOfWeek) : WeekDays;
            bool Done(DateTime d) => d > until || Range == RecurrenceRange.EndByDate && d > End.Date || Range == RecurrenceRange.OccurrenceCount && count >= OccurrenceCount;
            switch (Type)
            {
                case RecurrenceType.Weekly:
                    var weekStart = first.AddDays(-(int)first.DayOfWeek);
                    for (var w = weekStart; ; w = w.AddDays(7 * per))
                        for (int i = 0; i < 7; i++)
                        {
                            var d = w.AddDays(i);
                            if (d < first || (days & ToWeekDay(d.DayOfWeek)) == 0) continue;
                            if (Done(d)) yield break;
                            count++; yield return d;
                        }
                case RecurrenceType.Monthly:
                case RecurrenceType.Yearly:
                    bool yearly = Type == RecurrenceType.Yearly;
                    var m0 = new DateTime(first.Year, yearly ? Math.Min(12, Math.Max(1, Month)) : first.Month, 1);
                    for (int k = 0; k < 100000; k++)
                    {
                        var m = yearly ? m0.AddYears(k * per) : m0.AddMonths(k * per);
                        var d = DayInMonth(m.Year, m.Month, days);
                        if (d < first) { if (m > until) yield break; continue; }
                        if (Done(d)) yield break;
                        count++; yield return d;
                    }
                    yield break;
                default:
                    for (var d = first; ; d = d.AddDays(per))
                    {
                        if (Done(d)) yield break;
                        count++; yield return d;
                    }
            }
        }
        DateTime DayInMonth(int y, int m, WeekDays days)
        {
            int dim = DateTime.DaysInMonth(y, m);
            if (WeekOfMonth == WeekOfMonth.None) return new DateTime(y, m, Math.Min(Math.Max(1, DayNumber), dim));
            var hits = new List<DateTime>();
            for (int i = 1; i <= dim; i++) { var d = new DateTime(y, m, i); if ((days & ToWeekDay(d.DayOfWeek)) != 0) hits.Add(d); }
            if (hits.Count == 0) return new DateTime(y, m, 1);
            return WeekOfMonth == WeekOfMonth.Last ? hits[hits.Count - 1] : hits[Math.Min((int)WeekOfMonth - 1, hits.Count - 1)];
        }
    }

    public class OccurrenceCalculator
    {
        readonly RecurrenceInfo info;
        OccurrenceCalculator(RecurrenceInfo info) { this.info = info; }
        public static OccurrenceCalculator CreateInstance(RecurrenceInfo info) => new OccurrenceCalculator(info);
        /// <summary>
        /// The first day of the week is ignored: weekly rules in Dates always count their weeks
        /// from Sunday. So with a periodicity above one, the weeks chosen can differ from the real
        /// calculator, which starts them on the given day.
        /// </summary>
        public static OccurrenceCalculator CreateInstance(RecurrenceInfo info, FirstDayOfWeek firstDayOfWeek) => new OccurrenceCalculator(info);

        public AppointmentBaseCollection CalcOccurrences(TimeInterval interval, Appointment pattern)
        {
            var result = new AppointmentBaseCollection();
            var time = pattern.Start.TimeOfDay; int index = 0;
            foreach (var d in info.Dates(interval.End))
            {
                var occ = pattern.CreateOccurrence(d + time, index++);
                if (occ.Start < interval.End && occ.End > interval.Start || occ.Start == occ.End && occ.Start >= interval.Start && occ.Start < interval.End) result.Add(occ);
            }
            return result;
        }
        public DateTime CalcLastOccurrenceStart(Appointment pattern)
        {
            if (info.Range == RecurrenceRange.NoEndDate) return DateTime.MaxValue;
            DateTime last = pattern.Start;
            foreach (var d in info.Dates(DateTime.MaxValue.AddYears(-1))) last = d + pattern.Start.TimeOfDay;
            return last;
        }
    }
}
