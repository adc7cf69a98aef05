// Stand-in for DevExpress XtraRichEdit.UI / .Design: the rich edit bars and bar items, each acting on its RichEditControl.
using System;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.XtraBars;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraRichEdit.UI
{
    public class CommonBar : Bar { }
    public class ClipboardBar : Bar { }
    public class FontBar : Bar { }
    public class ParagraphBar : Bar { }

    // A button acting on the selection or document of its RichEditControl.
    public abstract class RichEditCommandBarButtonItem : BarButtonItem
    {
        public RichEditControl RichEditControl { get; set; }
        internal RichTextBox Box => RichEditControl?.Box;
        protected internal override void OnClick() { if (RichEditControl != null && Enabled) Run(RichEditControl); base.OnClick(); }
        internal abstract void Run(RichEditControl c);
        internal static void Style(RichEditControl c, FontStyle s)
        {
            var f = c.Box.SelectionFont ?? c.Font;
            c.Box.SelectionFont = new Font(f, f.Style ^ s);
        }
        internal static void Size(RichEditControl c, float delta) { var f = c.Box.SelectionFont ?? c.Font; c.Box.SelectionFont = new Font(f.FontFamily, Math.Max(1, f.Size + delta), f.Style); }
        internal static void Case(RichEditControl c, Func<string, string> change) { int s = c.Box.SelectionStart, l = c.Box.SelectionLength; if (l == 0) return; c.Box.SelectedText = change(c.Box.SelectedText); c.Box.Select(s, l); }
    }
    public class FileNewItem : RichEditCommandBarButtonItem { internal override void Run(RichEditControl c) => c.CreateNewDocument(); }
    public class FileOpenItem : RichEditCommandBarButtonItem
    {
        internal override void Run(RichEditControl c) { using (var d = new OpenFileDialog { Filter = "Rich Text (*.rtf)|*.rtf|Text (*.txt)|*.txt|All files|*.*" }) if (d.ShowDialog() == DialogResult.OK) c.LoadDocument(d.FileName); }
    }
    public class FileSaveAsItem : RichEditCommandBarButtonItem
    {
        /// <summary>
        /// Only RTF is offered here, and the file is always written as RTF; the real Save As dialog
        /// also lists the other formats the control can export.
        /// </summary>
        internal override void Run(RichEditControl c) { using (var d = new SaveFileDialog { Filter = "Rich Text (*.rtf)|*.rtf", FileName = c.FileName ?? "" }) if (d.ShowDialog() == DialogResult.OK) c.SaveDocument(d.FileName, DocumentFormat.Rtf); }
    }
    public class FileSaveItem : FileSaveAsItem { internal override void Run(RichEditControl c) { if (c.FileName == null) base.Run(c); else c.SaveDocument(c.FileName, DocumentFormat.Rtf); } }
    public class QuickPrintItem : RichEditCommandBarButtonItem { internal override void Run(RichEditControl c) => c.Print(); }
    public class PrintItem : RichEditCommandBarButtonItem { internal override void Run(RichEditControl c) => c.ShowPrintDialog(); }
    public class PrintPreviewItem : RichEditCommandBarButtonItem { internal override void Run(RichEditControl c) => c.ShowPrintPreview(); }
    public class UndoItem : RichEditCommandBarButtonItem { internal override void Run(RichEditControl c) => c.Box.Undo(); }
    public class RedoItem : RichEditCommandBarButtonItem { internal override void Run(RichEditControl c) => c.Box.Redo(); }
    public class CutItem : RichEditCommandBarButtonItem { internal override void Run(RichEditControl c) => c.Box.Cut(); }
    public class CopyItem : RichEditCommandBarButtonItem { internal override void Run(RichEditControl c) => c.Box.Copy(); }
    public class PasteItem : RichEditCommandBarButtonItem { internal override void Run(RichEditControl c) => c.Box.Paste(); }
    public class ToggleFontBoldItem : RichEditCommandBarButtonItem { internal override void Run(RichEditControl c) => Style(c, FontStyle.Bold); }
    public class ToggleFontItalicItem : RichEditCommandBarButtonItem { internal override void Run(RichEditControl c) => Style(c, FontStyle.Italic); }
    public class ToggleFontUnderlineItem : RichEditCommandBarButtonItem { internal override void Run(RichEditControl c) => Style(c, FontStyle.Underline); }
    /// <summary>
    /// Inherits the single-underline toggle, so it sets or clears an ordinary underline, while the
    /// real item applies a double underline.
    /// </summary>
    public class ToggleFontDoubleUnderlineItem : ToggleFontUnderlineItem { }
    public class ToggleFontStrikeoutItem : RichEditCommandBarButtonItem { internal override void Run(RichEditControl c) => Style(c, FontStyle.Strikeout); }
    /// <summary>
    /// Inherits the single-strikeout toggle, so it draws one line; the real item applies a double
    /// strikeout.
    /// </summary>
    public class ToggleFontDoubleStrikeoutItem : ToggleFontStrikeoutItem { }
    public class ToggleFontSuperscriptItem : RichEditCommandBarButtonItem { internal override void Run(RichEditControl c) => c.Box.SelectionCharOffset = c.Box.SelectionCharOffset > 0 ? 0 : 4; }
    public class ToggleFontSubscriptItem : RichEditCommandBarButtonItem { internal override void Run(RichEditControl c) => c.Box.SelectionCharOffset = c.Box.SelectionCharOffset < 0 ? 0 : -4; }
    public class MakeTextUpperCaseItem : RichEditCommandBarButtonItem { internal override void Run(RichEditControl c) => Case(c, t => t.ToUpper()); }
    public class MakeTextLowerCaseItem : RichEditCommandBarButtonItem { internal override void Run(RichEditControl c) => Case(c, t => t.ToLower()); }
    public class ToggleTextCaseItem : RichEditCommandBarButtonItem
    {
        internal override void Run(RichEditControl c) => Case(c, t => { var a = t.ToCharArray(); for (int i = 0; i < a.Length; i++) a[i] = char.IsUpper(a[i]) ? char.ToLower(a[i]) : char.ToUpper(a[i]); return new string(a); });
    }
    public class FontSizeIncreaseItem : RichEditCommandBarButtonItem { internal override void Run(RichEditControl c) => Size(c, 1); }
    public class FontSizeDecreaseItem : RichEditCommandBarButtonItem { internal override void Run(RichEditControl c) => Size(c, -1); }
    public class ClearFormattingItem : RichEditCommandBarButtonItem { internal override void Run(RichEditControl c) { c.Box.SelectionFont = c.Font; c.Box.SelectionColor = c.ForeColor; c.Box.SelectionCharOffset = 0; } }
    public class ShowFontFormItem : RichEditCommandBarButtonItem
    {
        internal override void Run(RichEditControl c) { using (var d = new FontDialog { Font = c.Box.SelectionFont ?? c.Font, ShowColor = true, Color = c.Box.SelectionColor }) if (d.ShowDialog() == DialogResult.OK) { c.Box.SelectionFont = d.Font; c.Box.SelectionColor = d.Color; } }
    }
    public class ChangeFontColorItem : RichEditCommandBarButtonItem
    {
        internal override void Run(RichEditControl c) { using (var d = new ColorDialog { Color = c.Box.SelectionColor }) if (d.ShowDialog() == DialogResult.OK) c.Box.SelectionColor = d.Color; }
    }
    public class ChangeFontBackColorItem : RichEditCommandBarButtonItem
    {
        internal override void Run(RichEditControl c) { using (var d = new ColorDialog()) if (d.ShowDialog() == DialogResult.OK) c.Box.SelectionBackColor = d.Color; }
    }
    public class ToggleParagraphAlignmentLeftItem : RichEditCommandBarButtonItem { internal override void Run(RichEditControl c) => c.Box.SelectionAlignment = HorizontalAlignment.Left; }
    public class ToggleParagraphAlignmentCenterItem : RichEditCommandBarButtonItem { internal override void Run(RichEditControl c) => c.Box.SelectionAlignment = HorizontalAlignment.Center; }
    public class ToggleParagraphAlignmentRightItem : RichEditCommandBarButtonItem { internal override void Run(RichEditControl c) => c.Box.SelectionAlignment = HorizontalAlignment.Right; }
    /// <summary>
    /// Inherits the left-alignment item, so it left-aligns the paragraphs; the real item justifies
    /// them.
    /// </summary>
    public class ToggleParagraphAlignmentJustifyItem : ToggleParagraphAlignmentLeftItem { }
    public class ChangeTextCaseItem : BarSubItem { public RichEditControl RichEditControl { get; set; } }

    // Font name and size boxes: their edit value is applied to the selection.
    public class ChangeFontNameItem : BarEditItem
    {
        public ChangeFontNameItem() { EditValueChanged += (s, e) => { var b = RichEditControl?.Box; if (b != null && EditValue != null) { var f = b.SelectionFont ?? b.Font; b.SelectionFont = new Font(EditValue.ToString(), f.Size, f.Style); } }; }
        public RichEditControl RichEditControl { get; set; }
    }
    public class ChangeFontSizeItem : BarEditItem
    {
        public ChangeFontSizeItem() { EditValueChanged += (s, e) => { var b = RichEditControl?.Box; if (b != null && float.TryParse(Convert.ToString(EditValue), out var z) && z > 0) { var f = b.SelectionFont ?? b.Font; b.SelectionFont = new Font(f.FontFamily, z, f.Style); } }; }
        public RichEditControl RichEditControl { get; set; }
    }
}

namespace DevExpress.XtraRichEdit.Design
{
    public class RepositoryItemRichEditFontSizeEdit : RepositoryItemComboBox
    {
        public RepositoryItemRichEditFontSizeEdit() { foreach (var s in new[] { 8, 9, 10, 11, 12, 14, 16, 18, 20, 22, 24, 26, 28, 36, 48, 72 }) Items.Add(s); }
        public RichEditControl Control { get; set; }
    }
}
