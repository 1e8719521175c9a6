// Part of the stand-in for TX Text Control: the document model that TextControl and
// ServerTextControl share. A document is a flat run of characters, each with its character
// format; '\n' ends a paragraph and carries the paragraph's format. A table cell's text is
// followed by a cell-end mark, shown in Text as '\t' (or '\n' for a row's last cell), so that
// Text positions and Selection positions stay one to one. Fields (merge fields, hypertext
// links, text fields) are the runs of characters that carry the same field object.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using System.Text;

namespace TXTextControl
{
    internal sealed class CharFmt
    {
        public string Font = "Arial";
        public int Size = 240; // twips
        public bool Bold, Italic, Underline, Strike;
        public Color Fore = Color.Empty, Back = Color.Empty;
        public CharFmt Clone() => (CharFmt)MemberwiseClone();
    }

    internal sealed class ParaFmt
    {
        public HorizontalAlignment Align = HorizontalAlignment.Left;
        public int Left, Hanging, Right; // twips
        public int[] Tabs = new int[0];
        public TabType[] TabTypes = new TabType[0];
        public bool Bullet;
        public ParaFmt Clone() => (ParaFmt)MemberwiseClone();
    }

    /// <summary>A merge field read from a template (MERGEFIELD name).</summary>
    internal sealed class MergeField
    {
        public string Name;
    }

    internal static class FieldCode
    {
        /// <summary>The field a field instruction names: HYPERLINK "address" or MERGEFIELD name; null for others.</summary>
        public static object Parse(string instr)
        {
            string t = instr.Trim();
            string[] parts = t.Split(new[] { ' ' }, StringSplitOptions.RemoveEmptyEntries);
            if (parts.Length < 2) return null;
            string kind = parts[0].ToUpperInvariant();
            if (kind == "HYPERLINK")
            {
                int q = t.IndexOf('"'), q2 = q >= 0 ? t.IndexOf('"', q + 1) : -1;
                return new HypertextLink("", q2 > q ? t.Substring(q + 1, q2 - q - 1) : parts[1]);
            }
            if (kind == "MERGEFIELD") return new MergeField { Name = parts[1].Trim('"') };
            return null;
        }
    }

    internal sealed class Ch
    {
        public char C;
        public CharFmt F;
        public ParaFmt P;          // on paragraph ends and cell ends
        public TableCell Cell;     // the cell holding this character, if any
        public bool CellEnd;
        public object Field;       // HypertextLink, MergeField or TextField
        public object Obj;         // C is '\uFFFC' for an Image or a PdfPart
        public bool Break => C == '\n' || C == '\f' || CellEnd;
        public Ch Copy() => (Ch)MemberwiseClone();
    }

    internal sealed class Doc
    {
        public List<Ch> Chars = new List<Ch>();
        public ParaFmt EndPara = new ParaFmt();
        public CharFmt Default = new CharFmt();
        public List<Table> Tables = new List<Table>();
        public List<TextFrame> Frames = new List<TextFrame>();
        public double MarginLeft = 79.03, MarginTop = 79.03, MarginRight = 79.03, MarginBottom = 79.03; // 1/100 inch
        public double PageWidth = 850, PageHeight = 1100;                                               // 1/100 inch
        public event Action Changed;
        public Action<int, int> SelectRequest;
        public Func<int> Caret;

        public int Length => Chars.Count;
        public string Text
        {
            get
            {
                var sb = new StringBuilder(Chars.Count);
                foreach (Ch c in Chars) sb.Append(c.C);
                return sb.ToString();
            }
        }

        public int Version;
        public object LayoutCache;
        public int LayoutVersion = -1;
        public void Touch() { Version++; Changed?.Invoke(); }

        public void Clear()
        {
            Chars.Clear();
            Tables.Clear();
            Frames.Clear();
            EndPara = new ParaFmt();
            Touch();
        }

        public static string Normalize(string s) =>
            (s ?? "").Replace("\r\n", "\n").Replace('\r', '\n');

        /// <summary>The format to type with at pos: the character before it in the same paragraph, else the one at it.</summary>
        public CharFmt FormatAt(int pos)
        {
            if (pos > 0 && pos <= Chars.Count && !Chars[pos - 1].Break) return Chars[pos - 1].F;
            if (pos < Chars.Count) return Chars[pos].F;
            if (pos > 0 && pos <= Chars.Count) return Chars[pos - 1].F;
            return Default;
        }

        /// <summary>Index of the character that ends the paragraph holding pos, or Chars.Count for the last one.</summary>
        public int ParaEnd(int pos)
        {
            int i = Math.Max(0, pos);
            while (i < Chars.Count && !Chars[i].Break) i++;
            return i;
        }

