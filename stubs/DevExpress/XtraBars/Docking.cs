// Stand-in for DevExpress.XtraBars.Docking: dock panels are captioned panels docked at a side of the manager's form.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace DevExpress.XtraBars.Docking
{
    public enum DockingStyle { Float, Top, Bottom, Left, Right, Fill }
    public enum DockVisibility { Visible, Hidden, AutoHide }

    public partial class DockPanelOptions
    {
        public bool AllowDockAsTabbedDocument { get; set; } = true;
        public bool ShowCloseButton { get; set; } = true;
        public bool ShowMaximizeButton { get; set; } = true;
    }
    public partial class DockingOptions
    {
        public Helpers.HidePanelsImmediatelyMode HidePanelsImmediately { get; set; }
        public bool ShowCloseButton { get; set; } = true;
    }

    /// <summary>Holds the controls of a dock panel.</summary>
    public partial class ControlContainer : Panel { public ControlContainer() { Dock = System.Windows.Forms.DockStyle.Fill; } }

    public partial class DockPanel : XtraEditors.GroupControl
    {
        DockingStyle dock = DockingStyle.Left; DockVisibility visibility;
        public DockPanel() { BorderStyle = XtraEditors.Controls.BorderStyles.Simple; }
        public new DockingStyle Dock
        {
            get => dock;
            set
            {
                dock = value;
                base.Dock = value == DockingStyle.Top ? System.Windows.Forms.DockStyle.Top : value == DockingStyle.Bottom ? System.Windows.Forms.DockStyle.Bottom : value == DockingStyle.Right ? System.Windows.Forms.DockStyle.Right
                    : value == DockingStyle.Fill ? System.Windows.Forms.DockStyle.Fill : value == DockingStyle.Float ? System.Windows.Forms.DockStyle.None : System.Windows.Forms.DockStyle.Left;
            }
        }
        public Guid ID { get; set; }
        public DockPanelOptions Options { get; } = new DockPanelOptions();
        public Size OriginalSize { get; set; }
        public Point FloatLocation { get; set; }
        public DockManager DockManager { get; internal set; }
        public ControlContainer ControlContainer => Controls.OfType<ControlContainer>().FirstOrDefault();
        /// <summary>
        /// AutoHide leaves the panel docked and shown in this stub. DevExpress collapses an
        /// auto-hidden panel into a tab at the edge of its form.
        /// </summary>
        public DockVisibility Visibility { get => visibility; set { visibility = value; Visible = value != DockVisibility.Hidden; VisibilityChanged?.Invoke(this, EventArgs.Empty); } }
        public event EventHandler VisibilityChanged;
        public event EventHandler ClosingPanel;
        public void Close() { ClosingPanel?.Invoke(this, EventArgs.Empty); Visibility = DockVisibility.Hidden; }
        public void Show() => Visibility = DockVisibility.Visible;
    }

    public partial class DockPanelCollection : CollectionBase
    {
        internal DockManager Manager;
        public DockPanel this[int index] => (DockPanel)List[index];
        public int Add(DockPanel p) { p.DockManager = Manager; return List.Add(p); }
        public void AddRange(DockPanel[] ps) { foreach (var p in ps) Add(p); }
    }

    /// <summary>Puts its root panels on its form when initialisation ends.</summary>
    public partial class DockManager : Component, ISupportInitialize
    {
        public DockManager() { RootPanels = new DockPanelCollection { Manager = this }; }
        public DockManager(IContainer container) : this() { container?.Add(this); }
        public ContainerControl Form { get; set; }
        public DockPanelCollection RootPanels { get; }
        /// <summary>
        /// Panels is the same list as RootPanels here. In DevExpress, Panels also holds nested and
        /// floating panels.
        /// </summary>
        public DockPanelCollection Panels => RootPanels;
        public List<string> TopZIndexControls { get; } = new List<string>();
        public DockingOptions DockingOptions { get; } = new DockingOptions();
        public Utils.Menu.IDXMenuManager MenuManager { get; set; }
        public void BeginInit() { }
        public void EndInit()
        {
            if (Form == null) return;
            foreach (DockPanel p in RootPanels)
            {
                if (p.Parent != Form) { Form.Controls.Add(p); p.BringToFront(); }
                if (!p.OriginalSize.IsEmpty && (p.Dock == DockingStyle.Left || p.Dock == DockingStyle.Right)) p.Width = p.OriginalSize.Width;
                if (!p.OriginalSize.IsEmpty && (p.Dock == DockingStyle.Top || p.Dock == DockingStyle.Bottom)) p.Height = p.OriginalSize.Height;
            }
            foreach (Control c in Form.Controls.Cast<Control>().ToArray())
                if (TopZIndexControls.Contains(c.GetType().FullName)) c.SendToBack();
        }
        /// <summary>
        /// Neither layout method touches a file in this stub, unlike DevExpress, which writes the
        /// dock layout to XML and reads it back.
        /// </summary>
        public void SaveLayoutToXml(string path) { }
        public void RestoreLayoutFromXml(string path) { }
    }
}

namespace DevExpress.XtraBars.Docking.Helpers
{
    public enum HidePanelsImmediatelyMode { Default, Always, Never }
}
