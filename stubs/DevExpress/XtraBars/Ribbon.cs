// Stand-in for DevExpress.XtraBars.Ribbon: a ribbon shows its pages as tabs, each holding a tool strip with its groups' items;
// the status bar is a StatusStrip. Clicks raise the items' ItemClick.
using System;
using System.Collections;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraBars.Ribbon
{
    [Flags] public enum RibbonItemStyles { Default = 0, Large = 1, SmallWithText = 2, SmallWithoutText = 4, All = 7 }
    public enum RibbonControlStyle { Default, Office2007, Office2010, Office2013, Office2016, MacOffice, TabletOffice, OfficeUniversal, Office2019 }
    public enum RibbonQuickAccessToolbarLocation { Default, Above, Below, Hidden }
    public enum RibbonMdiMergeStyle { Default, Always, OnlyWhenMaximized, Never }
    public enum ShowPageHeadersMode { Default, Show, ShowOnMultiplePages, Hide }

    public partial class RibbonPageGroup
    {
        public RibbonPageGroup() { ItemLinks = new BarItemLinkCollection(null); ItemLinks.CollectionChanged += (s, e) => Page?.Ribbon?.RebuildPage(Page); }
        public RibbonPageGroup(string text) : this() { Text = text; }
        internal RibbonPage Page;
        public string Text { get; set; }
        public string Name { get; set; }
        public bool Visible { get; set; } = true;
        public bool Enabled { get; set; } = true;
        public Utils.DefaultBoolean CaptionButtonVisible { get; set; }
        public bool AllowTextClipping { get; set; } = true;
        public object Tag { get; set; }
        public BarItemImageOptions ImageOptions { get; } = new BarItemImageOptions();
        public BarItemLinkCollection ItemLinks { get; }
    }
    public partial class RibbonPageGroupCollection : CollectionBase
    {
        readonly RibbonPage page;
        internal RibbonPageGroupCollection(RibbonPage p) { page = p; }
        public RibbonPageGroup this[int index] => (RibbonPageGroup)List[index];
        public RibbonPageGroup this[string text] => List.Cast<RibbonPageGroup>().FirstOrDefault(g => g.Text == text);
        public int Add(RibbonPageGroup g) { g.Page = page; int i = List.Add(g); page.Ribbon?.RebuildPage(page); return i; }
        public void AddRange(RibbonPageGroup[] gs) { foreach (var g in gs) Add(g); }
        public void Remove(RibbonPageGroup g) { List.Remove(g); page.Ribbon?.RebuildPage(page); }
    }

    public partial class RibbonPage
    {
        string text; bool visible = true;
        internal RibbonControl Ribbon; internal TabPage Tab;
        public RibbonPage() { Groups = new RibbonPageGroupCollection(this); }
        public RibbonPage(string text) : this() { Text = text; }
        public string Text { get => text; set { text = value; if (Tab != null) Tab.Text = value; } }
        public string Name { get; set; }
        public bool Visible { get => visible; set { visible = value; Ribbon?.RebuildTabs(); } }
        public object Tag { get; set; }
        public RibbonPageGroupCollection Groups { get; }
        public BarItemImageOptions ImageOptions { get; } = new BarItemImageOptions();
        public RibbonPageCategory Category { get; internal set; }
    }
    public partial class RibbonPageCollection : CollectionBase
    {
        internal RibbonControl Ribbon; internal RibbonPageCategory Category;
        public RibbonPage this[int index] => (RibbonPage)List[index];
        public RibbonPage this[string text] => List.Cast<RibbonPage>().FirstOrDefault(p => p.Text == text);
        public int Add(RibbonPage p) { p.Category = Category; int i = List.Add(p); (Ribbon ?? Category?.Ribbon)?.RebuildTabs(); return i; }
        public void AddRange(RibbonPage[] ps) { foreach (var p in ps) Add(p); }
        public void Remove(RibbonPage p) { List.Remove(p); (Ribbon ?? Category?.Ribbon)?.RebuildTabs(); }
        public bool Contains(RibbonPage p) => List.Contains(p);
    }
    public partial class RibbonPageCategory
    {
        internal RibbonControl Ribbon;
        public RibbonPageCategory() { Pages = new RibbonPageCollection { Category = this }; }
        public RibbonPageCategory(string text, Color color) : this() { Text = text; Color = color; }
        public string Text { get; set; }
        public string Name { get; set; }
        public Color Color { get; set; }
        public bool Visible { get; set; } = true;
        public RibbonPageCollection Pages { get; }
    }
    public partial class RibbonPageCategoryCollection : CollectionBase
    {
        internal RibbonControl Ribbon;
        public RibbonPageCategory this[int index] => (RibbonPageCategory)List[index];
        public int Add(RibbonPageCategory c) { c.Ribbon = Ribbon; int i = List.Add(c); Ribbon?.RebuildTabs(); return i; }
        public void AddRange(RibbonPageCategory[] cs) { foreach (var c in cs) Add(c); }
    }

    public partial class RibbonQuickAccessToolbar
    {
        public BarItemLinkCollection ItemLinks { get; } = new BarItemLinkCollection(null);
        /// <summary>The quick access toolbar layout file keeps the names of its items; restoring it removes the links of items it does not name.</summary>
        public void SaveLayoutToXml(string path) =>
            new System.Xml.Linq.XDocument(new System.Xml.Linq.XElement("Toolbar", ItemLinks.Cast<BarItemLink>().Select(l => new System.Xml.Linq.XElement("Item", new System.Xml.Linq.XAttribute("Name", l.Item.Name ?? ""))))).Save(path);
        public void RestoreLayoutFromXml(string path)
        {
            var names = System.Xml.Linq.XDocument.Load(path).Root.Elements("Item").Select(e => (string)e.Attribute("Name")).ToList();
            // Links of items named in the file are kept but never re-added or reordered, so a
            // restore here can only shrink the toolbar, unlike DevExpress.
            foreach (var l in ItemLinks.Cast<BarItemLink>().Where(l => !names.Contains(l.Item.Name ?? "")).ToArray()) ItemLinks.Remove(l);
        }
    }

    /// <summary>The ribbon: a tab control of pages above the form's client area.</summary>
    public partial class RibbonControl : Control, ISupportInitialize, Utils.Menu.IDXMenuManager
    {
        readonly TabControl tabs = new TabControl { Dock = DockStyle.Fill };
        int init;
        public RibbonControl()
        {
            Dock = DockStyle.Top; Height = 100;
            Controls.Add(tabs);
            Pages = new RibbonPageCollection { Ribbon = this };
            PageCategories = new RibbonPageCategoryCollection { Ribbon = this };
            Manager = new RibbonBarManager(this);
            Items = new RibbonBarItems(this);
            tabs.SelectedIndexChanged += (s, e) => SelectedPageChanged?.Invoke(this, EventArgs.Empty);
        }
        public RibbonPageCollection Pages { get; }
        public RibbonPageCategoryCollection PageCategories { get; }
        public RibbonBarItems Items { get; }
        public RibbonBarManager Manager { get; }
        public RepositoryItemCollection RepositoryItems { get; } = new RepositoryItemCollection();
        public RibbonStatusBar StatusBar { get; set; }
        public int MaxItemId { get; set; }
        public BarButtonItem ExpandCollapseItem { get; } = new BarButtonItem();
        public BarEditItem SearchEditItem { get; } = new BarEditItem();
        public RibbonQuickAccessToolbar Toolbar { get; } = new RibbonQuickAccessToolbar();
        public RibbonControlStyle RibbonStyle { get; set; }
        public RibbonQuickAccessToolbarLocation ToolbarLocation { get; set; }
        public RibbonMdiMergeStyle MdiMergeStyle { get; set; }
        public ShowPageHeadersMode ShowPageHeadersMode { get; set; }
        public Utils.DefaultBoolean ShowApplicationButton { get; set; }
        /// <summary>
        /// Setting Minimized does nothing here, unlike DevExpress, which collapses the ribbon to
        /// its page headers. The getter only reports whether the tab control is under 40 pixels
        /// high.
        /// </summary>
        public bool Minimized { get => tabs.Height < 40; set { } }
        public bool AutoSizeItems { get; set; }
        public Utils.DefaultBoolean TransparentEditorsMode { get; set; }
        public Utils.DefaultBoolean ShowItemCaptionsInPageHeader { get; set; }
        public bool AutoHideEmptyItems { get; set; }
        public object Images { get; set; }
        public object LargeImages { get; set; }
        public object ApplicationButtonDropDownControl { get; set; }
        public BarItemLinkCollection PageHeaderItemLinks { get; } = new BarItemLinkCollection(null);
        public BarItemLinkCollection QuickToolbarItemLinks => Toolbar.ItemLinks;
        public string ApplicationButtonText { get; set; }
        public RibbonPage SelectedPage
        {
            get => Pages.Cast<RibbonPage>().FirstOrDefault(p => p.Tab != null && p.Tab == tabs.SelectedTab);
            set { if (value?.Tab != null) tabs.SelectedTab = value.Tab; }
        }
        public event ItemClickEventHandler ItemClick;
        public event EventHandler SelectedPageChanged;
        internal void RaiseItemClick(ItemClickEventArgs e) => ItemClick?.Invoke(this, e);

        public void BeginInit() => init++;
        public void EndInit() { if (init > 0) init--; RebuildTabs(); }
        public void ForceInitialize() => RebuildTabs();
        /// <summary>The ribbon layout file keeps which pages are visible.</summary>
        public void SaveLayoutToXml(string path) =>
            new System.Xml.Linq.XDocument(new System.Xml.Linq.XElement("Ribbon", Pages.Cast<RibbonPage>().Select(p => new System.Xml.Linq.XElement("Page", new System.Xml.Linq.XAttribute("Name", p.Name ?? ""), new System.Xml.Linq.XAttribute("Visible", p.Visible))))).Save(path);
        public void RestoreLayoutFromXml(string path)
        {
            foreach (var e in System.Xml.Linq.XDocument.Load(path).Root.Elements("Page"))
            {
                var p = Pages.Cast<RibbonPage>().FirstOrDefault(x => x.Name == (string)e.Attribute("Name"));
                if (p != null) p.Visible = (bool)e.Attribute("Visible");
            }
        }

        internal void RebuildTabs()
        {
            if (init > 0) return;
            tabs.TabPages.Clear();
            // Pages of visible categories are added as plain tabs after the ribbon's own pages.
            // They get no category caption or colour, as DevExpress would show.
            var all = Pages.Cast<RibbonPage>().Concat(PageCategories.Cast<RibbonPageCategory>().Where(c => c.Visible).SelectMany(c => c.Pages.Cast<RibbonPage>()));
            foreach (var p in all)
            {
                p.Ribbon = this;
                if (!p.Visible) continue;
                if (p.Tab == null) p.Tab = new TabPage(p.Text ?? "");
                tabs.TabPages.Add(p.Tab);
                RebuildPage(p);
            }
        }
        internal void RebuildPage(RibbonPage p)
        {
            if (init > 0 || p.Tab == null) return;
            foreach (Control c in p.Tab.Controls.Cast<Control>().ToArray()) c.Dispose();
            var strip = new ToolStrip { Dock = DockStyle.Fill, GripStyle = ToolStripGripStyle.Hidden, ImageScalingSize = new Size(24, 24), LayoutStyle = ToolStripLayoutStyle.Flow };
            foreach (RibbonPageGroup g in p.Groups)
            {
                if (!g.Visible) continue;
                g.ItemLinks.Ribbon = this;
                if (strip.Items.Count > 0) strip.Items.Add(new ToolStripSeparator());
                var n = strip.Items.Count;
                g.ItemLinks.FillStrip(strip.Items, false);
                for (int i = n; i < strip.Items.Count; i++)
                {
                    var it = strip.Items[i];
                    // Every button is drawn with its image above its text, whatever style the item
                    // asks for. DevExpress can also lay small items out in rows.
                    if (it is ToolStripButton || it is ToolStripDropDownButton) { it.TextImageRelation = TextImageRelation.ImageAboveText; it.DisplayStyle = it.Image == null ? ToolStripItemDisplayStyle.Text : ToolStripItemDisplayStyle.ImageAndText; }
                    if (!g.Enabled) it.Enabled = false;
                }
            }
            p.Tab.Controls.Add(strip);
        }
    }

    public partial class RibbonBarItems : BarManagerItemsCollection
    {
        readonly RibbonControl ribbon;
        internal RibbonBarItems(RibbonControl r) { ribbon = r; Manager = r.Manager; }
        public BarButtonItem CreateButton(string caption) { var b = new BarButtonItem { Caption = caption, Id = ribbon.Manager.GetNewItemId() }; Add(b); return b; }
    }

    public partial class RibbonBarManager : BarManager
    {
        internal RibbonBarManager(RibbonControl ribbon) { Ribbon = ribbon; }
        public RibbonControl Ribbon { get; }
        /// <summary>One more than the highest Id given so far.</summary>
        public int GetNewItemId() { Ribbon.MaxItemId = Math.Max(Ribbon.MaxItemId, Ribbon.Items.Cast<BarItem>().Select(i => i.Id + 1).DefaultIfEmpty(0).Max()) + 1; return Ribbon.MaxItemId - 1; }
    }

    /// <summary>The ribbon's status bar: a StatusStrip with the linked items.</summary>
    public partial class RibbonStatusBar : Control
    {
        readonly StatusStrip strip = new StatusStrip { Dock = DockStyle.Fill, SizingGrip = false };
        public RibbonStatusBar()
        {
            Dock = DockStyle.Bottom; Height = 24; Controls.Add(strip);
            ItemLinks = new BarItemLinkCollection(null);
            ItemLinks.CollectionChanged += (s, e) => Rebuild();
        }
        public RibbonControl Ribbon { get; set; }
        public BarItemLinkCollection ItemLinks { get; }
        void Rebuild()
        {
            ItemLinks.Ribbon = Ribbon;
            foreach (ToolStripItem i in strip.Items.Cast<ToolStripItem>().ToArray()) i.Dispose();
            strip.Items.Clear();
            ItemLinks.FillStrip(strip.Items, false);
        }
    }

    /// <summary>A form with a ribbon: an XtraForm.</summary>
    public partial class RibbonForm : XtraEditors.XtraForm
    {
        public RibbonControl Ribbon { get; set; }
        public RibbonStatusBar StatusBar { get; set; }
        public RibbonVisibility RibbonVisibility { get; set; }
    }
    public enum RibbonVisibility { Auto, Visible, Hidden }

    public partial class ApplicationMenu : PopupMenu
    {
        public ApplicationMenu() { }
        public ApplicationMenu(IContainer container) : base(container) { }
        public Control RightPaneControlContainer { get; set; }
        public bool ShowRightPane { get; set; }
        public Control BottomPaneControlContainer { get; set; }
    }
}
