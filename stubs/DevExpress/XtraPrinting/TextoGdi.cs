// Used by 025_DrameZa (reports laid out in millimetres): text of the bricks drawn in device pixels. libgdiplus (Mono's
// System.Drawing) places text in pixels whatever the Graphics' PageUnit, and draws nothing for a layout rectangle, so a
// report in millimetres lost its texts. The rectangle is taken to the device (through the world transform and the page unit) and the text
// drawn there; fonts keep their size in points. Texts are measured in pixels too. The widths of glyphs vary with their size
// in pixels, so a page is drawn with its texts laid out as they were measured, at 300 dpi (Unidad > 0): libgdiplus sizes
// glyphs at 96 pixels an inch on a picture of any resolution, and writes them on the printer in points (Unidad: glyph
// units a device pixel).
using System;
using System.Drawing;
using System.Drawing.Drawing2D;

namespace DevExpress.XtraPrinting
{
    internal static class TextoGdi
    {
        internal static float Unidad;
        const float Medida = 300f / 96f;
        static Font Escalada(Font f, float k) => k == 1 ? f : new Font(f.FontFamily, f.Size * k, f.Style, f.Unit);
        internal static void DrawString(Graphics g, string text, Font font, Brush brush, RectangleF r, StringFormat format)
        {
            var p = new[] { r.Location, new PointF(r.Right, r.Top), new PointF(r.Left, r.Bottom) };
            ToDevice(g, p);
            float w = Distance(p[0], p[1]), h = Distance(p[0], p[2]);
            var st = g.Save();
            g.ResetTransform();
            g.PageUnit = GraphicsUnit.Pixel;
            g.TranslateTransform(p[0].X, p[0].Y);
            g.RotateTransform((float)(Math.Atan2(p[1].Y - p[0].Y, p[1].X - p[0].X) * 180 / Math.PI));
            float k = Unidad > 0 ? g.DpiX / 300f : 1;
            if (Unidad > 0) g.ScaleTransform(k * Unidad, k * Unidad);
            var fe = Escalada(font, Unidad > 0 ? Medida : 1);
            // on the printer libgdiplus clips at the rectangle scaled twice: the text is laid out in it, unclipped; a pixel
            // more of width, as a text laid out in exactly its measured width wraps its last word
            if (Unidad > 0 && Unidad != 1) { format = (StringFormat)(format ?? new StringFormat()).Clone(); format.FormatFlags |= StringFormatFlags.NoClip; }
            g.DrawString(text ?? "", fe, brush, new RectangleF(0, 0, w / k + 1, h / k), format);
            if (fe != font) fe.Dispose();
            g.Restore(st);
        }
        /// <summary>Size of a text in a page unit, measured in pixels (width limits the lines when given).</summary>
        internal static SizeF Measure(Graphics g, GraphicsUnit unit, string text, Font font, int width = 0, StringFormat format = null)
        {
            g.PageUnit = GraphicsUnit.Pixel;
            float k = GraphicsUnitConverter.Dpi(unit) / g.DpiX / Medida;
            using (var f = Escalada(font, Medida))
            {
                var s = width > 0 ? g.MeasureString(text ?? "", f, (int)(width / k), format) : g.MeasureString(text ?? "", f);
                return new SizeF(s.Width * k, s.Height * k);
            }
        }

        /// <summary>Height of a line of the font in the Graphics' world units.</summary>
        internal static float LineHeight(Graphics g, Font font)
        {
            var p = new[] { new PointF(0, 0), new PointF(0, 1) };
            ToDevice(g, p);
            var st = g.Save();
            g.ResetTransform();
            g.PageUnit = GraphicsUnit.Pixel;
            float px; using (var f = Escalada(font, Unidad > 0 ? Medida : 1)) px = g.MeasureString("0", f).Height * (Unidad > 0 ? g.DpiX / 300f : 1);
            g.Restore(st);
            return px / Math.Max(0.0001f, Distance(p[0], p[1]));
        }
        /// <summary>World to device pixels: the world transform, then the page unit and scale (libgdiplus has no TransformPoints).</summary>
        static void ToDevice(Graphics g, PointF[] p)
        {
            using (var m = g.Transform) m.TransformPoints(p);
            bool pixels = g.PageUnit == GraphicsUnit.Pixel || g.PageUnit == GraphicsUnit.World || g.PageUnit == GraphicsUnit.Display;
            float perInch = pixels ? g.DpiX : GraphicsUnitConverter.Dpi(g.PageUnit);
            float kx = g.DpiX / perInch * g.PageScale, ky = g.DpiY / perInch * g.PageScale;
            for (int i = 0; i < p.Length; i++) p[i] = new PointF(p[i].X * kx, p[i].Y * ky);
        }
        static float Distance(PointF a, PointF b) => (float)Math.Sqrt((b.X - a.X) * (b.X - a.X) + (b.Y - a.Y) * (b.Y - a.Y));
    }
}
