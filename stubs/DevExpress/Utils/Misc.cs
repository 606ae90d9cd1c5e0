// Stand-in for DevExpress.Utils tool tips, image collections, shortcuts, flyout panels and svg images (drawn by the Svg package);
// LookAndFeel and skins as stored values.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.IO;
using System.Windows.Forms;

namespace DevExpress.Utils
{
    public partial class ToolTipItem
    {
        public string Text { get; set; }
        public Image Image { get; set; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
    }
    public partial class ToolTipTitleItem : ToolTipItem { }
    public partial class ToolTipSeparatorItem : ToolTipItem { }

    public partial class ToolTipItemCollection : List<ToolTipItem>
    {
        public ToolTipItem Add(string text) { var i = new ToolTipItem { Text = text }; Add(i); return i; }
    }

    public partial class SuperToolTip
    {
        public ToolTipItemCollection Items { get; } = new ToolTipItemCollection();
        public override string ToString() { var l = new List<string>(); foreach (var i in Items) if (!string.IsNullOrEmpty(i.Text)) l.Add(i.Text); return string.Join(Environment.NewLine, l); }
    }

    /// <summary>Shows tool tips through a Windows Forms ToolTip.</summary>
    public partial class ToolTipController : Component
    {
        readonly ToolTip tip = new ToolTip();
        public ToolTipController() { }
        public ToolTipController(IContainer container) { container?.Add(this); }
        public static ToolTipController DefaultController { get; } = new ToolTipController();
        public int InitialDelay { get => tip.InitialDelay; set => tip.InitialDelay = value; }
        public int AutoPopDelay { get => tip.AutoPopDelay; set => tip.AutoPopDelay = value; }
        /// <summary>
        /// Rounded, ToolTipType and Appearance are only stored. Tips are always drawn as plain
        /// Windows Forms tool tips.
        /// </summary>
        public bool Rounded { get; set; }
        public ToolTipType ToolTipType { get; set; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public void SetToolTip(Control c, string text) => tip.SetToolTip(c, text);
        /// <summary>
        /// A super tip is shown as the non-empty texts of its items joined by line breaks. Titles,
        /// separators, images and item appearances are lost, whereas DevExpress draws them as a
        /// formatted tip.
        /// </summary>
        public void SetSuperTip(Control c, SuperToolTip s) => tip.SetToolTip(c, s?.ToString());
        public void ShowHint(string text) => ShowHint(text, Cursor.Position);
        /// <summary>
        /// Nothing is shown when no form of the application is active. With no AutoPopDelay set,
        /// the hint stays for 3000 ms.
        /// </summary>
        public void ShowHint(string text, Point screenPoint) { var f = Form.ActiveForm; if (f != null) tip.Show(text, f, f.PointToClient(screenPoint), tip.AutoPopDelay > 0 ? tip.AutoPopDelay : 3000); }
    }
    public enum ToolTipType { Default, Standard, SuperTip, Flyout }

    public partial class DefaultToolTipController : Component
    {
        public DefaultToolTipController() { }
        public DefaultToolTipController(IContainer container) { container?.Add(this); }
        public ToolTipController DefaultController => ToolTipController.DefaultController;
        public void SetToolTip(Control c, string text) => DefaultController.SetToolTip(c, text);
        public void SetSuperTip(Control c, SuperToolTip s) => DefaultController.SetSuperTip(c, s);
        /// <summary>
        /// Empty here, so tips never render HTML tags. In DevExpress this turns on HTML formatting
        /// of the control's tips.
        /// </summary>
        public void SetAllowHtmlText(Control c, DefaultBoolean v) { }
    }
    public enum ToolTipIconType { None, Application, Asterisk, Error, Exclamation, Hand, Information, Question, Warning, WindLogo }

