// Part of the stand-in for TX Text Control: a plain page layout of the document (lines wrapped
// at word ends with PDFsharp's font metrics, alignment, indents, tab stops, tables with cell
// widths, text distances and borders, images, page breaks), written as PDF with PDFsharp and
// printed through a PrintDocument. It gives page counts and the page of a text position. Pages
// of a loaded PDF are copied into a saved PDF as they are; they are not printed. A PDF/A save
// is PDFsharp's PDF/A. Fonts come from the machine's TrueType files when none is found otherwise.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Printing;
using System.IO;
using System.Linq;
using PdfSharp.Drawing;
using PdfSharp.Fonts;
using PdfSharp.Pdf;
using PdfSharp.Pdf.IO;

namespace TXTextControl
{
    internal sealed class Layout
    {
        public sealed class Op
        {
            public int Kind; // 0 text, 1 fill, 2 line, 3 image
            public double X, Y, W, H;
            public string S;
            public CharFmt F;
            public Image Img;
            public Color Color;
        }

        public sealed class PageOut
        {
            public readonly List<Op> Ops = new List<Op>();
            public PdfPart Pdf;
            public int PdfIndex;
        }

        public sealed class LineRec
        {
            public int Page, First;
            public double X, Y, H;
        }

        private sealed class Item
        {
            public double X, W, H;
            public string S;
            public CharFmt F;
            public Image Img;
        }

        private sealed class LineBuild
        {
            public readonly List<Item> Items = new List<Item>();
            public double H, Indent, Avail;
            public int First;
        }

        public readonly List<PageOut> Pages = new List<PageOut>();
        public readonly List<LineRec> Lines = new List<LineRec>();
        public readonly double PageW, PageH;
        private readonly double _ml, _mt, _mr, _mb;
        private readonly Doc _d;
        private PageOut _page;
        private double _y;

        private static readonly XGraphics Measure;
        private static readonly Dictionary<string, XFont> Fonts = new Dictionary<string, XFont>();

        static Layout()
        {
            if (GlobalFontSettings.FallbackFontResolver == null) GlobalFontSettings.FallbackFontResolver = new FileFontResolver();
            Measure = XGraphics.CreateMeasureContext(new XSize(4000, 4000), XGraphicsUnit.Point, XPageDirection.Downwards);
        }

        public static Layout Of(Doc d)
        {
            if (d.LayoutCache is Layout l && d.LayoutVersion == d.Version) return l;
            var n = new Layout(d);
            d.LayoutCache = n;
            d.LayoutVersion = d.Version;
            return n;
        }

        private Layout(Doc d)
        {
            _d = d;
            PageW = d.PageWidth * 0.72; PageH = d.PageHeight * 0.72;
            _ml = d.MarginLeft * 0.72; _mt = d.MarginTop * 0.72; _mr = d.MarginRight * 0.72; _mb = d.MarginBottom * 0.72;
            NewPage();
            Blocks(0, d.Length);
            if (Pages.Count > 1 && PageEmpty) Pages.RemoveAt(Pages.Count - 1);
        }

        public LineRec LineOf(int index) =>
            Lines.LastOrDefault(l => l.First <= index) ?? new LineRec { Page = 1, X = _ml, Y = _mt };

        internal static XFont Font(CharFmt f, bool decorations = true)
        {
            var style = (f.Bold ? XFontStyleEx.Bold : 0) | (f.Italic ? XFontStyleEx.Italic : 0)
                | (decorations && f.Underline ? XFontStyleEx.Underline : 0) | (decorations && f.Strike ? XFontStyleEx.Strikeout : 0);
            double size = Math.Max(1, f.Size / 20.0);
            string key = f.Font + "|" + size + "|" + (int)style;
            lock (Fonts)
            {
                if (!Fonts.TryGetValue(key, out XFont font)) Fonts[key] = font = new XFont(f.Font, size, style);
                return font;
            }
        }

        private static double Width(string s, CharFmt f)
        {
            lock (Fonts) return Measure.MeasureString(s, Font(f, false)).Width;
        }

        private void NewPage()
        {
            _page = new PageOut();
            Pages.Add(_page);
            _y = _mt;
        }

        private bool PageEmpty => _page.Pdf == null && _page.Ops.Count == 0 && _y <= _mt;

        private void Blocks(int from, int to)
        {
            int i = from;
            while (i < to)
            {
                Ch c = _d.Chars[i];
                if (c.Cell != null) { i = Table(c.Cell.Table); continue; }
                if (c.Obj is PdfPart pdf) { PdfPages(pdf); i++; continue; }
                int e = i;
                while (e < to && !_d.Chars[e].Break && !(_d.Chars[e].Obj is PdfPart) && _d.Chars[e].Cell == null) e++;
                ParaFmt p = e < _d.Length && _d.Chars[e].Break ? _d.Chars[e].P : _d.ParaFormat(e);
                foreach (LineBuild line in Wrap(i, e, p, PageW - _ml - _mr))
                {
                    if (_y + line.H > PageH - _mb && _y > _mt) NewPage();
                    Place(line, _ml, _y);
                    _y += line.H;
                }
                if (e < to && _d.Chars[e].C == '\f') NewPage();
                i = e < to && _d.Chars[e].Break ? e + 1 : e;
            }
        }

