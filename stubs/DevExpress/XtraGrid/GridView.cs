// Stand-in for DevExpress.XtraGrid.Views.Grid.GridView and its options, hit info, styles and events.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid.ViewInfo;

namespace DevExpress.XtraGrid
{
    public partial class GridControl
    {
        public const int InvalidRowHandle = -2147483648;
        public const int NewItemRowHandle = -2147483647;
        public const int AutoFilterRowHandle = -2147483646;
    }
}

namespace DevExpress.XtraGrid.Views.Grid
{
    public enum GridMultiSelectMode { RowSelect, CellSelect, CheckBoxRowSelect }
    public enum NewItemRowPosition { None, Top, Bottom }
    public enum DrawFocusRectStyle { None, RowFocus, CellFocus, RowFullFocus }
    public enum GroupFooterShowMode { Hidden, VisibleIfExpanded, VisibleAlways }
    public enum GridMenuType { Column, Group, Summary, Row, User, AutoFilter }

    public partial class GridViewAppearances
    {
        public AppearanceObject Row { get; } = new AppearanceObject();
        public AppearanceObject HeaderPanel { get; } = new AppearanceObject();
        public AppearanceObject FocusedRow { get; } = new AppearanceObject();
        public AppearanceObject FocusedCell { get; } = new AppearanceObject();
        public AppearanceObject SelectedRow { get; } = new AppearanceObject();
        public AppearanceObject HideSelectionRow { get; } = new AppearanceObject();
        public AppearanceObject OddRow { get; } = new AppearanceObject();
        public AppearanceObject EvenRow { get; } = new AppearanceObject();
        public AppearanceObject TopNewRow { get; } = new AppearanceObject();
        public AppearanceObject RowSeparator { get; } = new AppearanceObject();
        public AppearanceObject Preview { get; } = new AppearanceObject();
        public AppearanceObject HorzLine { get; } = new AppearanceObject();
        public AppearanceObject FixedLine { get; } = new AppearanceObject();
        public AppearanceObject Empty { get; } = new AppearanceObject();
        public AppearanceObject CustomizationFormHint { get; } = new AppearanceObject();
        public AppearanceObject ColumnFilterButton { get; } = new AppearanceObject();
        public AppearanceObject ColumnFilterButtonActive { get; } = new AppearanceObject();
        public AppearanceObject GroupPanel { get; } = new AppearanceObject();
        public AppearanceObject ViewCaption { get; } = new AppearanceObject();
        public AppearanceObject FilterPanel { get; } = new AppearanceObject();
    }

    public partial class GridOptionsView
    {
        internal Action Changed;
        bool showIndicator = true, colAuto = true, showColumnHeaders = true;
        NewItemRowPosition newItemRow;
        public bool ShowGroupPanel { get; set; } = true;
        bool showFooter;
        public bool ShowFooter { get => showFooter; set { showFooter = value; Changed?.Invoke(); } }
        public bool ColumnAutoWidth { get => colAuto; set { colAuto = value; Changed?.Invoke(); } }
        public bool ShowAutoFilterRow { get; set; }
        public bool ShowIndicator { get => showIndicator; set { showIndicator = value; Changed?.Invoke(); } }
        public bool ShowColumnHeaders { get => showColumnHeaders; set { showColumnHeaders = value; Changed?.Invoke(); } }
        public bool ShowViewCaption { get; set; }
        public bool EnableAppearanceOddRow { get; set; }
        public bool RowAutoHeight { get; set; }
        public ShowFilterPanelMode ShowFilterPanelMode { get; set; }
        public GroupFooterShowMode GroupFooterShowMode { get; set; }
        public NewItemRowPosition NewItemRowPosition { get => newItemRow; set { newItemRow = value; Changed?.Invoke(); } }
        /// <summary>
        /// This is a bool here, but in DevExpress AnimationType is an enumeration of animation
        /// kinds, so code that assigns one of its values will not compile against this stub.
        /// </summary>
        public bool AnimationType { get; set; }
    }

