// Stand-in for DevExpress XtraScheduler (old API shape): SchedulerControl, a plain control that draws the
// appointments of its visible interval per resource, and DateNavigator.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.XtraScheduler.Drawing;

namespace DevExpress.XtraScheduler
{
    public class SchedulerControl : Control, ISupportInitialize
    {
        SchedulerStorage storage;
        SchedulerViewType activeViewType = SchedulerViewType.Day;
        DateTime start = DateTime.Today;
        TimeInterval lastFetch;
        int updateCount;
        AppointmentViewInfo pressed; Point pressPoint; bool dragging, resizing;
        SelectableIntervalViewInfo pressedCell;

        public SchedulerControl()
        {
            DoubleBuffered = true; ResizeRedraw = true; BackColor = Color.White;
            Views = new SchedulerViewRepository(this);
            SelectedInterval = new TimeInterval(DateTime.Today, DateTime.Today.AddMinutes(30));
        }

        public SchedulerStorage Storage
        {
            get => storage;
            set { if (storage != null) storage.Changed -= OnStorageChanged; storage = value; if (storage != null) storage.Changed += OnStorageChanged; lastFetch = null; Invalidate(); StorageChanged?.Invoke(this, EventArgs.Empty); }
        }
        public SchedulerViewRepository Views { get; }
        public DayView DayView => Views.DayView;
        public WorkWeekView WorkWeekView => Views.WorkWeekView;
        public WeekView WeekView => Views.WeekView;
        public MonthView MonthView => Views.MonthView;
        public TimelineView TimelineView => Views.TimelineView;
        public SchedulerViewBase ActiveView => Views[activeViewType];
        public SchedulerViewType ActiveViewType { get => activeViewType; set { if (activeViewType == value) return; activeViewType = value; ActiveViewChanged?.Invoke(this, EventArgs.Empty); Changed(); } }
        public DateTime Start { get => start; set { start = value.Date; VisibleIntervalChanged?.Invoke(this, EventArgs.Empty); Changed(); } }
        public SchedulerGroupType GroupType { get; set; } = SchedulerGroupType.Resource;
        public TimeInterval SelectedInterval { get; set; }
        public Resource SelectedResource { get; set; } = Resource.Empty;
        public AppointmentBaseCollection SelectedAppointments { get; } = new AppointmentBaseCollection();
        public SchedulerOptionsCustomization OptionsCustomization { get; } = new SchedulerOptionsCustomization();
        public SchedulerOptionsView OptionsView { get; } = new SchedulerOptionsView();
        public WorkDaysCollection WorkDays { get; } = new WorkDaysCollection { WeekDays.WorkDays };
        /// <summary>
        /// Both are always true here; in the real control they depend on whether the storage maps
        /// the recurrence and reminder fields.
        /// </summary>
        public bool SupportsRecurrence => true;
        public bool SupportsReminders => true;

        public event AppointmentDragEventHandler AppointmentDrag, AppointmentDrop;
        public event AppointmentResizeEventHandler AppointmentResizing, AppointmentResized;
        public event PopupMenuShowingEventHandler PopupMenuShowing;
        public event AppointmentFormEventHandler EditAppointmentFormShowing;
        public event EventHandler SelectionChanged, ActiveViewChanged, VisibleIntervalChanged;

        public void GoToToday() { Start = DateTime.Today; SelectedInterval = new TimeInterval(DateTime.Today, DateTime.Today.AddDays(1)); }
        public void GoToDate(DateTime date) => Start = date;
        public void BeginUpdate() => updateCount++;
        public void EndUpdate() { if (--updateCount <= 0) { updateCount = 0; Invalidate(); } }
        public void RefreshData() { lastFetch = null; storage?.RefreshData(); Invalidate(); }
        public override void Refresh() { lastFetch = null; base.Refresh(); }
        public void BeginInit() { }
        public void EndInit() { }
        void Changed() { lastFetch = null; if (updateCount == 0) Invalidate(); }
        void OnStorageChanged(object s, EventArgs e) { if (updateCount == 0) Invalidate(); StorageChanged?.Invoke(this, e); }
        // Raised when the storage or its data changes (the resource list follows its resources).
        internal event EventHandler StorageChanged;

