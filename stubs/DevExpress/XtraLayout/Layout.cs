// Stand-in for DevExpress.XtraLayout: a LayoutControl arranges its items in rows (an item added beside another shares its row),
// with a caption label per item, groups drawn as boxes and tabbed groups as Windows Forms TabControls.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraLayout.Utils;

namespace DevExpress.XtraLayout.Utils
{
    public enum InsertType { Left, Right, Top, Bottom }
    public enum LayoutVisibility { Always, Never, OnlyInCustomization, OnlyInRuntime }
    public enum LayoutMode { Regular, Flow, Table }
    public partial struct Padding
    {
        public Padding(int all) { Left = Top = Right = Bottom = all; }
        public Padding(int left, int right, int top, int bottom) { Left = left; Right = right; Top = top; Bottom = bottom; }
        public int Left { get; set; }
        public int Right { get; set; }
        public int Top { get; set; }
        public int Bottom { get; set; }
        public int All { get => Left; set { Left = Top = Right = Bottom = value; } }
    }
}

namespace DevExpress.XtraLayout
{
    public enum SizeConstraintsType { Default, Custom, SupportHorzAlignment }
    public enum TextAlignModeItem { UseParentOptions, AutoSize, CustomSize }
    public enum TextAlignModeGroup { UseParentOptions, AlignLocal, AlignWithChildren, AutoSize, CustomSize }

    public partial class PopupMenuShowingEventArgs : EventArgs
    {
        public PopupMenuShowingEventArgs(DevExpress.Utils.Menu.DXPopupMenu menu, BaseLayoutItem item, Point point) { Menu = menu; HitInfoItem = item; Point = point; }
        public DevExpress.Utils.Menu.DXPopupMenu Menu { get; }
        public BaseLayoutItem HitInfoItem { get; }
        public Point Point { get; }
        public bool Allow { get; set; } = true;
    }
    public delegate void PopupMenuShowingEventHandler(object sender, PopupMenuShowingEventArgs e);

    /// <summary>A cell of a layout: an item, a group or a tabbed group.</summary>
    public partial class BaseLayoutItem : Component
    {
        string text = ""; LayoutVisibility visibility; bool textVisible = true;
        internal LayoutGroup ParentGroup; internal BaseLayoutItem RowWith;
        public string Name { get; set; }
        public string Text { get => text; set { text = value ?? ""; Changed(); } }
        public string CustomizationFormText { get; set; }
        public bool TextVisible { get => textVisible; set { textVisible = value; Changed(); } }
        public object Tag { get; set; }
        public LayoutVisibility Visibility { get => visibility; set { visibility = value; Changed(); } }
        public bool Visible => visibility == LayoutVisibility.Always || visibility == LayoutVisibility.OnlyInRuntime;
        public Point Location { get; set; }
        public Size Size { get; set; }
        public int Width { get => Size.Width; set => Size = new Size(value, Size.Height); }
        public int Height { get => Size.Height; set => Size = new Size(Size.Width, value); }
        public Size MinSize { get; set; }
        public Size MaxSize { get; set; }
        public SizeConstraintsType SizeConstraintsType { get; set; }
        public Size TextSize { get; set; }
        public Locations TextLocation { get; set; }
        public Utils.Padding Padding { get; set; }
        public AppearanceObject AppearanceItemCaption { get; } = new AppearanceObject();
        public LayoutGroup Parent => ParentGroup;
        public virtual string TypeName => "BaseLayoutItem";
        public bool IsGroup => this is LayoutGroup;
        internal LayoutControl Owner => ParentGroup?.Owner ?? (this as LayoutGroup)?.OwnerControl;
        protected void Changed() => Owner?.Arrange();
        public void Move(BaseLayoutItem baseItem, InsertType type) { ParentGroup?.Items.Remove(this); baseItem.ParentGroup?.AddItem(this, baseItem, type); }
    }

