// Part of the stand-in for TX Text Control: reads and writes DOCX (WordprocessingML) through
// DocumentFormat.OpenXml. Paragraphs with alignment, indents and tabs, runs with font, size,
// bold/italic/underline/strike and colours, tables with cell widths and borders, MERGEFIELD and
// HYPERLINK fields (simple and complex), hyperlinks, inline PNG/JPEG pictures, page size and
// margins. Styles other than the document defaults are not applied.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Linq;
using DocumentFormat.OpenXml;
using DocumentFormat.OpenXml.Packaging;
using A = DocumentFormat.OpenXml.Drawing;
using DW = DocumentFormat.OpenXml.Drawing.Wordprocessing;
using PIC = DocumentFormat.OpenXml.Drawing.Pictures;
using W = DocumentFormat.OpenXml.Wordprocessing;

namespace TXTextControl
{
    internal static class DocxFormat
    {
        public static byte[] Write(Doc d)
        {
            var ms = new MemoryStream();
            using (var pkg = WordprocessingDocument.Create(ms, WordprocessingDocumentType.Document))
            {
                MainDocumentPart main = pkg.AddMainDocumentPart();
                var body = new W.Body();
                new Writer(d, main).Range(0, d.Length, body, false);
                body.Append(new W.SectionProperties(
                    new W.PageSize { Width = (uint)Tw(d.PageWidth), Height = (uint)Tw(d.PageHeight) },
                    new W.PageMargin { Left = (uint)Tw(d.MarginLeft), Right = (uint)Tw(d.MarginRight), Top = Tw(d.MarginTop), Bottom = Tw(d.MarginBottom) }));
                main.Document = new W.Document(body);
                main.Document.Save();
            }
            return ms.ToArray();
        }

        private static int Tw(double hundredths) => (int)Math.Round(hundredths * 14.4);

        private sealed class Writer
        {
            private readonly Doc _d;
            private readonly MainDocumentPart _main;
            private uint _pics;

            public Writer(Doc d, MainDocumentPart main) { _d = d; _main = main; }

            public void Range(int from, int to, OpenXmlElement into, bool inTable)
            {
                int i = from;
                bool any = false;
                while (i < to)
                {
                    Ch c = _d.Chars[i];
                    if (!inTable && c.Cell != null) { i = Table(c.Cell.Table, into); continue; }
                    int e = i;
                    while (e < to && !_d.Chars[e].Break) e++;
                    ParaFmt p = e < _d.Length ? _d.Chars[e].P : _d.EndPara;
                    W.Paragraph para = Para(p);
                    Runs(i, e, para);
                    if (e < to && _d.Chars[e].C == '\f') para.Append(new W.Run(new W.Break { Type = W.BreakValues.Page }));
                    into.Append(para);
                    any = true;
                    i = e + 1;
                }
                bool emptyLast = !inTable && to == _d.Length && (to == from || _d.Chars[to - 1].Break);
                if (emptyLast || (inTable && !any) || (inTable && _d.Chars[to - 1].Break)) into.Append(Para(inTable ? _d.Chars[to].P : _d.EndPara));
            }

            private int Table(Table t, OpenXmlElement into)
            {
                int last = 0;
                var table = new W.Table(new W.TableProperties(new W.TableLayout { Type = W.TableLayoutValues.Fixed }));
                table.Append(new W.TableGrid(t.Grid[0].Select(c => new W.GridColumn { Width = c.Width.ToString() })));
                foreach (var row in t.Grid)
                {
                    var tr = new W.TableRow();
                    foreach (TableCell cell in row)
                    {
                        TableCellFormat f = cell.Fmt;
                        var borders = new W.TableCellBorders();
                        // Only the top and right cell borders are written here, and the right one
                        // gets no colour. Reading a DOCX brings in no cell borders at all. TX Text
                        // Control keeps all four sides of a cell border when it saves and loads a
                        // DOCX.
                        if (f.TopBorderWidth > 0) borders.Append(new W.TopBorder { Val = W.BorderValues.Single, Size = (uint)Math.Max(2, f.TopBorderWidth * 8 / 20), Color = Hex(f.TopBorderColor) });
                        if (f.RightBorderWidth > 0) borders.Append(new W.RightBorder { Val = W.BorderValues.Single, Size = (uint)Math.Max(2, f.RightBorderWidth * 8 / 20) });
                        var tc = new W.TableCell(new W.TableCellProperties(new W.TableCellWidth { Width = cell.Width.ToString(), Type = W.TableWidthUnitValues.Dxa }, borders));
                        int end = _d.Chars.IndexOf(cell.End);
                        int start = end;
                        while (start > 0 && _d.Chars[start - 1].Cell == cell) start--;
                        Range(start, end, tc, true);
                        tr.Append(tc);
                        last = Math.Max(last, end);
                    }
                    table.Append(tr);
                }
                into.Append(table);
                return last + 1;
            }

