// Stand-in for DevExpress XtraRichEdit (old API shape): RichEditControl on a WinForms RichTextBox, its document API
// (Document, sections with headers, ranges, character properties) and the header commands. Section headers are shown
// above the text and saved into the RTF as \header / \headerf groups.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using DevExpress.XtraRichEdit.API.Native;

namespace DevExpress.XtraRichEdit
{
    public enum DocumentFormat { Undefined, PlainText, Rtf, Html, OpenXml, Mht, WordML, OpenDocument, Doc }

    public class RichEditControl : UserControl
    {
        internal readonly RichTextBox Box = new RichTextBox { Dock = DockStyle.Fill, BorderStyle = BorderStyle.None, HideSelection = false };
        readonly Label header = new Label { Dock = DockStyle.Top, Visible = false, AutoSize = false, Padding = new Padding(4), BackColor = SystemColors.Window };
        int updateCount; bool loading;

        public RichEditControl()
        {
            BorderStyle = BorderStyle.FixedSingle;
            Controls.Add(Box); Controls.Add(header);
            Box.TextChanged += (s, e) => { if (!loading && updateCount == 0) ContentChanged?.Invoke(this, EventArgs.Empty); };
            Box.SelectionChanged += (s, e) => SelectionChanged?.Invoke(this, EventArgs.Empty);
            Document = new Document(this);
        }
        public Document Document { get; }
        public event EventHandler ContentChanged, SelectionChanged, DocumentLoaded;
        public override string Text { get => Box.Text; set => Box.Text = value ?? ""; }
        public string RtfText { get => Document.RtfText; set => Document.RtfText = value; }
        public bool ReadOnly { get => Box.ReadOnly; set => Box.ReadOnly = value; }
        public bool Modified { get => Box.Modified; set => Box.Modified = value; }
        public string FileName { get; private set; }
        public RichTextBox TextBox => Box;

        public void BeginUpdate() => updateCount++;
        public void EndUpdate() { if (--updateCount <= 0) { updateCount = 0; ContentChanged?.Invoke(this, EventArgs.Empty); } }
        public void CreateNewDocument() { Load(() => { Box.Clear(); Document.ResetSections(); }); FileName = null; }
        public override void ResetText() => CreateNewDocument();

        public void LoadDocument(string fileName) => LoadDocument(fileName, FormatOf(fileName));
        public void LoadDocument(string fileName, DocumentFormat format)
        {
            using (var s = File.OpenRead(fileName)) LoadDocument(s, format);
            FileName = fileName;
        }
        public void LoadDocument(Stream stream, DocumentFormat format)
        {
            var text = new StreamReader(stream, Encoding.Default).ReadToEnd();
            // Only RTF is parsed here. Every other format, including Html, OpenXml, Doc and
            // OpenDocument, loads as plain text, whereas DevExpress reads each format.
            if (format == DocumentFormat.Rtf || format == DocumentFormat.Undefined && text.StartsWith("{\\rtf")) Load(() => Document.RtfText = text);
            else Load(() => { Document.ResetSections(); Box.Text = text; });
            Box.Modified = false;
            DocumentLoaded?.Invoke(this, EventArgs.Empty);
        }
        public void SaveDocument(string fileName, DocumentFormat format)
        {
            using (var s = File.Create(fileName)) SaveDocument(s, format);
            FileName = fileName;
        }
        public void SaveDocument(Stream stream, DocumentFormat format)
        {
            var w = new StreamWriter(stream, Encoding.Default);
            // Any format other than PlainText is written as RTF here, so saving as Html, OpenXml
            // or Doc still produces RTF content, unlike DevExpress.
            w.Write(format == DocumentFormat.PlainText ? Box.Text : Document.RtfText);
            w.Flush();
            Box.Modified = false;
        }
        /// <summary>
        /// Only the .txt extension maps to plain text here. Every other extension, such as .docx or
        /// .html, is taken as RTF, whereas DevExpress picks the matching format.
        /// </summary>
        static DocumentFormat FormatOf(string file) => Path.GetExtension(file).Equals(".txt", StringComparison.OrdinalIgnoreCase) ? DocumentFormat.PlainText : DocumentFormat.Rtf;

