// Stand-in for DevExpress.XtraTab: XtraTabControl is a Windows Forms TabControl; a page with PageVisible off is taken out of the tabs and put back in its place;
// the selected page stays selected, and a hidden selected page hands the selection to its neighbour.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Utils;

namespace DevExpress.XtraTab
{
    /// <summary>
    /// Imitates the DevExpress tab control on top of the Windows Forms TabControl, unlike
    /// DevExpress, whose XtraTabControl is a control of its own. XtraTabControl keeps every page
    /// added to it in its own list. Setting PageVisible to false takes the page out of the
    /// underlying tabs, and setting it back to true reinserts the page after the shown pages that
    /// come before it in that list. EndInit hides any page whose PageVisible was turned off before
    /// the page joined the control, and it records the selected page that the changing and changed
    /// events report as the previous one.
    /// </summary>
    public enum TabHeaderLocation { Top, Bottom, Left, Right }
    public enum TabOrientation { Default, Horizontal, Vertical }
    public enum TabButtonShowMode { Default, Always, Never, WhenNeeded }
    public enum ClosePageButtonShowMode { Default, InActiveTabPageHeader, InAllTabPageHeaders, InActiveTabPageHeaderAndOnMouseHover, InAllTabPagesAndTabControlHeader, InTabControlHeader }
    public enum PageAppearance { }

    public partial class TabPageChangedEventArgs : EventArgs
    {
        public TabPageChangedEventArgs(XtraTabPage prevPage, XtraTabPage page) { PrevPage = prevPage; Page = page; }
        public XtraTabPage PrevPage { get; }
        public XtraTabPage Page { get; }
    }
    public delegate void TabPageChangedEventHandler(object sender, TabPageChangedEventArgs e);
    public partial class TabPageChangingEventArgs : TabPageChangedEventArgs
    {
        public TabPageChangingEventArgs(XtraTabPage prevPage, XtraTabPage page) : base(prevPage, page) { }
        public bool Cancel { get; set; }
    }
    public delegate void TabPageChangingEventHandler(object sender, TabPageChangingEventArgs e);

    public partial class PageAppearances
    {
        public AppearanceObject Header { get; } = new AppearanceObject();
        public AppearanceObject HeaderActive { get; } = new AppearanceObject();
    }

    public partial class XtraTabControl : TabControl, ISupportInitialize
    {
        readonly List<XtraTabPage> all = new List<XtraTabPage>();
        XtraTabPage prev; bool adjusting;
        public XtraTabControl() { Appearance.Bind(this); }
        public new AppearanceObject Appearance { get; } = new AppearanceObject();
        public PageAppearances AppearancePage { get; } = new PageAppearances();
        public LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new LookAndFeel.UserLookAndFeel(null);
        public TabHeaderLocation HeaderLocation { get => (TabHeaderLocation)(int)Alignment; set => Alignment = (TabAlignment)(int)value; }
        public ClosePageButtonShowMode ClosePageButtonShowMode { get; set; }
        public object Images { get; set; }
        /// <summary>Space around the pages (TabControl's own Padding is a point).</summary>
        public new System.Windows.Forms.Padding Padding { get; set; }
        public XtraEditors.Controls.BorderStyles BorderStyle { get; set; }
        public event TabPageChangedEventHandler SelectedPageChanged;
        public event TabPageChangingEventHandler SelectedPageChanging;

        public XtraTabPage SelectedTabPage { get => SelectedTab as XtraTabPage; set { if (value != null && TabPages.Contains(value)) SelectedTab = value; } }
        public int SelectedTabPageIndex { get => SelectedIndex; set => SelectedIndex = value; }
        public new XtraTabPageCollection TabPages => new XtraTabPageCollection(this);
        internal TabControl.TabPageCollection BasePages => base.TabPages;

