// Stand-in for the grid's printing and export: the visible rows as a table printed through PrintDocument,
// or written as a plain xlsx workbook or a plain text PDF.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Printing;
using System.IO;
using System.IO.Compression;
using System.Linq;
using System.Text;
using System.Windows.Forms;
using DevExpress.XtraGrid.Views.Base;

namespace DevExpress.XtraPrinting
{
    /// <summary>
    /// Exports a column view as plain strings, not as the grid's formatted look: the visible
    /// columns' captions first, then each row's display text. It prints them in equal-width columns
    /// through PrintDocument, writes a one-sheet xlsx zip with numeric cells as values, or writes a
    /// Helvetica PDF whose lines join the cells with " | ", 60 lines to an A4 page. PrintControl
    /// prints a bitmap of a control instead.
    /// </summary>
    internal static class ExportHelper
    {
        internal static List<string[]> Table(ColumnView v)
        {
            var cols = v.VisibleColumnsOrdered();
            var rows = new List<string[]> { cols.Select(c => c.GetCaption()).ToArray() };
            for (int r = 0; r < v.RowCount; r++) rows.Add(cols.Select(c => v.GetRowCellDisplayText(r, c)).ToArray());
            return rows;
        }

        static string X(string s) => System.Security.SecurityElement.Escape(s ?? "");
        static string ColName(int i) { string n = ""; i++; while (i > 0) { int m = (i - 1) % 26; n = (char)('A' + m) + n; i = (i - 1) / 26; } return n; }

        /// <summary>Writes rows as the one sheet of an xlsx workbook (inline strings).</summary>
        internal static void WriteXlsx(List<string[]> rows, string path)
        {
            var sheet = new StringBuilder("<?xml version=\"1.0\" encoding=\"UTF-8\" standalone=\"yes\"?><worksheet xmlns=\"http://schemas.openxmlformats.org/spreadsheetml/2006/main\"><sheetData>");
            for (int r = 0; r < rows.Count; r++)
            {
                sheet.Append("<row r=\"" + (r + 1) + "\">");
                for (int c = 0; c < rows[r].Length; c++)
                {
                    string v = rows[r][c] ?? "", refc = ColName(c) + (r + 1);
                    // In rows after the captions, text that parses as a number in the current
                    // culture becomes a numeric cell written in the invariant culture, so
                    // "1.234,5" under a Spanish culture is stored as 1234.5. Other cells stay
                    // inline strings.
                    if (r > 0 && decimal.TryParse(v, System.Globalization.NumberStyles.Number, System.Globalization.CultureInfo.CurrentCulture, out var d) && v.Trim() != "")
                        sheet.Append("<c r=\"" + refc + "\"><v>" + d.ToString(System.Globalization.CultureInfo.InvariantCulture) + "</v></c>");
                    else sheet.Append("<c r=\"" + refc + "\" t=\"inlineStr\"><is><t>" + X(v) + "</t></is></c>");
                }
                sheet.Append("</row>");
            }
            sheet.Append("</sheetData></worksheet>");
            if (File.Exists(path)) File.Delete(path);
            using (var zip = ZipFile.Open(path, ZipArchiveMode.Create))
            {
                void Put(string name, string text) { using (var w = new StreamWriter(zip.CreateEntry(name).Open(), new UTF8Encoding(false))) w.Write(text); }
                Put("[Content_Types].xml", "<?xml version=\"1.0\" encoding=\"UTF-8\"?><Types xmlns=\"http://schemas.openxmlformats.org/package/2006/content-types\"><Default Extension=\"rels\" ContentType=\"application/vnd.openxmlformats-package.relationships+xml\"/><Default Extension=\"xml\" ContentType=\"application/xml\"/><Override PartName=\"/xl/workbook.xml\" ContentType=\"application/vnd.openxmlformats-officedocument.spreadsheetml.sheet.main+xml\"/><Override PartName=\"/xl/worksheets/sheet1.xml\" ContentType=\"application/vnd.openxmlformats-officedocument.spreadsheetml.worksheet+xml\"/></Types>");
                Put("_rels/.rels", "<?xml version=\"1.0\" encoding=\"UTF-8\"?><Relationships xmlns=\"http://schemas.openxmlformats.org/package/2006/relationships\"><Relationship Id=\"rId1\" Type=\"http://schemas.openxmlformats.org/officeDocument/2006/relationships/officeDocument\" Target=\"xl/workbook.xml\"/></Relationships>");
                Put("xl/workbook.xml", "<?xml version=\"1.0\" encoding=\"UTF-8\"?><workbook xmlns=\"http://schemas.openxmlformats.org/spreadsheetml/2006/main\" xmlns:r=\"http://schemas.openxmlformats.org/officeDocument/2006/relationships\"><sheets><sheet name=\"Sheet1\" sheetId=\"1\" r:id=\"rId1\"/></sheets></workbook>");
                Put("xl/_rels/workbook.xml.rels", "<?xml version=\"1.0\" encoding=\"UTF-8\"?><Relationships xmlns=\"http://schemas.openxmlformats.org/package/2006/relationships\"><Relationship Id=\"rId1\" Type=\"http://schemas.openxmlformats.org/officeDocument/2006/relationships/worksheet\" Target=\"worksheets/sheet1.xml\"/></Relationships>");
                Put("xl/worksheets/sheet1.xml", sheet.ToString());
            }
        }
        internal static void WriteXlsx(ColumnView v, string path) => WriteXlsx(Table(v), path);

