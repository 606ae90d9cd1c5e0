// Stand-in for DevExpress.XtraGrid.Columns (GridColumn and its options, summaries, filters), DevExpress.Data and grid format rules.
using System;
using System.Collections;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Data;
using DevExpress.Utils;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid.Views.Base;

namespace DevExpress.Data
{
    /// <summary>
    /// Columns join a view through the column collection, which sets or clears their View on insert
    /// and removal and tells the view each time. Column setters push changes on: field, caption,
    /// width, visibility and editor go through ColumnsChanged, filters through FilterChanged, and
    /// sort and group indexes through ApplyFilterAndSort. The internal Silent setters store a value
    /// without telling the view. Setting a VisibleIndex renumbers all visible columns of the view
    /// from zero. Summary items work out their value from the view's current rows on each read.
    /// </summary>
    public enum UnboundColumnType { Bound, Integer, Decimal, DateTime, String, Boolean, Object }
    public enum ColumnSortOrder { None, Ascending, Descending }
    public enum SummaryItemType { Sum, Min, Max, Count, Average, Custom, None }
    public enum ColumnGroupInterval { Default, Value, Date, DateMonth, DateYear, DateRange, Alphabetical, DisplayText }
    public enum ColumnSortMode { Default, Value, DisplayText, Custom }

    public partial class SelectionChangedEventArgs : EventArgs
    {
        public SelectionChangedEventArgs() : this(CollectionChangeAction.Refresh, -1) { }
        public SelectionChangedEventArgs(CollectionChangeAction action, int controllerRow) { Action = action; ControllerRow = controllerRow; }
        public CollectionChangeAction Action { get; }
        public int ControllerRow { get; }
    }
    public delegate void SelectionChangedEventHandler(object sender, SelectionChangedEventArgs e);
}

namespace DevExpress.XtraGrid.Views.Base
{
    [Flags] public enum GridRowCellState { Default = 0, Focused = 1, Selected = 2, FocusedCell = 4, GridFocused = 8, Dirty = 16, Even = 32, Odd = 64 }

    public partial class RowCellCustomDrawEventArgs : EventArgs
    {
        public RowCellCustomDrawEventArgs(Graphics g, Rectangle bounds, AppearanceObject appearance, int rowHandle, Columns.GridColumn column, object cellValue, string displayText)
        { Graphics = g; Bounds = bounds; Appearance = appearance; RowHandle = rowHandle; Column = column; CellValue = cellValue; DisplayText = displayText; }
        public Graphics Graphics { get; }
        public Utils.Drawing.GraphicsCache Cache => new Utils.Drawing.GraphicsCache(Graphics);
        public Rectangle Bounds { get; }
        public AppearanceObject Appearance { get; }
        public int RowHandle { get; }
        public Columns.GridColumn Column { get; }
        public object CellValue { get; }
        public string DisplayText { get; set; }
        public bool Handled { get; set; }
    }
    public delegate void RowCellCustomDrawEventHandler(object sender, RowCellCustomDrawEventArgs e);
}

namespace DevExpress.Utils.Drawing
{
    public partial class GraphicsCache
    {
        public GraphicsCache(Graphics g) { Graphics = g; }
        public Graphics Graphics { get; }
        public void FillRectangle(Brush b, Rectangle r) => Graphics.FillRectangle(b, r);
        public void FillRectangle(Color c, Rectangle r) { using (var b = new SolidBrush(c)) Graphics.FillRectangle(b, r); }
        public void DrawString(string s, Font f, Brush b, Rectangle r, StringFormat sf) => Graphics.DrawString(s, f, b, r, sf);
    }
}

namespace DevExpress.XtraGrid.Columns
{
    public enum FixedStyle { None, Left, Right }

