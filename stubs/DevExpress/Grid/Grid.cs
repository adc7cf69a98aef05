// Stand-in for DevExpress.XtraGrid: a grid control that shows its DataSource (DataTable, DataView
// or list) through its main GridView in the view's columns, using an inner
// DataGridView; row handles are the shown rows' indexes, and the view answers from those rows.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Drawing.Printing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.XtraGrid.Views.Grid.ViewInfo;

namespace DevExpress.XtraGrid
{
    public class GridControl : UserControl, ISupportInitialize
    {
        object dataSource; BaseView mainView;
        internal readonly DataGridView Grid = new DataGridView
        {
            Dock = DockStyle.Fill, AutoGenerateColumns = false, AllowUserToAddRows = false, AllowUserToDeleteRows = false,
            RowHeadersWidth = 24, SelectionMode = DataGridViewSelectionMode.FullRowSelect,
            MultiSelect = false, BackgroundColor = SystemColors.Window, ReadOnly = true,
        };
        public const int InvalidRowHandle = int.MinValue;

        public GridControl()
        {
            Controls.Add(Grid);
            Grid.MouseDown += (s, e) => OnMouseDown(e);
            Grid.MouseMove += (s, e) => OnMouseMove(e);
            Grid.MouseUp += (s, e) => OnMouseUp(e);
            Grid.DoubleClick += (s, e) => OnDoubleClick(e);
            Grid.Click += (s, e) => OnClick(e);
            Grid.KeyDown += (s, e) => OnKeyDown(e);
            Grid.DragOver += (s, e) => OnDragOver(e);
            Grid.DragDrop += (s, e) => OnDragDrop(e);
            Grid.DragEnter += (s, e) => OnDragEnter(e);
            Grid.DragLeave += (s, e) => OnDragLeave(e);
            Grid.DataError += (s, e) => e.ThrowException = false;
        }

        public object DataSource { get => dataSource; set { dataSource = value; Bind(); } }
        public BaseView MainView { get => mainView; set { mainView = value; if (value != null) value.GridControl = this; Bind(); } }
        public List<BaseView> ViewCollection { get; } = new List<BaseView>();
        public RepositoryItemCollection RepositoryItems { get; } = new RepositoryItemCollection();
        protected override void OnContextMenuStripChanged(EventArgs e) { base.OnContextMenuStripChanged(e); Grid.ContextMenuStrip = ContextMenuStrip; }
        public void BeginInit() { }
        public void EndInit() => Bind();

        void Bind()
        {
            if (mainView is GridView v) v.Rebind();
        }

        // Prints the rows shown, one line of tab-separated cells per row.
        public void Print()
        {
            var lines = new List<string> { string.Join("\t", Grid.Columns.Cast<DataGridViewColumn>().Select(c => c.HeaderText)) };
            foreach (DataGridViewRow r in Grid.Rows)
                lines.Add(string.Join("\t", r.Cells.Cast<DataGridViewCell>().Select(c => Convert.ToString(c.FormattedValue))));
            // The lines go straight to the default printer through a plain PrintDocument, as text
            // in the control's font with no preview, unlike DevExpress, which prints the grid's
            // layout through its printing library.
            int next = 0;
            using (var doc = new PrintDocument())
            {
                doc.PrintPage += (s, e) =>
                {
                    float y = e.MarginBounds.Top, h = Font.GetHeight(e.Graphics);
                    while (next < lines.Count && y + h <= e.MarginBounds.Bottom) { e.Graphics.DrawString(lines[next++], Font, Brushes.Black, e.MarginBounds.Left, y); y += h; }
                    e.HasMorePages = next < lines.Count;
                };
                doc.Print();
            }
        }
    }
}

namespace DevExpress.XtraGrid.Columns
{
    public class OptionsColumn
    {
        public bool FixedWidth { get; set; }
    }

    public class GridColumn : Component
    {
        string caption = "", fieldName = ""; int visibleIndex = -1, width = 75;
        internal GridView View;
        public string Name { get; set; } = "";
        public string Caption { get => caption; set { caption = value ?? ""; Changed(); } }
        public string FieldName { get => fieldName; set { fieldName = value ?? ""; Changed(); } }
        public int Width { get => width; set { width = value; Changed(); } }
        public int VisibleIndex { get => visibleIndex; set { visibleIndex = value < 0 ? -1 : value; Changed(); } }
        public bool Visible
        {
            get => visibleIndex >= 0;
            set { if (value == Visible) return; VisibleIndex = value ? (View?.Columns.Where(c => c.Visible).Count() ?? 0) : -1; }
        }
        public RepositoryItem ColumnEdit { get; set; }
        public AppearanceObject AppearanceCell { get; } = new AppearanceObject();
        public AppearanceObject AppearanceHeader { get; } = new AppearanceObject();
        public FormatInfo DisplayFormat { get; } = new FormatInfo();
        public OptionsColumn OptionsColumn { get; } = new OptionsColumn();
        // Grouping is shown as rows sorted by this column.
        public void Group() => View?.SortBy(this);
        void Changed() => View?.RefreshColumns();
    }