        public int ParaStart(int pos)
        {
            int i = Math.Min(pos, Chars.Count);
            while (i > 0 && !Chars[i - 1].Break) i--;
            return i;
        }

        public ParaFmt ParaFormat(int pos)
        {
            int e = ParaEnd(pos);
            return e < Chars.Count ? Chars[e].P : EndPara;
        }

        /// <summary>Calls set for the format of every paragraph that [start, start+len) touches.</summary>
        public void ForParagraphs(int start, int len, Action<ParaFmt> set)
        {
            int i = ParaStart(start);
            int stop = start + Math.Max(len, 0);
            while (true)
            {
                int e = ParaEnd(i);
                if (e < Chars.Count) { Chars[e].P = Chars[e].P.Clone(); set(Chars[e].P); }
                else { EndPara = EndPara.Clone(); set(EndPara); break; }
                i = e + 1;
                if (len <= 0 || i >= stop) break;
            }
            Touch();
        }

        public void ForChars(int start, int len, Action<CharFmt> set)
        {
            var done = new Dictionary<CharFmt, CharFmt>();
            for (int i = start; i < start + len && i < Chars.Count; i++)
            {
                CharFmt f = Chars[i].F;
                if (!done.TryGetValue(f, out CharFmt n)) { n = f.Clone(); set(n); done[f] = n; }
                Chars[i].F = n;
            }
            Touch();
        }

        public TableCell CellAt(int pos) => pos >= 0 && pos < Chars.Count ? Chars[pos].Cell : null;

        /// <summary>Inserts s at pos; the characters join the cell and field found there.</summary>
        public int Insert(int pos, string s, CharFmt f, object field = null)
        {
            s = Normalize(s);
            pos = Math.Max(0, Math.Min(pos, Chars.Count));
            TableCell cell = CellAt(pos);
            var add = new List<Ch>(s.Length);
            foreach (char c in s)
            {
                var ch = new Ch { C = c, F = f, Cell = cell, Field = field };
                if (c == '\n' || c == '\f') ch.P = ParaFormat(pos).Clone();
                add.Add(ch);
            }
            Chars.InsertRange(pos, add);
            Touch();
            return add.Count;
        }

        public void InsertChars(int pos, IList<Ch> chars)
        {
            pos = Math.Max(0, Math.Min(pos, Chars.Count));
            TableCell cell = CellAt(pos);
            if (cell != null)
                foreach (Ch c in chars) if (c.Cell == null) c.Cell = cell;
            Chars.InsertRange(pos, chars);
            Touch();
        }

        /// <summary>Deletes [pos, pos+len). Cell ends stay unless their whole table goes. Returns true when all went.</summary>
        public bool Delete(int pos, int len)
        {
            if (len <= 0 || pos >= Chars.Count) return true;
            len = Math.Min(len, Chars.Count - pos);
            var range = Chars.GetRange(pos, len);
            var inRange = new HashSet<Ch>(range);
            var whole = new HashSet<Table>(Tables.Where(t => t.AllCells().All(c => inRange.Contains(c.End))));
            var keep = range.Where(c => c.CellEnd && !whole.Contains(c.Cell.Table)).ToList();
            Chars.RemoveRange(pos, len);
            Chars.InsertRange(pos, keep);
            Tables.RemoveAll(whole.Contains);
            Touch();
            return keep.Count == 0;
        }

        /// <summary>The characters of [pos, pos+len) copied, with the tables wholly inside them.</summary>
        public Doc Slice(int pos, int len)
        {
            var d = new Doc { Default = Default.Clone(), EndPara = ParaFormat(pos + len).Clone() };
            CopyMargins(this, d);
            var map = new Dictionary<TableCell, TableCell>();
            foreach (Table t in Tables)
            {
                var cells = t.AllCells().ToList();
                int first = Chars.IndexOf(cells[0].End), last = Chars.IndexOf(cells[cells.Count - 1].End);
                if (first < pos || last >= pos + len) continue;
                Table nt = t.CopyShape(d);
                d.Tables.Add(nt);
                foreach (var pair in cells.Zip(nt.AllCells(), (a, b) => new { a, b })) map[pair.a] = pair.b;
            }
            for (int i = pos; i < pos + len && i < Chars.Count; i++)
            {
                Ch c = Chars[i].Copy();
                c.Cell = c.Cell != null && map.TryGetValue(c.Cell, out TableCell nc) ? nc : null;
                if (c.CellEnd && c.Cell == null) { c.CellEnd = false; if (c.C == '\t') c.P = null; }
                if (c.Break && c.P == null) c.P = new ParaFmt();
                if (c.CellEnd) c.Cell.End = c;
                d.Chars.Add(c);
            }
            return d;
        }

        public Doc Copy() => Slice(0, Chars.Count);

