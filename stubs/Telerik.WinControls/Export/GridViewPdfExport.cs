// Stands in for Telerik UI for WinForms: the grid's PDF export, drawn with PDFsharp as a table of the
// grid's shown rows (header on each page, summary rows at the end), and Telerik's zip helper, handed on
// to System.IO.Compression.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using PdfSharp.Drawing;
using PdfSharp.Fonts;
using PdfSharp.Pdf;
using Telerik.WinControls.UI;
using Telerik.WinControls.UI.Export;

namespace Telerik.WinControls.Export
{
    public interface IPdfExportRenderer { }

    public class PdfExportRenderer : IPdfExportRenderer { }

    public class GridViewPdfExport
    {
        private readonly RadGridView grid;

        static GridViewPdfExport()
        {
            // Off Windows PDFsharp finds no system fonts by itself: it then takes the fonts it ships.
            if (GlobalFontSettings.FallbackFontResolver == null)
                GlobalFontSettings.FallbackFontResolver = new PdfSharp.Snippets.Font.FailsafeFontResolver();
        }

        public GridViewPdfExport(RadGridView grid) { this.grid = grid; }

        public string FileExtension { get; set; } = "pdf";
        public HiddenOption HiddenColumnOption { get; set; } = HiddenOption.ExportAlways;
        public bool FitToPageWidth { get; set; }
        /// <summary>
        /// Not read by this stub, which draws every cell as black text on white with grey borders,
        /// unlike Telerik, which carries the grid's colours and fonts into the PDF when this is
        /// true.
        /// </summary>
        public bool ExportVisualSettings { get; set; }
        /// <summary>
        /// Neither this nor FooterText is read by this stub, which draws HeaderText whenever it is
        /// set and never draws a footer, unlike Telerik, where ShowHeaderAndFooter decides whether
        /// header and footer appear.
        /// </summary>
        public bool ShowHeaderAndFooter { get; set; }
        public string HeaderText { get; set; }
        public string FooterText { get; set; }
        public double Scale { get; set; } = 1.0;

        /// <summary>Writes the PDF; a file name without an extension gets FileExtension.</summary>
        public void RunExport(string fileName, IPdfExportRenderer renderer)
        {
            if (string.IsNullOrEmpty(Path.GetExtension(fileName)) && !string.IsNullOrEmpty(FileExtension))
                fileName += FileExtension.StartsWith(".") ? FileExtension : "." + FileExtension;
            var template = grid.MasterTemplate;
            var columns = template.Columns.OfType<GridViewDataColumn>()
                .Where(c => !(c is GridViewCommandColumn) && (c.IsVisible || HiddenColumnOption != HiddenOption.DoNotExport)).ToList();
            var rows = template.ChildRows.Select(r => columns.Select(c => c.FormatValue(r.GetValue(c))).ToArray()).ToList();
            foreach (var summary in template.SummaryRowsBottom)
                rows.Add(columns.Select(c =>
                {
                    var item = summary.FirstOrDefault(s => string.Equals(s.Name, c.Name, StringComparison.OrdinalIgnoreCase));
                    return item == null ? string.Empty : grid.SummaryTextForExport(item, template);
                }).ToArray());

            using (var document = new PdfDocument())
            {
                // Uncompressed: under Mono the streams PDFsharp deflates come out cut short.
                document.Options.NoCompression = true;
                document.Options.CompressContentStreams = false;
                var font = new XFont("Arial", 8);
                var bold = new XFont("Arial", 8, XFontStyleEx.Bold);
                const double margin = 36, rowHeight = 16;
                double total = Math.Max(1, columns.Sum(c => (double)c.Width));
                PdfPage page = null;
                XGraphics g = null;
                double y = 0, scale = 1;
                double[] widths = null;

                void Row(string[] texts, XFont f, bool header)
                {
                    double x = margin;
                    for (int i = 0; i < texts.Length; i++)
                    {
                        var rect = new XRect(x, y, widths[i], rowHeight);
                        if (header) g.DrawRectangle(XBrushes.Gainsboro, rect);
                        g.DrawRectangle(XPens.Gray, rect);
                        var text = Fit(g, texts[i] ?? string.Empty, f, widths[i] - 4);
                        var format = columns[i].TextAlignment.ToString().EndsWith("Right") && !header ? XStringFormats.CenterRight : XStringFormats.CenterLeft;
                        g.DrawString(text, f, XBrushes.Black, new XRect(rect.X + 2, rect.Y, rect.Width - 4, rect.Height), format);
                        x += widths[i];
                    }
                    y += rowHeight;
                }

                void NewPage()
                {
                    g?.Dispose();
                    page = document.AddPage();
                    if (total > page.Width.Point - 2 * margin && !FitToPageWidth) page.Orientation = PdfSharp.PageOrientation.Landscape;
                    g = XGraphics.FromPdfPage(page);
                    double usable = page.Width.Point - 2 * margin;
                    scale = FitToPageWidth || total > usable ? usable / total : Scale;
                    widths = columns.Select(c => c.Width * scale).ToArray();
                    y = margin;
                    if (!string.IsNullOrEmpty(HeaderText)) { g.DrawString(HeaderText, bold, XBrushes.Black, new XPoint(margin, y - 8)); }
                    Row(columns.Select(c => c.HeaderText).ToArray(), bold, true);
                }

                NewPage();
                foreach (var texts in rows)
                {
                    if (y + rowHeight > page.Height.Point - margin) NewPage();
                    Row(texts, font, false);
                }
                g.Dispose();
                var dir = Path.GetDirectoryName(Path.GetFullPath(fileName));
                if (!string.IsNullOrEmpty(dir)) Directory.CreateDirectory(dir);
                document.Save(fileName);
            }
        }

        private static string Fit(XGraphics g, string text, XFont font, double width)
        {
            if (width <= 0 || g.MeasureString(text, font).Width <= width) return text;
            while (text.Length > 1 && g.MeasureString(text + "…", font).Width > width) text = text.Substring(0, text.Length - 1);
            return text + "…";
        }
    }
}

namespace Telerik.WinControls.Zip.Extensions
{
    public static class ZipFile
    {
        /// <summary>Zips a folder's files into a new archive.</summary>
        public static void CreateFromDirectory(string sourceDirectoryName, string destinationArchiveFileName) =>
            System.IO.Compression.ZipFile.CreateFromDirectory(sourceDirectoryName, destinationArchiveFileName);
    }
}
