// Stand-in for DevExpress.Utils appearance, formatting and shared enums: plain stored values.
using System;
using System.ComponentModel;
using System.Drawing;

namespace DevExpress.Utils
{
    public enum DefaultBoolean { True, False, Default }
    public enum HorzAlignment { Default, Near, Center, Far }
    public enum VertAlignment { Default, Top, Center, Bottom }
    public enum WordWrap { Default, Wrap, NoWrap }
    public enum Trimming { Default, None, Character, Word, EllipsisCharacter, EllipsisWord, EllipsisPath }
    public enum HKeyPrefix { Default, None, Show, Hide }
    public enum FormatType { None, Numeric, DateTime, Custom }
    public enum Locations { Default, Left, Top, Right, Bottom }
    public enum ToolTipAnchor { Default, Object, Cursor }

    public partial class FormatInfo
    {
        public FormatType FormatType { get; set; }
        public string FormatString { get; set; } = "";
        public IFormatProvider Format { get; set; }

        public string GetDisplayText(object val)
        {
            if (val == null || val is DBNull) return "";
            if (string.IsNullOrEmpty(FormatString)) return Convert.ToString(val);
            if (FormatString.Contains("{")) return string.Format(Format, FormatString, val);
            return val is IFormattable f ? f.ToString(FormatString, Format) : Convert.ToString(val);
        }
    }

    public partial class TextOptions
    {
        internal Action Changed;
        HorzAlignment h; VertAlignment v; WordWrap w;
        public HorzAlignment HAlignment { get => h; set { h = value; Changed?.Invoke(); } }
        public VertAlignment VAlignment { get => v; set { v = value; Changed?.Invoke(); } }
        public WordWrap WordWrap { get => w; set { w = value; Changed?.Invoke(); } }
        public Trimming Trimming { get; set; }
    }

    public partial class AppearanceOptions
    {
        public bool UseFont { get; set; }
        public bool UseForeColor { get; set; }
        public bool UseBackColor { get; set; }
        public bool UseTextOptions { get; set; }
        public bool UseImage { get; set; }
    }

    /// <summary>Colours, font and text options; owners listen to Changed to apply them.</summary>
    public partial class AppearanceObject
    {
        Font font; Color foreColor = Color.Empty, backColor = Color.Empty;
        public event EventHandler Changed;
        public AppearanceObject() { TextOptions.Changed = OnChanged; }
        public AppearanceOptions Options { get; } = new AppearanceOptions();
        public TextOptions TextOptions { get; } = new TextOptions();
        public Font Font { get => font; set { font = value; Options.UseFont = value != null; OnChanged(); } }
        public Color ForeColor { get => foreColor; set { foreColor = value; Options.UseForeColor = !value.IsEmpty; OnChanged(); } }
        public Color BackColor { get => backColor; set { backColor = value; Options.UseBackColor = !value.IsEmpty; OnChanged(); } }
        public Color BackColor2 { get; set; }
        public Color BorderColor { get; set; }
        public Image Image { get; set; }
        protected void OnChanged() => Changed?.Invoke(this, EventArgs.Empty);

        /// <summary>
        /// Reset clears only the font and the fore and back colours. Options flags, TextOptions,
        /// BackColor2, BorderColor and Image keep their values. In DevExpress, Reset returns every
        /// appearance setting to its default.
        /// </summary>
        public void Reset() { font = null; foreColor = backColor = Color.Empty; OnChanged(); }
        /// <summary>
        /// Assign does not copy the Options flags or TextOptions.Trimming. After Font, ForeColor
        /// and BackColor are copied, the Use flags keep whatever they held before. In DevExpress,
        /// Assign copies the options together with the values.
        /// </summary>
        public void Assign(AppearanceObject source)
        {
            if (source == null) return;
            font = source.font; foreColor = source.foreColor; backColor = source.backColor;
            BackColor2 = source.BackColor2; BorderColor = source.BorderColor; Image = source.Image;
            TextOptions.HAlignment = source.TextOptions.HAlignment; TextOptions.VAlignment = source.TextOptions.VAlignment; TextOptions.WordWrap = source.TextOptions.WordWrap;
            OnChanged();
        }
        internal static StringAlignment ToAlign(HorzAlignment h) => h == HorzAlignment.Center ? StringAlignment.Center : h == HorzAlignment.Far ? StringAlignment.Far : StringAlignment.Near;

        /// <summary>Applies the colours and font that are set to a control.</summary>
        internal void ApplyTo(System.Windows.Forms.Control c)
        {
            if (c == null) return;
            if (font != null) c.Font = font;
            if (!foreColor.IsEmpty) c.ForeColor = foreColor;
            if (!backColor.IsEmpty) c.BackColor = backColor;
        }
        internal void Bind(System.Windows.Forms.Control c) { Changed += (s, e) => ApplyTo(c); }
        internal void ApplyToStyle(System.Windows.Forms.DataGridViewCellStyle st)
        {
            if (font != null) st.Font = font;
            if (!foreColor.IsEmpty) st.ForeColor = foreColor;
            if (!backColor.IsEmpty) st.BackColor = backColor;
            if (TextOptions.HAlignment != HorzAlignment.Default)
                st.Alignment = TextOptions.HAlignment == HorzAlignment.Center ? System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter : TextOptions.HAlignment == HorzAlignment.Far ? System.Windows.Forms.DataGridViewContentAlignment.MiddleRight : System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft;
            if (TextOptions.WordWrap == WordWrap.Wrap) st.WrapMode = System.Windows.Forms.DataGridViewTriState.True;
        }
    }

    public partial class SerializableAppearanceObject : AppearanceObject { }

    public partial class AppearanceDefault : AppearanceObject { }
}

namespace DevExpress.Utils
{
    /// <summary>Mouse event data that a handler may mark as handled.</summary>
    public partial class DXMouseEventArgs : System.Windows.Forms.MouseEventArgs
    {
        public DXMouseEventArgs(System.Windows.Forms.MouseEventArgs e) : base(e.Button, e.Clicks, e.X, e.Y, e.Delta) { }
        public DXMouseEventArgs(System.Windows.Forms.MouseButtons buttons, int clicks, int x, int y, int delta) : base(buttons, clicks, x, y, delta) { }
        public bool Handled { get; set; }
        public static DXMouseEventArgs GetMouseArgs(System.EventArgs e) => e as DXMouseEventArgs ?? (e is System.Windows.Forms.MouseEventArgs m ? new DXMouseEventArgs(m) : null);
        public static DXMouseEventArgs GetMouseArgs(System.Windows.Forms.Control c, System.EventArgs e) => GetMouseArgs(e) ?? new DXMouseEventArgs(System.Windows.Forms.Control.MouseButtons, 1, c.PointToClient(System.Windows.Forms.Control.MousePosition).X, c.PointToClient(System.Windows.Forms.Control.MousePosition).Y, 0);
    }
}
