// Stand-in for the DevExpress grid views (BaseView, ColumnView, GridView): rows, focus, selection, cell values,
// filter and sort of the data shown by the GridControl's DataGridView.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Data;
using DevExpress.Utils;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.XtraGrid.Views.Grid.ViewInfo;

namespace DevExpress.XtraGrid.Views.Base
{
    public enum ShowFilterPanelMode { Default, ShowAlways, Never }
    public enum ShowButtonModeEnum { Default, ShowAlways, ShowForFocusedCell, ShowForFocusedRow, ShowOnlyInEditor }

    public partial class BaseView : Component, ISupportInitialize
    {
        public GridControl GridControl { get; set; }
        public string Name { get; set; }
        public string ViewCaption { get; set; }
        public object Tag { get; set; }
        public XtraEditors.Controls.BorderStyles BorderStyle { get; set; }
        public bool IsLoading { get; private set; }
        public object DataSource => GridControl?.DataSource;
        public virtual int RowCount => 0;
        public bool Editable => IsEditable();
        protected virtual bool IsEditable() => false;
        public event EventHandler Click;
        public event EventHandler DoubleClick;
        public event KeyEventHandler KeyDown;
        public event KeyEventHandler KeyUp;
        public event KeyPressEventHandler KeyPress;
        public event MouseEventHandler MouseDown;
        public event MouseEventHandler MouseUp;
        public event MouseEventHandler MouseMove;
        public event EventHandler GotFocus;
        public event EventHandler LostFocus;
        public event EventHandler DataSourceChanged;
        public event EventHandler Layout;
        protected void RaiseClick(EventArgs e) => Click?.Invoke(this, e);
        protected void RaiseDoubleClick(EventArgs e) => DoubleClick?.Invoke(this, e);
        protected void RaiseKeyDown(KeyEventArgs e) => KeyDown?.Invoke(this, e);
        protected void RaiseKeyUp(KeyEventArgs e) => KeyUp?.Invoke(this, e);
        protected void RaiseKeyPress(KeyPressEventArgs e) => KeyPress?.Invoke(this, e);
        protected void RaiseMouseDown(MouseEventArgs e) => MouseDown?.Invoke(this, e);
        protected void RaiseMouseUp(MouseEventArgs e) => MouseUp?.Invoke(this, e);
        protected void RaiseMouseMove(MouseEventArgs e) => MouseMove?.Invoke(this, e);
        protected void RaiseGotFocus() => GotFocus?.Invoke(this, EventArgs.Empty);
        protected void RaiseLostFocus() => LostFocus?.Invoke(this, EventArgs.Empty);
        protected void RaiseDataSourceChanged() => DataSourceChanged?.Invoke(this, EventArgs.Empty);
        protected void RaiseLayout() => Layout?.Invoke(this, EventArgs.Empty);

        internal virtual void Bind() { }
        internal virtual void Detach() { }
        public virtual void RefreshData() => Bind();
        public virtual void BeginUpdate() { }
        public virtual void EndUpdate() { }
        public void BeginInit() => IsLoading = true;
        public void EndInit() { IsLoading = false; GridControl?.Rebind(); }
        public void Invalidate() => GridControl?.Grid.Invalidate();
        public void Focus() => GridControl?.Grid.Focus();
        public virtual bool IsEditing => false;
        public virtual void CloseEditor() { }
        public virtual bool UpdateCurrentRow() => true;
        public virtual void ShowPrintPreview() { }
        public virtual void Print() { }
        public virtual void ExportToXls(string path) { }
        public virtual void ExportToXlsx(string path) { }
        public virtual void ExportToCsv(string path) { }
        public virtual void ExportToHtml(string path) { }
        public virtual void ExportToPdf(string path) { }

        public virtual void SaveLayoutToStream(Stream stream) { }
        public virtual void RestoreLayoutFromStream(Stream stream) { }
        public void SaveLayoutToXml(string path) { using (var f = File.Create(path)) SaveLayoutToStream(f); }
        public void RestoreLayoutFromXml(string path) { if (File.Exists(path)) using (var f = File.OpenRead(path)) RestoreLayoutFromStream(f); }
        /// <summary>
        /// The options argument is ignored here, so the same columns and attributes are saved
        /// whatever it selects. In DevExpress, OptionsLayoutBase chooses which settings go into the
        /// layout.
        /// </summary>
        public void SaveLayoutToXml(string path, OptionsLayoutBase options) => SaveLayoutToXml(path);
        public void RestoreLayoutFromXml(string path, OptionsLayoutBase options) => RestoreLayoutFromXml(path);
        public void SaveLayoutToStream(Stream stream, OptionsLayoutBase options) => SaveLayoutToStream(stream);
        public void RestoreLayoutFromStream(Stream stream, OptionsLayoutBase options) => RestoreLayoutFromStream(stream);
    }

    public partial class GridCell
    {
        public GridCell(int rowHandle, GridColumn column) { RowHandle = rowHandle; Column = column; }
        public int RowHandle { get; }
        public GridColumn Column { get; }
    }

    public partial class CellValueChangedEventArgs : EventArgs
    {
        public CellValueChangedEventArgs(int rowHandle, GridColumn column, object value) { RowHandle = rowHandle; Column = column; Value = value; }
        public int RowHandle { get; }
        public GridColumn Column { get; }
        public object Value { get; }
    }
    public delegate void CellValueChangedEventHandler(object sender, CellValueChangedEventArgs e);

    public partial class FocusedRowChangedEventArgs : EventArgs
    {
        public FocusedRowChangedEventArgs(int prevFocusedRowHandle, int focusedRowHandle) { PrevFocusedRowHandle = prevFocusedRowHandle; FocusedRowHandle = focusedRowHandle; }
        public int PrevFocusedRowHandle { get; }
        public int FocusedRowHandle { get; }
    }
    public delegate void FocusedRowChangedEventHandler(object sender, FocusedRowChangedEventArgs e);

    public partial class FocusedColumnChangedEventArgs : EventArgs
    {
        public FocusedColumnChangedEventArgs(GridColumn prev, GridColumn focused) { PrevFocusedColumn = prev; FocusedColumn = focused; }
        public GridColumn PrevFocusedColumn { get; }
        public GridColumn FocusedColumn { get; }
    }
    public delegate void FocusedColumnChangedEventHandler(object sender, FocusedColumnChangedEventArgs e);

    public partial class CustomColumnDisplayTextEventArgs : EventArgs
    {
        public GridColumn Column { get; internal set; }
        public object Value { get; internal set; }
        public string DisplayText { get; set; }
        public int ListSourceRowIndex { get; internal set; }
    }
    public delegate void CustomColumnDisplayTextEventHandler(object sender, CustomColumnDisplayTextEventArgs e);

