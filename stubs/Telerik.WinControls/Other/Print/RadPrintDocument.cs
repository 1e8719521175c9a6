// Stands in for Telerik UI for WinForms: printing. RadPrintDocument is a real PrintDocument
// (System.Drawing.Printing) that draws the header and footer texts on every page and lets its
// AssociatedObject (a control that implements IPrintable) and PrintPage handlers draw the page
// between them: the MarginBounds they are handed is the part of the page inside the margins, below
// the header and above the footer. In the header and footer texts, [Page #], [Total Pages],
// [Date Printed] and [Time Printed] are filled in per page; without an AssociatedObject, the total
// is found by letting the PrintPage handlers draw every page once on a scratch bitmap first.
// RadPrintPreviewDialog is the WinForms print preview dialog.
using System;
using System.Drawing;
using System.Drawing.Printing;
using System.Windows.Forms;

namespace Telerik.WinControls.UI
{
    /// <summary>What a control does to be printed by a RadPrintDocument.</summary>
    public interface IPrintable
    {
        /// <summary>Gets ready and returns the number of pages.</summary>
        int BeginPrint(RadPrintDocument sender, PrintEventArgs args);

        /// <summary>Draws page pageNumber (from 1) in args.MarginBounds; True while more pages follow.</summary>
        bool PrintPage(int pageNumber, RadPrintDocument sender, PrintPageEventArgs args);

        void EndPrint(RadPrintDocument sender, PrintEventArgs args);
    }

    public class RadPrintDocument : PrintDocument
    {
        private int pageNumber, totalPages;
        private DateTime printed;

        public IPrintable AssociatedObject { get; set; }

        public Margins Margins
        {
            get => DefaultPageSettings.Margins;
            set => DefaultPageSettings.Margins = value;
        }

        public int HeaderHeight { get; set; } = 50;
        public int FooterHeight { get; set; } = 50;
        public Font HeaderFont { get; set; } = new Font("Segoe UI", 10f);
        public Font FooterFont { get; set; } = new Font("Segoe UI", 10f);
        public string LeftHeader { get; set; }
        public string MiddleHeader { get; set; }
        public string RightHeader { get; set; }
        public string LeftFooter { get; set; }
        public string MiddleFooter { get; set; }
        public string RightFooter { get; set; }

        protected override void OnBeginPrint(PrintEventArgs e)
        {
            base.OnBeginPrint(e);
            pageNumber = 0;
            printed = DateTime.Now;
            totalPages = AssociatedObject?.BeginPrint(this, e) ?? CountPages();
        }

        private int CountPages()
        {
            var texts = string.Concat(LeftHeader, MiddleHeader, RightHeader, LeftFooter, MiddleFooter, RightFooter);
            if (!texts.Contains("[Total Pages]")) return 1;
            var settings = DefaultPageSettings;
            var m = settings.Margins;
            var bounds = settings.Bounds;
            var margins = Rectangle.FromLTRB(bounds.Left + m.Left, bounds.Top + m.Top, bounds.Right - m.Right, bounds.Bottom - m.Bottom);
            using (var scratch = new Bitmap(1, 1))
            {
                scratch.SetResolution(100, 100);
                using (var g = Graphics.FromImage(scratch))
                {
                    int count = 0;
                    PrintPageEventArgs page;
                    do
                    {
                        page = new PrintPageEventArgs(g, Content(margins), bounds, settings);
                        base.OnPrintPage(page);
                        count++;
                    } while (page.HasMorePages && !page.Cancel && count < 10000);
                    return count;
                }
            }
        }

        private Rectangle Content(Rectangle m) =>
            Rectangle.FromLTRB(m.Left, m.Top + HeaderHeight, m.Right, Math.Max(m.Top + HeaderHeight, m.Bottom - FooterHeight));

        protected override void OnPrintPage(PrintPageEventArgs e)
        {
            pageNumber++;
            var m = e.MarginBounds;
            DrawBand(e.Graphics, HeaderFont, new Rectangle(m.Left, m.Top, m.Width, HeaderHeight), LeftHeader, MiddleHeader, RightHeader);
            DrawBand(e.Graphics, FooterFont, new Rectangle(m.Left, m.Bottom - FooterHeight, m.Width, FooterHeight), LeftFooter, MiddleFooter, RightFooter);
            var page = new PrintPageEventArgs(e.Graphics, Content(m), e.PageBounds, e.PageSettings);
            base.OnPrintPage(page);
            bool more = AssociatedObject != null && AssociatedObject.PrintPage(pageNumber, this, page);
            e.HasMorePages = more || page.HasMorePages;
            e.Cancel = page.Cancel;
        }

        protected override void OnEndPrint(PrintEventArgs e)
        {
            AssociatedObject?.EndPrint(this, e);
            base.OnEndPrint(e);
        }

        private void DrawBand(Graphics g, Font font, Rectangle band, string left, string middle, string right)
        {
            var texts = new[] { left, middle, right };
            var aligns = new[] { StringAlignment.Near, StringAlignment.Center, StringAlignment.Far };
            for (int i = 0; i < 3; i++)
            {
                if (string.IsNullOrEmpty(texts[i])) continue;
                using (var format = new StringFormat { Alignment = aligns[i], LineAlignment = StringAlignment.Center })
                    g.DrawString(Fill(texts[i]), font ?? SystemFonts.DefaultFont, Brushes.Black, band, format);
            }
        }

        private string Fill(string text)
        {
            return text.Replace("[Page #]", pageNumber.ToString())
                .Replace("[Total Pages]", totalPages.ToString())
                .Replace("[Date Printed]", printed.ToShortDateString())
                .Replace("[Time Printed]", printed.ToShortTimeString());
        }
    }

    public class RadPrintPreviewDialog : PrintPreviewDialog
    {
        public RadPrintPreviewDialog(RadPrintDocument document) { Document = document; }
    }
}
