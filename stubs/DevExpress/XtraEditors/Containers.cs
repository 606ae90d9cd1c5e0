// Stand-in for the DevExpress XtraEditors containers, labels, buttons, forms and message boxes, over Windows Forms.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;

namespace DevExpress.XtraEditors
{
    public partial class FormIconOptions
    {
        public Icon Icon { get; set; }
        public Image Image { get; set; }
        public Image LargeImage { get; set; }
        public Utils.Svg.SvgImage SvgImage { get; set; }
        public bool ShowIcon { get; set; } = true;
    }

    /// <summary>A Windows Forms Form.</summary>
    public partial class XtraForm : Form
    {
        public XtraForm() { IconOptions.Icon = null; }
        public LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new LookAndFeel.UserLookAndFeel(null);
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public FormIconOptions IconOptions { get; } = new FormIconOptions();
        /// <summary>
        /// AllowFormGlass and FormBorderEffect are only stored here, while DevExpress uses
        /// FormBorderEffect to draw a shadow or glow around the form.
        /// </summary>
        public DefaultBoolean AllowFormGlass { get; set; }
        public FormBorderEffect FormBorderEffect { get; set; }
        // Mono activates a maximized MDI child while creating its handle, before Load: Activated
        // waits for Load, as Windows Forms raises them.
        bool cargado, activadoPendiente;
        protected override void OnLoad(EventArgs e)
        {
            base.OnLoad(e);
            cargado = true;
            if (activadoPendiente) { activadoPendiente = false; OnActivated(EventArgs.Empty); }
        }
        protected override void OnActivated(EventArgs e)
        {
            if (!cargado) { activadoPendiente = true; return; }
            base.OnActivated(e);
        }
    }
    public enum FormBorderEffect { Default, None, Shadow, Glow }

    public partial class XtraUserControl : UserControl
    {
        public LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new LookAndFeel.UserLookAndFeel(null);
        public AppearanceObject Appearance { get; } = new AppearanceObject();
    }

    public partial class XtraScrollableControl : ScrollableControl, ISupportInitialize
    {
        public XtraScrollableControl() { AutoScroll = true; Appearance.Bind(this); }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new LookAndFeel.UserLookAndFeel(null);
        public void BeginInit() { }
        public void EndInit() { }
    }

    public partial class BaseControl : Control { }

    public partial class BaseButtonImageOptions
    {
        internal Action Changed;
        Image image; Utils.Svg.SvgImage svg; ImageLocation location;
        public Image Image { get => image; set { image = value; Changed?.Invoke(); } }
        public Utils.Svg.SvgImage SvgImage { get => svg; set { svg = value; Changed?.Invoke(); } }
        public Size SvgImageSize { get; set; }
        public ImageLocation Location { get => location; set { location = value; Changed?.Invoke(); } }
        public ImageAlignToText ImageToTextAlignment { get; set; }
        public object ImageList { get; set; }
        public int ImageIndex { get; set; } = -1;
        public bool AllowGlyphSkinning { get; set; }
    }
    public partial class SimpleButtonImageOptions : BaseButtonImageOptions { }
    public partial class LabelControlImageOptions : BaseButtonImageOptions
    {
        public ContentAlignment Alignment { get; set; }
    }
    public enum ImageAlignToText { None, LeftTop, LeftCenter, LeftBottom, RightTop, RightCenter, RightBottom, TopLeft, TopCenter, TopRight, BottomLeft, BottomCenter, BottomRight }
    public enum LabelAutoSizeMode { Default, None, Horizontal, Vertical }