    public partial class CustomColumnDataEventArgs : EventArgs
    {
        public GridColumn Column { get; internal set; }
        public int ListSourceRowIndex { get; internal set; }
        public object Row { get; internal set; }
        public bool IsGetData { get; internal set; }
        public object Value { get; set; }
    }
    public delegate void CustomColumnDataEventHandler(object sender, CustomColumnDataEventArgs e);

    public partial class ValidateRowEventArgs : EventArgs
    {
        public ValidateRowEventArgs(int rowHandle, object row) { RowHandle = rowHandle; Row = row; }
        public int RowHandle { get; }
        public object Row { get; }
        public bool Valid { get; set; } = true;
        public string ErrorText { get; set; }
    }
    public delegate void ValidateRowEventHandler(object sender, ValidateRowEventArgs e);

    public partial class RowObjectEventArgs : EventArgs
    {
        public RowObjectEventArgs(int rowHandle, object row) { RowHandle = rowHandle; Row = row; }
        public int RowHandle { get; }
        public object Row { get; }
    }
    public delegate void RowObjectEventHandler(object sender, RowObjectEventArgs e);

    /// <summary>A view with columns over the grid's rows. A row handle is the index of a row as shown (after filter and sort).</summary>
    public partial class ColumnView : BaseView
    {
        internal BindingSource Source;
        internal DataView OwnView;
        IList sourceList;
        int updating; bool binding, selPending; int lastFocused = GridControl.InvalidRowHandle; GridColumn lastFocusedColumn;
        string activeFilter = "", findText = "";
        readonly Dictionary<object, Dictionary<GridColumn, object>> unbound = new Dictionary<object, Dictionary<GridColumn, object>>();
        DataGridView hooked;

        public ColumnView()
        {
            Columns = new GridColumnCollection(this);
        }
        public GridColumnCollection Columns { get; }
        public GridFormatRuleCollection FormatRules { get; } = new GridFormatRuleCollection();
        public bool ActiveFilterEnabled { get; set; } = true;
        public ColumnViewOptionsBehavior OptionsBehavior { get; } = new ColumnViewOptionsBehavior();
        public ColumnViewOptionsFind OptionsFind { get; } = new ColumnViewOptionsFind();
        public ColumnViewOptionsFilter OptionsFilter { get; } = new ColumnViewOptionsFilter();
        public OptionsLayoutGrid OptionsLayout { get; } = new OptionsLayoutGrid();
        public GridOptionsClipboard OptionsClipboard { get; } = new GridOptionsClipboard();

        public event FocusedRowChangedEventHandler FocusedRowChanged;
        public event FocusedColumnChangedEventHandler FocusedColumnChanged;
        public event SelectionChangedEventHandler SelectionChanged;
        public event CellValueChangedEventHandler CellValueChanged;
        public event CellValueChangedEventHandler CellValueChanging;
        public event CustomColumnDisplayTextEventHandler CustomColumnDisplayText;
        public event CustomColumnDataEventHandler CustomUnboundColumnData;
        public event CancelEventHandler ShowingEditor;
        public event EventHandler ShownEditor;
        public event EventHandler HiddenEditor;
        public event ValidateRowEventHandler ValidateRow;
        public event XtraEditors.Controls.BaseContainerValidateEditorEventHandler ValidatingEditor;
        public event InitNewRowEventHandler InitNewRow;
        public event RowObjectEventHandler RowUpdated;
        public event EventHandler ColumnFilterChanged;

        internal DataGridView Grid => GridControl?.Grid;
        protected override bool IsEditable() => OptionsBehavior.Editable && !OptionsBehavior.ReadOnly;
        public override int RowCount => Grid == null || Source == null ? 0 : Grid.Rows.Count - (Grid.AllowUserToAddRows ? 1 : 0);
        // Data rows only; this grid shows no group rows, so it is the row count.
        public int DataRowCount => RowCount;

        internal override void Detach() { Unhook(); }

        /// <summary>Builds the list of rows from the grid's DataSource and shows it.</summary>
        internal override void Bind()
        {
            var gc = GridControl; if (gc == null || IsLoading) return;
            binding = true;
            try
            {
                Hook(gc.Grid);
                object ds = gc.DataSource; string member = gc.DataMember;
                OwnView = null; sourceList = null; baseFilter = null;
                object bindTo = ds;
                if (ds != null)
                {
                    // A member the source doesn't hold (a DataView left with DataMember "Table") binds the source itself.
                    object list; try { list = ListBindingHelper.GetList(ds, member); } catch (ArgumentException) { list = ListBindingHelper.GetList(ds); }
                    // The view's own RowFilter stays in force under the grid's filters.
                    if (list is DataView dv) { OwnView = new DataView(dv.Table, dv.RowFilter, dv.Sort, dv.RowStateFilter); baseFilter = dv.RowFilter; bindTo = OwnView; }
                    else if (list is IList il) { sourceList = il; bindTo = il; }
                    else if (list is IEnumerable en) { var al = new ArrayList(); foreach (var o in en) al.Add(o); sourceList = al; bindTo = al; }
                }
                if (Columns.Count == 0 && bindTo != null && OptionsBehavior.AutoPopulateColumns) PopulateFrom(bindTo);
                Source = bindTo == null ? null : new BindingSource { DataSource = bindTo };
                unbound.Clear();
                gc.Grid.DataSource = null; // the columns are made with the old rows gone
                BuildGridColumns();
                ApplyFilterAndSort();
                gc.Grid.DataSource = Source;
                ApplyOptions();
                FillUnbound();
            }
            finally { binding = false; }
            RaiseDataSourceChanged();
            selPending = true;
            CheckFocusChange();
        }
        public override void RefreshData() { if (OwnView == null && Source != null) Source.ResetBindings(false); else Bind(); }
        public void RefreshRow(int rowHandle) => Grid?.InvalidateRow(rowHandle);
        public void InvalidateRow(int rowHandle) => RefreshRow(rowHandle);

        void PopulateFrom(object list)
        {
            foreach (PropertyDescriptor pd in ListBindingHelper.GetListItemProperties(list))
            {
                if (typeof(IList).IsAssignableFrom(pd.PropertyType) && pd.PropertyType != typeof(byte[])) continue;
                Columns.AddField(pd.Name).Visible = true;
            }
        }

        internal List<GridColumn> VisibleColumnsOrdered()
        {
            var l = Columns.Cast<GridColumn>().Where(c => c.Visible).ToList();
            return l.OrderBy(c => c.VisibleIndex < 0 ? int.MaxValue : c.VisibleIndex).ThenBy(c => c.AbsoluteIndex).ToList();
        }

