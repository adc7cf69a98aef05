// Stand-in for DevExpress XtraReports.UI (old API shape): reports, bands and XR controls with data binding. The renderer is
// plain: CreateDocument lists each band's controls with their bound values, row by row; ShowPreview shows those lines and
// prints them through System.Drawing.Printing.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Drawing.Printing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraPrinting;

namespace DevExpress.XtraReports.UI
{
    public enum PageBreak { None, BeforeBand, AfterBand, BeforeBandExceptFirstEntry, AfterBandExceptLastEntry }

    public class XRBinding
    {
        public XRBinding(string propertyName, object dataSource, string dataMember) { PropertyName = propertyName; DataSource = dataSource; DataMember = dataMember; }
        public string PropertyName { get; }
        public object DataSource { get; }
        public string DataMember { get; }
        public string FormatString { get; set; }
    }
    public class XRBindingCollection : Collection<XRBinding>
    {
        public XRBinding Add(string propertyName, object dataSource, string dataMember) { var b = new XRBinding(propertyName, dataSource, dataMember); Add(b); return b; }
        public XRBinding Add(string propertyName, object dataSource, string dataMember, string formatString) { var b = Add(propertyName, dataSource, dataMember); b.FormatString = formatString; return b; }
    }

    public class XRControlCollection : Collection<XRControl>
    {
        readonly XRControl owner;
        internal XRControlCollection(XRControl owner) { this.owner = owner; }
        protected override void InsertItem(int index, XRControl item) { item.Parent = owner; base.InsertItem(index, item); }
        public void AddRange(XRControl[] controls) { foreach (var c in controls) Add(c); }
    }

    public class XRControl : Component
    {
        public XRControl() { Controls = new XRControlCollection(this); }
        public string Name { get; set; } = "";
        public virtual string Text { get; set; } = "";
        public PointFloat LocationFloat { get; set; }
        public SizeF SizeF { get; set; }
        public float WidthF { get => SizeF.Width; set => SizeF = new SizeF(value, SizeF.Height); }
        public float HeightF { get => SizeF.Height; set => SizeF = new SizeF(SizeF.Width, value); }
        public PaddingInfo Padding { get; set; }
        public TextAlignment TextAlignment { get; set; }
        public Font Font { get; set; }
        public Color ForeColor { get; set; }
        public Color BackColor { get; set; }
        public bool Visible { get; set; } = true;
        public XRControl Parent { get; internal set; }
        public XtraReport Report { get { var p = this; while (p != null && !(p is XtraReport)) p = p.Parent; return (XtraReport)p; } }
        public XRControlCollection Controls { get; }
        public XRBindingCollection DataBindings { get; } = new XRBindingCollection();
        public event PrintEventHandler BeforePrint, AfterPrint;

        protected internal virtual void OnBeforePrint(PrintEventArgs e) => BeforePrint?.Invoke(this, e);
        protected internal virtual void OnAfterPrint(PrintEventArgs e) => AfterPrint?.Invoke(this, e);

        // Raises BeforePrint, applies the bindings for the current row and adds this control's printed lines.
        internal virtual void Render(object row, List<string> lines)
        {
            var e = new PrintEventArgs();
            OnBeforePrint(e);
            if (e.Cancel || !Visible) return;
            // Only bindings to Text are applied here, whereas DevExpress bindings also set other
            // bound properties.
            foreach (var b in DataBindings)
                if (b.PropertyName == "Text") Text = XtraReport.Format(XtraReport.ValueOf(row ?? Report?.CurrentRow(b.DataSource), b.DataMember), b.FormatString);
            var own = PrintedText();
            // Each control gives at most one text line here, and its location, size, font, colours
            // and alignment play no part. DevExpress draws controls at their positions with their
            // appearance.
            if (!string.IsNullOrEmpty(own)) lines.Add(own);
            foreach (var c in Controls.OrderBy(c => c.LocationFloat.Y).ThenBy(c => c.LocationFloat.X)) c.Render(row, lines);
            OnAfterPrint(e);
        }
        protected virtual string PrintedText() => null;
    }

    public class XRLabel : XRControl { protected override string PrintedText() => Text; }
    /// <summary>
    /// A line prints as sixty dashes here, whereas DevExpress draws a graphic line.
    /// </summary>
    public class XRLine : XRControl { protected override string PrintedText() => new string('-', 60); }
    public class WinControlContainer : XRControl
    {
        public Control WinControl { get; set; }
        /// <summary>
        /// The hosted control prints as its Text here, whereas DevExpress prints an image of the
        /// control.
        /// </summary>
        protected override string PrintedText() => WinControl?.Text;
    }

    public class Band : XRControl
    {
        public PageBreak PageBreak { get; set; }
        public bool KeepTogether { get; set; }
    }
    public class DetailBand : Band { }
    public class TopMarginBand : Band { }
    public class BottomMarginBand : Band { }
    public class PageHeaderBand : Band { }
    public class PageFooterBand : Band { }
    public class ReportHeaderBand : Band { }
    public class ReportFooterBand : Band { }

    public class BandCollection : Collection<Band>
    {
        readonly XtraReport owner;
        internal BandCollection(XtraReport owner) { this.owner = owner; }
        protected override void InsertItem(int index, Band item) { item.Parent = owner; base.InsertItem(index, item); }
        public void AddRange(Band[] bands) { foreach (var b in bands) Add(b); }
    }