    public partial class GridOptionsSelection
    {
        internal Action Changed;
        bool multi; GridMultiSelectMode mode;
        public bool MultiSelect { get => multi; set { multi = value; Changed?.Invoke(); } }
        public GridMultiSelectMode MultiSelectMode { get => mode; set { mode = value; Changed?.Invoke(); } }
        public bool EnableAppearanceFocusedCell { get; set; } = true;
        public bool EnableAppearanceHideSelection { get; set; } = true;
    }

    public partial class GridOptionsCustomization
    {
        public bool AllowSort { get; set; } = true;
        public bool AllowGroup { get; set; } = true;
        public bool AllowColumnMoving { get; set; } = true;
        public bool AllowColumnResizing { get; set; } = true;
    }

    public partial class GridOptionsMenu
    {
        public bool ShowConditionalFormattingItem { get; set; }
    }

    public partial class GridOptionsDetail
    {
        public DetailMode DetailMode { get; set; }
    }
    public enum DetailMode { Default, Classic, Embedded }

    public partial class GridOptionsNavigation
    {
    }

    public partial class GridOptionsHint
    {
    }

    public partial class RowStyleEventArgs : EventArgs
    {
        public RowStyleEventArgs(int rowHandle, AppearanceObject appearance) { RowHandle = rowHandle; Appearance = appearance; }
        public int RowHandle { get; }
        public AppearanceObject Appearance { get; }
        public DevExpress.XtraGrid.Views.Base.GridRowCellState State { get; internal set; }
    }
    public delegate void RowStyleEventHandler(object sender, RowStyleEventArgs e);

    public partial class RowCellStyleEventArgs : EventArgs
    {
        public RowCellStyleEventArgs(int rowHandle, GridColumn column, AppearanceObject appearance, object cellValue) { RowHandle = rowHandle; Column = column; Appearance = appearance; CellValue = cellValue; }
        public int RowHandle { get; }
        public GridColumn Column { get; }
        public AppearanceObject Appearance { get; }
        public object CellValue { get; }
        public DevExpress.XtraGrid.Views.Base.GridRowCellState State { get; internal set; }
    }
    public delegate void RowCellStyleEventHandler(object sender, RowCellStyleEventArgs e);

    public partial class RowIndicatorCustomDrawEventArgs : EventArgs
    {
        internal RowIndicatorCustomDrawEventArgs(Graphics g, Rectangle bounds, int rowHandle) { Graphics = g; Bounds = bounds; RowHandle = rowHandle; Info = new IndicatorObjectInfoArgs { RowHandle = rowHandle, Bounds = bounds }; }
        public Graphics Graphics { get; }
        public Rectangle Bounds { get; }
        public int RowHandle { get; }
        public bool Handled { get; set; }
        public IndicatorObjectInfoArgs Info { get; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public IndicatorObjectPainter Painter => new IndicatorObjectPainter(Graphics);
        public Utils.Drawing.GraphicsCache Cache => new Utils.Drawing.GraphicsCache(Graphics);
    }
    public delegate void RowIndicatorCustomDrawEventHandler(object sender, RowIndicatorCustomDrawEventArgs e);

    public partial class RowCellClickEventArgs : MouseEventArgs
    {
        public RowCellClickEventArgs(MouseEventArgs e, int rowHandle, GridColumn column, object cellValue) : base(e.Button, e.Clicks, e.X, e.Y, e.Delta) { RowHandle = rowHandle; Column = column; CellValue = cellValue; }
        public int RowHandle { get; }
        public GridColumn Column { get; }
        public object CellValue { get; }
        public bool Handled { get; set; }
    }
    public delegate void RowCellClickEventHandler(object sender, RowCellClickEventArgs e);

    public partial class RowClickEventArgs : MouseEventArgs
    {
        public RowClickEventArgs(MouseEventArgs e, int rowHandle, GridHitInfo hitInfo) : base(e.Button, e.Clicks, e.X, e.Y, e.Delta) { RowHandle = rowHandle; HitInfo = hitInfo; }
        public int RowHandle { get; }
        public GridHitInfo HitInfo { get; }
        public bool Handled { get; set; }
    }
    public delegate void RowClickEventHandler(object sender, RowClickEventArgs e);

