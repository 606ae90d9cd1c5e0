// Stand-in for DevExpress.Pdf (PdfDocumentProcessor and its geometry types) and DevExpress.XtraPdfViewer: reading text,
// images and pages, and adding, inserting, deleting and appending pages, hands on to PdfPig. The viewer shows a page's text.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Text;
using System.Windows.Forms;
using UglyToad.PdfPig;
using UglyToad.PdfPig.Writer;

namespace DevExpress.Pdf
{
    public partial class PdfPoint
    {
        public PdfPoint(double x, double y) { X = x; Y = y; }
        public double X { get; }
        public double Y { get; }
    }

    /// <summary>A rectangle in page units (points), origin at the bottom left of the page.</summary>
    public partial class PdfRectangle
    {
        public PdfRectangle(double left, double bottom, double right, double top)
        { Left = Math.Min(left, right); Right = Math.Max(left, right); Bottom = Math.Min(bottom, top); Top = Math.Max(bottom, top); }
        public double Left { get; }
        public double Bottom { get; }
        public double Right { get; }
        public double Top { get; }
        public double Width => Right - Left;
        public double Height => Top - Bottom;
        public bool Contains(double x, double y) => x >= Left && x <= Right && y >= Bottom && y <= Top;
    }

    public partial class PdfDocumentArea
    {
        public PdfDocumentArea(int pageNumber, PdfRectangle area) { PageNumber = pageNumber; Area = area; }
        public int PageNumber { get; }
        public PdfRectangle Area { get; }
    }

    public partial class PdfDocumentPosition
    {
        public PdfDocumentPosition(int pageNumber, PdfPoint point) { PageNumber = pageNumber; Point = point; }
        public int PageNumber { get; }
        public PdfPoint Point { get; }
    }

    public partial class PdfTextExtractionOptions
    {
        public bool ClipToCropBox { get; set; } = true;
    }

    public partial class PdfPage
    {
        internal PdfPage(PdfRectangle media, PdfRectangle crop, int rotate) { MediaBox = media; CropBox = crop; Rotate = LoadedRotate = rotate; }
        public PdfRectangle MediaBox { get; }
        public PdfRectangle CropBox { get; }
        /// <summary>Page rotation in degrees, written to the file when the document is saved.</summary>
        public int Rotate { get; set; }
        internal int LoadedRotate;
    }

    public partial class PdfDocument
    {
        public List<PdfPage> Pages { get; } = new List<PdfPage>();
    }

    /// <summary>Opens a PDF file, reads its text and images, and edits its pages.</summary>
    public partial class PdfDocumentProcessor : IDisposable
    {
        byte[] bytes;
        public PdfDocument Document { get; private set; }
        public void LoadDocument(string path) { Load(File.ReadAllBytes(path)); }
        public void LoadDocument(Stream stream) { using (var ms = new MemoryStream()) { stream.CopyTo(ms); Load(ms.ToArray()); } }
        /// <summary>
        /// The detach argument is ignored in this stub: the file is always read whole into memory
        /// and closed, so it never stays locked. DevExpress keeps the file open when detach is
        /// false.
        /// </summary>
        public void LoadDocument(string path, bool detach) => LoadDocument(path);
        public void CloseDocument() { bytes = null; Document = null; }
        public void Dispose() => CloseDocument();

        void Load(byte[] data)
        {
            bytes = data;
            var d = new PdfDocument();
            using (var doc = UglyToad.PdfPig.PdfDocument.Open(data))
                foreach (var p in doc.GetPages())
                    d.Pages.Add(new PdfPage(Rect(p.MediaBox.Bounds), Rect(p.CropBox.Bounds), p.Rotation.Value));
            Document = d;
        }
        static PdfRectangle Rect(UglyToad.PdfPig.Core.PdfRectangle r) => new PdfRectangle(r.Left, r.Bottom, r.Right, r.Top);
        UglyToad.PdfPig.PdfDocument Open() => UglyToad.PdfPig.PdfDocument.Open(bytes ?? throw new InvalidOperationException("No hay documento cargado"));

        public void SaveDocument(string path) { ApplyRotations(); if (bytes != null) File.WriteAllBytes(path, bytes); }
        public void SaveDocument(Stream stream) { ApplyRotations(); if (bytes != null) stream.Write(bytes, 0, bytes.Length); }