        // Opens the edit form of an appointment through EditAppointmentFormShowing, which the program handles.
        public DialogResult ShowEditAppointmentForm(Appointment apt)
        {
            var e = new AppointmentFormEventArgs(apt);
            EditAppointmentFormShowing?.Invoke(this, e);
            Invalidate();
            // When no handler sets Handled, nothing is shown and None is returned. The real
            // control opens its built-in appointment form in that case.
            return e.Handled ? e.DialogResult : DialogResult.None;
        }
        public void CreateNewAppointment(bool allDay)
        {
            if (storage == null) return;
            var apt = storage.CreateAppointment(AppointmentType.Normal);
            apt.Start = allDay ? SelectedInterval.Start.Date : SelectedInterval.Start;
            apt.End = allDay ? SelectedInterval.Start.Date.AddDays(1) : SelectedInterval.End;
            apt.AllDay = allDay;
            if (SelectedResource != null && SelectedResource != Resource.Empty) apt.ResourceId = SelectedResource.Id;
            ShowEditAppointmentForm(apt);
        }

        internal List<Resource> VisibleResources()
        {
            var list = storage == null ? new List<Resource>() : storage.Resources.Items.Where(r => r.Visible).ToList();
            int per = ActiveView.ResourcesPerPage;
            if (per > 0 && list.Count > per) list = list.Take(per).ToList();
            if (list.Count == 0 || GroupType == SchedulerGroupType.None) list = new List<Resource> { Resource.Empty };
            return list;
        }
        static bool OfResource(Appointment a, Resource r) => r == Resource.Empty || Equals(a.ResourceId, r.Id) || a.ResourceId != null && r.Id != null && a.ResourceId.ToString() == r.Id.ToString();

