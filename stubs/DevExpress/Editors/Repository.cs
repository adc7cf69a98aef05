// Stand-in for DevExpress.XtraEditors.Repository and .Controls: the editor settings ("Properties")
// objects, their button and item collections, and the editor enums and event args Platinum uses.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;

namespace DevExpress.XtraEditors.Controls
{
    public enum BorderStyles { Default, NoBorder, Simple, Flat, HotFlat, UltraFlat, Style3D, Office2003 }
    public enum ButtonPredefines { Glyph, Close, Right, Left, Up, Down, Ellipsis, Combo, Plus, Minus, Delete, OK, Undo, Search, Clear }
    public enum TextEditStyles { Standard, DisableTextEditor, HideTextEditor }

    public class EditorButton
    {
        public EditorButton() : this(ButtonPredefines.Ellipsis) { }
        public EditorButton(ButtonPredefines kind) { Kind = kind; }
        public ButtonPredefines Kind { get; set; }
    }

    public class EditorButtonCollection : List<EditorButton> { }

    public class ComboBoxItemCollection : IEnumerable
    {
        IList list = new ArrayList();
        public event EventHandler Changed;
        // Hands the items to the list that shows them (a ComboBox's Items), keeping those added before.
        internal void Bind(IList target)
        {
            foreach (var o in list) target.Add(o);
            list = target;
        }
        void OnChanged() => Changed?.Invoke(this, EventArgs.Empty);
        public int Add(object item) { int i = list.Add(item); OnChanged(); return i; }
        public void AddRange(object[] items) { foreach (var o in items) list.Add(o); OnChanged(); }
        public void Clear() { list.Clear(); OnChanged(); }
        public object this[int index] => list[index];
        public int Count => list.Count;
        public int IndexOf(object item) => list.IndexOf(item);
        public IEnumerator GetEnumerator() => list.GetEnumerator();
    }

    // One entry of a checked drop-down: its value and check state.
    public class CheckedListBoxItem
    {
        public CheckedListBoxItem(object value) { Value = value; }
        public object Value { get; set; }
        public System.Windows.Forms.CheckState CheckState { get; set; }
        public override string ToString() => Value?.ToString() ?? "";
    }

    public class CheckedListBoxItemCollection : IEnumerable
    {
        readonly List<CheckedListBoxItem> list = new List<CheckedListBoxItem>();
        public event EventHandler Changed;
        public void Add(object value) { list.Add(new CheckedListBoxItem(value)); Changed?.Invoke(this, EventArgs.Empty); }
        public CheckedListBoxItem this[int index] => list[index];
        // The item whose value reads as the text; null where none does.
        public CheckedListBoxItem this[string text] => list.Find(i => i.ToString() == text);
        public int Count => list.Count;
        public IEnumerator GetEnumerator() => list.GetEnumerator();
    }

    public class SpinEventArgs : HandledEventArgs
    {
        public SpinEventArgs(bool isSpinUp) { IsSpinUp = isSpinUp; }
        public bool IsSpinUp { get; }
    }

    public class ClosedEventArgs : EventArgs { }

}

namespace DevExpress.XtraEditors.Mask
{
    public class MaskProperties
    {
        public string EditMask { get; set; } = "";
    }
}

namespace DevExpress.XtraEditors.Repository
{
    using DevExpress.XtraEditors.Mask;

    public enum ScrollThumbStyle { Rectangle, ArrowDownRight }