        /// <summary>Makes one DataGridView column per visible GridColumn, in VisibleIndex order.</summary>
        internal void BuildGridColumns()
        {
            var g = Grid; if (g == null || updating > 0) return;
            var props = Source != null ? ListBindingHelper.GetListItemProperties(Source.DataSource) : null;
            if (g.IsCurrentCellInEditMode) g.EndEdit(); // an open cell editor is closed before its column goes
            g.Columns.Clear();
            g.ReadOnly = !IsEditable(); // the view's editable setting applies with its columns'
            foreach (var c in VisibleColumnsOrdered())
            {
                DataGridViewColumn dc;
                var pd = props?.Find(c.FieldName ?? "", true);
                if (c.ColumnEdit is XtraEditors.Repository.RepositoryItemCheckEdit || (c.ColumnEdit == null && pd != null && (pd.PropertyType == typeof(bool) || pd.PropertyType == typeof(bool?))))
                    dc = new DataGridViewCheckBoxColumn { ThreeState = pd != null && pd.PropertyType != typeof(bool) };
                else if (pd != null && typeof(Image).IsAssignableFrom(pd.PropertyType) || c.ColumnEdit is XtraEditors.Repository.RepositoryItemPictureEdit)
                    dc = new DataGridViewImageColumn { ImageLayout = DataGridViewImageCellLayout.Zoom };
                else dc = new DataGridViewTextBoxColumn();
                dc.Name = c.Name ?? c.FieldName; dc.HeaderText = c.GetCaption(); dc.Tag = c;
                if (pd != null && c.UnboundType == UnboundColumnType.Bound) dc.DataPropertyName = pd.Name;
                if (c.Width > 0) dc.Width = c.Width;
                dc.ReadOnly = !c.OptionsColumn.AllowEdit || c.OptionsColumn.ReadOnly || (pd != null && pd.IsReadOnly);
                dc.SortMode = OptionsCustomizationAllowSort && c.OptionsColumn.AllowSort != DefaultBoolean.False ? DataGridViewColumnSortMode.Automatic : DataGridViewColumnSortMode.NotSortable;
                if (c.Fixed != FixedStyle.None) dc.Frozen = true;
                if (!string.IsNullOrEmpty(c.DisplayFormat.FormatString) && !c.DisplayFormat.FormatString.Contains("{")) dc.DefaultCellStyle.Format = c.DisplayFormat.FormatString;
                c.AppearanceCell.ApplyToStyle(dc.DefaultCellStyle);
                c.AppearanceHeader.ApplyToStyle(dc.HeaderCell.Style);
                g.Columns.Add(dc);
            }
            if (ColumnAutoWidth) g.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill;
            else g.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None;
        }
        internal virtual bool ColumnAutoWidth => false;
        internal virtual bool OptionsCustomizationAllowSort => true;
        internal virtual void ApplyOptions()
        {
            var g = Grid; if (g == null) return;
            g.ReadOnly = !IsEditable();
            g.AllowUserToDeleteRows = IsEditable() && OptionsBehavior.AllowDeleteRows == DefaultBoolean.True;
        }
        internal void ColumnsChanged()
        {
            if (binding || Grid == null || Grid.DataSource != Source || Source == null) return;
            int focus = FocusedRowHandle;
            binding = true;
            try { BuildGridColumns(); ApplyFilterAndSort(); FillUnbound(); if (focus >= 0) FocusedRowHandle = focus; }
            finally { binding = false; }
            CheckFocusChange();
        }

        public override void BeginUpdate() => updating++;
        public override void EndUpdate() { if (updating > 0 && --updating == 0) ColumnsChanged(); }

        // ---- rows ----
        public const int InvalidRowHandle = GridControl.InvalidRowHandle;
        public object GetRow(int rowHandle)
        {
            var g = Grid; if (g == null) return null;
            if (rowHandle == GridControl.NewItemRowHandle && g.AllowUserToAddRows) rowHandle = g.Rows.Count - 1;
            return rowHandle >= 0 && rowHandle < g.Rows.Count ? g.Rows[rowHandle].DataBoundItem : null;
        }
        public DataRow GetDataRow(int rowHandle) => (GetRow(rowHandle) as DataRowView)?.Row;
        public DataRow GetFocusedDataRow() => GetDataRow(FocusedRowHandle);
        public int GetDataSourceRowIndex(int rowHandle)
        {
            var item = GetRow(rowHandle); if (item == null) return -1;
            if (item is DataRowView drv) return drv.Row.Table.Rows.IndexOf(drv.Row);
            return sourceList?.IndexOf(item) ?? -1;
        }

        // ---- cell values ----
        internal static object ReadField(object item, string field)
        {
            if (item == null || string.IsNullOrEmpty(field)) return null;
            if (item is DataRowView drv) return drv.Row.Table.Columns.Contains(field) ? drv[field] : null;
            var pd = TypeDescriptor.GetProperties(item).Find(field, true);
            return pd?.GetValue(item);
        }
        public object GetRowCellValue(int rowHandle, GridColumn column)
        {
            if (column == null) return null;
            var item = GetRow(rowHandle); if (item == null) return null;
            if (column.UnboundType != UnboundColumnType.Bound || (item is DataRowView d ? !d.Row.Table.Columns.Contains(column.FieldName ?? "") : TypeDescriptor.GetProperties(item).Find(column.FieldName ?? "", true) == null))
                return GetUnbound(item, column);
            return ReadField(item, column.FieldName);
        }
        public object GetRowCellValue(int rowHandle, string fieldName)
        {
            var c = Columns.ColumnByFieldName(fieldName);
            return c != null ? GetRowCellValue(rowHandle, c) : ReadField(GetRow(rowHandle), fieldName);
        }
        public string GetRowCellDisplayText(int rowHandle, GridColumn column)
        {
            var v = GetRowCellValue(rowHandle, column);
            string t = column?.ColumnEdit != null ? column.ColumnEdit.GetDisplayText(v) : column != null ? column.DisplayFormat.GetDisplayText(v) : Convert.ToString(v);
            if (CustomColumnDisplayText != null && column != null)
            {
                var e = new CustomColumnDisplayTextEventArgs { Column = column, Value = v, DisplayText = t, ListSourceRowIndex = GetDataSourceRowIndex(rowHandle) };
                CustomColumnDisplayText(this, e); t = e.DisplayText;
            }
            return t;
        }
        public string GetRowCellDisplayText(int rowHandle, string fieldName) => GetRowCellDisplayText(rowHandle, Columns.ColumnByFieldName(fieldName));

