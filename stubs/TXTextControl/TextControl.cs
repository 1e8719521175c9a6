// Stands in for TX Text Control's WinForms TextControl: a real editor with a RichTextBox
// underneath. The document (see Document.cs) is the truth; the RichTextBox shows its text with
// fonts, colours and paragraph formats, and what the user types there goes back into the
// document. Table cells show as tab-separated lines, images as a placeholder character.
// Only the members the suite calls are here.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Printing;
using System.Linq;
using System.Windows.Forms;

namespace TXTextControl
{
    public class TextControl : Control
    {
        internal readonly Editor Ed = new Editor();
        private readonly RichTextBox _box = new RichTextBox
        {
            Dock = DockStyle.Fill, BorderStyle = System.Windows.Forms.BorderStyle.None, HideSelection = false,
            DetectUrls = false, AcceptsTab = true
        };
        private readonly Dictionary<string, Font> _fonts = new Dictionary<string, Font>();
        private bool _syncing, _queued;
        private EditMode _editMode;
        private BorderStyle _border = BorderStyle.Fixed3D;
        private int _zoom = 100;

        public event EventHandler InputPositionChanged;
        public event ImageEventHandler ImageCreated;
        public event TextContextMenuEventHandler TextContextMenuOpening;
        public event EventHandler PageChanged;
        public event EventHandler VScroll;

        public TextControl()
        {
            Controls.Add(_box);
            Ed.Doc.Changed += ShowLater;
            Ed.SelectionMoved += () =>
            {
                if (!_syncing && !_queued && IsHandleCreated) { _syncing = true; _box.Select(Ed.SelStart, Ed.SelLength); _syncing = false; }
                InputPositionChanged?.Invoke(this, EventArgs.Empty);
            };
            Ed.ImageCreated = img => ImageCreated?.Invoke(this, new ImageEventArgs(img));
            _box.TextChanged += (s, e) => TakeTyping();
            _box.SelectionChanged += (s, e) =>
            {
                if (_syncing || _queued) return;
                int page = Ed.PageAt(Ed.SelStart);
                Ed.SetSelFromView(_box.SelectionStart, _box.SelectionLength);
                InputPositionChanged?.Invoke(this, EventArgs.Empty);
                if (Ed.PageAt(Ed.SelStart) != page) PageChanged?.Invoke(this, EventArgs.Empty);
            };
            _box.KeyDown += (s, e) => OnKeyDown(e);
            _box.KeyPress += (s, e) => OnKeyPress(e);
            _box.Click += (s, e) => OnClick(e);
            _box.MouseDown += (s, e) => OnMouseDown(e);
            _box.VScroll += (s, e) => VScroll?.Invoke(this, e);
            _box.MouseUp += (s, e) => { if (e.Button == MouseButtons.Right) ContextMenuAt(e.Location); };
        }

        // ---- the view

        private void ShowLater()
        {
            if (_syncing || _queued || !IsHandleCreated) return;
            _queued = true;
            BeginInvoke(new Action(ShowDocument));
        }

        protected override void OnHandleCreated(EventArgs e)
        {
            base.OnHandleCreated(e);
            ShowDocument();
        }

        /// <summary>Puts the document into the RichTextBox: text, run formats, paragraph formats, selection.</summary>
        private void ShowDocument()
        {
            _queued = false;
            _syncing = true;
            try
            {
                Doc d = Ed.Doc;
                string text = d.Text;
                _box.Text = text;
                // A run stops at a line end: Mono's RichTextBox selects wrongly across one, and then fails.
                for (int i = 0; i < d.Length;)
                {
                    if (text[i] == '\n') { i++; continue; }
                    CharFmt f = d.Chars[i].F;
                    int e = i;
                    while (e < d.Length && d.Chars[e].F == f && text[e] != '\n') e++;
                    _box.Select(i, e - i);
                    _box.SelectionFont = FontOf(f);
                    _box.SelectionColor = f.Fore.IsEmpty ? ForeColor : f.Fore;
                    if (!f.Back.IsEmpty) _box.SelectionBackColor = f.Back;
                    i = e;
                }
                for (int i = 0; i <= d.Length;)
                {
                    int e = d.ParaEnd(i);
                    ParaFmt p = d.ParaFormat(i);
                    _box.Select(i, e - i);
                    _box.SelectionAlignment = p.Align == HorizontalAlignment.Right ? System.Windows.Forms.HorizontalAlignment.Right
                        : p.Align == HorizontalAlignment.Center ? System.Windows.Forms.HorizontalAlignment.Center : System.Windows.Forms.HorizontalAlignment.Left;
                    _box.SelectionIndent = p.Left / 15;
                    _box.SelectionHangingIndent = p.Hanging / 15;
                    _box.SelectionRightIndent = p.Right / 15;
                    _box.SelectionBullet = p.Bullet;
                    if (p.Tabs.Length > 0) _box.SelectionTabs = p.Tabs.Select(t => t / 15).ToArray();
                    i = e + 1;
                }
                _box.Select(Ed.SelStart, Ed.SelLength);
            }
            finally { _syncing = false; }
        }