    public partial class PopupMenuShowingEventArgs : EventArgs
    {
        public PopupMenuShowingEventArgs(GridMenuType menuType, Menu.GridViewMenu menu, GridHitInfo hitInfo, Point point) { MenuType = menuType; Menu = menu; HitInfo = hitInfo; Point = point; }
        public GridMenuType MenuType { get; }
        public Menu.GridViewMenu Menu { get; set; }
        public GridHitInfo HitInfo { get; }
        public Point Point { get; }
        public bool Allow { get; set; } = true;
    }
    public delegate void PopupMenuShowingEventHandler(object sender, PopupMenuShowingEventArgs e);

    public partial class GridMenuItemClickEventArgs : CancelEventArgs
    {
        public GridMenuItemClickEventArgs(GridColumn column, Data.SummaryItemType summaryType, string summaryFormat, Utils.Menu.DXMenuItem item) { Column = column; SummaryType = summaryType; SummaryFormat = summaryFormat; DXMenuItem = item; }
        public GridColumn Column { get; }
        public Data.SummaryItemType SummaryType { get; set; }
        public string SummaryFormat { get; set; }
        public Utils.Menu.DXMenuItem DXMenuItem { get; }
        public GridMenuType MenuType { get; internal set; }
        public bool Handled { get => Cancel; set => Cancel = value; }
    }
    public delegate void GridMenuItemClickEventHandler(object sender, GridMenuItemClickEventArgs e);

    /// <summary>The table view of a GridControl.</summary>
    public partial class GridView : ColumnView
    {
        public GridView()
        {
            OptionsView.Changed = ApplyOptionsSafe; OptionsSelection.Changed = ApplyOptionsSafe; OptionsFind.Changed = ApplyOptionsSafe;
        }
        public GridView(GridControl grid) : this() { GridControl = grid; }
        void ApplyOptionsSafe()
        {
            if (GridControl != null) { GridControl.FindPanel.Visible = OptionsFind.AlwaysVisible; GridControl.Footer.Visible = OptionsView.ShowFooter; GridControl.Footer.Invalidate(); }
            if (Grid != null && Grid.DataSource != null) { ApplyOptions(); BuildGridColumns(); }
        }
        public GridViewAppearances Appearance { get; } = new GridViewAppearances();
        public GridOptionsView OptionsView { get; } = new GridOptionsView();
        public GridOptionsSelection OptionsSelection { get; } = new GridOptionsSelection();
        public GridOptionsCustomization OptionsCustomization { get; } = new GridOptionsCustomization();
        public GridOptionsMenu OptionsMenu { get; } = new GridOptionsMenu();
        public DrawFocusRectStyle FocusRectStyle { get; set; }
        public string VertScrollTipFieldName { get; set; }
        public int IndicatorWidth { get; set; } = -1;
        public int RowHeight { get; set; } = -1;
        public bool Details { get; set; }

        public event RowStyleEventHandler RowStyle;
        public event RowCellStyleEventHandler RowCellStyle;
        public event RowCellClickEventHandler RowCellClick;
        public event RowClickEventHandler RowClick;
        public event RowIndicatorCustomDrawEventHandler CustomDrawRowIndicator;
        public event RowCellCustomDrawEventHandler CustomDrawCell;
        public event PopupMenuShowingEventHandler PopupMenuShowing;
        public event GridMenuItemClickEventHandler GridMenuItemClick;