        /// <summary>Writes lines of text as a PDF (Helvetica, A4, one column of lines per page).</summary>
        internal static void WritePdfLines(IList<string> lines, string path)
        {
            const int perPage = 60;
            var pages = new List<string>();
            for (int i = 0; i < Math.Max(1, lines.Count); i += perPage)
            {
                var sb = new StringBuilder("BT /F1 8 Tf 30 810 Td 11 TL\n");
                foreach (var l in lines.Skip(i).Take(perPage)) sb.Append("(" + PdfText(l) + ") '\n");
                sb.Append("ET");
                pages.Add(sb.ToString());
            }
            var objs = new List<string> { "<< /Type /Catalog /Pages 2 0 R >>", null, "<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>" };
            var kids = new List<string>();
            foreach (var p in pages)
            {
                // Object numbers are the list index plus one: on the first page the text stream
                // becomes object 4 and its page object 5, whose /Contents names 4. The Pages entry
                // at index 1 is filled in only once every kid is known.
                int content = objs.Count + 2; objs.Add("<< /Length " + Encoding.GetEncoding(1252).GetByteCount(p) + " >>\nstream\n" + p + "\nendstream");
                kids.Add((objs.Count + 1) + " 0 R"); objs.Add("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 595 842] /Resources << /Font << /F1 3 0 R >> >> /Contents " + (objs.Count) + " 0 R >>");
            }
            objs[1] = "<< /Type /Pages /Kids [" + string.Join(" ", kids) + "] /Count " + kids.Count + " >>";
            var enc = Encoding.GetEncoding(1252);
            using (var ms = new MemoryStream())
            {
                void W(string s) { var b = enc.GetBytes(s); ms.Write(b, 0, b.Length); }
                W("%PDF-1.4\n");
                var offs = new List<long>();
                for (int i = 0; i < objs.Count; i++) { offs.Add(ms.Position); W((i + 1) + " 0 obj\n" + objs[i] + "\nendobj\n"); }
                long xref = ms.Position;
                W("xref\n0 " + (objs.Count + 1) + "\n0000000000 65535 f \n");
                foreach (var o in offs) W(o.ToString("D10") + " 00000 n \n");
                W("trailer\n<< /Size " + (objs.Count + 1) + " /Root 1 0 R >>\nstartxref\n" + xref + "\n%%EOF\n");
                File.WriteAllBytes(path, ms.ToArray());
            }
        }
        /// <summary>Writes one JPEG picture per page (page size in points) as a PDF.</summary>
        internal static void WritePdfImages(IList<Bitmap> pages, float widthPt, float heightPt, string path)
        {
            var enc = Encoding.GetEncoding(1252);
            using (var ms = new MemoryStream())
            {
                var offs = new List<long>();
                void W(string s) { var b = enc.GetBytes(s); ms.Write(b, 0, b.Length); }
                void Obj(string body, byte[] stream = null)
                {
                    offs.Add(ms.Position); W(offs.Count + " 0 obj\n" + body);
                    if (stream != null) { W("\nstream\n"); ms.Write(stream, 0, stream.Length); W("\nendstream"); }
                    W("\nendobj\n");
                }
                W("%PDF-1.4\n");
                int n = pages.Count;
                Obj("<< /Type /Catalog /Pages 2 0 R >>");
                // Each page takes three objects in a row (page, contents and JPEG image), so page
                // i is object 3 + 3i and the second page uses objects 6, 7 and 8.
                var kids = string.Join(" ", Enumerable.Range(0, n).Select(i => (3 + i * 3) + " 0 R"));
                Obj("<< /Type /Pages /Kids [" + kids + "] /Count " + n + " >>");
                string fw = widthPt.ToString("0.##", System.Globalization.CultureInfo.InvariantCulture), fh = heightPt.ToString("0.##", System.Globalization.CultureInfo.InvariantCulture);
                for (int i = 0; i < n; i++)
                {
                    byte[] jpg; using (var j = new MemoryStream()) { pages[i].Save(j, System.Drawing.Imaging.ImageFormat.Jpeg); jpg = j.ToArray(); }
                    int pageObj = 3 + i * 3;
                    Obj("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 " + fw + " " + fh + "] /Resources << /XObject << /Im0 " + (pageObj + 2) + " 0 R >> >> /Contents " + (pageObj + 1) + " 0 R >>");
                    var content = enc.GetBytes("q " + fw + " 0 0 " + fh + " 0 0 cm /Im0 Do Q");
                    Obj("<< /Length " + content.Length + " >>", content);
                    Obj("<< /Type /XObject /Subtype /Image /Width " + pages[i].Width + " /Height " + pages[i].Height + " /ColorSpace /DeviceRGB /BitsPerComponent 8 /Filter /DCTDecode /Length " + jpg.Length + " >>", jpg);
                }
                long xref = ms.Position;
                W("xref\n0 " + (offs.Count + 1) + "\n0000000000 65535 f \n");
                foreach (var o in offs) W(o.ToString("D10") + " 00000 n \n");
                W("trailer\n<< /Size " + (offs.Count + 1) + " /Root 1 0 R >>\nstartxref\n" + xref + "\n%%EOF\n");
                File.WriteAllBytes(path, ms.ToArray());
            }
        }
        static string PdfText(string s) => (s ?? "").Replace("\\", "\\\\").Replace("(", "\\(").Replace(")", "\\)");
        internal static void WritePdf(ColumnView v, string path) => WritePdfLines(Table(v).Select(r => string.Join("  |  ", r)).ToList(), path);

