// Stand-in for DevExpress.Utils.Menu and DevExpress.XtraGrid.Menu: menu items shown through a Windows Forms ContextMenuStrip.
using System;
using System.Collections;
using System.Drawing;
using System.Windows.Forms;

namespace DevExpress.Utils.Menu
{
    /// <summary>What shows the menus of editors and grids: a BarManager or a RibbonControl.</summary>
    public interface IDXMenuManager { }

    public partial class DXMenuItem
    {
        public DXMenuItem() { }
        public DXMenuItem(string caption) { Caption = caption; }
        public DXMenuItem(string caption, EventHandler click) : this(caption) { if (click != null) Click += click; }
        public DXMenuItem(string caption, EventHandler click, Image image) : this(caption, click) { Image = image; }
        public string Caption { get; set; }
        public bool BeginGroup { get; set; }
        public bool Enabled { get; set; } = true;
        public bool Visible { get; set; } = true;
        public object Tag { get; set; }
        public Image Image { get; set; }
        public event EventHandler Click;
        internal void OnClick() => Click?.Invoke(this, EventArgs.Empty);
        internal virtual ToolStripItem Create()
        {
            var t = new ToolStripMenuItem(Caption, Image) { Enabled = Enabled, Visible = Visible, Tag = this };
            t.Click += (s, e) => OnClick();
            return t;
        }
    }
    public partial class DXMenuCheckItem : DXMenuItem
    {
        public DXMenuCheckItem() { }
        public DXMenuCheckItem(string caption, bool check) : base(caption) { Checked = check; }
        public bool Checked { get; set; }
        public event EventHandler CheckedChanged;
        internal override ToolStripItem Create()
        {
            var t = new ToolStripMenuItem(Caption, Image) { Enabled = Enabled, Visible = Visible, Checked = Checked, CheckOnClick = true, Tag = this };
            t.CheckedChanged += (s, e) => { Checked = t.Checked; CheckedChanged?.Invoke(this, EventArgs.Empty); };
            t.Click += (s, e) => OnClick();
            return t;
        }
    }
    public partial class DXSubMenuItem : DXMenuItem
    {
        public DXSubMenuItem() { }
        public DXSubMenuItem(string caption) : base(caption) { }
        public DXMenuItemCollection Items { get; } = new DXMenuItemCollection();
        internal override ToolStripItem Create()
        {
            var t = new ToolStripMenuItem(Caption, Image) { Enabled = Enabled, Visible = Visible, Tag = this };
            DXPopupMenu.Fill(t.DropDownItems, Items);
            return t;
        }
    }
    public partial class DXPopupMenu : DXSubMenuItem
    {
        public DXPopupMenu() { }
        internal static void Fill(ToolStripItemCollection target, DXMenuItemCollection items)
        {
            foreach (DXMenuItem i in items)
            {
                if (i.BeginGroup && target.Count > 0) target.Add(new ToolStripSeparator());
                target.Add(i.Create());
            }
        }
        /// <summary>Opens the items as a context menu at a point of a control.</summary>
        public void Show(Control control, Point pt)
        {
            var cms = new ContextMenuStrip();
            Fill(cms.Items, Items);
            cms.Closed += (s, e) => control.BeginInvoke((Action)cms.Dispose);
            cms.Show(control, pt);
        }
    }
    public partial class DXMenuItemCollection : CollectionBase
    {
        public DXMenuItem this[int index] => (DXMenuItem)List[index];
        public int Add(DXMenuItem item) => List.Add(item);
        public void Insert(int index, DXMenuItem item) => List.Insert(index, item);
        public void Remove(DXMenuItem item) => List.Remove(item);
    }
}

namespace DevExpress.XtraGrid.Menu
{
    public partial class GridViewMenu : Utils.Menu.DXPopupMenu
    {
        public GridViewMenu(Views.Grid.GridView view) { View = view; }
        public Views.Grid.GridView View { get; }
    }
    public partial class GridViewColumnMenu : GridViewMenu
    {
        /// <summary>
        /// The menu holds only the items its caller adds. DevExpress fills its grid column menu
        /// with the grid's own sort, group and column commands.
        /// </summary>
        public GridViewColumnMenu(Views.Grid.GridView view) : base(view) { }
        public Columns.GridColumn Column { get; set; }
    }
    public enum GridStringId { None }
}
