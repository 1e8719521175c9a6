// Stands in for TX Text Control's ServerTextControl: the same document model as TextControl
// (see Document.cs and Editor.cs) without a window, used to build and convert documents.
// Only the members the suite calls are here.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Printing;

namespace TXTextControl
{
    /// <summary>
    /// Create has nothing to set up in this stub and returns true, so every member works on a new
    /// instance at once. TX Text Control's ServerTextControl must first be created with Create
    /// before its document can be used.
    /// </summary>
    public class ServerTextControl : Component
    {
        internal readonly Editor Ed = new Editor();
        private Font _font = new Font("Arial", 12f);

        /// <summary>Makes the control ready for use; there is nothing to start here.</summary>
        public bool Create() => true;

        public Selection Selection { get => Ed.Selection; set => Ed.ApplySelection(value); }
        public string Text { get => Ed.Text; set => Ed.Text = value; }

        public Font Font
        {
            get => _font;
            set
            {
                _font = value;
                Ed.Doc.Default = new CharFmt { Font = value.Name, Size = (int)Math.Round(value.SizeInPoints * 20), Bold = value.Bold, Italic = value.Italic };
            }
        }

        public FontSettings FontSettings => Ed.FontSettings;
        public PageMargins PageMargins { get => new PageMargins(Ed.Doc); set => value.To(Ed.Doc); }
        public PageSize PageSize { get => new PageSize(Ed.Doc); set => value.To(Ed.Doc); }
        public int Pages => Ed.Pages;
        public TableCollection Tables => new TableCollection(Ed);
        public HypertextLinkCollection HypertextLinks => new HypertextLinkCollection(Ed);
        public Proofing.TXSpellChecker SpellChecker { get; set; }
        public string FormattingPrinter { get => Ed.FormattingPrinter; set => Ed.FormattingPrinter = value ?? ""; }

        public void Clear() => Ed.Clear();
        public void ResetContents() => Ed.Clear();
        public void Select(int start, int length) => Ed.SetSel(start, length);
        public int Find(string text) => Ed.Find(text, 0, FindOptions.None);
        public int Find(string text, int start, FindOptions options) => Ed.Find(text, start, options);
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
    }
}
