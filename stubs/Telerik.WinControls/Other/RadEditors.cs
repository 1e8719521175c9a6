// Stands in for Telerik UI for WinForms: RadCalculatorDropDown is a real TextBox whose Value is the
// number in its text (0 when it holds none); it has no calculator pop-up. RadRichTextEditor is a
// real RichTextBox; its border and selection colours are kept, not drawn.
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;

namespace Telerik.WinControls.UI
{
    public class RadCalculatorDropDown : TextBox, ISupportInitialize
    {
        public decimal Value
        {
            get => decimal.TryParse(Text, NumberStyles.Number, CultureInfo.CurrentCulture, out var value) ? value : 0m;
            set => Text = value.ToString(CultureInfo.CurrentCulture);
        }

        public void BeginInit() { }
        public void EndInit() { }
    }

    public class RadRichTextEditor : RichTextBox, ISupportInitialize
    {
        public Color BorderColor { get; set; }
        public Color SelectionFill { get; set; }

        public void BeginInit() { }
        public void EndInit() { }
    }
}
