// Stand-ins added for 014 DorraLor: the pivot grid, the chart and the alert window are DevExpress
// engines that are not rebuilt here. The pivot grid shows its source rows in a table and keeps its
// column layout in a file; the chart keeps its data source; the alert is a small window that shows
// a caption and text for a while in a corner of the screen.
using System;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using System.Xml.Linq;

namespace DevExpress.XtraPivotGrid
{
    public partial class PivotGridControl : Control, System.ComponentModel.ISupportInitialize
    {
        readonly DataGridView grid = new DataGridView { Dock = DockStyle.Fill, ReadOnly = true, AllowUserToAddRows = false, AllowUserToOrderColumns = true };
        object dataSource;
        public PivotGridControl() { Controls.Add(grid); Size = new Size(400, 300); }
        public object DataSource { get => dataSource; set { dataSource = value; grid.DataSource = value; } }
        public void BeginInit() { }
        public void EndInit() { }
        /// <summary>Writes the order and visibility of the columns.</summary>
        public void SaveLayoutToXml(string path) =>
            new XDocument(new XElement("Pivot", grid.Columns.Cast<DataGridViewColumn>().Select(c =>
                new XElement("Field", new XAttribute("Name", c.DataPropertyName), new XAttribute("Index", c.DisplayIndex), new XAttribute("Visible", c.Visible))))).Save(path);
        public void RestoreLayoutFromXml(string path)
        {
            foreach (var e in XDocument.Load(path).Root.Elements("Field"))
            {
                var c = grid.Columns.Cast<DataGridViewColumn>().FirstOrDefault(x => x.DataPropertyName == (string)e.Attribute("Name"));
                if (c == null) continue;
                c.Visible = (bool)e.Attribute("Visible");
                c.DisplayIndex = Math.Min((int)e.Attribute("Index"), grid.Columns.Count - 1);
            }
        }
    }
}

namespace DevExpress.XtraCharts
{
    public partial class ChartControl : Control, System.ComponentModel.ISupportInitialize
    {
        public ChartControl() { Size = new Size(400, 300); }
        public object DataSource { get; set; }
        public void BeginInit() { }
        public void EndInit() { }
    }
}

namespace DevExpress.XtraBars.Alerter
{
    public enum AlertFormLocation { TopLeft, TopRight, BottomLeft, BottomRight }
    public partial class AlertClickEventArgs : EventArgs
    {
        public AlertClickEventArgs(string caption, string text, string hotTrackedText) { Caption = caption; Text = text; HotTrackedText = hotTrackedText; }
        public string Caption { get; }
        public string Text { get; }
        public string HotTrackedText { get; }
    }
    public delegate void AlertClickEventHandler(object sender, AlertClickEventArgs e);

    public partial class AlertControl : System.ComponentModel.Component
    {
        public AlertControl() { }
        public AlertControl(System.ComponentModel.IContainer container) { container?.Add(this); }
        public int AutoFormDelay { get; set; } = 5000;
        public AlertFormLocation FormLocation { get; set; } = AlertFormLocation.BottomRight;
        public event AlertClickEventHandler AlertClick;

        public void Show(Form owner, string caption, string text) => Show(owner, caption, text, "", null);
        public void Show(Form owner, string caption, string text, string hotTrackedText, Image image)
        {
            var f = new Form { FormBorderStyle = FormBorderStyle.FixedToolWindow, ShowInTaskbar = false, TopMost = true, Text = caption, Size = new Size(320, 120), StartPosition = FormStartPosition.Manual };
            var l = new Label { Dock = DockStyle.Fill, Text = text + (string.IsNullOrEmpty(hotTrackedText) ? "" : Environment.NewLine + hotTrackedText), Padding = new Padding(6) };
            if (image != null) { l.Image = image; l.ImageAlign = ContentAlignment.MiddleLeft; }
            l.Click += (s, e) => AlertClick?.Invoke(this, new AlertClickEventArgs(caption, text, hotTrackedText));
            f.Controls.Add(l);
            var a = Screen.PrimaryScreen.WorkingArea;
            bool derecha = FormLocation == AlertFormLocation.TopRight || FormLocation == AlertFormLocation.BottomRight;
            bool abajo = FormLocation == AlertFormLocation.BottomLeft || FormLocation == AlertFormLocation.BottomRight;
            f.Location = new Point(derecha ? a.Right - f.Width : a.Left, abajo ? a.Bottom - f.Height : a.Top);
            var t = new Timer { Interval = Math.Max(AutoFormDelay, 1) };
            t.Tick += (s, e) => { t.Dispose(); f.Close(); };
            f.FormClosed += (s, e) => t.Dispose();
            f.Show(owner);
            t.Start();
        }
    }
}