        internal override bool ColumnAutoWidth => OptionsView.ColumnAutoWidth;
        internal override bool OptionsCustomizationAllowSort => OptionsCustomization.AllowSort;
        internal override bool MultiSelectOn => OptionsSelection.MultiSelect;
        internal override void ApplyOptions()
        {
            base.ApplyOptions();
            var g = Grid; if (g == null) return;
            g.RowHeadersVisible = OptionsView.ShowIndicator;
            if (IndicatorWidth > 0) g.RowHeadersWidth = Math.Max(4, IndicatorWidth);
            g.ColumnHeadersVisible = OptionsView.ShowColumnHeaders;
            g.MultiSelect = OptionsSelection.MultiSelect;
            g.SelectionMode = OptionsSelection.MultiSelect && OptionsSelection.MultiSelectMode == GridMultiSelectMode.CellSelect ? DataGridViewSelectionMode.CellSelect
                : FocusRectStyle == DrawFocusRectStyle.CellFocus && IsEditable() ? DataGridViewSelectionMode.CellSelect : DataGridViewSelectionMode.FullRowSelect;
            // DataGridView keeps its new-row line last, so NewItemRowPosition.Top gives a new row
            // at the bottom here. DevExpress shows that row above the data rows.
            g.AllowUserToAddRows = OptionsView.NewItemRowPosition != NewItemRowPosition.None && IsEditable() && OptionsBehavior.AllowAddRows != DefaultBoolean.False;
            g.AllowUserToResizeColumns = OptionsCustomization.AllowColumnResizing;
            g.AllowUserToOrderColumns = OptionsCustomization.AllowColumnMoving;
            if (RowHeight > 0) g.RowTemplate.Height = RowHeight;
            g.AutoSizeRowsMode = OptionsView.RowAutoHeight ? DataGridViewAutoSizeRowsMode.AllCells : DataGridViewAutoSizeRowsMode.None;
            if (OptionsView.RowAutoHeight) g.DefaultCellStyle.WrapMode = DataGridViewTriState.True;
            Appearance.Row.ApplyToStyle(g.DefaultCellStyle);
            Appearance.HeaderPanel.ApplyToStyle(g.ColumnHeadersDefaultCellStyle);
            // Rows and headers as tall as their appearance's font, as the grid sizes them (a cell lower than its font shows no text).
            int alto = Appearance.Row.Font == null ? 0 : Appearance.Row.Font.Height + 6;
            if (RowHeight <= 0 && alto > g.RowTemplate.Height) { g.RowTemplate.Height = alto; foreach (DataGridViewRow r in g.Rows) r.Height = alto; }
            if (Appearance.HeaderPanel.Font != null) g.ColumnHeadersHeight = Math.Max(g.ColumnHeadersHeight, Appearance.HeaderPanel.Font.Height + 6);
            if (OptionsView.EnableAppearanceOddRow) Appearance.OddRow.ApplyToStyle(g.AlternatingRowsDefaultCellStyle);
            GridControl.FindPanel.Visible = OptionsFind.AlwaysVisible;
            GridControl.Footer.Visible = OptionsView.ShowFooter;
        }