        protected override void OnControlAdded(ControlEventArgs e)
        {
            base.OnControlAdded(e);
            if (e.Control is XtraTabPage p && !all.Contains(p) && !adjusting) all.Add(p);
        }
        protected override void OnControlRemoved(ControlEventArgs e)
        {
            base.OnControlRemoved(e);
            if (e.Control is XtraTabPage p && !adjusting && p.PageVisible) all.Remove(p);
        }
        /// <summary>Puts a hidden page back in its place, or takes a page out.</summary>
        internal void SetPageVisible(XtraTabPage p)
        {
            if (!all.Contains(p)) return;
            var sel = SelectedTab;
            adjusting = true;
            try
            {
                // A hidden selected page hands the selection to its neighbour first, so that page is shown.
                if (!p.PageVisible) { int i = base.TabPages.IndexOf(p); if (i < 0) return; if (sel == p && TabCount > 1) SelectedIndex = i + 1 < TabCount ? i + 1 : i - 1; base.TabPages.Remove(p); }
                else if (!base.TabPages.Contains(p))
                {
                    int idx = 0;
                    foreach (var q in all) { if (q == p) break; if (base.TabPages.Contains(q)) idx++; }
                    base.TabPages.Insert(idx, p);
                    if (sel != null && SelectedTab != sel) SelectedTab = sel; // the selected page stays selected
                }
            }
            finally { adjusting = false; }
        }
        protected override void OnSelecting(TabControlCancelEventArgs e)
        {
            base.OnSelecting(e);
            if (adjusting) return;
            var a = new TabPageChangingEventArgs(prev, e.TabPage as XtraTabPage);
            SelectedPageChanging?.Invoke(this, a);
            if (a.Cancel) e.Cancel = true;
            else if (e.TabPage is XtraTabPage p && !p.PageEnabled) e.Cancel = true;
        }
        protected override void OnSelectedIndexChanged(EventArgs e)
        {
            base.OnSelectedIndexChanged(e);
            var now = SelectedTab as XtraTabPage;
            if (now == prev) return;
            var a = new TabPageChangedEventArgs(prev, now); prev = now;
            SelectedPageChanged?.Invoke(this, a);
        }
        protected override void OnHandleCreated(EventArgs e) { base.OnHandleCreated(e); prev = SelectedTab as XtraTabPage; }
        public void BeginInit() { }
        public void EndInit() { prev = SelectedTab as XtraTabPage; foreach (var p in all.ToArray()) if (!p.PageVisible) SetPageVisible(p); }
        internal IEnumerable<XtraTabPage> AllPages => all;
    }

    public partial class XtraTabPageCollection : IEnumerable<XtraTabPage>
    {
        readonly XtraTabControl owner;
        internal XtraTabPageCollection(XtraTabControl o) { owner = o; }
        /// <summary>
        /// Count, the indexer and the enumerator see only the shown pages here, unlike DevExpress,
        /// where a page with PageVisible off stays in TabPages.
        /// </summary>
        public int Count => owner.BasePages.Count;
        public XtraTabPage this[int index] => (XtraTabPage)owner.BasePages[index];
        public XtraTabPage Add(string text) { var p = new XtraTabPage { Text = text }; owner.BasePages.Add(p); return p; }
        public void Add(XtraTabPage page) => owner.BasePages.Add(page);
        public void AddRange(XtraTabPage[] pages) => owner.BasePages.AddRange(pages);
        public void Insert(int index, XtraTabPage page) => owner.BasePages.Insert(index, page);
        public void Remove(XtraTabPage page) => owner.BasePages.Remove(page);
        public void RemoveAt(int index) => owner.BasePages.RemoveAt(index);
        public void Clear() => owner.BasePages.Clear();
        public bool Contains(XtraTabPage page) => owner.BasePages.Contains(page);
        public int IndexOf(XtraTabPage page) => owner.BasePages.IndexOf(page);
        public IEnumerator<XtraTabPage> GetEnumerator() => owner.AllPages.Where(p => owner.BasePages.Contains(p)).Concat(owner.BasePages.OfType<XtraTabPage>().Where(p => !owner.AllPages.Contains(p))).GetEnumerator();
        System.Collections.IEnumerator System.Collections.IEnumerable.GetEnumerator() => GetEnumerator();
    }

    public partial class XtraTabPage : TabPage
    {
        bool pageVisible = true, pageEnabled = true;
        public XtraTabPage() { UseVisualStyleBackColor = true; }
        public XtraTabPage(string text) : this() { Text = text; }
        public PageAppearances Appearance { get; } = new PageAppearances();
        public XtraEditors.BaseButtonImageOptions ImageOptions { get; } = new XtraEditors.BaseButtonImageOptions();
        public string Tooltip { get; set; }
        public DefaultBoolean ShowCloseButton { get; set; }
        public bool PageVisible { get => pageVisible; set { pageVisible = value; (Parent as XtraTabControl ?? ownerHint)?.SetPageVisible(this); } }
        public bool PageEnabled { get => pageEnabled; set { pageEnabled = value; Enabled = value; } }
        XtraTabControl ownerHint;
        protected override void OnParentChanged(EventArgs e) { base.OnParentChanged(e); if (Parent is XtraTabControl t) ownerHint = t; }
        public XtraTabControl TabControl2 => ownerHint;
    }
}