        private Font FontOf(CharFmt f)
        {
            var style = (f.Bold ? FontStyle.Bold : 0) | (f.Italic ? FontStyle.Italic : 0) | (f.Underline ? FontStyle.Underline : 0) | (f.Strike ? FontStyle.Strikeout : 0);
            string key = f.Font + "|" + f.Size + "|" + (int)style;
            if (!_fonts.TryGetValue(key, out Font font)) _fonts[key] = font = new Font(f.Font, Math.Max(1, f.Size / 20f), style, GraphicsUnit.Point);
            return font;
        }

        /// <summary>What the user typed or deleted in the RichTextBox goes into the document.</summary>
        private void TakeTyping()
        {
            if (_syncing || _queued) return;
            string now = _box.Text, old = Ed.Doc.Text;
            int pre = 0;
            while (pre < now.Length && pre < old.Length && now[pre] == old[pre]) pre++;
            int suf = 0;
            while (suf < now.Length - pre && suf < old.Length - pre && now[now.Length - 1 - suf] == old[old.Length - 1 - suf]) suf++;
            _syncing = true;
            bool all;
            try
            {
                CharFmt f = Ed.Doc.FormatAt(pre);
                all = Ed.Doc.Delete(pre, old.Length - pre - suf);
                Ed.Doc.Insert(pre, now.Substring(pre, now.Length - pre - suf), f);
                Ed.SetSelFromView(_box.SelectionStart, _box.SelectionLength);
            }
            finally { _syncing = false; }
            if (!all || Ed.Doc.Text != now) ShowLater(); // cell ends are kept: show the document again
        }

        private void ContextMenuAt(Point location)
        {
            var menu = new ContextMenuStrip();
            menu.Items.Add("Cut", null, (s, e) => _box.Cut());
            menu.Items.Add("Copy", null, (s, e) => _box.Copy());
            menu.Items.Add("Paste", null, (s, e) => _box.Paste(DataFormats.GetFormat(DataFormats.Text)));
            var args = new TextContextMenuEventArgs(menu);
            TextContextMenuOpening?.Invoke(this, args);
            if (!args.Cancel) menu.Show(_box, location);
        }

        public override void Refresh()
        {
            if (IsHandleCreated) ShowDocument();
            base.Refresh();
        }

        // ---- text and selection

        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public Selection Selection
        {
            get => Ed.Selection;
            set => Ed.ApplySelection(value);
        }

        public override string Text
        {
            get => Ed.Text;
            set => Ed.Text = value;
        }

        public override Font Font
        {
            get => base.Font;
            set
            {
                base.Font = value;
                Ed.Doc.Default = new CharFmt { Font = value.Name, Size = (int)Math.Round(value.SizeInPoints * 20), Bold = value.Bold, Italic = value.Italic };
            }
        }

        public ParagraphFormat ParagraphFormat
        {
            get => Ed.Selection.ParagraphFormat;
            set => value.ApplyTo(Ed);
        }

        public InputPosition InputPosition
        {
            get => Ed.GetInputPosition();
            set => Ed.SetInputPosition(value);
        }

        public InputFormat InputFormat => new InputFormat(Ed);
        public void SelectAll() => Ed.SetSel(0, Ed.Doc.Length);
        public void Select(int start, int length) => Ed.SetSel(start, length);
        public void Clear() => Ed.Clear();
        public void ResetContents() => Ed.Clear();
        public int Find(string text) => Ed.Find(text, 0, FindOptions.None);
        public int Find(string text, int start, FindOptions options) => Ed.Find(text, start, options);

        // ---- document

        public PageMargins PageMargins { get => new PageMargins(Ed.Doc); set => value.To(Ed.Doc); }
        public PageSize PageSize { get => new PageSize(Ed.Doc); set => value.To(Ed.Doc); }
        public int Pages => Ed.Pages;
        public LineCollection Lines => new LineCollection(pt => Ed.PageAt(IsHandleCreated ? _box.GetCharIndexFromPosition(pt) : Ed.SelStart));
        public TableCollection Tables => new TableCollection(Ed);
        public ImageCollection Images => new ImageCollection(Ed);
        public TextFieldCollection TextFields => new TextFieldCollection(Ed);
        public TextFrameCollection TextFrames => new TextFrameCollection(Ed);
        public HypertextLinkCollection HypertextLinks => new HypertextLinkCollection(Ed);
        public string FormattingPrinter { get => Ed.FormattingPrinter; set => Ed.FormattingPrinter = value ?? ""; }
        public void Print(PrintDocument document) => Ed.Print(document);