    public partial class LayoutControlItem : BaseLayoutItem
    {
        Control control;
        public LayoutControlItem() { }
        public LayoutControlItem(LayoutControl layout, Control control) { Control = control; }
        public Control Control { get => control; set { control = value; Changed(); } }
        public bool ContentVisible { get; set; } = true;
        public ContentAlignment ControlAlignment { get; set; }
        public Size ControlMaxSize { get => MaxSize; set { MaxSize = value; SizeConstraintsType = SizeConstraintsType.Custom; Changed(); } }
        public ImageOptions ImageOptions { get; } = new ImageOptions();
        public override string TypeName => "LayoutControlItem";
    }
    public partial class ImageOptions { public Image Image { get; set; } }
    public partial class EmptySpaceItem : LayoutControlItem { public override string TypeName => "EmptySpaceItem"; }
    public partial class SimpleLabelItem : LayoutControlItem { public override string TypeName => "SimpleLabelItem"; }
    public partial class SimpleSeparator : LayoutControlItem { public override string TypeName => "SimpleSeparator"; }
    public partial class SplitterItem : LayoutControlItem { public override string TypeName => "SplitterItem"; }

    public partial class LayoutGroupItemCollection : CollectionBase
    {
        readonly LayoutGroup group;
        internal LayoutGroupItemCollection(LayoutGroup g) { group = g; }
        public BaseLayoutItem this[int index] => (BaseLayoutItem)List[index];
        public int Add(BaseLayoutItem item) { item.ParentGroup = group; return List.Add(item); }
        public void AddRange(BaseLayoutItem[] items) { foreach (var i in items) Add(i); group.Owner?.Arrange(); }
        public void Remove(BaseLayoutItem item) { List.Remove(item); group.Owner?.Arrange(); }
        public bool Contains(BaseLayoutItem item) => List.Contains(item);
        public int IndexOf(BaseLayoutItem item) => List.IndexOf(item);
        public BaseLayoutItem FindByName(string name) => List.Cast<BaseLayoutItem>().FirstOrDefault(i => i.Name == name);
        internal void InnerInsert(int index, BaseLayoutItem item) { List.Insert(index, item); item.ParentGroup = group; }
        protected override void OnRemoveComplete(int index, object value) { var i = (BaseLayoutItem)value; i.ParentGroup = null; foreach (BaseLayoutItem o in List) if (o.RowWith == i) o.RowWith = i.RowWith; }
        protected override void OnClearComplete() => group.Owner?.Arrange();
    }

    public partial class LayoutGroup : BaseLayoutItem
    {
        bool borders = true;
        internal LayoutControl OwnerControl;
        public LayoutGroup() { Items = new LayoutGroupItemCollection(this); }
        public LayoutGroupItemCollection Items { get; }
        public bool GroupBordersVisible { get => borders; set { borders = value; Changed(); } }
        public DefaultBoolean EnableIndentsWithoutBorders { get; set; }
        /// <summary>
        /// Expanded is stored but not read when items are placed, so a group with Expanded set to
        /// false still shows its contents in this stub. In DevExpress, collapsing a group hides its
        /// contents.
        /// </summary>
        public bool Expanded { get; set; } = true;
        public LayoutMode LayoutMode { get; set; }
        public override string TypeName => "LayoutGroup";
        public LayoutControlItem AddItem() { var i = new LayoutControlItem(); AddItem(i); return i; }
        public LayoutControlItem AddItem(string text) { var i = new LayoutControlItem { Text = text }; AddItem(i); return i; }
        public LayoutControlItem AddItem(string text, Control control) { var i = new LayoutControlItem { Text = text, Control = control }; AddItem(i); return i; }
        public BaseLayoutItem AddItem(BaseLayoutItem item) { Items.Add(item); Owner?.Arrange(); return item; }
        /// <summary>Places item beside baseItem (Left/Right: in its row; Top/Bottom: a row of its own above or below).</summary>
        public BaseLayoutItem AddItem(BaseLayoutItem item, BaseLayoutItem baseItem, InsertType insertType)
        {
            int at = baseItem == null ? -1 : Items.IndexOf(baseItem);
            if (at < 0) return AddItem(item);
            item.ParentGroup = this;
            switch (insertType)
            {
                case InsertType.Left: Items.InnerInsert(at, item); item.RowWith = baseItem.RowWith; baseItem.RowWith = item; break;
                case InsertType.Right:
                    int end = at; while (end + 1 < Items.Count && Items[end + 1].RowWith == Items[end]) end++;
                    Items.InnerInsert(end + 1, item); item.RowWith = Items[end]; break;
                case InsertType.Top: Items.InnerInsert(RowStart(at), item); break;
                default:
                    int e2 = at; while (e2 + 1 < Items.Count && Items[e2 + 1].RowWith == Items[e2]) e2++;
                    Items.InnerInsert(e2 + 1, item); break;
            }
            Owner?.Arrange();
            return item;
        }
        int RowStart(int i) { while (i > 0 && Items[i].RowWith == Items[i - 1]) i--; return i; }
        public LayoutControlGroup AddGroup() => AddGroup("");
        public LayoutControlGroup AddGroup(string text) { var g = new LayoutControlGroup { Text = text }; AddItem(g); return g; }
        public LayoutControlGroup AddGroup(LayoutControlGroup group) { AddItem(group); return group; }
        public LayoutControlGroup AddGroup(string text, BaseLayoutItem baseItem, InsertType type) { var g = new LayoutControlGroup { Text = text }; AddItem(g, baseItem, type); return g; }
        public TabbedControlGroup AddTabbedGroup() { var g = new TabbedControlGroup(); AddItem(g); return g; }
        public TabbedControlGroup AddTabbedGroup(TabbedControlGroup group) { AddItem(group); return group; }
        public TabbedControlGroup AddTabbedGroup(BaseLayoutItem baseItem, InsertType type) { var g = new TabbedControlGroup(); AddItem(g, baseItem, type); return g; }
        public void Remove(BaseLayoutItem item) => Items.Remove(item);
        public void RemoveAt(int index) => Items.Remove(Items[index]);
        public void Clear() => Items.Clear();
        public Size CellSize { get; set; }
        public void BeginUpdate() { Owner?.BeginUpdate(); }
        public void EndUpdate() { Owner?.EndUpdate(); }
        public void BestFit() => Owner?.Arrange();

