// Used by 025_DrameZa (report preview with no printer installed): Mono's print preview needs a valid printer, so
// without one the preview window shows the pages of the document as pictures, one under the other (Escape closes it).
using System;
using System.Drawing;
using System.Windows.Forms;

namespace DevExpress.XtraPrinting
{
    internal static class VistaPreviaPaginas
    {
        internal static Form Crear(PrintingSystem ps)
        {
            var f = new Form { Text = "Vista previa", Width = 900, Height = 700, StartPosition = FormStartPosition.CenterScreen };
            var panel = new FlowLayoutPanel { Dock = DockStyle.Fill, AutoScroll = true, FlowDirection = FlowDirection.TopDown, WrapContents = false, BackColor = Color.Gray };
            var size = ps.PageSettings.PaperSize;
            const int dpi = 96;
            foreach (var p in ps.Pages())
            {
                var bmp = new Bitmap(size.Width * dpi / 100, size.Height * dpi / 100);
                bmp.SetResolution(dpi, dpi);
                using (var g = Graphics.FromImage(bmp)) { g.Clear(Color.White); ps.RenderPage(g, p); }
                panel.Controls.Add(new PictureBox { Image = bmp, SizeMode = PictureBoxSizeMode.AutoSize, Margin = new Padding(10) });
            }
            f.Controls.Add(panel);
            f.KeyPreview = true;
            f.KeyDown += (s, e) => { if (e.KeyCode == Keys.Escape) f.Close(); };
            return f;
        }
    }
}
