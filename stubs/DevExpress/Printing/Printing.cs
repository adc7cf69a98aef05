// Stand-in for DevExpress XtraPrinting: padding and text alignment of report controls, and a plain text page printer.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Printing;

namespace DevExpress.XtraPrinting
{
    public struct PaddingInfo
    {
        public PaddingInfo(int left, int right, int top, int bottom, float dpi) { Left = left; Right = right; Top = top; Bottom = bottom; Dpi = dpi; }
        public PaddingInfo(int left, int right, int top, int bottom) : this(left, right, top, bottom, 100f) { }
        public int Left { get; set; }
        public int Right { get; set; }
        public int Top { get; set; }
        public int Bottom { get; set; }
        public float Dpi { get; set; }
    }

    public enum TextAlignment { TopLeft, TopCenter, TopRight, MiddleLeft, MiddleCenter, MiddleRight, BottomLeft, BottomCenter, BottomRight, TopJustify, MiddleJustify, BottomJustify }

    // Prints lines of text page after page through System.Drawing.Printing.
    public class TextPagePrinter
    {
        readonly IList<string> lines; int next;
        public TextPagePrinter(IList<string> lines) { this.lines = lines; }
        public PrintDocument CreateDocument(string name, bool landscape, Margins margins)
        {
            var doc = new PrintDocument { DocumentName = name ?? "" };
            doc.DefaultPageSettings.Landscape = landscape;
            if (margins != null) doc.DefaultPageSettings.Margins = margins;
            doc.BeginPrint += (s, e) => next = 0;
            doc.PrintPage += (s, e) =>
            {
                using (var font = new Font("Arial", 9f))
                {
                    float y = e.MarginBounds.Top, h = font.GetHeight(e.Graphics);
                    while (next < lines.Count && y + h <= e.MarginBounds.Bottom)
                    {
                        e.Graphics.DrawString(lines[next++], font, Brushes.Black, new RectangleF(e.MarginBounds.Left, y, e.MarginBounds.Width, h));
                        y += h;
                    }
                }
                e.HasMorePages = next < lines.Count;
            };
            return doc;
        }
    }
}
