// Stand-in for DevExpress.XtraPivotGrid.PivotGridControl: holds its data source and fields and shows the rows in a DataGridView;
// its layout file keeps the columns' order and visibility.
using System.Collections;
using System.ComponentModel;
using System.Linq;
using System.Windows.Forms;
using System.Xml.Linq;

namespace DevExpress.XtraPivotGrid
{
    /// <summary>
    /// The pivot grid here lists the data source's rows unchanged in a read-only DataGridView.
    /// Fields and areas are stored but unused, so nothing is grouped or summed as in DevExpress,
    /// and the layout XML keeps only each column's display index and visibility.
    /// </summary>
    public enum PivotArea { RowArea, ColumnArea, FilterArea, DataArea }

    public partial class PivotGridField
    {
        public PivotGridField() { }
        public PivotGridField(string fieldName, PivotArea area) { FieldName = fieldName; Area = area; }
        public string FieldName { get; set; }
        public string Caption { get; set; }
        public PivotArea Area { get; set; }
        public bool Visible { get; set; } = true;
        public string Name { get; set; }
    }
    public partial class PivotGridFieldCollection : CollectionBase
    {
        public PivotGridField this[int index] => (PivotGridField)List[index];
        public int Add(PivotGridField f) => List.Add(f);
        public PivotGridField Add(string fieldName, PivotArea area) { var f = new PivotGridField(fieldName, area); List.Add(f); return f; }
        public void AddRange(PivotGridField[] fs) { foreach (var f in fs) List.Add(f); }
    }

    public partial class PivotGridControl : Control, ISupportInitialize
    {
        readonly DataGridView grid = new DataGridView { Dock = DockStyle.Fill, ReadOnly = true, AllowUserToAddRows = false };
        object dataSource;
        public PivotGridControl() { Controls.Add(grid); }
        public object DataSource { get => dataSource; set { dataSource = value; grid.DataSource = value; } }
        public string DataMember { get => grid.DataMember; set => grid.DataMember = value; }
        public PivotGridFieldCollection Fields { get; } = new PivotGridFieldCollection();
        public void RefreshData() { grid.DataSource = null; grid.DataSource = dataSource; }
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
                c.DisplayIndex = System.Math.Min((int)e.Attribute("Index"), grid.Columns.Count - 1);
            }
        }
        public void BeginInit() { }
        public void EndInit() { }
    }
}