    public class GridColumnCollection : IEnumerable<GridColumn>
    {
        readonly List<GridColumn> list = new List<GridColumn>();
        readonly GridView view;
        internal GridColumnCollection(GridView view) { this.view = view; }
        public int Count => list.Count;
        public GridColumn this[int index] => list[index];
        public GridColumn this[string fieldName] => list.FirstOrDefault(c => string.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase));
        public GridColumn Add(GridColumn column) { column.View = view; list.Add(column); view.RefreshColumns(); return column; }
        public void AddRange(GridColumn[] columns) { foreach (var c in columns) { c.View = view; list.Add(c); } view.RefreshColumns(); }
        public void Clear() { list.Clear(); view.RefreshColumns(); }
        public void Remove(GridColumn column) { list.Remove(column); view.RefreshColumns(); }
        public IEnumerator<GridColumn> GetEnumerator() => list.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => list.GetEnumerator();
    }
}

namespace DevExpress.XtraGrid.Views.Base
{
    public enum ShowFilterPanelMode { Default, ShowAlways, Never }

    public abstract class BaseView : Component, ISupportInitialize
    {
        public string Name { get; set; } = "";
        public virtual GridControl GridControl { get; set; }
        public virtual void BeginInit() { }
        public virtual void EndInit() { }
    }
}

namespace DevExpress.XtraGrid.Views.Grid
{
    /// <summary>
    /// In this stub AllowAddRows and AllowDeleteRows are never read, so the inner grid never lets
    /// users add or delete rows, unlike DevExpress, where these options control the new-item row
    /// and row deletion.
    /// </summary>
    public class GridOptionsBehavior
    {
        public bool Editable { get; set; } = true;
        public bool ReadOnly { get; set; }
        public DefaultBoolean AllowAddRows { get; set; } = DefaultBoolean.Default;
        public DefaultBoolean AllowDeleteRows { get; set; } = DefaultBoolean.Default;
    }

    /// <summary>
    /// Only ColumnAutoWidth, RowAutoHeight and EnableAppearanceEvenRow take effect here.
    /// ShowGroupPanel, ShowGroupExpandCollapseButtons and ShowFilterPanelMode change nothing on
    /// screen, since this stub draws no group or filter panel.
    /// </summary>
    public class GridOptionsView
    {
        public bool ShowGroupPanel { get; set; } = true;
        public bool ColumnAutoWidth { get; set; } = true;
        public bool ShowGroupExpandCollapseButtons { get; set; } = true;
        public bool RowAutoHeight { get; set; }
        public bool EnableAppearanceEvenRow { get; set; }
        public ShowFilterPanelMode ShowFilterPanelMode { get; set; }
    }

    public class GridOptionsCustomization
    {
        public bool AllowColumnMoving { get; set; } = true;
        public bool AllowFilter { get; set; } = true;
        public bool AllowGroup { get; set; } = true;
        public bool AllowQuickHideColumns { get; set; } = true;
        public bool AllowRowSizing { get; set; }
    }

    public class GridOptionsMenu
    {
        public bool EnableColumnMenu { get; set; } = true;
        public bool EnableFooterMenu { get; set; } = true;
        public bool EnableGroupPanelMenu { get; set; } = true;
        public bool ShowAutoFilterRowItem { get; set; } = true;
    }

    public class GridView : BaseView
    {
        GridControl grid; bool initializing;
        public GridView() { Columns = new GridColumnCollection(this); }
        public GridColumnCollection Columns { get; }
        public GridOptionsBehavior OptionsBehavior { get; } = new GridOptionsBehavior();
        public GridOptionsView OptionsView { get; } = new GridOptionsView();
        public GridOptionsCustomization OptionsCustomization { get; } = new GridOptionsCustomization();
        public GridOptionsMenu OptionsMenu { get; } = new GridOptionsMenu();
        public event EventHandler ColumnFilterChanged;

        public override GridControl GridControl
        {
            get => grid;
            set
            {
                if (grid == value) return;
                grid = value;
                if (grid != null) grid.Grid.ColumnHeaderMouseClick += HeaderClick;
            }
        }
        public override void BeginInit() => initializing = true;
        public override void EndInit() { initializing = false; Rebind(); }