        public void SetRowCellValue(int rowHandle, GridColumn column, object value)
        {
            if (column == null) return;
            var item = GetRow(rowHandle); if (item == null) return;
            // In this stub, CellValueChanging is raised for values set in code, before the write.
            // DevExpress raises CellValueChanging only for edits the user makes in an editor,
            // while SetRowCellValue raises CellValueChanged only.
            CellValueChanging?.Invoke(this, new CellValueChangedEventArgs(rowHandle, column, value));
            if (item is DataRowView drv && drv.Row.Table.Columns.Contains(column.FieldName ?? ""))
                drv[column.FieldName] = value ?? DBNull.Value;
            else
            {
                var pd = TypeDescriptor.GetProperties(item).Find(column.FieldName ?? "", true);
                if (pd != null && column.UnboundType == UnboundColumnType.Bound) pd.SetValue(item, value);
                else SetUnbound(item, column, value);
            }
            Grid?.InvalidateRow(rowHandle);
            CellValueChanged?.Invoke(this, new CellValueChangedEventArgs(rowHandle, column, value));
        }
        public void SetRowCellValue(int rowHandle, string fieldName, object value)
        {
            var c = Columns.ColumnByFieldName(fieldName);
            if (c != null) SetRowCellValue(rowHandle, c, value);
            else if (GetRow(rowHandle) is DataRowView drv && drv.Row.Table.Columns.Contains(fieldName)) drv[fieldName] = value ?? DBNull.Value;
        }
        public object FocusedValue
        {
            get => GetRowCellValue(FocusedRowHandle, FocusedColumn);
            set => SetRowCellValue(FocusedRowHandle, FocusedColumn, value);
        }
        public object EditingValue
        {
            get => Grid?.IsCurrentCellInEditMode == true ? Grid.EditingControl?.Text : FocusedValue;
            set { if (Grid?.EditingControl != null) Grid.EditingControl.Text = Convert.ToString(value); else FocusedValue = value; }
        }

        object GetUnbound(object item, GridColumn column)
        {
            if (CustomUnboundColumnData != null)
            {
                var e = new CustomColumnDataEventArgs { Column = column, Row = item, IsGetData = true, ListSourceRowIndex = item is DataRowView drv ? drv.Row.Table.Rows.IndexOf(drv.Row) : sourceList?.IndexOf(item) ?? -1 };
                CustomUnboundColumnData(this, e);
                if (e.Value != null) return e.Value;
            }
            if (!string.IsNullOrEmpty(column.UnboundExpression) && item is DataRowView r)
                try { return r.Row.Table.Compute(column.UnboundExpression.Replace("[", "[").Replace("]", "]"), null); } catch (Exception) { }
            return unbound.TryGetValue(item, out var d) && d.TryGetValue(column, out var v) ? v : null;
        }
        void SetUnbound(object item, GridColumn column, object value)
        {
            if (!unbound.TryGetValue(item, out var d)) unbound[item] = d = new Dictionary<GridColumn, object>();
            d[column] = value;
            if (CustomUnboundColumnData != null)
                CustomUnboundColumnData(this, new CustomColumnDataEventArgs { Column = column, Row = item, IsGetData = false, Value = value, ListSourceRowIndex = item is DataRowView drv ? drv.Row.Table.Rows.IndexOf(drv.Row) : sourceList?.IndexOf(item) ?? -1 });
        }
        void FillUnbound()
        {
            var g = Grid; if (g == null) return;
            foreach (DataGridViewColumn dc in g.Columns)
            {
                if (!(dc.Tag is GridColumn c) || !string.IsNullOrEmpty(dc.DataPropertyName)) continue;
                for (int i = 0; i < RowCount; i++) g.Rows[i].Cells[dc.Index].Value = GetRowCellValue(i, c);
            }
        }

        // ---- focus and selection ----
        public int FocusedRowHandle
        {
            get { var g = Grid; if (g == null || g.CurrentCell == null) return RowCount > 0 && g?.CurrentRow != null ? g.CurrentRow.Index : InvalidRowHandle; return g.CurrentCell.RowIndex; }
            set
            {
                var g = Grid; if (g == null || g.Columns.Count == 0) return;
                if (value == GridControl.NewItemRowHandle && g.AllowUserToAddRows) value = g.Rows.Count - 1;
                if (value < 0 || value >= g.Rows.Count) { return; }
                int col = g.CurrentCell?.ColumnIndex ?? FirstVisibleColumnIndex(g);
                if (col < 0) return;
                try { g.CurrentCell = g.Rows[value].Cells[col]; } catch (InvalidOperationException) { }
                if (!binding) CheckFocusChange();
            }
        }
        static int FirstVisibleColumnIndex(DataGridView g) { foreach (DataGridViewColumn c in g.Columns) if (c.Visible) return c.Index; return -1; }
        public GridColumn FocusedColumn
        {
            get => Grid?.CurrentCell?.OwningColumn?.Tag as GridColumn;
            set
            {
                var g = Grid; if (g == null || value == null) return;
                foreach (DataGridViewColumn dc in g.Columns) if (dc.Tag == value && g.CurrentCell != null) { g.CurrentCell = g.Rows[g.CurrentCell.RowIndex].Cells[dc.Index]; return; }
            }
        }
        public bool IsFirstRow => FocusedRowHandle == 0;

        internal void CheckFocusChange()
        {
            int now = FocusedRowHandle;
            if (now == InvalidRowHandle && RowCount > 0 && (Grid == null || !Grid.Visible || !Grid.IsHandleCreated)) return;
            if (now != lastFocused) { int prev = lastFocused; lastFocused = now; FocusedRowChanged?.Invoke(this, new FocusedRowChangedEventArgs(prev, now)); }
            var col = FocusedColumn;
            if (col != lastFocusedColumn) { var p = lastFocusedColumn; lastFocusedColumn = col; FocusedColumnChanged?.Invoke(this, new FocusedColumnChangedEventArgs(p, col)); }
            // New data selects the row that takes the focus (SelectionChanged, as on a click).
            if (selPending && now >= 0) { selPending = false; RaiseSelectionChanged(); }
        }

