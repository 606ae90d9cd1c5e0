// Stand-in for DevExpress.XtraCharts.ChartControl and DevExpress.DashboardWin.DashboardViewer: plain controls that hold their data.
// The chart draws its data source as bars (the series its callers get from a table or a pivot grid): the first column that
// is not a number gives the arguments, each numeric column a series; images are pictures of the chart. Dashboards are listed.
using System;
using System.Collections;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using System.Xml.Linq;

namespace DevExpress.XtraCharts
{
    public partial class ChartControl : Control, System.ComponentModel.ISupportInitialize
    {
        static readonly Color[] Colores = { Color.SteelBlue, Color.IndianRed, Color.SeaGreen, Color.Goldenrod, Color.MediumPurple, Color.Gray };
        object dataSource;
        public ChartControl() { BackColor = Color.White; Size = new Size(300, 200); SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer, true); }
        public object DataSource { get => dataSource; set { dataSource = value; Invalidate(); } }
        public void ExportToImage(Stream stream, ImageFormat format)
        {
            using (var bmp = new Bitmap(Math.Max(1, Width), Math.Max(1, Height)))
            {
                using (var g = Graphics.FromImage(bmp)) Dibujar(g, bmp.Size);
                bmp.Save(stream, format);
            }
        }
        protected override void OnPaint(PaintEventArgs e) { base.OnPaint(e); Dibujar(e.Graphics, ClientSize); }

        /// <summary>Arguments and series (name, a value an argument) of the data source; a pivot grid gives its own source.</summary>
        internal void Datos(out string[] argumentos, out (string nombre, double[] valores)[] series)
        {
            object ds = dataSource is XtraPivotGrid.PivotGridControl pg ? pg.DataSource : dataSource;
            var filas = ds == null ? new object[0] : ListBindingHelper.GetList(ds) as IList ?? new object[0];
            var props = ListBindingHelper.GetListItemProperties(ds ?? new object[0]).Cast<PropertyDescriptor>().ToList();
            Func<Type, bool> numero = t => { t = Nullable.GetUnderlyingType(t) ?? t; return t != typeof(bool) && t != typeof(char) && (t.IsPrimitive || t == typeof(decimal)); };
            var arg = props.FirstOrDefault(p => !numero(p.PropertyType));
            var filasL = filas.Cast<object>().ToList();
            argumentos = filasL.Select((f, i) => arg == null ? (i + 1).ToString() : Convert.ToString(arg.GetValue(f))).ToArray();
            series = props.Where(p => numero(p.PropertyType)).Select(p => (p.DisplayName, filasL.Select(f => { var v = p.GetValue(f); return v == null || v is DBNull ? 0 : Convert.ToDouble(v); }).ToArray())).ToArray();
        }
        void Dibujar(Graphics g, Size size)
        {
            g.Clear(BackColor);
            // Bars come straight from the data source's columns here, one series for each numeric
            // column. The DevExpress ChartControl instead plots the series and data members that
            // are set on it.
            Datos(out var args, out var series);
            if (args.Length == 0 || series.Length == 0) return;
            double max = Math.Max(0, series.Max(s => s.valores.DefaultIfEmpty(0).Max())), min = Math.Min(0, series.Min(s => s.valores.DefaultIfEmpty(0).Min()));
            if (max == min) max = min + 1;
            var font = Font;
            int izq = 50, abajo = 20, arriba = series.Length > 1 ? 20 : 8;
            var area = new RectangleF(izq, arriba, Math.Max(1, size.Width - izq - 8), Math.Max(1, size.Height - arriba - abajo));
            Func<double, float> y = v => (float)(area.Bottom - (v - min) / (max - min) * area.Height);
            g.DrawLine(Pens.Black, area.Left, area.Top, area.Left, area.Bottom);
            g.DrawLine(Pens.Black, area.Left, y(0), area.Right, y(0));
            g.DrawString(max.ToString("0.##"), font, Brushes.Black, 2, area.Top - 6);
            g.DrawString(min.ToString("0.##"), font, Brushes.Black, 2, area.Bottom - 6);
            float grupo = area.Width / args.Length, barra = grupo * 0.8f / series.Length;
            for (int i = 0; i < args.Length; i++)
            {
                for (int k = 0; k < series.Length; k++)
                {
                    float x = area.Left + i * grupo + grupo * 0.1f + k * barra, y0 = y(0), y1 = y(series[k].valores[i]);
                    using (var b = new SolidBrush(Colores[k % Colores.Length])) g.FillRectangle(b, x, Math.Min(y0, y1), Math.Max(1, barra - 1), Math.Abs(y1 - y0));
                }
                g.DrawString(args[i], font, Brushes.Black, new RectangleF(area.Left + i * grupo, area.Bottom + 2, grupo, abajo - 2), new StringFormat { Alignment = StringAlignment.Center, Trimming = StringTrimming.EllipsisCharacter, FormatFlags = StringFormatFlags.NoWrap });
            }
            if (series.Length > 1)
                for (int k = 0; k < series.Length; k++)
                {
                    using (var b = new SolidBrush(Colores[k % Colores.Length])) g.FillRectangle(b, izq + k * 100, 4, 10, 10);
                    g.DrawString(series[k].nombre, font, Brushes.Black, izq + k * 100 + 12, 2);
                }
        }
        public void ExportToImage(string path, ImageFormat format) { using (var f = File.Create(path)) ExportToImage(f, format); }
        public void BeginInit() { }
        public void EndInit() { }
    }
}

namespace DevExpress.DashboardWin
{
    /// <summary>Holds a dashboard definition (XML file) and shows its title and items as a list.</summary>
    public partial class DashboardViewer : UserControl
    {
        readonly ListBox list = new ListBox { Dock = DockStyle.Fill, IntegralHeight = false };
        XDocument doc;
        public DashboardViewer() { Controls.Add(list); }
        public string DashboardSource { get; private set; }
        public void LoadDashboard(string path) { doc = XDocument.Load(path); DashboardSource = path; Show(); MostrarDatos(); }
        public void LoadDashboardLayout(string path) => LeerLayout(path);
        public void SaveDashboardLayout(string path) { (doc ?? new XDocument(new XElement("Dashboard"))).Save(path); }
        new void Show()
        {
            list.Items.Clear();
            if (doc?.Root == null) return;
            var title = doc.Root.Element("Title")?.Attribute("Text")?.Value;
            if (!string.IsNullOrEmpty(title)) list.Items.Add(title);
            foreach (var item in doc.Root.Element("Items")?.Elements() ?? Enumerable.Empty<XElement>())
                list.Items.Add("  " + item.Name.LocalName + ": " + (item.Attribute("Name")?.Value ?? item.Attribute("ComponentName")?.Value ?? ""));
        }
        public void ShowPrintPreview() => XtraPrinting.ExportHelper.PrintControl(this, true);
        public void Print() => XtraPrinting.ExportHelper.PrintControl(this, false);
    }
}
