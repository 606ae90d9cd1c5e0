// Stand-in for DevExpress members used by 024 (ValroLio): the popup editors' BeforePopup event,
// the date mask's SpinWithCarry (also under DevExpress.Data.Mask.Internal, where the time screens
// name it), and the accordion's ChildLevelIndent (a stored value).
using System;
using System.Collections.Generic;
using System.ComponentModel;

namespace DevExpress.XtraEditors
{
    public partial class PopupBaseEdit
    {
        readonly Dictionary<EventHandler, CancelEventHandler> beforePopup = new Dictionary<EventHandler, CancelEventHandler>();
        /// <summary>Raised when the drop-down is about to open (with QueryPopUp).</summary>
        public event EventHandler BeforePopup
        {
            add { CancelEventHandler h = (s, e) => value(s, EventArgs.Empty); beforePopup[value] = h; QueryPopUp += h; }
            remove { if (beforePopup.TryGetValue(value, out var h)) { QueryPopUp -= h; beforePopup.Remove(value); } }
        }
    }
}

namespace DevExpress.XtraEditors.Mask
{
    public partial class MaskSettings
    {
        public partial class DateTime
        {
            public bool SpinWithCarry { get; set; }
        }
    }
}

namespace DevExpress.Data.Mask.Internal
{
    public partial class MaskSettings<TMaskType>
    {
        public partial class DateTime
        {
            public string MaskExpression { get; set; }
            public bool SpinWithCarry { get; set; }
        }
    }
}

namespace DevExpress.XtraBars.Navigation
{
    public partial class AccordionControl
    {
        public int ChildLevelIndent { get; set; }
    }
}