        /// <summary>Writes changed page rotations: the pages are copied into a new file and /Rotate is set in each page object.</summary>
        void ApplyRotations()
        {
            if (bytes == null || Document == null || Document.Pages.All(p => p.Rotate == p.LoadedRotate)) return;
            var rot = Document.Pages.Select(p => ((p.Rotate % 360) + 360) % 360 / 90 * 90).ToArray();
            Rebuild((b, d) => { for (int i = 1; i <= d.NumberOfPages; i++) b.AddPage(d, i); });
            bytes = SetRotations(bytes, rot);
            Load(bytes);
        }
        static byte[] SetRotations(byte[] pdf, int[] rot)
        {
            var latin = Encoding.GetEncoding(28591);
            string s = latin.GetString(pdf);
            int xref = int.Parse(System.Text.RegularExpressions.Regex.Match(s, @"startxref\s+(\d+)\s+%%EOF\s*$").Groups[1].Value);
            // object number -> offset, from the xref table
            var offs = new SortedDictionary<int, int>();
            var head = System.Text.RegularExpressions.Regex.Match(s.Substring(xref), @"^xref\s+(\d+)\s+(\d+)\s+");
            int first = int.Parse(head.Groups[1].Value), count = int.Parse(head.Groups[2].Value), at = xref + head.Length;
            for (int i = 0; i < count; i++) { var e = s.Substring(at + i * 20, 18); if (e[17] == 'n') offs[first + i] = int.Parse(e.Substring(0, 10)); }
            string trailer = System.Text.RegularExpressions.Regex.Match(s.Substring(xref), @"trailer\s*(<<.*?>>)\s*startxref", System.Text.RegularExpressions.RegexOptions.Singleline).Groups[1].Value;
            var order = offs.OrderBy(kv => kv.Value).ToList();
            var body = new Dictionary<int, string>();
            for (int i = 0; i < order.Count; i++) body[order[i].Key] = s.Substring(order[i].Value, (i + 1 < order.Count ? order[i + 1].Value : xref) - order[i].Value);
            var pages = body.Values.Select(o => System.Text.RegularExpressions.Regex.Match(o, @"/Type\s*/Pages\b.*?/Kids\s*\[([^\]]*)\]", System.Text.RegularExpressions.RegexOptions.Singleline)).FirstOrDefault(m => m.Success);
            if (pages == null) return pdf;
            var kids = System.Text.RegularExpressions.Regex.Matches(pages.Groups[1].Value, @"(\d+)\s+0\s+R").Cast<System.Text.RegularExpressions.Match>().Select(m => int.Parse(m.Groups[1].Value)).ToList();
            for (int i = 0; i < kids.Count && i < rot.Length; i++)
            {
                var o = System.Text.RegularExpressions.Regex.Replace(body[kids[i]], @"/Rotate\s+-?\d+", "");
                int k = o.IndexOf("<<", StringComparison.Ordinal);
                body[kids[i]] = o.Substring(0, k + 2) + "/Rotate " + rot[i] + " " + o.Substring(k + 2);
            }
            var sb = new StringBuilder(s.Substring(0, order[0].Value));
            var newOffs = new Dictionary<int, int>();
            foreach (var kv in order) { newOffs[kv.Key] = sb.Length; sb.Append(body[kv.Key]); }
            int max = offs.Keys.Max(), newXref = sb.Length;
            sb.Append("xref\n0 " + (max + 1) + "\n0000000000 65535 f\r\n");
            for (int n = 1; n <= max; n++) sb.Append(newOffs.TryGetValue(n, out var o2) ? o2.ToString("D10") + " 00000 n\r\n" : "0000000000 65535 f\r\n");
            sb.Append("trailer\n" + trailer + "\nstartxref\n" + newXref + "\n%%EOF\n");
            return latin.GetBytes(sb.ToString());
        }