    public class XtraReport : Band, ISupportInitialize
    {
        object currentRow;
        public XtraReport() { Bands = new BandCollection(this); }
        public BandCollection Bands { get; }
        public object DataSource { get; set; }
        public string DataMember { get; set; } = "";
        public Margins Margins { get; set; } = new Margins(100, 100, 100, 100);
        public bool Landscape { get; set; }
        public int PageWidth { get; set; } = 850;
        public int PageHeight { get; set; } = 1100;
        public PaperKind PaperKind { get; set; } = PaperKind.Letter;
        public string Version { get; set; }
        public string DisplayName { get; set; }
        public List<string> Lines { get; } = new List<string>();
        public void BeginInit() { }
        public void EndInit() { }

        internal object CurrentRow(object dataSource) => dataSource == null || dataSource == DataSource ? currentRow : Rows(dataSource, "").FirstOrDefault();

        internal static IEnumerable<object> Rows(object ds, string member)
        {
            if (ds is DataSet set && string.IsNullOrEmpty(member)) ds = set.Tables.Count > 0 ? set.Tables[0] : null;
            var list = ds == null ? null : ListBindingHelper.GetList(ds, member ?? "") as IEnumerable;
            return list == null ? Enumerable.Empty<object>() : list.Cast<object>();
        }
        internal static object ValueOf(object row, string member)
        {
            if (row == null || string.IsNullOrEmpty(member)) return null;
            var props = TypeDescriptor.GetProperties(row);
            var pd = props.Find(member, true) ?? props.Find(member.Substring(member.LastIndexOf('.') + 1), true);
            return pd?.GetValue(row);
        }
        internal static string Format(object v, string format)
        {
            if (v == null || v is DBNull) return "";
            return string.IsNullOrEmpty(format) ? Convert.ToString(v) : format.Contains("{") ? string.Format(format, v) : v is IFormattable f ? f.ToString(format, null) : v.ToString();
        }

        public void CreateDocument() => CreateDocument(false);
        public virtual void CreateDocument(bool buildPagesInBackground)
        {
            Lines.Clear();
            var e = new PrintEventArgs();
            OnBeforePrint(e);
            if (e.Cancel) return;
            // Only page header, detail and page footer bands are rendered here. Report header and
            // footer bands, margin bands, PageBreak and KeepTogether are skipped, whereas
            // DevExpress prints every band and paginates the result.
            foreach (var b in Bands.OfType<PageHeaderBand>()) b.Render(null, Lines);
            var rows = Rows(DataSource, DataMember).ToList();
            foreach (var b in Bands.OfType<DetailBand>())
            {
                if (rows.Count == 0) { currentRow = null; RenderDetail(b); }
                foreach (var r in rows) { currentRow = r; b.Render(r, Lines); }
            }
            currentRow = null;
            foreach (var b in Bands.OfType<PageFooterBand>()) b.Render(null, Lines);
            OnAfterPrint(e);
        }
        internal virtual void RenderDetail(DetailBand band) => band.Render(null, Lines);

        public void ShowPreview() { EnsureDocument(); new ReportPreviewForm(this).Show(); }
        public DialogResult ShowPreviewDialog() { EnsureDocument(); using (var f = new ReportPreviewForm(this)) return f.ShowDialog(); }
        public void Print() { EnsureDocument(); using (var d = PrintDocument()) d.Print(); }
        public void Print(string printerName) { EnsureDocument(); using (var d = PrintDocument()) { d.PrinterSettings.PrinterName = printerName; d.Print(); } }
        public DialogResult PrintDialog()
        {
            EnsureDocument();
            using (var d = PrintDocument()) using (var dlg = new System.Windows.Forms.PrintDialog { Document = d })
            {
                var r = dlg.ShowDialog(); if (r == DialogResult.OK) d.Print(); return r;
            }
        }
        public void ExportToText(string path) { EnsureDocument(); System.IO.File.WriteAllLines(path, Lines); }
        void EnsureDocument() { if (Lines.Count == 0) CreateDocument(); }
        /// <summary>
        /// Printing uses the printer's default paper with a fixed font here, so PaperKind,
        /// PageWidth and PageHeight are not used, unlike DevExpress.
        /// </summary>
        internal PrintDocument PrintDocument() => new TextPagePrinter(Lines).CreateDocument(DisplayName ?? Name, Landscape, Margins);
    }

    // The preview window: the report's lines, with Print.
    public class ReportPreviewForm : Form
    {
        public ReportPreviewForm(XtraReport report)
        {
            Text = "Print Preview"; Size = new Size(800, 600); StartPosition = FormStartPosition.CenterScreen;
            var box = new TextBox { Multiline = true, ReadOnly = true, ScrollBars = ScrollBars.Both, Dock = DockStyle.Fill, Font = new Font(FontFamily.GenericMonospace, 9f), WordWrap = false, Text = string.Join(Environment.NewLine, report.Lines) };
            var strip = new ToolStrip();
            strip.Items.Add("Print...", null, (s, e) => report.PrintDialog());
            strip.Items.Add("Close", null, (s, e) => Close());
            Controls.Add(box); Controls.Add(strip);
        }
    }
}
