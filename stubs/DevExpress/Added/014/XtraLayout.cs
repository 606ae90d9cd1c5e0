// Stand-in for DevExpress.XtraLayout (added for 014 DorraLor's record editor): a LayoutControl whose Root
// group holds items (a caption and a control), nested groups and tabbed groups, laid out top to bottom.
// Groups with borders show as group boxes, tabbed groups as tab controls. The layout file stores the
// captions and visibility of the named items.
using System;
using System.Collections;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using System.Xml.Linq;
using DevExpress.XtraLayout.Utils;

namespace DevExpress.XtraLayout.Utils
{
    public enum InsertType { Left, Right, Top, Bottom }
    public enum LayoutVisibility { Always, Never, OnlyInCustomization, OnlyInRuntime }
}

namespace DevExpress.XtraLayout
{
    public enum SizeConstraintsType { Default, SupportHorzAlignment, Custom }

    public partial class OptionsCustomizationForm
    {
        public Rectangle? DesignTimeCustomizationFormPositionAndSize { get; set; }
        public bool ShowPropertyGrid { get; set; }
    }
    public partial class OptionsFocus { public bool AllowFocusControlOnLabelClick { get; set; } }

    public partial class PopupMenuShowingEventArgs : EventArgs
    {
        public bool Allow { get; set; } = true;
        public BaseLayoutItem HitInfoItem { get; internal set; }
    }
    public delegate void PopupMenuShowingEventHandler(object sender, PopupMenuShowingEventArgs e);

    /// <summary>Anything placed in a layout: an item, a group or a tabbed group.</summary>
    public abstract partial class BaseLayoutItem : Component
    {
        string text = ""; LayoutVisibility visibility; bool textVisible = true;
        public string Name { get; set; } = "";
        public string Text { get => text; set { text = value ?? ""; Changed(); } }
        public bool TextVisible { get => textVisible; set { textVisible = value; Changed(); } }
        public object Tag { get; set; }
        public LayoutVisibility Visibility { get => visibility; set { visibility = value; Changed(); } }
        public Point Location { get; set; }
        public Size Size { get; set; }
        public LayoutGroup Parent { get; internal set; }
        public abstract string TypeName { get; }
        internal LayoutControl Owner => Parent?.Owner ?? (this as LayoutGroup)?.OwnerControl ?? (this as LayoutGroup)?.Tabbed?.Owner;
        internal bool Shown => visibility == LayoutVisibility.Always || visibility == LayoutVisibility.OnlyInRuntime;
        internal void Changed() => Owner?.Rebuild();
        internal abstract Control View();
    }

    /// <summary>A caption and a control.</summary>
    public partial class LayoutControlItem : BaseLayoutItem
    {
        Control control; readonly Label label = new Label { AutoSize = true };
        public LayoutControlItem() { }
        public LayoutControlItem(LayoutControl layout, Control control) { Control = control; }
        public override string TypeName => "LayoutControlItem";
        public Control Control { get => control; set { control = value; Changed(); } }
        public SizeConstraintsType SizeConstraintsType { get; set; }
        public Size ControlMaxSize { get; set; }
        public Size ControlMinSize { get; set; }
        public Size MaxSize { get; set; }
        public Size MinSize { get; set; }
        internal Label Caption { get { label.Text = Text; return label; } }
        internal override Control View() => control;
    }

    public partial class EmptySpaceItem : BaseLayoutItem
    {
        public override string TypeName => "EmptySpaceItem";
        internal override Control View() => null;
    }

    public partial class LayoutGroupItemCollection : CollectionBase
    {
        public BaseLayoutItem this[int index] => (BaseLayoutItem)List[index];
        public BaseLayoutItem FindByName(string name) => List.Cast<BaseLayoutItem>().FirstOrDefault(i => i.Name == name);
        internal void Insert(int index, BaseLayoutItem item) => List.Insert(index, item);
        internal int Add(BaseLayoutItem item) => List.Add(item);
        public int IndexOf(BaseLayoutItem item) => List.IndexOf(item);
        public void AddRange(BaseLayoutItem[] items) { foreach (var i in items) Add(i); }
    }