        /// <summary>The rows of visible items: an item whose RowWith is the item before it shares that row.</summary>
        internal List<List<BaseLayoutItem>> Rows()
        {
            var rows = new List<List<BaseLayoutItem>>();
            BaseLayoutItem prev = null;
            foreach (BaseLayoutItem i in Items)
            {
                if (rows.Count == 0 || i.RowWith == null || i.RowWith != prev) rows.Add(new List<BaseLayoutItem>());
                rows[rows.Count - 1].Add(i);
                prev = i;
            }
            foreach (var r in rows) r.RemoveAll(i => !i.Visible);
            rows.RemoveAll(r => r.Count == 0);
            return rows;
        }
    }

    public partial class LayoutControlGroup : LayoutGroup, ISupportInitialize
    {
        public LayoutControlGroup() { }
        public void BeginInit() => Owner?.BeginUpdate();
        public void EndInit() => Owner?.EndUpdate();
        public override string TypeName => "LayoutGroup";
    }

    public partial class TabbedGroupPageCollection : CollectionBase
    {
        readonly TabbedGroup owner;
        internal TabbedGroupPageCollection(TabbedGroup o) { owner = o; }
        public LayoutControlGroup this[int index] => (LayoutControlGroup)List[index];
        public int Add(LayoutControlGroup g) { g.ParentGroup = owner; int i = List.Add(g); owner.Owner?.Arrange(); return i; }
        public void AddRange(LayoutControlGroup[] gs) { foreach (var g in gs) Add(g); }
        public void Remove(LayoutControlGroup g) { List.Remove(g); owner.Owner?.Arrange(); }
        public int IndexOf(LayoutControlGroup g) => List.IndexOf(g);
        public BaseLayoutItem FindByName(string name) => List.Cast<BaseLayoutItem>().FirstOrDefault(i => i.Name == name);
    }

    public partial class LayoutTabPageChangedEventArgs : EventArgs
    {
        public LayoutTabPageChangedEventArgs(LayoutGroup prev, LayoutGroup page) { PrevPage = prev; Page = page; }
        public LayoutGroup PrevPage { get; }
        public LayoutGroup Page { get; }
    }
    public delegate void LayoutTabPageChangedEventHandler(object sender, LayoutTabPageChangedEventArgs e);

