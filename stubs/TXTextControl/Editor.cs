// Part of the stand-in for TX Text Control: the editing work that TextControl and
// ServerTextControl share (selection, typing format, tables, loading, appending, saving, finding),
// and the choice of reader and writer for each format. RTF, DOCX (DocumentFormat.OpenXml), HTML,
// XML (the HTML writer's XHTML), plain text and PDF (PDFsharp) are real. MSWord (.doc) and TX's
// internal format are read and written as RTF content under that name. On loading, content that
// starts as a DOCX (PK) or PDF (%PDF) file is read as such whatever type is named, RTF content
// ({\rtf) so under any type but plain text, and text that is not RTF as plain text.
// A loaded PDF cannot be edited: its pages are kept and come out again in a saved PDF.
using System;
using System.Drawing.Printing;
using System.IO;
using System.Linq;
using System.Text;

namespace TXTextControl
{
    internal enum Kind { All, Rtf, Text, Html, Xml, Doc, Docx, Pdf, PdfA, Internal }

    internal static class Formats
    {
        private static readonly Encoding Latin1 = Encoding.GetEncoding(28591);

        public static Kind Of(StreamType t)
        {
            switch (t)
            {
                case StreamType.RichTextFormat: return Kind.Rtf;
                case StreamType.PlainText: return Kind.Text;
                case StreamType.HTMLFormat: return Kind.Html;
                case StreamType.XMLFormat: return Kind.Xml;
                case StreamType.MSWord: return Kind.Doc;
                case StreamType.WordprocessingML: return Kind.Docx;
                case StreamType.AdobePDF: return Kind.Pdf;
                case StreamType.AdobePDFA: return Kind.PdfA;
                case StreamType.InternalUnicodeFormat: return Kind.Internal;
                default: return Kind.All;
            }
        }

        public static Kind Of(StringStreamType t) =>
            t == StringStreamType.RichTextFormat ? Kind.Rtf : t == StringStreamType.HTMLFormat ? Kind.Html : t == StringStreamType.XMLFormat ? Kind.Xml : Kind.Text;

        public static Kind Of(BinaryStreamType t)
        {
            switch (t)
            {
                case BinaryStreamType.RichTextFormat: return Kind.Rtf;
                case BinaryStreamType.MSWord: return Kind.Doc;
                case BinaryStreamType.WordprocessingML: return Kind.Docx;
                case BinaryStreamType.AdobePDF: return Kind.Pdf;
                case BinaryStreamType.AdobePDFA: return Kind.PdfA;
                default: return Kind.Internal;
            }
        }

        private static bool IsRtf(string s) => s.TrimStart().StartsWith("{\\rtf", StringComparison.Ordinal);

        public static Doc Read(string text, Kind k, LoadSettings s)
        {
            text = text ?? "";
            Doc d;
            if (k == Kind.Html || k == Kind.Xml || (k == Kind.All && text.TrimStart().StartsWith("<"))) d = HtmlFormat.Read(text);
            else if (k != Kind.Text && IsRtf(text)) d = RtfReader.Read(text);
            else { d = new Doc(); d.Insert(0, text, d.Default); }
            if (s != null) { s.PageMargins = PageMargins.Of(d); s.PageSize = PageSize.Of(d); }
            return d;
        }

        public static Doc Read(byte[] data, Kind k, LoadSettings s)
        {
            data = data ?? new byte[0];
            if (data.Length > 1 && data[0] == 'P' && data[1] == 'K') k = Kind.Docx;
            else if (data.Length > 4 && Latin1.GetString(data, 0, 5) == "%PDF-") k = Kind.Pdf;
            Doc d;
            if (k == Kind.Docx) d = DocxFormat.Read(data);
            else if (k == Kind.Pdf || k == Kind.PdfA)
            {
                d = new Doc();
                d.Chars.Add(new Ch { C = '\uFFFC', F = d.Default, Obj = new PdfPart { Data = data } });
            }
            else
            {
                string text = IsRtf(Latin1.GetString(data, 0, Math.Min(data.Length, 64))) ? Latin1.GetString(data)
                    : new StreamReader(new MemoryStream(data), Encoding.UTF8, true).ReadToEnd();
                return Read(text, k, s);
            }
            if (s != null) { s.PageMargins = PageMargins.Of(d); s.PageSize = PageSize.Of(d); }
            return d;
        }