    public partial class OptionsColumn
    {
        internal Action Changed;
        bool allowEdit = true, readOnly;
        public bool AllowEdit { get => allowEdit; set { allowEdit = value; Changed?.Invoke(); } }
        public bool ReadOnly { get => readOnly; set { readOnly = value; Changed?.Invoke(); } }
        public DefaultBoolean AllowSort { get; set; }
        public DefaultBoolean AllowGroup { get; set; }
        public bool FixedWidth { get; set; }
        public bool ShowCaption { get; set; } = true;
        public bool TabStop { get; set; } = true;
    }

    public partial class OptionsColumnFilter
    {
        public AutoFilterCondition AutoFilterCondition { get; set; }
        public FilterPopupMode FilterPopupMode { get; set; }
    }
    public enum AutoFilterCondition { Default, Like, Equals, Contains, BeginsWith, EndsWith }
    public enum FilterPopupMode { Default, List, CheckedList, DateSmart, Date, DateAlt, Excel }

    public partial class ColumnFilterInfo
    {
        public ColumnFilterInfo() { }
        public ColumnFilterInfo(string filterString) { FilterString = filterString ?? ""; }
        public ColumnFilterInfo(string filterString, string displayText) : this(filterString) { DisplayText = displayText; }
        public string FilterString { get; } = "";
        public string DisplayText { get; }
        public object Value { get; set; }
        public static ColumnFilterInfo Empty => new ColumnFilterInfo();
    }

    /// <summary>A column of a grid view: which field it shows and how.</summary>
    public partial class GridColumn : Component
    {
        internal ColumnView View;
        string fieldName, caption; bool visible; int visibleIndex = -1, width = 75, groupIndex = -1, sortIndex = -1;
        ColumnSortOrder sortOrder; ColumnFilterInfo filterInfo = new ColumnFilterInfo(); RepositoryItem columnEdit;
        public GridColumn()
        {
            OptionsColumn.Changed = Changed;
            Summary = new GridColumnSummaryItemCollection(this);
        }
        void Changed() => View?.ColumnsChanged();
        public string Name { get; set; }
        public string FieldName { get => fieldName; set { fieldName = value; Changed(); } }
        public string Caption { get => caption; set { caption = value; Changed(); } }
        public string GetCaption() => string.IsNullOrEmpty(caption) ? SplitName(fieldName) : caption;
        public string GetTextCaption() => GetCaption();
        /// <summary>
        /// Returns the field name unchanged in this stub, so a column without a caption shows the
        /// bare field name, unlike DevExpress, which splits it at capital letters ("OrderDate"
        /// becomes "Order Date").
        /// </summary>
        static string SplitName(string s) => s ?? "";
        public bool Visible
        {
            get => visible;
            set
            {
                if (visible == value) return;
                visible = value;
                if (View != null) { if (value && visibleIndex < 0) visibleIndex = View.Columns.Cast<GridColumn>().Count(c => c.visible) - 1; if (!value) visibleIndex = -1; }
                Changed();
            }
        }
        public int VisibleIndex
        {
            get => visible ? visibleIndex : -1;
            set
            {
                if (value < 0) { visibleIndex = -1; visible = false; Changed(); return; }
                visible = true;
                if (View != null)
                {
                    var others = View.VisibleColumnsOrdered().Where(c => c != this).ToList();
                    others.Insert(Math.Min(value, others.Count), this);
                    for (int i = 0; i < others.Count; i++) others[i].visibleIndex = i;
                }
                else visibleIndex = value;
                Changed();
            }
        }
        public int Width { get => width; set { width = value; Changed(); } }
        internal int WidthSilent { set => width = value; }
        public int MinWidth { get; set; }
        public int AbsoluteIndex => View == null ? -1 : View.Columns.IndexOf(this);
        public RepositoryItem ColumnEdit { get => columnEdit; set { columnEdit = value; Changed(); } }
        public FormatInfo DisplayFormat { get; } = new FormatInfo();
        public OptionsColumn OptionsColumn { get; } = new OptionsColumn();
        public OptionsColumnFilter OptionsFilter { get; } = new OptionsColumnFilter();
        public AppearanceObject AppearanceCell { get; } = new AppearanceObject();
        public AppearanceObject AppearanceHeader { get; } = new AppearanceObject();
        public GridColumnImageOptions ImageOptions { get; } = new GridColumnImageOptions();
        public ColumnFilterInfo FilterInfo { get => filterInfo; set { filterInfo = value ?? new ColumnFilterInfo(); View?.FilterChanged(); } }
        internal ColumnFilterInfo FilterInfoSilent { set => filterInfo = value; }
        public FilterMode FilterMode { get; set; }
        public ColumnSortOrder SortOrder { get => sortOrder; set { sortOrder = value; View?.ApplyFilterAndSort(); } }
        internal ColumnSortOrder SortOrderSilent { set => sortOrder = value; }
        public int SortIndex { get => sortIndex; set { sortIndex = value; if (value >= 0 && sortOrder == ColumnSortOrder.None) sortOrder = ColumnSortOrder.Ascending; if (value < 0) sortOrder = ColumnSortOrder.None; View?.ApplyFilterAndSort(); } }
        public ColumnSortMode SortMode { get; set; }
        public int GroupIndex { get => groupIndex; set { groupIndex = value; View?.ApplyFilterAndSort(); } }
        internal int GroupIndexSilent { set => groupIndex = value; }
        public UnboundColumnType UnboundType { get; set; }
        public string UnboundExpression { get; set; }
        public FixedStyle Fixed { get; set; }
        public string ToolTip { get; set; }
        public object Tag { get; set; }
        public Type ColumnType => View?.Source == null ? typeof(object) : ListBindingHelper.GetListItemProperties(View.Source.DataSource).Find(fieldName ?? "", true)?.PropertyType ?? typeof(object);
        public GridColumnSummaryItemCollection Summary { get; }
        public GridColumnSummaryItem SummaryItem => Summary.Count > 0 ? Summary[0] : Summary.Add(SummaryItemType.None);
        public Views.Grid.GridView GridView => View as Views.Grid.GridView;
        public bool ReadOnly => OptionsColumn.ReadOnly || (columnEdit?.ReadOnly ?? false);
        public bool ShowUnboundExpressionMenu { get; set; }
        public void BestFit() { var g = View?.GridControl?.Grid; if (g == null) return; foreach (DataGridViewColumn dc in g.Columns) if (dc.Tag == this) { dc.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells; width = dc.Width; dc.AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet; } }
        public void ClearFilter() => FilterInfo = new ColumnFilterInfo();
        public override string ToString() => GetCaption();
    }
    public enum FilterMode { Default, Value, DisplayText }

