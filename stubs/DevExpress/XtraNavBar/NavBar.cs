// Stand-in for DevExpress.XtraNavBar groups and items (stored; the C# sample form only declares them), the skin gallery helper
// and the skins' info namespace.
using System;
using System.Collections.Generic;
using System.ComponentModel;

namespace DevExpress.XtraNavBar
{
    public partial class NavBarImageOptions
    {
        public int SmallImageIndex { get; set; } = -1;
        public int LargeImageIndex { get; set; } = -1;
        public System.Drawing.Image LargeImage { get; set; }
    }
    public partial class NavBarItem : Component
    {
        public string Caption { get; set; }
        public string Name { get; set; }
        public NavBarImageOptions ImageOptions { get; } = new NavBarImageOptions();
        public event EventHandler LinkClicked;
        public void PerformClick() => LinkClicked?.Invoke(this, EventArgs.Empty);
    }
    public partial class NavBarItemLink
    {
        public NavBarItemLink(NavBarItem item) { Item = item; }
        public NavBarItem Item { get; }
    }
    public partial class NavBarItemLinkCollection : List<NavBarItemLink> { }
    public partial class NavBarGroup : Component
    {
        public string Caption { get; set; }
        public string Name { get; set; }
        public bool Expanded { get; set; } = true;
        public NavBarImageOptions ImageOptions { get; } = new NavBarImageOptions();
        public NavBarItemLinkCollection ItemLinks { get; } = new NavBarItemLinkCollection();
    }
}

namespace DevExpress.XtraBars.Helpers
{
    public static partial class SkinHelper
    {
        /// <summary>Fills a skin gallery item (the look stays that of Windows Forms).</summary>
        public static void InitSkinGallery(RibbonGalleryBarItem item, bool useDefaultCustomization) { }
    }
}

namespace DevExpress.Skins.Info
{
    internal static class SkinInfoNamespace { }
}
