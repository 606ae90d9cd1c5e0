// Stand-in for DevExpress.XtraBars.Navigation (AccordionControl, shown as a Windows Forms TreeView), XtraTabbedMdi (the MDI children
// stay ordinary MDI windows), Utils.Animation and the splash screen form.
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
        public bool Enabled { get; set; } = true;
        public bool Expanded { get => expanded; set { expanded = value; if (Node != null) { if (value) Node.Expand(); else Node.Collapse(); } } }
        public XtraEditors.BaseButtonImageOptions ImageOptions { get; } = new XtraEditors.BaseButtonImageOptions();
        public Image Image { get => ImageOptions.Image; set { ImageOptions.Image = value; Control?.Changed(OwnerElement); } }
        public AccordionControl AccordionControl => Control;
    }

    public partial class AccordionOptionsMinimizing
    {
        public AccordionControlState State { get; set; }
        public bool AllowMinimizeMode { get; set; } = true;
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
        public bool AllowItemSelection { get; set; }
        public AccordionControlElement SelectedElement { get => tree.SelectedNode?.Tag as AccordionControlElement; set { if (value?.Node != null) tree.SelectedNode = value.Node; } }
        public event ElementClickEventHandler ElementClick;
        public event ExpandStateChangingEventHandler ExpandStateChanging;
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
    /// <summary>Tabbed MDI: the MDI children stay ordinary MDI windows of MdiParent.</summary>
    public partial class XtraTabbedMdiManager : Component, ISupportInitialize
    {
        public XtraTabbedMdiManager() { }
        public XtraTabbedMdiManager(IContainer container) { container?.Add(this); }
        public Form MdiParent { get; set; }
        public Utils.ToolTipController ToolTipController { get; set; }
        public XtraTab.ClosePageButtonShowMode ClosePageButtonShowMode { get; set; }
        public Utils.DefaultBoolean ShowHeaderFocus { get; set; }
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