        internal virtual bool MultiSelectOn => false;
        public int SelectedRowsCount => GetSelectedRows().Length;
        public int[] GetSelectedRows()
        {
            var g = Grid; if (g == null) return new int[0];
            if (!MultiSelectOn) return FocusedRowHandle >= 0 ? new[] { FocusedRowHandle } : new int[0];
            var set = new SortedSet<int>();
            foreach (DataGridViewRow r in g.SelectedRows) if (!r.IsNewRow) set.Add(r.Index);
            foreach (DataGridViewCell c in g.SelectedCells) if (!c.OwningRow.IsNewRow) set.Add(c.RowIndex);
            return set.ToArray();
        }
        public bool IsRowSelected(int rowHandle) => GetSelectedRows().Contains(rowHandle);
        public void SelectRow(int rowHandle) { var g = Grid; if (g != null && rowHandle >= 0 && rowHandle < g.Rows.Count) g.Rows[rowHandle].Selected = true; }
        public virtual void SelectAll() => Grid?.SelectAll();
        public void ClearSelection() => Grid?.ClearSelection();
        public GridCell[] GetSelectedCells()
        {
            var g = Grid; if (g == null) return new GridCell[0];
            var l = new List<GridCell>();
            if (g.SelectionMode == DataGridViewSelectionMode.FullRowSelect)
                foreach (var r in GetSelectedRows()) foreach (var c in VisibleColumnsOrdered()) l.Add(new GridCell(r, c));
            else
                foreach (DataGridViewCell c in g.SelectedCells) if (c.OwningColumn.Tag is GridColumn gc && !c.OwningRow.IsNewRow) l.Add(new GridCell(c.RowIndex, gc));
            return l.OrderBy(c => c.RowHandle).ThenBy(c => c.Column.VisibleIndex).ToArray();
        }
        public GridColumn[] GetSelectedCells(int rowHandle) => GetSelectedCells().Where(c => c.RowHandle == rowHandle).Select(c => c.Column).ToArray();
        protected void RaiseSelectionChanged() => SelectionChanged?.Invoke(this, new SelectionChangedEventArgs(CollectionChangeAction.Refresh, InvalidRowHandle));

        // ---- editing ----
        public BaseViewEditor ActiveEditor => Grid?.EditingControl == null ? null : new BaseViewEditor(Grid.EditingControl);
        public override bool IsEditing => Grid?.IsCurrentCellInEditMode == true;
        public override void CloseEditor() { var g = Grid; if (g != null && g.IsCurrentCellInEditMode) g.EndEdit(); }
        public override bool UpdateCurrentRow() { CloseEditor(); var g = Grid; if (g != null && g.IsCurrentRowDirty) g.EndEdit(); Source?.EndEdit(); (g as GridControl.NewRowGrid)?.DropUntouchedNewRow(); return true; }
        public void AddNewRow()
        {
            if (Source == null) return;
            Source.AddNew();
            int h = RowCount - 1;
            FocusedRowHandle = h;
            InitNewRow?.Invoke(this, new InitNewRowEventArgs(h));
        }
        public void DeleteRow(int rowHandle)
        {
            var item = GetRow(rowHandle);
            if (item is DataRowView drv) drv.Delete();
            else if (item != null && Source != null) Source.Remove(item);
        }

        // ---- filter and sort ----
        public string ActiveFilterString { get => activeFilter; set { activeFilter = value ?? ""; ApplyFilterAndSort(); ColumnFilterChanged?.Invoke(this, EventArgs.Empty); } }
        public string FindFilterText { get => findText; set => ApplyFindFilter(value); }
        public void ApplyFindFilter(string text)
        {
            findText = text ?? ""; ApplyFilterAndSort();
            var box = GridControl?.FindBox; if (box != null && box.Text != findText) { box.Text = findText; }
        }
        internal void FindBoxChanged(string text) { if (text != findText) ApplyFindFilter(text); }
        public void ClearColumnsFilter() { activeFilter = ""; foreach (GridColumn c in Columns) c.FilterInfoSilent = new ColumnFilterInfo(); ApplyFilterAndSort(); ColumnFilterChanged?.Invoke(this, EventArgs.Empty); }
        public void ClearSorting() { foreach (GridColumn c in Columns) c.SortOrderSilent = ColumnSortOrder.None; ApplyFilterAndSort(); }
        internal void FilterChanged() { ApplyFilterAndSort(); ColumnFilterChanged?.Invoke(this, EventArgs.Empty); }

        /// <summary>Puts the filters (ActiveFilterString, column filters, find text) and the sort order into the row list.</summary>
        string baseFilter;
        internal void ApplyFilterAndSort()
        {
            // Only a DataView source is filtered or sorted in this stub. For an IList or any other
            // enumerable, ActiveFilterString, the column filters, the find text and the sort
            // orders are kept but change no rows. DevExpress filters and sorts any bound list.
            if (OwnView == null) return;
            var parts = new List<string>();
            if (!string.IsNullOrEmpty(baseFilter)) parts.Add("(" + baseFilter + ")");
            if (ActiveFilterEnabled && activeFilter.Trim() != "") parts.Add("(" + Criteria.ToRowFilter(activeFilter) + ")");
            foreach (GridColumn c in Columns) if (!string.IsNullOrEmpty(c.FilterInfo.FilterString)) parts.Add("(" + Criteria.ToRowFilter(c.FilterInfo.FilterString) + ")");
            if (findText.Trim() != "")
            {
                var any = new List<string>();
                foreach (var c in VisibleColumnsOrdered()) if (OwnView.Table.Columns.Contains(c.FieldName ?? "")) any.Add("CONVERT([" + c.FieldName + "], 'System.String') LIKE '%" + Criteria.EscapeLike(findText.Trim()) + "%'");
                if (any.Count > 0) parts.Add("(" + string.Join(" OR ", any) + ")");
            }
            string filter = string.Join(" AND ", parts);
            var sorts = Columns.Cast<GridColumn>().Where(c => c.GroupIndex >= 0 && OwnView.Table.Columns.Contains(c.FieldName ?? "")).OrderBy(c => c.GroupIndex)
                .Concat(Columns.Cast<GridColumn>().Where(c => c.GroupIndex < 0 && c.SortOrder != ColumnSortOrder.None && OwnView.Table.Columns.Contains(c.FieldName ?? "")).OrderBy(c => c.SortIndex < 0 ? int.MaxValue : c.SortIndex))
                .Select(c => "[" + c.FieldName + "]" + (c.SortOrder == ColumnSortOrder.Descending ? " DESC" : " ASC"));
            string sort = string.Join(", ", sorts);
            bool was = binding; binding = true;
            try
            {
                if (OwnView.RowFilter != filter) OwnView.RowFilter = filter;
                if (OwnView.Sort != sort) OwnView.Sort = sort;
            }
            finally { binding = was; }
            FillUnbound();
            if (!binding) CheckFocusChange();
        }

