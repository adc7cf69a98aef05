// Stands in for the scanner ActiveX control (AxSCANNERLib.AxScanner): a device with one source that scans
// blank pages at the DPI asked, raises EndScan, and saves the pages as an image, TIFF, PDF or DOCX file.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Imaging;
using System.Globalization;
using System.IO;
using System.IO.Compression;
using System.Linq;
using System.Runtime.InteropServices;
using Encoding = System.Text.Encoding;

namespace AxSCANNERLib
{
    /// <summary>
    /// Scanned pages are kept as Bitmaps in pages, and active holds the 1-based shown page, or 0
    /// when there is none. SetActivePageNo clamps its argument into range and hands that page to
    /// Picture for drawing. Scan adds a white page of DPI*17/2 by DPI*11 pixels per side (1700 by
    /// 2200 at the default 200), shows the first new page and raises EndScan before returning.
    /// SaveAll gives per-page files the serial plus index, so out.pdf with serial 5 becomes
    /// out5.pdf, out6.pdf. PDFDrawTextAlign queues notes that are drawn only when a PDF is written.
    /// </summary>
    public class AxScanner : ActiveX.AxControl
    {
        static readonly Encoding Latin1 = Encoding.GetEncoding(28591);
        readonly List<Bitmap> pages = new List<Bitmap>();
        readonly List<string> fonts = new List<string>();
        readonly List<Note> notes = new List<Note>();
        string textColor = "0 0 0";
        short active;

        public event EventHandler EndScan;

        public int FileLeft { get; set; }
        public int TIFCompression { get; set; }
        public bool PDFUseJPEGCompression { get; set; }
        public string PDFAuthor { get; set; }
        public string PDFCreator { get; set; }
        public string PDFKeyword { get; set; }
        public string PDFProducer { get; set; }
        public string PDFTitle { get; set; }
        public string PDFSubject { get; set; }
        public bool PDFOutputPDFA { get; set; }
        public int DPI { get; set; } = 200;
        public int PixelType { get; set; }
        public bool ShowTwainUI { get; set; }
        public bool FeederEnabled { get; set; }
        public bool DuplexEnabled { get; set; }
        public bool ClearImageBuffer { get; set; }
        public short TotalPage => (short)pages.Count;

        public short GetNumImageSources() => 1;
        public string GetImageSourceName(short iIndex) => iIndex == 0 ? "Blank page scanner" : "";
        public bool SelectImageSourceByIndex(short iIndex) => iIndex == 0;
        public void SetCaptureArea(double iLeft, double iTop, double iWidth, double iHeight) { }

        // One letter-size sheet, both sides when duplex is on.
        public short Scan()
        {
            if (ClearImageBuffer) DeleteAllPages();
            int first = pages.Count;
            for (int i = 0; i < (DuplexEnabled ? 2 : 1); i++)
            {
                var page = new Bitmap(DPI * 17 / 2, DPI * 11);
                page.SetResolution(DPI, DPI);
                using (var g = Graphics.FromImage(page)) g.Clear(Color.White);
                pages.Add(page);
            }
            SetActivePageNo((short)(first + 1));
            EndScan?.Invoke(this, EventArgs.Empty);
            return 1;
        }

        public short GetActivePageNo() => active;

        public void SetActivePageNo(short iPageNo)
        {
            active = pages.Count == 0 ? (short)0 : Math.Max((short)1, Math.Min(iPageNo, (short)pages.Count));
            Picture = active > 0 ? pages[active - 1] : null;
        }

        public bool DeletePage(short iPageNo)
        {
            if (iPageNo < 1 || iPageNo > pages.Count) return false;
            pages[iPageNo - 1].Dispose();
            pages.RemoveAt(iPageNo - 1);
            SetActivePageNo(active);
            return true;
        }

        public bool DeleteAllPages()
        {
            pages.ForEach(p => p.Dispose());
            pages.Clear();
            notes.Clear();
            SetActivePageNo(0);
            return true;
        }

        // Rotations change the page at once, so there is nothing left to apply.
        public bool ApplyChange() => pages.Count > 0;
        public void Rotate90() => RotatePage(RotateFlipType.Rotate90FlipNone);
        public void Rotate180() => RotatePage(RotateFlipType.Rotate180FlipNone);
        public void Rotate270() => RotatePage(RotateFlipType.Rotate270FlipNone);

        void RotatePage(RotateFlipType how)
        {
            if (active == 0) return;
            pages[active - 1].RotateFlip(how);
            Redraw();
        }

        public short Save(string strFileName, string strFileType) => SaveImage(Picture, strFileName, strFileType);

        public bool SaveAllPage2TIF(string strFileName, bool bSaveMultiPage2OneFile, short iStartSerialno) =>
            SaveAll(strFileName, bSaveMultiPage2OneFile, iStartSerialno, WriteTif);
        public bool SaveAllPage2PDF(string strFileName, bool bSaveMultiPage2OneFile, short iStartSerialno) =>
            SaveAll(strFileName, bSaveMultiPage2OneFile, iStartSerialno, WritePdf);
        public bool SaveAllPage2Docx(string strFileName, bool bSaveMultiPage2OneFile, short iStartSerialno) =>
            SaveAll(strFileName, bSaveMultiPage2OneFile, iStartSerialno, WriteDocx);

