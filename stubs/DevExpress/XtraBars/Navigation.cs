// Stand-in for DevExpress.XtraBars.Navigation (AccordionControl, shown as a Windows Forms TreeView), XtraTabbedMdi (a tab strip over the MDI
// children), Utils.Animation, the splash screen form, the alert window and the digital signature enum.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace DevExpress.XtraBars.Navigation
{
    public enum ElementStyle { Group, Item }
    public enum AccordionControlViewType { Standard, HamburgerMenu }
    public enum ShowFilterControl { Never, Always, Auto }
    public enum AccordionControlState { Normal, Minimized }

    public partial class ElementClickEventArgs : EventArgs
    {
        public ElementClickEventArgs(AccordionControlElement element, MouseButtons button) { Element = element; Button = button; }
        public AccordionControlElement Element { get; }
        public MouseButtons Button { get; }
        public bool Handled { get; set; }
    }
    public delegate void ElementClickEventHandler(object sender, ElementClickEventArgs e);

    public partial class ExpandStateChangingEventArgs : CancelEventArgs
    {
        public ExpandStateChangingEventArgs(AccordionControlElement element) { Element = element; }
        public AccordionControlElement Element { get; }
    }
    public delegate void ExpandStateChangingEventHandler(object sender, ExpandStateChangingEventArgs e);

    public partial class FilterContentEventArgs : EventArgs
    {
        public FilterContentEventArgs(AccordionControlElement element, string text) { Element = element; FilterText = text; }
        public AccordionControlElement Element { get; }
        public string FilterText { get; }
        public bool Visible { get; set; } = true;
        public bool Handled { get; set; }
    }
    public delegate void FilterContentEventHandler(object sender, FilterContentEventArgs e);

    public partial class AccordionControlElementCollection : IEnumerable<AccordionControlElement>
    {
        readonly List<AccordionControlElement> list = new List<AccordionControlElement>();
        readonly AccordionControl control; readonly AccordionControlElement owner;
        internal AccordionControlElementCollection(AccordionControl c, AccordionControlElement o) { control = c; owner = o; }
        public int Count => list.Count;
        public AccordionControlElement this[int index] => list[index];
        public AccordionControlElement Add() { var e = new AccordionControlElement(); Add(e); return e; }
        public void Add(AccordionControlElement e) { e.OwnerElement = owner; e.Control = control ?? owner?.Control; list.Add(e); (control ?? owner?.Control)?.Changed(owner); }
        public void AddRange(AccordionControlElement[] es) { foreach (var e in es) Add(e); }
        public void Remove(AccordionControlElement e) { list.Remove(e); (control ?? owner?.Control)?.Changed(owner); }
        public void Clear() { list.Clear(); (control ?? owner?.Control)?.Changed(owner); }
        public IEnumerator<AccordionControlElement> GetEnumerator() => list.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => list.GetEnumerator();
        internal void SetControl(AccordionControl c) { foreach (var e in list) { e.Control = c; e.Elements.SetControl(c); } }
    }

    public partial class AccordionControlElement
    {
        string text = ""; bool expanded, visible = true;
        internal AccordionControl Control; internal AccordionControlElement OwnerElement; internal TreeNode Node;
        public AccordionControlElement() { Elements = new AccordionControlElementCollection(null, this); }
        public AccordionControlElement(ElementStyle style) : this() { Style = style; }
        public AccordionControlElementCollection Elements { get; }
        public string Text { get => text; set { text = value ?? ""; if (Node != null) Node.Text = text; } }
        public string Name { get; set; }
        public object Tag { get; set; }
        public string Hint { get; set; }
        public ElementStyle Style { get; set; } = ElementStyle.Group;
        public bool Visible { get => visible; set { visible = value; Control?.Changed(OwnerElement); } }
        /// <summary>
        /// Enabled is stored but never applied in this stub, so a disabled element looks normal and
        /// still raises ElementClick. DevExpress greys it out and ignores clicks on it.
        /// </summary>
        public bool Enabled { get; set; } = true;
        public bool Expanded { get => expanded; set { expanded = value; if (Node != null) { if (value) Node.Expand(); else Node.Collapse(); } } }
        public XtraEditors.BaseButtonImageOptions ImageOptions { get; } = new XtraEditors.BaseButtonImageOptions();
        public Image Image { get => ImageOptions.Image; set { ImageOptions.Image = value; Control?.Changed(OwnerElement); } }
        public AccordionControl AccordionControl => Control;
    }

    public partial class AccordionOptionsMinimizing
    {
        public AccordionControlState State { get; set; }
    }

    /// <summary>A menu of groups and items. A group asks for its content (ExpandStateChanging) when it is opened.</summary>
    public partial class AccordionControl : Control, ISupportInitialize
    {
        readonly TreeView tree = new TreeView { Dock = DockStyle.Fill, HideSelection = false, ShowLines = false, FullRowSelect = true, ItemHeight = 22 };
        int init;
        public AccordionControl()
        {
            Elements = new AccordionControlElementCollection(this, null);
            Controls.Add(tree); Width = 200;
            tree.BeforeExpand += (s, e) =>
            {
                if (!(e.Node.Tag is AccordionControlElement el)) return;
                // ExpandStateChanging is raised only before a group opens here. DevExpress raises
                // it when a group collapses too, so in this stub a handler cannot stop a group
                // from closing.
                var a = new ExpandStateChangingEventArgs(el); ExpandStateChanging?.Invoke(this, a);
                if (a.Cancel) { e.Cancel = true; return; }
                Fill(e.Node.Nodes, el.Elements);
            };
            tree.AfterExpand += (s, e) => { if (e.Node.Tag is AccordionControlElement el) el.ExpandedSilent(true); };
            tree.AfterCollapse += (s, e) => { if (e.Node.Tag is AccordionControlElement el) el.ExpandedSilent(false); };
            tree.NodeMouseClick += (s, e) => { if (e.Node.Tag is AccordionControlElement el && e.Button == MouseButtons.Left) ElementClick?.Invoke(this, new ElementClickEventArgs(el, e.Button)); };
            tree.MouseUp += (s, e) => OnMouseUp(e);
            tree.MouseDown += (s, e) => OnMouseDown(e);
        }
        public AccordionControlElementCollection Elements { get; }
        public AccordionControlViewType ViewType { get; set; }
        public ShowFilterControl ShowFilterControl { get; set; }
        public AccordionOptionsMinimizing OptionsMinimizing { get; } = new AccordionOptionsMinimizing();
        public event ElementClickEventHandler ElementClick;
        public event ExpandStateChangingEventHandler ExpandStateChanging;
        /// <summary>
        /// FilterContent is never raised here, and ShowFilterControl shows no search box.
        /// DevExpress raises this event for each element while the user types a filter.
        /// </summary>
        public event FilterContentEventHandler FilterContent;
        public AccordionControlElement AddGroup() { var e = new AccordionControlElement(ElementStyle.Group); Elements.Add(e); return e; }
        public AccordionControlElement AddItem() { var e = new AccordionControlElement(ElementStyle.Item); Elements.Add(e); return e; }
        public void Clear() => Elements.Clear();
        public void BeginInit() => init++;
        public void EndInit() { if (init > 0) init--; Changed(null); }
        public void ExpandAll() => tree.ExpandAll();
        public void CollapseAll() => tree.CollapseAll();

        internal void Changed(AccordionControlElement owner)
        {
            if (init > 0) return;
            if (owner == null) { Elements.SetControl(this); Fill(tree.Nodes, Elements); }
            else if (owner.Node != null && (owner.Node.IsExpanded || owner.Elements.Count == 0)) Fill(owner.Node.Nodes, owner.Elements);
            else if (owner.Node != null && owner.Node.Nodes.Count == 0) owner.Node.Nodes.Add(new TreeNode());
        }
        void Fill(TreeNodeCollection nodes, AccordionControlElementCollection els)
        {
            tree.BeginUpdate();
            nodes.Clear();
            foreach (var el in els.Where(x => x.Visible))
            {
                el.Control = this;
                var n = new TreeNode(el.Text) { Tag = el, ToolTipText = el.Hint ?? "" };
                if (el.Style == ElementStyle.Group) { n.NodeFont = new Font(tree.Font, FontStyle.Bold); n.Nodes.Add(new TreeNode()); }
                el.Node = n;
                nodes.Add(n);
                if (el.Style == ElementStyle.Group && el.Expanded) n.Expand();
            }
            tree.EndUpdate();
        }
    }
    public partial class AccordionControlElement { internal void ExpandedSilent(bool v) => expanded = v; }

    public partial class OfficeNavigationBar : Control { }
    public partial class TileNavPane : Control { }
}