    public partial class GridColumnImageOptions
    {
        public Image Image { get; set; }
        public Utils.Svg.SvgImage SvgImage { get; set; }
        public StringAlignment Alignment { get; set; }
    }

    public partial class GridColumnCollection : CollectionBase, IEnumerable
    {
        readonly ColumnView view;
        internal GridColumnCollection(ColumnView view) { this.view = view; }
        public GridColumn this[int index] => (GridColumn)List[index];
        public GridColumn this[string fieldName] => ColumnByFieldName(fieldName);
        public GridColumn ColumnByFieldName(string fieldName) { foreach (GridColumn c in List) if (string.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase)) return c; return null; }
        public GridColumn ColumnByName(string name) { foreach (GridColumn c in List) if (c.Name == name) return c; return null; }
        public int Add(GridColumn column) => List.Add(column);
        public GridColumn Add() { var c = new GridColumn(); List.Add(c); return c; }
        public GridColumn AddField(string fieldName) { var c = new GridColumn { FieldName = fieldName, Name = "col" + fieldName }; List.Add(c); c.Visible = true; return c; }
        public GridColumn AddVisible(string fieldName) => AddField(fieldName);
        public GridColumn AddVisible(string fieldName, string caption) { var c = AddField(fieldName); c.Caption = caption; return c; }
        public void AddRange(GridColumn[] columns) { foreach (var c in columns) List.Add(c); }
        public void Remove(GridColumn column) => List.Remove(column);
        public int IndexOf(GridColumn column) => List.IndexOf(column);
        public bool Contains(GridColumn column) => List.Contains(column);
        protected override void OnInsertComplete(int index, object value) { ((GridColumn)value).View = view; view.ColumnsChanged(); }
        protected override void OnRemoveComplete(int index, object value) { ((GridColumn)value).View = null; view.ColumnsChanged(); }
        protected override void OnClearComplete() => view.ColumnsChanged();
    }

    /// <summary>A summary of a column over the rows shown: Sum, Count, Min, Max, Average.</summary>
    public partial class GridColumnSummaryItem
    {
        internal GridColumn Column;
        public GridColumnSummaryItem() { }
        public GridColumnSummaryItem(SummaryItemType type, string fieldName, string displayFormat) { SummaryType = type; FieldName = fieldName; DisplayFormat = displayFormat; }
        public SummaryItemType SummaryType { get; set; }
        public string FieldName { get; set; }
        public string DisplayFormat { get; set; }
        public object Tag { get; set; }
        public object SummaryValue
        {
            get
            {
                var v = Column?.View; if (v == null) return null;
                string f = string.IsNullOrEmpty(FieldName) ? Column.FieldName : FieldName;
                var vals = Enumerable.Range(0, v.RowCount).Select(i => v.GetRowCellValue(i, f)).Where(x => x != null && !(x is DBNull)).ToList();
                switch (SummaryType)
                {
                    case SummaryItemType.Count: return vals.Count;
                    case SummaryItemType.Sum: return vals.Sum(x => Convert.ToDecimal(x));
                    case SummaryItemType.Average: return vals.Count == 0 ? (object)null : vals.Average(x => Convert.ToDecimal(x));
                    case SummaryItemType.Min: return vals.Count == 0 ? null : vals.Min();
                    case SummaryItemType.Max: return vals.Count == 0 ? null : vals.Max();
                    // Custom and None give null in this stub, whereas DevExpress computes a Custom
                    // summary through the grid view's CustomSummaryCalculate event.
                    default: return null;
                }
            }
        }
        public string GetDisplayText(object value, bool x) => string.IsNullOrEmpty(DisplayFormat) ? Convert.ToString(value) : string.Format(DisplayFormat, value);
    }

    public partial class GridColumnSummaryItemCollection : CollectionBase
    {
        readonly GridColumn column;
        internal GridColumnSummaryItemCollection(GridColumn c) { column = c; }
        public GridColumnSummaryItem this[int index] => (GridColumnSummaryItem)List[index];
        public int Add(GridColumnSummaryItem item) { item.Column = column; return List.Add(item); }
        public GridColumnSummaryItem Add(SummaryItemType type) => Add(type, column.FieldName, null);
        public GridColumnSummaryItem Add(SummaryItemType type, string fieldName, string displayFormat) { var i = new GridColumnSummaryItem(type, fieldName, displayFormat); Add(i); return i; }
        public void AddRange(GridColumnSummaryItem[] items) { foreach (var i in items) Add(i); }
    }
}

