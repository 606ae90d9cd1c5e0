// Used by 025_DrameZa (FEstadoImpresion reads CType(PS, PrintingSystemBase).PageMargins): the base view of a
// printing system, reached from a PrintingSystem by conversion, with the margins of its page settings.
using System.Drawing.Printing;

namespace DevExpress.XtraPrinting
{
    public partial class PrintingSystemBase
    {
        readonly PrintingSystem ps;
        PrintingSystemBase(PrintingSystem ps) { this.ps = ps; }
        public Margins PageMargins => ps.PageSettings.Margins;
        public static explicit operator PrintingSystemBase(PrintingSystem ps) => new PrintingSystemBase(ps);
    }
}
