// Stands in for the AxHost wrapper that hosts an ActiveX control (OcxState, ISupportInitialize): the base
// of the scanner and image viewer stand-ins, which draw their current page themselves.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using System.Windows.Forms;

namespace ActiveX
{
    public abstract class AxControl : ScrollableControl, ISupportInitialize
    {
        Image picture;
        int view;
        protected float zoom;   // 0 = fit the page to the control

        protected AxControl() { DoubleBuffered = true; BackColor = Color.Gray; AutoScroll = true; }

        public AxHost.State OcxState { get; set; }
        public void BeginInit() { }
        public void EndInit() { }

        // 1 to 9 show the page at 25% steps, 10 and above fit it to the control.
        public int View { get => view; set { view = value; zoom = value >= 1 && value <= 9 ? value * 0.25f : 0; Redraw(); } }

        protected Image Picture { get => picture; set { picture = value; Redraw(); } }

        protected void Redraw()
        {
            AutoScrollMinSize = picture != null && zoom > 0 ? new Size((int)(picture.Width * zoom), (int)(picture.Height * zoom)) : Size.Empty;
            Invalidate();
        }

        protected float PageScale(Image img) => zoom > 0 ? zoom : Math.Min((float)ClientSize.Width / img.Width, (float)ClientSize.Height / img.Height);

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            if (picture == null) return;
            float s = PageScale(picture);
            e.Graphics.DrawImage(picture, AutoScrollPosition.X, AutoScrollPosition.Y, picture.Width * s, picture.Height * s);
        }

        protected override void OnResize(EventArgs e) { base.OnResize(e); Invalidate(); }

        // Saves an image under name, adding "." + type when name has no extension; 1 on success, 0 on failure.
        protected static short SaveImage(Image img, string name, string type)
        {
            try
            {
                if (img == null) return 0;
                type = (type ?? "").Trim().TrimStart('.').ToLowerInvariant();
                if (!Path.HasExtension(name)) name += "." + type;
                img.Save(name, FormatOf(type));
                return 1;
            }
            catch (Exception) { return 0; }
        }

        protected static ImageFormat FormatOf(string type)
        {
            switch (type)
            {
                case "jpg": case "jpeg": return ImageFormat.Jpeg;
                case "png": return ImageFormat.Png;
                case "gif": return ImageFormat.Gif;
                case "tif": case "tiff": return ImageFormat.Tiff;
                default: return ImageFormat.Bmp;
            }
        }
    }
}
