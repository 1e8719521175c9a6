// Part of the stand-in for TX Text Control: reads and writes RTF. Written here rather than
// through a RichTextBox, whose RTF under Mono loses tables (cells run together) and paragraph
// alignment. Handles fonts, colours, bold/italic/underline/strike, sizes, paragraph alignment,
// indents and tabs, bullets, tables (\trowd ... \cell ... \row), HYPERLINK and MERGEFIELD
// fields, PNG/JPEG pictures, page size and margins; other destinations are skipped.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Globalization;
using System.Linq;
using System.Text;

namespace TXTextControl
{
    internal static class RtfWriter
    {
        public static string Write(Doc d)
        {
            var fonts = new List<string> { d.Default.Font };
            var colors = new List<Color>();
            foreach (Ch c in d.Chars)
            {
                if (!fonts.Contains(c.F.Font)) fonts.Add(c.F.Font);
                foreach (Color col in new[] { c.F.Fore, c.F.Back })
                    if (!col.IsEmpty && !colors.Any(x => x.ToArgb() == col.ToArgb())) colors.Add(col);
            }
            // The output holds only a font table, a colour table, the page size and margins, and
            // the body text; this stub never writes a stylesheet, a header or a footer, whereas TX
            // Text Control's RTF export also saves a document's styles, headers and footers.
            var sb = new StringBuilder("{\\rtf1\\ansi\\ansicpg1252\\deff0{\\fonttbl");
            for (int i = 0; i < fonts.Count; i++) sb.Append("{\\f").Append(i).Append("\\fnil ").Append(Escape(fonts[i])).Append(";}");
            sb.Append("}{\\colortbl;");
            foreach (Color c in colors) sb.Append($"\\red{c.R}\\green{c.G}\\blue{c.B};");
            sb.Append("}\n");
            sb.Append($"\\paperw{Tw(d.PageWidth)}\\paperh{Tw(d.PageHeight)}\\margl{Tw(d.MarginLeft)}\\margr{Tw(d.MarginRight)}\\margt{Tw(d.MarginTop)}\\margb{Tw(d.MarginBottom)}\\uc1\n");
            var w = new Body(d, sb, fonts, colors);
            w.Range(0, d.Length, false);
            sb.Append("}");
            return sb.ToString();
        }

        private static int Tw(double hundredths) => (int)Math.Round(hundredths * 14.4);

        internal static string Escape(string s)
        {
            var sb = new StringBuilder();
            foreach (char c in s)
            {
                if (c == '\\' || c == '{' || c == '}') sb.Append('\\').Append(c);
                else if (c == '\t') sb.Append("\\tab ");
                else if (c == '\v') sb.Append("\\line ");
                else if (c > 127) sb.Append("\\u").Append((short)c).Append('?');
                else sb.Append(c);
            }
            return sb.ToString();
        }

        private sealed class Body
        {
            private readonly Doc _d;
            private readonly StringBuilder _sb;
            private readonly List<string> _fonts;
            private readonly List<Color> _colors;

            public Body(Doc d, StringBuilder sb, List<string> fonts, List<Color> colors) { _d = d; _sb = sb; _fonts = fonts; _colors = colors; }

            /// <summary>Writes the paragraphs and tables of [from, to).</summary>
            public void Range(int from, int to, bool inTable)
            {
                int i = from;
                while (i < to)
                {
                    Ch c = _d.Chars[i];
                    if (!inTable && c.Cell != null) { i = Table(c.Cell.Table); continue; }
                    int e = i;
                    while (e < to && !_d.Chars[e].Break) e++;
                    ParaFmt p = e < _d.Length ? _d.Chars[e].P : _d.EndPara;
                    Para(p, inTable);
                    Runs(i, e);
                    if (e < to) _sb.Append(_d.Chars[e].C == '\f' ? "\\page\n" : "\\par\n");
                    i = e + 1;
                }
                // an empty last paragraph gets its own \par: the reader drops the final one
                if (!inTable && to == _d.Length && to > from && _d.Chars[to - 1].Break && !_d.Chars[to - 1].CellEnd)
                {
                    Para(_d.EndPara, false);
                    _sb.Append("\\par\n");
                }
            }