    // Settings of an editor (its Properties) or of an in-place grid/bar editor. Editors re-read them on Changed.
    public class RepositoryItem : Component, ISupportInitialize
    {
        public event EventHandler Changed;
        protected void OnChanged() => Changed?.Invoke(this, EventArgs.Empty);
        /// <summary>
        /// Setting Name, AutoHeight, BorderStyle, the appearances or EditFormat raises no Changed
        /// in this stub, so editors that re-read settings on Changed miss such edits until EndInit;
        /// DevExpress repaints its editors when these change.
        /// </summary>
        public string Name { get; set; } = "";
        public bool AutoHeight { get; set; } = true;
        public BorderStyles BorderStyle { get; set; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public AppearanceObject AppearanceFocused { get; } = new AppearanceObject();
        public AppearanceObject AppearanceDisabled { get; } = new AppearanceObject();
        public AppearanceObject AppearanceReadOnly { get; } = new AppearanceObject();
        public FormatInfo EditFormat { get; } = new FormatInfo();
        /// <summary>
        /// BeginInit does nothing here, so setters still raise Changed during initialization;
        /// EndInit then raises Changed once more whether or not anything changed.
        /// </summary>
        public void BeginInit() { }
        public void EndInit() => OnChanged();
    }

    public class RepositoryItemTextEdit : RepositoryItem
    {
        int maxLength;
        public int MaxLength { get => maxLength; set { maxLength = value; OnChanged(); } }
        public MaskProperties Mask { get; } = new MaskProperties();
    }

    public class RepositoryItemMemoEdit : RepositoryItemTextEdit { }

    public class RepositoryItemButtonEdit : RepositoryItemTextEdit
    {
        TextEditStyles style;
        public EditorButtonCollection Buttons { get; } = new EditorButtonCollection();
        /// <summary>
        /// ButtonsStyle, like the Buttons list, raises no Changed when edited in this stub, unlike
        /// DevExpress, which refreshes the editor's buttons.
        /// </summary>
        public BorderStyles ButtonsStyle { get; set; }
        public TextEditStyles TextEditStyle { get => style; set { style = value; OnChanged(); } }
    }

    public class RepositoryItemPopupBase : RepositoryItemButtonEdit
    {
        public AppearanceObject AppearanceDropDown { get; } = new AppearanceObject();
    }

    public class RepositoryItemComboBox : RepositoryItemPopupBase
    {
        int rows = 7; bool sorted;
        public RepositoryItemComboBox() { Items.Changed += (s, e) => OnChanged(); }
        public ComboBoxItemCollection Items { get; } = new ComboBoxItemCollection();
        public int DropDownRows { get => rows; set { rows = value; OnChanged(); } }
        public bool Sorted { get => sorted; set { sorted = value; OnChanged(); } }
    }

    public class RepositoryItemCheckedComboBoxEdit : RepositoryItemPopupBase
    {
        public RepositoryItemCheckedComboBoxEdit() { Items.Changed += (s, e) => OnChanged(); }
        public CheckedListBoxItemCollection Items { get; } = new CheckedListBoxItemCollection();
    }
    public class RepositoryItemFontEdit : RepositoryItemComboBox { }

    public class RepositoryItemSpinEdit : RepositoryItemButtonEdit
    {
        decimal min, max;
        public decimal MinValue { get => min; set { min = value; OnChanged(); } }
        public decimal MaxValue { get => max; set { max = value; OnChanged(); } }
    }

    public class RepositoryItemTimeEdit : RepositoryItemButtonEdit { }

    public class RepositoryItemDateEdit : RepositoryItemPopupBase
    {
        public RepositoryItemTimeEdit VistaTimeProperties { get; } = new RepositoryItemTimeEdit();
    }

    public class RepositoryItemColorEdit : RepositoryItemPopupBase
    {
        public Color[] CustomColors { get; } = new Color[16];
        public bool ShowSystemColors { get; set; } = true;
    }

    public class RepositoryItemCheckEdit : RepositoryItem
    {
        string caption = "";
        public string Caption { get => caption; set { caption = value ?? ""; OnChanged(); } }
    }

    public class RepositoryItemTrackBar : RepositoryItem
    {
        int min, max = 10;
        public int Minimum { get => min; set { min = value; OnChanged(); } }
        public int Maximum { get => max; set { max = value; OnChanged(); } }
        public ScrollThumbStyle ScrollThumbStyle { get; set; }
    }

    public class RepositoryItemZoomTrackBar : RepositoryItemTrackBar { }

    public class RepositoryItemCollection : List<RepositoryItem> { }
}
