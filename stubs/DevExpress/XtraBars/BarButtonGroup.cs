// Stand-in for DevExpress.XtraBars, used by 008 (NorsaNiaExe): a ribbon group of buttons, shown as a
// drop-down of its links like the other container items; a popup container made in a designer's container.
using System.ComponentModel;

namespace DevExpress.XtraBars
{
    public partial class BarButtonGroup : BarLinkContainerItem { }

    public partial class PopupControlContainer
    {
        public PopupControlContainer() { }
        public PopupControlContainer(IContainer container) { container?.Add(this); }
    }
}