            private static W.Paragraph Para(ParaFmt p)
            {
                var pp = new W.ParagraphProperties();
                if (p.Tabs.Length > 0)
                    pp.Append(new W.Tabs(p.Tabs.Select((t, i) => new W.TabStop
                    {
                        Position = t,
                        Val = (i < p.TabTypes.Length ? p.TabTypes[i] : TabType.LeftTab) == TabType.RightTab ? W.TabStopValues.Right
                            : (i < p.TabTypes.Length ? p.TabTypes[i] : TabType.LeftTab) == TabType.CenterTab ? W.TabStopValues.Center
                            : (i < p.TabTypes.Length ? p.TabTypes[i] : TabType.LeftTab) == TabType.DecimalTab ? W.TabStopValues.Decimal : W.TabStopValues.Left
                    })));
                if (p.Left != 0 || p.Hanging != 0 || p.Right != 0)
                {
                    var ind = new W.Indentation { Left = (p.Left + p.Hanging).ToString(), Right = p.Right.ToString() };
                    if (p.Hanging > 0) ind.Hanging = p.Hanging.ToString(); else if (p.Hanging < 0) ind.FirstLine = (-p.Hanging).ToString();
                    pp.Append(ind);
                }
                pp.Append(new W.Justification
                {
                    Val = p.Align == HorizontalAlignment.Right ? W.JustificationValues.Right : p.Align == HorizontalAlignment.Center ? W.JustificationValues.Center
                        : p.Align == HorizontalAlignment.Justify ? W.JustificationValues.Both : W.JustificationValues.Left
                });
                var para = new W.Paragraph(pp);
                // A bullet is written as a literal bullet character followed by a tab in the
                // paragraph's text, not as Word numbering. TX Text Control saves its lists as
                // numbering definitions.
                if (p.Bullet) para.Append(new W.Run(new W.Text("\u2022"), new W.TabChar()));
                return para;
            }

            private void Runs(int from, int to, OpenXmlElement into)
            {
                int i = from;
                while (i < to)
                {
                    object field = _d.Chars[i].Field;
                    int e = i;
                    while (e < to && _d.Chars[e].Field == field) e++;
                    string instr = field is HypertextLink l ? $" HYPERLINK \"{l.Target}\" " : field is MergeField m ? $" MERGEFIELD {m.Name} " : null;
                    OpenXmlElement target = into;
                    if (instr != null) { target = new W.SimpleField { Instruction = instr }; into.Append(target); }
                    for (int k = i; k < e;)
                    {
                        Ch c = _d.Chars[k];
                        var run = new W.Run(Props(c.F));
                        if (c.Obj is Image img) { run.Append(Picture(img)); k++; }
                        else if (c.Obj != null) { k++; continue; }
                        else
                        {
                            var text = new System.Text.StringBuilder();
                            for (; k < e && _d.Chars[k].F == c.F && _d.Chars[k].Obj == null; k++)
                            {
                                char ch = _d.Chars[k].C;
                                if (ch != '\t' && ch != '\v') { text.Append(ch); continue; }
                                if (text.Length > 0) { run.Append(new W.Text(text.ToString()) { Space = SpaceProcessingModeValues.Preserve }); text.Clear(); }
                                run.Append(ch == '\t' ? (OpenXmlElement)new W.TabChar() : new W.Break());
                            }
                            if (text.Length > 0) run.Append(new W.Text(text.ToString()) { Space = SpaceProcessingModeValues.Preserve });
                        }
                        target.Append(run);
                    }
                    i = e;
                }
            }