        void Load(Action a) { loading = true; try { a(); } finally { loading = false; } ContentChanged?.Invoke(this, EventArgs.Empty); }

        // Shows the header of the first section (its first-page header where that is on) above the text.
        internal void ShowHeader()
        {
            if (Document == null) return;
            var s = Document.Sections[0];
            var h = s.DifferentFirstPage && s.HasHeader(HeaderFooterType.First) ? s.Header(HeaderFooterType.First) : s.Header(HeaderFooterType.Primary);
            header.Visible = h != null && h.Text.Length > 0;
            if (!header.Visible) return;
            header.Text = h.Text; header.Font = h.Font(Font); header.ForeColor = h.Color ?? ForeColor;
            header.Height = TextRenderer.MeasureText(h.Text, header.Font).Height + 10;
        }

        public void Print() { using (var d = PrintDocument()) d.Print(); }
        public void ShowPrintDialog() { using (var d = PrintDocument()) using (var dlg = new PrintDialog { Document = d }) if (dlg.ShowDialog() == DialogResult.OK) d.Print(); }
        public void ShowPrintPreview() { using (var d = PrintDocument()) using (var dlg = new PrintPreviewDialog { Document = d }) dlg.ShowDialog(); }
        System.Drawing.Printing.PrintDocument PrintDocument()
        {
            // Printing produces plain text in a fixed font, with the primary header once at the
            // top. DevExpress prints formatted pages with the header on each page.
            var lines = new List<string>();
            var h = Document.Sections[0].Header(HeaderFooterType.Primary);
            if (h != null && h.Text.Length > 0) { lines.Add(h.Text); lines.Add(""); }
            lines.AddRange(Box.Lines);
            return new XtraPrinting.TextPagePrinter(lines).CreateDocument(FileName, false, null);
        }
    }
}

namespace DevExpress.XtraRichEdit.API.Native
{
    public enum HeaderFooterType { First, Odd, Even, Primary = Odd }
    public enum UnderlineType { None, Single, Dotted, Dashed, DashDotted, DashDotDotted, Double, HeavyWave, LongDashed, ThickSingle, ThickDotted, ThickDashed, ThickDashDotted, ThickDashDotDotted, ThickLongDashed, DoubleWave, Wave, DashSmallGap }

    public class DocumentPosition
    {
        internal DocumentPosition(int pos) { Position = pos; }
        internal int Position;
        public int ToInt() => Position;
        public override string ToString() => Position.ToString();
    }

    public class DocumentRange
    {
        internal DocumentRange(SubDocument doc, int start, int length) { Document = doc; Start = new DocumentPosition(start); End = new DocumentPosition(start + length); Length = length; }
        internal SubDocument Document;
        public DocumentPosition Start { get; }
        public DocumentPosition End { get; }
        public int Length { get; }
    }

    public class CharacterProperties
    {
        internal CharacterProperties(DocumentRange range) { Range = range; }
        internal DocumentRange Range;
        public string FontName { get; set; }
        public float? FontSize { get; set; }
        public bool? Bold { get; set; }
        public bool? Italic { get; set; }
        public UnderlineType? Underline { get; set; }
        public Color? UnderlineColor { get; set; }
        public bool? Strikeout { get; set; }
        public Color? ForeColor { get; set; }
        public Color? BackColor { get; set; }
        /// <summary>
        /// UnderlineColor and BackColor are never applied here, and every underline type other than
        /// None becomes a plain underline, unlike DevExpress.
        /// </summary>
        internal Font Apply(Font f)
        {
            f = f ?? SystemFonts.DefaultFont;
            var st = f.Style;
            if (Bold.HasValue) st = Bold.Value ? st | FontStyle.Bold : st & ~FontStyle.Bold;
            if (Italic.HasValue) st = Italic.Value ? st | FontStyle.Italic : st & ~FontStyle.Italic;
            if (Underline.HasValue) st = Underline.Value != UnderlineType.None ? st | FontStyle.Underline : st & ~FontStyle.Underline;
            if (Strikeout.HasValue) st = Strikeout.Value ? st | FontStyle.Strikeout : st & ~FontStyle.Strikeout;
            return new Font(FontName ?? f.FontFamily.Name, FontSize ?? f.Size, st);
        }
    }

