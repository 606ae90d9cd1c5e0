// DevExpress stand-in (027): a double click on the grid's rows is the GridControl's own DoubleClick,
// as the lists' "Handles GridXxx.DoubleClick" (open the row in focus) expect.
using System.Windows.Forms;

namespace DevExpress.XtraGrid
{
    public partial class GridControl
    {
        protected override void OnControlAdded(ControlEventArgs e)
        {
            base.OnControlAdded(e);
            if (e.Control is DataGridView) e.Control.DoubleClick += (s, a) => OnDoubleClick(a);
        }
    }
}
