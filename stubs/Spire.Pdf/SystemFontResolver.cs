// Part of the Spire.PDF stand-in: PDFsharp needs a font for a form's text fields, and off
// Windows it finds none by itself. This hands it the machine's own TrueType files: the file named
// after the family when there is one, else a common sans face.
using System;
using System.IO;
using System.Linq;
using PdfSharp.Fonts;

namespace Spire.Pdf
{
    internal class SystemFontResolver : IFontResolver
    {
        private static readonly string[] Fallbacks = { "arial", "dejavusans", "liberationsans" };
        private readonly Lazy<string[]> _files = new Lazy<string[]>(() =>
            new[] { Environment.GetFolderPath(Environment.SpecialFolder.Fonts), "/usr/share/fonts", "/usr/local/share/fonts" }
                .Where(d => d.Length > 0 && Directory.Exists(d))
                .SelectMany(d => Directory.GetFiles(d, "*.ttf", SearchOption.AllDirectories))
                .ToArray());

        public FontResolverInfo ResolveTypeface(string familyName, bool bold, bool italic)
        {
            string style = (bold ? "bold" : "") + (italic ? "italic" : "");
            string file = Find(Key(familyName) + style) ?? Find(Key(familyName))
                ?? Fallbacks.Select(Find).FirstOrDefault(f => f != null) ?? _files.Value.FirstOrDefault();
            return file == null ? null : new FontResolverInfo(file);
        }

        public byte[] GetFont(string faceName) => File.ReadAllBytes(faceName);

        private string Find(string key) =>
            _files.Value.FirstOrDefault(f => Key(Path.GetFileNameWithoutExtension(f)) == key);

        private static string Key(string name) =>
            new string(name.Where(char.IsLetterOrDigit).ToArray()).ToLowerInvariant().Replace("regular", "");
    }
}