        public void Load(string text, StringStreamType type) => Ed.Load(text, type, null);
        public void Load(string text, StringStreamType type, LoadSettings settings) => Ed.Load(text, type, settings);
        public void Load(byte[] data, BinaryStreamType type) => Ed.Load(data, type, null);
        public void Load(byte[] data, BinaryStreamType type, LoadSettings settings) => Ed.Load(data, type, settings);
        public void Load(byte[] data, StreamType type, LoadSettings settings) => Ed.Load(data, type, settings);
        public void Load(string path, StreamType type) => Ed.Load(path, type, null);
        public void Load(string path, StreamType type, LoadSettings settings) => Ed.Load(path, type, settings);
        public void Save(ref string text, StringStreamType type) => Ed.Save(out text, type);
        public void Save(ref byte[] data, BinaryStreamType type) => Ed.Save(out data, type, null);
        public void Save(ref byte[] data, BinaryStreamType type, SaveSettings settings) => Ed.Save(out data, type, settings);
        public void Save(string path, StreamType type) => Ed.Save(path, type, null);
        public void Save(string path, StreamType type, SaveSettings settings) => Ed.Save(path, type, settings);
        public void Append(string text, StringStreamType type, AppendSettings settings) => Ed.Append(Formats.Read(text, Formats.Of(type), null), settings);
        public void Append(byte[] data, BinaryStreamType type, AppendSettings settings) => Ed.Append(Formats.Read(data, Formats.Of(type), null), settings);
        public void Append(byte[] data, StreamType type, LoadSettings load, AppendSettings settings) => Ed.Append(Formats.Read(data, Formats.Of(type), load), settings);
        public void Append(string path, StreamType type, AppendSettings settings) => Ed.Append(Formats.ReadFile(path, Formats.Of(type), null), settings);

        // ---- appearance and behaviour

        public ViewMode ViewMode { get; set; } = ViewMode.PageView;

        public EditMode EditMode
        {
            get => _editMode;
            set { _editMode = value; _box.ReadOnly = value != EditMode.Edit; }
        }

        /// <summary>
        /// Only stored here, so setting it does not change how typing behaves, whereas in TX Text
        /// Control it switches between inserting and overwriting text.
        /// </summary>
        public InsertionMode InsertionMode { get; set; }

        public BorderStyle BorderStyle
        {
            get => _border;
            set
            {
                _border = value;
                _box.BorderStyle = value == BorderStyle.None ? System.Windows.Forms.BorderStyle.None
                    : value == BorderStyle.FixedSingle ? System.Windows.Forms.BorderStyle.FixedSingle : System.Windows.Forms.BorderStyle.Fixed3D;
            }
        }

        public ScrollBars ScrollBars
        {
            get => (ScrollBars)(int)_box.ScrollBars;
            set => _box.ScrollBars = value == ScrollBars.None ? RichTextBoxScrollBars.None : value == ScrollBars.Horizontal ? RichTextBoxScrollBars.Horizontal
                : value == ScrollBars.Vertical ? RichTextBoxScrollBars.Vertical : RichTextBoxScrollBars.Both;
        }

        public bool HideSelection { get => _box.HideSelection; set => _box.HideSelection = value; }
        public Color TextBackColor { get => _box.BackColor; set => _box.BackColor = value; }
        public bool AllowDrag { get; set; }
        public string[] UserNames { get; set; }
        public bool DocumentTargetMarkers { get; set; }
        public bool IsHyphenationEnabled { get; set; }
        /// <summary>
        /// Only stored here, so no spelling is checked or marked, unlike TX Text Control, which
        /// marks misspelled words while this is on.
        /// </summary>
        public bool IsSpellCheckingEnabled { get; set; }
        public Proofing.TXSpellChecker SpellChecker { get; set; }
        /// <summary>
        /// These bars are only stored here and are not connected to the control, whereas TX Text
        /// Control's bars show and change the formatting at the input position.
        /// </summary>
        public ButtonBar ButtonBar { get; set; }
        public RulerBar RulerBar { get; set; }
        public RulerBar VerticalRulerBar { get; set; }
        public StatusBar StatusBar { get; set; }
        /// <summary>The ribbon (TXTextControl.Windows.Forms.Ribbon.Ribbon, in its own assembly) that works on this control.</summary>
        public Control Ribbon { get; set; }

        /// <summary>Zoom in percent.</summary>
        public int ZoomFactor
        {
            get => _zoom;
            set
            {
                _zoom = Math.Max(10, Math.Min(400, value));
                try { _box.ZoomFactor = _zoom / 100f; } catch (ArgumentException) { }
            }
        }

        public void Zoom(int percent) => ZoomFactor = percent;

        /// <summary>The scroll position in twips.</summary>
        public Point ScrollLocation
        {
            // The getter always gives Point.Empty, and the setter ignores the point it is given
            // and only scrolls the input position into view, whereas TX Text Control reports and
            // moves to the actual scroll position.
            get => Point.Empty;
            set
            {
                if (!IsHandleCreated) return;
                _box.Select(Math.Min(_box.TextLength, Ed.SelStart), 0);
                _box.ScrollToCaret();
            }
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) foreach (Font f in _fonts.Values) f.Dispose();
            base.Dispose(disposing);
        }
    }

    /// <summary>The format new text at the input position gets.</summary>
    public class InputFormat
    {
        private readonly Editor _ed;
        internal InputFormat(Editor ed) { _ed = ed; }

        public string FontFamily
        {
            get => _ed.CurrentFormat().Font;
            set { int s = _ed.SelStart, l = _ed.SelLength; _ed.SetSel(s + l, 0); _ed.SetChars(f => f.Font = value); }
        }
    }
}