    /// <summary>A group of items shown one under another.</summary>
    public partial class LayoutGroup : BaseLayoutItem
    {
        bool borders = true;
        internal LayoutControl OwnerControl;
        internal readonly Panel Panel = new Panel();
        GroupBox box;
        public LayoutGroupItemCollection Items { get; } = new LayoutGroupItemCollection();
        public override string TypeName => "LayoutGroup";
        public bool GroupBordersVisible { get => borders; set { borders = value; Changed(); } }
        public DevExpress.Utils.DefaultBoolean EnableIndentsWithoutBorders { get; set; }
        public void BeginUpdate() { }
        public void EndUpdate() => Changed();

        public LayoutControlItem AddItem() => AddItem(new LayoutControlItem());
        public LayoutControlItem AddItem(string text, Control control) => AddItem(new LayoutControlItem { Text = text, Control = control });
        public LayoutControlItem AddItem(LayoutControlItem item) { Add(item); return item; }
        public BaseLayoutItem AddItem(BaseLayoutItem item) { Add(item); return item; }
        /// <summary>Puts the item next to baseItem: before it for Left and Top, after it otherwise.</summary>
        public BaseLayoutItem AddItem(BaseLayoutItem item, BaseLayoutItem baseItem, InsertType insertType)
        {
            int i = baseItem == null ? -1 : Items.IndexOf(baseItem);
            if (i < 0) return AddItem(item);
            item.Parent = this;
            Items.Insert(insertType == InsertType.Left || insertType == InsertType.Top ? i : i + 1, item);
            Changed();
            return item;
        }
        public LayoutControlGroup AddGroup() => AddGroup(new LayoutControlGroup());
        public LayoutControlGroup AddGroup(string text) => AddGroup(new LayoutControlGroup { Text = text });
        public LayoutControlGroup AddGroup(LayoutControlGroup group) { Add(group); return group; }
        public TabbedControlGroup AddTabbedGroup() => AddTabbedGroup(new TabbedControlGroup());
        public TabbedControlGroup AddTabbedGroup(TabbedControlGroup group) { Add(group); return group; }
        void Add(BaseLayoutItem item) { item.Parent = this; Items.Add(item); Changed(); }

        /// <summary>The group's view: its items stacked, inside a group box when it has borders and text.</summary>
        internal override Control View()
        {
            Panel.Controls.Clear();
            int y = 4, w = 0;
            var shown = Items.Cast<BaseLayoutItem>().Where(i => i.Shown).ToList();
            int captions = shown.OfType<LayoutControlItem>().Where(i => i.TextVisible).Select(i => i.Caption.PreferredWidth).DefaultIfEmpty(0).Max();
            foreach (var item in shown)
            {
                var v = item.View();
                if (v == null) { y += 10; continue; }
                if (item is LayoutControlItem li && li.TextVisible) { var l = li.Caption; l.Location = new Point(4, y + 3); Panel.Controls.Add(l); }
                bool conCaption = item is LayoutControlItem;
                v.Location = new Point(conCaption ? captions + 10 : 4, y);
                v.Anchor = AnchorStyles.Top | AnchorStyles.Left | AnchorStyles.Right;
                Panel.Controls.Add(v);
                w = Math.Max(w, v.Right);
                y += v.Height + 4;
            }
            Panel.Size = new Size(Math.Max(w + 4, 200), y);
            if (borders && Text != "" && Parent != null)
            {
                box = box ?? new GroupBox();
                box.Text = Text; box.Controls.Clear();
                Panel.Location = new Point(3, 16); Panel.Anchor = AnchorStyles.Top | AnchorStyles.Left | AnchorStyles.Right;
                box.Size = new Size(Panel.Width + 6, Panel.Height + 20);
                box.Controls.Add(Panel);
                return box;
            }
            return Panel;
        }
    }

    public partial class LayoutControlGroup : LayoutGroup { }

    /// <summary>Groups shown as the pages of a tab control.</summary>
    public partial class TabbedGroup : BaseLayoutItem
    {
        readonly TabControl tabs = new TabControl();
        LayoutGroup selected;
        public LayoutGroupItemCollection TabPages { get; } = new LayoutGroupItemCollection();
        public override string TypeName => "TabbedGroup";
        public LayoutGroup SelectedTabPage { get => selected; set { selected = value; Changed(); } }
        public int SelectedTabPageIndex { get => selected == null ? -1 : TabPages.IndexOf(selected); set => SelectedTabPage = value >= 0 && value < TabPages.Count ? (LayoutGroup)TabPages[value] : null; }
        public LayoutControlGroup AddTabPage() => AddTabPage(new LayoutControlGroup());
        public LayoutControlGroup AddTabPage(string text) => AddTabPage(new LayoutControlGroup { Text = text });
        public LayoutControlGroup AddTabPage(LayoutControlGroup page) { page.Parent = null; page.Tabbed = this; TabPages.Add(page); Changed(); return page; }