        // ---- grid events ----
        void Hook(DataGridView g)
        {
            if (hooked == g) return;
            Unhook(); hooked = g;
            g.CurrentCellChanged += OnCurrentCellChanged;
            g.SelectionChanged += OnGridSelectionChanged;
            g.CellValueChanged += OnGridCellValueChanged;
            g.CellBeginEdit += OnGridCellBeginEdit;
            g.CellEndEdit += OnGridCellEndEdit;
            g.CellValidating += OnGridCellValidating;
            g.RowValidating += OnGridRowValidating;
            g.RowValidated += OnGridRowValidated;
            g.CellFormatting += OnGridCellFormatting;
            g.CellMouseClick += OnGridCellMouseClick;
            g.MouseClick += OnGridMouseClick;
            g.MouseDoubleClick += OnGridMouseDoubleClick;
            g.MouseDown += OnGridMouseDown;
            g.MouseUp += OnGridMouseUp;
            g.MouseMove += OnGridMouseMove;
            g.KeyDown += OnGridKeyDown;
            g.KeyUp += OnGridKeyUp;
            g.KeyPress += OnGridKeyPress;
            g.DataError += OnGridDataError;
            g.CurrentCellDirtyStateChanged += OnGridDirty;
            g.DataBindingComplete += OnGridBindingComplete;
            g.ColumnWidthChanged += OnGridColumnWidthChanged;
            g.GotFocus += OnGridGotFocus;
            g.LostFocus += OnGridLostFocus;
            g.RowPostPaint += OnGridRowPostPaint;
            g.CellPainting += OnGridCellPainting;
        }
        void Unhook()
        {
            var g = hooked; if (g == null) return; hooked = null;
            g.CurrentCellChanged -= OnCurrentCellChanged;
            g.SelectionChanged -= OnGridSelectionChanged;
            g.CellValueChanged -= OnGridCellValueChanged;
            g.CellBeginEdit -= OnGridCellBeginEdit;
            g.CellEndEdit -= OnGridCellEndEdit;
            g.CellValidating -= OnGridCellValidating;
            g.RowValidating -= OnGridRowValidating;
            g.RowValidated -= OnGridRowValidated;
            g.CellFormatting -= OnGridCellFormatting;
            g.CellMouseClick -= OnGridCellMouseClick;
            g.MouseClick -= OnGridMouseClick;
            g.MouseDoubleClick -= OnGridMouseDoubleClick;
            g.MouseDown -= OnGridMouseDown;
            g.MouseUp -= OnGridMouseUp;
            g.MouseMove -= OnGridMouseMove;
            g.KeyDown -= OnGridKeyDown;
            g.KeyUp -= OnGridKeyUp;
            g.KeyPress -= OnGridKeyPress;
            g.DataError -= OnGridDataError;
            g.CurrentCellDirtyStateChanged -= OnGridDirty;
            g.DataBindingComplete -= OnGridBindingComplete;
            g.ColumnWidthChanged -= OnGridColumnWidthChanged;
            g.GotFocus -= OnGridGotFocus;
            g.LostFocus -= OnGridLostFocus;
            g.RowPostPaint -= OnGridRowPostPaint;
            g.CellPainting -= OnGridCellPainting;
        }
        void OnCurrentCellChanged(object s, EventArgs e)
        {
            if (binding) return;
            // The grid passes through "no current cell" while it resets its rows; look again once it has settled.
            if (Grid.CurrentCell == null && RowCount > 0 && Grid.IsHandleCreated) Grid.BeginInvoke((Action)CheckFocusChange);
            else CheckFocusChange();
        }
        void OnGridSelectionChanged(object s, EventArgs e) { if (!binding) RaiseSelectionChanged(); }
        void OnGridCellValueChanged(object s, DataGridViewCellEventArgs e)
        {
            if (binding || e.RowIndex < 0 || !(Grid.Columns[e.ColumnIndex].Tag is GridColumn c)) return;
            var v = Grid.Rows[e.RowIndex].Cells[e.ColumnIndex].Value;
            if (string.IsNullOrEmpty(Grid.Columns[e.ColumnIndex].DataPropertyName)) { var item = GetRow(e.RowIndex); if (item != null) SetUnbound(item, c, v); }
            CellValueChanged?.Invoke(this, new CellValueChangedEventArgs(e.RowIndex, c, v));
        }
        void OnGridDirty(object s, EventArgs e)
        {
            var g = Grid;
            if (g.CurrentCell is DataGridViewCheckBoxCell && g.IsCurrentCellDirty) g.CommitEdit(DataGridViewDataErrorContexts.Commit);
            else if (g.CurrentCell != null && g.CurrentCell.OwningColumn.Tag is GridColumn c && g.EditingControl != null)
                CellValueChanging?.Invoke(this, new CellValueChangedEventArgs(g.CurrentCell.RowIndex, c, g.EditingControl.Text));
        }
        void OnGridCellBeginEdit(object s, DataGridViewCellCancelEventArgs e)
        {
            var ce = new CancelEventArgs(); ShowingEditor?.Invoke(this, ce);
            if (ce.Cancel) { e.Cancel = true; return; }
            ShownEditor?.Invoke(this, EventArgs.Empty);
        }
        void OnGridCellEndEdit(object s, DataGridViewCellEventArgs e) => HiddenEditor?.Invoke(this, EventArgs.Empty);
        void OnGridCellValidating(object s, DataGridViewCellValidatingEventArgs e)
        {
            if (ValidatingEditor == null || !Grid.IsCurrentCellInEditMode) return;
            var ve = new XtraEditors.Controls.BaseContainerValidateEditorEventArgs(e.FormattedValue);
            ValidatingEditor(this, ve);
            if (!ve.Valid || ve.Cancel) { e.Cancel = true; Grid.Rows[e.RowIndex].ErrorText = ve.ErrorText; }
            else Grid.Rows[e.RowIndex].ErrorText = "";
        }
        void OnGridRowValidating(object s, DataGridViewCellCancelEventArgs e)
        {
            if (ValidateRow == null || binding || !Grid.IsCurrentRowDirty) return;
            var ve = new ValidateRowEventArgs(e.RowIndex, GetRow(e.RowIndex));
            ValidateRow(this, ve);
            if (!ve.Valid) { e.Cancel = true; Grid.Rows[e.RowIndex].ErrorText = ve.ErrorText; }
            else Grid.Rows[e.RowIndex].ErrorText = "";
        }
        void OnGridRowValidated(object s, DataGridViewCellEventArgs e) { if (!binding && e.RowIndex >= 0 && e.RowIndex < Grid.Rows.Count) RowUpdated?.Invoke(this, new RowObjectEventArgs(e.RowIndex, GetRow(e.RowIndex))); }
        void OnGridDataError(object s, DataGridViewDataErrorEventArgs e) { e.ThrowException = false; if (e.RowIndex >= 0) Grid.Rows[e.RowIndex].ErrorText = e.Exception?.Message; }
        void OnGridBindingComplete(object s, DataGridViewBindingCompleteEventArgs e) { if (!binding) { FillUnbound(); OnCurrentCellChanged(s, e); } }
        void OnGridColumnWidthChanged(object s, DataGridViewColumnEventArgs e) { if (e.Column.Tag is GridColumn c) c.WidthSilent = e.Column.Width; }
        void OnGridGotFocus(object s, EventArgs e) => RaiseGotFocus();
        void OnGridLostFocus(object s, EventArgs e) => RaiseLostFocus();
        void OnGridCellFormatting(object s, DataGridViewCellFormattingEventArgs e)
        {
            if (e.RowIndex < 0 || !(Grid.Columns[e.ColumnIndex].Tag is GridColumn c)) return;
            if (c.ColumnEdit != null && !(c.ColumnEdit is XtraEditors.Repository.RepositoryItemCheckEdit) && !(c.ColumnEdit is XtraEditors.Repository.RepositoryItemPictureEdit) || CustomColumnDisplayText != null || c.DisplayFormat.FormatString.Contains("{"))
            {
                if (!(Grid.Columns[e.ColumnIndex] is DataGridViewTextBoxColumn)) return;
                e.Value = GetRowCellDisplayText(e.RowIndex, c); e.FormattingApplied = true;
            }
            FormatCell(e.RowIndex, c, e.CellStyle);
        }
        internal virtual void FormatCell(int rowHandle, GridColumn column, DataGridViewCellStyle style) { }
        internal virtual void PaintRowIndicator(DataGridViewRowPostPaintEventArgs e) { }
        internal virtual void PaintCell(DataGridViewCellPaintingEventArgs e) { }
        void OnGridRowPostPaint(object s, DataGridViewRowPostPaintEventArgs e) => PaintRowIndicator(e);
        void OnGridCellPainting(object s, DataGridViewCellPaintingEventArgs e) => PaintCell(e);
        internal virtual void OnCellMouseClick(DataGridViewCellMouseEventArgs e) { }
        void OnGridCellMouseClick(object s, DataGridViewCellMouseEventArgs e) => OnCellMouseClick(e);
        void OnGridMouseClick(object s, MouseEventArgs e) => RaiseClick(new DXMouseEventArgs(e));
        void OnGridMouseDoubleClick(object s, MouseEventArgs e) => RaiseDoubleClick(new DXMouseEventArgs(e));
        internal virtual void OnGridMouseDown(object s, MouseEventArgs e) => RaiseMouseDown(e);
        void OnGridMouseUp(object s, MouseEventArgs e) => RaiseMouseUp(e);
        void OnGridMouseMove(object s, MouseEventArgs e) => RaiseMouseMove(e);
        void OnGridKeyDown(object s, KeyEventArgs e) => RaiseKeyDown(e);
        void OnGridKeyUp(object s, KeyEventArgs e) => RaiseKeyUp(e);
        void OnGridKeyPress(object s, KeyPressEventArgs e) => RaiseKeyPress(e);

