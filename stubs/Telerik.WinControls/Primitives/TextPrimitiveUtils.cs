// Stands in for Telerik UI for WinForms: text laid out in lines and runs, with the links of markup
// text ("<html>... <a href=..>(name)</a>"). The layout is this stand-in's own: the runs of a simple
// markup (b/strong, i/em, u, a, br, span style color/font-size, color=, size=) split into words and
// wrapped at a width, each word with the rectangle it is drawn in.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Globalization;
using System.Linq;
using System.Text.RegularExpressions;
using System.Windows.Forms;

namespace Telerik.WinControls.TextPrimitiveUtils
{
    /// <summary>
    /// Layout reads the text as tokens: tags, text runs and stray '&lt;' characters. It keeps the
    /// current style, size, color and link on a stack; each opening tag other than html and br
    /// pushes it, and each closing tag other than html pops it. Text runs are decoded and split
    /// into words that keep their trailing spaces, then measured and placed left to right. A word
    /// that would cross maxWidth starts a new line, and '\n' and br end the line. A link word left
    /// at the default color turns blue. PlainText lays markup out without wrapping to flatten it
    /// into words.
    /// </summary>
    public class FormattedText
    {
        public string Text { get; set; } = string.Empty;
        public string Link { get; set; }
        public RectangleF DrawingRectangle { get; set; }
        public Font Font { get; set; }
        public Color ForeColor { get; set; }
    }

    public class TextLine
    {
        public List<FormattedText> List { get; } = new List<FormattedText>();
        public SizeF LineSize { get; set; }
    }

    public class FormattedTextBlock
    {
        public List<TextLine> Lines { get; } = new List<TextLine>();

        public SizeF Size
        {
            get
            {
                float w = 0, h = 0;
                foreach (var l in Lines) { w = Math.Max(w, l.LineSize.Width); h += l.LineSize.Height; }
                return new SizeF(w, h);
            }
        }
    }

    public class TextPrimitiveHtmlImpl
    {
        private static readonly Regex Token = new Regex(@"<(/?)([a-zA-Z]+)(=[^>]*)?([^>]*)>|[^<]+|<", RegexOptions.Compiled);
        private static readonly TextFormatFlags Flags = TextFormatFlags.NoPadding | TextFormatFlags.NoPrefix;

        public FormattedTextBlock TextBlock { get; private set; } = new FormattedTextBlock();

        public static bool IsMarkup(string text) =>
            text != null && text.TrimStart().StartsWith("<html>", StringComparison.OrdinalIgnoreCase);

        /// <summary>The words of a markup text (&lt;html&gt;...), its lines joined by the separator; plain text as it is.</summary>
        public static string PlainText(string text, Font font, string separator)
        {
            if (!IsMarkup(text)) return text;
            var block = new TextPrimitiveHtmlImpl().Layout(text, font, Color.Black, 0);
            return string.Join(separator, block.Lines.Select(l => string.Join(" ", l.List.Select(w => w.Text.Trim()).Where(w => w.Length > 0))));
        }