        // ---- text ----
        public string Text { get { using (var doc = Open()) return string.Join(Environment.NewLine, doc.GetPages().Select(p => PageText(p, null, true))); } }
        public string GetPageText(int pageNumber) => GetPageText(pageNumber, new PdfTextExtractionOptions());
        public string GetPageText(int pageNumber, PdfTextExtractionOptions options)
        {
            using (var doc = Open()) return pageNumber < 1 || pageNumber > doc.NumberOfPages ? "" : PageText(doc.GetPage(pageNumber), null, options?.ClipToCropBox ?? true);
        }
        public string GetText(PdfTextExtractionOptions options)
        {
            using (var doc = Open()) return string.Join(Environment.NewLine, doc.GetPages().Select(p => PageText(p, null, options?.ClipToCropBox ?? true)));
        }
        public string GetText(PdfDocumentArea area) => GetText(area, new PdfTextExtractionOptions());
        public string GetText(PdfDocumentArea area, PdfTextExtractionOptions options)
        {
            using (var doc = Open()) return area.PageNumber < 1 || area.PageNumber > doc.NumberOfPages ? "" : PageText(doc.GetPage(area.PageNumber), area.Area, options?.ClipToCropBox ?? true);
        }
        /// <summary>The text from one position to another, in reading order (lines top to bottom, letters left to right).</summary>
        public string GetText(PdfDocumentPosition start, PdfDocumentPosition end, PdfTextExtractionOptions options)
        {
            var sb = new StringBuilder();
            using (var doc = Open())
                for (int n = Math.Max(1, start.PageNumber); n <= Math.Min(doc.NumberOfPages, end.PageNumber); n++)
                {
                    var lines = Lines(doc.GetPage(n), null, options?.ClipToCropBox ?? true);
                    foreach (var line in lines)
                    {
                        var words = line.Where(w =>
                            !(n == start.PageNumber && (w.BoundingBox.Bottom > start.Point.Y || (Math.Abs(w.BoundingBox.Bottom - start.Point.Y) < 2 && w.BoundingBox.Right < start.Point.X))) &&
                            !(n == end.PageNumber && (w.BoundingBox.Top < end.Point.Y || (Math.Abs(w.BoundingBox.Bottom - end.Point.Y) < 2 && w.BoundingBox.Left > end.Point.X)))).ToList();
                        if (words.Count == 0) continue;
                        if (sb.Length > 0) sb.Append(Environment.NewLine);
                        sb.Append(string.Join(" ", words.Select(w => w.Text)));
                    }
                }
            return sb.ToString();
        }

        static List<List<UglyToad.PdfPig.Content.Word>> Lines(UglyToad.PdfPig.Content.Page page, PdfRectangle area, bool clip)
        {
            var crop = page.CropBox.Bounds;
            var words = page.GetWords().Where(w =>
            {
                var c = w.BoundingBox.Centroid;
                // On rotated pages this stub skips the crop box clip even when ClipToCropBox is
                // set, whereas DevExpress applies that option to every page.
                if (clip && page.Rotation.Value == 0 && !(c.X >= crop.Left && c.X <= crop.Right && c.Y >= crop.Bottom && c.Y <= crop.Top)) return false;
                return area == null || area.Contains(c.X, c.Y);
            }).OrderByDescending(w => w.BoundingBox.Bottom).ToList();
            var lines = new List<List<UglyToad.PdfPig.Content.Word>>();
            foreach (var w in words)
            {
                var line = lines.LastOrDefault();
                double h = Math.Max(1, w.BoundingBox.Height);
                if (line != null && Math.Abs(line[0].BoundingBox.Bottom - w.BoundingBox.Bottom) <= h * 0.5) line.Add(w);
                else lines.Add(new List<UglyToad.PdfPig.Content.Word> { w });
            }
            foreach (var l in lines) l.Sort((a, b) => a.BoundingBox.Left.CompareTo(b.BoundingBox.Left));
            return lines;
        }
        static string PageText(UglyToad.PdfPig.Content.Page page, PdfRectangle area, bool clip)
            => string.Join(Environment.NewLine, Lines(page, area, clip).Select(l => string.Join(" ", l.Select(w => w.Text))));

