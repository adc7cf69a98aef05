// Stand-in for DevExpress.XtraEditors: the form, buttons, labels, group box and editors Platinum uses,
// each built on the WinForms control it resembles; EditValue/Text are shown, edited and handed back.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraEditors
{
    public enum ImageLocation { Default, TopCenter, TopLeft, TopRight, MiddleCenter, MiddleLeft, MiddleRight, BottomCenter, BottomLeft, BottomRight }
    public enum LabelAutoSizeMode { Default, None, Horizontal, Vertical }

    static class Look
    {
        // Applies an appearance (font, colours, horizontal alignment) to a control.
        public static void Apply(Control c, AppearanceObject a)
        {
            a.ApplyTo(c);
            if (c is Label l && a.TextOptions.HAlignment != HorzAlignment.Default)
                l.TextAlign = a.TextOptions.HAlignment == HorzAlignment.Center ? ContentAlignment.MiddleCenter
                    : a.TextOptions.HAlignment == HorzAlignment.Far ? ContentAlignment.MiddleRight : ContentAlignment.MiddleLeft;
        }
        public static readonly ToolTip Tips = new ToolTip();
    }

    public class XtraForm : Form
    {
        public XtraForm() { Appearance.Changed += (s, e) => Look.Apply(this, Appearance); }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
    }

    public class SimpleButton : Button
    {
        ImageLocation imageLocation; string toolTip = "";
        public SimpleButton() { Appearance.Changed += (s, e) => Look.Apply(this, Appearance); }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public string ToolTip { get => toolTip; set { toolTip = value ?? ""; Look.Tips.SetToolTip(this, toolTip); } }
        /// <summary>
        /// Only MiddleLeft and TopLeft are mapped; every other location, TopCenter included,
        /// centres the image under the text, whereas DevExpress places the image at the position
        /// the value names.
        /// </summary>
        public ImageLocation ImageLocation
        {
            get => imageLocation;
            set
            {
                imageLocation = value;
                ImageAlign = value == ImageLocation.MiddleLeft ? ContentAlignment.MiddleLeft
                    : value == ImageLocation.TopLeft ? ContentAlignment.TopLeft : ContentAlignment.MiddleCenter;
                TextImageRelation = value == ImageLocation.MiddleLeft ? TextImageRelation.ImageBeforeText : TextImageRelation.Overlay;
            }
        }
    }

    public class LabelControl : Label
    {
        LabelAutoSizeMode mode = LabelAutoSizeMode.Default;
        public LabelControl() { AutoSize = true; Appearance.Changed += (s, e) => Look.Apply(this, Appearance); }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        /// <summary>
        /// Vertical is treated like Horizontal here, so the label sizes itself to its text;
        /// DevExpress instead wraps the text to the label's width and grows the label's height.
        /// </summary>
        public LabelAutoSizeMode AutoSizeMode { get => mode; set { mode = value; AutoSize = value != LabelAutoSizeMode.None; } }
        protected override void OnCreateControl() { base.OnCreateControl(); Look.Apply(this, Appearance); }
        // A fixed box a few pixels shorter than the font's line (sizes made for Windows' fonts): Mono's Label draws no line
        // there, so the line is drawn here, clipped to the box.
        protected override void OnPaint(PaintEventArgs e)
        {
            int line = Font.Height;
            if (AutoSize || Height >= line) { base.OnPaint(e); return; }
            string align = TextAlign.ToString();
            using var format = new StringFormat(StringFormatFlags.NoWrap)
            {
                Alignment = align.EndsWith("Center") ? StringAlignment.Center : align.EndsWith("Right") ? StringAlignment.Far : StringAlignment.Near
            };
            using var brush = new SolidBrush(ForeColor);
            e.Graphics.DrawString(Text, Font, brush, new RectangleF(0, (Height - line) / 2f, Width, line), format);
        }
    }

    public class GroupControl : GroupBox, ISupportInitialize
    {
        bool showCaption = true; string caption = "";
        public GroupControl() { Appearance.Changed += (s, e) => Look.Apply(this, Appearance); }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        /// <summary>
        /// BorderStyle is stored only; the group box keeps its frame even for NoBorder, unlike
        /// DevExpress.
        /// </summary>
        public BorderStyles BorderStyle { get; set; }
        public bool ShowCaption { get => showCaption; set { showCaption = value; base.Text = value ? caption : ""; } }
        public override string Text { get => caption; set { caption = value ?? ""; base.Text = showCaption ? caption : ""; } }
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class PopupContainerControl : Panel { }

    public class TextEdit : TextBox
    {
        readonly RepositoryItemTextEdit properties;
        object editValue;
        public TextEdit()
        {
            properties = CreateProperties();
            properties.Changed += (s, e) => ApplyProperties();
            properties.Appearance.Changed += (s, e) => Look.Apply(this, properties.Appearance);
        }
        protected virtual RepositoryItemTextEdit CreateProperties() => new RepositoryItemTextEdit();
        public RepositoryItemTextEdit Properties => properties;
        /// <summary>
        /// A MaxLength of 0 gives the text box's default of 32767 characters here, whereas
        /// DevExpress takes 0 as no limit.
        /// </summary>
        protected virtual void ApplyProperties() { MaxLength = properties.MaxLength > 0 ? properties.MaxLength : 32767; }
        public object MenuManager { get; set; }
        public event EventHandler EditValueChanged;
        public object EditValue
        {
            get => editValue;
            set { editValue = value; Text = value == null || value is DBNull ? "" : value.ToString(); }
        }
        protected override void OnTextChanged(EventArgs e)
        {
            if ((editValue == null ? "" : Convert.ToString(editValue)) != Text) editValue = Text;
            base.OnTextChanged(e);
            EditValueChanged?.Invoke(this, EventArgs.Empty);
        }
    }

    public class MemoEdit : TextEdit
    {
        public MemoEdit() { Multiline = true; ScrollBars = ScrollBars.Vertical; AcceptsReturn = true; }
        protected override RepositoryItemTextEdit CreateProperties() => new RepositoryItemMemoEdit();
        public new RepositoryItemMemoEdit Properties => (RepositoryItemMemoEdit)base.Properties;
    }

    /// <summary>
    /// Only a text box here: it opens no popup container, unlike DevExpress.
    /// </summary>
    public class PopupContainerEdit : TextEdit { }

    public class ComboBoxEdit : ComboBox
    {
        readonly RepositoryItemComboBox properties;
        public ComboBoxEdit()
        {
            properties = CreateProperties();
            properties.Items.Bind(Items);
            properties.Changed += (s, e) => ApplyProperties();
            properties.Appearance.Changed += (s, e) => Look.Apply(this, properties.Appearance);
        }
        protected virtual RepositoryItemComboBox CreateProperties() => new RepositoryItemComboBox();
        public RepositoryItemComboBox Properties => properties;
        void ApplyProperties()
        {
            MaxDropDownItems = Math.Max(1, properties.DropDownRows);
            if (Sorted != properties.Sorted) Sorted = properties.Sorted;
        }
        public object MenuManager { get; set; }
        public event EventHandler EditValueChanged;
        public object EditValue
        {
            get => SelectedIndex >= 0 ? SelectedItem : (Text.Length == 0 ? null : Text);
            set
            {
                int i = value == null || value is DBNull ? -1 : Items.IndexOf(value);
                if (i < 0 && value != null && !(value is DBNull)) i = FindStringExact(value.ToString());
                SelectedIndex = i;
                if (i < 0) Text = value == null || value is DBNull ? "" : value.ToString();
            }
        }
        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            // A combo whose text editor is disabled or hidden takes values from its list only.
            if (properties.TextEditStyle != TextEditStyles.Standard) e.Handled = true;
            base.OnKeyPress(e);
        }
        protected override void OnTextChanged(EventArgs e) { base.OnTextChanged(e); EditValueChanged?.Invoke(this, EventArgs.Empty); }
    }

    // A date editor that can also be empty (EditValue Nothing, Text "", DateTime = Date.MinValue).
    public class DateEdit : DateTimePicker
    {
        bool empty = true;
        public DateEdit()
        {
            Format = DateTimePickerFormat.Custom;
            CustomFormat = " ";
            Properties.Appearance.Changed += (s, e) => Look.Apply(this, Properties.Appearance);
        }
        public RepositoryItemDateEdit Properties { get; } = new RepositoryItemDateEdit();
        public object MenuManager { get; set; }
        public event EventHandler EditValueChanged;
        public event ClosedEventHandler Closed;
        public object EditValue
        {
            get => empty ? null : (object)Value;
            set
            {
                if (value == null || value is DBNull || value is string s && s.Trim().Length == 0) SetEmpty(true);
                else { var d = Convert.ToDateTime(value); SetEmpty(false); if (Value != d) Value = d; }
            }
        }
        public DateTime DateTime { get => empty ? DateTime.MinValue : Value; set => EditValue = value == DateTime.MinValue ? null : (object)value; }
        public override string Text
        {
            get => empty ? "" : Value.ToString("d", CultureInfo.CurrentCulture);
            set => EditValue = DateTime.TryParse(value, out var d) ? (object)d : null;
        }
        /// <summary>
        /// Does nothing here; DevExpress selects the editor's text.
        /// </summary>
        public void SelectAll() { }
        void SetEmpty(bool value)
        {
            if (empty == value) return;
            empty = value;
            CustomFormat = empty ? " " : CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern;
            EditValueChanged?.Invoke(this, EventArgs.Empty);
        }
        protected override void OnValueChanged(EventArgs e)
        {
            base.OnValueChanged(e);
            if (empty) SetEmpty(false); else EditValueChanged?.Invoke(this, EventArgs.Empty);
        }
        protected override void OnKeyDown(KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Delete || e.KeyCode == Keys.Back) { SetEmpty(true); e.Handled = true; }
            base.OnKeyDown(e);
        }
        protected override void OnCloseUp(EventArgs e)
        {
            base.OnCloseUp(e);
            Closed?.Invoke(this, new ClosedEventArgs());
        }
    }

    public delegate void ClosedEventHandler(object sender, ClosedEventArgs e);
    public delegate void SpinEventHandler(object sender, SpinEventArgs e);

    // A time editor; arrow keys and the mouse wheel raise Spin first, and step the time unless handled.
    public class TimeEdit : DateTimePicker
    {
        public TimeEdit()
        {
            Format = DateTimePickerFormat.Custom;
            CustomFormat = "HH:mm";
            ShowUpDown = true;
            time = Value;
            // A one-letter mask is a standard format ("t": the culture's short time).
            Properties.Changed += (s, e) => { var m = Properties.Mask.EditMask; if (m.Length > 0) CustomFormat = m.Length == 1 ? System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.GetAllDateTimePatterns(m[0])[0] : m; };
        }
        public RepositoryItemTimeEdit Properties { get; } = new RepositoryItemTimeEdit();
        public object MenuManager { get; set; }
        public event EventHandler EditValueChanged;
        public event SpinEventHandler Spin;
        // Holds any DateTime (the program keeps times of day on 0001-01-01, below the picker's range);
        // the picker shows its time of day, and editing there changes only the time of day.
        DateTime time; bool showing;
        public DateTime Time
        {
            get => time;
            set
            {
                if (value == time) return;
                time = value;
                showing = true; Value = Value.Date + value.TimeOfDay; showing = false;
                EditValueChanged?.Invoke(this, EventArgs.Empty);
            }
        }
        public object EditValue
        {
            get => Time;
            set { if (value != null && !(value is DBNull)) Time = value is TimeSpan t ? DateTime.Today + t : Convert.ToDateTime(value); }
        }
        protected override void OnValueChanged(EventArgs e)
        {
            base.OnValueChanged(e);
            if (showing) return;
            time = time.Date + Value.TimeOfDay;
            EditValueChanged?.Invoke(this, EventArgs.Empty);
        }
        bool RaiseSpin(bool up)
        {
            var a = new SpinEventArgs(up);
            Spin?.Invoke(this, a);
            return a.Handled;
        }
        protected override void OnKeyDown(KeyEventArgs e)
        {
            if ((e.KeyCode == Keys.Up || e.KeyCode == Keys.Down) && RaiseSpin(e.KeyCode == Keys.Up)) { e.Handled = true; e.SuppressKeyPress = true; }
            base.OnKeyDown(e);
        }
        protected override void OnMouseWheel(MouseEventArgs e)
        {
            if (!RaiseSpin(e.Delta > 0)) base.OnMouseWheel(e);
        }
    }

    public class SpinEdit : NumericUpDown
    {
        public SpinEdit()
        {
            // Unset limits give ±999999999 here, so EditValue clamps anything beyond that, whereas
            // DevExpress leaves a spin editor with equal limits unbounded.
            Minimum = -999999999; Maximum = 999999999;
            Properties.Changed += (s, e) =>
            {
                // Limits equal to each other (both unset) leave the value unbounded.
                bool set = Properties.MaxValue > Properties.MinValue;
                Maximum = set ? Properties.MaxValue : 999999999;
                Minimum = set ? Properties.MinValue : -999999999;
            };
        }
        public RepositoryItemSpinEdit Properties { get; } = new RepositoryItemSpinEdit();
        public object MenuManager { get; set; }
        public event EventHandler EditValueChanged;
        public object EditValue
        {
            get => Value;
            set { var d = value == null || value is DBNull ? 0m : Convert.ToDecimal(value); Value = Math.Min(Maximum, Math.Max(Minimum, d)); }
        }
        protected override void OnValueChanged(EventArgs e) { base.OnValueChanged(e); EditValueChanged?.Invoke(this, EventArgs.Empty); }
    }

    public class CheckEdit : CheckBox
    {
        public CheckEdit() { Properties.Changed += (s, e) => Text = Properties.Caption; }
        public RepositoryItemCheckEdit Properties { get; } = new RepositoryItemCheckEdit();
        public object MenuManager { get; set; }
        public event EventHandler EditValueChanged;
        public object EditValue { get => Checked; set => Checked = value != null && !(value is DBNull) && Convert.ToBoolean(value); }
        protected override void OnCheckedChanged(EventArgs e) { base.OnCheckedChanged(e); EditValueChanged?.Invoke(this, EventArgs.Empty); }
    }

    // A colour editor: a swatch that opens the colour dialog (with the custom colours) when clicked.
    public class ColorEdit : Control
    {
        Color color = Color.Empty;
        public ColorEdit() { SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer, true); }
        public RepositoryItemColorEdit Properties { get; } = new RepositoryItemColorEdit();
        public bool ShowToolTips { get; set; }
        public object MenuManager { get; set; }
        public event EventHandler EditValueChanged;
        public Color Color { get => color; set { if (color == value) return; color = value; Invalidate(); EditValueChanged?.Invoke(this, EventArgs.Empty); } }
        public object EditValue { get => color; set => Color = value is Color c ? c : value is int i ? Color.FromArgb(i) : Color.Empty; }
        /// <summary>
        /// Opens the standard modal colour dialog in place of a drop-down palette, so this returns
        /// only after the dialog closes and ClosePopup has nothing to close; DevExpress's ShowPopup
        /// opens a drop-down and returns at once.
        /// </summary>
        public void ShowPopup()
        {
            using (var d = new ColorDialog { Color = color, FullOpen = true })
            {
                d.CustomColors = Array.ConvertAll(Properties.CustomColors, c => c.IsEmpty ? 0xFFFFFF : (c.B << 16) | (c.G << 8) | c.R);
                if (d.ShowDialog(FindForm()) == DialogResult.OK) Color = d.Color;
            }
        }
        public void ClosePopup() { }
        protected override void OnClick(EventArgs e) { base.OnClick(e); ShowPopup(); }
        protected override void OnPaint(PaintEventArgs e)
        {
            var r = ClientRectangle; r.Inflate(-3, -3);
            e.Graphics.Clear(SystemColors.Window);
            using (var b = new SolidBrush(color.IsEmpty ? SystemColors.Window : color)) e.Graphics.FillRectangle(b, r);
            ControlPaint.DrawBorder(e.Graphics, ClientRectangle, SystemColors.ControlDark, ButtonBorderStyle.Solid);
        }
    }

    public class ZoomTrackBarControl : TrackBar, ISupportInitialize
    {
        public ZoomTrackBarControl()
        {
            TickStyle = TickStyle.None;
            Properties.Changed += (s, e) => { Minimum = Properties.Minimum; Maximum = Math.Max(Properties.Minimum, Properties.Maximum); };
        }
        public RepositoryItemZoomTrackBar Properties { get; } = new RepositoryItemZoomTrackBar();
        public object MenuManager { get; set; }
        public event EventHandler EditValueChanged;
        public object EditValue { get => Value; set => Value = Math.Min(Maximum, Math.Max(Minimum, Convert.ToInt32(value))); }
        protected override void OnValueChanged(EventArgs e) { base.OnValueChanged(e); EditValueChanged?.Invoke(this, EventArgs.Empty); }
    }
}