        /// <summary>Puts the content of src at pos (src is used up).</summary>
        public void InsertDoc(int pos, Doc src)
        {
            foreach (Table t in src.Tables) { t.Doc = this; Tables.Add(t); }
            InsertChars(pos, src.Chars);
        }

        public static void CopyMargins(Doc from, Doc to)
        {
            to.MarginLeft = from.MarginLeft; to.MarginTop = from.MarginTop;
            to.MarginRight = from.MarginRight; to.MarginBottom = from.MarginBottom;
            to.PageWidth = from.PageWidth; to.PageHeight = from.PageHeight;
        }

        /// <summary>Width between the page margins, in twips.</summary>
        public int TextWidth => (int)((PageWidth - MarginLeft - MarginRight) * 14.4);

        /// <summary>The runs of characters that carry a field of type T, in document order.</summary>
        public List<KeyValuePair<T, int[]>> FieldRuns<T>() where T : class
        {
            var runs = new List<KeyValuePair<T, int[]>>();
            for (int i = 0; i < Chars.Count; i++)
            {
                if (!(Chars[i].Field is T f)) continue;
                int s = i;
                while (i + 1 < Chars.Count && Chars[i + 1].Field == f) i++;
                runs.Add(new KeyValuePair<T, int[]>(f, new[] { s, i - s + 1 }));
            }
            return runs;
        }

        /// <summary>Replaces the text of a field's run with text (keeping its first format).</summary>
        public void SetFieldText(object field, string text, bool keepField)
        {
            int s = Chars.FindIndex(c => c.Field == field);
            if (s < 0) return;
            int e = s;
            while (e < Chars.Count && Chars[e].Field == field) e++;
            CharFmt f = Chars[s].F;
            Delete(s, e - s);
            Insert(s, text, f, keepField ? field : null);
        }
    }

    /// <summary>Builds a document front to back, as the format readers go.</summary>
    internal sealed class DocBuilder
    {
        public readonly Doc Doc = new Doc();
        public ParaFmt Para = new ParaFmt();
        private Table _table;
        private List<TableCell> _row;
        private TableCell _cell;
        private int _cellStart;
        public List<int> Widths = new List<int>();

        public int Count => Doc.Chars.Count;
        public bool InTable => _table != null;

        public void Add(char c, CharFmt f, object field = null, object obj = null)
        {
            if (c == '\r') c = '\n';
            if (_table != null && _cell == null) StartCell();
            var ch = new Ch { C = c, F = f, Field = field, Obj = obj, Cell = _cell };
            if (c == '\n' || c == '\f') ch.P = Para.Clone();
            Doc.Chars.Add(ch);
        }

        public void Add(string s, CharFmt f, object field = null)
        {
            foreach (char c in Doc.Normalize(s)) Add(c, f, field);
        }

        public void StartTable()
        {
            if (_table != null) return;
            if (Count > 0 && !Doc.Chars[Count - 1].Break) Add('\n', Doc.Default);
            _table = new Table(Doc, 0);
            Doc.Tables.Add(_table);
        }

        private void StartCell()
        {
            if (_row == null) { _row = new List<TableCell>(); _table.Grid.Add(_row); }
            _cell = new TableCell(_table);
            _row.Add(_cell);
            _cellStart = Count;
        }

        public void EndCell(CharFmt f)
        {
            if (_table == null) StartTable();
            if (_cell == null) StartCell();
            var end = new Ch { C = '\t', F = f, P = Para.Clone(), Cell = _cell, CellEnd = true };
            _cell.End = end;
            int i = _row.Count - 1;
            if (i < Widths.Count) _cell.Width = Widths[i] - (i > 0 ? Widths[i - 1] : 0);
            Doc.Chars.Add(end);
            _cell = null;
        }

        public void EndRow()
        {
            if (_table == null) return;
            if (_cell != null && Count > _cellStart) EndCell(Doc.Default);
            _cell = null;
            if (_row != null && _row.Count > 0) _row[_row.Count - 1].End.C = '\n';
            _row = null;
        }

        public void EndTable()
        {
            if (_table == null) return;
            EndRow();
            _table.Grid.RemoveAll(r => r.Count == 0);
            if (_table.Grid.Count == 0) Doc.Tables.Remove(_table);
            _table = null;
        }

        public Doc Finish()
        {
            EndTable();
            // a trailing paragraph end starts an empty last paragraph; its format becomes EndPara
            if (Count > 0 && Doc.Chars[Count - 1].C == '\n' && !Doc.Chars[Count - 1].CellEnd)
            {
                Doc.EndPara = Doc.Chars[Count - 1].P ?? Para.Clone();
                Doc.Chars.RemoveAt(Count - 1);
            }
            else Doc.EndPara = Para.Clone();
            return Doc;
        }
    }
}