    /// <summary>A list of images, like a Windows Forms ImageList without the size limit.</summary>
    public partial class ImageCollection : Component, ISupportInitialize
    {
        public ImageCollection() { }
        public ImageCollection(IContainer container) { container?.Add(this); }
        public Images Images { get; } = new Images();
        public Size ImageSize { get; set; } = new Size(16, 16);
        public Color TransparentColor { get; set; }
        /// <summary>
        /// The stream is only stored and no images are read from it. Images holds only what code
        /// adds, whereas DevExpress loads the collection's images from the streamer.
        /// </summary>
        public ImageCollectionStreamer ImageStream { get; set; }
        public void BeginInit() { }
        public void EndInit() { }
    }
    public partial class Images : CollectionBase
    {
        readonly List<string> keys = new List<string>();
        public Image this[int index] => (Image)List[index];
        public Image this[string key] { get { int i = keys.IndexOf(key); return i < 0 ? null : this[i]; } }
        public int Add(Image image) { keys.Add(null); return List.Add(image); }
        public int Add(Image image, string key) { keys.Add(key); return List.Add(image); }
        public void SetKeyName(int index, string key) { while (keys.Count <= index) keys.Add(null); keys[index] = key; }
        public string[] Keys => keys.ToArray();
        public int IndexOf(string key) => keys.IndexOf(key);
        protected override void OnClearComplete() => keys.Clear();
    }
    public partial class ImageCollectionStreamer { }

    public partial class KeyShortcut
    {
        public KeyShortcut() { }
        public KeyShortcut(Keys key) { Key = key; }
        public Keys Key { get; set; }
        public static KeyShortcut Empty => new KeyShortcut();
        public bool IsExist => Key != Keys.None;
    }

    public partial class OptionsLayoutBase
    {
    }
    public partial class OptionsColumnLayout
    {
        public bool StoreAllOptions { get; set; }
        public bool StoreAppearance { get; set; }
        public bool RemoveOldColumns { get; set; } = true;
    }
    public partial class OptionsLayoutGrid : OptionsLayoutBase
    {
        public OptionsColumnLayout Columns { get; } = new OptionsColumnLayout();
        public bool StoreAllOptions { get; set; }
        public bool StoreAppearance { get; set; }
        public bool StoreVisualOptions { get; set; } = true;
        public bool StoreFormatRules { get; set; }
    }

    public enum PopupAnimationType { None, Fade, Slide }

    public partial class FlyoutPanelOptions
    {
        public Win.PopupToolWindowAnchor AnchorType { get; set; }
        public Win.PopupToolWindowAnimation AnimationType { get; set; }
        public bool CloseOnOuterClick { get; set; }
        public int VertIndent { get; set; }
        public Point Location { get; set; }
    }

    /// <summary>A panel shown over its OwnerControl on ShowPopup/ShowBeakForm and hidden again on HidePopup.</summary>
    public partial class FlyoutPanel : Panel, ISupportInitialize
    {
        public FlyoutPanel() { Visible = false; }
        public Control OwnerControl { get; set; }
        public FlyoutPanelOptions Options { get; } = new FlyoutPanelOptions();
        public FlyoutPanelOptions OptionsBeakPanel => Options;
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public bool IsPopupOpen => Visible;
        public event EventHandler Shown;
        public event EventHandler Hidden;
        public bool ShowPopup() => ShowAt(null);
        /// <summary>
        /// Shows the same plain panel as ShowPopup, and the immediate flag is ignored. No beak form
        /// is drawn and no animation runs, unlike DevExpress.
        /// </summary>
        public bool ShowBeakForm() => ShowAt(null);
        public bool ShowBeakForm(Point p) => ShowAt(p);
        public bool ShowBeakForm(bool immediate) => ShowAt(null);
        bool ShowAt(Point? screen)
        {
            var owner = OwnerControl ?? Parent;
            if (owner != null && Parent != owner && !(owner is Form)) { var host = owner.FindForm(); if (host != null && Parent != host) { Parent?.Controls.Remove(this); host.Controls.Add(this); } }
            var parent = Parent;
            if (parent != null)
            {
                if (screen.HasValue) Location = parent.PointToClient(screen.Value);
                else if (owner != null && owner != parent)
                {
                    var p = parent.PointToClient(owner.PointToScreen(Point.Empty));
                    // Only TopRight, Right, Center and Bottom move the panel from the owner's
                    // top-left corner. Left, Top, TopLeft and Manual leave it there.
                    // Options.Location, VertIndent, AnimationType and CloseOnOuterClick are never
                    // read, whereas DevExpress honours each of them.
                    switch (Options.AnchorType)
                    {
                        case Win.PopupToolWindowAnchor.TopRight: case Win.PopupToolWindowAnchor.Right: p.X += owner.Width - Width; break;
                        case Win.PopupToolWindowAnchor.Center: p.X += (owner.Width - Width) / 2; p.Y += (owner.Height - Height) / 2; break;
                        case Win.PopupToolWindowAnchor.Bottom: p.Y += owner.Height - Height; break;
                    }
                    Location = p;
                }
            }
            Visible = true; BringToFront();
            Shown?.Invoke(this, EventArgs.Empty);
            return true;
        }
        public void HidePopup() => HideBeakForm();
        public void HidePopup(bool immediate) => HideBeakForm();
        public void HideBeakForm() { if (!Visible) return; Visible = false; Hidden?.Invoke(this, EventArgs.Empty); }
        public void HideBeakForm(bool immediate) => HideBeakForm();
        public void BeginInit() { }
        public void EndInit() { }
    }

