// Stand-in for DevExpress.XtraTreeList: an unbound tree list built on the WinForms TreeView. Each
// node keeps one value per column; its text shows the values of the visible columns.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraTreeList.Columns;
using DevExpress.XtraTreeList.Nodes;

namespace DevExpress.XtraTreeList.Nodes
{
    public class TreeListNode
    {
        internal readonly TreeNode View;
        internal object[] Values;
        internal TreeListNode(int id, object[] values, TreeListNode parent)
        {
            Id = id; Values = values; ParentNode = parent;
            View = new TreeNode { Tag = this };
        }
        public int Id { get; }
        internal TreeListNode ParentNode { get; }
        public int Level => ParentNode == null ? 0 : ParentNode.Level + 1;
        public object GetValue(int columnIndex) => columnIndex >= 0 && columnIndex < Values.Length ? Values[columnIndex] : null;
        internal object GetValue(TreeListColumn column) => GetValue(column.AbsoluteIndex);
    }
}

namespace DevExpress.XtraTreeList.Columns
{
    public class TreeListColumn
    {
        internal TreeList Owner;
        int visibleIndex = -1;
        public string Caption { get; set; } = "";
        internal int AbsoluteIndex => Owner?.Columns.IndexOf(this) ?? -1;
        public int VisibleIndex { get => visibleIndex; set { visibleIndex = value < 0 ? -1 : value; Owner?.RefreshTexts(); } }
        public bool Visible { get => visibleIndex >= 0; set { if (value != Visible) VisibleIndex = value ? Owner.Columns.Count(c => c.Visible) : -1; } }
    }

    public class TreeListColumnCollection : List<TreeListColumn>
    {
        readonly TreeList owner;
        internal TreeListColumnCollection(TreeList owner) { this.owner = owner; }
        public TreeListColumn Add() { var c = new TreeListColumn { Owner = owner }; Add(c); return c; }
    }
}

namespace DevExpress.XtraTreeList
{
    public class BeforeFocusNodeEventArgs : EventArgs
    {
        public BeforeFocusNodeEventArgs(TreeListNode node) { Node = node; }
        public TreeListNode Node { get; }
        public bool CanFocus { get; set; } = true;
    }
    public delegate void BeforeFocusNodeEventHandler(object sender, BeforeFocusNodeEventArgs e);

    public class FocusedNodeChangedEventArgs : EventArgs
    {
        public FocusedNodeChangedEventArgs(TreeListNode node) { Node = node; }
        public TreeListNode Node { get; }
    }
    public delegate void FocusedNodeChangedEventHandler(object sender, FocusedNodeChangedEventArgs e);

    public class TreeListAppearanceCollection
    {
        public AppearanceObject Empty { get; } = new AppearanceObject();
        public AppearanceObject FocusedCell { get; } = new AppearanceObject();
        public AppearanceObject HideSelectionRow { get; } = new AppearanceObject();
        public AppearanceObject Row { get; } = new AppearanceObject();
        public AppearanceObject SelectedRow { get; } = new AppearanceObject();
    }

    public class TreeListOptionsView
    {
        public bool ShowColumns { get; set; } = true;
        public bool ShowHorzLines { get; set; } = true;
        public bool ShowIndicator { get; set; } = true;
        public bool ShowVertLines { get; set; } = true;
    }
    public class TreeListOptionsBehavior
    {
        public bool AutoChangeParent { get; set; } = true;
        public bool Editable { get; set; } = true;
    }
    public class TreeListOptionsLayout { public bool AddNewColumns { get; set; } = true; }
    public class TreeListOptionsMenu { public bool EnableColumnMenu { get; set; } = true; }

    public class TreeList : TreeView, ISupportInitialize
    {
        readonly List<TreeListNode> all = new List<TreeListNode>();
        BorderStyles border;
        public TreeList()
        {
            Columns = new TreeListColumnCollection(this);
            HideSelection = false;
            FullRowSelect = true;
            ShowLines = false;
        }
        public TreeListColumnCollection Columns { get; }
        /// <summary>
        /// The appearance and option objects are only held: TreeList reads none of them.
        /// XtraTreeList applies them to drawing, editing and menus.
        /// </summary>
        public TreeListAppearanceCollection Appearance { get; } = new TreeListAppearanceCollection();
        public TreeListOptionsView OptionsView { get; } = new TreeListOptionsView();
        public TreeListOptionsBehavior OptionsBehavior { get; } = new TreeListOptionsBehavior();
        public TreeListOptionsLayout OptionsLayout { get; } = new TreeListOptionsLayout();
        public TreeListOptionsMenu OptionsMenu { get; } = new TreeListOptionsMenu();
        public new BorderStyles BorderStyle
        {
            get => border;
            // Every style other than NoBorder maps to the one plain single-line WinForms border
            // here, unlike DevExpress, which draws each border style differently.
            set { border = value; base.BorderStyle = value == BorderStyles.NoBorder ? System.Windows.Forms.BorderStyle.None : System.Windows.Forms.BorderStyle.FixedSingle; }
        }
        public event BeforeFocusNodeEventHandler BeforeFocusNode;
        public event FocusedNodeChangedEventHandler FocusedNodeChanged;

        public TreeListNode FocusedNode
        {
            get => SelectedNode?.Tag as TreeListNode;
            set => SelectedNode = value?.View;
        }

        // Adds a node holding one value per column (an array), under parentNode or at the top.
        public TreeListNode AppendNode(object nodeData, TreeListNode parentNode)
        {
            var values = nodeData as object[] ?? new[] { nodeData };
            var n = new TreeListNode(all.Count, values, parentNode);
            all.Add(n);
            n.View.Text = TextOf(n);
            (parentNode?.View.Nodes ?? Nodes).Add(n.View);
            return n;
        }

        public void ClearNodes() { all.Clear(); Nodes.Clear(); }
        public void BeginUnboundLoad() => BeginUpdate();
        public void EndUnboundLoad() { EndUpdate(); ExpandAll(); }
        public void BeginInit() { }
        public void EndInit() { }

        string TextOf(TreeListNode n)
        {
            // The visible columns are flattened into one node label, ordered by VisibleIndex,
            // joined by three spaces, with empty values dropped. For values {"A", "", "C"} in
            // three visible columns the label is "A   C". XtraTreeList instead draws each value in
            // its own column cell.
            var shown = Columns.Where(c => c.Visible).OrderBy(c => c.VisibleIndex).Select(c => Convert.ToString(n.GetValue(c)));
            return Columns.Count == 0 ? Convert.ToString(n.GetValue(0)) : string.Join("   ", shown.Where(s => s.Length > 0));
        }
        internal void RefreshTexts() { foreach (var n in all) n.View.Text = TextOf(n); }

        protected override void OnBeforeSelect(TreeViewCancelEventArgs e)
        {
            var a = new BeforeFocusNodeEventArgs(e.Node?.Tag as TreeListNode);
            BeforeFocusNode?.Invoke(this, a);
            e.Cancel = !a.CanFocus;
            base.OnBeforeSelect(e);
        }
        protected override void OnAfterSelect(TreeViewEventArgs e)
        {
            base.OnAfterSelect(e);
            FocusedNodeChanged?.Invoke(this, new FocusedNodeChangedEventArgs(FocusedNode));
        }
    }
}