    /// <summary>A Windows Forms Button with the stored looks.</summary>
    public partial class SimpleButton : Button
    {
        public SimpleButton()
        {
            Appearance.Bind(this);
            ImageOptions.Changed = ApplyImage;
        }
        public new AppearanceObject Appearance { get; } = new AppearanceObject();
        /// <summary>
        /// The hovered, pressed and disabled appearances are stored but never applied in this stub,
        /// unlike DevExpress, which switches to them as the button changes state.
        /// </summary>
        public AppearanceObject AppearanceHovered { get; } = new AppearanceObject();
        public AppearanceObject AppearancePressed { get; } = new AppearanceObject();
        public AppearanceObject AppearanceDisabled { get; } = new AppearanceObject();
        public SimpleButtonImageOptions ImageOptions { get; } = new SimpleButtonImageOptions();
        public LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new LookAndFeel.UserLookAndFeel(null);
        public BorderStyles ButtonStyle { get; set; }
        public PaintStyles PaintStyle { get; set; }
        public DefaultBoolean AllowGlyphSkinning { get; set; }
        /// <summary>
        /// SuperTip and ToolTip are only stored here, so no tip appears on hover, unlike
        /// DevExpress, which shows them.
        /// </summary>
        public SuperToolTip SuperTip { get; set; }
        public string ToolTip { get; set; }
        public new Image Image { get => ImageOptions.Image; set => ImageOptions.Image = value; }
        public new ContentAlignment ImageAlign { get => base.ImageAlign; set => base.ImageAlign = value; }
        public ImageLocation ImageLocation { get => ImageOptions.Location; set => ImageOptions.Location = value; }
        public new ImageList ImageList { get => base.ImageList; set => base.ImageList = value; }
        public new int ImageIndex { get => base.ImageIndex; set => base.ImageIndex = value; }
        void ApplyImage()
        {
            base.Image = ImageOptions.Image ?? ImageOptions.SvgImage?.Render(ImageOptions.SvgImageSize.IsEmpty ? new Size(16, 16) : ImageOptions.SvgImageSize);
            switch (ImageOptions.Location)
            {
                case ImageLocation.TopCenter: case ImageLocation.TopLeft: case ImageLocation.TopRight: TextImageRelation = TextImageRelation.ImageAboveText; break;
                case ImageLocation.BottomCenter: case ImageLocation.BottomLeft: case ImageLocation.BottomRight: TextImageRelation = TextImageRelation.TextAboveImage; break;
                case ImageLocation.MiddleRight: TextImageRelation = TextImageRelation.TextBeforeImage; break;
                case ImageLocation.MiddleCenter: TextImageRelation = TextImageRelation.Overlay; break;
                default: TextImageRelation = TextImageRelation.ImageBeforeText; break;
            }
        }
    }

    /// <summary>A button that stays pressed: Checked toggles on click; buttons of one GroupIndex exclude each other.</summary>
    public partial class CheckButton : SimpleButton
    {
        bool check;
        public event EventHandler CheckedChanged;
        public int GroupIndex { get; set; } = -1;
        public bool AllowAllUnchecked { get; set; }
        public bool Checked
        {
            get => check;
            set
            {
                if (check == value) return;
                check = value;
                if (check && GroupIndex >= 0 && Parent != null)
                    foreach (Control c in Parent.Controls) if (c != this && c is CheckButton cb && cb.GroupIndex == GroupIndex) cb.Checked = false;
                FlatStyle = check ? FlatStyle.Flat : FlatStyle.Standard;
                if (check) { FlatAppearance.BorderSize = 2; FlatAppearance.BorderColor = SystemColors.Highlight; }
                CheckedChanged?.Invoke(this, EventArgs.Empty);
            }
        }
        protected override void OnClick(EventArgs e)
        {
            if (!(Checked && GroupIndex >= 0 && !AllowAllUnchecked)) Checked = !Checked;
            base.OnClick(e);
        }
    }

    public partial class DropDownButton : SimpleButton
    {
        public XtraBars.PopupMenu DropDownControl { get; set; }
        public bool ActAsDropDown { get; set; }
        /// <summary>
        /// The stub has no separate arrow area, so DropDownControl only opens when ActAsDropDown is
        /// set, while in DevExpress clicking the arrow part also opens it.
        /// </summary>
        protected override void OnClick(EventArgs e) { base.OnClick(e); if (ActAsDropDown) DropDownControl?.ShowPopup(PointToScreen(new Point(0, Height))); }
    }