        public static Doc ReadFile(string path, Kind k, LoadSettings s)
        {
            string ext = Path.GetExtension(path).ToLowerInvariant();
            if (k == Kind.All) k = ext == ".htm" || ext == ".html" ? Kind.Html : ext == ".txt" ? Kind.Text : Kind.All;
            return Read(File.ReadAllBytes(path), k, s);
        }

        public static string WriteString(Doc d, Kind k)
        {
            switch (k)
            {
                case Kind.Text: return PlainText(d);
                case Kind.Html: return HtmlFormat.Write(d, false);
                case Kind.Xml: return HtmlFormat.Write(d, true);
                default: return RtfWriter.Write(d);
            }
        }

        public static byte[] WriteBytes(Doc d, Kind k, SaveSettings s)
        {
            if (s?.PageMargins != null || s?.PageSize != null)
            {
                d = d.Copy();
                s.PageMargins?.To(d);
                s.PageSize?.To(d);
            }
            switch (k)
            {
                case Kind.Docx: return DocxFormat.Write(d);
                case Kind.Pdf: case Kind.PdfA: return PdfFormat.Write(d, k == Kind.PdfA);
                case Kind.Text: case Kind.Html: case Kind.Xml: return Encoding.UTF8.GetBytes(WriteString(d, k));
                default: return Latin1.GetBytes(RtfWriter.Write(d));
            }
        }

        /// <summary>The text with CR LF line ends, without images.</summary>
        public static string PlainText(Doc d)
        {
            var sb = new StringBuilder();
            foreach (Ch c in d.Chars)
            {
                if (c.C == '\uFFFC') continue;
                if (c.C == '\n' || c.C == '\f' || c.C == '\v') sb.Append("\r\n");
                else sb.Append(c.C);
            }
            return sb.ToString();
        }
    }

    internal sealed class Editor
    {
        public readonly Doc Doc = new Doc();
        public readonly Selection Selection;
        public int SelStart, SelLength;
        private CharFmt _input;
        private int _inputPos = -1;
        public event Action SelectionMoved;
        public Action<Image> ImageCreated;
        public readonly FontSettings FontSettings = new FontSettings();
        public string FormattingPrinter = "";

        public Editor()
        {
            Selection = new Selection(this);
            Doc.SelectRequest = SetSel;
            Doc.Caret = () => SelStart;
        }

        public void SetSel(int start, int length)
        {
            int n = Doc.Length;
            if (length < 0) { start += length; length = -length; }
            start = Math.Max(0, Math.Min(start, n));
            length = Math.Max(0, Math.Min(length, n - start));
            if (start != _inputPos || length != 0) _input = null;
            SelStart = start;
            SelLength = length;
            SelectionMoved?.Invoke();
        }

        /// <summary>Takes the selection the user made in the view, without telling the view back.</summary>
        public void SetSelFromView(int start, int length)
        {
            if (start != _inputPos || length != 0) _input = null;
            SelStart = Math.Min(start, Doc.Length);
            SelLength = Math.Max(0, Math.Min(length, Doc.Length - SelStart));
        }

        /// <summary>Carries out a Selection made with New: its text in place of its range, then its formats.</summary>
        public void ApplySelection(Selection s)
        {
            if (s.Ed != null) { SetSel(s.Start, s.Length); return; }
            SetSel(s.Start, s.Length);
            int start = SelStart;
            if (s.PendingText != null) { InsertText(s.PendingText, null); SetSel(start, SelStart - start); }
            int length = SelLength;
            foreach (Action<CharFmt> set in s.Sets) SetChars(set);
            s.PendingPara?.ApplyTo(this, start, length);
            if (s.PendingList != null) Doc.ForParagraphs(start, length, p => p.Bullet = s.PendingList.Type != ListType.None);
            SetSel(start + length, 0);
        }

