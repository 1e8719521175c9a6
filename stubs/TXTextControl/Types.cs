// Part of the stand-in for TX Text Control: the enumerations, settings and small value classes
// the suite uses (formats, modes, page margins and size, input position, images, fields, links,
// frames and event arguments). Page margins and sizes are in 1/100 inch, indents, tabs, font
// sizes and image sizes in twips, as the suite's own comments give them.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Windows.Forms;

namespace TXTextControl
{
    public enum StreamType { All, RichTextFormat, PlainText, HTMLFormat, MSWord, WordprocessingML, AdobePDF, AdobePDFA, InternalUnicodeFormat, XMLFormat }
    public enum StringStreamType { RichTextFormat, PlainText, HTMLFormat, XMLFormat }
    public enum BinaryStreamType { InternalUnicodeFormat, RichTextFormat, MSWord, WordprocessingML, AdobePDF, AdobePDFA }

    [Flags]
    public enum AppendSettings
    {
        None = 0, StartWithNewSection = 1, KeepSectionSettings = 2, KeepSourceFormatting = 4,
        AppendPagesOnNewPage = 8, ApplyCharacterFormats = 16, AsBlock = 32,
        PreserveAll = KeepSectionSettings | KeepSourceFormatting
    }

    public enum ApplicationFieldFormat { None, MSWord, MSWordTXFormFields }
    public enum HorizontalAlignment { Left, Right, Center, Justify }
    public enum ViewMode { Normal = 1, PageView = 2, Draft = 4, NormalMasterView = 8, MultiPage = 16, PageBreaks = 32, SimpleControl = 2048 }
    public enum EditMode { Edit, ReadOnly, ReadAndSelect }
    public enum InsertionMode { InsertText, OverwriteText }
    public enum BorderStyle { None, FixedSingle, Fixed3D }
    public enum ImageInsertionMode { AsCharacter, DisplaceText, AboveTheText, BelowTheText }
    public enum ImageSaveMode { SaveAsData, Local }
    public enum RulerBarAlignment { Top = 0, Left = 131072 }
    public enum TabType { LeftTab, RightTab, CenterTab, DecimalTab }
    public enum ListType { None, Bulleted, Numbered }

    [Flags]
    public enum FindOptions { None = 0, MatchCase = 1, Reverse = 4, NoMessageBox = 8 }

    /// <summary>
    /// The values are those the suite's numbers read as: 20992 is None (the toolbar tests
    /// "&lt;&gt; 20992" and "= None" alike for no underline) and 16912 is Single Or WordsOnly Or ColorOn.
    /// </summary>
    [Flags]
    public enum FontUnderlineStyle
    {
        Single = 0x10, SingleLine = 0x10, WordsOnly = 0x200, NoLine = 0x1000, ColorOn = 0x4000,
        None = NoLine | WordsOnly | ColorOn
    }

    /// <summary>Page margins in 1/100 inch; those of a control write through to its document.</summary>
    public class PageMargins
    {
        private readonly Doc _doc;
        private double _l, _t, _r, _b;

        public PageMargins() { }
        public PageMargins(double left, double top, double right, double bottom) { _l = left; _t = top; _r = right; _b = bottom; }
        internal PageMargins(Doc doc) { _doc = doc; }

        public double Left { get => _doc?.MarginLeft ?? _l; set { if (_doc != null) { _doc.MarginLeft = value; _doc.Touch(); } else _l = value; } }
        public double Top { get => _doc?.MarginTop ?? _t; set { if (_doc != null) { _doc.MarginTop = value; _doc.Touch(); } else _t = value; } }
        public double Right { get => _doc?.MarginRight ?? _r; set { if (_doc != null) { _doc.MarginRight = value; _doc.Touch(); } else _r = value; } }
        public double Bottom { get => _doc?.MarginBottom ?? _b; set { if (_doc != null) { _doc.MarginBottom = value; _doc.Touch(); } else _b = value; } }

        internal static PageMargins Of(Doc d) => new PageMargins(d.MarginLeft, d.MarginTop, d.MarginRight, d.MarginBottom);
        internal void To(Doc d) { d.MarginLeft = Left; d.MarginTop = Top; d.MarginRight = Right; d.MarginBottom = Bottom; d.Touch(); }
    }

    /// <summary>Page size in 1/100 inch; that of a control writes through to its document.</summary>
    public class PageSize
    {
        private readonly Doc _doc;
        private double _w = 850, _h = 1100;

        public PageSize() { }
        public PageSize(double width, double height) { _w = width; _h = height; }
        internal PageSize(Doc doc) { _doc = doc; }

        public double Width { get => _doc?.PageWidth ?? _w; set { if (_doc != null) { _doc.PageWidth = value; _doc.Touch(); } else _w = value; } }
        public double Height { get => _doc?.PageHeight ?? _h; set { if (_doc != null) { _doc.PageHeight = value; _doc.Touch(); } else _h = value; } }