        // ---- output ----
        public override void ExportToCsv(string path) => GridControlExport.Write(this, path, ";", false);
        public void ExportToText(string path) => GridControlExport.Write(this, path, "\t", false);
        /// <summary>Writes the visible rows as an RTF table, captions first.</summary>
        public void ExportToRtf(string path)
        {
            var cols = VisibleColumnsOrdered();
            var sb = new System.Text.StringBuilder(@"{\rtf1\ansi\deff0{\fonttbl{\f0 Arial;}}\fs18 ");
            void Row(Func<GridColumn, string> text)
            {
                sb.Append(@"\trowd");
                for (int c = 1; c <= cols.Count; c++) sb.Append(@"\cellx").Append(c * 1800);
                foreach (var col in cols) sb.Append(Rtf(text(col))).Append(@"\cell ");
                sb.Append(@"\row ");
            }
            Row(c => c.GetCaption());
            for (int r = 0; r < RowCount; r++) { int h = r; Row(c => GetRowCellDisplayText(h, c)); }
            sb.Append("}");
            File.WriteAllText(path, sb.ToString(), System.Text.Encoding.ASCII);
        }
        static string Rtf(string s)
        {
            var sb = new System.Text.StringBuilder();
            foreach (char ch in s ?? "")
                if (ch == '\\' || ch == '{' || ch == '}') sb.Append('\\').Append(ch);
                else if (ch > 127) sb.Append(@"\u").Append((int)ch).Append('?');
                else sb.Append(ch);
            return sb.ToString();
        }
        public override void ExportToHtml(string path) => GridControlExport.Write(this, path, "", true);
        /// <summary>
        /// The file written here is XLSX whatever the call, so ExportToXls in this stub gives the
        /// same output as ExportToXlsx. DevExpress's ExportToXls writes the older binary XLS
        /// format.
        /// </summary>
        public override void ExportToXls(string path) => XtraPrinting.ExportHelper.WriteXlsx(this, path);
        public override void ExportToXlsx(string path) => XtraPrinting.ExportHelper.WriteXlsx(this, path);
        public override void ExportToPdf(string path) => XtraPrinting.ExportHelper.WritePdf(this, path);
        public override void Print() => XtraPrinting.ExportHelper.Print(this, false);
        public override void ShowPrintPreview() => XtraPrinting.ExportHelper.Print(this, true);
        public void CopyToClipboard()
        {
            var cells = GetSelectedCells(); if (cells.Length == 0) return;
            var sb = new System.Text.StringBuilder();
            var cols = cells.Select(c => c.Column).Distinct().OrderBy(c => c.VisibleIndex).ToList();
            if (OptionsClipboard.CopyColumnHeaders != DefaultBoolean.False) sb.AppendLine(string.Join("\t", cols.Select(c => c.GetCaption())));
            foreach (var r in cells.Select(c => c.RowHandle).Distinct()) sb.AppendLine(string.Join("\t", cols.Select(c => GetRowCellDisplayText(r, c))));
            Clipboard.SetText(sb.ToString());
        }

        /// <summary>Saves column order, width, visibility and sort as XML.</summary>
        public override void SaveLayoutToStream(Stream stream)
        {
            var x = new System.Xml.Linq.XElement("Layout", Columns.Cast<GridColumn>().Select(c => new System.Xml.Linq.XElement("Column",
                new System.Xml.Linq.XAttribute("Name", c.Name ?? c.FieldName ?? ""), new System.Xml.Linq.XAttribute("FieldName", c.FieldName ?? ""),
                new System.Xml.Linq.XAttribute("Visible", c.Visible), new System.Xml.Linq.XAttribute("VisibleIndex", c.VisibleIndex),
                new System.Xml.Linq.XAttribute("Width", c.Width), new System.Xml.Linq.XAttribute("SortOrder", c.SortOrder), new System.Xml.Linq.XAttribute("GroupIndex", c.GroupIndex))));
            x.Save(stream);
        }
        public override void RestoreLayoutFromStream(Stream stream)
        {
            var x = System.Xml.Linq.XElement.Load(stream);
            BeginUpdate();
            try
            {
                foreach (var e in x.Elements("Column"))
                {
                    var c = Columns.ColumnByName((string)e.Attribute("Name")) ?? Columns.ColumnByFieldName((string)e.Attribute("FieldName"));
                    if (c == null) continue;
                    c.Visible = (bool)e.Attribute("Visible"); c.VisibleIndex = (int)e.Attribute("VisibleIndex"); c.Width = (int)e.Attribute("Width");
                    c.SortOrder = (ColumnSortOrder)Enum.Parse(typeof(ColumnSortOrder), (string)e.Attribute("SortOrder")); c.GroupIndex = (int)e.Attribute("GroupIndex");
                }
            }
            finally { EndUpdate(); }
        }
    }