        /// <summary>Prints rows as a table; with preview, through a PrintPreviewDialog.</summary>
        internal static void Print(List<string[]> rows, bool preview)
        {
            int next = 0;
            var doc = new PrintDocument();
            doc.BeginPrint += (s, e) => next = 0;
            doc.PrintPage += (s, e) =>
            {
                using (var f = new Font("Arial", 8f))
                {
                    int cols = rows.Count == 0 ? 1 : rows.Max(r => r.Length);
                    float w = e.MarginBounds.Width / (float)Math.Max(1, cols), y = e.MarginBounds.Top, h = f.GetHeight(e.Graphics) + 2;
                    while (next < rows.Count && y + h <= e.MarginBounds.Bottom)
                    {
                        for (int c = 0; c < rows[next].Length; c++)
                            TextoGdi.DrawString(e.Graphics, rows[next][c], f, Brushes.Black, new RectangleF(e.MarginBounds.Left + c * w, y, w - 2, h), null);
                        y += h; next++;
                    }
                    e.HasMorePages = next < rows.Count;
                }
            };
            if (preview) using (var d = new PrintPreviewDialog { Document = doc }) d.ShowDialog();
            else doc.Print();
        }
        internal static void Print(ColumnView v, bool preview) => Print(Table(v), preview);

        /// <summary>Prints a picture of a control, fitted to the page.</summary>
        internal static void PrintControl(Control c, bool preview)
        {
            var bmp = new Bitmap(Math.Max(1, c.Width), Math.Max(1, c.Height));
            c.DrawToBitmap(bmp, new Rectangle(Point.Empty, bmp.Size));
            var doc = new PrintDocument();
            doc.PrintPage += (s, e) =>
            {
                float k = Math.Min(1f, Math.Min(e.MarginBounds.Width / (float)bmp.Width, e.MarginBounds.Height / (float)bmp.Height));
                e.Graphics.DrawImage(bmp, e.MarginBounds.Left, e.MarginBounds.Top, bmp.Width * k, bmp.Height * k);
            };
            if (preview) using (var d = new PrintPreviewDialog { Document = doc }) d.ShowDialog();
            else doc.Print();
        }
    }
}