        public CharFmt CurrentFormat() =>
            SelLength > 0 ? Doc.Chars[SelStart].F : _input != null && _inputPos == SelStart ? _input : Doc.FormatAt(SelStart);

        /// <summary>Sets a character attribute on the selection, or on the input format at the caret.</summary>
        public void SetChars(Action<CharFmt> set)
        {
            if (SelLength > 0) { Doc.ForChars(SelStart, SelLength, set); return; }
            _input = CurrentFormat().Clone();
            set(_input);
            _inputPos = SelStart;
            // an empty paragraph or cell takes the format too, so text put there later has it
            if (SelStart < Doc.Length && Doc.Chars[SelStart].Break && Doc.ParaStart(SelStart) == SelStart) Doc.ForChars(SelStart, 1, set);
        }

        public string Text
        {
            get => Doc.Text;
            set
            {
                CharFmt f = _input != null && _inputPos == 0 ? _input : Doc.Length > 0 ? Doc.Chars[0].F : Doc.Default;
                Doc.Delete(0, Doc.Length);
                Doc.Insert(0, value, f);
                SetSel(0, 0);
            }
        }

        /// <summary>Puts text in place of the selection and leaves the caret after it.</summary>
        public void InsertText(string text, object field)
        {
            int s = SelStart;
            CharFmt f = CurrentFormat();
            Doc.Delete(s, SelLength);
            int n = Doc.Insert(s, text, f, field);
            SetSel(s + n, 0);
        }

        public void InsertObject(int pos, object obj)
        {
            pos = Math.Max(0, Math.Min(pos, Doc.Length));
            Doc.Insert(pos, "\uFFFC", Doc.FormatAt(pos));
            Doc.Chars[pos].Obj = obj;
            Doc.Touch();
            if (obj is Image img) ImageCreated?.Invoke(img);
        }

        public void InsertDoc(Doc d)
        {
            int s = SelStart, n = d.Length;
            Doc.Delete(s, SelLength);
            Doc.InsertDoc(s, d);
            SetSel(s + n, 0);
            Created(d);
        }

        private void Created(Doc d)
        {
            foreach (Image img in d.Chars.Select(c => c.Obj).OfType<Image>().ToList()) ImageCreated?.Invoke(img);
        }

        public void Clear()
        {
            Doc.Clear();
            SetSel(0, 0);
        }

        public void Load(Doc d)
        {
            Doc.Chars.Clear();
            Doc.Tables.Clear();
            Doc.Frames.Clear();
            Doc.Default = d.Default;
            Doc.CopyMargins(d, Doc);
            Doc.InsertDoc(0, d);
            Doc.EndPara = d.EndPara;
            Doc.Touch();
            SetSel(0, 0);
            Created(d);
        }

        public void Append(Doc d, AppendSettings settings)
        {
            if (Doc.Length > 0)
            {
                bool newPage = (settings & (AppendSettings.StartWithNewSection | AppendSettings.AppendPagesOnNewPage)) != 0;
                if (newPage) Doc.Insert(Doc.Length, "\f", Doc.FormatAt(Doc.Length));
                else if (!Doc.Chars[Doc.Length - 1].Break) Doc.Insert(Doc.Length, "\n", Doc.FormatAt(Doc.Length));
            }
            Doc.InsertDoc(Doc.Length, d);
            Doc.EndPara = d.EndPara;
            Created(d);
        }