    /// <summary>The in-place editor of a grid cell.</summary>
    public partial class BaseViewEditor
    {
        readonly Control c;
        internal BaseViewEditor(Control c) { this.c = c; }
        /// <summary>
        /// EditValue here is always the editor control's text, so a date or number editor hands
        /// back a string. In DevExpress, EditValue holds the editor's typed value.
        /// </summary>
        public object EditValue { get => c.Text; set => c.Text = Convert.ToString(value); }
        public string Text { get => c.Text; set => c.Text = value; }
        public void SelectAll() => (c as TextBoxBase)?.SelectAll();
        public static implicit operator Control(BaseViewEditor e) => e?.c;
    }

    public partial class ViewFilter
    {
        readonly ColumnView view;
        internal ViewFilter(ColumnView v) { view = v; }
        public string Expression => view.ActiveFilterString;
        public void Clear() => view.ClearColumnsFilter();
        public bool IsEmpty => string.IsNullOrEmpty(view.ActiveFilterString);
    }

    public partial class InitNewRowEventArgs : EventArgs
    {
        public InitNewRowEventArgs(int rowHandle) { RowHandle = rowHandle; }
        public int RowHandle { get; }
    }
    public delegate void InitNewRowEventHandler(object sender, InitNewRowEventArgs e);

    public partial class ColumnViewOptionsBehavior
    {
        public bool Editable { get; set; } = true;
        public bool ReadOnly { get; set; }
        public DefaultBoolean AllowAddRows { get; set; }
        public DefaultBoolean AllowDeleteRows { get; set; }
        public bool CopyToClipboardWithColumnHeaders { get; set; } = true;
        public EditorShowMode EditorShowMode { get; set; }
        public bool AutoPopulateColumns { get; set; } = true;
        public bool SmartVertScrollBar { get; set; } = true;
    }
    public enum EditorShowMode { Default, MouseDown, MouseUp, Click, MouseDownFocused }

    public partial class ColumnViewOptionsFind
    {
        internal Action Changed;
        bool alwaysVisible;
        public bool AlwaysVisible { get => alwaysVisible; set { alwaysVisible = value; Changed?.Invoke(); } }
        public bool AllowFindPanel { get; set; } = true;
        public bool ShowCloseButton { get; set; } = true;
        public bool ClearFindOnClose { get; set; }
        public string FindNullPrompt { get; set; }
        public int FindDelay { get; set; } = 1000;
        public FindMode FindMode { get; set; }
        public FilterCondition Condition { get; set; }
    }
    public enum FindMode { Default, Always, FindClick }
    public enum FilterCondition { Default, Contains, StartsWith, Like, Equals }

    public partial class ColumnViewOptionsFilter
    {
    }

    public partial class GridOptionsPrint
    {
        public bool AutoWidth { get; set; } = true;
    }
    public partial class GridOptionsClipboard
    {
        public DefaultBoolean CopyColumnHeaders { get; set; }
    }

    /// <summary>Turns a criteria string into a DataView row filter (same syntax for the common operators, functions rewritten).</summary>
    internal static class Criteria
    {
        internal static string EscapeLike(string s) => s.Replace("'", "''").Replace("[", "[[]").Replace("%", "[%]").Replace("*", "[*]");
        /// <summary>
        /// Only Contains, StartsWith, EndsWith, IsNullOrEmpty, IsNull, Between, the ==, !=,
        /// &amp;&amp; and || operators and #yyyy-MM-dd# dates are rewritten. For example,
        /// Contains([Name], 'ab') becomes [Name] LIKE '%ab%'. Every other criteria function reaches
        /// the DataView row filter unchanged, whereas DevExpress evaluates its full criteria
        /// language itself.
        /// </summary>
        internal static string ToRowFilter(string c)
        {
            string s = c;
            s = System.Text.RegularExpressions.Regex.Replace(s, @"(?i)\bContains\(\s*(\[[^\]]+\])\s*,\s*'((?:[^']|'')*)'\s*\)", m => m.Groups[1].Value + " LIKE '%" + LikeBody(m.Groups[2].Value) + "%'");
            s = System.Text.RegularExpressions.Regex.Replace(s, @"(?i)\bStartsWith\(\s*(\[[^\]]+\])\s*,\s*'((?:[^']|'')*)'\s*\)", m => m.Groups[1].Value + " LIKE '" + LikeBody(m.Groups[2].Value) + "%'");
            s = System.Text.RegularExpressions.Regex.Replace(s, @"(?i)\bEndsWith\(\s*(\[[^\]]+\])\s*,\s*'((?:[^']|'')*)'\s*\)", m => m.Groups[1].Value + " LIKE '%" + LikeBody(m.Groups[2].Value) + "'");
            s = System.Text.RegularExpressions.Regex.Replace(s, @"(?i)\bIsNullOrEmpty\(\s*(\[[^\]]+\])\s*\)", m => "(" + m.Groups[1].Value + " IS NULL OR " + m.Groups[1].Value + " = '')");
            s = System.Text.RegularExpressions.Regex.Replace(s, @"(?i)\bIsNull\(\s*(\[[^\]]+\])\s*\)", m => m.Groups[1].Value + " IS NULL");
            s = System.Text.RegularExpressions.Regex.Replace(s, @"(?i)(\[[^\]]+\])\s+Between\s*\(\s*([^,]+?)\s*,\s*([^)]+?)\s*\)", m => "(" + m.Groups[1].Value + " >= " + m.Groups[2].Value + " AND " + m.Groups[1].Value + " <= " + m.Groups[3].Value + ")");
            s = s.Replace("==", "=").Replace("!=", "<>").Replace("&&", " AND ").Replace("||", " OR ");
            s = System.Text.RegularExpressions.Regex.Replace(s, @"#(\d{4})-(\d{2})-(\d{2})#", "#$2/$3/$1#");
            return s;
        }
        static string LikeBody(string v) => EscapeLike(v.Replace("''", "'"));
    }
}
