// Stand-in for DevExpress.XtraBars, used by 023 (StrAuth): the link of a button item, as the ribbon groups hand it out.
namespace DevExpress.XtraBars
{
    public partial class BarButtonItemLink : BarItemLink
    {
        internal BarButtonItemLink(BarItem item, BarItemLinkCollection owner) : base(item, owner) { }
    }
}