        private void PdfPages(PdfPart part)
        {
            int count;
            using (var src = PdfReader.Open(new MemoryStream(part.Data), PdfDocumentOpenMode.Import)) count = src.PageCount;
            for (int k = 0; k < count; k++)
            {
                if (!PageEmpty) NewPage();
                _page.Pdf = part;
                _page.PdfIndex = k;
                Lines.Add(new LineRec { Page = Pages.Count, First = _d.Chars.FindIndex(c => c.Obj == part), X = _ml, Y = _mt });
            }
            NewPage();
        }

        private int Table(Table t)
        {
            int last = 0;
            foreach (var row in t.Grid)
            {
                var cells = new List<KeyValuePair<TableCell, List<LineBuild>>>();
                double rowH = 0;
                foreach (TableCell cell in row)
                {
                    int end = _d.Chars.IndexOf(cell.End), start = end;
                    while (start > 0 && _d.Chars[start - 1].Cell == cell) start--;
                    last = Math.Max(last, end);
                    TableCellFormat f = cell.Fmt;
                    double w = cell.Width / 20.0 - (f.LeftTextDistance + f.RightTextDistance) / 20.0;
                    var lines = new List<LineBuild>();
                    for (int i = start; i <= end;)
                    {
                        int e = i;
                        while (e < end && !_d.Chars[e].Break) e++;
                        lines.AddRange(Wrap(i, e, _d.Chars[e].P, Math.Max(w, 1)));
                        i = e + 1;
                    }
                    rowH = Math.Max(rowH, lines.Sum(l => l.H) + (f.TopTextDistance + f.BottomTextDistance) / 20.0);
                    cells.Add(new KeyValuePair<TableCell, List<LineBuild>>(cell, lines));
                }
                if (_y + rowH > PageH - _mb && _y > _mt) NewPage();
                double x = _ml;
                foreach (var pair in cells)
                {
                    TableCellFormat f = pair.Key.Fmt;
                    double cw = pair.Key.Width / 20.0, y = _y + f.TopTextDistance / 20.0;
                    foreach (LineBuild line in pair.Value) { Place(line, x + f.LeftTextDistance / 20.0, y); y += line.H; }
                    if (f.TopBorderWidth > 0) Border(x, _y, x + cw, _y, f.TopBorderWidth, f.TopBorderColor);
                    // Only the top and right cell borders are drawn, and the right one always in
                    // black; TX Text Control draws all four borders of a cell with the widths and
                    // colors its TableCellFormat sets.
                    if (f.RightBorderWidth > 0) Border(x + cw, _y, x + cw, _y + rowH, f.RightBorderWidth, Color.Black);
                    x += cw;
                }
                _y += rowH;
            }
            return last + 1;
        }

        private void Border(double x1, double y1, double x2, double y2, int twips, Color c) =>
            _page.Ops.Add(new Op { Kind = 2, X = x1, Y = y1, W = x2, H = y2, Color = c, S = (twips / 20.0).ToString(System.Globalization.CultureInfo.InvariantCulture) });

