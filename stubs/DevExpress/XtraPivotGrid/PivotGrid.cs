// Stand-in for DevExpress.XtraPivotGrid.PivotGridControl: holds its data source and fields and shows the rows in a DataGridView.
using System.Collections;
using System.ComponentModel;
using System.Windows.Forms;

namespace DevExpress.XtraPivotGrid
{
    public enum PivotArea { RowArea, ColumnArea, FilterArea, DataArea }

    public partial class PivotGridField
    {
        public PivotGridField() { }
        public PivotGridField(string fieldName, PivotArea area) { FieldName = fieldName; Area = area; }
        public string FieldName { get; set; }
        public string Caption { get; set; }
        public PivotArea Area { get; set; }
        public int AreaIndex { get; set; } = -1;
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
        public void RetrieveFields() { Fields.Clear(); if (dataSource != null) foreach (PropertyDescriptor pd in ListBindingHelper.GetListItemProperties(dataSource)) Fields.Add(pd.Name, PivotArea.FilterArea); }
        public void RefreshData() { grid.DataSource = null; grid.DataSource = dataSource; }
        public void BeginInit() { }
        public void EndInit() { }
    }
}
