// Stands in for Telerik UI for WinForms: RadButton is a real Button; DisplayStyle Image shows no text.
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Telerik.WinControls.UI
{
    public class RadButton : Button, ISupportInitialize
    {
        private readonly RadElementTree tree;
        private string text = string.Empty;
        private DisplayStyle displayStyle = DisplayStyle.ImageAndText;

        public RadButton()
        {
            tree = new RadElementTree(this, new RadButtonElement());
        }

        public RootRadElement RootElement => tree.RootElement;
        public RadElementTree ElementTree => tree;
        public RadElement GetChildAt(int index) => tree.RootElement.GetChildAt(index);
        public string ThemeName { get; set; }
        public RadButtonElement ButtonElement => (RadButtonElement)tree.MainElement;

        public override string Text
        {
            get => text;
            set
            {
                var old = text;
                var shown = base.Text;
                text = value ?? string.Empty;
                // Telerik's element hides the text itself; here the Button underneath gets an
                // empty text for DisplayStyle Image or None, while Text still returns what was
                // set.
                base.Text = displayStyle == DisplayStyle.Image || displayStyle == DisplayStyle.None ? string.Empty : text;
                if (shown == base.Text && old != text) OnTextChanged(System.EventArgs.Empty);
            }
        }

        public DisplayStyle DisplayStyle
        {
            get => displayStyle;
            set { displayStyle = value; Text = text; }
        }

        public ContentAlignment TextAlignment
        {
            get => TextAlign;
            set => TextAlign = value;
        }

        public ContentAlignment ImageAlignment
        {
            get => ImageAlign;
            set => ImageAlign = value;
        }

        public bool TextWrap { get; set; }

        public void BeginInit() { }
        public void EndInit() { }
    }
}