    public abstract class SubDocument
    {
        public abstract string Text { get; set; }
        public DocumentRange Range => new DocumentRange(this, 0, Text.Length);
        public DocumentPosition CreatePosition(int start) => new DocumentPosition(Math.Max(0, Math.Min(start, Text.Length)));
        public DocumentRange CreateRange(int start, int length) => new DocumentRange(this, start, length);
        public DocumentRange InsertText(DocumentPosition pos, string text) { Insert(pos.Position, text ?? ""); return new DocumentRange(this, pos.Position, (text ?? "").Length); }
        public DocumentRange AppendText(string text) => InsertText(new DocumentPosition(Text.Length), text);
        public string GetText(DocumentRange range) => Text.Substring(range.Start.Position, Math.Min(range.Length, Text.Length - range.Start.Position));
        public void Delete(DocumentRange range) => Replace(range, "");
        public virtual void Replace(DocumentRange range, string text) { var t = Text; Text = t.Substring(0, range.Start.Position) + text + t.Substring(Math.Min(t.Length, range.End.Position)); }
        public CharacterProperties BeginUpdateCharacters(DocumentRange range) => new CharacterProperties(range);
        public abstract void EndUpdateCharacters(CharacterProperties cp);
        public virtual void BeginUpdate() { }
        public virtual void EndUpdate() { }
        protected abstract void Insert(int pos, string text);
    }

    // A header or footer: plain text with one character format.
    public class HeaderSubDocument : SubDocument
    {
        string text = "";
        public override string Text { get => text; set => text = value ?? ""; }
        internal string FontName; internal float? FontSize; internal FontStyle Style; internal Color? Color;
        protected override void Insert(int pos, string t) => text = text.Insert(pos, t);
        /// <summary>
        /// The whole header takes the format whatever range was passed, since a header here holds
        /// one format. DevExpress formats only the given range.
        /// </summary>
        public override void EndUpdateCharacters(CharacterProperties cp)
        {
            var f = cp.Apply(Font(null)); FontName = f.FontFamily.Name; FontSize = f.Size; Style = f.Style;
            if (cp.ForeColor.HasValue) Color = cp.ForeColor;
        }
        internal Font Font(Font baseFont) => new Font(FontName ?? (baseFont ?? SystemFonts.DefaultFont).FontFamily.Name, FontSize ?? (baseFont ?? SystemFonts.DefaultFont).Size, Style);
    }

    public class Section
    {
        readonly Dictionary<HeaderFooterType, HeaderSubDocument> headers = new Dictionary<HeaderFooterType, HeaderSubDocument>();
        readonly HashSet<SubDocument> updating = new HashSet<SubDocument>();
        readonly RichEditControl control;
        internal Section(RichEditControl control) { this.control = control; }
        public bool DifferentFirstPage { get; set; }
        public bool HasHeader(HeaderFooterType type) => headers.ContainsKey(type);
        internal HeaderSubDocument Header(HeaderFooterType type) => headers.TryGetValue(type, out var h) ? h : null;
        public SubDocument BeginUpdateHeader() => BeginUpdateHeader(HeaderFooterType.Primary);
        public SubDocument BeginUpdateHeader(HeaderFooterType type)
        {
            if (!headers.TryGetValue(type, out var h)) headers[type] = h = new HeaderSubDocument();
            updating.Add(h);
            return h;
        }
        // Each BeginUpdateHeader takes one EndUpdateHeader; a header not being updated is refused.
        public void EndUpdateHeader(SubDocument header)
        {
            if (!updating.Remove(header)) throw new InvalidOperationException("The header is not being updated.");
            control.ShowHeader();
        }
    }