        internal static PageSize Of(Doc d) => new PageSize(d.PageWidth, d.PageHeight);
        internal void To(Doc d) { d.PageWidth = Width; d.PageHeight = Height; d.Touch(); }
    }

    public class LoadSettings
    {
        public bool LoadSubTextParts { get; set; }
        public bool LoadHypertextLinks { get; set; } = true;
        public bool LoadImages { get; set; } = true;
        public bool ValidateFormat { get; set; }
        public ApplicationFieldFormat ApplicationFieldFormat { get; set; }
        /// <summary>The loaded document's margins and page size, filled by Load; before a load, a new document's.</summary>
        public PageMargins PageMargins { get; set; } = PageMargins.Of(new Doc());
        public PageSize PageSize { get; set; } = new PageSize();
    }

    public class SaveSettings
    {
        public PageMargins PageMargins { get; set; }
        public PageSize PageSize { get; set; }
        public ImageSaveMode ImageSaveMode { get; set; }
        public string ImageSavePath { get; set; }
    }

    public class FontSettings
    {
        public bool EmbeddableFontsOnly { get; set; }
    }

    /// <summary>The caret: page, line and column (from 1), text position (from 0) and location in twips.</summary>
    public class InputPosition
    {
        internal readonly Point? Point_;

        public InputPosition(int page, int line, int column) { Page = page; Line = line; Column = column; }
        public InputPosition(Point location) { Point_ = location; Location = location; }
        internal InputPosition(int page, int line, int column, int textPosition, Point location)
        {
            Page = page; Line = line; Column = column; TextPosition = textPosition; Location = location;
        }

        public int Page { get; }
        public int Line { get; }
        public int Column { get; }
        public int TextPosition { get; }
        public Point Location { get; }
    }

    public class Line
    {
        internal Line(int page) { Page = page; }
        public int Page { get; }
    }

    public class LineCollection
    {
        private readonly Func<Point, int> _pageAt;
        internal LineCollection(Func<Point, int> pageAt) { _pageAt = pageAt; }
        /// <summary>The line shown at a point of the control (pixels).</summary>
        public Line GetItem(Point location) => new Line(_pageAt(location));
    }

    /// <summary>An image in the text, its data kept as the file's bytes. Size is in twips, scaling in percent.</summary>
    public class Image
    {
        private string _fileName;
        internal byte[] Data;
        internal Size Pixels;
        internal float Dpi = 96;

        public Image() { }
        public Image(System.Drawing.Image image)
        {
            using (var ms = new MemoryStream()) { image.Save(ms, System.Drawing.Imaging.ImageFormat.Png); SetData(ms.ToArray()); }
        }
        internal Image(byte[] data) { SetData(data); }

        public string FileName
        {
            get => _fileName;
            set { _fileName = value; if (File.Exists(value)) SetData(File.ReadAllBytes(value)); }
        }

        public Point Location { get; set; }
        public int HorizontalScaling { get; set; } = 100;
        public int VerticalScaling { get; set; } = 100;
        /// <summary>The image's own size in twips.</summary>
        public Size Size => new Size((int)(Pixels.Width * 1440 / Dpi), (int)(Pixels.Height * 1440 / Dpi));

        internal bool IsJpeg => Data != null && Data.Length > 2 && Data[0] == 0xFF && Data[1] == 0xD8;

        internal void SetData(byte[] data)
        {
            try
            {
                using (var img = System.Drawing.Image.FromStream(new MemoryStream(data)))
                {
                    Pixels = img.Size;
                    Dpi = img.HorizontalResolution > 1 ? img.HorizontalResolution : 96;
                    if (!IsJpegBytes(data) && !IsPngBytes(data))
                        using (var ms = new MemoryStream()) { img.Save(ms, System.Drawing.Imaging.ImageFormat.Png); data = ms.ToArray(); }
                }
                Data = data;
            }
            catch (ArgumentException) { Data = null; }
        }

        private static bool IsJpegBytes(byte[] d) => d.Length > 2 && d[0] == 0xFF && d[1] == 0xD8;
        private static bool IsPngBytes(byte[] d) => d.Length > 4 && d[0] == 0x89 && d[1] == (byte)'P';
    }

    /// <summary>A PDF file loaded into a document: its pages come out again when the document is saved as PDF.</summary>
    internal sealed class PdfPart
    {
        public byte[] Data;
    }

    public class ImageCollection : IEnumerable
    {
        private readonly Editor _ed;
        internal ImageCollection(Editor ed) { _ed = ed; }

        /// <summary>Inserts the image as a character at the text position.</summary>
        public bool Add(Image image, int textPosition)
        {
            if (image.Data == null) return false;
            _ed.InsertObject(textPosition, image);
            return true;
        }