        DataGridView Dgv => grid?.Grid;

        // Binds the inner grid to the control's data; a view with no columns takes one per field.
        internal void Rebind()
        {
            if (Dgv == null || initializing || grid.MainView != this) return;
            Dgv.DataSource = null;
            if (grid.DataSource == null) { RefreshColumns(); return; }
            if (Columns.Count == 0) PopulateColumns();
            Dgv.DataSource = grid.DataSource;
            RefreshColumns();
        }

        internal void RefreshColumns()
        {
            var g = Dgv;
            if (g == null || initializing || grid.MainView != this) return;
            // Any column or option change clears and rebuilds every inner column from the
            // GridColumn list in VisibleIndex order. Widths a user dragged, and any column
            // settings not kept on GridColumn, are lost each time.
            g.Columns.Clear();
            bool readOnly = !OptionsBehavior.Editable || OptionsBehavior.ReadOnly;
            g.ReadOnly = readOnly;
            g.SelectionMode = readOnly ? DataGridViewSelectionMode.FullRowSelect : DataGridViewSelectionMode.CellSelect;
            g.AllowUserToResizeRows = OptionsCustomization.AllowRowSizing;
            g.AutoSizeRowsMode = OptionsView.RowAutoHeight ? DataGridViewAutoSizeRowsMode.AllCells : DataGridViewAutoSizeRowsMode.None;
            g.AutoSizeColumnsMode = OptionsView.ColumnAutoWidth ? DataGridViewAutoSizeColumnsMode.Fill : DataGridViewAutoSizeColumnsMode.None;
            if (OptionsView.EnableAppearanceEvenRow) g.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(240, 244, 250);
            var props = ListBindingHelper.GetListItemProperties(grid.DataSource);
            foreach (var c in Columns.Where(c => c.Visible).OrderBy(c => c.VisibleIndex))
            {
                var p = props.Find(c.FieldName, true);
                DataGridViewColumn dc = c.ColumnEdit is RepositoryItemCheckEdit || p?.PropertyType == typeof(bool)
                    ? new DataGridViewCheckBoxColumn() : (DataGridViewColumn)new DataGridViewTextBoxColumn();
                dc.DataPropertyName = p?.Name ?? c.FieldName;
                dc.HeaderText = c.Caption.Length > 0 ? c.Caption : c.FieldName;
                dc.Name = c.Name.Length > 0 ? c.Name : c.FieldName;
                dc.Width = Math.Max(c.Width, 5);
                dc.ReadOnly = readOnly;
                dc.Resizable = c.OptionsColumn.FixedWidth ? DataGridViewTriState.False : DataGridViewTriState.True;
                dc.Tag = c;
                // The inner grid takes a bare format such as n2, so a composite "{0:n2}" is cut
                // down to n2 by dropping its braces and index.
                if (c.DisplayFormat.FormatString.Length > 0) dc.DefaultCellStyle.Format = c.DisplayFormat.FormatString.Replace("{0:", "").Replace("}", "");
                if (c.AppearanceCell.TextOptions.WordWrap == WordWrap.Wrap || c.ColumnEdit is RepositoryItemMemoEdit && c.AppearanceCell.TextOptions.WordWrap != WordWrap.NoWrap)
                    dc.DefaultCellStyle.WrapMode = DataGridViewTriState.True;
                if (c.AppearanceCell.TextOptions.HAlignment != HorzAlignment.Default) dc.DefaultCellStyle.Alignment = Align(c.AppearanceCell.TextOptions.HAlignment);
                if (c.AppearanceHeader.TextOptions.HAlignment != HorzAlignment.Default) dc.HeaderCell.Style.Alignment = Align(c.AppearanceHeader.TextOptions.HAlignment);
                if (c.AppearanceCell.Font != null) dc.DefaultCellStyle.Font = c.AppearanceCell.Font;
                if (OptionsView.ColumnAutoWidth) dc.FillWeight = Math.Max(c.Width, 5);
                g.Columns.Add(dc);
            }
        }

        static DataGridViewContentAlignment Align(HorzAlignment a) =>
            a == HorzAlignment.Center ? DataGridViewContentAlignment.MiddleCenter : a == HorzAlignment.Far ? DataGridViewContentAlignment.MiddleRight : DataGridViewContentAlignment.MiddleLeft;