            private static W.RunProperties Props(CharFmt f)
            {
                var rp = new W.RunProperties(new W.RunFonts { Ascii = f.Font, HighAnsi = f.Font, ComplexScript = f.Font });
                if (f.Bold) rp.Append(new W.Bold());
                if (f.Italic) rp.Append(new W.Italic());
                if (f.Strike) rp.Append(new W.Strike());
                if (!f.Fore.IsEmpty) rp.Append(new W.Color { Val = Hex(f.Fore) });
                rp.Append(new W.FontSize { Val = (f.Size / 10).ToString() });
                if (!f.Back.IsEmpty) rp.Append(new W.Shading { Val = W.ShadingPatternValues.Clear, Fill = Hex(f.Back) });
                if (f.Underline) rp.Append(new W.Underline { Val = W.UnderlineValues.Single });
                return rp;
            }

            private W.Drawing Picture(Image img)
            {
                ImagePart part = _main.AddImagePart(img.IsJpeg ? ImagePartType.Jpeg : ImagePartType.Png);
                using (var s = new MemoryStream(img.Data)) part.FeedData(s);
                string id = _main.GetIdOfPart(part);
                long cx = (long)img.Size.Width * img.HorizontalScaling / 100 * 635, cy = (long)img.Size.Height * img.VerticalScaling / 100 * 635;
                uint n = ++_pics;
                return new W.Drawing(new DW.Inline(
                    new DW.Extent { Cx = cx, Cy = cy },
                    new DW.DocProperties { Id = n, Name = "Picture " + n },
                    new A.Graphic(new A.GraphicData(new PIC.Picture(
                        new PIC.NonVisualPictureProperties(new PIC.NonVisualDrawingProperties { Id = 0U, Name = "Picture " + n }, new PIC.NonVisualPictureDrawingProperties()),
                        new PIC.BlipFill(new A.Blip { Embed = id }, new A.Stretch(new A.FillRectangle())),
                        new PIC.ShapeProperties(new A.Transform2D(new A.Offset { X = 0, Y = 0 }, new A.Extents { Cx = cx, Cy = cy }),
                            new A.PresetGeometry(new A.AdjustValueList()) { Preset = A.ShapeTypeValues.Rectangle })))
                    { Uri = "http://schemas.openxmlformats.org/drawingml/2006/picture" }))
                { DistanceFromTop = 0U, DistanceFromBottom = 0U, DistanceFromLeft = 0U, DistanceFromRight = 0U });
            }
        }

        private static string Hex(Color c) => $"{c.R:X2}{c.G:X2}{c.B:X2}";

        public static Doc Read(byte[] data)
        {
            using (var pkg = WordprocessingDocument.Open(new MemoryStream(data), false))
                return new Reader(pkg.MainDocumentPart).Run();
        }

        private sealed class Reader
        {
            private readonly MainDocumentPart _main;
            private readonly DocBuilder _b = new DocBuilder();
            private readonly CharFmt _base = new CharFmt { Font = "Times New Roman", Size = 200 };
            private System.Text.StringBuilder _instr;
            private object _field;
            private int _resultStart = -1;

            public Reader(MainDocumentPart main) { _main = main; }

            public Doc Run()
            {
                W.RunPropertiesBaseStyle defaults = _main.StyleDefinitionsPart?.Styles?.DocDefaults?.RunPropertiesDefault?.RunPropertiesBaseStyle;
                if (defaults?.RunFonts?.Ascii?.Value != null) _base.Font = defaults.RunFonts.Ascii.Value;
                if (int.TryParse(defaults?.FontSize?.Val?.Value, out int hp)) _base.Size = hp * 10;
                _b.Doc.Default = _base;
                W.Body body = _main.Document.Body;
                Blocks(body.Elements(), false);
                W.SectionProperties sect = body.Elements<W.SectionProperties>().LastOrDefault() ?? body.Descendants<W.SectionProperties>().LastOrDefault();
                if (sect != null)
                {
                    var size = sect.GetFirstChild<W.PageSize>();
                    var m = sect.GetFirstChild<W.PageMargin>();
                    if (size?.Width != null) _b.Doc.PageWidth = size.Width.Value / 14.4;
                    if (size?.Height != null) _b.Doc.PageHeight = size.Height.Value / 14.4;
                    if (m?.Left != null) _b.Doc.MarginLeft = m.Left.Value / 14.4;
                    if (m?.Right != null) _b.Doc.MarginRight = m.Right.Value / 14.4;
                    if (m?.Top != null) _b.Doc.MarginTop = m.Top.Value / 14.4;
                    if (m?.Bottom != null) _b.Doc.MarginBottom = m.Bottom.Value / 14.4;
                }
                return _b.Finish();
            }