    public partial class TabbedGroup : LayoutGroup
    {
        int selected;
        internal TabControl Tabs;
        public TabbedGroup() { TabPages = new TabbedGroupPageCollection(this); }
        public TabbedGroupPageCollection TabPages { get; }
        public override string TypeName => "TabbedGroup";
        public int SelectedTabPageIndex { get => Tabs?.SelectedIndex ?? selected; set { selected = value; if (Tabs != null && value >= 0 && value < Tabs.TabCount) Tabs.SelectedIndex = value; } }
        public LayoutGroup SelectedTabPage { get { int i = SelectedTabPageIndex; return i >= 0 && i < TabPages.Count ? TabPages[i] : null; } set => SelectedTabPageIndex = TabPages.IndexOf((LayoutControlGroup)value); }
        /// <summary>
        /// This stub never raises SelectedPageChanged: the tab control's SelectedIndexChanged
        /// handler is empty and nothing calls RaiseSelected. In DevExpress, switching tabs raises
        /// this event.
        /// </summary>
        public event LayoutTabPageChangedEventHandler SelectedPageChanged;
        internal void RaiseSelected(LayoutGroup prev, LayoutGroup now) => SelectedPageChanged?.Invoke(this, new LayoutTabPageChangedEventArgs(prev, now));
        public LayoutControlGroup AddTabPage() => AddTabPage("");
        public LayoutControlGroup AddTabPage(string text) { var g = new LayoutControlGroup { Text = text }; TabPages.Add(g); return g; }
        public LayoutControlGroup AddTabPage(LayoutControlGroup page) { TabPages.Add(page); return page; }
    }
    public partial class TabbedGroupPageCollection { internal void InnerInsert(int i, LayoutControlGroup g) { List.Insert(i, g); } }
    public partial class TabbedControlGroup : TabbedGroup { public override string TypeName => "TabbedGroup"; }

    public partial class OptionsFocus { public bool AllowFocusControlOnLabelClick { get; set; } = true; public bool EnableAutoTabOrder { get; set; } = true; }
    public partial class OptionsCustomizationForm
    {
        public bool ShowPropertyGrid { get; set; }
        public Rectangle? DesignTimeCustomizationFormPositionAndSize { get; set; }
    }
    public partial class OptionsView
    {
    }
    public partial class OptionsItemText { public int TextToControlDistance { get; set; } = 5; public TextAlignModeGroup TextAlignMode { get; set; } }

    /// <summary>Hosts the controls of its items and places them: rows top to bottom, items of a row side by side.</summary>
    public partial class LayoutControl : Control, ISupportInitialize
    {
        LayoutControlGroup root; int init;
        readonly Dictionary<BaseLayoutItem, Control> chrome = new Dictionary<BaseLayoutItem, Control>();
        readonly Panel surface = new Panel { Dock = DockStyle.Fill, AutoScroll = true };
        public LayoutControl()
        {
            Controls.Add(surface);
            Root = new LayoutControlGroup { Name = "Root", GroupBordersVisible = false, TextVisible = false };
            // In this stub, a right-click anywhere raises PopupMenuShowing with a null
            // HitInfoItem. In DevExpress, the event reports the layout item under the pointer.
            surface.MouseUp += (s, e) => { if (e.Button == MouseButtons.Right) ShowMenu(null, e.Location); };
        }
        public LayoutControlGroup Root { get => root; set { if (root != null) root.OwnerControl = null; root = value; if (value != null) value.OwnerControl = this; Arrange(); } }
        public LayoutGroupItemCollection Items => root.Items;
        public OptionsFocus OptionsFocus { get; } = new OptionsFocus();
        public OptionsCustomizationForm OptionsCustomizationForm { get; } = new OptionsCustomizationForm();
        public OptionsView OptionsView { get; } = new OptionsView();
        public OptionsItemText OptionsItemText { get; } = new OptionsItemText();
        public LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new LookAndFeel.UserLookAndFeel(null);
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public DevExpress.Utils.Menu.IDXMenuManager MenuManager { get; set; }
        public bool IsModified { get; set; }
        public event PopupMenuShowingEventHandler PopupMenuShowing;
        public event EventHandler Changed;

        /// <summary>Controls added by the designer are hosted on the inner surface.</summary>
        protected override void OnControlAdded(ControlEventArgs e)
        {
            base.OnControlAdded(e);
            if (e.Control != surface) BeginInvoke2(() => { if (e.Control.Parent == this) surface.Controls.Add(e.Control); });
        }
        void BeginInvoke2(Action a) { if (IsHandleCreated) BeginInvoke(a); else a(); }