        public bool Add(Image image, ImageInsertionMode mode) => Add(image, _ed.SelStart);

        /// <summary>Inserts the image at the input position; alignment and location are not laid out.</summary>
        public bool Add(Image image, HorizontalAlignment alignment, Point location, ImageInsertionMode mode) => Add(image, _ed.SelStart);
        public IEnumerator GetEnumerator() => _ed.Doc.Chars.Select(c => c.Obj).OfType<Image>().ToList().GetEnumerator();
    }

    public class ImageEventArgs : EventArgs
    {
        public ImageEventArgs(Image image) { Image = image; }
        public Image Image { get; }
    }

    public delegate void ImageEventHandler(object sender, ImageEventArgs e);

    public class TextContextMenuEventArgs : CancelEventArgs
    {
        public TextContextMenuEventArgs(ContextMenuStrip menu) { TextContextMenu = menu; }
        public ContextMenuStrip TextContextMenu { get; }
    }

    public delegate void TextContextMenuEventHandler(object sender, TextContextMenuEventArgs e);

    /// <summary>A named field in the text; its Text writes through to the document once it is in one.</summary>
    public class TextField
    {
        private string _text = "";
        internal Doc Doc;

        public TextField() { }
        public TextField(string text) { _text = text ?? ""; }

        public string Name { get; set; } = "";

        public string Text
        {
            get
            {
                if (Doc == null) return _text;
                var run = Doc.FieldRuns<TextField>().FirstOrDefault(r => r.Key == this);
                return run.Key == null ? _text : Doc.Text.Substring(run.Value[0], run.Value[1]);
            }
            set
            {
                _text = value ?? "";
                if (Doc != null && Doc.Chars.Any(c => c.Field == this)) Doc.SetFieldText(this, _text, true);
            }
        }
    }

    public class TextFieldCollection : IEnumerable
    {
        private readonly Editor _ed;
        private readonly List<TextField> _own;
        internal TextFieldCollection(Editor ed) { _ed = ed; }
        internal TextFieldCollection(List<TextField> own) { _own = own; }

        /// <summary>Inserts the field at the input position.</summary>
        public bool Add(TextField field)
        {
            if (_own != null) { _own.Add(field); return true; }
            field.Doc = _ed.Doc;
            _ed.InsertText(field.Text.Length == 0 ? " " : field.Text, field);
            return true;
        }

        public int Count => List().Count;
        private List<TextField> List() => _own ?? _ed.Doc.FieldRuns<TextField>().Select(r => r.Key).Distinct().ToList();
        public IEnumerator GetEnumerator() => List().GetEnumerator();
    }

    /// <summary>A frame of the given size (twips). Its text fields are kept with it; frames are not laid out on the page.</summary>
    public class TextFrame
    {
        private readonly List<TextField> _fields = new List<TextField>();

        public TextFrame(Size size) { Size = size; }
        public string Name { get; set; } = "";
        public Size Size { get; set; }
        public TextFieldCollection TextFields => new TextFieldCollection(_fields);
    }

    public class TextFrameCollection : IEnumerable
    {
        private readonly Editor _ed;
        internal TextFrameCollection(Editor ed) { _ed = ed; }

        public int Count => _ed.Doc.Frames.Count;
        public bool Add(TextFrame frame, int textPosition) { _ed.Doc.Frames.Add(frame); return true; }
        public void Clear() => _ed.Doc.Frames.Clear();
        public IEnumerator GetEnumerator() => _ed.Doc.Frames.ToList().GetEnumerator();
    }

    /// <summary>A link: the text shown and the address it goes to. Start counts from 1.</summary>
    public class HypertextLink
    {
        internal Doc Doc;

        public HypertextLink(string text, string target) { Text = text; Target = target; }
        public string Text { get; set; }
        public string Target { get; set; }
        public int Start => Run()[0] + 1;
        public int Length => Run()[1];

        private int[] Run() =>
            Doc?.FieldRuns<HypertextLink>().Where(r => r.Key == this).Select(r => r.Value).FirstOrDefault() ?? new[] { -1, 0 };
    }

    public class HypertextLinkCollection : IEnumerable
    {
        private readonly Editor _ed;
        internal HypertextLinkCollection(Editor ed) { _ed = ed; }

        public int Count => Links().Count;

        /// <summary>Puts the link's text in place of the selection.</summary>
        public bool Add(HypertextLink link)
        {
            link.Doc = _ed.Doc;
            _ed.InsertText(link.Text ?? link.Target ?? "", link);
            return true;
        }

        private List<HypertextLink> Links()
        {
            var links = _ed.Doc.FieldRuns<HypertextLink>().Select(r => r.Key).Distinct().ToList();
            foreach (HypertextLink l in links) l.Doc = _ed.Doc;
            return links;
        }

        public IEnumerator GetEnumerator() => Links().GetEnumerator();
    }
}