            private void Blocks(IEnumerable<OpenXmlElement> elements, bool inCell)
            {
                foreach (OpenXmlElement e in elements)
                {
                    if (e is W.Paragraph p) Para(p, true);
                    else if (e is W.Table t && !inCell) Table(t);
                    else if (e is W.Table nested) Blocks(nested.Descendants<W.Paragraph>(), true);
                    else if (e is W.SdtBlock sdt && sdt.SdtContentBlock != null) Blocks(sdt.SdtContentBlock.Elements(), inCell);
                    else if (e is W.CustomXmlBlock) Blocks(e.Elements(), inCell);
                }
            }

            private void Table(W.Table t)
            {
                _b.StartTable();
                foreach (W.TableRow row in t.Elements<W.TableRow>())
                {
                    _b.Widths.Clear();
                    int x = 0;
                    foreach (W.TableCell cell in row.Elements<W.TableCell>())
                    {
                        string w = cell.TableCellProperties?.TableCellWidth?.Width?.Value;
                        var unit = cell.TableCellProperties?.TableCellWidth?.Type?.Value;
                        x += int.TryParse(w, out int wv) && (unit == null || unit == W.TableWidthUnitValues.Dxa) ? wv : 1440 * 2;
                        _b.Widths.Add(x);
                    }
                    foreach (W.TableCell cell in row.Elements<W.TableCell>())
                    {
                        var paras = cell.Elements().Where(e => e is W.Paragraph || e is W.Table).ToList();
                        for (int i = 0; i < paras.Count; i++)
                        {
                            if (paras[i] is W.Paragraph p) Para(p, i < paras.Count - 1);
                            else Blocks(new[] { paras[i] }, true);
                        }
                        _b.EndCell(_b.Count > 0 ? _b.Doc.Chars[_b.Count - 1].F : _base);
                    }
                    _b.EndRow();
                }
                _b.EndTable();
            }

            private void Para(W.Paragraph p, bool end)
            {
                var pf = new ParaFmt();
                W.ParagraphProperties pp = p.ParagraphProperties;
                var j = pp?.Justification?.Val;
                if (j != null)
                {
                    if (j.Value == W.JustificationValues.Right || j.Value == W.JustificationValues.End) pf.Align = HorizontalAlignment.Right;
                    else if (j.Value == W.JustificationValues.Center) pf.Align = HorizontalAlignment.Center;
                    else if (j.Value == W.JustificationValues.Both) pf.Align = HorizontalAlignment.Justify;
                }
                W.Indentation ind = pp?.Indentation;
                if (ind != null)
                {
                    int.TryParse(ind.Left?.Value ?? ind.Start?.Value, out int left);
                    int.TryParse(ind.Hanging?.Value, out int hanging);
                    int.TryParse(ind.FirstLine?.Value, out int first);
                    int.TryParse(ind.Right?.Value ?? ind.End?.Value, out int right);
                    pf.Hanging = hanging > 0 ? hanging : -first;
                    pf.Left = left - pf.Hanging;
                    pf.Right = right;
                }
                var tabs = pp?.Tabs?.Elements<W.TabStop>().Where(t => t.Position != null && t.Val?.Value != W.TabStopValues.Clear).ToList();
                if (tabs != null && tabs.Count > 0)
                {
                    pf.Tabs = tabs.Select(t => t.Position.Value).ToArray();
                    pf.TabTypes = tabs.Select(t => t.Val?.Value == W.TabStopValues.Right ? TabType.RightTab : t.Val?.Value == W.TabStopValues.Center ? TabType.CenterTab
                        : t.Val?.Value == W.TabStopValues.Decimal ? TabType.DecimalTab : TabType.LeftTab).ToArray();
                }
                // Any numbering properties make the paragraph a bullet, so a numbered list loads
                // as a bulleted one. TX Text Control keeps numbered lists numbered.
                pf.Bullet = pp?.NumberingProperties != null;
                _b.Para = pf;
                Inline(p.Elements(), null);
                if (end) _b.Add('\n', Format(pp?.ParagraphMarkRunProperties));
            }

