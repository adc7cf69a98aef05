// Stand-in for DevExpress.XtraBars: a bar manager that puts its bars on its form as WinForms strips
// (main menu as a MenuStrip, status bar as a StatusStrip, others as ToolStrips) inside its dock controls;
// bar items become strip items and raise ItemClick when clicked.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraBars
{
    public enum BarDockStyle { None, Left, Top, Right, Bottom, Standalone }
    [Flags] public enum BarCanDockStyle { Floating = 1, Left = 2, Top = 4, Right = 8, Bottom = 16, Standalone = 32, All = 63 }
    public enum BarItemVisibility { Always, Never, OnlyInCustomizing, OnlyInRuntime }
    public enum BarStaticItemSize { None, Content, Spring }
    public enum BarItemLinkAlignment { Default, Left, Right }

    public class ItemClickEventArgs : EventArgs
    {
        public ItemClickEventArgs(BarItem item) { Item = item; }
        public BarItem Item { get; }
    }
    public delegate void ItemClickEventHandler(object sender, ItemClickEventArgs e);

    public class LinkPersistInfo
    {
        public LinkPersistInfo(BarItem item) : this(item, false) { }
        public LinkPersistInfo(BarItem item, bool beginGroup) { Item = item; BeginGroup = beginGroup; }
        public BarItem Item { get; }
        public bool BeginGroup { get; }
    }

    public class LinksInfo : List<LinkPersistInfo> { }

    public abstract class BarItem : Component
    {
        string caption = ""; bool enabled = true; BarItemVisibility visibility; Image glyph;
        internal readonly List<ToolStripItem> Views = new List<ToolStripItem>();
        protected BarItem() { Appearance.Changed += (s, e) => Update(); }
        public event ItemClickEventHandler ItemClick;
        public string Name { get; set; } = "";
        public int Id { get; set; }
        public BorderStyles Border { get; set; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public SuperToolTip SuperTip { get; set; } = new SuperToolTip();
        public string Caption { get => caption; set { caption = value ?? ""; Update(); } }
        public bool Enabled { get => enabled; set { enabled = value; Update(); } }
        public BarItemVisibility Visibility { get => visibility; set { visibility = value; Update(); } }
        public Image Glyph { get => glyph; set { glyph = value; Update(); } }
        public void PerformClick() => OnClick();
        protected internal virtual void OnClick() { if (enabled) ItemClick?.Invoke(this, new ItemClickEventArgs(this)); }

        // Makes one strip item showing this bar item; inMenu is true inside a menu bar or a drop-down.
        internal ToolStripItem CreateView(bool inMenu)
        {
            var v = CreateStripItem(inMenu);
            v.Click += (s, e) => OnClick();
            v.MouseEnter += (s, e) => v.ToolTipText = SuperTip.ToString();
            Views.Add(v);
            UpdateView(v);
            return v;
        }
        protected virtual ToolStripItem CreateStripItem(bool inMenu) =>
            inMenu ? new ToolStripMenuItem() : (ToolStripItem)new ToolStripButton();
        protected void Update() { foreach (var v in Views) UpdateView(v); }
        protected virtual void UpdateView(ToolStripItem v)
        {
            v.Text = caption;
            v.Enabled = enabled;
            v.Visible = visibility != BarItemVisibility.Never && visibility != BarItemVisibility.OnlyInCustomizing;
            v.Image = glyph;
            if (Appearance.Font != null) v.Font = Appearance.Font;
            if (!Appearance.ForeColor.IsEmpty) v.ForeColor = Appearance.ForeColor;
            if (!Appearance.BackColor.IsEmpty) v.BackColor = Appearance.BackColor;
        }
    }

    public class BarButtonItem : BarItem { }

    public class BarCheckItem : BarItem
    {
        bool check;
        public bool Checked { get => check; set { check = value; Update(); } }
        protected internal override void OnClick() { Checked = !check; base.OnClick(); }
        protected override void UpdateView(ToolStripItem v)
        {
            base.UpdateView(v);
            if (v is ToolStripMenuItem m) m.Checked = check; else if (v is ToolStripButton b) b.Checked = check;
        }
    }

    public class BarStaticItem : BarItem
    {
        public StringAlignment TextAlignment { get; set; } = StringAlignment.Near;
        public int LeftIndent { get; set; }
        public int RightIndent { get; set; }
        public BarStaticItemSize AutoSize { get; set; } = BarStaticItemSize.Content;
        public int Width { get; set; }
        public BarItemLinkAlignment Alignment { get; set; }
        protected override ToolStripItem CreateStripItem(bool inMenu) => new ToolStripStatusLabel();
        protected override void UpdateView(ToolStripItem v)
        {
            base.UpdateView(v);
            var l = (ToolStripStatusLabel)v;
            l.Spring = AutoSize == BarStaticItemSize.Spring;
            l.TextAlign = TextAlignment == StringAlignment.Center ? ContentAlignment.MiddleCenter
                : TextAlignment == StringAlignment.Far ? ContentAlignment.MiddleRight : ContentAlignment.MiddleLeft;
            if (AutoSize == BarStaticItemSize.None && Width > 0) { l.AutoSize = false; l.Width = Width; }
            l.Alignment = Alignment == BarItemLinkAlignment.Right ? ToolStripItemAlignment.Right : ToolStripItemAlignment.Left;
            l.Margin = new Padding(LeftIndent, 0, RightIndent, 0);
            l.BorderSides = Border == BorderStyles.NoBorder ? ToolStripStatusLabelBorderSides.None : ToolStripStatusLabelBorderSides.Left;
        }
    }

    public class BarSubItem : BarItem
    {
        public LinksInfo LinksPersistInfo { get; } = new LinksInfo();
        protected override ToolStripItem CreateStripItem(bool inMenu)
        {
            ToolStripDropDownItem d = inMenu ? new ToolStripMenuItem() : (ToolStripDropDownItem)new ToolStripDropDownButton();
            Bar.AddLinks(d.DropDownItems, LinksPersistInfo, true);
            return d;
        }
        protected internal override void OnClick() { }
    }

    // Lists the open MDI child forms of the manager's form; clicking one activates it.
    public class BarMdiChildrenListItem : BarItem
    {
        internal Form Form;
        protected override ToolStripItem CreateStripItem(bool inMenu)
        {
            var m = new ToolStripMenuItem();
            m.DropDownItems.Add(new ToolStripMenuItem());
            m.DropDownOpening += (s, e) =>
            {
                m.DropDownItems.Clear();
                foreach (var f in Form?.MdiChildren ?? new Form[0])
                {
                    var child = f;
                    var i = new ToolStripMenuItem(f.Text) { Checked = Form.ActiveMdiChild == f };
                    i.Click += (s2, e2) => child.Activate();
                    m.DropDownItems.Add(i);
                }
            };
            return m;
        }
        protected internal override void OnClick() { }
    }

    // Hosts an editor built from its repository item (a combo box for combo items, else a text box).
    public class BarEditItem : BarItem
    {
        object editValue; ToolStripItem host;
        public RepositoryItem Edit { get; set; }
        public int Width { get; set; } = 100;
        public event EventHandler EditValueChanged;
        public object EditValue
        {
            get => editValue;
            set
            {
                if (Equals(editValue, value)) return;
                editValue = value;
                if (host != null) host.Text = value == null || value is DBNull ? "" : value.ToString();
                EditValueChanged?.Invoke(this, EventArgs.Empty);
            }
        }
        /// <summary>
        /// Only checked-combo and combo repository items get an editor of their own here; any other
        /// repository item (a check, spin or date item, say) is shown as a plain text box, unlike
        /// DevExpress, which hosts the editor that matches the item's type.
        /// </summary>
        protected override ToolStripItem CreateStripItem(bool inMenu)
        {
            if (Edit is RepositoryItemCheckedComboBoxEdit k)
            {
                // A drop-down of check items; ticking one sets its CheckState and shows the checked values.
                var d = new ToolStripDropDownButton { AutoSize = false, Width = Width };
                void Fill()
                {
                    d.DropDownItems.Clear();
                    foreach (CheckedListBoxItem it in k.Items)
                    {
                        var m = new ToolStripMenuItem(it.ToString()) { CheckOnClick = true };
                        m.CheckedChanged += (s, e) =>
                        {
                            it.CheckState = m.Checked ? CheckState.Checked : CheckState.Unchecked;
                            var on = new List<string>();
                            foreach (CheckedListBoxItem i in k.Items) if (i.CheckState == CheckState.Checked) on.Add(i.ToString());
                            EditValue = string.Join(", ", on);
                        };
                        d.DropDownItems.Add(m);
                    }
                }
                Fill();
                Edit.Changed += (s, e) => Fill();
                d.DropDownOpening += (s, e) => { for (int i = 0; i < k.Items.Count; i++) ((ToolStripMenuItem)d.DropDownItems[i]).Checked = k.Items[i].CheckState == CheckState.Checked; };
                host = d;
            }
            else if (Edit is RepositoryItemComboBox)
            {
                var c = new ToolStripComboBox { AutoSize = false, Width = Width };
                void Fill()
                {
                    c.Items.Clear();
                    foreach (var o in ((RepositoryItemComboBox)Edit).Items) c.Items.Add(o);
                }
                Fill();
                Edit.Changed += (s, e) => Fill();
                if (Edit is RepositoryItemButtonEdit b && b.TextEditStyle != TextEditStyles.Standard) c.DropDownStyle = ComboBoxStyle.DropDownList;
                c.SelectedIndexChanged += (s, e) => { if (c.SelectedIndex >= 0) EditValue = c.SelectedItem; };
                c.TextChanged += (s, e) => { if (c.SelectedIndex < 0 && c.DropDownStyle == ComboBoxStyle.DropDown) EditValue = c.Text; };
                host = c;
            }
            else
            {
                var t = new ToolStripTextBox { AutoSize = false, Width = Width };
                t.TextChanged += (s, e) => EditValue = t.Text;
                host = t;
            }
            host.Text = editValue?.ToString() ?? "";
            return host;
        }
        protected override void UpdateView(ToolStripItem v)
        {
            string text = v.Text;
            base.UpdateView(v);
            v.Text = text;
            v.ToolTipText = Caption;
        }
    }

    /// <summary>
    /// These options are stored only: nothing in this stub reads them, whereas DevExpress uses them
    /// for the bar's look and behaviour (UseWholeRow, for example, stretches the bar across its
    /// dock row).
    /// </summary>
    public class BarOptions
    {
        public bool AllowQuickCustomization { get; set; } = true;
        public bool DrawDragBorder { get; set; } = true;
        public bool UseWholeRow { get; set; }
        public bool DisableCustomization { get; set; }
        public bool DisableClose { get; set; }
        public bool RotateWhenVertical { get; set; } = true;
        public bool MultiLine { get; set; }
    }

    public class Bar
    {
        internal ToolStrip Strip;
        public Bar() { }
        public string BarName { get; set; } = "";
        public string Text { get; set; } = "";
        /// <summary>
        /// DockCol and CanDockStyle are stored but never read here; only DockStyle and DockRow
        /// place a bar, and its strip cannot be dragged to another side, unlike a DevExpress bar.
        /// </summary>
        public int DockCol { get; set; }
        public int DockRow { get; set; }
        public BarDockStyle DockStyle { get; set; } = BarDockStyle.Top;
        public BarCanDockStyle CanDockStyle { get; set; } = BarCanDockStyle.All;
        public BarOptions OptionsBar { get; } = new BarOptions();
        public LinksInfo LinksPersistInfo { get; } = new LinksInfo();
        public AppearanceObject Appearance { get; } = new AppearanceObject();

        internal static void AddLinks(ToolStripItemCollection target, IEnumerable<LinkPersistInfo> links, bool inMenu)
        {
            foreach (var l in links)
            {
                if (l.Item == null) continue;
                if (l.BeginGroup && target.Count > 0) target.Add(new ToolStripSeparator());
                target.Add(l.Item.CreateView(inMenu));
            }
        }

        internal ToolStrip CreateStrip(bool mainMenu, bool statusBar)
        {
            Strip = mainMenu ? new MenuStrip() : statusBar ? new StatusStrip() : new ToolStrip { GripStyle = ToolStripGripStyle.Hidden };
            Strip.Text = Text;
            if (Appearance.Font != null) Strip.Font = Appearance.Font;
            AddLinks(Strip.Items, LinksPersistInfo, mainMenu);
            return Strip;
        }
    }

    public class Bars : List<Bar> { }
    public class BarItems : List<BarItem> { }

    public class BarDockControl : Panel
    {
        public BarDockControl() { TabStop = false; }
    }

    public class BarDockControls : List<BarDockControl> { }

    public class BarManager : Component, ISupportInitialize
    {
        Control form; bool initializing, built;
        public BarManager() { }
        public BarManager(IContainer container) { container?.Add(this); }
        public Bars Bars { get; } = new Bars();
        public BarItems Items { get; } = new BarItems();
        public BarDockControls DockControls { get; } = new BarDockControls();
        public RepositoryItemCollection RepositoryItems { get; } = new RepositoryItemCollection();
        public int MaxItemId { get; set; }
        public Bar MainMenu { get; set; }
        public Bar StatusBar { get; set; }
        public Control Form { get => form; set { form = value; if (!initializing) Build(); } }
        public void BeginInit() => initializing = true;
        public void EndInit() { initializing = false; Build(); }

        // Puts each bar, as a strip, into the dock control on its side of the form (or onto the form).
        void Build()
        {
            // The built flag makes this run once, when Form is set outside BeginInit/EndInit or
            // when EndInit runs; bars, or links on a bar, added after that never appear, whereas
            // DevExpress shows such later changes.
            if (built || form == null || Bars.Count == 0) return;
            built = true;
            foreach (var i in Items.OfType<BarMdiChildrenListItem>()) i.Form = form as Form;
            foreach (var side in new[] { BarDockStyle.Top, BarDockStyle.Bottom, BarDockStyle.Left, BarDockStyle.Right })
            {
                var bars = Bars.Where(b => b.DockStyle == side).OrderByDescending(b => side == BarDockStyle.Bottom ? -b.DockRow : b.DockRow).ToList();
                if (bars.Count == 0) continue;
                var dock = (DockStyle)Enum.Parse(typeof(DockStyle), side.ToString());
                Control host = DockControls.FirstOrDefault(d => d.Dock == dock) ?? form;
                int size = 0;
                foreach (var b in bars)
                {
                    var s = b.CreateStrip(b == MainMenu, b == StatusBar);
                    s.Dock = side == BarDockStyle.Bottom && host != form ? DockStyle.Top : dock;
                    if (side == BarDockStyle.Left || side == BarDockStyle.Right) s.LayoutStyle = ToolStripLayoutStyle.VerticalStackWithOverflow;
                    host.Controls.Add(s);
                    if (host == form) s.SendToBack();
                    size += side == BarDockStyle.Top || side == BarDockStyle.Bottom ? s.PreferredSize.Height : s.PreferredSize.Width;
                }
                if (host != form)
                {
                    if (side == BarDockStyle.Top || side == BarDockStyle.Bottom) host.Height = size; else host.Width = size;
                }
            }
        }
    }
}
