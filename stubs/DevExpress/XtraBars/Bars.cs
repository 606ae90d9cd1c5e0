// Stand-in for DevExpress.XtraBars (BarManager, Bar, bar items, popup menus): bars show as Windows Forms tool strips
// and menus, and a click on an item raises its ItemClick (sender: its manager) and the manager's ItemClick.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraBars
{
    public enum BarDockStyle { None, Left, Top, Right, Bottom, Standalone }
    [Flags] public enum BarCanDockStyle { None = 0, Floating = 1, Left = 2, Top = 4, Right = 8, Bottom = 16, Standalone = 32, All = 63 }
    public enum BarItemVisibility { Always, Never, OnlyInCustomizing, OnlyInRuntime, OnlyInMenus }
    public enum BarItemPaintStyle { Standard, Caption, CaptionInMenu, CaptionGlyph }
    public enum BarItemLinkAlignment { Default, Left, Right, Near = Left, Far = Right }
    public enum BarButtonStyle { Default, Check, DropDown, CheckDropDown }
    [Flags] public enum BarLinkUserDefines { None = 0, Caption = 1, Glyph = 2, PaintStyle = 4, Width = 8, KeyTip = 16, DropDownKeyTip = 32, RibbonStyle = 64 }
    public enum BarItemBorderStyle { None, Single, Lowered, Raised }
    public enum BarCheckStyles { Standard, Radio }

    public partial class ItemClickEventArgs : EventArgs
    {
        public ItemClickEventArgs(BarItem item, BarItemLink link) { Item = item; Link = link; }
        public BarItem Item { get; }
        public BarItemLink Link { get; }
    }
    public delegate void ItemClickEventHandler(object sender, ItemClickEventArgs e);

    public partial class BarItemImageOptions
    {
        internal Action Changed;
        Image image, large; Utils.Svg.SvgImage svg;
        public Image Image { get => image; set { image = value; Changed?.Invoke(); } }
        public Image LargeImage { get => large; set { large = value; Changed?.Invoke(); } }
        public Utils.Svg.SvgImage SvgImage { get => svg; set { svg = value; Changed?.Invoke(); } }
        public Size SvgImageSize { get; set; }
        public int ImageIndex { get; set; } = -1;
        public int LargeImageIndex { get; set; } = -1;
        public bool AllowGlyphSkinning { get; set; }
        public object Images { get; set; }
        public ImageUri ImageUri { get; } = new ImageUri();
    }
    public partial class ImageUri { public string Uri { get; set; } }

    public partial class BarShortcut
    {
        public BarShortcut() { }
        public BarShortcut(Keys key) { Key = key; }
        public BarShortcut(Keys key1, Keys key2) { Key = key1; SecondKey = key2; }
        public Keys Key { get; }
        public Keys SecondKey { get; }
        public static BarShortcut Empty => new BarShortcut();
        public bool IsExist => Key != Keys.None;
    }

    public partial class BarItemAppearances
    {
        public AppearanceObject Normal { get; } = new AppearanceObject();
        public AppearanceObject Pressed { get; } = new AppearanceObject();
        public AppearanceObject Disabled { get; } = new AppearanceObject();
    }

    /// <summary>A command of bars and menus. Each place that shows it (a link) gets its own tool strip item.</summary>
    public partial class BarItem : Component
    {
        string caption = ""; bool enabled = true; BarItemVisibility visibility; string hint;
        internal readonly List<ToolStripItem> Views = new List<ToolStripItem>();
        public BarItem() { ImageOptions.Changed = UpdateViews; }
        public string Caption { get => caption; set { caption = value ?? ""; UpdateViews(); } }
        public int Id { get; set; }
        public string Name { get; set; }
        public bool Enabled { get => enabled; set { enabled = value; UpdateViews(); } }
        public BarItemVisibility Visibility { get => visibility; set { visibility = value; UpdateViews(); } }
        public object Tag { get; set; }
        public string Hint { get => hint; set { hint = value; UpdateViews(); } }
        public string Description { get; set; }
        public string ShortcutKeyDisplayString { get; set; }
        public BarItemImageOptions ImageOptions { get; } = new BarItemImageOptions();
        public Image Glyph { get => ImageOptions.Image; set => ImageOptions.Image = value; }
        public Image LargeGlyph { get => ImageOptions.LargeImage; set => ImageOptions.LargeImage = value; }
        public int ImageIndex { get => ImageOptions.ImageIndex; set => ImageOptions.ImageIndex = value; }
        public int LargeImageIndex { get => ImageOptions.LargeImageIndex; set => ImageOptions.LargeImageIndex = value; }
        public BarShortcut ItemShortcut { get; set; } = BarShortcut.Empty;
        public BarItemPaintStyle PaintStyle { get; set; }
        public BarItemLinkAlignment Alignment { get; set; }
        public BarItemBorderStyle Border { get; set; }
        public Ribbon.RibbonItemStyles RibbonStyle { get; set; }
        public SuperToolTip SuperTip { get; set; }
        public BarItemAppearances ItemAppearance { get; } = new BarItemAppearances();
        public int Width { get; set; }
        public int GroupIndex { get; set; }
        public BarManager Manager { get; set; }
        public BarItemLinkCollection Links { get; } = new BarItemLinkCollection(null);
        public event ItemClickEventHandler ItemClick;
        public event ItemClickEventHandler ItemPress;
        public event ItemClickEventHandler ItemDoubleClick;
        public bool IsVisible => visibility == BarItemVisibility.Always || visibility == BarItemVisibility.OnlyInRuntime || visibility == BarItemVisibility.OnlyInMenus;

        /// <summary>Raises ItemClick of the item and of its manager.</summary>
        public virtual void PerformClick() => OnClick(Links.Count > 0 ? Links[0] : null);
        internal virtual void OnClick(BarItemLink link)
        {
            var e = new ItemClickEventArgs(this, link);
            var sender = (object)Manager ?? link?.Ribbon?.Manager ?? (object)this; // the item's manager, or its ribbon's
            // ItemPress is raised on the click, immediately before ItemClick. In DevExpress it
            // comes when the item is pressed, before it is released.
            ItemPress?.Invoke(sender, e);
            ItemClick?.Invoke(sender, e);
            Manager?.RaiseItemClick(e);
            link?.Ribbon?.RaiseItemClick(e);
        }
        internal void RaiseDoubleClick(BarItemLink link) => ItemDoubleClick?.Invoke(this, new ItemClickEventArgs(this, link));

        /// <summary>Makes the tool strip item for one link; inMenu for drop-down menus.</summary>
        internal virtual ToolStripItem CreateView(BarItemLink link, bool inMenu)
        {
            ToolStripItem t = inMenu ? (ToolStripItem)new ToolStripMenuItem() : new ToolStripButton();
            t.Click += (s, e) => OnClick(link);
            return t;
        }
        internal ToolStripItem Attach(BarItemLink link, bool inMenu)
        {
            var t = CreateView(link, inMenu);
            t.Tag = link;
            if (!Views.Contains(t)) Views.Add(t);
            t.Disposed += (s, e) => Views.Remove(t);
            UpdateView(t);
            return t;
        }
        protected void UpdateViews() { foreach (var v in Views.ToArray()) UpdateView(v); }
        internal virtual void UpdateView(ToolStripItem t)
        {
            var link = t.Tag as BarItemLink;
            t.Text = link?.UserCaption ?? caption;
            t.Enabled = enabled;
            t.Visible = IsVisible && (link == null || link.Visible) && (visibility != BarItemVisibility.OnlyInMenus || t is ToolStripMenuItem);
            // Hint wins over SuperTip. A super tip becomes its item texts joined by line breaks,
            // not DevExpress's formatted tip.
            t.ToolTipText = hint ?? (SuperTip?.ToString());
            t.AutoToolTip = t.ToolTipText != null;
            // ImageIndex and LargeImageIndex are never looked up in the manager's Images or
            // LargeImages, so only images set directly on ImageOptions appear. DevExpress resolves
            // the indexes against those collections.
            var img = ImageOptions.Image ?? ImageOptions.LargeImage ?? ImageOptions.SvgImage?.Render(ImageOptions.SvgImageSize.IsEmpty ? new Size(16, 16) : ImageOptions.SvgImageSize);
            t.Image = img;
            if (!(t is ToolStripMenuItem) && !(t is ToolStripControlHost))
                t.DisplayStyle = img == null ? ToolStripItemDisplayStyle.Text
                    : (PaintStyle == BarItemPaintStyle.CaptionGlyph || (link?.Bar?.IsMenu ?? false)) && caption != "" ? ToolStripItemDisplayStyle.ImageAndText
                    : PaintStyle == BarItemPaintStyle.Caption ? ToolStripItemDisplayStyle.Text : caption == "" ? ToolStripItemDisplayStyle.Image : ToolStripItemDisplayStyle.ImageAndText;
            if (Alignment == BarItemLinkAlignment.Right) t.Alignment = ToolStripItemAlignment.Right;
            // Only links drawn as menu items get the key, through Windows Forms ShortcutKeys.
            // Toolbar buttons and SecondKey get none, and a key Windows Forms rejects is dropped.
            // DevExpress handles item shortcuts, including two-key chords, for the whole form.
            if (t is ToolStripMenuItem mi && ItemShortcut.IsExist) try { mi.ShortcutKeys = ItemShortcut.Key; } catch (InvalidEnumArgumentException) { }
        }
        public void Refresh() => UpdateViews();
    }

    public partial class BarBaseButtonItem : BarItem
    {
        bool down;
        public bool Down { get => down; set { if (down == value) return; down = value; UpdateViews(); DownChanged?.Invoke(this, new ItemClickEventArgs(this, null)); } }
        public bool AllowAllUp { get; set; }
        public event ItemClickEventHandler DownChanged;
        internal override void UpdateView(ToolStripItem t)
        {
            base.UpdateView(t);
            if (t is ToolStripButton b) b.Checked = down; else if (t is ToolStripMenuItem m) m.Checked = down;
        }
    }

    public partial class BarButtonItem : BarBaseButtonItem
    {
        public BarButtonItem() { }
        public BarButtonItem(BarManager manager, string caption) { Caption = caption; manager?.Items.Add(this); }
        public BarButtonItem(BarManager manager, string caption, int imageIndex) : this(manager, caption) { ImageIndex = imageIndex; }
        public BarButtonStyle ButtonStyle { get; set; }
        public PopupControl DropDownControl { get; set; }
        public bool ActAsDropDown { get; set; }
        internal override void OnClick(BarItemLink link)
        {
            if (ButtonStyle == BarButtonStyle.Check || ButtonStyle == BarButtonStyle.CheckDropDown)
            {
                if (!(Down && GroupIndex > 0 && !AllowAllUp)) Down = !Down;
                if (Down && GroupIndex > 0 && Manager != null) foreach (var o in Manager.Items.OfType<BarButtonItem>()) if (o != this && o.GroupIndex == GroupIndex) o.Down = false;
            }
            base.OnClick(link);
            // A click both raises ItemClick and opens a PopupMenu drop-down at the cursor, and a
            // DropDownControl of any other kind is never shown. In DevExpress the DropDown style
            // opens its control from a separate arrow, under the link.
            if ((ActAsDropDown || ButtonStyle == BarButtonStyle.DropDown) && DropDownControl is PopupMenu pm) pm.ShowPopup(Cursor.Position);
        }
    }
    public partial class BarLargeButtonItem : BarButtonItem { }

    public partial class BarCheckItem : BarBaseButtonItem
    {
        public BarCheckItem() { }
        public BarCheckItem(BarManager manager, bool check) { manager?.Items.Add(this); Checked = check; }
        public bool Checked { get => Down; set { if (Down == value) return; Down = value; CheckedChanged?.Invoke(this, new ItemClickEventArgs(this, null)); } }
        public bool BindableChecked { get => Checked; set => Checked = value; }
        public CheckBoxVisibility CheckBoxVisibility { get; set; }
        public DefaultBoolean CloseSubMenuOnClickMode { get; set; }
        public event ItemClickEventHandler CheckedChanged;
        internal override void OnClick(BarItemLink link)
        {
            if (!(Checked && GroupIndex > 0 && !AllowAllUp)) Checked = !Checked;
            if (Checked && GroupIndex > 0 && Manager != null) foreach (var o in Manager.Items.OfType<BarCheckItem>()) if (o != this && o.GroupIndex == GroupIndex) o.Checked = false;
            base.OnClick(link);
        }
    }
    public enum CheckBoxVisibility { None, BeforeText, AfterText }
    public partial class BarToggleSwitchItem : BarCheckItem { }

    public partial class BarStaticItem : BarItem
    {
        public StringAlignment TextAlignment { get; set; }
        public BarStaticItemSize AutoSize { get; set; }
        public AppearanceObject Appearance => ItemAppearance.Normal;
        internal override ToolStripItem CreateView(BarItemLink link, bool inMenu) => inMenu ? (ToolStripItem)new ToolStripMenuItem { Enabled = false } : new ToolStripStatusLabel();
    }
    public enum BarStaticItemSize { None, Content, Spring }
    public partial class BarHeaderItem : BarStaticItem
    {
    }

    /// <summary>An editor shown in a bar: Edit gives its kind and settings; EditValue follows the editor.</summary>
    public partial class BarEditItem : BarItem
    {
        object editValue; RepositoryItem edit;
        public RepositoryItem Edit { get => edit; set { edit = value; RebuildEditors(); } }
        public object EditValue
        {
            get => editValue;
            set { if (Equals(editValue, value)) return; editValue = value; foreach (var h in Views.OfType<ToolStripControlHost>()) if (h.Control is BaseEdit be && !Equals(be.EditValue, value)) be.EditValue = value; EditValueChanged?.Invoke(this, EventArgs.Empty); }
        }
        public int EditWidth { get; set; } = 100;
        public Size Size { get => new Size(EditWidth, EditHeight); set { EditWidth = value.Width; EditHeight = value.Height; } }
        /// <summary>
        /// EditHeight is stored but never given to the editor, so its height is the editor's own.
        /// </summary>
        public int EditHeight { get; set; }
        public bool CanOpenEdit { get; set; } = true;
        public event EventHandler EditValueChanged;
        /// <summary>
        /// ShowingEditor, ShownEditor and HiddenEditor are not raised by anything shown, and
        /// CanOpenEdit is not read. Each link hosts a live editor at all times, whereas DevExpress
        /// draws the value and opens an editor on activation, raising these events.
        /// </summary>
        public event CancelEventHandler ShowingEditor;
        public event EventHandler ShownEditor;
        public event EventHandler HiddenEditor;
        internal override ToolStripItem CreateView(BarItemLink link, bool inMenu)
        {
            var ed = edit?.CreateEditor() ?? new TextEdit();
            ed.Name = Name;
            if (edit != null) { ed.Properties.Assign(edit); CopyItems(edit, ed.Properties); }
            ed.Width = EditWidth > 0 ? EditWidth : Width > 0 ? Width : 100;
            ed.EditValue = editValue;
            ed.EditValueChanged += (s, e) => EditValue = ed.EditValue;
            if (edit != null) ed.EditValueChanged += (s, e) => edit.RaiseEditValueChanged(ed);
            var host = new ToolStripControlHost(ed) { AutoSize = false, Width = ed.Width };
            if (edit is RepositoryItemButtonEdit rb) ((ButtonEdit)ed).ButtonClick += (s, e) => rb.RaiseButtonClick(ed, e);
            return host;
        }
        static void CopyItems(RepositoryItem from, RepositoryItem to)
        {
            if (from is RepositoryItemComboBox fc && to is RepositoryItemComboBox tc) { tc.Items.Clear(); foreach (var i in fc.Items) tc.Items.Add(i); tc.TextEditStyle = fc.TextEditStyle; }
            if (from is RepositoryItemLookUpEditBase fl && to is RepositoryItemLookUpEditBase tl) { tl.DisplayMember = fl.DisplayMember; tl.ValueMember = fl.ValueMember; tl.DataSource = fl.DataSource; }
            if (from is RepositoryItemCheckEdit fk && to is RepositoryItemCheckEdit tk) tk.Caption = fk.Caption;
        }
        void RebuildEditors()
        {
            foreach (var h in Views.OfType<ToolStripControlHost>().ToArray())
            {
                var owner = h.Owner; if (owner == null) continue;
                int i = owner.Items.IndexOf(h);
                var n = Attach(h.Tag as BarItemLink, false);
                owner.Items.Insert(i, n); owner.Items.Remove(h); h.Dispose();
            }
        }
        internal override void UpdateView(ToolStripItem t)
        {
            bool vis = IsVisible; t.Enabled = Enabled; t.Visible = vis; t.ToolTipText = Hint;
        }
        /// <summary>The editor shown in the first bar that holds this item.</summary>
        public BaseEdit ActiveEditor => Views.OfType<ToolStripControlHost>().Select(h => h.Control as BaseEdit).FirstOrDefault();
    }

    public partial class BarCustomContainerItem : BarItem
    {
        public BarCustomContainerItem() { ItemLinks = new BarItemLinkCollection(this); }
        public LinksInfo LinksPersistInfo { get; } = new LinksInfo();
        public BarItemLinkCollection ItemLinks { get; }
        public MenuDrawMode MenuDrawMode { get; set; }
        public event EventHandler Popup;
        public event EventHandler CloseUp;
        public BarItemLink AddItem(BarItem item) => ItemLinks.Add(item);
        public void AddItems(BarItem[] items) { foreach (var i in items) ItemLinks.Add(i); }
        public void ClearLinks() => ItemLinks.Clear();
        internal void ApplyPersistInfo() { foreach (var l in LinksPersistInfo.Take()) ItemLinks.Add(l.Item, l.BeginGroup); }
        internal override ToolStripItem CreateView(BarItemLink link, bool inMenu)
        {
            ToolStripDropDownItem t = inMenu ? (ToolStripDropDownItem)new ToolStripMenuItem() : new ToolStripDropDownButton();
            t.DropDownOpening += (s, e) => { Popup?.Invoke(this, EventArgs.Empty); FillDropDown(t); };
            t.DropDownClosed += (s, e) => CloseUp?.Invoke(this, EventArgs.Empty);
            t.DropDownItems.Add(new ToolStripMenuItem("...")); // lets the arrow show; filled on opening
            t.Click += (s, e) => OnClick(link);
            return t;
        }
        internal virtual void FillDropDown(ToolStripDropDownItem t)
        {
            ApplyPersistInfo();
            foreach (ToolStripItem old in t.DropDownItems.Cast<ToolStripItem>().ToArray()) { t.DropDownItems.Remove(old); if (!(old is ToolStripControlHost)) old.Dispose(); }
            ItemLinks.FillStrip(t.DropDownItems, true);
            if (t.DropDownItems.Count == 0) t.DropDownItems.Add(new ToolStripMenuItem("(vacío)") { Enabled = false });
        }
    }
    public enum MenuDrawMode { Default, SmallImagesText, LargeImagesText, LargeImagesTextDescription }

    public partial class BarSubItem : BarCustomContainerItem
    {
        public BarSubItem() { }
        public BarSubItem(BarManager manager, string caption) { Caption = caption; manager?.Items.Add(this); }
    }
    public partial class BarLinkContainerItem : BarCustomContainerItem { }

    /// <summary>Lists the open MDI child windows of the manager's form and activates the chosen one.</summary>
    public partial class BarMdiChildrenListItem : BarCustomContainerItem
    {
        public bool ShowCheckBox { get; set; } = true;
        internal override void FillDropDown(ToolStripDropDownItem t)
        {
            t.DropDownItems.Clear();
            var f = Manager?.Form?.FindForm();
            if (f != null) foreach (var child in f.MdiChildren)
                {
                    var c = child;
                    var mi = new ToolStripMenuItem(c.Text) { Checked = ShowCheckBox && f.ActiveMdiChild == c };
                    mi.Click += (s, e) => c.Activate();
                    t.DropDownItems.Add(mi);
                }
            if (t.DropDownItems.Count == 0) t.DropDownItems.Add(new ToolStripMenuItem("(vacío)") { Enabled = false });
        }
    }
    /// <summary>Skin and workspace pickers: kept as items with an empty list (the look is that of Windows Forms).</summary>
    public partial class BarWorkspaceMenuItem : BarCustomContainerItem { public WorkspaceManager WorkspaceManager { get; set; } }
    public partial class SkinDropDownButtonItem : BarCustomContainerItem { }
    public partial class RibbonGalleryBarItem : BarItem
    {
        public Ribbon.Gallery.GalleryControlGallery Gallery { get; } = new Ribbon.Gallery.GalleryControlGallery();
    }
    public partial class SkinRibbonGalleryBarItem : RibbonGalleryBarItem { }
    public partial class SkinPaletteRibbonGalleryBarItem : RibbonGalleryBarItem { }
    public partial class SkinBarSubItem : BarSubItem { }

    /// <summary>One place where an item is shown: in a bar, a sub-menu, a popup menu or a ribbon group.</summary>
    public partial class BarItemLink
    {
        internal BarItemLink(BarItem item, BarItemLinkCollection owner) { Item = item; Owner = owner; }
        internal BarItemLinkCollection Owner;
        bool beginGroup, visible = true;
        public BarItem Item { get; }
        public bool BeginGroup { get => beginGroup; set { beginGroup = value; Owner?.Changed(); } }
        public bool Visible { get => visible; set { visible = value; foreach (var v in Item.Views) if (v.Tag == this) Item.UpdateView(v); } }
        public string UserCaption { get; set; }
        public string Caption { get => UserCaption ?? Item.Caption; set => UserCaption = value; }
        public Bar Bar => Owner?.OwnerBar;
        internal Ribbon.RibbonControl Ribbon => Owner?.Ribbon;
        public BaseEdit ActiveEditor => Item.Views.OfType<ToolStripControlHost>().FirstOrDefault(h => h.Tag == this)?.Control as BaseEdit;
        /// <summary>
        /// Empty here; focus does not move to the link, unlike DevExpress.
        /// </summary>
        public void Focus() { }
    }

    /// <summary>A link of a sub-menu item; OpenMenu drops its menu down.</summary>
    public partial class BarSubItemLink : BarItemLink
    {
        internal BarSubItemLink(BarItem item, BarItemLinkCollection owner) : base(item, owner) { }
        public void OpenMenu() { foreach (var v in Item.Views.OfType<ToolStripDropDownItem>()) if (v.Tag == this && v.Owner != null && v.Owner.Visible) { v.ShowDropDown(); return; } }
    }

    public partial class BarItemLinkCollection : IEnumerable
    {
        readonly List<BarItemLink> links = new List<BarItemLink>();
        internal Bar OwnerBar; internal BarCustomContainerItem OwnerItem; internal PopupMenu OwnerPopup; internal Ribbon.RibbonControl Ribbon;
        internal event EventHandler CollectionChanged;
        internal BarItemLinkCollection(BarCustomContainerItem owner) { OwnerItem = owner; }
        internal void Changed() => CollectionChanged?.Invoke(this, EventArgs.Empty);
        public int Count => links.Count;
        public BarItemLink this[int index] => links[index];
        public BarItemLink this[string caption] => links.FirstOrDefault(l => l.Caption == caption);
        public BarItemLink Add(BarItem item) => Insert(links.Count, item);
        public BarItemLink Add(BarItem item, bool beginGroup) { var l = Add(item); l.BeginGroup = beginGroup; return l; }
        public BarItemLink Add(BarItem item, bool beginGroup, string keyTip) => Add(item, beginGroup);
        public BarItemLink Add(BarItem item, string keyTip) => Add(item);
        public void AddRange(BarItem[] items) { foreach (var i in items) Add(i); }
        public BarItemLink Insert(int index, BarItem item)
        {
            var l = item is BarCustomContainerItem ? new BarSubItemLink(item, this) : item is BarButtonItem ? new BarButtonItemLink(item, this) : new BarItemLink(item, this);
            links.Insert(index, l);
            if (!item.Links.links.Contains(l)) item.Links.links.Add(l);
            var m = OwnerBar?.Manager ?? OwnerItem?.Manager ?? OwnerPopup?.Manager;
            if (m != null && item.Manager == null) item.Manager = m;
            Changed();
            return l;
        }
        public BarItemLink Insert(BarItemLink before, BarItem item) => Insert(Math.Max(0, links.IndexOf(before)), item);
        public void Remove(BarItemLink link) { if (links.Remove(link)) { link.Item.Links.links.Remove(link); Changed(); } }
        public void Remove(BarItem item) { foreach (var l in links.Where(x => x.Item == item).ToArray()) Remove(l); }
        public void RemoveAt(int index) => Remove(links[index]);
        public void Clear() { foreach (var l in links) l.Item.Links.links.Remove(l); links.Clear(); Changed(); }
        public bool Contains(BarItem item) => links.Any(l => l.Item == item);
        public int IndexOf(BarItemLink link) => links.IndexOf(link);
        public IEnumerator GetEnumerator() => links.GetEnumerator();

        /// <summary>Adds one tool strip item per visible link, with separators where a group begins.</summary>
        internal void FillStrip(ToolStripItemCollection target, bool inMenu)
        {
            foreach (var l in links)
            {
                if (l.BeginGroup && target.Count > 0) target.Add(new ToolStripSeparator());
                target.Add(l.Item.Attach(l, inMenu));
            }
        }
    }

    /// <summary>Link list as written by the designer (LinksPersistInfo.AddRange); turned into ItemLinks when the bar is built.</summary>
    public partial class LinkPersistInfo
    {
        public LinkPersistInfo(BarItem item) { Item = item; }
        public LinkPersistInfo(BarItem item, bool beginGroup) { Item = item; BeginGroup = beginGroup; }
        public LinkPersistInfo(BarLinkUserDefines userDefine, BarItem item, bool beginGroup, BarItemPaintStyle paintStyle) { Item = item; BeginGroup = beginGroup; PaintStyle = paintStyle; }
        public LinkPersistInfo(BarLinkUserDefines userDefine, BarItem item, BarItemPaintStyle paintStyle) { Item = item; PaintStyle = paintStyle; }
        public LinkPersistInfo(BarLinkUserDefines userDefine, BarItem item, string caption, bool beginGroup) { Item = item; BeginGroup = beginGroup; }
        /// <summary>
        /// Key tips, captions, visibility, width, glyph and user-define flags passed here are
        /// dropped. When links are built, only Item and BeginGroup are used, whereas DevExpress
        /// applies these settings to the link it creates.
        /// </summary>
        public LinkPersistInfo(BarLinkUserDefines userDefine, BarItem item, string caption, bool beginGroup, bool mostRecentlyUsed, bool visible, int width, Image glyph, BarItemPaintStyle paintStyle)
        { Item = item; BeginGroup = beginGroup; PaintStyle = paintStyle; }
        public LinkPersistInfo(BarLinkUserDefines userDefine, BarItem item, string caption, bool beginGroup, bool mostRecentlyUsed, bool visible, int width, Image glyph, BarItemPaintStyle paintStyle, string keyTip, string dropDownKeyTip)
        { Item = item; BeginGroup = beginGroup; PaintStyle = paintStyle; }
        public BarItem Item { get; }
        public bool BeginGroup { get; }
        public BarItemPaintStyle PaintStyle { get; }
    }
    public partial class LinksInfo : CollectionBase
    {
        public LinkPersistInfo this[int index] => (LinkPersistInfo)List[index];
        public int Add(LinkPersistInfo info) => List.Add(info);
        public void AddRange(LinkPersistInfo[] infos) { foreach (var i in infos) List.Add(i); }
        internal LinkPersistInfo[] Take() { var a = List.Cast<LinkPersistInfo>().ToArray(); List.Clear(); return a; }
    }

    public partial class OptionsBar
    {
        /// <summary>
        /// Of these options only MultiLine is read, by RebuildBar. UseWholeRow, Hidden, DrawBorder
        /// and the rest change nothing, whereas DevExpress applies them to the bar.
        /// </summary>
        public bool UseWholeRow { get; set; }
        public bool DrawDragBorder { get; set; } = true;
        public bool AllowQuickCustomization { get; set; } = true;
        public bool MultiLine { get; set; }
        public bool DisableClose { get; set; }
        public bool DisableCustomization { get; set; }
        public bool RotateWhenVertical { get; set; } = true;
        public bool Hidden { get; set; }
        public bool DrawBorder { get; set; } = true;
    }

    /// <summary>A tool bar, the main menu or the status bar of a BarManager, shown as a ToolStrip, MenuStrip or StatusStrip.</summary>
    public partial class Bar
    {
        bool visible = true; BarDockStyle dockStyle = BarDockStyle.Top;
        internal ToolStrip Strip;
        public Bar() { ItemLinks = new BarItemLinkCollection(null) { OwnerBar = this }; ItemLinks.CollectionChanged += (s, e) => Manager?.RebuildBar(this); }
        public Bar(BarManager manager) : this() { manager?.Bars.Add(this); }
        public Bar(BarManager manager, string name) : this(manager) { BarName = name; Text = name; }
        public BarManager Manager { get; internal set; }
        public string BarName { get; set; }
        public string Text { get; set; }
        /// <summary>
        /// DockCol, DockRow, FloatLocation, Offset and CanDockStyle are only stored. Strips are
        /// neither placed by them nor movable or floatable by the user, as DevExpress bars are.
        /// </summary>
        public int DockCol { get; set; }
        public int DockRow { get; set; }
        public Point FloatLocation { get; set; }
        public int Offset { get; set; }
        public BarCanDockStyle CanDockStyle { get; set; } = BarCanDockStyle.All;
        public BarDockStyle DockStyle { get => dockStyle; set { dockStyle = value; Manager?.RebuildBar(this); } }
        public StandaloneBarDockControl StandaloneBarDockControl { get; set; }
        public OptionsBar OptionsBar { get; } = new OptionsBar();
        public LinksInfo LinksPersistInfo { get; } = new LinksInfo();
        public BarItemLinkCollection ItemLinks { get; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public bool Visible { get => visible; set { if (visible == value) return; visible = value; if (Strip != null) Strip.Visible = value; VisibleChanged?.Invoke(this, EventArgs.Empty); } }
        public event EventHandler VisibleChanged;
        public bool IsMainMenu => Manager != null && Manager.MainMenu == this;
        internal bool IsMenu => IsMainMenu;
        public BarItemLink AddItem(BarItem item) => ItemLinks.Add(item);
        public void AddItems(BarItem[] items) { foreach (var i in items) ItemLinks.Add(i); }
        public void ClearLinks() => ItemLinks.Clear();
        public void Reset() { }
        public override string ToString() => BarName ?? Text ?? base.ToString();
    }

    public partial class BarAndDockingController : Component
    {
        public BarAndDockingController() { }
        public BarAndDockingController(IContainer c) { c?.Add(this); }
        /// <summary>
        /// Look and feel and PropertiesBar are only stored and do not change how the bars are
        /// drawn.
        /// </summary>
        public LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new LookAndFeel.UserLookAndFeel(null);
        public PropertiesBar PropertiesBar { get; } = new PropertiesBar();
    }
    public partial class PropertiesBar { public bool AllowLinkLighting { get; set; } public DefaultBoolean MenuAnimationType { get; set; } }

    public partial class Bars : CollectionBase
    {
        internal BarManager Manager;
        public Bar this[int index] => (Bar)List[index];
        public Bar this[string name] => List.Cast<Bar>().FirstOrDefault(b => b.BarName == name);
        public int Add(Bar bar) { bar.Manager = Manager; return List.Add(bar); }
        public void AddRange(Bar[] bars) { foreach (var b in bars) Add(b); }
        public void Remove(Bar bar) => List.Remove(bar);
        public bool Contains(Bar bar) => List.Contains(bar);
        public int IndexOf(Bar bar) => List.IndexOf(bar);
    }

    public partial class BarManagerItemsCollection : CollectionBase, IEnumerable<BarItem>
    {
        internal BarManager Manager;
        public BarItem this[int index] => (BarItem)List[index];
        public BarItem this[string name] => List.Cast<BarItem>().FirstOrDefault(i => i.Name == name);
        public int Add(BarItem item) { item.Manager = Manager; return List.Add(item); }
        public void AddRange(BarItem[] items) { foreach (var i in items) Add(i); }
        public void Remove(BarItem item) => List.Remove(item);
        public bool Contains(BarItem item) => List.Contains(item);
        IEnumerator<BarItem> IEnumerable<BarItem>.GetEnumerator() => InnerList.Cast<BarItem>().GetEnumerator();
    }

    public partial class BarDockControls : CollectionBase
    {
        public BarDockControl this[int index] => (BarDockControl)List[index];
        public BarDockControl this[BarDockStyle dock] => List.Cast<BarDockControl>().FirstOrDefault(d => d.DockStyle == dock);
        public int Add(BarDockControl c) => List.Add(c);
        public void AddRange(BarDockControl[] cs) { foreach (var c in cs) List.Add(c); }
    }

    /// <summary>The area at one side of the form where bars dock; its size follows the bars it holds.</summary>
    public partial class BarDockControl : Control
    {
        BarManager manager;
        public BarDockControl() { CausesValidation = false; TabStop = false; }
        public BarManager Manager { get => manager; set { manager = value; if (value != null && !value.DockControls.List2.Contains(this)) value.DockControls.Add(this); } }
        public BarDockStyle DockStyle
        {
            get => Dock == System.Windows.Forms.DockStyle.Top ? BarDockStyle.Top : Dock == System.Windows.Forms.DockStyle.Bottom ? BarDockStyle.Bottom : Dock == System.Windows.Forms.DockStyle.Left ? BarDockStyle.Left : Dock == System.Windows.Forms.DockStyle.Right ? BarDockStyle.Right : BarDockStyle.None;
            set => Dock = value == BarDockStyle.Top ? System.Windows.Forms.DockStyle.Top : value == BarDockStyle.Bottom ? System.Windows.Forms.DockStyle.Bottom : value == BarDockStyle.Left ? System.Windows.Forms.DockStyle.Left : value == BarDockStyle.Right ? System.Windows.Forms.DockStyle.Right : System.Windows.Forms.DockStyle.None;
        }
        internal void Fit()
        {
            bool vertical = Dock == System.Windows.Forms.DockStyle.Left || Dock == System.Windows.Forms.DockStyle.Right;
            int s = 0; foreach (Control c in Controls) if (c.Visible || c.Tag is Bar b && b.Visible) s += vertical ? Math.Max(c.Width, Ancho(c)) : c.Height;
            if (vertical) Width = s; else Height = s;
        }
        /// <summary>A vertical bar is as wide as its widest item.</summary>
        static int Ancho(Control c) => c is ToolStrip t && t.Items.Count > 0 ? t.Items.Cast<ToolStripItem>().Max(i => i.GetPreferredSize(Size.Empty).Width) + t.Padding.Horizontal + 4 : 0;
        protected override void OnControlAdded(ControlEventArgs e) { base.OnControlAdded(e); e.Control.VisibleChanged += (s, a) => Fit(); e.Control.SizeChanged += (s, a) => Fit(); Fit(); }
        protected override void OnControlRemoved(ControlEventArgs e) { base.OnControlRemoved(e); Fit(); }
    }
    public partial class BarDockControls { internal IList List2 => List; }

    public partial class StandaloneBarDockControl : BarDockControl
    {
    }

    /// <summary>Bars, menus and items of a form. Bars are built when initialisation ends (EndInit/ForceInitialize) and rebuilt when their links change.</summary>
    public partial class BarManager : Component, ISupportInitialize, Utils.Menu.IDXMenuManager
    {
        Control form; int init; bool built; Bar mainMenu, statusBar;
        public BarManager() { Bars = new Bars { Manager = this }; Items = new BarManagerItemsCollection { Manager = this }; }
        public BarManager(IContainer container) : this() { container?.Add(this); }
        public Control Form { get => form; set { form = value; if (init == 0 && value != null) BuildSoon(); } }
        public Bars Bars { get; }
        public BarManagerItemsCollection Items { get; }
        public BarDockControls DockControls { get; } = new BarDockControls();
        public Bar MainMenu { get => mainMenu; set { mainMenu = value; if (built) RebuildBar(value); } }
        public Bar StatusBar { get => statusBar; set { statusBar = value; if (built) RebuildBar(value); } }
        public int MaxItemId { get; set; }
        public object Images { get; set; }
        public object LargeImages { get; set; }
        public RepositoryItemCollection RepositoryItems { get; } = new RepositoryItemCollection();
        public Docking.DockManager DockManager { get; set; }
        /// <summary>
        /// AllowQuickCustomization and ToolTipController are not read. Bars get no customization
        /// button, and tips come from the tool strips themselves, unlike DevExpress.
        /// </summary>
        public bool AllowQuickCustomization { get; set; } = true;
        public ToolTipController ToolTipController { get; set; }
        /// <summary>The link of the bar editor that has the focus.</summary>
        public BarItemLink ActiveEditItemLink => Items.OfType<BarEditItem>().SelectMany(i => i.Views.OfType<ToolStripControlHost>()).FirstOrDefault(h => h.Control.ContainsFocus)?.Tag as BarItemLink;
        public bool IsLoading => init > 0;
        public event ItemClickEventHandler ItemClick;
        public event ItemClickEventHandler ItemPress;
        public event ItemClickEventHandler ItemDoubleClick;
        internal void RaiseItemClick(ItemClickEventArgs e) { ItemPress?.Invoke(this, e); ItemClick?.Invoke(this, e); }

        public void BeginInit() => init++;
        public void EndInit() { if (init > 0) init--; if (init == 0) Build(); }
        public void BeginUpdate() => init++;
        public void EndUpdate() { if (init > 0) init--; if (init == 0 && !built) Build(); } // built bars stay: a drop-down may be opening on them
        public void ForceInitialize() => Build();
        void BuildSoon() { if (form.IsHandleCreated) Build(); else form.HandleCreated += (s, e) => { if (!built) Build(); }; }

        void Build()
        {
            if (form == null) return;
            built = true;
            foreach (Bar b in Bars) RebuildBar(b);
        }

        /// <summary>Makes (again) the strip of a bar and puts it at its place.</summary>
        internal void RebuildBar(Bar bar)
        {
            if (!built || bar == null || bar.Manager != this || form == null) return;
            foreach (var l in bar.LinksPersistInfo.Take()) bar.ItemLinks.Add(l.Item, l.BeginGroup);
            var old = bar.Strip;
            ToolStrip strip = bar == mainMenu ? new MenuStrip { AllowMerge = false } : bar == statusBar ? new StatusStrip { SizingGrip = false } : new ToolStrip { GripStyle = ToolStripGripStyle.Hidden };
            strip.Text = bar.Text; strip.Name = bar.BarName; strip.Tag = bar; strip.Visible = bar.Visible; strip.Stretch = true; strip.CanOverflow = true;
            strip.TabStop = false;
            if (bar == statusBar) strip.LayoutStyle = ToolStripLayoutStyle.HorizontalStackWithOverflow;
            if (bar.OptionsBar.MultiLine && bar != statusBar) strip.LayoutStyle = ToolStripLayoutStyle.Flow;
            bar.ItemLinks.FillStrip(strip.Items, bar == mainMenu);
            bar.Strip = strip;
            var dock = bar == statusBar ? BarDockStyle.Bottom : bar.DockStyle;
            Control host = bar.StandaloneBarDockControl ?? (Control)DockControls.List2.Cast<BarDockControl>().FirstOrDefault(d => d.DockStyle == dock && !(d is StandaloneBarDockControl));
            if (dock == BarDockStyle.Left || dock == BarDockStyle.Right) strip.LayoutStyle = ToolStripLayoutStyle.VerticalStackWithOverflow;
            if (old != null && old.Parent != null) { var p = old.Parent; strip.Dock = old.Dock; int i = p.Controls.GetChildIndex(old); p.Controls.Add(strip); p.Controls.SetChildIndex(strip, i); p.Controls.Remove(old); old.Dispose(); return; }
            if (host == null) { host = form; strip.Dock = dock == BarDockStyle.Bottom ? System.Windows.Forms.DockStyle.Bottom : System.Windows.Forms.DockStyle.Top; }
            else strip.Dock = dock == BarDockStyle.Left || dock == BarDockStyle.Right ? System.Windows.Forms.DockStyle.Left : System.Windows.Forms.DockStyle.Top;
            host.Controls.Add(strip);
            if (host is BarDockControl) strip.SendToBack();
            if (bar == mainMenu && form is Form f && f.MainMenuStrip == null) f.MainMenuStrip = (MenuStrip)strip;
        }

        // ---- layout ----
        public void SaveLayoutToStream(Stream stream)
        {
            // Writes only each bar's name and visibility, in a small XML of its own. DevExpress
            // saves positions, links and item settings in its own format, so layout files of one
            // are not read by the other.
            var x = new System.Xml.Linq.XElement("BarManager", Bars.Cast<Bar>().Select(b => new System.Xml.Linq.XElement("Bar", new System.Xml.Linq.XAttribute("Name", b.BarName ?? ""), new System.Xml.Linq.XAttribute("Visible", b.Visible))));
            x.Save(stream);
        }
        public void RestoreLayoutFromStream(Stream stream)
        {
            var x = System.Xml.Linq.XElement.Load(stream);
            foreach (var e in x.Elements("Bar")) { var b = Bars[(string)e.Attribute("Name")]; if (b != null) b.Visible = (bool)e.Attribute("Visible"); }
        }
        public void SaveLayoutToXml(string path) { using (var f = File.Create(path)) SaveLayoutToStream(f); }
        public void RestoreLayoutFromXml(string path) { using (var f = File.OpenRead(path)) RestoreLayoutFromStream(f); }

        readonly Dictionary<Control, PopupMenu> popups = new Dictionary<Control, PopupMenu>();
    }
    public partial class HighlightedLinkChangedEventArgs : EventArgs { public BarItemLink Link { get; internal set; } public BarItemLink PrevLink { get; internal set; } }
    public delegate void HighlightedLinkChangedEventHandler(object sender, HighlightedLinkChangedEventArgs e);

    public partial class PopupControl : Component { }

    /// <summary>A context menu of bar items, opened with ShowPopup.</summary>
    public partial class PopupMenu : PopupControl, ISupportInitialize
    {
        ContextMenuStrip strip;
        public PopupMenu() { ItemLinks = new BarItemLinkCollection(null) { OwnerPopup = this }; }
        public PopupMenu(IContainer container) : this() { container?.Add(this); }
        public PopupMenu(BarManager manager) : this() { Manager = manager; }
        public BarManager Manager { get; set; }
        public Ribbon.RibbonControl Ribbon { get; set; }
        public BarItemLinkCollection ItemLinks { get; }
        public LinksInfo LinksPersistInfo { get; } = new LinksInfo();
        public string Name { get; set; }
        public string MenuCaption { get; set; }
        public bool ShowCaption { get; set; }
        /// <summary>
        /// MenuDrawMode is not read; menu items are drawn as plain Windows Forms menu items.
        /// </summary>
        public MenuDrawMode MenuDrawMode { get; set; }
        public bool Visible => strip != null && strip.Visible;
        public event CancelEventHandler BeforePopup;
        public event EventHandler Popup;
        public event EventHandler CloseUp;
        public BarItemLink AddItem(BarItem item) => ItemLinks.Add(item);
        public void AddItems(BarItem[] items) { foreach (var i in items) ItemLinks.Add(i); }
        public void ClearLinks() => ItemLinks.Clear();
        public void BeginInit() { }
        public void EndInit() { }
        /// <summary>Opens the menu at a point of the screen.</summary>
        public void ShowPopup(Point screenPoint)
        {
            var c = new CancelEventArgs(); BeforePopup?.Invoke(this, c); if (c.Cancel) return;
            foreach (var l in LinksPersistInfo.Take()) ItemLinks.Add(l.Item, l.BeginGroup);
            foreach (BarItemLink l in ItemLinks) if (l.Item.Manager == null) l.Item.Manager = Manager;
            HidePopup();
            strip = new ContextMenuStrip();
            if (ShowCaption && !string.IsNullOrEmpty(MenuCaption)) { strip.Items.Add(new ToolStripLabel(MenuCaption) { Font = new Font(strip.Font, FontStyle.Bold) }); strip.Items.Add(new ToolStripSeparator()); }
            ItemLinks.FillStrip(strip.Items, true);
            strip.Closed += (s, e) => CloseUp?.Invoke(this, EventArgs.Empty);
            Popup?.Invoke(this, EventArgs.Empty);
            strip.Show(screenPoint);
        }
        public void ShowPopup(BarManager manager, Point screenPoint) { if (Manager == null) Manager = manager; ShowPopup(screenPoint); }
        public void HidePopup() { strip?.Close(); }
    }

    public partial class PopupControlContainer : XtraEditors.PanelControl
    {
        public BarManager Manager { get; set; }
        public Ribbon.RibbonControl Ribbon { get; set; }
        /// <summary>
        /// ShowCloseButton is not read, so the drop-down has no close button, unlike DevExpress.
        /// </summary>
        public bool ShowCloseButton { get; set; }
        ToolStripDropDown drop;
        public void ShowPopup(Point screenPoint)
        {
            drop = new ToolStripDropDown { Padding = Padding.Empty };
            drop.Items.Add(new ToolStripControlHost(this) { Padding = Padding.Empty, Margin = Padding.Empty, AutoSize = false, Size = Size });
            Visible = true;
            drop.Show(screenPoint);
        }
        public void ShowPopup(BarManager manager, Point screenPoint) => ShowPopup(screenPoint);
        public void HidePopup() => drop?.Close();
    }
}

namespace DevExpress.XtraBars.Ribbon.Gallery
{
    public partial class GalleryControlGallery
    {
        /// <summary>
        /// The gallery holds no items, and none of these settings are drawn, whereas a DevExpress
        /// ribbon gallery shows its items as images in rows.
        /// </summary>
        public bool AllowHoverImages { get; set; }
        public int ColumnCount { get; set; }
        public int RowCount { get; set; }
        public bool FixedHoverImageSize { get; set; }
        public System.Drawing.Size ImageSize { get; set; }
        public Utils.Locations ItemImageLocation { get; set; }
        public GalleryAppearances Appearance { get; } = new GalleryAppearances();
    }
    public partial class GalleryAppearances { public XtraBars.BarItemAppearances ItemCaptionAppearance { get; } = new XtraBars.BarItemAppearances(); }
}