            private void Inline(IEnumerable<OpenXmlElement> elements, object field)
            {
                foreach (OpenXmlElement e in elements)
                {
                    switch (e)
                    {
                        case W.Run r: Run(r, field ?? (_instr == null ? _field : null)); break;
                        case W.SimpleField f:
                            object obj = FieldCode.Parse(f.Instruction?.Value ?? "");
                            int start = _b.Count;
                            Inline(f.Elements(), obj);
                            if (obj is MergeField m && _b.Count == start) _b.Add("«" + m.Name + "»", _base, m);
                            break;
                        case W.Hyperlink h:
                            string target = h.Id?.Value != null ? _main.HyperlinkRelationships.FirstOrDefault(x => x.Id == h.Id.Value)?.Uri.ToString() : "#" + h.Anchor?.Value;
                            var link = new HypertextLink(h.InnerText, target);
                            Inline(h.Elements(), link);
                            break;
                        case W.DeletedRun _: break;
                        case W.ParagraphProperties _: break;
                        default: if (e.HasChildren) Inline(e.Elements(), field); break;
                    }
                }
            }

            private void Run(W.Run r, object field)
            {
                CharFmt f = Format(r.RunProperties);
                foreach (OpenXmlElement e in r.Elements())
                {
                    switch (e)
                    {
                        case W.FieldChar fc:
                            var type = fc.FieldCharType?.Value;
                            if (type == W.FieldCharValues.Begin) { _instr = new System.Text.StringBuilder(); _field = null; }
                            else if (type == W.FieldCharValues.Separate && _instr != null) { _field = FieldCode.Parse(_instr.ToString()); _instr = null; _resultStart = _b.Count; field = _field; }
                            else if (type == W.FieldCharValues.End)
                            {
                                if (_instr != null) { _field = FieldCode.Parse(_instr.ToString()); _resultStart = _b.Count; }
                                if (_field is MergeField m && _b.Count == _resultStart) _b.Add("«" + m.Name + "»", f, m);
                                _instr = null; _field = null; field = null;
                            }
                            break;
                        case W.FieldCode code: _instr?.Append(code.Text); break;
                        case W.Text t: if (_instr == null) _b.Add(t.Text, f, field); break;
                        case W.TabChar _: _b.Add('\t', f, field); break;
                        case W.Break br: _b.Add(br.Type?.Value == W.BreakValues.Page ? '\f' : '\v', f, field); break;
                        case W.CarriageReturn _: _b.Add('\v', f, field); break;
                        case W.Drawing d:
                            string id = d.Descendants<A.Blip>().FirstOrDefault()?.Embed?.Value;
                            if (id != null && _main.GetPartById(id) is ImagePart part)
                            {
                                using (var s = part.GetStream()) using (var ms = new MemoryStream()) { s.CopyTo(ms); var img = new Image(ms.ToArray()); if (img.Data != null) _b.Add('\uFFFC', f, field, img); }
                            }
                            break;
                    }
                }
            }

            private static bool On(W.OnOffType e) => e != null && (e.Val == null || e.Val.Value);

            private CharFmt Format(OpenXmlElement props)
            {
                var f = _base.Clone();
                if (props == null) return f;
                var fonts = props.GetFirstChild<W.RunFonts>();
                if (fonts?.Ascii?.Value != null) f.Font = fonts.Ascii.Value;
                if (int.TryParse(props.GetFirstChild<W.FontSize>()?.Val?.Value, out int hp)) f.Size = hp * 10;
                f.Bold = On(props.GetFirstChild<W.Bold>());
                f.Italic = On(props.GetFirstChild<W.Italic>());
                f.Strike = On(props.GetFirstChild<W.Strike>());
                var u = props.GetFirstChild<W.Underline>();
                f.Underline = u?.Val != null && u.Val.Value != W.UnderlineValues.None;
                string color = props.GetFirstChild<W.Color>()?.Val?.Value;
                if (color != null && color != "auto" && color.Length == 6) f.Fore = ColorTranslator.FromHtml("#" + color);
                string fill = props.GetFirstChild<W.Shading>()?.Fill?.Value;
                if (fill != null && fill != "auto" && fill.Length == 6) f.Back = ColorTranslator.FromHtml("#" + fill);
                var hl = props.GetFirstChild<W.Highlight>()?.Val;
                if (hl != null && hl.Value != W.HighlightColorValues.None) f.Back = Color.FromName(((IEnumValue)hl.Value).Value);
                return f;
            }
        }
    }
}