        // All pages in one file, or one file per page with the serial number added to the name.
        bool SaveAll(string name, bool oneFile, short serial, Action<string, int, int> write)
        {
            if (pages.Count == 0) return false;
            try
            {
                if (oneFile) write(name, 0, pages.Count);
                else
                    for (int i = 0; i < pages.Count; i++)
                        write(Path.Combine(Path.GetDirectoryName(name), Path.GetFileNameWithoutExtension(name) + (serial + i) + Path.GetExtension(name)), i, 1);
                return true;
            }
            catch (Exception) { return false; }
        }

        // Uncompressed RGB, one directory per page (the platform's encoder cannot add frames).
        void WriteTif(string name, int first, int count)
        {
            using (var w = new BinaryWriter(File.Create(name)))
            {
                w.Write(0x002A4949u);
                long link = w.BaseStream.Position;
                w.Write(0u);
                for (int i = 0; i < count; i++)
                {
                    var p = pages[first + i];
                    int pw = p.Width, ph = p.Height;
                    uint data = (uint)w.BaseStream.Position;
                    var bd = p.LockBits(new Rectangle(0, 0, pw, ph), ImageLockMode.ReadOnly, PixelFormat.Format24bppRgb);
                    var row = new byte[pw * 3];
                    for (int y = 0; y < ph; y++)
                    {
                        Marshal.Copy(bd.Scan0 + y * bd.Stride, row, 0, row.Length);
                        for (int x = 0; x < row.Length; x += 3) { var t = row[x]; row[x] = row[x + 2]; row[x + 2] = t; }
                        w.Write(row);
                    }
                    p.UnlockBits(bd);
                    if ((w.BaseStream.Position & 1) != 0) w.Write((byte)0);
                    uint extra = (uint)w.BaseStream.Position;
                    w.Write((ushort)8); w.Write((ushort)8); w.Write((ushort)8);
                    w.Write((uint)p.HorizontalResolution); w.Write(1u); w.Write((uint)p.VerticalResolution); w.Write(1u);
                    uint ifd = (uint)w.BaseStream.Position;
                    w.Seek((int)link, SeekOrigin.Begin); w.Write(ifd); w.Seek(0, SeekOrigin.End);
                    var tags = new (ushort tag, ushort type, uint n, uint v)[] { (256, 4, 1, (uint)pw), (257, 4, 1, (uint)ph), (258, 3, 3, extra),
                        (259, 3, 1, 1), (262, 3, 1, 2), (273, 4, 1, data), (277, 3, 1, 3), (278, 4, 1, (uint)ph), (279, 4, 1, (uint)(pw * 3 * ph)),
                        (282, 5, 1, extra + 6), (283, 5, 1, extra + 14), (296, 3, 1, 2) };
                    w.Write((ushort)tags.Length);
                    foreach (var t in tags)
                    {
                        w.Write(t.tag); w.Write(t.type); w.Write(t.n);
                        if (t.type == 3 && t.n == 1) { w.Write((ushort)t.v); w.Write((ushort)0); } else w.Write(t.v);
                    }
                    link = w.BaseStream.Position;
                    w.Write(0u);
                }
            }
        }

        // Blank scans give blank pages: one empty paragraph per page, split by page breaks.
        void WriteDocx(string name, int first, int count)
        {
            using (var zip = new ZipArchive(File.Create(name), ZipArchiveMode.Create))
            {
                void Part(string path, string xml) { using (var w = new StreamWriter(zip.CreateEntry(path).Open())) w.Write(xml); }
                Part("[Content_Types].xml", "<Types xmlns=\"http://schemas.openxmlformats.org/package/2006/content-types\"><Default Extension=\"rels\" ContentType=\"application/vnd.openxmlformats-package.relationships+xml\"/><Default Extension=\"xml\" ContentType=\"application/xml\"/><Override PartName=\"/word/document.xml\" ContentType=\"application/vnd.openxmlformats-officedocument.wordprocessingml.document.main+xml\"/></Types>");
                Part("_rels/.rels", "<Relationships xmlns=\"http://schemas.openxmlformats.org/package/2006/relationships\"><Relationship Id=\"rId1\" Type=\"http://schemas.openxmlformats.org/officeDocument/2006/relationships/officeDocument\" Target=\"word/document.xml\"/></Relationships>");
                Part("word/document.xml", "<w:document xmlns:w=\"http://schemas.openxmlformats.org/wordprocessingml/2006/main\"><w:body>" +
                    string.Join("<w:p><w:r><w:br w:type=\"page\"/></w:r></w:p>", Enumerable.Repeat("<w:p/>", count)) + "</w:body></w:document>");
            }
        }

        public void PDFInitAnnotation() => notes.Clear();