    /// <summary>A Windows Forms Label with the stored looks.</summary>
    public partial class LabelControl : Label
    {
        LabelAutoSizeMode autoSizeMode = LabelAutoSizeMode.Default;
        public LabelControl()
        {
            AutoSize = true;
            Appearance.Changed += (s, e) => ApplyAppearance();
            ImageOptions.Changed = () => base.Image = ImageOptions.Image ?? ImageOptions.SvgImage?.Render(new Size(16, 16));
        }
        public new AppearanceObject Appearance { get; } = new AppearanceObject();
        /// <summary>
        /// The hovered, pressed and disabled appearances are kept but never applied to the label
        /// here, unlike DevExpress.
        /// </summary>
        public AppearanceObject AppearanceHovered { get; } = new AppearanceObject();
        public AppearanceObject AppearancePressed { get; } = new AppearanceObject();
        public AppearanceObject AppearanceDisabled { get; } = new AppearanceObject();
        public LabelControlImageOptions ImageOptions { get; } = new LabelControlImageOptions();
        public LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new LookAndFeel.UserLookAndFeel(null);
        public LineStyle LineStyle { get; set; }
        public ImageAlignToText ImageAlignToText { get; set; }
        /// <summary>
        /// SuperTip and ToolTip are only stored and never shown in this stub, unlike DevExpress,
        /// which shows them on hover.
        /// </summary>
        public SuperToolTip SuperTip { get; set; }
        public string ToolTip { get; set; }
        public LabelAutoSizeMode AutoSizeMode
        {
            get => autoSizeMode;
            // Vertical turns AutoSize off here, so the label keeps its size, unlike DevExpress,
            // which wraps the text and grows the label's height.
            set { autoSizeMode = value; AutoSize = value == LabelAutoSizeMode.Default || value == LabelAutoSizeMode.Horizontal; }
        }
        public new Image Image { get => ImageOptions.Image; set => ImageOptions.Image = value; }
        void ApplyAppearance()
        {
            Appearance.ApplyTo(this);
            var t = Appearance.TextOptions;
            int h = t.HAlignment == HorzAlignment.Center ? 1 : t.HAlignment == HorzAlignment.Far ? 2 : 0;
            int v = t.VAlignment == VertAlignment.Center ? 1 : t.VAlignment == VertAlignment.Bottom ? 2 : 0;
            TextAlign = (ContentAlignment)(1 << (v * 4 + h));
        }
    }
    public enum LabelLineOrientation { Default, Horizontal, Vertical }
    public enum LineStyle { Solid, Dash, Dot, DashDot, DashDotDot }

    public partial class HyperlinkLabelControl : LabelControl
    {
        public HyperlinkLabelControl() { Cursor = Cursors.Hand; ForeColor = Color.Blue; }
        public event HyperlinkClickEventHandler HyperlinkClick;
        /// <summary>
        /// This stub raises HyperlinkClick on any click and passes the whole Text as Link, unlike
        /// DevExpress, which raises it only for a link written in the text and passes that link's
        /// target.
        /// </summary>
        protected override void OnClick(EventArgs e) { base.OnClick(e); HyperlinkClick?.Invoke(this, new HyperlinkClickEventArgs { Text = Text, Link = Text }); }
    }
    public partial class HyperlinkClickEventArgs : EventArgs
    {
        public string Text { get; set; }
        public string Link { get; set; }
    }
    public delegate void HyperlinkClickEventHandler(object sender, HyperlinkClickEventArgs e);

    /// <summary>A Windows Forms Panel with the stored looks.</summary>
    public partial class PanelControl : Panel, ISupportInitialize
    {
        BorderStyles borderStyle;
        public PanelControl() { Appearance.Bind(this); base.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new LookAndFeel.UserLookAndFeel(null);
        public new BorderStyles BorderStyle
        {
            get => borderStyle;
            set { borderStyle = value; base.BorderStyle = value == BorderStyles.NoBorder ? System.Windows.Forms.BorderStyle.None : value == BorderStyles.Style3D ? System.Windows.Forms.BorderStyle.Fixed3D : System.Windows.Forms.BorderStyle.FixedSingle; }
        }
        public void BeginInit() { }
        public void EndInit() { }
    }