namespace DevExpress.XtraGrid
{
    public partial class GridGroupSummaryItem : Columns.GridColumnSummaryItem
    {
        public GridGroupSummaryItem() { }
        public GridGroupSummaryItem(Data.SummaryItemType type, string fieldName, Columns.GridColumn showInColumn, string displayFormat) : base(type, fieldName, displayFormat) { ShowInGroupColumnFooter = showInColumn; }
        public Columns.GridColumn ShowInGroupColumnFooter { get; set; }
    }
    public partial class GridGroupSummaryItemCollection : CollectionBase
    {
        public GridGroupSummaryItem this[int index] => (GridGroupSummaryItem)List[index];
        public int Add(GridGroupSummaryItem item) => List.Add(item);
        public GridGroupSummaryItem Add(Data.SummaryItemType type, string fieldName, Columns.GridColumn showIn, string displayFormat) { var i = new GridGroupSummaryItem(type, fieldName, showIn, displayFormat); List.Add(i); return i; }
        public void AddRange(GridGroupSummaryItem[] items) { foreach (var i in items) List.Add(i); }
    }

    public partial class GridColumnSortInfo
    {
        public GridColumnSortInfo(Columns.GridColumn column, Data.ColumnSortOrder sortOrder) { Column = column; SortOrder = sortOrder; }
        public Columns.GridColumn Column { get; }
        public Data.ColumnSortOrder SortOrder { get; }
    }
    public partial class GridColumnSortInfoCollection
    {
        readonly ColumnView view;
        internal GridColumnSortInfoCollection(ColumnView v) { view = v; }
        public void Clear() => view.ClearSorting();
        public void Add(GridColumnSortInfo info) { info.Column.SortIndex = view.Columns.Cast<Columns.GridColumn>().Count(c => c.SortOrder != Data.ColumnSortOrder.None); info.Column.SortOrder = info.SortOrder; }
        public void Add(Columns.GridColumn column, Data.ColumnSortOrder order) => Add(new GridColumnSortInfo(column, order));
        public int Count => view.Columns.Cast<Columns.GridColumn>().Count(c => c.SortOrder != Data.ColumnSortOrder.None);
    }