namespace DevExpress.XtraTabbedMdi
{
    public partial class XtraMdiTabPage
    {
        internal XtraMdiTabPage(Form child) { MdiChild = child; }
        public Form MdiChild { get; }
        public string Text => MdiChild.Text;
    }
    public partial class MdiTabPageEventArgs : EventArgs
    {
        public MdiTabPageEventArgs(XtraMdiTabPage page) { Page = page; }
        public XtraMdiTabPage Page { get; }
    }
    public delegate void MdiTabPageEventHandler(object sender, MdiTabPageEventArgs e);

    /// <summary>Tabbed MDI: a tab strip over the MDI area lists the children of MdiParent (maximized windows); choosing a tab activates its window.</summary>
    public partial class XtraTabbedMdiManager : Component, ISupportInitialize
    {
        Form parent; readonly TabControl tabs = new TabControl { Dock = DockStyle.Top, Height = 24, Visible = false };
        bool syncing;
        public XtraTabbedMdiManager() { tabs.SelectedIndexChanged += (s, e) => { if (!syncing && tabs.SelectedTab?.Tag is XtraMdiTabPage p) p.MdiChild.Activate(); }; }
        public XtraTabbedMdiManager(IContainer container) : this() { container?.Add(this); }
        public List<XtraMdiTabPage> Pages { get; } = new List<XtraMdiTabPage>();
        public XtraTab.PageAppearances AppearancePage { get; } = new XtraTab.PageAppearances();
        public event MdiTabPageEventHandler PageAdded;
        public event MdiTabPageEventHandler PageRemoved;
        public event EventHandler SelectedPageChanged;
        public Form MdiParent
        {
            get => parent;
            set
            {
                if (parent != null) parent.MdiChildActivate -= OnChildActivate;
                parent = value;
                if (value != null) { value.MdiChildActivate += OnChildActivate; if (!value.Controls.Contains(tabs)) value.Controls.Add(tabs); }
            }
        }
        void OnChildActivate(object s, EventArgs e)
        {
            var child = parent.ActiveMdiChild;
            if (child != null && Pages.All(p => p.MdiChild != child))
            {
                var page = new XtraMdiTabPage(child); Pages.Add(page);
                child.WindowState = FormWindowState.Maximized;
                child.FormClosed += (a, b) => { Pages.Remove(page); Sync(); PageRemoved?.Invoke(this, new MdiTabPageEventArgs(page)); };
                child.TextChanged += (a, b) => Sync();
                PageAdded?.Invoke(this, new MdiTabPageEventArgs(page));
            }
            Sync();
            SelectedPageChanged?.Invoke(this, EventArgs.Empty);
        }
        void Sync()
        {
            syncing = true;
            try
            {
                tabs.TabPages.Clear();
                foreach (var p in Pages) { var t = new TabPage(p.Text) { Tag = p }; tabs.TabPages.Add(t); if (p.MdiChild == parent?.ActiveMdiChild) tabs.SelectedTab = t; }
                tabs.Visible = Pages.Count > 0;
                // under the other top-docked bars (ribbon, menus): in front of the frontmost of them
                if (parent != null && tabs.Parent == parent)
                {
                    int front = parent.Controls.Cast<Control>().Where(c => c != tabs && c.Dock == DockStyle.Top && c.Visible).Select(c => parent.Controls.GetChildIndex(c)).DefaultIfEmpty(-1).Min();
                    if (front >= 0 && parent.Controls.GetChildIndex(tabs) > front) parent.Controls.SetChildIndex(tabs, front);
                }
            }
            finally { syncing = false; }
        }
        public Utils.ToolTipController ToolTipController { get; set; }
        /// <summary>
        /// The tabs show no close buttons whatever this is set to, unlike DevExpress, so a page
        /// goes away only when its form closes.
        /// </summary>
        public XtraTab.ClosePageButtonShowMode ClosePageButtonShowMode { get; set; }
        public void BeginInit() { }
        public void EndInit() { }
    }
}

