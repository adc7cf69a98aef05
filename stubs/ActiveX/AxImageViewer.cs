// Stands in for the image viewer ActiveX control (AxSCRIBBLELib.AxImageViewer): shows a page of the image
// file it is given, and zooms, rotates, prints, saves and copies it.
using System;
using System.Drawing;
using System.Drawing.Imaging;
using System.Drawing.Printing;
using System.Windows.Forms;

namespace AxSCRIBBLELib
{
    /// <summary>
    /// LoadMultiPage copies the requested frame into a new Bitmap before the file's Image is
    /// disposed, and setting FileName loads page 1 through it. A page number outside 1 to the frame
    /// count returns 0 and keeps the previous picture. Zooming multiplies the current scale.
    /// </summary>
    public class AxImageViewer : ActiveX.AxControl
    {
        string fileName;
        short totalPage;

        public string FileName { get => fileName; set => LoadMultiPage(value, 1); }

        public short GetTotalPage() => totalPage;

        public short LoadMultiPage(string strFileName, short iPageNo)
        {
            fileName = strFileName;
            try
            {
                using (var img = Image.FromFile(strFileName))
                {
                    try { totalPage = (short)img.GetFrameCount(FrameDimension.Page); } catch (Exception) { totalPage = 1; }
                    if (iPageNo < 1 || iPageNo > totalPage) return 0;
                    if (totalPage > 1) img.SelectActiveFrame(FrameDimension.Page, iPageNo - 1);
                    var old = Picture;
                    Picture = new Bitmap(img);
                    old?.Dispose();
                }
                return iPageNo;
            }
            catch (Exception) { totalPage = 0; Picture = null; return 0; }
        }

        public void Rotate180() { Picture?.RotateFlip(RotateFlipType.Rotate180FlipNone); Redraw(); }

        public void ZoomIn() => SetZoom(1.25f);
        public void ZoomOut() => SetZoom(0.8f);

        void SetZoom(float factor)
        {
            if (Picture == null) return;
            zoom = PageScale(Picture) * factor;
            Redraw();
        }

        public short PrintImage(bool bShow)
        {
            if (Picture == null) return 0;
            using (var doc = new PrintDocument())
            {
                doc.PrintPage += (s, e) =>
                {
                    var m = e.MarginBounds;
                    float f = Math.Min((float)m.Width / Picture.Width, (float)m.Height / Picture.Height);
                    e.Graphics.DrawImage(Picture, m.X, m.Y, Picture.Width * f, Picture.Height * f);
                };
                if (bShow)
                    using (var dlg = new PrintDialog { Document = doc })
                        if (dlg.ShowDialog(this) != DialogResult.OK) return 0;
                try { doc.Print(); return 1; } catch (Exception) { return 0; }
            }
        }

        public short Save(string strFileName, string strFileType) => SaveImage(Picture, strFileName, strFileType);

        public bool Copy2Clipboard()
        {
            if (Picture == null) return false;
            Clipboard.SetImage(Picture);
            return true;
        }
    }
}
