// Members added to the DevExpress stand-in for 014 DorraLor (grid manager, edit forms, flyouts, ribbon
// layouts), each doing what its caller relies on.
using System;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Text;
using System.Windows.Forms;
using System.Xml.Linq;

namespace DevExpress.XtraGrid
{
    public partial class GridControl
    {
        public bool IsPrintingAvailable => true;
        public bool IsFocused => ContainsFocus;
    }
}

namespace DevExpress.XtraGrid.Columns
{
    public partial class GridColumn
    {
        public bool ReadOnly => OptionsColumn.ReadOnly;
        public bool ShowUnboundExpressionMenu { get; set; }
    }
}

namespace DevExpress.XtraGrid.Views.Base
{
    public partial class BaseView
    {
        public bool IsEditing => (this as ColumnView)?.Grid?.IsCurrentCellInEditMode == true;
        public void CloseEditor() => (this as ColumnView)?.CloseEditor();
        public bool UpdateCurrentRow() => (this as ColumnView)?.UpdateCurrentRow() ?? true;
    }
    public partial class ColumnViewOptionsFind { public bool ClearFindOnClose { get; set; } }
}

namespace DevExpress.XtraGrid.Views.Grid
{
    public partial class GridView
    {
        public bool IsFindPanelVisible => OptionsFind.AlwaysVisible || FindFilterText != "";
        public void CancelSelection() => ClearSelection();

        /// <summary>Adds an unbound column (hidden until the caller shows it) and returns it.</summary>
        public Columns.GridColumn AddUnboundColumn()
        {
            int n = 1;
            while (Columns.ColumnByFieldName("Columna" + n) != null) n++;
            var c = new Columns.GridColumn { FieldName = "Columna" + n, Caption = "Columna " + n, UnboundType = Data.UnboundColumnType.Object };
            Columns.Add(c);
            return c;
        }

        public void ExportToText(string path) => GridControlExport.Write(this, path, "\t", false);

        /// <summary>Writes the visible rows as an RTF table.</summary>
        public void ExportToRtf(string path)
        {
            var cols = VisibleColumnsOrdered();
            var sb = new StringBuilder(@"{\rtf1\ansi\deff0{\fonttbl{\f0 Arial;}}\fs18 ");
            Action<Func<Columns.GridColumn, string>> fila = texto =>
            {
                sb.Append(@"\trowd");
                for (int c = 1; c <= cols.Count; c++) sb.Append(@"\cellx").Append(c * 1800);
                foreach (var col in cols) sb.Append(Rtf(texto(col))).Append(@"\cell ");
                sb.Append(@"\row ");
            };
            fila(c => c.GetCaption());
            for (int r = 0; r < RowCount; r++) { int h = r; fila(c => GetRowCellDisplayText(h, c)); }
            sb.Append("}");
            File.WriteAllText(path, sb.ToString(), Encoding.ASCII);
        }
        static string Rtf(string s)
        {
            var sb = new StringBuilder();
            foreach (char ch in s ?? "")
                if (ch == '\\' || ch == '{' || ch == '}') sb.Append('\\').Append(ch);
                else if (ch > 127) sb.Append(@"\u").Append((int)ch).Append('?');
                else sb.Append(ch);
            return sb.ToString();
        }
    }

    public partial class GridMenuItemClickEventArgs { public GridMenuType MenuType { get; internal set; } = GridMenuType.Summary; }

    public partial class RowIndicatorCustomDrawEventArgs
    {
        public IndicatorPainter Painter => new IndicatorPainter(Graphics);
    }
    /// <summary>Draws a row indicator cell: its background and its text.</summary>
    public partial class IndicatorPainter
    {
        readonly Graphics g;
        internal IndicatorPainter(Graphics g) { this.g = g; }
        public void DrawObject(ViewInfo.IndicatorObjectInfoArgs info)
        {
            if (g == null || info == null) return;
            g.FillRectangle(SystemBrushes.Control, info.Bounds);
            if (!string.IsNullOrEmpty(info.DisplayText))
                TextRenderer.DrawText(g, info.DisplayText, SystemFonts.DefaultFont, info.Bounds, SystemColors.ControlText, TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter);
        }
    }
}

namespace DevExpress.XtraEditors
{
    public partial class MemoEdit { public bool EnterMoveNextControl { get; set; } }
}

namespace DevExpress.XtraEditors.Controls
{
    public partial class EditorButton { public Utils.KeyShortcut Shortcut { get; set; } }
}

namespace DevExpress.Utils
{
    public partial class ToolTipItem
    {
        public static implicit operator ToolTipItem(string text) => new ToolTipItem { Text = text };
    }
}

namespace DevExpress.Utils.Win
{
    // The flyout options keep these as DevExpress.Utils values of the same order.
    public enum PopupToolWindowAnchor { Manual, TopLeft, TopRight, Top, Bottom, Left, Right, Center }
    public enum PopupToolWindowAnimation { Fade, Slide, None }
}

namespace DevExpress.XtraBars
{
    public partial class BarSubItemLink : BarItemLink
    {
        internal BarSubItemLink(BarItem item, BarItemLinkCollection owner) : base(item, owner) { }
        public void OpenMenu() { }
    }
}

namespace DevExpress.XtraBars.Ribbon
{
    /// <summary>The ribbon layout file keeps which pages are visible.</summary>
    public partial class RibbonControl
    {
        public void SaveLayoutToXml(string path) =>
            new XDocument(new XElement("Ribbon", Pages.Cast<RibbonPage>().Select(p => new XElement("Page", new XAttribute("Name", p.Name ?? ""), new XAttribute("Visible", p.Visible))))).Save(path);
        public void RestoreLayoutFromXml(string path)
        {
            foreach (var e in XDocument.Load(path).Root.Elements("Page"))
            {
                var p = Pages.Cast<RibbonPage>().FirstOrDefault(x => x.Name == (string)e.Attribute("Name"));
                if (p != null) p.Visible = (bool)e.Attribute("Visible");
            }
        }
    }
    /// <summary>The quick access toolbar layout file keeps the names of its items; restoring it removes
    /// the links of items that the file does not name.</summary>
    public partial class RibbonQuickAccessToolbar
    {
        public void SaveLayoutToXml(string path) =>
            new XDocument(new XElement("Toolbar", ItemLinks.Cast<BarItemLink>().Select(l => new XElement("Item", new XAttribute("Name", l.Item.Name ?? ""))))).Save(path);
        public void RestoreLayoutFromXml(string path)
        {
            var nombres = XDocument.Load(path).Root.Elements("Item").Select(e => (string)e.Attribute("Name")).ToList();
            foreach (var l in ItemLinks.Cast<BarItemLink>().Where(l => !nombres.Contains(l.Item.Name ?? "")).ToArray()) ItemLinks.Remove(l);
        }
    }
}
