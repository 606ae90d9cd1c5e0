// Added for 014 DorraLor: FEdicion's designer initialises its root layout group as a component
// (CType(LayoutControlGroup1, ISupportInitialize).BeginInit / EndInit).
using System.ComponentModel;

namespace DevExpress.XtraLayout
{
    public partial class LayoutControlGroup : ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
    }
}