    public partial class FlyoutPanelControl : XtraEditors.PanelControl
    {
        public FlyoutPanel FlyoutPanel { get; set; }
    }

    public partial class WorkspaceManager : Component
    {
        public WorkspaceManager() { }
        public WorkspaceManager(IContainer container) { container?.Add(this); }
        public Control TargetControl { get; set; }
        public Animation.Transition TransitionType { get; set; }
    }
}

namespace DevExpress.Utils.Win
{
    public enum PopupToolWindowAnchor { Manual, TopLeft, TopRight, Top, Bottom, Left, Right, Center }
    public enum PopupToolWindowAnimation { None, Fade, Slide }
}

namespace DevExpress.Utils.Svg
{
    /// <summary>An svg image held as its file's bytes; Render draws it through the Svg package.</summary>
    public partial class SvgImage
    {
        public SvgImage() { }
        public SvgImage(Stream stream) { using (var ms = new MemoryStream()) { stream.CopyTo(ms); Data = ms.ToArray(); } }
        public byte[] Data { get; private set; }
        /// <summary>
        /// Width and Height stay at 32 unless set and are not read from the svg document, whereas
        /// DevExpress takes them from the image.
        /// </summary>
        public double Width { get; set; } = 32;
        public double Height { get; set; } = 32;
        public static SvgImage FromFile(string path) { using (var f = File.OpenRead(path)) return new SvgImage(f); }
        public static SvgImage FromStream(Stream stream) => new SvgImage(stream);
        public Image Render(Size size)
        {
            var doc = global::Svg.SvgDocument.Open<global::Svg.SvgDocument>(new MemoryStream(Data ?? new byte[0]));
            return doc.Draw(Math.Max(1, size.Width), Math.Max(1, size.Height));
        }
        /// <summary>
        /// The palette and the two flags are ignored, so the image keeps its own colours.
        /// DevExpress recolours svg images with the skin palette.
        /// </summary>
        public Image Render(Size size, ISvgPaletteProvider palette, DefaultBoolean a = DefaultBoolean.Default, DefaultBoolean b = DefaultBoolean.Default) => Render(size);
        public static implicit operator SvgImage(byte[] bytes) => bytes == null ? null : new SvgImage(new MemoryStream(bytes));
    }
    public partial class SvgBitmap : SvgImage
    {
        public SvgBitmap() { }
        public SvgBitmap(Stream s) : base(s) { }
        public static new SvgBitmap FromFile(string path) { using (var f = File.OpenRead(path)) return new SvgBitmap(f); }
    }
    public interface ISvgPaletteProvider { }
    public partial class SvgPalette : ISvgPaletteProvider { }
    public static partial class SvgPaletteHelper
    {
        public static ISvgPaletteProvider GetSvgPalette(Skins.ISkinProvider provider, Drawing.ObjectState state) => new SvgPalette();
    }
    /// <summary>Named svg images.</summary>
    public partial class SvgImageCollection : Component
    {
        readonly List<string> keys = new List<string>(); readonly List<SvgImage> images = new List<SvgImage>();
        public int Count => images.Count;
        public SvgImage this[int index] => images[index];
        public SvgImage this[string key] { get { int i = keys.IndexOf(key); return i < 0 ? null : images[i]; } }
        public void Add(string key, SvgImage image) { keys.Add(key); images.Add(image); }
        public void Add(SvgImage image) => Add(null, image);
        public bool ContainsKey(string key) => keys.Contains(key);
        public void Clear() { keys.Clear(); images.Clear(); }
        public Size ImageSize { get; set; } = new Size(16, 16);
    }
}

namespace DevExpress.Utils.Drawing
{
    public enum ObjectState { Normal = 0, Hot = 1, Pressed = 2, Disabled = 4, Selected = 8 }
}

namespace DevExpress.Skins
{
    public interface ISkinProvider { string SkinName { get; } }
    public static partial class SkinProviderHelper
    {
        public static ISkinProvider GetSkinProvider(string name) => new LookAndFeel.UserLookAndFeel(null) { SkinName = name };
    }
    public static partial class SkinManager
    {
        /// <summary>
        /// Empty here, so forms keep the standard Windows title bar. DevExpress draws skinned form
        /// borders after this call.
        /// </summary>
        public static void EnableFormSkins() { }
        public static SkinManagerSkins Default { get; } = new SkinManagerSkins();
    }
    public partial class SkinManagerSkins
    {
        /// <summary>
        /// The list starts empty and nothing shown fills it, whereas DevExpress lists every
        /// registered skin.
        /// </summary>
        public List<SkinContainer> Skins { get; } = new List<SkinContainer>();
    }
    public partial class SkinContainer { public string SkinName { get; set; } }
}

namespace DevExpress.LookAndFeel
{
    public enum LookAndFeelStyle { Flat, UltraFlat, Style3D, Office2003, Skin }
    /// <summary>A skin name.</summary>
    public partial class SkinStyle
    {
        SkinStyle(string name) { SkinName = name; }
        public string SkinName { get; }
        public static SkinStyle DevExpress { get; } = new SkinStyle("DevExpress Style");
        public static SkinStyle Office2016Dark { get; } = new SkinStyle("Office 2016 Dark");
        public override string ToString() => SkinName;
    }