        public void BeginInit() => init++;
        public void EndInit() { if (init > 0) init--; Arrange(); }
        public void BeginUpdate() => init++;
        public void EndUpdate() { if (init > 0) init--; Arrange(); }
        public void BestFit() => Arrange();

        public LayoutControlItem AddItem(string text, Control control) => root.AddItem(text, control);
        public Control GetControlByName(string name) => All(root).OfType<LayoutControlItem>().Select(i => i.Control).FirstOrDefault(c => c != null && c.Name == name);
        static IEnumerable<BaseLayoutItem> All(LayoutGroup g)
        {
            foreach (BaseLayoutItem i in g.Items) { yield return i; if (i is LayoutGroup sg) foreach (var x in All(sg)) yield return x; }
            if (g is TabbedGroup tg) foreach (LayoutControlGroup p in tg.TabPages) { yield return p; foreach (var x in All(p)) yield return x; }
        }

        protected override void OnSizeChanged(EventArgs e) { base.OnSizeChanged(e); Arrange(); }
        protected override void OnHandleCreated(EventArgs e) { base.OnHandleCreated(e); Arrange(); if (defaultLayout == null) SetDefaultLayout(); }

        /// <summary>Places every visible item; hides the controls of items not shown.</summary>
        internal void Arrange()
        {
            if (init > 0 || root == null || surface.ClientSize.Width <= SystemInformation.VerticalScrollBarWidth) return; // no room yet (Mono breaks the scroll bars of a 1x1 surface)
            surface.SuspendLayout();
            try
            {
                var shown = new HashSet<Control>();
                int w = Math.Max(50, surface.ClientSize.Width - (surface.VerticalScroll.Visible ? 0 : 0));
                int h = ArrangeGroup(root, surface, new Rectangle(surface.AutoScrollPosition.X, surface.AutoScrollPosition.Y, w, 0), shown);
                surface.AutoScrollMinSize = new Size(0, h);
                foreach (var kv in chrome.ToArray()) if (!shown.Contains(kv.Value)) kv.Value.Visible = false;
                foreach (var item in All(root).OfType<LayoutControlItem>()) if (item.Control != null && !shown.Contains(item.Control)) item.Control.Visible = false;
            }
            finally { surface.ResumeLayout(); }
            Changed?.Invoke(this, EventArgs.Empty);
        }

        const int Gap = 4, RowMin = 22;
        Control Chrome<T>(BaseLayoutItem i, Func<T> make) where T : Control
        {
            if (!chrome.TryGetValue(i, out var c) || !(c is T)) { c = make(); chrome[i] = c; }
            return c;
        }
        static void Host(Control host, Control c, Rectangle r, HashSet<Control> shown)
        {
            if (c.Parent != host) host.Controls.Add(c);
            c.Bounds = r; c.Visible = true; shown.Add(c);
        }