            private int Table(Table t)
            {
                int last = 0;
                foreach (var row in t.Grid)
                {
                    _sb.Append("\\trowd\\trgaph108");
                    int x = 0;
                    foreach (TableCell cell in row)
                    {
                        TableCellFormat f = cell.Fmt;
                        if (f.TopBorderWidth > 0) _sb.Append($"\\clbrdrt\\brdrs\\brdrw{f.TopBorderWidth}");
                        if (f.RightBorderWidth > 0) _sb.Append($"\\clbrdrr\\brdrs\\brdrw{f.RightBorderWidth}");
                        x += cell.Width;
                        _sb.Append("\\cellx").Append(x);
                    }
                    _sb.Append('\n');
                    foreach (TableCell cell in row)
                    {
                        int end = _d.Chars.IndexOf(cell.End);
                        int start = end;
                        while (start > 0 && _d.Chars[start - 1].Cell == cell) start--;
                        Range(start, end, true);
                        Para(cell.End.P, true);
                        _sb.Append("\\cell\n");
                        last = Math.Max(last, end);
                    }
                    _sb.Append("\\row\n");
                }
                return last + 1;
            }

            private void Para(ParaFmt p, bool inTable)
            {
                _sb.Append("\\pard");
                if (inTable) _sb.Append("\\intbl");
                _sb.Append(p.Align == HorizontalAlignment.Right ? "\\qr" : p.Align == HorizontalAlignment.Center ? "\\qc" : p.Align == HorizontalAlignment.Justify ? "\\qj" : "\\ql");
                if (p.Left + p.Hanging != 0) _sb.Append("\\li").Append(p.Left + p.Hanging);
                if (p.Hanging != 0) _sb.Append("\\fi").Append(-p.Hanging);
                if (p.Right != 0) _sb.Append("\\ri").Append(p.Right);
                for (int i = 0; i < p.Tabs.Length; i++)
                {
                    TabType t = i < p.TabTypes.Length ? p.TabTypes[i] : TabType.LeftTab;
                    _sb.Append(t == TabType.RightTab ? "\\tqr" : t == TabType.CenterTab ? "\\tqc" : t == TabType.DecimalTab ? "\\tqdec" : "").Append("\\tx").Append(p.Tabs[i]);
                }
                if (p.Bullet) _sb.Append("{\\pntext \\bullet\\tab}{\\*\\pn\\pnlvlblt\\pnindent0{\\pntxtb \\bullet}}");
                _sb.Append(' ');
            }

            private void Runs(int from, int to)
            {
                int i = from;
                while (i < to)
                {
                    object field = _d.Chars[i].Field;
                    int e = i;
                    while (e < to && _d.Chars[e].Field == field) e++;
                    string instr = field is HypertextLink l ? $"HYPERLINK \"{l.Target}\"" : field is MergeField m ? $" MERGEFIELD {m.Name} " : null;
                    if (instr != null) _sb.Append("{\\field{\\*\\fldinst{").Append(Escape(instr)).Append("}}{\\fldrslt");
                    Plain(i, e);
                    if (instr != null) _sb.Append("}}");
                    i = e;
                }
            }

            private void Plain(int from, int to)
            {
                int i = from;
                while (i < to)
                {
                    Ch c = _d.Chars[i];
                    if (c.Obj is Image img) { Pict(img); i++; continue; }
                    if (c.Obj != null) { i++; continue; }
                    int e = i;
                    var text = new StringBuilder();
                    while (e < to && _d.Chars[e].F == c.F && _d.Chars[e].Obj == null) text.Append(_d.Chars[e++].C);
                    CharFmt f = c.F;
                    _sb.Append("{\\f").Append(_fonts.IndexOf(f.Font)).Append("\\fs").Append(f.Size / 10);
                    if (f.Bold) _sb.Append("\\b");
                    if (f.Italic) _sb.Append("\\i");
                    if (f.Underline) _sb.Append("\\ul");
                    if (f.Strike) _sb.Append("\\strike");
                    if (!f.Fore.IsEmpty) _sb.Append("\\cf").Append(Color(f.Fore));
                    if (!f.Back.IsEmpty) _sb.Append("\\highlight").Append(Color(f.Back));
                    _sb.Append(' ').Append(Escape(text.ToString())).Append('}');
                    i = e;
                }
            }

            private int Color(Color c) => _colors.FindIndex(x => x.ToArgb() == c.ToArgb()) + 1;

