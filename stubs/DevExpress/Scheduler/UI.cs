// Stand-in for DevExpress XtraScheduler.UI (old API shape): appointment form controller, label/status/resource editors,
// the recurrence dialog and the view navigator/selector bar items.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.XtraBars;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraScheduler.UI
{
    public class AppointmentFormController
    {
        public AppointmentFormController(SchedulerControl control, Appointment apt)
        {
            Control = control; SourceAppointment = apt;
            EditedAppointmentCopy = apt.Copy();
            if (apt.Type == AppointmentType.Occurrence && apt.RecurrencePattern != null) EditedPattern = apt.RecurrencePattern.Copy();
            else if (apt.Type == AppointmentType.Pattern) EditedPattern = apt.Copy();
        }
        public SchedulerControl Control { get; }
        public SchedulerStorage Storage => Control?.Storage;
        public Appointment SourceAppointment { get; }
        public Appointment EditedAppointmentCopy { get; private set; }
        public Appointment EditedPattern { get; private set; }
        public string Subject { get => EditedAppointmentCopy.Subject; set => EditedAppointmentCopy.Subject = value; }
        public string Description { get => EditedAppointmentCopy.Description; set => EditedAppointmentCopy.Description = value; }
        public string Location { get => EditedAppointmentCopy.Location; set => EditedAppointmentCopy.Location = value; }
        public int LabelId { get => EditedAppointmentCopy.LabelId; set => EditedAppointmentCopy.LabelId = value; }
        public int StatusId { get => EditedAppointmentCopy.StatusId; set => EditedAppointmentCopy.StatusId = value; }
        public object ResourceId { get => EditedAppointmentCopy.ResourceId; set => EditedAppointmentCopy.ResourceId = value; }
        public bool AllDay { get => EditedAppointmentCopy.AllDay; set => EditedAppointmentCopy.AllDay = value; }
        public DateTime Start { get => EditedAppointmentCopy.Start; set => EditedAppointmentCopy.Start = value; }
        public DateTime End { get => EditedAppointmentCopy.End; set => EditedAppointmentCopy.End = value; }
        // An all-day appointment ends at midnight after its last day; the form shows that last day.
        public DateTime DisplayStart { get => Start; set => Start = value; }
        public DateTime DisplayEnd { get => AllDay ? End.AddDays(-1) : End; set => End = AllDay ? value.Date.AddDays(1) : value; }
        public bool IsNewAppointment => Storage == null || Storage.Appointments.IsNewAppointment(SourceAppointment);
        public bool ShouldShowRecurrence => EditedPattern != null || EditedAppointmentCopy.IsRecurring;

        public virtual bool IsAppointmentChanged()
        {
            var a = EditedAppointmentCopy; var s = SourceAppointment;
            return a.Start != s.Start || a.End != s.End || a.Subject != s.Subject || a.Description != s.Description || a.Location != s.Location ||
                   a.LabelId != s.LabelId || a.StatusId != s.StatusId || !Equals(a.ResourceId, s.ResourceId) || a.AllDay != s.AllDay || a.Type != s.Type;
        }
        protected virtual void ApplyCustomFieldsValues() { }
        public bool IsConflictResolved()
        {
            if (Storage == null || Control.OptionsCustomization.AllowAppointmentConflicts != UsedAppointmentType.None) return true;
            var a = EditedAppointmentCopy;
            return !Storage.GetAppointments(new TimeInterval(a.Start, a.End)).Any(o => o != SourceAppointment && o.RecurrencePattern != SourceAppointment && Equals(o.ResourceId, a.ResourceId) && o.Start < a.End && o.End > a.Start);
        }
        public void SetStatus(AppointmentStatus status) { var i = Storage?.Appointments.Statuses.IndexOf(status) ?? -1; if (i >= 0) StatusId = i; }
        public void SetLabel(AppointmentLabel label) { var i = Storage?.Appointments.Labels.IndexOf(label) ?? -1; if (i >= 0) LabelId = i; }
        public AppointmentStatus UpdateAppointmentStatus(AppointmentStatus status) { SetStatus(status); return status; }

        public Appointment PrepareToRecurrenceEdit()
        {
            var p = EditedPattern?.Copy() ?? EditedAppointmentCopy.Copy();
            if (p.Type != AppointmentType.Pattern) { p.SetType(AppointmentType.Pattern); p.RecurrenceInfo.Start = p.Start; p.RecurrenceInfo.WeekDays = RecurrenceInfo.ToWeekDay(p.Start.DayOfWeek); p.RecurrenceInfo.DayNumber = p.Start.Day; p.RecurrenceInfo.Month = p.Start.Month; }
            return p;
        }
        public void ApplyRecurrence(Appointment pattern)
        {
            EditedPattern = pattern;
            var copy = pattern.Copy(); copy.SetType(AppointmentType.Pattern); copy.SetRecurrenceInfo(pattern.RecurrenceInfo.Clone());
            copy.Id = SourceAppointment.Id;
            EditedAppointmentCopy = copy;
        }
        public void RemoveRecurrence()
        {
            EditedPattern = null;
            var copy = new Appointment(AppointmentType.Normal); copy.Assign(EditedAppointmentCopy); copy.SetType(AppointmentType.Normal); copy.SetRecurrenceInfo(null);
            copy.Id = SourceAppointment.Id;
            EditedAppointmentCopy = copy;
        }

        public void ApplyChanges()
        {
            var target = SourceAppointment.Type == AppointmentType.Occurrence && SourceAppointment.RecurrencePattern != null && EditedAppointmentCopy.Type == AppointmentType.Pattern ? SourceAppointment.RecurrencePattern : SourceAppointment;
            bool isNew = IsNewAppointment;
            target.BeginUpdate();
            target.Assign(EditedAppointmentCopy);
            ApplyCustomFieldsValues();
            if (isNew) target.CancelUpdate(); else target.EndUpdate();
            if (isNew) Storage?.Appointments.Add(target);
        }
    }

    public class RepositoryItemAppointmentLabel : RepositoryItemComboBox { }
    public class RepositoryItemAppointmentStatus : RepositoryItemComboBox { }
    public class RepositoryItemResourcesComboBox : RepositoryItemComboBox
    {
        public SchedulerStorage Storage { get; set; }
    }

    public class AppointmentLabelEdit : ComboBoxEdit
    {
        SchedulerStorage storage;
        public AppointmentLabelEdit() { DropDownStyle = ComboBoxStyle.DropDownList; }
        protected override RepositoryItemComboBox CreateProperties() => new RepositoryItemAppointmentLabel();
        public new RepositoryItemAppointmentLabel Properties => (RepositoryItemAppointmentLabel)base.Properties;
        AppointmentLabel label; // the label set before the storage lists them, as the edit value keeps it
        public SchedulerStorage Storage { get => storage; set { storage = value; Items.Clear(); if (value != null) foreach (var l in value.Appointments.Labels) Items.Add(l); Label = label; } }
        public AppointmentLabel Label { get => SelectedItem as AppointmentLabel; set { label = value; SelectedIndex = value == null ? -1 : Items.IndexOf(value); } }
    }

    public class AppointmentStatusEdit : ComboBoxEdit
    {
        SchedulerStorage storage;
        public AppointmentStatusEdit() { DropDownStyle = ComboBoxStyle.DropDownList; }
        protected override RepositoryItemComboBox CreateProperties() => new RepositoryItemAppointmentStatus();
        public new RepositoryItemAppointmentStatus Properties => (RepositoryItemAppointmentStatus)base.Properties;
        public SchedulerStorage Storage { get => storage; set { storage = value; Items.Clear(); if (value != null) foreach (var s in value.Appointments.Statuses) Items.Add(s); } }
        public AppointmentStatus Status { get => SelectedItem as AppointmentStatus; set => SelectedIndex = value == null ? -1 : Items.IndexOf(value); }
    }

    // One resource line of the checked list; its CheckState reads and writes the list's check box.
    public class ResourceCheckedListBoxItem
    {
        readonly CheckedListBox owner;
        internal ResourceCheckedListBoxItem(CheckedListBox owner, Resource r) { this.owner = owner; Value = r; }
        public Resource Value { get; }
        public CheckState CheckState
        {
            get { int i = owner.Items.IndexOf(this); return i < 0 ? CheckState.Unchecked : owner.GetItemCheckState(i); }
            set { int i = owner.Items.IndexOf(this); if (i >= 0) owner.SetItemCheckState(i, value); }
        }
        public override string ToString() => Value.ToString();
    }

    public class ResourcesCheckedListBoxControl : CheckedListBox
    {
        SchedulerControl scheduler;
        public ResourcesCheckedListBoxControl() { CheckOnClick = true; }
        public SchedulerControl SchedulerControl
        {
            get => scheduler;
            set { if (scheduler != null) scheduler.StorageChanged -= OnStorageChanged; scheduler = value; if (scheduler != null) scheduler.StorageChanged += OnStorageChanged; Reload(); }
        }
        public int ItemCount => Items.Count;
        public new object SelectedValue => (SelectedItem as ResourceCheckedListBoxItem)?.Value;
        internal event EventHandler Reloaded;
        // The list follows the storage: when its resources are loaded again, the list is too.
        void OnStorageChanged(object s, EventArgs e)
        {
            var now = scheduler?.Storage?.Resources.Items.ToList() ?? new List<Resource>();
            if (!now.SequenceEqual(Items.Cast<ResourceCheckedListBoxItem>().Select(i => i.Value))) Reload();
        }
        internal void Reload()
        {
            Items.Clear();
            if (scheduler?.Storage != null)
                foreach (var r in scheduler.Storage.Resources.Items) Items.Add(new ResourceCheckedListBoxItem(this, r), r.Visible);
            Reloaded?.Invoke(this, EventArgs.Empty);
        }
        protected override void OnItemCheck(ItemCheckEventArgs e)
        {
            base.OnItemCheck(e);
            if (Items[e.Index] is ResourceCheckedListBoxItem it) { it.Value.Visible = e.NewValue == CheckState.Checked; scheduler?.Invalidate(); }
        }
    }

    public class ResourcesPopupCheckedListBoxControl : PopupContainerEdit
    {
        readonly ToolStripDropDown popup = new ToolStripDropDown { Padding = Padding.Empty };
        public ResourcesPopupCheckedListBoxControl()
        {
            ReadOnly = true;
            ResourcesCheckedListBoxControl = new ResourcesCheckedListBoxControl { Width = 200, Height = 160 };
            popup.Items.Add(new ToolStripControlHost(ResourcesCheckedListBoxControl) { Padding = Padding.Empty });
            ResourcesCheckedListBoxControl.ItemCheck += (s, e) => BeginInvokeIfCreated(UpdateText);
            ResourcesCheckedListBoxControl.Reloaded += (s, e) => UpdateText();
        }
        public ResourcesCheckedListBoxControl ResourcesCheckedListBoxControl { get; }
        public SchedulerControl SchedulerControl { get => ResourcesCheckedListBoxControl.SchedulerControl; set { ResourcesCheckedListBoxControl.SchedulerControl = value; UpdateText(); } }
        void BeginInvokeIfCreated(Action a) { if (IsHandleCreated) BeginInvoke(a); else a(); }
        void UpdateText()
        {
            var l = ResourcesCheckedListBoxControl;
            EditValue = string.Join(", ", Enumerable.Range(0, l.Items.Count).Where(l.GetItemChecked).Select(i => l.Items[i].ToString()));
        }
        protected override void OnClick(EventArgs e)
        {
            base.OnClick(e);
            if (ResourcesCheckedListBoxControl.Items.Count == 0) ResourcesCheckedListBoxControl.Reload();
            popup.Show(this, new Point(0, Height));
        }
    }

    /// <summary>
    /// This dialog in the stub edits only the recurrence type, the period, the week days and how
    /// the series ends. The DevExpress recurrence form also lets the user set the day of the month
    /// and the month for monthly and yearly patterns. Here those values stay as
    /// PrepareToRecurrenceEdit took them from the start date.
    /// </summary>
    public class AppointmentRecurrenceForm : Form
    {
        readonly Appointment pattern;
        readonly ComboBox type = new ComboBox { DropDownStyle = ComboBoxStyle.DropDownList };
        readonly NumericUpDown every = new NumericUpDown { Minimum = 1, Maximum = 999 }, count = new NumericUpDown { Minimum = 1, Maximum = 999 };
        readonly RadioButton noEnd = new RadioButton { Text = "No end date" }, endAfter = new RadioButton { Text = "End after (occurrences)" }, endBy = new RadioButton { Text = "End by" };
        readonly DateTimePicker endDate = new DateTimePicker { Format = DateTimePickerFormat.Short };
        readonly CheckedListBox days = new CheckedListBox { CheckOnClick = true, MultiColumn = true, ColumnWidth = 90 };

        public AppointmentRecurrenceForm(Appointment pattern, FirstDayOfWeek firstDayOfWeek, AppointmentFormController controller)
        {
            this.pattern = pattern;
            var ri = pattern.RecurrenceInfo;
            Text = "Appointment Recurrence"; FormBorderStyle = FormBorderStyle.FixedDialog; StartPosition = FormStartPosition.CenterParent;
            MinimizeBox = MaximizeBox = false; ClientSize = new Size(420, 300);
            type.Items.AddRange(new object[] { RecurrenceType.Daily, RecurrenceType.Weekly, RecurrenceType.Monthly, RecurrenceType.Yearly });
            type.SelectedItem = ri.Type; every.Value = Math.Max(1, Math.Min(999, ri.Periodicity)); count.Value = Math.Max(1, Math.Min(999, ri.OccurrenceCount));
            foreach (DayOfWeek d in Enum.GetValues(typeof(DayOfWeek))) days.Items.Add(d, (ri.WeekDays & RecurrenceInfo.ToWeekDay(d)) != 0);
            noEnd.Checked = ri.Range == RecurrenceRange.NoEndDate; endAfter.Checked = ri.Range == RecurrenceRange.OccurrenceCount; endBy.Checked = ri.Range == RecurrenceRange.EndByDate;
            endDate.Value = ri.End > DateTimePicker.MinimumDateTime ? ri.End : DateTime.Today;
            int y = 10;
            void Row(string caption, Control c, int h = 23) { if (caption != null) Controls.Add(new Label { Text = caption, Left = 10, Top = y + 3, Width = 110 }); c.Left = caption == null ? 10 : 125; c.Top = y; c.Width = caption == null ? 200 : 280; c.Height = h; Controls.Add(c); y += h + 6; }
            Row("Recurrence", type); Row("Every", every); Row("Week days", days, 60); Row(null, noEnd); Row(null, endAfter); Row(null, endBy);
            count.SetBounds(220, endAfter.Top, 80, 23); endDate.SetBounds(220, endBy.Top, 120, 23); Controls.Add(count); Controls.Add(endDate);
            var ok = new Button { Text = "OK", DialogResult = DialogResult.OK, Left = 150, Top = 260 };
            var cancel = new Button { Text = "Cancel", DialogResult = DialogResult.Cancel, Left = 235, Top = 260 };
            var remove = new Button { Text = "Remove Recurrence", DialogResult = DialogResult.Abort, Left = 10, Top = 260, Width = 130 };
            Controls.AddRange(new Control[] { ok, cancel, remove });
            AcceptButton = ok; CancelButton = cancel;
        }
        protected override void OnFormClosing(FormClosingEventArgs e)
        {
            base.OnFormClosing(e);
            if (DialogResult != DialogResult.OK) return;
            var ri = pattern.RecurrenceInfo;
            ri.Type = (RecurrenceType)type.SelectedItem; ri.Periodicity = (int)every.Value; ri.OccurrenceCount = (int)count.Value;
            ri.Range = endAfter.Checked ? RecurrenceRange.OccurrenceCount : endBy.Checked ? RecurrenceRange.EndByDate : RecurrenceRange.NoEndDate;
            if (endBy.Checked) ri.End = endDate.Value.Date;
            WeekDays w = 0; foreach (DayOfWeek d in days.CheckedItems) w |= RecurrenceInfo.ToWeekDay(d);
            if (w != 0) ri.WeekDays = w;
            ri.Start = pattern.Start;
        }
    }

    // Bar items that move the scheduler's visible dates or switch its view.
    public abstract class SchedulerBarItem : BarButtonItem
    {
        public SchedulerControl SchedulerControl { get; set; }
        protected internal override void OnClick() { if (SchedulerControl != null) Run(SchedulerControl); base.OnClick(); }
        internal abstract void Run(SchedulerControl c);
        internal static void Move(SchedulerControl c, int dir)
        {
            var v = c.ActiveView; int n = v is MonthView ? 28 : v.GetVisibleIntervals().Count;
            c.Start = v is MonthView ? c.Start.AddMonths(dir) : c.Start.AddDays(dir * Math.Max(n, v is WorkWeekView ? 7 : 1));
        }
    }
    public class ViewNavigatorBackwardItem : SchedulerBarItem { internal override void Run(SchedulerControl c) => Move(c, -1); }
    public class ViewNavigatorForwardItem : SchedulerBarItem { internal override void Run(SchedulerControl c) => Move(c, 1); }
    public class ViewNavigatorTodayItem : SchedulerBarItem { internal override void Run(SchedulerControl c) => c.GoToToday(); }
    /// <summary>
    /// In this stub, zoom halves the DayView's TimeScale while it is over 5 minutes, and zoom out
    /// doubles it while it is under 60, so 15 minutes becomes 7.5 and then 3.75. Other views are
    /// not changed. DevExpress instead steps through the view's defined time slots.
    /// </summary>
    public class ViewNavigatorZoomInItem : SchedulerBarItem { internal override void Run(SchedulerControl c) { if (c.ActiveView is DayView d && d.TimeScale.TotalMinutes > 5) d.TimeScale = TimeSpan.FromMinutes(d.TimeScale.TotalMinutes / 2); c.Invalidate(); } }
    public class ViewNavigatorZoomOutItem : SchedulerBarItem { internal override void Run(SchedulerControl c) { if (c.ActiveView is DayView d && d.TimeScale.TotalMinutes < 60) d.TimeScale = TimeSpan.FromMinutes(d.TimeScale.TotalMinutes * 2); c.Invalidate(); } }

    public class ViewSelectorItem : BarCheckItem
    {
        public SchedulerControl SchedulerControl { get; set; }
        public SchedulerViewType View { get; set; }
        protected internal override void OnClick() { if (SchedulerControl != null) SchedulerControl.ActiveViewType = View; base.OnClick(); }
    }

    // The controllers that link their bar items to a scheduler control.
    public class SchedulerBarController : Component, ISupportInitialize
    {
        SchedulerControl control;
        public SchedulerBarController() { }
        public SchedulerBarController(IContainer container) : this() { container?.Add(this); }
        public BarManager BarManager { get; set; }
        public List<BarItem> BarItems { get; } = new List<BarItem>();
        public SchedulerControl SchedulerControl { get => control; set { control = value; Link(); } }
        void Link() { foreach (var i in BarItems) { if (i is SchedulerBarItem s) s.SchedulerControl = control; else if (i is ViewSelectorItem v) v.SchedulerControl = control; } }
        public void BeginInit() { }
        public void EndInit() => Link();
    }
    public class ViewNavigator : SchedulerBarController { public ViewNavigator() { } public ViewNavigator(IContainer c) : base(c) { } }
    public class ViewSelector : SchedulerBarController { public ViewSelector() { } public ViewSelector(IContainer c) : base(c) { } }
}
