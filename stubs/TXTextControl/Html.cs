// Part of the stand-in for TX Text Control: HTML as simple HTML of the text and its paragraphs.
// Writing gives paragraphs with alignment and indents, styled spans, links, tables and images
// (as data: addresses); with xml set it is well-formed XHTML, which serves as the XML format.
// Reading keeps the text, paragraph breaks, bold/italic/underline/strike, links and images
// (data: addresses or files on this machine); table cells are separated by tabs.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using System.Text.RegularExpressions;

namespace TXTextControl
{
    internal static class HtmlFormat
    {
        public static string Write(Doc d, bool xml)
        {
            var sb = new StringBuilder(xml ? "<?xml version=\"1.0\" encoding=\"utf-8\"?>\n<html xmlns=\"http://www.w3.org/1999/xhtml\">" : "<!DOCTYPE html>\n<html>");
            sb.Append("<head><meta charset=\"utf-8\"").Append(xml ? " />" : ">").Append("</head>\n<body>\n");
            Range(d, 0, d.Length, sb, false);
            sb.Append("</body>\n</html>\n");
            return sb.ToString();
        }

        private static string Pt(int twips) => (twips / 20.0).ToString("0.##", System.Globalization.CultureInfo.InvariantCulture) + "pt";
        private static string Hex(Color c) => $"#{c.R:X2}{c.G:X2}{c.B:X2}";

        private static void Range(Doc d, int from, int to, StringBuilder sb, bool inTable)
        {
            int i = from;
            while (i < to)
            {
                if (!inTable && d.Chars[i].Cell != null) { i = Table(d, d.Chars[i].Cell.Table, sb); continue; }
                int e = i;
                while (e < to && !d.Chars[e].Break) e++;
                ParaFmt p = e < d.Length ? d.Chars[e].P : d.EndPara;
                sb.Append("<p style=\"margin:0;text-align:").Append(p.Align == HorizontalAlignment.Justify ? "justify" : p.Align.ToString().ToLowerInvariant());
                if (p.Left + p.Hanging != 0) sb.Append(";margin-left:").Append(Pt(p.Left + p.Hanging));
                if (p.Hanging != 0) sb.Append(";text-indent:").Append(Pt(-p.Hanging));
                sb.Append("\">");
                if (p.Bullet) sb.Append("&#8226;&#160;");
                Runs(d, i, e, sb);
                if (i == e) sb.Append("&#160;");
                sb.Append("</p>\n");
                i = e + 1;
            }
        }

        private static int Table(Doc d, Table t, StringBuilder sb)
        {
            int last = 0;
            sb.Append("<table style=\"border-collapse:collapse\">\n");
            foreach (var row in t.Grid)
            {
                sb.Append("<tr>");
                foreach (TableCell cell in row)
                {
                    int end = d.Chars.IndexOf(cell.End), start = end;
                    while (start > 0 && d.Chars[start - 1].Cell == cell) start--;
                    sb.Append("<td style=\"vertical-align:top;width:").Append(Pt(cell.Width));
                    if (cell.Fmt.TopBorderWidth > 0) sb.Append(";border-top:1px solid ").Append(Hex(cell.Fmt.TopBorderColor));
                    sb.Append("\">");
                    Range(d, start, end, sb, true);
                    sb.Append("</td>");
                    last = Math.Max(last, end);
                }
                sb.Append("</tr>\n");
            }
            sb.Append("</table>\n");
            return last + 1;
        }