        public int PDFAddFont(string strFontName, bool bBold, bool bItalic)
        {
            fonts.Add("Helvetica" + (bBold || bItalic ? "-" : "") + (bBold ? "Bold" : "") + (bItalic ? "Oblique" : ""));
            return fonts.Count;
        }

        // The standard PDF fonts need no embedding.
        public bool PDFEmbedFont(int iFontID) => iFontID >= 1 && iFontID <= fonts.Count;

        public bool PDFSetTextColor(short iRed, short iGreen, short iBlue)
        {
            textColor = string.Join(" ", new[] { iRed, iGreen, iBlue }.Select(c => (c / 255.0).ToString("0.###", CultureInfo.InvariantCulture)));
            return true;
        }

        // iPageNo 0 stamps every page; iAlign 0 left, 1 centre, 2 right; positions in points from the top left.
        public bool PDFDrawTextAlign(int iPageNo, int iX, int iY, string strText, int iFontID, short iFontSize, short iAlign)
        {
            if (!PDFEmbedFont(iFontID)) return false;
            notes.Add(new Note { Page = iPageNo, X = iX, Y = iY, Text = strText ?? "", Font = iFontID, Size = iFontSize, Align = iAlign, Color = textColor });
            return true;
        }

        class Note
        {
            public int Page, X, Y, Font, Size, Align;
            public string Text, Color;

            public string Pdf(int w, int h)
            {
                int tw = Size * Text.Length / 2, x = Align == 1 ? (w - tw) / 2 + X : Align == 2 ? w - tw - X : X;
                return $"BT /F{Font} {Size} Tf {Color} rg {x} {h - Y - Size} Td {Str(Text)} Tj ET\n";
            }
        }

        static string Str(string s) => "(" + (s ?? "").Replace("\\", "\\\\").Replace("(", "\\(").Replace(")", "\\)") + ")";

        // Each page is its JPEG image, with the annotations drawn over it.
        void WritePdf(string name, int first, int count)
        {
            var ms = new MemoryStream();
            var offsets = new List<long>();
            void W(string s) { var b = Latin1.GetBytes(s); ms.Write(b, 0, b.Length); }
            void Obj(string dict, byte[] stream = null)
            {
                offsets.Add(ms.Position);
                W($"{offsets.Count} 0 obj\n{dict}\n");
                if (stream != null) { W("stream\n"); ms.Write(stream, 0, stream.Length); W("\nendstream\n"); }
                W("endobj\n");
            }
            int b0 = 4 + fonts.Count;
            W("%PDF-1.4\n");
            Obj("<< /Type /Catalog /Pages 2 0 R >>");
            Obj($"<< /Type /Pages /Kids [{string.Join(" ", Enumerable.Range(0, count).Select(i => $"{b0 + 3 * i + 2} 0 R"))}] /Count {count} >>");
            Obj($"<< /Title {Str(PDFTitle)} /Author {Str(PDFAuthor)} /Subject {Str(PDFSubject)} /Keywords {Str(PDFKeyword)} /Creator {Str(PDFCreator)} /Producer {Str(PDFProducer)} >>");
            foreach (var f in fonts) Obj($"<< /Type /Font /Subtype /Type1 /BaseFont /{f} /Encoding /WinAnsiEncoding >>");
            var fontRes = string.Concat(fonts.Select((f, i) => $"/F{i + 1} {4 + i} 0 R "));
            for (int i = 0; i < count; i++)
            {
                var p = pages[first + i];
                int w = (int)(p.Width * 72 / p.HorizontalResolution), h = (int)(p.Height * 72 / p.VerticalResolution);
                var jpg = new MemoryStream();
                p.Save(jpg, ImageFormat.Jpeg);
                Obj($"<< /Type /XObject /Subtype /Image /Width {p.Width} /Height {p.Height} /ColorSpace /DeviceRGB /BitsPerComponent 8 /Filter /DCTDecode /Length {jpg.Length} >>", jpg.ToArray());
                var content = Latin1.GetBytes($"q {w} 0 0 {h} 0 0 cm /Im0 Do Q\n" + string.Concat(notes.Where(n => n.Page == 0 || n.Page == first + i + 1).Select(n => n.Pdf(w, h))));
                Obj($"<< /Length {content.Length} >>", content);
                Obj($"<< /Type /Page /Parent 2 0 R /MediaBox [0 0 {w} {h}] /Resources << /XObject << /Im0 {b0 + 3 * i} 0 R >> /Font << {fontRes}>> >> /Contents {b0 + 3 * i + 1} 0 R >>");
            }
            long xref = ms.Position;
            W($"xref\n0 {offsets.Count + 1}\n0000000000 65535 f \n" + string.Concat(offsets.Select(o => $"{o:0000000000} 00000 n \n")) +
              $"trailer\n<< /Size {offsets.Count + 1} /Root 1 0 R /Info 3 0 R >>\nstartxref\n{xref}\n%%EOF\n");
            File.WriteAllBytes(name, ms.ToArray());
        }
    }
}