        int ArrangeGroup(LayoutGroup g, Control host, Rectangle area, HashSet<Control> shown)
        {
            // Only Flow gets its own arrangement here; Table falls through to the row arrangement
            // used for Regular. In DevExpress, Table mode places items in the rows and columns the
            // group defines.
            if (g.LayoutMode == LayoutMode.Flow)
            {
                // Flow: items of CellSize (or their own size) left to right, wrapping at the right edge.
                int fx = area.X + Gap, fy = area.Y + Gap, lineH = 0;
                foreach (BaseLayoutItem it in g.Items)
                {
                    if (!it.Visible) continue;
                    var cs = !g.CellSize.IsEmpty ? g.CellSize : !it.MaxSize.IsEmpty ? it.MaxSize : new Size(120, RowMin);
                    if (fx + cs.Width > area.Right && fx > area.X + Gap) { fx = area.X + Gap; fy += lineH + Gap; lineH = 0; }
                    int ih = ArrangeItem(it, host, new Rectangle(fx, fy, cs.Width, 0), 0, shown);
                    if (it is LayoutControlItem li && li.Control != null && !g.CellSize.IsEmpty) { li.Control.Height = cs.Height; ih = cs.Height; }
                    lineH = Math.Max(lineH, ih); fx += cs.Width + Gap;
                }
                return fy + lineH + Gap - area.Y;
            }
            int y = area.Y + Gap;
            int labelW = 0;
            foreach (var it in g.Items.Cast<BaseLayoutItem>().OfType<LayoutControlItem>()) if (it.Visible && it.TextVisible && it.Text != "")
                    labelW = Math.Max(labelW, it.TextSize.Width > 0 ? it.TextSize.Width : TextRenderer.MeasureText(it.Text, (it.AppearanceItemCaption.Font ?? Font)).Width + 4);
            foreach (var row in g.Rows())
            {
                int x = area.X + Gap, avail = area.Width - Gap * (row.Count + 1);
                int fixedW = row.Where(i => FixedWidth(i) > 0).Sum(i => FixedWidth(i));
                int flex = row.Count(i => FixedWidth(i) <= 0);
                int rowH = 0;
                foreach (var it in row)
                {
                    int iw = FixedWidth(it) > 0 ? Math.Min(FixedWidth(it), avail) : Math.Max(30, (avail - fixedW) / Math.Max(1, flex));
                    int ih = ArrangeItem(it, host, new Rectangle(x, y, iw, 0), labelW, shown);
                    rowH = Math.Max(rowH, ih);
                    x += iw + Gap;
                }
                y += rowH + Gap;
            }
            return y - area.Y;
        }
        int FixedWidth(BaseLayoutItem i) => i.SizeConstraintsType == SizeConstraintsType.Custom && i.MaxSize.Width > 0 ? i.MaxSize.Width : 0;

        int ArrangeItem(BaseLayoutItem it, Control host, Rectangle r, int labelW, HashSet<Control> shown)
        {
            if (it is TabbedGroup tg)
            {
                var tabs = (TabControl)Chrome(tg, () => { var t = new TabControl(); t.SelectedIndexChanged += (s, e) => { }; return t; });
                tg.Tabs = tabs;
                var pages = tg.TabPages.Cast<LayoutControlGroup>().Where(p => p.Visible).ToList();
                while (tabs.TabPages.Count > pages.Count) tabs.TabPages.RemoveAt(tabs.TabPages.Count - 1);
                while (tabs.TabPages.Count < pages.Count) tabs.TabPages.Add(new TabPage { UseVisualStyleBackColor = true, AutoScroll = true });
                int inner = 0;
                Host(host, tabs, new Rectangle(r.X, r.Y, r.Width, Math.Max(60, tabs.Height)), shown);
                for (int i = 0; i < pages.Count; i++)
                {
                    tabs.TabPages[i].Text = pages[i].Text; tabs.TabPages[i].Tag = pages[i];
                    inner = Math.Max(inner, ArrangeGroup(pages[i], tabs.TabPages[i], new Rectangle(0, 0, Math.Max(40, r.Width - 8), 0), shown));
                }
                int hh = inner + 30;
                if (tabs.Height != hh) tabs.Height = hh;
                return hh;
            }
            if (it is LayoutGroup g)
            {
                bool box = g.GroupBordersVisible;
                if (!box) return ArrangeGroup(g, host, new Rectangle(r.X - Gap, r.Y - Gap, r.Width + 2 * Gap, 0), shown) - 2 * Gap;
                var gb = (GroupBox)Chrome(g, () => new GroupBox());
                gb.Text = g.TextVisible ? g.Text : "";
                Host(host, gb, new Rectangle(r.X, r.Y, r.Width, Math.Max(30, gb.Height)), shown);
                int inner = ArrangeGroup(g, gb, new Rectangle(2, 14, r.Width - 4, 0), shown);
                gb.Height = inner + 18;
                return gb.Height;
            }
            var li = (LayoutControlItem)it;
            // Caption labels always sit to the left of the control. TextLocation and Padding are
            // ignored here, unlike DevExpress, which honours both.
            int lw = li.TextVisible && li.Text != "" && !(li is SimpleLabelItem) ? labelW : 0;
            var c = li.Control;
            int h = c == null ? RowMin : Math.Max(RowMin, li.SizeConstraintsType == SizeConstraintsType.Custom && li.MinSize.Height > 0 ? Math.Max(li.MinSize.Height, c.Height) : c.Height);
            if (li.SizeConstraintsType == SizeConstraintsType.Custom && li.MaxSize.Height > 0) h = Math.Min(h, Math.Max(RowMin, li.MaxSize.Height));
            if (lw > 0 || li is SimpleLabelItem)
            {
                var lbl = (Label)Chrome(li, () => new Label { AutoSize = false, TextAlign = ContentAlignment.MiddleLeft });
                lbl.Text = li.Text; if (li.AppearanceItemCaption.Font != null) lbl.Font = li.AppearanceItemCaption.Font;
                if (!li.AppearanceItemCaption.ForeColor.IsEmpty) lbl.ForeColor = li.AppearanceItemCaption.ForeColor;
                Host(host, lbl, new Rectangle(r.X, r.Y, li is SimpleLabelItem ? r.Width : lw, Math.Min(h, RowMin)), shown);
                lbl.Click -= LabelClick; lbl.Click += LabelClick; lbl.Tag = li;
            }
            if (c != null && li.ContentVisible) Host(host, c, new Rectangle(r.X + lw + (lw > 0 ? 2 : 0), r.Y, Math.Max(10, r.Width - lw - (lw > 0 ? 2 : 0)), h), shown);
            return h;
        }
        void LabelClick(object s, EventArgs e) { if (OptionsFocus.AllowFocusControlOnLabelClick && (s as Control)?.Tag is LayoutControlItem li) li.Control?.Focus(); }

