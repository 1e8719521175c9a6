// Part of the stand-in for TX Text Control: Selection, ParagraphFormat and ListFormat. A control's
// Selection reads and writes its document; a Selection made with New keeps what is set on it
// and is carried out when it is assigned to a control's Selection. A ParagraphFormat made with
// New carries only the values set on it.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Globalization;

namespace TXTextControl
{
    public class Selection
    {
        internal readonly Editor Ed;
        private int _start, _length;
        internal string PendingText;
        private readonly CharFmt _f = new CharFmt();
        internal readonly List<Action<CharFmt>> Sets = new List<Action<CharFmt>>();
        internal ParagraphFormat PendingPara;
        internal ListFormat PendingList;
        private ParagraphFormat _boundPara;

        public Selection() { }
        public Selection(int start, int length) { _start = start; _length = length; }
        internal Selection(Editor ed) { Ed = ed; }

        public int Start
        {
            get => Ed?.SelStart ?? _start;
            set { if (Ed != null) Ed.SetSel(value, 0); else _start = value; }
        }

        public int Length
        {
            get => Ed?.SelLength ?? _length;
            set { if (Ed != null) Ed.SetSel(Ed.SelStart, value); else _length = value; }
        }

        public string Text
        {
            get => Ed != null ? Ed.Doc.Text.Substring(Ed.SelStart, Ed.SelLength) : PendingText ?? "";
            set { if (Ed != null) Ed.InsertText(value, null); else PendingText = value; }
        }

        private CharFmt Fmt => Ed != null ? Ed.CurrentFormat() : _f;

        private void Set(Action<CharFmt> set)
        {
            if (Ed != null) Ed.SetChars(set);
            else { set(_f); Sets.Add(set); }
        }

        public bool Bold { get => Fmt.Bold; set => Set(f => f.Bold = value); }
        public bool Italic { get => Fmt.Italic; set => Set(f => f.Italic = value); }
        public bool Strikeout { get => Fmt.Strike; set => Set(f => f.Strike = value); }
        public string FontName { get => Fmt.Font; set => Set(f => f.Font = value); }
        /// <summary>In twips: 200 is 10 pt.</summary>
        public int FontSize { get => Fmt.Size; set => Set(f => f.Size = value); }
        public Color ForeColor { get => Fmt.Fore.IsEmpty ? Color.Black : Fmt.Fore; set => Set(f => f.Fore = value); }
        public Color TextBackColor { get => Fmt.Back.IsEmpty ? Color.White : Fmt.Back; set => Set(f => f.Back = value); }

        /// <summary>
        /// The getter only ever gives Single or None, so any other underline style set on the text
        /// reads back as one of these two here, unlike TX Text Control, which returns the style the
        /// text has.
        /// </summary>
        public FontUnderlineStyle Underline
        {
            get => Fmt.Underline ? FontUnderlineStyle.Single : FontUnderlineStyle.None;
            set => Set(f => f.Underline = (value & FontUnderlineStyle.NoLine) == 0 && (value & FontUnderlineStyle.Single) != 0);
        }

        public CultureInfo Culture { get; set; } = CultureInfo.CurrentCulture;

        public ParagraphFormat ParagraphFormat
        {
            get => Ed != null ? _boundPara ?? (_boundPara = new ParagraphFormat(Ed)) : PendingPara ?? (PendingPara = new ParagraphFormat());
            set { if (Ed != null) value.ApplyTo(Ed); else PendingPara = value; }
        }

        public ListFormat ListFormat
        {
            get => Ed != null ? new ListFormat { Type = Ed.Doc.ParaFormat(Ed.SelStart).Bullet ? ListType.Bulleted : ListType.None } : PendingList;
            set { if (Ed != null) Ed.Doc.ForParagraphs(Ed.SelStart, Ed.SelLength, p => p.Bullet = value.Type != ListType.None); else PendingList = value; }
        }

        /// <summary>Puts the loaded text in place of the selection.</summary>
        public void Load(string text, StringStreamType type) => Load(text, type, new LoadSettings());
        public void Load(string text, StringStreamType type, LoadSettings settings) => Ed?.InsertDoc(Formats.Read(text, Formats.Of(type), settings));
    }

    public class ParagraphFormat
    {
        private readonly Editor _ed;
        private readonly ParaFmt _p = new ParaFmt();
        private readonly List<Action<ParaFmt>> _sets = new List<Action<ParaFmt>>();

        public ParagraphFormat() { }
        internal ParagraphFormat(Editor ed) { _ed = ed; }

        private ParaFmt P => _ed != null ? _ed.Doc.ParaFormat(_ed.SelStart) : _p;

        private void Set(Action<ParaFmt> set)
        {
            if (_ed != null) _ed.Doc.ForParagraphs(_ed.SelStart, _ed.SelLength, set);
            else { set(_p); _sets.Add(set); }
        }

        public HorizontalAlignment Alignment { get => P.Align; set => Set(p => p.Align = value); }
        public int LeftIndent { get => P.Left; set => Set(p => p.Left = value); }
        public int RightIndent { get => P.Right; set => Set(p => p.Right = value); }
        /// <summary>Lines after the first start this far (twips) right of the first.</summary>
        public int HangingIndent { get => P.Hanging; set => Set(p => p.Hanging = value); }
        public int[] TabPositions { get => P.Tabs; set => Set(p => p.Tabs = value ?? new int[0]); }
        public TabType[] TabTypes { get => P.TabTypes; set => Set(p => p.TabTypes = value ?? new TabType[0]); }

        /// <summary>Applies this format to the paragraphs of ed's selection: all values of a control's format, the set ones of a new one.</summary>
        internal void ApplyTo(Editor ed) => ApplyTo(ed, ed.SelStart, ed.SelLength);

        internal void ApplyTo(Editor ed, int start, int length)
        {
            if (_ed != null)
            {
                ParaFmt src = P.Clone();
                ed.Doc.ForParagraphs(start, length, p => { p.Align = src.Align; p.Left = src.Left; p.Right = src.Right; p.Hanging = src.Hanging; p.Tabs = src.Tabs; p.TabTypes = src.TabTypes; });
            }
            else ed.Doc.ForParagraphs(start, length, p => _sets.ForEach(s => s(p)));
        }
    }

    public class ListFormat
    {
        public ListType Type { get; set; }
    }
}