        public void AddTable(int rows, int columns, int id)
        {
            int pos = SelStart;
            if (pos > 0 && !Doc.Chars[pos - 1].Break) { Doc.Insert(pos, "\n", Doc.FormatAt(pos)); pos++; }
            var t = new Table(Doc, id);
            CharFmt f = Doc.FormatAt(pos);
            ParaFmt p = Doc.ParaFormat(pos);
            var chars = new System.Collections.Generic.List<Ch>();
            for (int r = 0; r < rows; r++)
            {
                var row = new System.Collections.Generic.List<TableCell>();
                for (int c = 0; c < columns; c++)
                {
                    var cell = new TableCell(t);
                    cell.End = new Ch { C = c < columns - 1 ? '\t' : '\n', F = f, P = p.Clone(), Cell = cell, CellEnd = true };
                    row.Add(cell);
                    chars.Add(cell.End);
                }
                t.Grid.Add(row);
            }
            Doc.Tables.Add(t);
            Doc.Chars.InsertRange(pos, chars);
            Doc.Touch();
            SetSel(pos, 0);
        }

        public int Find(string text, int start, FindOptions options)
        {
            if (string.IsNullOrEmpty(text)) return -1;
            string all = Doc.Text;
            text = Doc.Normalize(text);
            var cmp = (options & FindOptions.MatchCase) != 0 ? StringComparison.Ordinal : StringComparison.OrdinalIgnoreCase;
            start = Math.Max(0, Math.Min(start, all.Length));
            int i = (options & FindOptions.Reverse) != 0 ? all.LastIndexOf(text, start, cmp) : all.IndexOf(text, start, cmp);
            if (i >= 0) SetSel(i, text.Length);
            return i;
        }

        public int Pages => Layout.Of(Doc).Pages.Count;

        public InputPosition GetInputPosition()
        {
            Layout lay = Layout.Of(Doc);
            Layout.LineRec line = lay.LineOf(SelStart);
            int lineOnPage = lay.Lines.Count(l => l.Page == line.Page && l.First <= line.First);
            var loc = new System.Drawing.Point((int)(line.X * 20), (int)(line.Y * 20));
            return new InputPosition(line.Page, Math.Max(1, lineOnPage), SelStart - line.First + 1, SelStart, loc);
        }

        public void SetInputPosition(InputPosition p)
        {
            Layout lay = Layout.Of(Doc);
            if (p.Point_.HasValue)
            {
                double y = p.Point_.Value.Y / 20.0;
                var line = lay.Lines.Where(l => l.Page == 1).LastOrDefault(l => l.Y <= y);
                SetSel(line?.First ?? 0, 0);
            }
            else SetSel(lay.Lines.FirstOrDefault(l => l.Page >= p.Page)?.First ?? Doc.Length, 0);
        }

        public int PageAt(int textIndex) => Layout.Of(Doc).LineOf(textIndex).Page;

        public void Print(PrintDocument document) => PdfFormat.Print(Doc, document);

        // Load and save by stream type, shared by both controls

        public void Load(string text, StringStreamType type, LoadSettings s) => Load(Formats.Read(text, Formats.Of(type), s));
        public void Load(byte[] data, BinaryStreamType type, LoadSettings s) => Load(Formats.Read(data, Formats.Of(type), s));
        public void Load(byte[] data, StreamType type, LoadSettings s) => Load(Formats.Read(data, Formats.Of(type), s));
        public void Load(string path, StreamType type, LoadSettings s) => Load(Formats.ReadFile(path, Formats.Of(type), s));
        public void Save(out string text, StringStreamType type) => text = Formats.WriteString(Doc, Formats.Of(type));
        public void Save(out byte[] data, BinaryStreamType type, SaveSettings s) => data = Formats.WriteBytes(Doc, Formats.Of(type), s);
        public void Save(string path, StreamType type, SaveSettings s)
        {
            Kind k = Formats.Of(type);
            if (k == Kind.All) k = Kind.Rtf;
            File.WriteAllBytes(path, Formats.WriteBytes(Doc, k, s));
        }
    }
}