        /// <summary>The footer: each column's summary under the column.</summary>
        internal void PaintFooter(Graphics g)
        {
            var grid = Grid; if (grid == null) return;
            foreach (DataGridViewColumn dc in grid.Columns)
            {
                if (!(dc.Tag is GridColumn c) || !dc.Visible || c.Summary.Count == 0) continue;
                var r = grid.GetColumnDisplayRectangle(dc.Index, true); if (r.Width <= 0) continue;
                var texts = c.Summary.Cast<GridColumnSummaryItem>().Where(i => i.SummaryType != Data.SummaryItemType.None).Select(i => i.GetDisplayText(i.SummaryValue, false));
                TextRenderer.DrawText(g, string.Join("  ", texts), grid.Font, new Rectangle(r.X + 2, 0, r.Width - 4, GridControl.Footer.Height), SystemColors.ControlText, TextFormatFlags.VerticalCenter | TextFormatFlags.Right | TextFormatFlags.EndEllipsis);
            }
        }
        /// <summary>The footer's menu: which summary a column shows (raises GridMenuItemClick for the chosen one).</summary>
        internal void FooterMenu(Point p)
        {
            var grid = Grid; if (grid == null) return;
            GridColumn col = null;
            foreach (DataGridViewColumn dc in grid.Columns) { var r = grid.GetColumnDisplayRectangle(dc.Index, true); if (p.X >= r.Left && p.X < r.Right) col = dc.Tag as GridColumn; }
            if (col == null) return;
            var menu = new ContextMenuStrip();
            foreach (var t in new[] { (Data.SummaryItemType.Sum, "Suma", "SUM={0:0.##}"), (Data.SummaryItemType.Min, "Mínimo", "MIN={0}"), (Data.SummaryItemType.Max, "Máximo", "MAX={0}"), (Data.SummaryItemType.Count, "Recuento", "{0}"), (Data.SummaryItemType.Average, "Media", "AVG={0:0.##}"), (Data.SummaryItemType.None, "Ninguno", "") })
            {
                var (type, caption, format) = t;
                var mi = new ToolStripMenuItem(caption) { Checked = col.SummaryItem.SummaryType == type };
                mi.Click += (s, e) =>
                {
                    var a = new GridMenuItemClickEventArgs(col, type, format, null) { MenuType = GridMenuType.Summary };
                    col.SummaryItem.SummaryType = type; col.SummaryItem.DisplayFormat = format;
                    RaiseGridMenuItemClick(a);
                    GridControl.Footer.Invalidate();
                };
                menu.Items.Add(mi);
            }
            menu.Show(GridControl.Footer, p);
        }