    /// <summary>Skin and style names: stored values (the look is that of Windows Forms).</summary>
    public partial class UserLookAndFeel : Skins.ISkinProvider
    {
        public UserLookAndFeel(object owner) { }
        public static UserLookAndFeel Default { get; } = new UserLookAndFeel(null);
        public string SkinName { get; set; } = "DevExpress Style";
        /// <summary>
        /// Always gives this object's SkinName, even when UseDefaultLookAndFeel is true. DevExpress
        /// then reports the default look and feel's skin.
        /// </summary>
        public string ActiveSkinName => SkinName;
        public LookAndFeelStyle Style { get; set; } = LookAndFeelStyle.Skin;
        public bool UseDefaultLookAndFeel { get; set; } = true;
        public string ActiveSvgPaletteName { get; set; }
        public event EventHandler StyleChanged;
        public void SetSkinStyle(string skinName) { SkinName = skinName; StyleChanged?.Invoke(this, EventArgs.Empty); }
        public void SetSkinStyle(string skinName, string palette) { ActiveSvgPaletteName = palette; SetSkinStyle(skinName); }
        /// <summary>
        /// The palette is ignored; only StyleChanged is raised again with the current skin name.
        /// </summary>
        public void SetSkinStyle(SkinSvgPalette palette) => SetSkinStyle(SkinName);
        public void SetSkinStyle(SkinStyle skin) => SetSkinStyle(skin.SkinName);
        public void Assign(UserLookAndFeel source) { if (source != null) { SkinName = source.SkinName; Style = source.Style; } }
    }
    public partial class SkinSvgPalette { }

    public partial class DefaultLookAndFeel : Component
    {
        public DefaultLookAndFeel() { }
        public DefaultLookAndFeel(IContainer container) { container?.Add(this); }
        public UserLookAndFeel LookAndFeel => UserLookAndFeel.Default;
    }
}

namespace DevExpress.UserSkins
{
    public static partial class BonusSkins
    {
        /// <summary>
        /// Empty here, so no extra skins are registered, unlike DevExpress.
        /// </summary>
        public static void Register() { }
    }
}