        const int Ruler = 48, HeadH = 20;
        internal SchedulerLayout Layout
        {
            get
            {
                var l = new SchedulerLayout();
                var view = ActiveView;
                var days = view.GetVisibleIntervals();
                if (storage != null && (lastFetch == null || lastFetch.Start != days.Start || lastFetch.End != days.End))
                {
                    lastFetch = new TimeInterval(days.Start, days.End);
                    storage.RaiseFetchAppointments(new FetchAppointmentsEventArgs(lastFetch));
                }
                var res = VisibleResources();
                var apts = storage == null ? new AppointmentBaseCollection() : storage.GetAppointments(new TimeInterval(days.Start, days.End));
                var rc = ClientRectangle;
                int head = HeadH * (res[0] == Resource.Empty ? 1 : 2);
                // The day view has no all-day area: all-day and multi-day appointments are drawn
                // as blocks in the time cells, clipped to the shown time. The real day view lists
                // them in a strip above the cells.
                if (view is DayView dv)
                {
                    var vt = dv.ShownTime; var scale = dv.TimeScale <= TimeSpan.Zero ? TimeSpan.FromMinutes(30) : dv.TimeScale;
                    int slots = Math.Max(1, (int)Math.Ceiling((vt.End - vt.Start).TotalMinutes / scale.TotalMinutes));
                    int cols = days.Count * res.Count, colW = Math.Max(10, (rc.Width - Ruler) / cols), rowH = Math.Max(14, (rc.Height - head) / slots);
                    for (int d = 0; d < days.Count; d++)
                        for (int k = 0; k < res.Count; k++)
                        {
                            // Columns run day by day, with each day's resources inside, whatever
                            // GroupType says apart from None. With two days and resources A and B
                            // the order is day1-A, day1-B, day2-A, day2-B. In the real control,
                            // Resource grouping puts each resource's days side by side instead.
                            int x = Ruler + (d * res.Count + k) * colW;
                            var t0 = days[d].Start + vt.Start;
                            for (int i = 0; i < slots; i++)
                                l.Cells.Add(new SelectableIntervalViewInfo(new TimeInterval(t0 + TimeSpan.FromTicks(scale.Ticks * i), t0 + TimeSpan.FromTicks(scale.Ticks * (i + 1))), res[k], new Rectangle(x, head + i * rowH, colW, rowH)));
                            var mine = apts.Where(a => OfResource(a, res[k]) && a.Start < days[d].End && a.End > days[d].Start).OrderBy(a => a.Start).ToList();
                            var lanes = new List<DateTime>(); var lane = new int[mine.Count];
                            for (int j = 0; j < mine.Count; j++) { int n = lanes.FindIndex(e => e <= mine[j].Start); if (n < 0) { n = lanes.Count; lanes.Add(mine[j].End); } else lanes[n] = mine[j].End; lane[j] = n; }
                            for (int j = 0; j < mine.Count; j++)
                            {
                                double y1 = Math.Max(0, (mine[j].Start - t0).TotalMinutes / scale.TotalMinutes), y2 = Math.Min(slots, (mine[j].End - t0).TotalMinutes / scale.TotalMinutes);
                                if (y2 < 0 || y1 > slots) continue;
                                int w = Math.Max(4, (colW - 8) / Math.Max(1, lanes.Count));
                                l.Appointments.Add(new AppointmentViewInfo(mine[j], res[k], new Rectangle(x + 4 + lane[j] * w, head + (int)(y1 * rowH), w - 1, Math.Max(rowH / 2, (int)((y2 - y1) * rowH)))));
                            }
                        }
                }
                else
                {
                    int perRow = Math.Min(7, days.Count), rows = (days.Count + perRow - 1) / perRow;
                    int colW = Math.Max(10, rc.Width / (perRow * res.Count)), rowH = Math.Max(20, (rc.Height - head) / rows);
                    for (int d = 0; d < days.Count; d++)
                        for (int k = 0; k < res.Count; k++)
                        {
                            var cell = new Rectangle(((d % perRow) * res.Count + k) * colW, head + (d / perRow) * rowH, colW, rowH);
                            l.Cells.Add(new SelectableIntervalViewInfo(days[d], res[k], cell));
                            int y = cell.Y + 16;
                            foreach (var a in apts.Where(a => OfResource(a, res[k]) && days[d].IntersectsWith(a.Start, a.End)).OrderBy(a => a.Start))
                            {
                                // Appointments that no longer fit the cell are simply left out.
                                // The real week and month views show a button that leads to the
                                // hidden ones.
                                if (y + 16 > cell.Bottom) break;
                                l.Appointments.Add(new AppointmentViewInfo(a, res[k], new Rectangle(cell.X + 2, y, cell.Width - 4, 15)));
                                y += 16;
                            }
                        }
                }
                return l;
            }
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var g = e.Graphics; var l = Layout; var view = ActiveView; var res = VisibleResources();
            var labels = storage?.Appointments.Labels; var statuses = storage?.Appointments.Statuses;
            using (var grid = new Pen(Color.LightGray))
            using (var sel = new SolidBrush(Color.FromArgb(180, 210, 255)))
            using (var work = new SolidBrush(Color.FromArgb(255, 255, 213)))
            {
                foreach (var c in l.Cells)
                {
                    bool isWork = view is DayView dv ? c.Interval.Start.TimeOfDay >= dv.WorkTime.Start && c.Interval.End.TimeOfDay <= dv.WorkTime.End && WorkDays.IsWorkDay(c.Interval.Start) : WorkDays.IsWorkDay(c.Interval.Start);
                    bool selected = c.Interval.Start >= SelectedInterval.Start && c.Interval.End <= SelectedInterval.End && c.Interval.Start < SelectedInterval.End && (c.Resource == SelectedResource || SelectedResource == Resource.Empty || Equals(c.Resource.Id, SelectedResource.Id));
                    if (selected) g.FillRectangle(sel, c.Bounds); else if (isWork) g.FillRectangle(work, c.Bounds);
                    g.DrawRectangle(grid, c.Bounds);
                    if (view is DayView && c.Bounds.X == Ruler) TextRenderer.DrawText(g, c.Interval.Start.ToString("t"), Font, new Rectangle(0, c.Bounds.Y, Ruler - 2, c.Bounds.Height), ForeColor, TextFormatFlags.Right | TextFormatFlags.Top);
                    if (!(view is DayView) && (c.Resource == res[0])) TextRenderer.DrawText(g, c.Interval.Start.ToString("d MMM"), Font, new Rectangle(c.Bounds.X + 2, c.Bounds.Y + 1, c.Bounds.Width * res.Count, 14), ForeColor, TextFormatFlags.Left);
                }
                // Date and resource headers over each column of the first row.
                foreach (var c in l.Cells.Where(c => c.Bounds.Y == (res[0] == Resource.Empty ? HeadH : 2 * HeadH)))
                {
                    if (view is DayView && c.Resource == res[0]) TextRenderer.DrawText(g, c.Interval.Start.ToString("ddd d MMM"), Font, new Rectangle(c.Bounds.X, 0, c.Bounds.Width * res.Count, HeadH), ForeColor, TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis);
                    else if (!(view is DayView) && c.Resource == res[0] && c.Bounds.Y == HeadH * (res[0] == Resource.Empty ? 1 : 2)) TextRenderer.DrawText(g, c.Interval.Start.ToString("dddd"), Font, new Rectangle(c.Bounds.X, 0, c.Bounds.Width * res.Count, HeadH), ForeColor, TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis);
                    if (res[0] != Resource.Empty)
                    {
                        var hr = new Rectangle(c.Bounds.X, HeadH, c.Bounds.Width, HeadH);
                        using (var b = new SolidBrush(c.Resource.Color.IsEmpty ? SystemColors.Control : c.Resource.Color)) g.FillRectangle(b, hr);
                        g.DrawRectangle(grid, hr);
                        TextRenderer.DrawText(g, c.Resource.Caption, Font, hr, ForeColor, TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis);
                    }
                }
                foreach (var a in l.Appointments)
                {
                    var apt = a.Appointment;
                    var lc = labels != null && apt.LabelId >= 0 && apt.LabelId < labels.Count ? labels[apt.LabelId].Color : Color.White;
                    var sc = statuses != null && apt.StatusId >= 0 && apt.StatusId < statuses.Count ? statuses[apt.StatusId].Color : Color.White;
                    using (var b = new SolidBrush(lc)) g.FillRectangle(b, a.Bounds);
                    using (var b = new SolidBrush(sc)) g.FillRectangle(b, a.Bounds.X, a.Bounds.Y, 4, a.Bounds.Height);
                    g.DrawRectangle(SelectedAppointments.Contains(apt) ? Pens.Black : Pens.Gray, a.Bounds);
                    var text = view is DayView ? apt.Subject : apt.Start.ToString("t") + " " + apt.Subject;
                    TextRenderer.DrawText(g, text, Font, new Rectangle(a.Bounds.X + 5, a.Bounds.Y + 1, a.Bounds.Width - 6, a.Bounds.Height - 2), Color.Black, TextFormatFlags.WordBreak | TextFormatFlags.EndEllipsis);
                }
            }
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            Focus();
            var hi = ActiveView.ViewInfo.CalcHitInfo(e.Location, false);
            pressed = null; pressedCell = null; dragging = resizing = false; pressPoint = e.Location;
            if (hi.ViewInfo is AppointmentViewInfo av)
            {
                if (!SelectedAppointments.Contains(av.Appointment)) { SelectedAppointments.Clear(); SelectedAppointments.Add(av.Appointment); }
                SelectedInterval = new TimeInterval(av.Appointment.Start, av.Appointment.End); SelectedResource = av.Resource;
                // Resizing starts only from the bottom 4 pixels of an appointment in the day view.
                // The real control also resizes from the top edge, and from the side edges in the
                // other views.
                if (e.Button == MouseButtons.Left) { pressed = av; resizing = ActiveView is DayView && e.Y >= av.Bounds.Bottom - 4; }
            }
            else if (hi.ViewInfo != null)
            {
                SelectedAppointments.Clear();
                if (e.Button == MouseButtons.Left || !(SelectedInterval.Start <= hi.ViewInfo.Interval.Start && SelectedInterval.End >= hi.ViewInfo.Interval.End))
                { SelectedInterval = hi.ViewInfo.Interval; SelectedResource = hi.ViewInfo.Resource; }
                if (e.Button == MouseButtons.Left) pressedCell = hi.ViewInfo;
            }
            SelectionChanged?.Invoke(this, EventArgs.Empty);
            Invalidate();
            base.OnMouseDown(e);
        }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            base.OnMouseMove(e);
            if (e.Button != MouseButtons.Left) return;
            if (pressed != null && !dragging && (Math.Abs(e.X - pressPoint.X) > 4 || Math.Abs(e.Y - pressPoint.Y) > 4))
            {
                var apt = pressed.Appointment;
                var opt = resizing ? OptionsCustomization.AllowAppointmentResize : OptionsCustomization.AllowAppointmentDrag;
                // Occurrences of a series cannot be dragged or resized here. The real control
                // allows it and turns the occurrence into a changed occurrence.
                if (!SchedulerOptionsCustomization.Allows(opt, apt) || apt.Type == AppointmentType.Occurrence) { pressed = null; return; }
                dragging = true;
                // AppointmentDrag or AppointmentResizing is raised once, when the drag begins, and
                // nothing moves on screen until the drop. The real control raises them as the
                // mouse moves and shows the appointment at its new place.
                if (resizing) AppointmentResizing?.Invoke(this, new AppointmentResizeEventArgs(apt, apt.Copy()));
                else AppointmentDrag?.Invoke(this, new AppointmentDragEventArgs(apt, apt.Copy(), pressed.Resource));
                Cursor = resizing ? Cursors.SizeNS : Cursors.SizeAll;
            }
            else if (pressedCell != null && ActiveView.ViewInfo.CalcHitInfo(e.Location, true).ViewInfo is SelectableIntervalViewInfo c && c.Resource == pressedCell.Resource)
            {
                var s = c.Interval.Start < pressedCell.Interval.Start ? c.Interval.Start : pressedCell.Interval.Start;
                var en = c.Interval.End > pressedCell.Interval.End ? c.Interval.End : pressedCell.Interval.End;
                if (s != SelectedInterval.Start || en != SelectedInterval.End) { SelectedInterval = new TimeInterval(s, en); SelectionChanged?.Invoke(this, EventArgs.Empty); Invalidate(); }
            }
        }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            if (dragging && pressed != null && ActiveView.ViewInfo.CalcHitInfo(e.Location, true).ViewInfo is SelectableIntervalViewInfo cell)
            {
                var src = pressed.Appointment; var edited = src.Copy();
                if (resizing)
                {
                    if (cell.Interval.End > src.Start) edited.End = cell.Interval.End;
                    var re = new AppointmentResizeEventArgs(src, edited);
                    AppointmentResized?.Invoke(this, re);
                    if (re.Allow && !re.Handled) Apply(src, edited);
                }
                else
                {
                    edited.Start = ActiveView is DayView ? cell.Interval.Start : cell.Interval.Start.Date + src.Start.TimeOfDay;
                    if (cell.Resource != Resource.Empty && SchedulerOptionsCustomization.Allows(OptionsCustomization.AllowAppointmentDragBetweenResources, src)) edited.ResourceId = cell.Resource.Id;
                    var de = new AppointmentDragEventArgs(src, edited, cell.Resource);
                    AppointmentDrop?.Invoke(this, de);
                    if (de.Allow && !de.Handled) Apply(src, edited);
                }
            }
            if (dragging) Cursor = Cursors.Default;
            pressed = null; pressedCell = null; dragging = resizing = false;
            base.OnMouseUp(e);
            if (e.Button == MouseButtons.Right) ShowPopupMenu(e.Location);
        }
        static void Apply(Appointment src, Appointment edited)
        {
            src.BeginUpdate(); src.Start = edited.Start; src.End = edited.End; src.ResourceId = edited.ResourceId; src.EndUpdate();
        }

        protected override void OnDoubleClick(EventArgs e)
        {
            base.OnDoubleClick(e);
            var hi = ActiveView.ViewInfo.CalcHitInfo(PointToClient(MousePosition), false);
            if (hi.ViewInfo is AppointmentViewInfo av) ShowEditAppointmentForm(av.Appointment);
            else if (hi.ViewInfo != null && SchedulerOptionsCustomization.Allows(OptionsCustomization.AllowAppointmentCreate, new Appointment())) CreateNewAppointment(false);
        }

        protected override void WndProc(ref Message m)
        {
            if (m.Msg == 0x7B) return; // WM_CONTEXTMENU: the menus are shown from OnMouseUp after PopupMenuShowing
            base.WndProc(ref m);
        }

        void ShowPopupMenu(Point pt)
        {
            var onApt = SelectedAppointments.Count > 0 && ActiveView.ViewInfo.CalcHitInfo(pt, false).ViewInfo is AppointmentViewInfo;
            var menu = new SchedulerPopupMenu(onApt ? SchedulerMenuItemId.AppointmentMenu : SchedulerMenuItemId.DefaultMenu);
            void Item(string text, SchedulerMenuItemId id, Action act) { var i = new ToolStripMenuItem(text) { Tag = id }; i.Click += (s, a) => act(); menu.Items.Add(i); }
            // The menus hold only these few items. The real default and appointment menus carry
            // more, such as the recurring-appointment and Go to Date items and the view submenus.
            if (onApt)
            {
                var apt = SelectedAppointments[0];
                Item("Open", SchedulerMenuItemId.OpenAppointment, () => ShowEditAppointmentForm(apt));
                Item("Delete", SchedulerMenuItemId.DeleteAppointment, () => storage?.Appointments.Remove(apt));
            }
            else
            {
                Item("New Appointment", SchedulerMenuItemId.NewAppointment, () => CreateNewAppointment(false));
                Item("New All Day Event", SchedulerMenuItemId.NewAllDayEvent, () => CreateNewAppointment(true));
                Item("Go to Today", SchedulerMenuItemId.GotoToday, GoToToday);
                Item("Day View", SchedulerMenuItemId.SwitchToDayView, () => ActiveViewType = SchedulerViewType.Day);
            }
            PopupMenuShowing?.Invoke(this, new PopupMenuShowingEventArgs(menu));
            if (menu.Items.Count > 0) menu.Show(this, pt);
            else ContextMenuStrip?.Show(this, pt);
        }
    }

    // The month grid beside the calendar: the month with its arrows, the day names, six weeks of days (those the
    // scheduler shows are marked) and "Today: ...". A click, or a drag over several days, shows those days.
    // Drawn here rather than by MonthCalendar, whose day grid Mono leaves blank at the usual font sizes.
    public class DateNavigator : Control
    {
        SchedulerControl scheduler;
        DateTime month = new DateTime(DateTime.Today.Year, DateTime.Today.Month, 1);
        DateTime? pressed;
        public DateNavigator() { DoubleBuffered = true; ResizeRedraw = true; BackColor = SystemColors.Window; Size = new Size(180, 160); }
        public SchedulerControl SchedulerControl
        {
            get => scheduler;
            set
            {
                if (scheduler != null) { scheduler.VisibleIntervalChanged -= OnShown; scheduler.ActiveViewChanged -= OnShown; }
                scheduler = value;
                if (value != null) { value.VisibleIntervalChanged += OnShown; value.ActiveViewChanged += OnShown; OnShown(value, EventArgs.Empty); }
            }
        }
        void OnShown(object s, EventArgs e) { month = new DateTime(scheduler.Start.Year, scheduler.Start.Month, 1); Invalidate(); }
        int HeadH => Font.Height + 6;
        /// <summary>
        /// Weeks always start on Sunday here, whatever the culture. The real navigator follows a
        /// first-day-of-week setting.
        /// </summary>
        DateTime First => month.AddDays(-(int)month.DayOfWeek);
        Rectangle Cell(int i) { int w = ClientSize.Width / 7, h = Math.Max(1, (ClientSize.Height - 3 * HeadH) / 6); return new Rectangle(i % 7 * w, 2 * HeadH + i / 7 * h, w, h); }
        DateTime? DayAt(Point p) { for (int i = 0; i < 42; i++) if (Cell(i).Contains(p)) return First.AddDays(i); return null; }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var g = e.Graphics; int w = ClientSize.Width;
            const TextFormatFlags center = TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter | TextFormatFlags.NoPadding;
            var shown = scheduler?.ActiveView.GetVisibleIntervals();
            using (var bold = new Font(Font, FontStyle.Bold))
            using (var mark = new SolidBrush(Color.FromArgb(180, 210, 255)))
            {
                g.FillRectangle(SystemBrushes.ActiveCaption, 0, 0, w, HeadH);
                TextRenderer.DrawText(g, "<", bold, new Rectangle(0, 0, HeadH, HeadH), SystemColors.ActiveCaptionText, center);
                TextRenderer.DrawText(g, ">", bold, new Rectangle(w - HeadH, 0, HeadH, HeadH), SystemColors.ActiveCaptionText, center);
                TextRenderer.DrawText(g, month.ToString("MMMM yyyy"), bold, new Rectangle(HeadH, 0, w - 2 * HeadH, HeadH), SystemColors.ActiveCaptionText, center);
                for (int d = 0; d < 7; d++)
                    TextRenderer.DrawText(g, First.AddDays(d).ToString("ddd").Substring(0, 2), Font, new Rectangle(Cell(d).X, HeadH, Cell(d).Width, HeadH), ForeColor, center);
                g.DrawLine(SystemPens.ControlDark, 0, 2 * HeadH - 1, w, 2 * HeadH - 1);
                for (int i = 0; i < 42; i++)
                {
                    var day = First.AddDays(i); var r = Cell(i);
                    if (shown != null && shown.Count > 0 && day >= shown.Start.Date && day < shown.End) g.FillRectangle(mark, r);
                    if (day == DateTime.Today) g.DrawRectangle(Pens.Red, r.X, r.Y, r.Width - 1, r.Height - 1);
                    TextRenderer.DrawText(g, day.Day.ToString(), Font, r, day.Month == month.Month ? ForeColor : SystemColors.GrayText, center);
                }
                TextRenderer.DrawText(g, "Today: " + DateTime.Today.ToShortDateString(), bold, new Rectangle(0, ClientSize.Height - HeadH, w, HeadH), ForeColor, center);
            }
        }
        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            pressed = null;
            if (e.Y < HeadH) { if (e.X < HeadH) month = month.AddMonths(-1); else if (e.X >= ClientSize.Width - HeadH) month = month.AddMonths(1); Invalidate(); return; }
            pressed = DayAt(e.Location);
        }
        protected override void OnMouseUp(MouseEventArgs e)
        {
            base.OnMouseUp(e);
            var end = DayAt(e.Location);
            if (pressed == null || end == null || scheduler == null) { pressed = null; return; }
            var a = pressed.Value < end.Value ? pressed.Value : end.Value; var b = pressed.Value < end.Value ? end.Value : pressed.Value;
            pressed = null;
            scheduler.Start = a;
            if (b > a && scheduler.ActiveView is DayView dv && !(dv is WorkWeekView)) dv.DayCount = (int)(b - a).TotalDays + 1;
        }
    }
}