        internal override void FormatCell(int rowHandle, GridColumn column, DataGridViewCellStyle style)
        {
            if (RowStyle == null && RowCellStyle == null) return;
            var rowApp = new AppearanceObject();
            if (RowStyle != null) RowStyle(this, new RowStyleEventArgs(rowHandle, rowApp));
            var cellApp = new AppearanceObject(); cellApp.Assign(rowApp);
            if (RowCellStyle != null) RowCellStyle(this, new RowCellStyleEventArgs(rowHandle, column, cellApp, GetRowCellValue(rowHandle, column)));
            cellApp.ApplyToStyle(style);
        }
        internal override void PaintRowIndicator(DataGridViewRowPostPaintEventArgs e)
        {
            if (CustomDrawRowIndicator == null || !Grid.RowHeadersVisible) return;
            var r = new Rectangle(e.RowBounds.Left, e.RowBounds.Top, Grid.RowHeadersWidth, e.RowBounds.Height);
            var a = new RowIndicatorCustomDrawEventArgs(e.Graphics, r, e.RowIndex);
            CustomDrawRowIndicator(this, a);
            // Handled is not read here: the indicator text is drawn after the handler even when
            // the handler set Handled, and Info.ImageIndex is never drawn. In DevExpress, setting
            // Handled to true skips the default indicator painting.
            if (!string.IsNullOrEmpty(a.Info.DisplayText))
                TextRenderer.DrawText(e.Graphics, a.Info.DisplayText, a.Appearance.Font ?? Grid.Font, r, a.Appearance.ForeColor.IsEmpty ? Grid.ForeColor : a.Appearance.ForeColor, TextFormatFlags.VerticalCenter | TextFormatFlags.Right);
        }
        internal override void PaintCell(DataGridViewCellPaintingEventArgs e)
        {
            if (CustomDrawCell == null || e.RowIndex < 0 || e.ColumnIndex < 0 || !(Grid.Columns[e.ColumnIndex].Tag is GridColumn c)) return;
            var app = new AppearanceObject { BackColor = e.CellStyle.BackColor, ForeColor = e.CellStyle.ForeColor, Font = e.CellStyle.Font };
            var a = new RowCellCustomDrawEventArgs(e.Graphics, e.CellBounds, app, e.RowIndex, c, GetRowCellValue(e.RowIndex, c), Convert.ToString(e.FormattedValue));
            CustomDrawCell(this, a);
            if (a.Handled) { e.Handled = true; return; }
            e.CellStyle.BackColor = app.BackColor; e.CellStyle.ForeColor = app.ForeColor; if (app.Font != null) e.CellStyle.Font = app.Font;
            // A changed DisplayText is always drawn left-aligned and vertically centred, whatever
            // alignment the column or appearance asks for. DevExpress draws it with the cell's
            // appearance settings.
            if (a.DisplayText != Convert.ToString(e.FormattedValue))
            {
                e.Paint(e.ClipBounds, DataGridViewPaintParts.All & ~DataGridViewPaintParts.ContentForeground);
                TextRenderer.DrawText(e.Graphics, a.DisplayText, e.CellStyle.Font, e.CellBounds, e.CellStyle.ForeColor, TextFormatFlags.VerticalCenter | TextFormatFlags.Left);
                e.Handled = true;
            }
        }
        internal override void OnCellMouseClick(DataGridViewCellMouseEventArgs e)
        {
            if (e.RowIndex < 0) return;
            var me = new MouseEventArgs(e.Button, e.Clicks, e.X + (e.ColumnIndex >= 0 ? Grid.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, false).X : 0), e.Y + Grid.GetCellDisplayRectangle(Math.Max(0, e.ColumnIndex), e.RowIndex, false).Y, e.Delta);
            var hit = CalcHitInfo(me.Location);
            RowClick?.Invoke(this, new RowClickEventArgs(me, e.RowIndex, hit));
            if (e.ColumnIndex >= 0 && Grid.Columns[e.ColumnIndex].Tag is GridColumn c)
                RowCellClick?.Invoke(this, new RowCellClickEventArgs(me, e.RowIndex, c, GetRowCellValue(e.RowIndex, c)));
        }
        internal override void OnGridMouseDown(object s, MouseEventArgs e)
        {
            base.OnGridMouseDown(s, e);
            if (e.Button != MouseButtons.Right) return;
            var hit = CalcHitInfo(e.Location);
            if (hit.InRow && !IsRowSelected(hit.RowHandle)) FocusedRowHandle = hit.RowHandle;
            var menu = hit.InColumnPanel ? new Menu.GridViewColumnMenu(this) { Column = hit.Column } : new Menu.GridViewMenu(this);
            var a = new PopupMenuShowingEventArgs(hit.InColumnPanel ? GridMenuType.Column : hit.InRow ? GridMenuType.Row : GridMenuType.User, menu, hit, e.Location);
            PopupMenuShowing(this, a);
            if (a.Allow && a.Menu != null && a.Menu.Items.Count > 0) a.Menu.Show(Grid, e.Location);
        }
        internal void RaiseGridMenuItemClick(GridMenuItemClickEventArgs e) => GridMenuItemClick?.Invoke(this, e);

        /// <summary>Where a point of the grid falls: row, cell, column header.</summary>
        public GridHitInfo CalcHitInfo(Point pt)
        {
            var h = new GridHitInfo { HitPoint = pt, View = this };
            var g = Grid; if (g == null) return h;
            var t = g.HitTest(pt.X, pt.Y);
            if (t.ColumnIndex >= 0 && g.Columns[t.ColumnIndex].Tag is GridColumn c) h.Column = c;
            switch (t.Type)
            {
                case DataGridViewHitTestType.Cell: h.RowHandle = t.RowIndex; h.HitTest = GridHitTest.RowCell; break;
                case DataGridViewHitTestType.RowHeader: h.RowHandle = t.RowIndex; h.HitTest = GridHitTest.RowIndicator; break;
                case DataGridViewHitTestType.ColumnHeader: h.HitTest = GridHitTest.Column; break;
                case DataGridViewHitTestType.TopLeftHeader: h.HitTest = GridHitTest.ColumnPanel; break;
                default: h.HitTest = GridHitTest.EmptyRow; break;
            }
            if (h.RowHandle >= 0 && g.Rows[h.RowHandle].IsNewRow) h.RowHandle = GridControl.NewItemRowHandle;
            return h;
        }
        public GridHitInfo CalcHitInfo(int x, int y) => CalcHitInfo(new Point(x, y));