        // Creates one visible column per field of the bound data.
        public void PopulateColumns()
        {
            initializing = true;
            Columns.Clear();
            int i = 0;
            if (grid?.DataSource != null)
                foreach (PropertyDescriptor p in ListBindingHelper.GetListItemProperties(grid.DataSource))
                    Columns.Add(new GridColumn { FieldName = p.Name, Caption = p.DisplayName, Name = "col" + p.Name, VisibleIndex = i++ });
            initializing = false;
            RefreshColumns();
        }

        internal DataView BoundView => (Dgv?.DataSource != null
            ? ListBindingHelper.GetList(Dgv.DataSource) : null) as DataView;

        internal void SortBy(GridColumn c)
        {
            var v = BoundView;
            if (v != null && v.Table.Columns.Contains(c.FieldName)) v.Sort = "[" + c.FieldName + "]";
        }

        // Right-clicking a header offers the column's values; picking one filters the rows to it.
        void HeaderClick(object sender, DataGridViewCellMouseEventArgs e)
        {
            var v = BoundView;
            if (e.Button != MouseButtons.Right || !OptionsCustomization.AllowFilter || v == null || grid.MainView != this) return;
            var field = Dgv.Columns[e.ColumnIndex].DataPropertyName;
            if (!v.Table.Columns.Contains(field)) return;
            var menu = new ContextMenuStrip();
            menu.Items.Add("(All)", null, (s, a) => SetFilter(v, ""));
            foreach (var val in v.Table.DefaultView.ToTable(true, field).Rows.Cast<DataRow>().Select(r => r[0]).OrderBy(o => o is DBNull ? "" : o.ToString()).Take(200))
            {
                var value = val;
                menu.Items.Add(value is DBNull ? "(Blanks)" : value.ToString(), null, (s, a) => SetFilter(v, value is DBNull
                    ? "[" + field + "] IS NULL" : "[" + field + "] = '" + value.ToString().Replace("'", "''") + "'"));
            }
            menu.Show(Dgv, Dgv.PointToClient(Cursor.Position));
        }

        void SetFilter(DataView v, string filter)
        {
            v.RowFilter = filter;
            ColumnFilterChanged?.Invoke(this, EventArgs.Empty);
        }

        public int RowCount => Dgv?.Rows.Count ?? 0;
        /// <summary>
        /// With no group rows in this stub, DataRowCount always equals RowCount. In DevExpress the
        /// two differ once rows are grouped.
        /// </summary>
        public int DataRowCount => RowCount;
        bool IsValidRowHandle(int rowHandle) => rowHandle >= 0 && rowHandle < RowCount;

        public int FocusedRowHandle
        {
            get
            {
                if (RowCount == 0) return GridControl.InvalidRowHandle;
                return Dgv.CurrentCell?.RowIndex ?? 0;
            }
            set
            {
                if (!IsValidRowHandle(value)) return;
                var cell = Dgv.Rows[value].Cells.Cast<DataGridViewCell>().FirstOrDefault(c => c.Visible);
                if (cell != null) Dgv.CurrentCell = cell;
            }
        }

        object Item(int rowHandle) => IsValidRowHandle(rowHandle) ? Dgv.Rows[rowHandle].DataBoundItem : null;

        public DataRow GetDataRow(int rowHandle) => (Item(rowHandle) as DataRowView)?.Row;

        public object GetRowCellValue(int rowHandle, string fieldName)
        {
            var item = Item(rowHandle);
            if (item == null) return null;
            if (item is DataRowView drv) return drv.Row.Table.Columns.Contains(fieldName) ? drv[fieldName] : null;
            return TypeDescriptor.GetProperties(item).Find(fieldName, true)?.GetValue(item);
        }
        public object GetRowCellValue(int rowHandle, GridColumn column) => GetRowCellValue(rowHandle, column.FieldName);


        public GridHitInfo CalcHitInfo(Point pt)
        {
            var h = Dgv?.HitTest(pt.X, pt.Y);
            return new GridHitInfo(h != null && h.Type == DataGridViewHitTestType.Cell, h != null && h.RowIndex >= 0 ? h.RowIndex : GridControl.InvalidRowHandle);
        }

        public void BestFitColumns() => Dgv?.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells);
        /// <summary>
        /// Does nothing here, since Group only sorts and no group rows exist to expand, unlike
        /// DevExpress, which expands every group row.
        /// </summary>
        public void ExpandAllGroups() { }
    }
}

namespace DevExpress.XtraGrid.Views.Grid.ViewInfo
{
    public class GridHitInfo
    {
        internal GridHitInfo(bool inRowCell, int rowHandle) { InRowCell = inRowCell; RowHandle = rowHandle; }
        public bool InRowCell { get; }
        public int RowHandle { get; }
    }
}