        // ---- images ----
        /// <summary>The images of the page whose bounds meet the area, as bitmaps.</summary>
        public IList<Bitmap> GetImages(PdfDocumentArea area)
        {
            var list = new List<Bitmap>();
            using (var doc = Open())
            {
                if (area.PageNumber < 1 || area.PageNumber > doc.NumberOfPages) return list;
                foreach (var img in doc.GetPage(area.PageNumber).GetImages())
                {
                    var b = img.Bounds;
                    if (b.Right < area.Area.Left || b.Left > area.Area.Right || b.Top < area.Area.Bottom || b.Bottom > area.Area.Top) continue;
                    byte[] data = img.TryGetPng(out var png) ? png : img.RawBytes.ToArray();
                    // Images that PdfPig cannot turn into PNG and GDI+ cannot read are dropped
                    // here, so this stub can return fewer bitmaps than DevExpress, which decodes
                    // the page's images itself.
                    try { list.Add(new Bitmap(new MemoryStream(data))); } catch (ArgumentException) { }
                }
            }
            return list;
        }

        // ---- pages ----
        void Rebuild(Action<PdfDocumentBuilder, UglyToad.PdfPig.PdfDocument> fill)
        {
            var b = new PdfDocumentBuilder();
            if (bytes != null) using (var doc = Open()) fill(b, doc);
            else fill(b, null);
            Load(b.Build());
        }
        public void AddNewPage(PdfRectangle mediaBox) => Rebuild((b, d) => { if (d != null) for (int i = 1; i <= d.NumberOfPages; i++) b.AddPage(d, i); b.AddPage(mediaBox.Width, mediaBox.Height); });
        /// <summary>Inserts a blank page so that it becomes page number pageNumber.</summary>
        public void InsertNewPage(int pageNumber, PdfRectangle mediaBox) => Rebuild((b, d) =>
        {
            int n = d?.NumberOfPages ?? 0;
            for (int i = 1; i <= n + 1; i++)
            {
                if (i == pageNumber) b.AddPage(mediaBox.Width, mediaBox.Height);
                if (i <= n) b.AddPage(d, i);
            }
            if (pageNumber > n + 1) b.AddPage(mediaBox.Width, mediaBox.Height);
        });
        public void DeletePage(int pageNumber) => Rebuild((b, d) => { for (int i = 1; i <= d.NumberOfPages; i++) if (i != pageNumber) b.AddPage(d, i); });
        public void AppendDocument(string path)
        {
            if (bytes == null) { LoadDocument(path); return; }
            var other = File.ReadAllBytes(path);
            Load(PdfMerger.Merge(new[] { bytes, other }));
        }
    }
}

namespace DevExpress.XtraPdfViewer
{
    public enum PdfZoomMode { Custom, ActualSize, FitToWidth, FitToVisible, PageLevel }

    /// <summary>Shows the text of the current page of a PDF (drawing pages is not done here).</summary>
    public partial class PdfViewer : UserControl
    {
        readonly TextBox text = new TextBox { Multiline = true, ReadOnly = true, ScrollBars = ScrollBars.Both, Dock = DockStyle.Fill, WordWrap = false };
        Pdf.PdfDocumentProcessor doc; int page = 1;
        public PdfViewer() { Controls.Add(text); }
        /// <summary>
        /// ZoomMode is only stored in this stub and changes nothing shown, whereas in DevExpress it
        /// sets how the page is zoomed.
        /// </summary>
        public PdfZoomMode ZoomMode { get; set; }
        public int PageCount => doc?.Document?.Pages.Count ?? 0;
        public string DocumentFilePath { get; private set; }
        public int CurrentPageNumber { get => page; set { page = Math.Max(1, Math.Min(PageCount, value)); Show(); } }
        public event EventHandler DocumentChanged;
        public void LoadDocument(string path)
        {
            doc = new Pdf.PdfDocumentProcessor(); doc.LoadDocument(path); DocumentFilePath = path; page = 1; Show();
            DocumentChanged?.Invoke(this, EventArgs.Empty);
        }
        public void LoadDocument(Stream stream) { doc = new Pdf.PdfDocumentProcessor(); doc.LoadDocument(stream); page = 1; Show(); DocumentChanged?.Invoke(this, EventArgs.Empty); }
        public void CloseDocument() { doc?.CloseDocument(); doc = null; text.Text = ""; }
        new void Show() { text.Text = doc == null || PageCount == 0 ? "" : doc.GetPageText(page).Replace("\n", Environment.NewLine).Replace("\r\r", "\r"); }
        /// <summary>
        /// Print does nothing in this stub, whereas the DevExpress viewer prints the loaded
        /// document.
        /// </summary>
        public void Print() { }
    }
}