        internal override Control View()
        {
            tabs.TabPages.Clear();
            int h = 0, w = 0;
            foreach (LayoutGroup g in TabPages)
            {
                if (!g.Shown) continue;
                var v = g.View();
                var p = new TabPage(g.Text) { Tag = g };
                v.Location = new Point(0, 0); v.Anchor = AnchorStyles.Top | AnchorStyles.Left | AnchorStyles.Right;
                p.Controls.Add(v);
                tabs.TabPages.Add(p);
                h = Math.Max(h, v.Height); w = Math.Max(w, v.Width);
                if (g == selected) tabs.SelectedTab = p;
            }
            tabs.Size = new Size(w + 12, h + 30);
            return tabs;
        }
    }

    public partial class TabbedControlGroup : TabbedGroup { }

    public partial class LayoutGroup { internal TabbedGroup Tabbed; }

    /// <summary>The control that shows the layout tree of Root and the controls of its items.</summary>
    public partial class LayoutControl : ScrollableControl, ISupportInitialize
    {
        LayoutControlGroup root; int updating;
        public LayoutControl() { AutoScroll = true; Root = new LayoutControlGroup { GroupBordersVisible = false }; }
        public LayoutControlGroup Root { get => root; set { root = value; if (value != null) { value.OwnerControl = this; value.Parent = null; } Rebuild(); } }
        public OptionsCustomizationForm OptionsCustomizationForm { get; } = new OptionsCustomizationForm();
        public OptionsFocus OptionsFocus { get; } = new OptionsFocus();
        public event PopupMenuShowingEventHandler PopupMenuShowing;
        public LayoutControlItem AddItem(string text, Control control) => Root.AddItem(text, control);
        public LayoutControlItem AddItem(LayoutControlItem item) => Root.AddItem(item);
        public LayoutControlGroup AddGroup(string text) => Root.AddGroup(text);
        public void BeginUpdate() => updating++;
        public void EndUpdate() { if (updating > 0) updating--; Rebuild(); }
        public void BeginInit() => updating++;
        public void EndInit() => EndUpdate();
        public void ShowCustomizationForm() { }
        public void HideCustomizationForm() { }
        public void RestoreDefaultLayout() { foreach (var i in All(root)) i.Visibility = LayoutVisibility.Always; }
        public void Print() { }
        public void ShowPrintPreview() { }

        internal void Rebuild()
        {
            if (updating > 0 || root == null) return;
            SuspendLayout();
            var v = root.View();
            v.Dock = DockStyle.Fill;
            root.Panel.AutoScroll = true;
            if (!Controls.Contains(v)) { Controls.Clear(); Controls.Add(v); }
            ResumeLayout();
        }

        static System.Collections.Generic.IEnumerable<BaseLayoutItem> All(LayoutGroup g)
        {
            foreach (BaseLayoutItem i in g.Items)
            {
                yield return i;
                if (i is LayoutGroup sg) foreach (var x in All(sg)) yield return x;
                if (i is TabbedGroup tg) foreach (LayoutGroup p in tg.TabPages) { yield return p; foreach (var x in All(p)) yield return x; }
            }
        }

        /// <summary>Writes the caption and visibility of every named item.</summary>
        public void SaveLayoutToXml(string path)
        {
            new XDocument(new XElement("Layout", All(root).Where(i => i.Name != "").Select(i =>
                new XElement("Item", new XAttribute("Name", i.Name), new XAttribute("Text", i.Text), new XAttribute("Visibility", i.Visibility))))).Save(path);
        }
        public void RestoreLayoutFromXml(string path)
        {
            var items = All(root).Where(i => i.Name != "").ToList();
            updating++;
            foreach (var e in XDocument.Load(path).Root.Elements("Item"))
            {
                var i = items.FirstOrDefault(x => x.Name == (string)e.Attribute("Name"));
                if (i == null) continue;
                i.Text = (string)e.Attribute("Text");
                i.Visibility = (LayoutVisibility)Enum.Parse(typeof(LayoutVisibility), (string)e.Attribute("Visibility"));
            }
            updating--;
            Rebuild();
        }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            base.OnMouseUp(e);
            if (e.Button == MouseButtons.Right) PopupMenuShowing?.Invoke(this, new PopupMenuShowingEventArgs());
        }
    }
}