    /// <summary>A conditional format of a grid: stored; the cells are coloured through RowStyle/RowCellStyle handlers.</summary>
    public partial class GridFormatRule
    {
        public string Name { get; set; }
        public Columns.GridColumn Column { get; set; }
        public bool ApplyToRow { get; set; }
        public bool Enabled { get; set; } = true;
        public XtraEditors.FormatConditionRuleBase Rule { get; set; }
    }
    public partial class GridFormatRuleCollection : CollectionBase
    {
        public GridFormatRule this[int index] => (GridFormatRule)List[index];
        public GridFormatRule this[string name] { get { foreach (GridFormatRule r in List) if (r.Name == name) return r; return null; } }
        public int Add(GridFormatRule rule) => List.Add(rule);
        public void Remove(GridFormatRule rule) => List.Remove(rule);
    }
    public partial class StyleFormatCondition
    {
        public StyleFormatCondition() { }
        public StyleFormatCondition(XtraGrid.FormatConditionEnum condition, Columns.GridColumn column, object tag, object val1) { Condition = condition; Column = column; Tag = tag; Value1 = val1; }
        public XtraGrid.FormatConditionEnum Condition { get; set; }
        public Columns.GridColumn Column { get; set; }
        public object Tag { get; set; }
        public object Value1 { get; set; }
        public string Expression { get; set; }
        public bool ApplyToRow { get; set; }
        public bool Enabled { get; set; } = true;
        public AppearanceObject Appearance { get; } = new AppearanceObject();
    }
    public enum FormatConditionEnum { None, Equal, NotEqual, Between, NotBetween, Less, Greater, GreaterOrEqual, LessOrEqual, Expression }
    public partial class StyleFormatConditionCollection : CollectionBase
    {
        public StyleFormatCondition this[int index] => (StyleFormatCondition)List[index];
        public int Add(StyleFormatCondition c) => List.Add(c);
        public void AddRange(StyleFormatCondition[] c) { foreach (var x in c) List.Add(x); }
    }
}

namespace DevExpress.XtraEditors
{
    public partial class FormatConditionRuleBase { }
    public partial class FormatConditionRuleAppearanceBase : FormatConditionRuleBase
    {
        public string PredefinedName { get; set; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
    }
    public partial class FormatConditionRuleExpression : FormatConditionRuleAppearanceBase
    {
        public string Expression { get; set; }
    }
    public partial class FormatConditionRuleValue : FormatConditionRuleAppearanceBase
    {
        public XtraEditors.FormatCondition Condition { get; set; }
        public object Value1 { get; set; }
    }
    public enum FormatCondition { None, Equal, NotEqual, Between, NotBetween, Less, Greater, GreaterOrEqual, LessOrEqual, Expression }
}
