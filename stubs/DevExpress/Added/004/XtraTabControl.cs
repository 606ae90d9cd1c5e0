// Member of the DevExpress stand-in that NorsaNia's permissions window (FrmPermisos) sets.
using System.Windows.Forms;

namespace DevExpress.XtraTab
{
    public partial class XtraTabControl
    {
        /// <summary>Space around the pages, as a Windows Forms padding (TabControl's own Padding is a point).</summary>
        public new Padding Padding { get; set; }
    }
}