namespace DevExpress.Utils.Animation
{
    public partial class Transition { }
    public partial class PushTransition : Transition { }
}

namespace DevExpress.XtraSplashScreen
{
    /// <summary>A splash window: an XtraForm that receives commands.</summary>
    public partial class SplashScreen : XtraEditors.XtraForm
    {
        public SplashScreen() { FormBorderStyle = FormBorderStyle.None; StartPosition = FormStartPosition.CenterScreen; ShowInTaskbar = false; }
        public virtual void ProcessCommand(Enum cmd, object arg) { }
    }
}

namespace DevExpress.XtraBars.Alerter
{
    public enum AlertFormLocation { TopLeft, TopRight, BottomLeft, BottomRight }
    public partial class AlertClickEventArgs : EventArgs
    {
        public AlertClickEventArgs(string caption, string text, string hotTrackedText) { Caption = caption; Text = text; HotTrackedText = hotTrackedText; }
        public string Caption { get; }
        public string Text { get; }
        public string HotTrackedText { get; }
    }
    public delegate void AlertClickEventHandler(object sender, AlertClickEventArgs e);

    /// <summary>A small window that shows a caption and a text for a while in a corner of the screen.</summary>
    public partial class AlertControl : Component
    {
        public AlertControl() { }
        public AlertControl(IContainer container) { container?.Add(this); }
        public int AutoFormDelay { get; set; } = 5000;
        public AlertFormLocation FormLocation { get; set; } = AlertFormLocation.BottomRight;
        public event AlertClickEventHandler AlertClick;
        public void Show(Form owner, string caption, string text) => Show(owner, caption, text, "", null);
        public void Show(Form owner, string caption, string text, string hotTrackedText, Image image)
        {
            var f = new Form { FormBorderStyle = FormBorderStyle.FixedToolWindow, ShowInTaskbar = false, TopMost = true, Text = caption, Size = new Size(320, 120), StartPosition = FormStartPosition.Manual };
            var l = new Label { Dock = DockStyle.Fill, Text = text + (string.IsNullOrEmpty(hotTrackedText) ? "" : Environment.NewLine + hotTrackedText), Padding = new Padding(6) };
            if (image != null) { l.Image = image; l.ImageAlign = ContentAlignment.MiddleLeft; }
            l.Click += (s, e) => AlertClick?.Invoke(this, new AlertClickEventArgs(caption, text, hotTrackedText));
            f.Controls.Add(l);
            var a = Screen.PrimaryScreen.WorkingArea;
            bool right = FormLocation == AlertFormLocation.TopRight || FormLocation == AlertFormLocation.BottomRight;
            bool bottom = FormLocation == AlertFormLocation.BottomLeft || FormLocation == AlertFormLocation.BottomRight;
            // Each alert goes to the same corner, so several alerts shown at once overlap, while
            // DevExpress stacks them. The window also closes after AutoFormDelay even if the
            // pointer is over it.
            f.Location = new Point(right ? a.Right - f.Width : a.Left, bottom ? a.Bottom - f.Height : a.Top);
            var t = new Timer { Interval = Math.Max(AutoFormDelay, 1) };
            t.Tick += (s, e) => { t.Dispose(); f.Close(); };
            f.FormClosed += (s, e) => t.Dispose();
            f.Show(owner);
            t.Start();
        }
    }
}

namespace DevExpress.Office.DigitalSignatures
{
    public enum HashAlgorithmType { SHA1, SHA256, SHA384, SHA512 }
}