        public void BestFitColumns() { Grid?.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells); }
        public void BestFitColumns(bool onlyVisible) => BestFitColumns();
        public void MakeRowVisible(int rowHandle) { var g = Grid; if (g != null && rowHandle >= 0 && rowHandle < g.Rows.Count && !g.Rows[rowHandle].Displayed) g.FirstDisplayedScrollingRowIndex = rowHandle; }
        public void MakeRowVisible(int rowHandle, bool invalidate) => MakeRowVisible(rowHandle);
        public void ShowFindPanel() { OptionsFind.AlwaysVisible = true; }
        public bool IsFindPanelVisible => OptionsFind.AlwaysVisible || FindFilterText != "";
        public void CancelSelection() => ClearSelection();
        /// <summary>Adds a new unbound column (hidden until the caller shows it).</summary>
        public GridColumn AddUnboundColumn()
        {
            int n = 1; while (Columns.ColumnByFieldName("Columna" + n) != null) n++;
            var c = new GridColumn { FieldName = "Columna" + n, Caption = "Columna " + n, Name = "colColumna" + n, UnboundType = Data.UnboundColumnType.Object };
            Columns.Add(c);
            return c;
        }
    }
    public enum RowVisibleState { Visible, Partially, Hidden }

    public partial class CalcRowHeightEventArgs : EventArgs
    {
        public int RowHandle { get; internal set; }
        public int RowHeight { get; set; }
    }
    public delegate void CalcRowHeightEventHandler(object sender, CalcRowHeightEventArgs e);
}

namespace DevExpress.XtraGrid.Views.Tile
{
    /// <summary>A tile view: shown as rows like a grid view (tiles are not drawn here).</summary>
    public partial class TileView : Base.ColumnView
    {
        public TileView() { }
        public TileView(GridControl grid) { GridControl = grid; }
    }
}

namespace DevExpress.XtraGrid.Views.Grid.ViewInfo
{
    public enum GridHitTest { None, EmptyRow, Row, RowCell, RowIndicator, Column, ColumnPanel, GroupPanel, Footer, RowFooter, FilterPanel, ColumnEdge, ColumnButton, ColumnFilterButton, RowDetail, RowPreview, VScrollBar, HScrollBar }

    public partial class GridHitInfo
    {
        public int RowHandle { get; internal set; } = GridControl.InvalidRowHandle;
        public GridColumn Column { get; internal set; }
        public GridHitTest HitTest { get; internal set; }
        public Point HitPoint { get; internal set; }
        public GridView View { get; internal set; }
        public bool InRow => RowHandle != GridControl.InvalidRowHandle && (HitTest == GridHitTest.RowCell || HitTest == GridHitTest.RowIndicator || HitTest == GridHitTest.Row);
        public bool InColumnPanel => HitTest == GridHitTest.Column || HitTest == GridHitTest.ColumnPanel;
    }

    public partial class IndicatorObjectInfoArgs
    {
        public int RowHandle { get; internal set; }
        public Rectangle Bounds { get; internal set; }
        public string DisplayText { get; set; }
        public int ImageIndex { get; set; } = -1;
    }

    public partial class GridViewInfo { }

    /// <summary>Draws a row indicator cell the plain way: a header-like box with its text.</summary>
    public partial class IndicatorObjectPainter
    {
        readonly Graphics g;
        internal IndicatorObjectPainter(Graphics g) { this.g = g; }
        public void DrawObject(IndicatorObjectInfoArgs info)
        {
            // This draws a plain Windows Forms button face with the system default font, with no
            // skin and no image for ImageIndex. The DevExpress painter draws the skinned indicator
            // instead.
            ControlPaint.DrawButton(g, info.Bounds, ButtonState.Normal);
            if (!string.IsNullOrEmpty(info.DisplayText)) TextRenderer.DrawText(g, info.DisplayText, SystemFonts.DefaultFont, info.Bounds, SystemColors.ControlText, TextFormatFlags.VerticalCenter | TextFormatFlags.Right);
        }
    }
}
