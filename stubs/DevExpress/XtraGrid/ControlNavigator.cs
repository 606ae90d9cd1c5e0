// DevExpress stand-in, used by 027: a grid's embedded navigator is a control (a flyout panel is placed over it).
using System.Windows.Forms;

namespace DevExpress.XtraGrid
{
    public partial class ControlNavigator : Control
    {
    }
}