            private void Pict(Image img)
            {
                _sb.Append(img.IsJpeg ? "{\\pict\\jpegblip" : "{\\pict\\pngblip");
                _sb.Append($"\\picw{img.Pixels.Width}\\pich{img.Pixels.Height}\\picwgoal{img.Size.Width}\\pichgoal{img.Size.Height}");
                _sb.Append($"\\picscalex{img.HorizontalScaling}\\picscaley{img.VerticalScaling}\n");
                for (int i = 0; i < img.Data.Length; i++) { _sb.Append(img.Data[i].ToString("x2")); if (i % 64 == 63) _sb.Append('\n'); }
                _sb.Append('}');
            }
        }
    }

    internal sealed class RtfReader
    {
        private enum Dest { Text, FontTable, ColorTable, FieldInstr, Picture, Skip }

        private sealed class FieldCtx
        {
            public int Depth;
            public readonly StringBuilder Instr = new StringBuilder();
            public object Obj;
            public int ResultStart = -1;
        }

        private sealed class State
        {
            public CharFmt F = new CharFmt();
            public Dest D = Dest.Text;
            public int Uc = 1;
            public FieldCtx Field;
            public object FieldObj;
            public State Copy() => new State { F = F, D = D, Uc = Uc, Field = Field, FieldObj = FieldObj };
        }

        private static readonly Encoding Ansi = GetAnsi();
        private readonly string _s;
        private int _p;
        private readonly DocBuilder _b = new DocBuilder();
        private readonly Stack<State> _stack = new Stack<State>();
        private State _cur = new State();
        private readonly Dictionary<int, string> _fonts = new Dictionary<int, string>();
        private readonly List<Color> _colors = new List<Color>();
        private int _fontNum, _deff, _skipUnits, _li, _fi;
        private bool _intbl, _starred;
        private int _r, _g, _bl;
        private bool _rgb; // an entry without colour words is "auto"
        private readonly StringBuilder _name = new StringBuilder();
        private readonly List<byte> _pict = new List<byte>();
        private int _pictKind, _scaleX = 100, _scaleY = 100, _pendingTab;

        private RtfReader(string s) { _s = s; }

        private static Encoding GetAnsi()
        {
            try { return Encoding.GetEncoding(1252); } catch (Exception) { return Encoding.GetEncoding(28591); }
        }

        public static Doc Read(string rtf) => new RtfReader(rtf).Run();

        private Doc Run()
        {
            while (_p < _s.Length)
            {
                char c = _s[_p];
                if (c == '{') { _stack.Push(_cur); _cur = _cur.Copy(); _p++; }
                else if (c == '}') { EndGroup(); _p++; }
                else if (c == '\\') Control();
                else if (c == '\r' || c == '\n') _p++;
                else { _p++; Char(c); }
            }
            return _b.Finish();
        }

        private void EndGroup()
        {
            if (_cur.D == Dest.FontTable && _name.Length > 0) FontName();
            if (_cur.D == Dest.Picture && _stack.Count > 0 && _stack.Peek().D != Dest.Picture) Picture();
            if (_cur.Field != null && _cur.Field.Depth == _stack.Count)
            {
                FieldCtx f = _cur.Field;
                if (f.Obj is MergeField m && f.ResultStart == _b.Count) Text("«" + m.Name + "»", m);
                if (f.Obj is HypertextLink l) l.Text = _b.Doc.Text.Substring(Math.Max(0, f.ResultStart));
            }
            if (_stack.Count > 0) _cur = _stack.Pop();
        }

        private void Control()
        {
            _p++;
            if (_p >= _s.Length) return;
            char c = _s[_p];
            if (!char.IsLetter(c))
            {
                _p++;
                switch (c)
                {
                    case '\'':
                        int code = Convert.ToInt32(_s.Substring(_p, Math.Min(2, _s.Length - _p)), 16);
                        _p += 2;
                        if (_skipUnits > 0) { _skipUnits--; return; }
                        if (_cur.D == Dest.FontTable) _name.Append(Ansi.GetString(new[] { (byte)code }));
                        else Char(Ansi.GetString(new[] { (byte)code })[0]);
                        return;
                    case '*': _starred = true; return;
                    case '~': Char('\u00A0'); return;
                    case '_': Char('-'); return;
                    case '\r': case '\n': Word("par", 0, false); return;
                    case '-': return;
                    default: Char(c); return;
                }
            }
            int start = _p;
            while (_p < _s.Length && char.IsLetter(_s[_p])) _p++;
            string word = _s.Substring(start, _p - start);
            int num = 0;
            bool has = false;
            int ns = _p;
            if (_p < _s.Length && (_s[_p] == '-' || char.IsDigit(_s[_p])))
            {
                _p++;
                while (_p < _s.Length && char.IsDigit(_s[_p])) _p++;
                has = int.TryParse(_s.Substring(ns, _p - ns), out num);
            }
            if (_p < _s.Length && _s[_p] == ' ') _p++;
            bool starred = _starred;
            _starred = false;
            _skipUnits = 0;
            Word(word, num, has);
            if (starred && !Known(word)) _cur.D = Dest.Skip;
        }