    public class SectionCollection : Collection<Section> { }

    public class Document : SubDocument
    {
        readonly RichEditControl control;
        RichTextBox Box => control.Box;
        internal Document(RichEditControl control) { this.control = control; ResetSections(); }
        public SectionCollection Sections { get; } = new SectionCollection();
        public override string Text { get => Box.Text; set => Box.Text = value ?? ""; }
        public DocumentPosition CaretPosition => new DocumentPosition(Box.SelectionStart);
        public DocumentRange Selection => new DocumentRange(this, Box.SelectionStart, Box.SelectionLength);
        public override void BeginUpdate() => control.BeginUpdate();
        public override void EndUpdate() => control.EndUpdate();
        /// <summary>
        /// The document always has exactly one section here, and only that section's headers are
        /// used. DevExpress keeps every section of a loaded document.
        /// </summary>
        internal void ResetSections() { Sections.Clear(); Sections.Add(new Section(control)); control.ShowHeader(); }
        protected override void Insert(int pos, string text) { Box.Select(pos, 0); Box.SelectedText = text; }
        public override void Replace(DocumentRange range, string text) { Box.Select(range.Start.Position, range.Length); Box.SelectedText = text; }
        public override void EndUpdateCharacters(CharacterProperties cp)
        {
            Box.Select(cp.Range.Start.Position, cp.Range.Length);
            Box.SelectionFont = cp.Apply(Box.SelectionFont ?? control.Font);
            if (cp.ForeColor.HasValue) Box.SelectionColor = cp.ForeColor.Value;
            Box.Select(cp.Range.End.Position, 0);
        }

