// Stand-in for Spire.PDF's WinForms viewer (Spire.PdfViewer.Forms) and its print settings
// (Spire.Pdf.Print). Drawing PDF pages is a renderer's work and is not rebuilt: the viewer loads
// the file through PDFsharp, knows its pages, the current page, zoom and rotation, shows
// "Page n of N", and prints through its PrintSettings without drawing the pages' content.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Printing;
using System.IO;
using System.Windows.Forms;
using PdfSharp.Pdf.IO;

namespace Spire.Pdf.Print
{
    public enum PdfSinglePageScalingMode { ActualSize }

    public class PdfPrintSettings
    {
        public string PrinterName { get; set; }
        public string DocumentName { get; set; }
        public bool Collate { get; set; }
        public int Copies { get; set; } = 1;
        public Duplex Duplex { get; set; } = Duplex.Default;
        public PaperSize PaperSize { get; set; }
        internal int FromPage { get; private set; }
        internal int ToPage { get; private set; }

        /// <summary>No page content is drawn, so there is nothing to scale.</summary>
        public void SelectSinglePageLayout(PdfSinglePageScalingMode mode, bool autoPortraitOrLandscape) { }

        /// <summary>Pages from..to, one-based; 0 stands for all pages.</summary>
        public void SelectPageRange(int fromPage, int toPage)
        {
            FromPage = fromPage;
            ToPage = toPage;
        }
    }
}

namespace Spire.PdfViewer.Forms
{
    using Spire.Pdf.Print;

    public enum ZoomMode { Default, FitPage, FitWidth }

    public enum PageLayoutMode { OneColumn }

    public class PdfDocumentViewer : Panel
    {
        private readonly List<SizeF> _pageSizes = new List<SizeF>();
        private int _currentPage;
        private float _zoomFactor = 1f;
        private ZoomMode _zoomMode = ZoomMode.Default;

        public event EventHandler PageNumberChanged;

        public PdfPrintSettings PrintSettings { get; } = new PdfPrintSettings();
        public bool FormFillEnabled { get; set; }
        public int MultiPagesThreshold { get; set; }
        public int Threshold { get; set; }
        public EventHandler OnRenderPageExceptionEvent { get; set; }
        public PageLayoutMode PageLayoutMode { get; set; }
        public PdfViewerMode.PdfViewerMode ViewerMode { get; set; }

        private int _rotation; // quarter turns, 0 to 3

        public int PageCount => _pageSizes.Count;

        public int CurrentPageNumber => _currentPage;

        public float ZoomFactor
        {
            get => _zoomFactor;
            set { _zoomFactor = value; _zoomMode = ZoomMode.Default; Invalidate(); }
        }

        /// <summary>Fit modes set the zoom from the current page's size and the control's size.</summary>
        public ZoomMode ZoomMode
        {
            get => _zoomMode;
            set
            {
                _zoomMode = value;
                if (value != ZoomMode.Default && _currentPage > 0 && ClientSize.Width > 0)
                {
                    SizeF page = _pageSizes[_currentPage - 1];
                    if (_rotation % 2 == 1) page = new SizeF(page.Height, page.Width);
                    // Page sizes are in points; the screen shows 96 pixels per inch.
                    float byWidth = ClientSize.Width / (page.Width * 96f / 72f);
                    float byHeight = ClientSize.Height / (page.Height * 96f / 72f);
                    _zoomFactor = value == ZoomMode.FitWidth ? byWidth : Math.Min(byWidth, byHeight);
                }
                Invalidate();
            }
        }

        public void LoadFromStream(Stream stream)
        {
            if (stream.CanSeek) stream.Position = 0;
            var bytes = new MemoryStream();
            stream.CopyTo(bytes);
            bytes.Position = 0;
            _pageSizes.Clear();
            using (var doc = PdfReader.Open(bytes, PdfDocumentOpenMode.Import))
                foreach (PdfSharp.Pdf.PdfPage page in doc.Pages)
                    _pageSizes.Add(new SizeF((float)page.Width.Point, (float)page.Height.Point));
            _rotation = 0;
            SetPage(_pageSizes.Count > 0 ? 1 : 0);
        }

        public void GoToPage(int pageNumber)
        {
            if (_pageSizes.Count > 0) SetPage(Math.Max(1, Math.Min(pageNumber, _pageSizes.Count)));
        }

        /// <summary>Sets the view's rotation to the given number of quarter turns.</summary>
        public void Rotate(int quarterTurns)
        {
            _rotation = ((quarterTurns % 4) + 4) % 4;
            Invalidate();
        }

        /// <summary>
        /// Sends the selected page range (all pages when none is selected) to the printer named in
        /// PrintSettings as blank pages, then clears the range. Page content is not drawn.
        /// </summary>
        public void PrintDoc()
        {
            int from = PrintSettings.FromPage > 0 ? PrintSettings.FromPage : 1;
            int to = PrintSettings.ToPage > 0 ? Math.Min(PrintSettings.ToPage, PageCount) : PageCount;
            using (var job = new PrintDocument())
            {
                if (!string.IsNullOrEmpty(PrintSettings.PrinterName)) job.PrinterSettings.PrinterName = PrintSettings.PrinterName;
                job.DocumentName = PrintSettings.DocumentName ?? string.Empty;
                job.PrinterSettings.Copies = (short)PrintSettings.Copies;
                job.PrinterSettings.Collate = PrintSettings.Collate;
                job.PrinterSettings.Duplex = PrintSettings.Duplex;
                job.PrinterSettings.PrintRange = PrintRange.SomePages;
                job.PrinterSettings.FromPage = from;
                job.PrinterSettings.ToPage = to;
                if (PrintSettings.PaperSize != null) job.DefaultPageSettings.PaperSize = PrintSettings.PaperSize;
                int page = from;
                job.PrintPage += (s, e) => e.HasMorePages = ++page <= to;
                if (from <= to) job.Print();
            }
            PrintSettings.SelectPageRange(0, 0);
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            string text = PageCount == 0 ? "No document" : $"Page {_currentPage} of {PageCount}";
            TextRenderer.DrawText(e.Graphics, text, Font, ClientRectangle, ForeColor,
                TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter);
        }

        private void SetPage(int pageNumber)
        {
            bool changed = pageNumber != _currentPage;
            _currentPage = pageNumber;
            if (_zoomMode != ZoomMode.Default) ZoomMode = _zoomMode;
            Invalidate();
            if (changed) PageNumberChanged?.Invoke(this, EventArgs.Empty);
        }
    }
}

namespace Spire.PdfViewer.Forms.PdfViewerMode
{
    public enum PdfViewerMode { Normal }
}

namespace Spire.PdfViewer.Forms.PdfThumbnails
{
    /// <summary>A plain panel beside a viewer; thumbnails are not drawn.</summary>
    public class PdfDocumentThumbnail : Panel
    {
        public PdfDocumentViewer Viewer { get; set; }
        public int ZoomPercent { get; set; }
    }
}