        private static bool Known(string w) => w == "fldinst" || w == "pn" || w == "shppict";

        private void Word(string w, int n, bool has)
        {
            CharFmt F() => _cur.F = _cur.F.Clone();
            bool on = !has || n != 0;
            switch (w)
            {
                case "fonttbl": _cur.D = Dest.FontTable; break;
                case "colortbl": _cur.D = Dest.ColorTable; break;
                // This stub skips headers, footers, footnotes, stylesheets and list tables
                // entirely, so their text and the styles they define are lost on load, whereas TX
                // Text Control loads headers, footers and styles from RTF into the document.
                case "stylesheet": case "info": case "header": case "footer": case "headerl": case "headerr": case "headerf":
                case "footerl": case "footerr": case "footerf": case "pntext": case "pntxtb": case "pntxta": case "listtext": case "footnote":
                case "annotation": case "nonshppict": case "object": case "bkmkstart": case "bkmkend": case "themedata":
                case "colorschememapping": case "latentstyles": case "datastore": case "xmlnstbl": case "listtable":
                case "listoverridetable": case "rsidtbl": case "generator": case "fldpriv":
                    _cur.D = Dest.Skip; break;
                case "pict": _cur.D = Dest.Picture; _pict.Clear(); _pictKind = 0; _scaleX = _scaleY = 100; break;
                case "pngblip": _pictKind = 1; break;
                case "jpegblip": _pictKind = 2; break;
                case "picscalex": _scaleX = n; break;
                case "picscaley": _scaleY = n; break;
                case "bin": _p += n; break;
                case "field": _cur.Field = new FieldCtx { Depth = _stack.Count }; break;
                case "fldinst": if (_cur.Field != null) _cur.D = Dest.FieldInstr; break;
                case "fldrslt":
                    if (_cur.Field != null)
                    {
                        _cur.D = Dest.Text;
                        _cur.Field.Obj = FieldCode.Parse(_cur.Field.Instr.ToString());
                        _cur.Field.ResultStart = _b.Count;
                        _cur.FieldObj = _cur.Field.Obj;
                    }
                    break;
                case "f": if (_cur.D == Dest.FontTable) _fontNum = n; else F().Font = _fonts.TryGetValue(n, out string name) ? name : F().Font; break;
                case "deff": _deff = n; break;
                case "red": _r = n; _rgb = true; break;
                case "green": _g = n; _rgb = true; break;
                case "blue": _bl = n; _rgb = true; break;
                case "plain":
                    _cur.F = new CharFmt();
                    if (_fonts.TryGetValue(_deff, out string dn)) _cur.F.Font = dn;
                    break;
                case "b": F().Bold = on; break;
                case "i": F().Italic = on; break;
                case "strike": F().Strike = on; break;
                case "ul": case "uld": case "uldb": case "uldash": case "ulth": case "ulw": case "ulwave": case "uldashd": case "uldashdd":
                    F().Underline = on; break;
                case "ulnone": F().Underline = false; break;
                case "fs": F().Size = n * 10; break;
                case "cf": F().Fore = ColorAt(n); break;
                case "cb": case "highlight": case "chcbpat": F().Back = ColorAt(n); break;
                case "u":
                    Char((char)(n < 0 ? n + 65536 : n));
                    _skipUnits = _cur.Uc;
                    break;
                case "uc": _cur.Uc = n; break;
                case "pard": _b.Para = new ParaFmt(); _intbl = false; _li = _fi = 0; _pendingTab = 0; break;
                case "ql": _b.Para.Align = HorizontalAlignment.Left; break;
                case "qr": _b.Para.Align = HorizontalAlignment.Right; break;
                case "qc": _b.Para.Align = HorizontalAlignment.Center; break;
                case "qj": _b.Para.Align = HorizontalAlignment.Justify; break;
                case "li": _li = n; Indent(); break;
                case "fi": _fi = n; Indent(); break;
                case "ri": _b.Para.Right = n; break;
                case "tqr": _pendingTab = 1; break;
                case "tqc": _pendingTab = 2; break;
                case "tqdec": _pendingTab = 3; break;
                case "tx":
                    _b.Para.Tabs = _b.Para.Tabs.Concat(new[] { n }).ToArray();
                    _b.Para.TabTypes = _b.Para.TabTypes.Concat(new[] { (TabType)new[] { 0, 1, 2, 3 }[_pendingTab] }).ToArray();
                    _pendingTab = 0;
                    break;
                case "pnlvlblt": _b.Para.Bullet = true; break;
                case "intbl": _intbl = true; break;
                case "trowd": _b.Widths.Clear(); break;
                case "cellx": _b.Widths.Add(n); break;
                case "cell": if (_cur.D == Dest.Text) { _b.EndCell(_cur.F); } break;
                case "row": if (_cur.D == Dest.Text) _b.EndRow(); break;
                case "par": Char('\n'); break;
                case "page": Char('\f'); break;
                case "line": Char('\v'); break;
                case "tab": Char('\t'); break;
                case "emdash": Char('\u2014'); break;
                case "endash": Char('\u2013'); break;
                case "bullet": Char('\u2022'); break;
                case "lquote": Char('\u2018'); break;
                case "rquote": Char('\u2019'); break;
                case "ldblquote": Char('\u201C'); break;
                case "rdblquote": Char('\u201D'); break;
                case "emspace": case "enspace": Char(' '); break;
                case "paperw": _b.Doc.PageWidth = n / 14.4; break;
                case "paperh": _b.Doc.PageHeight = n / 14.4; break;
                case "margl": _b.Doc.MarginLeft = n / 14.4; break;
                case "margr": _b.Doc.MarginRight = n / 14.4; break;
                case "margt": _b.Doc.MarginTop = n / 14.4; break;
                case "margb": _b.Doc.MarginBottom = n / 14.4; break;
            }
        }