        private static void Runs(Doc d, int from, int to, StringBuilder sb)
        {
            object open = null;
            for (int i = from; i < to;)
            {
                Ch c = d.Chars[i];
                if (c.Field != open)
                {
                    if (open is HypertextLink) sb.Append("</a>");
                    open = c.Field;
                    if (open is HypertextLink l) sb.Append("<a href=\"").Append(WebUtility.HtmlEncode(l.Target ?? "")).Append("\">");
                }
                if (c.Obj is Image img)
                {
                    sb.Append("<img src=\"data:image/").Append(img.IsJpeg ? "jpeg" : "png").Append(";base64,").Append(Convert.ToBase64String(img.Data))
                      .Append("\" width=\"").Append(img.Size.Width * img.HorizontalScaling / 100 / 15).Append("\" height=\"")
                      .Append(img.Size.Height * img.VerticalScaling / 100 / 15).Append("\" />");
                    i++;
                    continue;
                }
                int e = i;
                var text = new StringBuilder();
                while (e < to && d.Chars[e].F == c.F && d.Chars[e].Field == c.Field && d.Chars[e].Obj == null)
                {
                    char ch = d.Chars[e++].C;
                    text.Append(ch == '\v' ? "<br />" : ch == '\t' ? "&#9;" : ch > 127 ? "&#" + (int)ch + ";" : WebUtility.HtmlEncode(ch.ToString()));
                }
                if (e == i) { i++; continue; }
                CharFmt f = c.F;
                sb.Append("<span style=\"font-family:'").Append(WebUtility.HtmlEncode(f.Font)).Append("';font-size:").Append(Pt(f.Size));
                if (f.Bold) sb.Append(";font-weight:bold");
                if (f.Italic) sb.Append(";font-style:italic");
                if (f.Underline || f.Strike) sb.Append(";text-decoration:").Append(f.Underline ? "underline " : "").Append(f.Strike ? "line-through" : "");
                if (!f.Fore.IsEmpty) sb.Append(";color:").Append(Hex(f.Fore));
                if (!f.Back.IsEmpty) sb.Append(";background-color:").Append(Hex(f.Back));
                sb.Append(";white-space:pre-wrap\">").Append(text).Append("</span>");
                i = e;
            }
            if (open is HypertextLink) sb.Append("</a>");
        }

        private static readonly Regex Tag = new Regex(@"<!--.*?-->|<(/?)([a-zA-Z0-9]+)([^>]*)>", RegexOptions.Singleline);
        private static readonly Regex Attr = new Regex(@"([a-zA-Z-]+)\s*=\s*(""[^""]*""|'[^']*'|[^\s>]+)");
        private static readonly HashSet<string> Blocks = new HashSet<string> { "p", "div", "h1", "h2", "h3", "h4", "h5", "h6", "li", "tr", "table", "ul", "ol", "blockquote", "pre", "hr", "body" };

