// Members of the DevExpress stand-in that NorsaNia's master screen (FMaestro) sets.
using System;
using System.Windows.Forms;
using DevExpress.Utils;

namespace DevExpress.XtraBars
{
    public partial class BarCheckItem
    {
        /// <summary>Whether a click on the item closes its submenu (stored only).</summary>
        public DefaultBoolean CloseSubMenuOnClickMode { get; set; } = DefaultBoolean.Default;
    }

    public partial class PopupMenu
    {
        public string Name { get; set; }
    }

    public partial class Bar
    {
        public event EventHandler VisibleChanged;
    }
}

namespace DevExpress.XtraTab
{
    public partial class XtraTabControl
    {
        /// <summary>Space around the pages, as a Windows Forms padding (TabControl's own Padding is a point).</summary>
        public new Padding Padding { get; set; }
    }
}