    /// <summary>A panel with its caption (Text) drawn at the top.</summary>
    public partial class GroupControl : PanelControl
    {
        const int CaptionHeight = 20;
        bool showCaption = true;
        public GroupControl() { SetStyle(ControlStyles.ResizeRedraw, true); }
        public AppearanceObject AppearanceCaption { get; } = new AppearanceObject();
        public bool ShowCaption { get => showCaption; set { showCaption = value; PerformLayout(); Invalidate(); } }
        public override Rectangle DisplayRectangle
        {
            get { var r = base.DisplayRectangle; if (showCaption) { r.Y += CaptionHeight; r.Height -= CaptionHeight; } return r; }
        }
        protected override void OnTextChanged(EventArgs e) { base.OnTextChanged(e); Invalidate(); }
        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            if (!showCaption) return;
            var r = new Rectangle(0, 0, Width, CaptionHeight);
            using (var b = new SolidBrush(AppearanceCaption.BackColor.IsEmpty ? SystemColors.ControlLight : AppearanceCaption.BackColor)) e.Graphics.FillRectangle(b, r);
            TextRenderer.DrawText(e.Graphics, Text, AppearanceCaption.Font ?? Font, new Rectangle(4, 0, Width - 8, CaptionHeight), AppearanceCaption.ForeColor.IsEmpty ? ForeColor : AppearanceCaption.ForeColor, TextFormatFlags.VerticalCenter | TextFormatFlags.Left);
        }
    }
    public partial class GroupCaptionImageOptions : BaseButtonImageOptions { }

    public enum SplitFixedPanel { None, Panel1, Panel2 }
    public enum SplitPanelVisibility { Both, Panel1, Panel2 }
    public enum SplitCollapsePanel { None, Panel1, Panel2 }

    /// <summary>One side of a SplitContainerControl.</summary>
    public partial class SplitGroupPanel : PanelControl
    {
        public SplitGroupPanel() { BorderStyle = BorderStyles.NoBorder; Dock = DockStyle.Fill; }
        /// <summary>
        /// ShowCaption and AppearanceCaption are only stored here, and no caption is drawn on a
        /// split panel.
        /// </summary>
        public bool ShowCaption { get; set; }
        public AppearanceObject AppearanceCaption { get; } = new AppearanceObject();
    }

    public partial class SplitGroupPanelCollapsedEventArgs : EventArgs
    {
        public SplitGroupPanelCollapsedEventArgs(SplitGroupPanel panel, bool collapsed) { Panel = panel; Collapsed = collapsed; }
        public SplitGroupPanel Panel { get; }
        public bool Collapsed { get; }
    }
    public delegate void SplitGroupPanelCollapsedEventHandler(object sender, SplitGroupPanelCollapsedEventArgs e);

