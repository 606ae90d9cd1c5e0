// Used by 013_DocusOCR (SplashScreenOCR sets LabelControl.BorderStyle = BorderStyles.NoBorder): the label's
// border style is a stored look of DevExpress's kind, not the Windows Forms border (NoBorder would become FixedSingle).
namespace DevExpress.XtraEditors
{
    public partial class LabelControl
    {
        public new Controls.BorderStyles BorderStyle { get; set; }
    }
}