        private void Indent()
        {
            _b.Para.Left = _li + _fi;
            _b.Para.Hanging = -_fi;
        }

        private Color ColorAt(int n) => n >= 0 && n < _colors.Count ? _colors[n] : Color.Empty;

        private void Char(char c)
        {
            if (_skipUnits > 0) { _skipUnits--; return; }
            switch (_cur.D)
            {
                case Dest.FontTable:
                    if (c == ';') FontName(); else _name.Append(c);
                    return;
                case Dest.ColorTable:
                    if (c == ';') { _colors.Add(_rgb ? System.Drawing.Color.FromArgb(_r, _g, _bl) : System.Drawing.Color.Empty); _r = _g = _bl = 0; _rgb = false; }
                    return;
                case Dest.FieldInstr: _cur.Field.Instr.Append(c); return;
                case Dest.Picture:
                    int v = Uri.IsHexDigit(c) ? Convert.ToInt32(c.ToString(), 16) : -1;
                    if (v >= 0) _hex = _hex < 0 ? v : Push(_hex * 16 + v);
                    return;
                case Dest.Skip: return;
            }
            if (_b.InTable && !_intbl) _b.EndTable();
            if (_intbl && !_b.InTable) _b.StartTable();
            _b.Add(c, _cur.F, _cur.FieldObj);
        }

        private int _hex = -1;
        private int Push(int b) { _pict.Add((byte)b); return -1; }

        private void Text(string s, object field)
        {
            foreach (char c in s) _b.Add(c, _cur.F, field);
        }

        private void FontName()
        {
            string name = _name.ToString().Trim();
            if (name.Length > 0) _fonts[_fontNum] = name;
            _name.Clear();
        }

        private void Picture()
        {
            _hex = -1;
            // Only PNG and JPEG pictures become images in this stub, and any other picture kind is
            // dropped without a trace, whereas TX Text Control also loads other image formats such
            // as bitmaps and metafiles.
            if (_pictKind == 0 || _pict.Count == 0) return;
            var img = new Image(_pict.ToArray()) { HorizontalScaling = _scaleX, VerticalScaling = _scaleY };
            if (img.Data == null) return;
            var saved = _cur.D;
            _cur.D = Dest.Text;
            if (_b.InTable && !_intbl) _b.EndTable();
            _b.Add('\uFFFC', _cur.F, _cur.FieldObj, img);
            _cur.D = saved;
        }
    }
}