        public static Doc Read(string html)
        {
            var b = new DocBuilder();
            var stack = new List<KeyValuePair<string, CharFmt>>();
            CharFmt f = b.Doc.Default;
            HypertextLink link = null;
            int skip = 0;
            bool space = true;
            int pos = 0;

            void Text(string raw)
            {
                foreach (char c in WebUtility.HtmlDecode(raw))
                {
                    if (char.IsWhiteSpace(c) && c != '\u00A0') { if (!space) { b.Add(' ', f, link); space = true; } continue; }
                    b.Add(c, f, link);
                    space = false;
                }
            }

            void Break()
            {
                if (b.Count > 0 && b.Doc.Chars[b.Count - 1].C != '\n') b.Add('\n', f);
                space = true;
            }

            foreach (Match m in Tag.Matches(html))
            {
                if (skip == 0 && m.Index > pos) Text(html.Substring(pos, m.Index - pos));
                pos = m.Index + m.Length;
                if (m.Groups[2].Length == 0) continue;
                string name = m.Groups[2].Value.ToLowerInvariant();
                bool close = m.Groups[1].Length > 0;
                var attrs = Attr.Matches(m.Groups[3].Value).Cast<Match>().GroupBy(a => a.Groups[1].Value.ToLowerInvariant())
                    .ToDictionary(g => g.Key, g => WebUtility.HtmlDecode(g.First().Groups[2].Value.Trim('"', '\'')));
                if (name == "script" || name == "style" || name == "head" || name == "title") { skip += close ? -1 : 1; skip = Math.Max(0, skip); continue; }
                if (skip > 0) continue;
                if (name == "br") { b.Add('\n', f, link); space = true; continue; }
                // A cell only ends in a tab character and each tr ends the paragraph, so the
                // table's text is kept but no table is built; TX Text Control's HTML import turns
                // table, tr and td into a table with rows and cells.
                if (name == "td" || name == "th") { if (close) { b.Add('\t', f); space = true; } continue; }
                // Each li starts a paragraph with a bullet character and a space typed in as text,
                // inside an ol as well; TX Text Control loads ul and ol as bulleted and numbered
                // list formatting, not as characters.
                if (Blocks.Contains(name)) { Break(); if (!close && name == "li") b.Add("\u2022 ", f); continue; }
                if (name == "img" && attrs.TryGetValue("src", out string src))
                {
                    byte[] data = null;
                    if (src.StartsWith("data:", StringComparison.OrdinalIgnoreCase) && src.Contains(",")) data = Convert.FromBase64String(src.Substring(src.IndexOf(',') + 1));
                    else
                    {
                        string file = src.StartsWith("file:", StringComparison.OrdinalIgnoreCase) ? new Uri(src).LocalPath : src;
                        if (File.Exists(file)) data = File.ReadAllBytes(file);
                    }
                    var img = data == null ? null : new Image(data);
                    if (img?.Data != null) { b.Add('\uFFFC', f, link, img); space = false; }
                    continue;
                }
                if (close)
                {
                    int k = stack.FindLastIndex(x => x.Key == name);
                    if (k >= 0) { f = stack[k].Value; stack.RemoveRange(k, stack.Count - k); }
                    if (name == "a") link = null;
                    continue;
                }
                CharFmt n = f.Clone();
                switch (name)
                {
                    case "b": case "strong": n.Bold = true; break;
                    case "i": case "em": n.Italic = true; break;
                    case "u": n.Underline = true; break;
                    case "s": case "strike": case "del": n.Strike = true; break;
                    case "a": if (attrs.TryGetValue("href", out string href)) link = new HypertextLink("", href); break;
                    case "span": case "font": break;
                    default: continue;
                }
                if (attrs.TryGetValue("style", out string style)) Style(n, style);
                if (attrs.TryGetValue("face", out string face)) n.Font = face.Split(',')[0].Trim();
                if (attrs.TryGetValue("color", out string color)) n.Fore = ParseColor(color);
                stack.Add(new KeyValuePair<string, CharFmt>(name, f));
                f = n;
            }
            if (skip == 0 && pos < html.Length) Text(html.Substring(pos));
            return b.Finish();
        }

        private static void Style(CharFmt f, string style)
        {
            foreach (string part in style.Split(';'))
            {
                int c = part.IndexOf(':');
                if (c < 0) continue;
                string k = part.Substring(0, c).Trim().ToLowerInvariant(), v = part.Substring(c + 1).Trim();
                if (k == "font-weight") f.Bold = v == "bold" || v == "bolder" || (int.TryParse(v, out int wt) && wt >= 600);
                else if (k == "font-style") f.Italic = v == "italic" || v == "oblique";
                else if (k == "text-decoration") { f.Underline = v.Contains("underline"); f.Strike = v.Contains("line-through"); }
                else if (k == "color") f.Fore = ParseColor(v);
                else if (k == "background-color") f.Back = ParseColor(v);
                else if (k == "font-family") f.Font = v.Split(',')[0].Trim(' ', '\'', '"');
                else if (k == "font-size")
                {
                    var num = Regex.Match(v, @"[\d.]+");
                    if (num.Success && double.TryParse(num.Value, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, out double size))
                        f.Size = (int)(v.EndsWith("px") ? size * 15 : v.EndsWith("pt") ? size * 20 : f.Size);
                }
            }
        }

        private static Color ParseColor(string v)
        {
            try { return ColorTranslator.FromHtml(v.Trim()); } catch (Exception) { return Color.Empty; }
        }
    }
}