        /// <summary>Lays out text (markup or plain) from the origin, wrapping at maxWidth when it is above 0.</summary>
        public FormattedTextBlock Layout(string text, Font font, Color foreColor, float maxWidth)
        {
            var block = new FormattedTextBlock();
            var line = new TextLine();
            float x = 0, y = 0, lineHeight = font.Height;
            var styles = new Stack<(FontStyle style, float size, Color color, string link)>();
            var cur = (style: font.Style, size: font.SizeInPoints, color: foreColor, link: (string)null);

            void EndLine()
            {
                line.LineSize = new SizeF(x, lineHeight);
                block.Lines.Add(line);
                y += lineHeight;
                line = new TextLine();
                x = 0;
                lineHeight = font.Height;
            }

            foreach (Match m in Token.Matches(text ?? string.Empty))
            {
                if (!m.Groups[2].Success)
                {
                    var runFont = new Font(font.FontFamily, cur.size, cur.style);
                    foreach (var word in SplitWords(Decode(m.Value)))
                    {
                        if (word == "\n") { EndLine(); continue; }
                        var size = Measure(word, runFont);
                        if (maxWidth > 0 && x > 0 && x + size.Width > maxWidth && word.Trim().Length > 0) EndLine();
                        line.List.Add(new FormattedText
                        {
                            Text = word, Link = cur.link, Font = runFont,
                            ForeColor = cur.link != null && cur.color == foreColor ? Color.Blue : cur.color,
                            DrawingRectangle = new RectangleF(x, y, size.Width, size.Height)
                        });
                        x += size.Width;
                        lineHeight = Math.Max(lineHeight, size.Height);
                    }
                    continue;
                }
                string tag = m.Groups[2].Value.ToLowerInvariant(), attrs = m.Groups[3].Value + m.Groups[4].Value;
                if (tag == "br") { EndLine(); continue; }
                if (m.Groups[1].Value == "/")
                {
                    if (tag != "html" && styles.Count > 0) cur = styles.Pop();
                    continue;
                }
                if (tag == "html") continue;
                styles.Push(cur);
                switch (tag)
                {
                    case "b": case "strong": cur.style |= FontStyle.Bold; break;
                    case "i": case "em": cur.style |= FontStyle.Italic; break;
                    case "u": cur.style |= FontStyle.Underline; break;
                    case "a": cur.link = Attr(attrs, "href") ?? "#"; break;
                    case "color": cur.color = ParseColor(attrs.TrimStart('=').Trim('"', ' '), cur.color); break;
                    case "size": if (float.TryParse(attrs.TrimStart('=').Trim('"', ' '), NumberStyles.Float, CultureInfo.InvariantCulture, out var s)) cur.size = s; break;
                }
                var style = Attr(attrs, "style");
                if (style != null)
                {
                    var c = Regex.Match(style, @"(?<![-\w])color\s*:\s*([^;]+)");
                    if (c.Success) cur.color = ParseColor(c.Groups[1].Value.Trim(), cur.color);
                    var fs = Regex.Match(style, @"font-size\s*:\s*([\d.]+)");
                    if (fs.Success) cur.size = float.Parse(fs.Groups[1].Value, CultureInfo.InvariantCulture);
                }
            }
            if (line.List.Count > 0 || block.Lines.Count == 0) EndLine();
            TextBlock = block;
            return block;
        }

        /// <summary>The width of a word with its trailing spaces (which MeasureText alone leaves out).</summary>
        private static Size Measure(string word, Font font)
        {
            var trimmed = word.TrimEnd(' ');
            var size = TextRenderer.MeasureText(trimmed.Length == 0 ? " " : trimmed, font, Size.Empty, Flags);
            int spaces = word.Length - trimmed.Length;
            if (spaces > 0)
            {
                int space = TextRenderer.MeasureText("a a", font, Size.Empty, Flags).Width - TextRenderer.MeasureText("aa", font, Size.Empty, Flags).Width;
                size.Width = (trimmed.Length == 0 ? 0 : size.Width) + spaces * space;
            }
            return size;
        }

        private static IEnumerable<string> SplitWords(string text)
        {
            int start = 0;
            for (int i = 0; i < text.Length; i++)
            {
                if (text[i] == '\n')
                {
                    if (i > start) yield return text.Substring(start, i - start);
                    yield return "\n";
                    start = i + 1;
                }
                else if (text[i] == ' ' && (i + 1 == text.Length || text[i + 1] != ' '))
                {
                    yield return text.Substring(start, i + 1 - start);
                    start = i + 1;
                }
            }
            if (start < text.Length) yield return text.Substring(start);
        }

        private static string Decode(string s) =>
            s.Replace("\r", "").Replace("&nbsp;", " ").Replace("&lt;", "<").Replace("&gt;", ">").Replace("&quot;", "\"").Replace("&amp;", "&");

        private static string Attr(string attrs, string name)
        {
            var m = Regex.Match(attrs, name + @"\s*=\s*(""([^""]*)""|'([^']*)'|(\S+))", RegexOptions.IgnoreCase);
            return !m.Success ? null : m.Groups[2].Success ? m.Groups[2].Value : m.Groups[3].Success ? m.Groups[3].Value : m.Groups[4].Value;
        }

        private static Color ParseColor(string value, Color fallback)
        {
            try
            {
                if (value.StartsWith("#") && value.Length == 7)
                    return Color.FromArgb(int.Parse(value.Substring(1), NumberStyles.HexNumber) | unchecked((int)0xFF000000));
                var c = Color.FromName(value);
                return c.IsKnownColor ? c : fallback;
            }
            catch (FormatException) { return fallback; }
        }
    }
}