        /// <summary>Breaks the characters of [from, to) into lines of at most width points.</summary>
        private List<LineBuild> Wrap(int from, int to, ParaFmt p, double width)
        {
            var lines = new List<LineBuild>();
            LineBuild line = null;
            double x = 0;
            CharFmt endFmt = to < _d.Length ? _d.Chars[to].F : from < to ? _d.Chars[to - 1].F : _d.FormatAt(from);

            void NewLine(int first)
            {
                line = new LineBuild { First = first, Indent = (lines.Count == 0 ? p.Left : p.Left + p.Hanging) / 20.0 };
                line.Avail = width - line.Indent - p.Right / 20.0;
                line.H = endFmt.Size / 20.0 * 1.2;
                lines.Add(line);
                x = 0;
            }

            NewLine(from);
            if (p.Bullet) { Add(new Item { S = "\u2022", F = endFmt, W = Width("\u2022 ", endFmt) }); x = Math.Max(x, 18); }
            void Add(Item it)
            {
                it.X = x;
                line.Items.Add(it);
                x += it.W;
                line.H = Math.Max(line.H, it.H > 0 ? it.H : it.F.Size / 20.0 * 1.2);
            }

            int i = from;
            while (i < to)
            {
                Ch c = _d.Chars[i];
                if (c.C == '\v') { NewLine(i + 1); i++; continue; }
                if (c.C == '\t')
                {
                    double abs = line.Indent + x;
                    var stops = p.Tabs.Select(t => t / 20.0).Concat(p.Hanging > 0 ? new[] { (p.Left + p.Hanging) / 20.0 } : new double[0]).Where(s => s > abs + 0.01).ToList();
                    double stop = stops.Count > 0 ? stops.Min() : (Math.Floor(abs / 36) + 1) * 36;
                    x = stop - line.Indent;
                    i++;
                    continue;
                }
                if (c.Obj is Image img)
                {
                    double w = img.Size.Width * img.HorizontalScaling / 100 / 20.0, h = img.Size.Height * img.VerticalScaling / 100 / 20.0;
                    if (x + w > line.Avail && line.Items.Count > 0) NewLine(i);
                    Add(new Item { Img = img, F = c.F, W = w, H = h });
                    i++;
                    continue;
                }
                if (c.Obj != null) { i++; continue; }
                bool space = c.C == ' ';
                int e = i;
                while (e < to && _d.Chars[e].F == c.F && (_d.Chars[e].C == ' ') == space && _d.Chars[e].C != '\t' && _d.Chars[e].C != '\v' && _d.Chars[e].Obj == null) e++;
                string s = new string(_d.Chars.Skip(i).Take(e - i).Select(ch => ch.C).ToArray());
                double wd = Width(s, c.F);
                if (!space && x + wd > line.Avail && line.Items.Count > 0) NewLine(i);
                Add(new Item { S = s, F = c.F, W = wd });
                i = e;
            }
            foreach (LineBuild l in lines)
            {
                var text = l.Items.Where(it => it.Img != null || it.S.Trim().Length > 0).ToList();
                double used = text.Count == 0 ? 0 : text.Max(it => it.X + it.W);
                // Justify gets no shift and no extra space between words, so justified lines come
                // out left-aligned; TX Text Control stretches each line of a justified paragraph
                // except the last to the full width.
                double shift = p.Align == HorizontalAlignment.Right ? l.Avail - used : p.Align == HorizontalAlignment.Center ? (l.Avail - used) / 2 : 0;
                foreach (Item it in l.Items) it.X += l.Indent + Math.Max(0, shift);
            }
            return lines;
        }

        private void Place(LineBuild line, double x0, double y)
        {
            Lines.Add(new LineRec { Page = Pages.Count, First = line.First, X = x0 + line.Indent, Y = y, H = line.H });
            foreach (Item it in line.Items)
            {
                double h = it.H > 0 ? it.H : it.F.Size / 20.0 * 1.2;
                double top = y + line.H - h;
                if (it.Img != null) { _page.Ops.Add(new Op { Kind = 3, X = x0 + it.X, Y = top, W = it.W, H = it.H, Img = it.Img }); continue; }
                if (!it.F.Back.IsEmpty) _page.Ops.Add(new Op { Kind = 1, X = x0 + it.X, Y = top, W = it.W, H = h, Color = it.F.Back });
                _page.Ops.Add(new Op { Kind = 0, X = x0 + it.X, Y = top, W = it.W, H = h, S = it.S, F = it.F });
            }
        }
    }

    internal static class PdfFormat
    {
        public static byte[] Write(Doc d, bool pdfA)
        {
            Layout lay = Layout.Of(d);
            var pdf = new PdfDocument();
            var imported = new Dictionary<PdfPart, PdfDocument>();
            try
            {
                foreach (Layout.PageOut page in lay.Pages)
                {
                    if (page.Pdf != null)
                    {
                        if (!imported.TryGetValue(page.Pdf, out PdfDocument src))
                            imported[page.Pdf] = src = PdfReader.Open(new MemoryStream(page.Pdf.Data), PdfDocumentOpenMode.Import);
                        pdf.AddPage(src.Pages[page.PdfIndex]);
                        continue;
                    }
                    PdfPage pg = pdf.AddPage();
                    pg.Width = XUnit.FromPoint(lay.PageW);
                    pg.Height = XUnit.FromPoint(lay.PageH);
                    using (XGraphics g = XGraphics.FromPdfPage(pg)) Draw(page, g);
                }
                if (pdfA) pdf.SetPdfA();
                var ms = new MemoryStream();
                pdf.Save(ms, false);
                return ms.ToArray();
            }
            finally
            {
                foreach (PdfDocument src in imported.Values) src.Dispose();
            }
        }

        private static XColor X(Color c) => XColor.FromArgb(c.A, c.R, c.G, c.B);