        void ShowMenu(BaseLayoutItem item, Point p)
        {
            if (PopupMenuShowing == null) return;
            var menu = new DevExpress.Utils.Menu.DXPopupMenu();
            var a = new PopupMenuShowingEventArgs(menu, item, p);
            PopupMenuShowing(this, a);
            if (a.Allow && menu.Items.Count > 0) menu.Show(surface, p);
        }

        // ---- layout files: which items are shown, and in what order ----
        public void SaveLayoutToXml(string path) { using (var f = File.Create(path)) SaveLayoutToStream(f); }
        public void RestoreLayoutFromXml(string path) { using (var f = File.OpenRead(path)) RestoreLayoutFromStream(f); }
        /// <summary>
        /// Only each named item's name, visibility and caption are written. Restoring sets just
        /// those values and leaves the item order unchanged. In DevExpress, a saved layout also
        /// keeps where items sit and how big they are.
        /// </summary>
        public void SaveLayoutToStream(Stream s)
        {
            new System.Xml.Linq.XElement("Layout", All(root).Where(i => i.Name != null).Select(i => new System.Xml.Linq.XElement("Item",
                new System.Xml.Linq.XAttribute("Name", i.Name), new System.Xml.Linq.XAttribute("Visibility", i.Visibility), new System.Xml.Linq.XAttribute("Text", i.Text)))).Save(s);
        }
        public void RestoreLayoutFromStream(Stream s)
        {
            var x = System.Xml.Linq.XElement.Load(s);
            var byName = All(root).Where(i => i.Name != null).GroupBy(i => i.Name).ToDictionary(g => g.Key, g => g.First());
            BeginUpdate();
            try
            {
                foreach (var e in x.Elements("Item"))
                    if (byName.TryGetValue((string)e.Attribute("Name"), out var i))
                    { i.Visibility = (LayoutVisibility)Enum.Parse(typeof(LayoutVisibility), (string)e.Attribute("Visibility")); i.Text = (string)e.Attribute("Text"); }
            }
            finally { EndUpdate(); }
        }
        public void SetDefaultLayout() { using (var ms = new MemoryStream()) { SaveLayoutToStream(ms); defaultLayout = ms.ToArray(); } }
        byte[] defaultLayout;
        public void RestoreDefaultLayout() { if (defaultLayout != null) using (var ms = new MemoryStream(defaultLayout)) RestoreLayoutFromStream(ms); }
        /// <summary>
        /// Does nothing in this stub. In DevExpress, it opens the layout customization form.
        /// </summary>
        public void ShowCustomizationForm() { }
        public void ShowPrintPreview() => XtraPrinting.ExportHelper.PrintControl(this, true);
        public void Print() => XtraPrinting.ExportHelper.PrintControl(this, false);
    }
}
