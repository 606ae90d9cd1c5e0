// Stand-in for DevExpress.XtraCharts.ChartControl and DevExpress.DashboardWin.DashboardViewer: plain controls that hold their data
// (drawing charts and dashboards is not done here); images are pictures of the control.
using System;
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
        public ChartControl() { BackColor = Color.White; Size = new Size(300, 200); }
        public object DataSource { get; set; }
        public void ExportToImage(Stream stream, ImageFormat format)
        {
            using (var bmp = new Bitmap(Math.Max(1, Width), Math.Max(1, Height)))
            {
                DrawToBitmap(bmp, new Rectangle(Point.Empty, bmp.Size));
                bmp.Save(stream, format);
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
