// Stand-in for Spire.PDF's document classes (Spire.Pdf namespace): load, merge, page sizes,
// form fields and save, done for real by PDFsharp. Only the members the suite calls.
using System;
using System.Drawing;
using System.IO;
using PdfSharp.Pdf.IO;
using Sharp = PdfSharp.Pdf;

namespace Spire.Pdf
{
    public enum FileFormat { PDF }

    public class PdfDocument : IDisposable
    {
        private Sharp.PdfDocument _doc = new Sharp.PdfDocument();
        private Fields.PdfForm _form;

        static PdfDocument()
        {
            if (PdfSharp.Fonts.GlobalFontSettings.FallbackFontResolver == null)
                PdfSharp.Fonts.GlobalFontSettings.FallbackFontResolver = new SystemFontResolver();
        }

        public static PdfDocument MergeFiles(string[] files)
        {
            var merged = new PdfDocument();
            foreach (string file in files)
            {
                using (var source = PdfReader.Open(new MemoryStream(File.ReadAllBytes(file)), PdfDocumentOpenMode.Import))
                    foreach (Sharp.PdfPage page in source.Pages)
                        merged._doc.AddPage(page);
            }
            return merged;
        }

        public PdfPageCollection Pages => new PdfPageCollection(_doc);

        /// <summary>The document's form; a form without fields when the file has none.</summary>
        public Fields.PdfForm Form => _form ?? (_form = new Widget.PdfFormWidget(_doc));

        public void LoadFromFile(string fileName) => LoadFromBytes(File.ReadAllBytes(fileName));

        public void LoadFromBytes(byte[] bytes)
        {
            _doc = PdfReader.Open(new MemoryStream(bytes), PdfDocumentOpenMode.Modify);
            _form = null;
        }

        public void SaveToStream(Stream stream)
        {
            PrepareForSave();
            _doc.Save(stream, false);
        }

        public void SaveToFile(string fileName)
        {
            PrepareForSave();
            _doc.Save(fileName);
        }

        /// <summary>
        /// The format is ignored and the file is always written as PDF, unlike Spire.PDF, which
        /// saves in the format it is given.
        /// </summary>
        public void Save(string fileName, FileFormat format) => SaveToFile(fileName);

        public void Close() => _doc.Close();

        public void Dispose() => _doc.Dispose();

        private void PrepareForSave()
        {
            if (_form != null && _form.IsFlatten && _doc.Internals.Catalog.Elements.ContainsKey("/AcroForm")) _doc.Flatten();
        }
    }

    public class PdfPageCollection
    {
        private readonly Sharp.PdfDocument _doc;
        internal PdfPageCollection(Sharp.PdfDocument doc) { _doc = doc; }

        public PdfPageBase this[int index] => new PdfPageBase(_doc.Pages[index]);
    }

    public class PdfPageBase
    {
        private readonly Sharp.PdfPage _page;
        internal PdfPageBase(Sharp.PdfPage page) { _page = page; }

        /// <summary>Page size in points (1/72 inch).</summary>
        public SizeF Size => new SizeF((float)_page.Width.Point, (float)_page.Height.Point);
    }
}

namespace Spire.Pdf.License
{
    /// <summary>The stand-in has no licensed features: the key is taken and not used.</summary>
    public static class LicenseProvider
    {
        public static void SetLicenseKey(string key) { }
    }
}