        // The box's RTF with each section header written as a \header (\headerf) group; loading reads them back.
        public string RtfText
        {
            get
            {
                var rtf = Box.Rtf; var s = Sections[0]; var sb = new StringBuilder();
                foreach (var t in new[] { HeaderFooterType.Primary, HeaderFooterType.First })
                {
                    var h = s.Header(t); if (h == null) continue;
                    sb.Append(t == HeaderFooterType.First ? "{\\headerf" : "{\\header").Append("\\pard\\plain");
                    if (h.FontSize.HasValue) sb.Append("\\fs").Append((int)Math.Round(h.FontSize.Value * 2));
                    if ((h.Style & FontStyle.Bold) != 0) sb.Append("\\b"); if ((h.Style & FontStyle.Italic) != 0) sb.Append("\\i"); if ((h.Style & FontStyle.Underline) != 0) sb.Append("\\ul");
                    sb.Append(' ').Append(Escape(h.Text)).Append("\\par}");
                }
                if (s.DifferentFirstPage) sb.Insert(0, "\\titlepg");
                if (sb.Length == 0) return rtf;
                int at = rtf.IndexOf("\\pard", StringComparison.Ordinal);
                if (at < 0) at = rtf.LastIndexOf('}');
                return rtf.Insert(at, sb.ToString());
            }
            set
            {
                ResetSections();
                var s = Sections[0]; var rtf = value ?? "";
                s.DifferentFirstPage = rtf.Contains("\\titlepg");
                // Left-page and right-page header groups are both read as the primary header here,
                // whereas DevExpress keeps odd and even headers apart.
                foreach (Match m in Regex.Matches(rtf, @"\{\\header(f|l|r)?\b"))
                {
                    int end = GroupEnd(rtf, m.Index); if (end < 0) continue;
                    var h = (HeaderSubDocument)s.BeginUpdateHeader(m.Groups[1].Value == "f" ? HeaderFooterType.First : HeaderFooterType.Primary);
                    var body = rtf.Substring(m.Index, end - m.Index + 1);
                    // Only font size and underline are restored from a header group here. Bold,
                    // italic, font name and colour are not restored, unlike DevExpress.
                    var fs = Regex.Match(body, @"\\fs(\d+)"); if (fs.Success) h.FontSize = int.Parse(fs.Groups[1].Value) / 2f;
                    if (Regex.IsMatch(body, @"\\ul\b")) h.Style |= FontStyle.Underline;
                    h.Text = Unescape(body);
                }
                rtf = Regex.Replace(rtf, @"\\titlepg", "");
                for (var m = Regex.Match(rtf, @"\{\\header(f|l|r)?\b"); m.Success; m = Regex.Match(rtf, @"\{\\header(f|l|r)?\b"))
                { int end = GroupEnd(rtf, m.Index); if (end < 0) break; rtf = rtf.Remove(m.Index, end - m.Index + 1); }
                if (rtf.StartsWith("{\\rtf")) Box.Rtf = rtf; else Box.Text = rtf;
                control.ShowHeader();
            }
        }
        static int GroupEnd(string s, int start)
        {
            int depth = 0;
            for (int i = start; i < s.Length; i++)
            {
                if (s[i] == '\\') { i++; continue; }
                if (s[i] == '{') depth++; else if (s[i] == '}' && --depth == 0) return i;
            }
            return -1;
        }
        static string Escape(string t)
        {
            var sb = new StringBuilder();
            foreach (var c in t)
                if (c == '\\' || c == '{' || c == '}') sb.Append('\\').Append(c);
                else if (c == '\n') sb.Append("\\line ");
                else if (c > 127) sb.Append("\\u").Append((int)c).Append('?');
                else sb.Append(c);
            return sb.ToString();
        }
        static string Unescape(string body)
        {
            body = body.Substring(1, body.Length - 2);
            body = Regex.Replace(body, @"\{\\\*[^{}]*\}", "");
            body = Regex.Replace(body, @"\\u(-?\d+)\??", m => ((char)(int.Parse(m.Groups[1].Value) & 0xFFFF)).ToString());
            body = Regex.Replace(body, @"\\'([0-9a-fA-F]{2})", m => Encoding.Default.GetString(new[] { Convert.ToByte(m.Groups[1].Value, 16) }));
            body = Regex.Replace(body, @"\\(line|par)\b ?", "\n");
            body = Regex.Replace(body, @"\\([\\{}])", "\u0001$1");
            body = Regex.Replace(body, @"\\[a-zA-Z]+-?\d* ?", "");
            body = body.Replace("{", "").Replace("}", "").Replace("\u0001", "").Replace("\r", "");
            return body.Trim('\n', ' ');
        }
    }
}

namespace DevExpress.XtraRichEdit.Commands
{
    public abstract class RichEditCommand
    {
        protected RichEditCommand(RichEditControl control) { Control = control; }
        public RichEditControl Control { get; }
        public abstract void Execute();
    }
    public class EditPageHeaderCommand : RichEditCommand
    {
        public EditPageHeaderCommand(RichEditControl control) : base(control) { }
        /// <summary>
        /// DevExpress opens header editing in the control. Here the command only creates the
        /// primary header if needed and marks it as being updated, with no editor shown.
        /// </summary>
        public override void Execute() => Control.Document.Sections[0].BeginUpdateHeader(HeaderFooterType.Primary);
    }
    public class ToggleDifferentFirstPageCommand : RichEditCommand
    {
        public ToggleDifferentFirstPageCommand(RichEditControl control) : base(control) { }
        public override void Execute() { var s = Control.Document.Sections[0]; s.DifferentFirstPage = !s.DifferentFirstPage; if (s.DifferentFirstPage) s.BeginUpdateHeader(HeaderFooterType.First); Control.ShowHeader(); }
    }
    public class ClosePageHeaderFooterCommand : RichEditCommand
    {
        public ClosePageHeaderFooterCommand(RichEditControl control) : base(control) { }
        /// <summary>
        /// Here closing only refreshes the header label above the text, whereas DevExpress leaves
        /// header editing mode.
        /// </summary>
        public override void Execute() => Control.ShowHeader();
    }
}
