namespace NorsaNiaExe;

/// <summary>The bench's window with two tab pages, where Form1 places masters' screens (IniciarMaestrosEnTabPage).</summary>
public partial class XtraForm2 : DevExpress.XtraEditors.XtraForm
{
    public XtraForm2()
    {
        InitializeComponent();
    }
}
