// Stands in for TX Text Control's bars, spell checker and hyperlink dialog: plain WinForms
// controls that the Designer files can place, with the properties they set. The bars draw
// nothing of their own; the spell checker checks nothing. The hyperlink
// dialog asks for a text and an address and puts the link in at the control's selection.
using System.ComponentModel;
using System.Globalization;
using System.Windows.Forms;

namespace TXTextControl
{
    public class ButtonBar : Panel { }
    public class StatusBar : Panel { }

    public class RulerBar : Panel
    {
        public RulerBarAlignment Alignment { get; set; }
    }

    public class HyperlinkDialog : Form
    {
        public HyperlinkDialog(TextControl textControl)
        {
            Text = "Hyperlink";
            var text = new TextBox { Dock = DockStyle.Top, Text = textControl.Selection.Text };
            var address = new TextBox { Dock = DockStyle.Top, Text = "https://" };
            var ok = new Button { Text = "OK", Dock = DockStyle.Bottom, DialogResult = DialogResult.OK };
            Controls.AddRange(new Control[] { ok, address, new Label { Text = "Address:", Dock = DockStyle.Top }, text, new Label { Text = "Text:", Dock = DockStyle.Top } });
            AcceptButton = ok;
            Height = 180;
            FormClosed += (s, e) =>
            {
                if (DialogResult == DialogResult.OK && address.Text.Trim().Length > 0)
                    textControl.HypertextLinks.Add(new HypertextLink(text.Text.Length > 0 ? text.Text : address.Text, address.Text.Trim()));
            };
        }
    }
}

namespace TXTextControl.Proofing
{
    public class TXSpellChecker : Component
    {
        public CultureInfo[] DetectableLanguageScopes { get; set; } = new CultureInfo[0];
    }
}