    /// <summary>A Windows Forms SplitContainer whose two sides are SplitGroupPanels; Horizontal puts them side by side.</summary>
    public partial class SplitContainerControl : SplitContainer, ISupportInitialize
    {
        int position = -1; bool horizontal = true; SplitFixedPanel fixedPanel = XtraEditors.SplitFixedPanel.Panel1;
        SplitPanelVisibility visibility; bool collapsed; SplitCollapsePanel collapsePanel;
        public SplitContainerControl()
        {
            Panel1 = new SplitGroupPanel { Name = "Panel1" }; Panel2 = new SplitGroupPanel { Name = "Panel2" };
            base.Panel1.Controls.Add(Panel1); base.Panel2.Controls.Add(Panel2);
            Orientation = Orientation.Vertical; base.FixedPanel = System.Windows.Forms.FixedPanel.Panel1;
            SplitterMoved += (s, e) => { if (!applying) position = fixedPanel == SplitFixedPanel.Panel2 ? (horizontal ? Width : Height) - SplitterDistance - SplitterWidth : SplitterDistance; SplitterPositionChanged?.Invoke(this, EventArgs.Empty); };
            Appearance.Bind(this);
        }
        bool applying;
        public new SplitGroupPanel Panel1 { get; }
        public new SplitGroupPanel Panel2 { get; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new LookAndFeel.UserLookAndFeel(null);
        public event EventHandler SplitterPositionChanged;
        public event SplitGroupPanelCollapsedEventHandler SplitGroupPanelCollapsed;
        public bool Horizontal { get => horizontal; set { horizontal = value; Orientation = value ? Orientation.Vertical : Orientation.Horizontal; ApplyPosition(); } }
        public new SplitFixedPanel FixedPanel { get => fixedPanel; set { fixedPanel = value; base.FixedPanel = (FixedPanel)(int)value; ApplyPosition(); } }
        public int SplitterPosition { get => position >= 0 ? position : SplitterDistance; set { position = value; ApplyPosition(); } }
        public SplitPanelVisibility PanelVisibility
        {
            get => visibility;
            set { visibility = value; Panel1Collapsed = value == SplitPanelVisibility.Panel2; Panel2Collapsed = value == SplitPanelVisibility.Panel1; }
        }
        public SplitCollapsePanel CollapsePanel { get => collapsePanel; set { collapsePanel = value; if (collapsed) { Panel1Collapsed = false; Panel2Collapsed = false; Collapsed = true; } } }
        public bool Collapsed
        {
            get => collapsed;
            set
            {
                collapsed = value;
                var p = collapsePanel == SplitCollapsePanel.None ? (fixedPanel == SplitFixedPanel.Panel2 ? SplitCollapsePanel.Panel2 : SplitCollapsePanel.Panel1) : collapsePanel;
                if (p == SplitCollapsePanel.Panel1) Panel1Collapsed = value; else Panel2Collapsed = value;
                SplitGroupPanelCollapsed?.Invoke(this, new SplitGroupPanelCollapsedEventArgs(p == SplitCollapsePanel.Panel1 ? Panel1 : Panel2, value));
            }
        }
        /// <summary>
        /// This ShowCaption is only stored and has no effect in the stub.
        /// </summary>
        public DefaultBoolean ShowCaption { get; set; }
        void ApplyPosition()
        {
            if (position < 0) return;
            int size = horizontal ? Width : Height;
            int d = fixedPanel == SplitFixedPanel.Panel2 ? size - position - SplitterWidth : position;
            int min = Panel1MinSize, max = size - Panel2MinSize - SplitterWidth;
            if (max < min) return;
            applying = true;
            try { SplitterDistance = Math.Max(min, Math.Min(max, d)); } catch (Exception) { } finally { applying = false; }
        }
        protected override void OnSizeChanged(EventArgs e) { base.OnSizeChanged(e); if (fixedPanel != SplitFixedPanel.None) ApplyPosition(); }
        protected override void OnHandleCreated(EventArgs e) { base.OnHandleCreated(e); ApplyPosition(); }
        public void BeginInit() { }
        public void EndInit() => ApplyPosition();
    }

    /// <summary>A Windows Forms Splitter.</summary>
    public partial class SplitterControl : Splitter
    {
        public LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new LookAndFeel.UserLookAndFeel(null);
    }

    /// <summary>A Windows Forms ListBox with DataSource/DisplayMember/ValueMember.</summary>
    public partial class ListBoxControl : ListBox, ISupportInitialize
    {
        public ListBoxControl() { Appearance.Bind(this); }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new LookAndFeel.UserLookAndFeel(null);
        public void MakeItemVisible(int index) { if (index >= 0 && index < Items.Count) TopIndex = Math.Max(0, index - Math.Max(1, ClientSize.Height / Math.Max(1, ItemHeight)) + 1); }
        public string GetItemText(int index) => GetItemText(Items[index]);
        public void BeginInit() { }
        public void EndInit() { }
    }

    public partial class CheckedListBoxControl : CheckedListBox, ISupportInitialize
    {
        /// <summary>
        /// This Appearance is never bound to the control, so setting it changes nothing on screen.
        /// </summary>
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public void BeginInit() { }
        public void EndInit() { }
    }