        private static void Draw(Layout.PageOut page, XGraphics g)
        {
            foreach (Layout.Op op in page.Ops)
            {
                switch (op.Kind)
                {
                    case 0:
                        var brush = new XSolidBrush(X(op.F.Fore.IsEmpty ? Color.Black : op.F.Fore));
                        g.DrawString(op.S, Layout.Font(op.F), brush, new XPoint(op.X, op.Y), XStringFormats.TopLeft);
                        break;
                    case 1: g.DrawRectangle(new XSolidBrush(X(op.Color)), op.X, op.Y, op.W, op.H); break;
                    case 2: g.DrawLine(new XPen(X(op.Color), double.Parse(op.S, System.Globalization.CultureInfo.InvariantCulture)), op.X, op.Y, op.W, op.H); break;
                    case 3:
                        using (XImage img = XImage.FromStream(new MemoryStream(op.Img.Data))) g.DrawImage(img, op.X, op.Y, op.W, op.H);
                        break;
                }
            }
        }

        /// <summary>Prints the laid-out pages (the range the printer settings name) through the document's PrintPage.</summary>
        public static void Print(Doc d, PrintDocument document)
        {
            Layout lay = Layout.Of(d);
            PrinterSettings ps = document.PrinterSettings;
            int page = ps.PrintRange == PrintRange.SomePages ? Math.Max(1, ps.FromPage) - 1 : 0;
            int last = ps.PrintRange == PrintRange.SomePages ? Math.Min(lay.Pages.Count, ps.ToPage) : lay.Pages.Count;
            PrintPageEventHandler handler = (s, e) =>
            {
                e.Graphics.PageUnit = GraphicsUnit.Point;
                foreach (Layout.Op op in lay.Pages[page].Ops) Draw(op, e.Graphics);
                page++;
                e.HasMorePages = page < last;
            };
            document.PrintPage += handler;
            try { document.Print(); }
            finally { document.PrintPage -= handler; }
        }

        private static void Draw(Layout.Op op, Graphics g)
        {
            switch (op.Kind)
            {
                case 0:
                    var style = (op.F.Bold ? FontStyle.Bold : 0) | (op.F.Italic ? FontStyle.Italic : 0) | (op.F.Underline ? FontStyle.Underline : 0) | (op.F.Strike ? FontStyle.Strikeout : 0);
                    using (var font = new Font(op.F.Font, (float)(op.F.Size / 20.0), style, GraphicsUnit.Point))
                    using (var brush = new SolidBrush(op.F.Fore.IsEmpty ? Color.Black : op.F.Fore))
                        g.DrawString(op.S, font, brush, (float)op.X, (float)op.Y, StringFormat.GenericTypographic);
                    break;
                case 1: using (var b = new SolidBrush(op.Color)) g.FillRectangle(b, (float)op.X, (float)op.Y, (float)op.W, (float)op.H); break;
                case 2: using (var pen = new Pen(op.Color, float.Parse(op.S, System.Globalization.CultureInfo.InvariantCulture))) g.DrawLine(pen, (float)op.X, (float)op.Y, (float)op.W, (float)op.H); break;
                case 3: using (var img = System.Drawing.Image.FromStream(new MemoryStream(op.Img.Data))) g.DrawImage(img, (float)op.X, (float)op.Y, (float)op.W, (float)op.H); break;
            }
        }
    }

    /// <summary>Finds a font's TrueType file on this machine: the family's own file, else a common sans face.</summary>
    internal sealed class FileFontResolver : IFontResolver
    {
        private static readonly string[] Fallbacks = { "arial", "liberationsans", "dejavusans" };
        private readonly Lazy<string[]> _files = new Lazy<string[]>(() =>
            new[] { Environment.GetFolderPath(Environment.SpecialFolder.Fonts), "/usr/share/fonts", "/usr/local/share/fonts" }
                .Where(dir => dir.Length > 0 && Directory.Exists(dir))
                .SelectMany(dir => Directory.GetFiles(dir, "*.ttf", SearchOption.AllDirectories))
                .ToArray());

        public FontResolverInfo ResolveTypeface(string familyName, bool bold, bool italic)
        {
            string style = (bold ? "bold" : "") + (italic ? "italic" : ""), alt = (bold ? "bold" : "") + (italic ? "oblique" : "");
            string file = new[] { Key(familyName) }.Concat(Fallbacks).SelectMany(f => new[] { f + style, f + alt, f })
                .Select(Find).FirstOrDefault(f => f != null) ?? _files.Value.FirstOrDefault();
            if (file == null) return null;
            string k = Key(Path.GetFileNameWithoutExtension(file));
            return new FontResolverInfo(file, bold && !k.Contains("bold"), italic && !k.Contains("italic") && !k.Contains("oblique"));
        }

        public byte[] GetFont(string faceName) => File.ReadAllBytes(faceName);

        private string Find(string key) => _files.Value.FirstOrDefault(f => Key(Path.GetFileNameWithoutExtension(f)) == key);

        private static string Key(string name) =>
            new string(name.Where(char.IsLetterOrDigit).ToArray()).ToLowerInvariant().Replace("regular", "");
    }
}
