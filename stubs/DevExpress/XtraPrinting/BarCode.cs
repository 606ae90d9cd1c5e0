// Stand-in for DevExpress.XtraPrinting.BarCode (Code 128 generator), the bar code brick and DevExpress.XtraEditors.BarCodeControl:
// the bars are computed from the text (Code 128 set B, or set C for even runs of digits, with its check symbol) and drawn.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;
using DevExpress.XtraPrinting.BarCode;

namespace DevExpress.XtraPrinting.BarCode
{
    /// <summary>
    /// Code 128 generation and painting for the report brick and the editor control. Pattern turns
    /// the text into bar and space widths in modules. Paint scales those modules to the rectangle's
    /// width, or caps a fixed module at it, rotates about the rectangle's centre and writes the
    /// text under the bars.
    /// </summary>
    public enum BarCodeOrientation { Normal, RotateLeft, RotateRight, UpsideDown }
    public enum Code128Charset { CharsetAuto, CharsetA, CharsetB, CharsetC }

    public abstract partial class BarCodeGeneratorBase
    {
        public bool CalcCheckSum { get; set; } = true;
        /// <summary>Bar and space widths in modules, starting with a bar.</summary>
        internal abstract List<int> Pattern(string text);
    }

    public partial class Code128Generator : BarCodeGeneratorBase
    {
        public Code128Charset CharacterSet { get; set; }
        static readonly string[] Codes = {
            "212222","222122","222221","121223","121322","131222","122213","122312","132212","221213","221312","231212","112232","122132","122231","113222","123122","123221","223211","221132",
            "221231","213212","223112","312131","311222","321122","321221","312212","322112","322211","212123","212321","232121","111323","131123","131321","112313","132113","132311","211313",
            "231113","231311","112133","112331","132131","113123","113321","133121","313121","211331","231131","213113","213311","213131","311123","311321","331121","312113","312311","332111",
            "314111","221411","431111","111224","111422","121124","121421","141122","141221","112214","112412","122114","122411","142112","142211","241211","221114","413111","241112","134111",
            "111242","121142","121241","114212","124112","124211","411212","421112","421211","212141","214121","412121","111143","111341","131141","114113","114311","411113","411311","113141",
            "114131","311141","411131","211412","211214","211232","2331112" };
        internal override List<int> Pattern(string text)
        {
            text = text ?? "";
            var vals = new List<int>();
            // With CharsetAuto the whole text decides the set: only two or more digits in an even
            // count take set C. For example, "1234" gives start 105, values 12 and 34, and check
            // (105 + 12·1 + 34·2) % 103 = 82. Other text goes wholly to set B.
            bool digits = text.Length >= 2 && text.Length % 2 == 0 && System.Linq.Enumerable.All(text, char.IsDigit) && CharacterSet != Code128Charset.CharsetB && CharacterSet != Code128Charset.CharsetA;
            if (digits || CharacterSet == Code128Charset.CharsetC) { vals.Add(105); for (int i = 0; i + 1 < text.Length; i += 2) vals.Add(int.Parse(text.Substring(i, 2))); }
            else if (CharacterSet == Code128Charset.CharsetA) { vals.Add(103); foreach (var ch in text) vals.Add(ch < 32 ? ch + 64 : ch - 32); }
            else { vals.Add(104); foreach (var ch in text) vals.Add(Math.Max(0, Math.Min(95, ch - 32))); }
            int sum = vals[0]; for (int i = 1; i < vals.Count; i++) sum += vals[i] * i;
            vals.Add(sum % 103); vals.Add(106);
            var p = new List<int>();
            foreach (var v in vals) foreach (var c in Codes[v]) p.Add(c - '0');
            return p;
        }
    }
}