    /// <summary>Message boxes: plain calls show a MessageBox; calls with XtraMessageBoxArgs show a small form with one SimpleButton per result.</summary>
    public static partial class XtraMessageBox
    {
        public static DialogResult Show(string text) => MessageBox.Show(text);
        public static DialogResult Show(string text, string caption) => MessageBox.Show(text, caption);
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons) => MessageBox.Show(text, caption, buttons);
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon) => MessageBox.Show(text, caption, buttons, icon);
        public static DialogResult Show(string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon, MessageBoxDefaultButton defaultButton) => MessageBox.Show(text, caption, buttons, icon, defaultButton);
        public static DialogResult Show(IWin32Window owner, string text) => MessageBox.Show(owner, text);
        public static DialogResult Show(IWin32Window owner, string text, string caption) => MessageBox.Show(owner, text, caption);
        public static DialogResult Show(IWin32Window owner, string text, string caption, MessageBoxButtons buttons) => MessageBox.Show(owner, text, caption, buttons);
        public static DialogResult Show(IWin32Window owner, string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon) => MessageBox.Show(owner, text, caption, buttons, icon);
        public static DialogResult Show(IWin32Window owner, string text, string caption, MessageBoxButtons buttons, MessageBoxIcon icon, MessageBoxDefaultButton defaultButton) => MessageBox.Show(owner, text, caption, buttons, icon, defaultButton);
        public static DialogResult Show(XtraMessageBoxArgs args)
        {
            using (var f = new XtraMessageBoxForm(args))
            {
                args.RaiseShowing(f);
                return f.ShowDialog(args.Owner);
            }
        }
    }

    /// <summary>The form of XtraMessageBox.Show(args) and XtraInputBox: text, an optional editor, and buttons.</summary>
    public partial class XtraMessageBoxForm : XtraForm
    {
        public XtraMessageBoxForm(XtraMessageBoxArgs args, Control editor = null)
        {
            Text = args.Caption ?? ""; FormBorderStyle = FormBorderStyle.FixedDialog; MaximizeBox = MinimizeBox = false;
            StartPosition = FormStartPosition.CenterParent; ShowInTaskbar = false; AutoScaleMode = AutoScaleMode.Font;
            var lbl = new Label { Text = args.Text ?? "", AutoSize = true, MaximumSize = new Size(460, 0), Location = new Point(12, 12) };
            Controls.Add(lbl);
            var sz = lbl.GetPreferredSize(new Size(460, 0));
            int y = 12 + sz.Height + 12;
            if (editor != null) { editor.Location = new Point(12, y); editor.Width = 360; Controls.Add(editor); y += editor.Height + 12; Editor = editor; }
            var results = args.Buttons ?? new[] { DialogResult.OK };
            int x = 12, w = Math.Max(380, sz.Width + 24);
            for (int i = 0; i < results.Length; i++)
            {
                // Button captions are the DialogResult names, such as OK, Cancel or Yes, unlike
                // DevExpress, which shows localized captions.
                var b = new SimpleButton { DialogResult = results[i], Text = results[i].ToString(), Size = new Size(80, 26) };
                b.Location = new Point(w - 12 - (results.Length - i) * 86, y);
                Controls.Add(b);
                if (i == args.DefaultButtonIndex) AcceptButton = b;
                if (results[i] == DialogResult.Cancel || results[i] == DialogResult.No) CancelButton = b;
            }
            if (editor != null && AcceptButton == null && results.Length > 0) AcceptButton = (IButtonControl)Controls[Controls.Count - results.Length];
            ClientSize = new Size(w, y + 26 + 12);
            if (args.AutoCloseOptions.Delay > 0)
            {
                var t = new Timer { Interval = args.AutoCloseOptions.Delay };
                t.Tick += (s, e) => { t.Stop(); DialogResult = AcceptButton?.DialogResult ?? DialogResult.OK; };
                Shown += (s, e) => t.Start();
                FormClosed += (s, e) => t.Dispose();
            }
        }
        public Control Editor { get; }
    }

    public partial class AutoCloseOptions
    {
        public int Delay { get; set; }
    }

    public partial class XtraMessageBoxArgs
    {
        public XtraMessageBoxArgs() { }
        public XtraMessageBoxArgs(IWin32Window owner, string text, string caption, DialogResult[] buttons, Icon icon, int defaultButtonIndex)
        { Owner = owner; Text = text; Caption = caption; Buttons = buttons; Icon = icon; DefaultButtonIndex = defaultButtonIndex; }
        public IWin32Window Owner { get; set; }
        public string Text { get; set; }
        public string Caption { get; set; }
        public DialogResult[] Buttons { get; set; }
        /// <summary>
        /// The message form never shows Icon or ImageOptions in this stub, unlike DevExpress, which
        /// displays the icon beside the text.
        /// </summary>
        public Icon Icon { get; set; }
        public Image ImageOptions { get; set; }
        public int DefaultButtonIndex { get; set; }
        public AutoCloseOptions AutoCloseOptions { get; } = new AutoCloseOptions();
        public event XtraMessageShowingEventHandler Showing;
        internal void RaiseShowing(Form f) => Showing?.Invoke(this, new XtraMessageShowingArgs(f, this));
    }

    public partial class XtraMessageShowingArgs : EventArgs
    {
        public XtraMessageShowingArgs(Form form, XtraMessageBoxArgs args) { Form = form; MessageBoxArgs = args; }
        public Form Form { get; }
        public XtraMessageBoxArgs MessageBoxArgs { get; }
        public SimpleButton[] Buttons
        {
            get { var l = new List<SimpleButton>(); foreach (Control c in Form.Controls) if (c is SimpleButton b) l.Add(b); return l.ToArray(); }
        }
    }
    public delegate void XtraMessageShowingEventHandler(object sender, XtraMessageShowingArgs e);

    public partial class XtraInputBoxArgs : XtraMessageBoxArgs
    {
        public XtraInputBoxArgs() { Buttons = new[] { DialogResult.OK, DialogResult.Cancel }; }
        public XtraInputBoxArgs(IWin32Window owner, string prompt, string caption, object defaultResponse) : this() { Owner = owner; Prompt = prompt; Caption = caption; DefaultResponse = defaultResponse; }
        public string Prompt { get => Text; set => Text = value; }
        public object DefaultResponse { get; set; }
        public BaseEdit Editor { get; set; }
    }

    /// <summary>Input box: shows the prompt and an editor; returns the editor's value, or Nothing when cancelled.</summary>
    public static partial class XtraInputBox
    {
        public static string Show(string prompt, string title, string defaultResponse)
        {
            var r = Show(new XtraInputBoxArgs(null, prompt, title, defaultResponse));
            return r == null ? "" : Convert.ToString(r);
        }
        public static string Show(IWin32Window owner, string prompt, string title, string defaultResponse)
        {
            var r = Show(new XtraInputBoxArgs(owner, prompt, title, defaultResponse));
            return r == null ? "" : Convert.ToString(r);
        }
        public static object Show(XtraInputBoxArgs args)
        {
            var editor = args.Editor ?? new TextEdit();
            editor.EditValue = args.DefaultResponse;
            using (var f = new XtraMessageBoxForm(args, editor))
            {
                f.Shown += (s, e) => editor.Focus();
                args.RaiseShowing(f);
                var res = f.ShowDialog(args.Owner);
                return res == DialogResult.OK || res == DialogResult.Yes ? editor.EditValue : null;
            }
        }
        public static T Show<T>(IWin32Window owner, string prompt, string title, T defaultResponse)
        {
            var r = Show(new XtraInputBoxArgs(owner, prompt, title, defaultResponse));
            return r == null ? default(T) : (T)Convert.ChangeType(r, typeof(T));
        }
    }

    /// <summary>A search box: a button editor whose clear button empties it.</summary>
    public partial class SearchControl : ButtonEdit
    {
        protected override ButtonPredefines? DefaultButtonKind => null;
        protected override Repository.RepositoryItem CreateRepositoryItem() => new Repository.RepositoryItemSearchControl();
        public new Repository.RepositoryItemSearchControl Properties => (Repository.RepositoryItemSearchControl)base.Properties;
        /// <summary>
        /// Client is only stored here, so typing filters nothing, unlike DevExpress, which searches
        /// the client control's data.
        /// </summary>
        public Control Client { get; set; }
        protected override void OnButtonClick(EditorButton b) { if (b is Repository.ClearButton) EditValue = null; base.OnButtonClick(b); }
    }
}

namespace DevExpress.XtraEditors.Mask
{
    public enum MaskType { None, DateTime, DateTimeAdvancingCaret, Numeric, RegEx, Regular, Simple, Custom, TimeSpan, DateOnly, TimeOnly }
    public enum AutoCompleteType { Default, None, Strong, Optimistic }

    /// <summary>Mask settings: stored values.</summary>
    public partial class MaskSettings
    {
        readonly Dictionary<Type, object> configured = new Dictionary<Type, object>();
        public T Configure<T>() where T : new() { if (!configured.TryGetValue(typeof(T), out var o)) configured[typeof(T)] = o = new T(); return (T)o; }
        public T Configure<T>(Action<T> settings) where T : new() { var t = Configure<T>(); settings?.Invoke(t); return t; }
        public string MaskExpression { get; set; }
        public partial class DateTime
        {
            public string MaskExpression { get; set; }
        }
        public partial class Numeric
        {
            public string MaskExpression { get; set; }
        }
    }
}
