// Stand-in for DevExpress.XtraGrid.GridControl: shows its DataSource through its MainView in a Windows Forms DataGridView.
using System;
using System.Collections;
using System.ComponentModel;
using System.Data;
using System.Linq;
using System.Drawing;
using System.IO;
using System.Text;
using System.Windows.Forms;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraGrid
{
    public partial class GridControl : Control, ISupportInitialize
    {
        object dataSource; string dataMember = ""; BaseView mainView; int init;
        internal readonly DataGridView Grid;

        /// <summary>The new-row line over a DataView: entering it adds one row to the table, and leaving that row with
        /// nothing typed takes it away again; the focus stays where it was put.</summary>
        internal sealed class NewRowGrid : DataGridView
        {
            DataRow pending;
            bool Untouched(DataRow r) => r.RowState != DataRowState.Detached && r.Table.Columns.Cast<DataColumn>().All(c => Equals(r[c], c.DefaultValue) || "".Equals(r[c]));
            protected override void OnDataSourceChanged(EventArgs e) { pending = null; base.OnDataSourceChanged(e); }
            DataView View => (DataSource is BindingSource bs ? bs.List : DataSource) as DataView;
            // The grid's own adding (an empty item of the source each time the line is entered) stays off over a DataView.
            protected override void OnUserAddedRow(DataGridViewRowEventArgs e) { if (View == null) base.OnUserAddedRow(e); }
            protected override bool SetCurrentCellAddressCore(int col, int row, bool anchor, bool validate, bool mouse)
            {
                var left = pending != null && CurrentCell != null && row != CurrentCell.RowIndex ? pending : null;
                if (left != null)
                {
                    if (IsCurrentCellInEditMode && !EndEdit()) return false;
                    pending = null;
                    if (!Untouched(left)) left = null;
                    else if (row == NewRowIndex) { pending = left; return true; }
                }
                if (row >= 0 && row == NewRowIndex && pending == null && View is DataView v && v.Count == row)
                { pending = v.Table.NewRow(); v.Table.Rows.Add(pending); row = NewRowIndex - 1; }
                bool ok = base.SetCurrentCellAddressCore(col, row, anchor, validate, mouse);
                left?.Table.Rows.Remove(left);
                return ok;
            }
            /// <summary>Takes away the row of the new-row line when nothing was typed in it.</summary>
            internal void DropUntouchedNewRow()
            {
                var p = pending; if (p == null || !Untouched(p)) return;
                pending = null; p.Table.Rows.Remove(p);
            }
        }

        public GridControl()
        {
            Grid = new NewRowGrid
            {
                Dock = DockStyle.Fill, AutoGenerateColumns = false, AllowUserToAddRows = false, AllowUserToDeleteRows = false,
                RowHeadersWidth = 24, SelectionMode = DataGridViewSelectionMode.FullRowSelect, BackgroundColor = SystemColors.Window,
                AllowUserToResizeRows = false, BorderStyle = System.Windows.Forms.BorderStyle.None
            };
            Controls.Add(Grid);
            FindBox = new TextBox { Dock = DockStyle.Fill };
            FindPanel = new Panel { Dock = DockStyle.Top, Height = 26, Visible = false, Padding = new Padding(4, 3, 4, 3) };
            FindPanel.Controls.Add(FindBox);
            FindPanel.Controls.Add(new Label { Text = "Buscar:", Dock = DockStyle.Left, Width = 52, TextAlign = ContentAlignment.MiddleLeft });
            FindBox.TextChanged += (s, e) => (mainView as ColumnView)?.FindBoxChanged(FindBox.Text);
            Footer = new Panel { Dock = DockStyle.Bottom, Height = 22, Visible = false, BackColor = SystemColors.Control };
            Footer.Paint += (s, e) => (mainView as Views.Grid.GridView)?.PaintFooter(e.Graphics);
            Footer.MouseUp += (s, e) => { if (e.Button == MouseButtons.Right) (mainView as Views.Grid.GridView)?.FooterMenu(e.Location); };
            Grid.Paint += (s, e) => { if (Footer.Visible) Footer.Invalidate(); };
            Controls.Add(FindPanel);
            Controls.Add(Footer);
            Size = new Size(400, 200);
        }
        internal readonly Panel FindPanel, Footer;
        internal readonly TextBox FindBox;

        public object DataSource { get => dataSource; set { dataSource = value; DataSourceChanged?.Invoke(this, EventArgs.Empty); Rebind(); } }
        public string DataMember { get => dataMember; set { dataMember = value ?? ""; Rebind(); } }
        public event EventHandler DataSourceChanged;

        public BaseView MainView
        {
            get => mainView;
            set
            {
                if (mainView == value) return;
                mainView?.Detach();
                mainView = value;
                if (value != null) { value.GridControl = this; if (!ViewCollection.Contains(value)) ViewCollection.Add(value); }
                Rebind();
            }
        }
        public BaseView DefaultView => mainView;
        /// <summary>
        /// Setting FocusedView is ignored here, and reading it always gives the main view. In
        /// DevExpress the focused view can be a detail view, and the setter moves focus to the view
        /// it is given.
        /// </summary>
        public BaseView FocusedView { get => mainView; set { } }
        public ViewRepositoryCollection ViewCollection { get; } = new ViewRepositoryCollection();
        public ViewRepositoryCollection Views => ViewCollection;
        public GridLevelNode LevelTree { get; } = new GridLevelNode();
        public RepositoryItemCollection RepositoryItems { get; } = new RepositoryItemCollection();
        public Utils.Menu.IDXMenuManager MenuManager { get; set; }
        public Utils.ToolTipController ToolTipController { get; set; }
        public LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new LookAndFeel.UserLookAndFeel(null);
        public bool UseEmbeddedNavigator { get; set; }
        /// <summary>
        /// The navigator is created but never added to the control's children, so turning
        /// UseEmbeddedNavigator on shows nothing here. DevExpress shows the navigator bar at the
        /// bottom of the grid when that property is set.
        /// </summary>
        public ControlNavigator EmbeddedNavigator { get; } = new ControlNavigator();
        public bool IsLoading => init > 0;
        /// <summary>
        /// Always true in this stub. In DevExpress it is true only when the printing library can be
        /// loaded.
        /// </summary>
        public bool IsPrintingAvailable => true;
        public bool IsFocused => ContainsFocus;

        /// <summary>Binds the main view to the data source again.</summary>
        internal void Rebind() { if (init == 0 && mainView != null) mainView.Bind(); }
        public void RefreshDataSource() { mainView?.RefreshData(); }
        public void ForceInitialize() { Rebind(); }
        public void BeginInit() => init++;
        public void EndInit() { if (init > 0) init--; Rebind(); }
        /// <summary>
        /// BeginUpdate and EndUpdate only suspend and resume the inner grid's layout. In DevExpress
        /// they hold back repainting and updates of the whole control until the matching EndUpdate.
        /// </summary>
        public void BeginUpdate() => Grid.SuspendLayout();
        public void EndUpdate() => Grid.ResumeLayout();

        public void ShowPrintPreview() => mainView?.ShowPrintPreview();
        public void Print() => mainView?.Print();
        public void ExportToXls(string path) => mainView?.ExportToXls(path);
        public void ExportToXlsx(string path) => mainView?.ExportToXlsx(path);
        public void ExportToCsv(string path) => mainView?.ExportToCsv(path);
        public void ExportToHtml(string path) => mainView?.ExportToHtml(path);
        public void ExportToPdf(string path) => mainView?.ExportToPdf(path);
        /// <summary>
        /// ExportToText writes the same file as ExportToCsv here, while DevExpress writes
        /// tab-separated text by default.
        /// </summary>
        public void ExportToText(string path) => mainView?.ExportToCsv(path);
    }

    public partial class ControlNavigator
    {
        public ControlNavigatorButtons Buttons { get; } = new ControlNavigatorButtons();
    }
    public partial class ControlNavigatorButtons
    {
        public NavigatorButton Append { get; } = new NavigatorButton();
        public NavigatorButton Remove { get; } = new NavigatorButton();
        public NavigatorButton Edit { get; } = new NavigatorButton();
        public NavigatorButton EndEdit { get; } = new NavigatorButton();
    }
    public partial class NavigatorButton { public bool Visible { get; set; } = true; public bool Enabled { get; set; } = true; }

    public partial class ViewRepositoryCollection : CollectionBase
    {
        public BaseView this[int index] => (BaseView)List[index];
        public int Add(BaseView view) => List.Add(view);
        public void AddRange(BaseView[] views) { foreach (var v in views) if (!List.Contains(v)) List.Add(v); }
        public bool Contains(BaseView view) => List.Contains(view);
    }

    /// <summary>Levels of master-detail data (stored: details are not shown).</summary>
    public partial class GridLevelNode
    {
        public GridLevelNode() { }
        public GridLevelNode(string relationName, BaseView template) { RelationName = relationName; LevelTemplate = template; }
        public string RelationName { get; set; }
        public BaseView LevelTemplate { get; set; }
        public GridLevelNodeCollection Nodes { get; } = new GridLevelNodeCollection();
    }
    public partial class GridLevelNodeCollection : CollectionBase
    {
        public GridLevelNode this[int index] => (GridLevelNode)List[index];
        public int Add(GridLevelNode node) => List.Add(node);
        public GridLevelNode Add(string relationName, BaseView template) { var n = new GridLevelNode(relationName, template); List.Add(n); return n; }
        public void AddRange(GridLevelNode[] nodes) { foreach (var n in nodes) List.Add(n); }
    }

    public static partial class GridControlExport
    {
        /// <summary>Writes the visible rows of a view as delimited text, or as an html table.</summary>
        internal static void Write(ColumnView view, string path, string sep, bool html)
        {
            var cols = view.VisibleColumnsOrdered();
            var sb = new StringBuilder();
            if (html) sb.Append("<html><body><table border=\"1\"><tr>");
            for (int c = 0; c < cols.Count; c++) sb.Append(html ? "<th>" + Esc(cols[c].GetCaption()) + "</th>" : (c > 0 ? sep : "") + Quote(cols[c].GetCaption(), sep));
            sb.Append(html ? "</tr>" : "\r\n");
            for (int r = 0; r < view.RowCount; r++)
            {
                if (html) sb.Append("<tr>");
                for (int c = 0; c < cols.Count; c++)
                {
                    string t = view.GetRowCellDisplayText(r, cols[c]);
                    sb.Append(html ? "<td>" + Esc(t) + "</td>" : (c > 0 ? sep : "") + Quote(t, sep));
                }
                sb.Append(html ? "</tr>" : "\r\n");
            }
            if (html) sb.Append("</table></body></html>");
            File.WriteAllText(path, sb.ToString(), Encoding.UTF8);
        }
        static string Esc(string s) => System.Net.WebUtility.HtmlEncode(s ?? "");
        static string Quote(string s, string sep) => s != null && (s.Contains(sep) || s.Contains("\"") || s.Contains("\n")) ? "\"" + s.Replace("\"", "\"\"") + "\"" : s;
    }
}