namespace DevExpress.XtraPrinting
{
    internal static class BarCodePainter
    {
        /// <summary>Draws the bars (and the text under them) into r, turned as asked.</summary>
        internal static void Paint(Graphics g, RectangleF r, BarCodeGeneratorBase gen, string text, bool showText, Color fore, Color back, Font font, BarCodeOrientation o, float module, bool autoModule)
        {
            if (back.A > 0) using (var b = new SolidBrush(back)) g.FillRectangle(b, r);
            var st = g.Save();
            bool swap = o == BarCodeOrientation.RotateLeft || o == BarCodeOrientation.RotateRight;
            g.TranslateTransform(r.X + r.Width / 2, r.Y + r.Height / 2);
            g.RotateTransform(o == BarCodeOrientation.RotateRight ? 90 : o == BarCodeOrientation.RotateLeft ? -90 : o == BarCodeOrientation.UpsideDown ? 180 : 0);
            float w = swap ? r.Height : r.Width, h = swap ? r.Width : r.Height;
            var pat = (gen ?? new Code128Generator()).Pattern(text);
            int total = 0; foreach (var x in pat) total += x;
            float textH = showText ? TextoGdi.LineHeight(g, font) : 0;
            float m = autoModule || module <= 0 ? w / Math.Max(1, total) : Math.Min(module * GraphicsUnitConverter.Dpi(g.PageUnit) / 100f, w / Math.Max(1, total));
            float x0 = -total * m / 2, y0 = -h / 2, barH = Math.Max(1, h - textH);
            using (var b = new SolidBrush(fore))
            {
                bool bar = true; float x = x0;
                foreach (var n in pat) { if (bar) g.FillRectangle(b, x, y0, n * m, barH); x += n * m; bar = !bar; }
                if (showText) TextoGdi.DrawString(g, text ?? "", font, b, new RectangleF(-w / 2, y0 + barH, w, textH), new StringFormat { Alignment = StringAlignment.Center });
            }
            g.Restore(st);
        }
    }

    public partial class BarCodeBrick : VisualBrick
    {
        public BarCodeBrick() { Style.Sides = BorderSide.None; }
        public BarCodeGeneratorBase Generator { get; set; } = new Code128Generator();
        public string Text { get; set; } = "";
        public Color ForeColor { get; set; } = Color.Black;
        public Font Font { get; set; }
        public BarCodeOrientation Orientation { get; set; }
        public bool ShowText { get; set; } = true;
        public bool AutoModule { get; set; }
        public double Module { get; set; } = 2;
        public bool UseTextAsDefaultHint { get; set; }
        public TextAlignment Alignment { get; set; }
        internal override void Draw(Graphics g, RectangleF r, DocPage page)
        {
            DrawFrame(g, r);
            BarCodePainter.Paint(g, r, Generator, Text, ShowText, ForeColor, Color.Transparent, Font ?? new Font("Arial", 8f), Orientation, (float)Module, AutoModule);
        }
    }
}

namespace DevExpress.XtraEditors
{
    /// <summary>A control that draws the bar code of its Text.</summary>
    public partial class BarCodeControl : Control
    {
        BarCodeOrientation orientation;
        public BarCodeControl() { SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer | ControlStyles.AllPaintingInWmPaint, true); BackColor = Color.White; }
        public BarCodeGeneratorBase Symbology { get; set; } = new Code128Generator();
        public XtraEditors.Controls.BorderStyles BorderStyle { get; set; }
        public BarCodeOrientation Orientation { get => orientation; set { orientation = value; Invalidate(); } }
        public bool ShowText { get; set; } = true;
        /// <summary>
        /// HorizontalAlignment and BorderStyle are only stored here; Paint always centres the bars
        /// and draws no border.
        /// </summary>
        public Utils.HorzAlignment HorizontalAlignment { get => hAlign; set { hAlign = value; Invalidate(); } }
        Utils.HorzAlignment hAlign;
        public bool AutoModule { get; set; } = true;
        public double Module { get; set; } = 2;
        protected override void OnTextChanged(EventArgs e) { base.OnTextChanged(e); Invalidate(); }
        protected override void OnPaint(PaintEventArgs e)
        {
            var r = new RectangleF(Padding.Left, Padding.Top, Width - Padding.Horizontal, Height - Padding.Vertical);
            XtraPrinting.BarCodePainter.Paint(e.Graphics, r, Symbology, Text, ShowText, ForeColor, BackColor, Font, orientation, (float)Module, AutoModule);
        }
    }
}
