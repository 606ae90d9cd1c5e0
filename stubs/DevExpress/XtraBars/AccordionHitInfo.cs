// Stand-in for DevExpress.XtraBars.Navigation, used by 023 (StrAuth): the accordion's hit test (which element lies under a point).
using System.Drawing;

namespace DevExpress.XtraBars.Navigation
{
    public partial class AccordionElementBaseViewInfo
    {
        internal AccordionElementBaseViewInfo(AccordionControlElement element) { Element = element; }
        public AccordionControlElement Element { get; }
    }

    public partial class AccordionControlHitInfo
    {
        internal AccordionControlHitInfo(AccordionControlElement element) { ItemInfo = element == null ? null : new AccordionElementBaseViewInfo(element); }
        public AccordionElementBaseViewInfo ItemInfo { get; }
        public bool IsInElement => ItemInfo != null;
    }

    public partial class AccordionControl
    {
        /// <summary>The element under a point of the control (client coordinates).</summary>
        public AccordionControlHitInfo CalcHitInfo(Point pt) => new AccordionControlHitInfo(tree.GetNodeAt(pt)?.Tag as AccordionControlElement);
    }
}
