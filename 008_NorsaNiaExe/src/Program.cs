/*
 * Runs the Windows Forms message loop with Form1 as main window.
 */
namespace NorsaNiaExe;

static class Program
{
    [System.STAThread]
    static void Main() => System.Windows.Forms.Application.Run(new Form1());
}
