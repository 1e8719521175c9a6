// Stands in for Telerik UI for WinForms: the text box elements. RadTextBoxItem speaks for the real
// TextBox that shows it (selection, casing, key events).
using System.Windows.Forms;
using Telerik.WinControls.Primitives;

namespace Telerik.WinControls.UI
{
    public class RadTextBoxItem : RadItem
    {
        /// <summary>The real text box this item stands for; set by the control that shows it.</summary>
        internal TextBoxBase HostedTextBox { get; set; }

        public event KeyEventHandler KeyDown;
        public event KeyEventHandler KeyUp;
        public event KeyPressEventHandler KeyPress;

        public string SelectedText
        {
            get => HostedTextBox?.SelectedText ?? string.Empty;
            set { if (HostedTextBox != null) HostedTextBox.SelectedText = value; }
        }

        public int SelectionStart
        {
            get => HostedTextBox?.SelectionStart ?? 0;
            set { if (HostedTextBox != null) HostedTextBox.SelectionStart = value; }
        }

        public int SelectionLength
        {
            get => HostedTextBox?.SelectionLength ?? 0;
            set { if (HostedTextBox != null) HostedTextBox.SelectionLength = value; }
        }

        public CharacterCasing CharacterCasing
        {
            get => (HostedTextBox as TextBox)?.CharacterCasing ?? characterCasing;
            set { characterCasing = value; if (HostedTextBox is TextBox t) t.CharacterCasing = value; }
        }
        private CharacterCasing characterCasing;

        public string NullText { get; set; }

        internal void RaiseKeyDown(KeyEventArgs e) => KeyDown?.Invoke(this, e);
        internal void RaiseKeyUp(KeyEventArgs e) => KeyUp?.Invoke(this, e);
        internal void RaiseKeyPress(KeyPressEventArgs e) => KeyPress?.Invoke(this, e);
    }

    /// <summary>Children: 0 the text box item, 1 fill, 2 border.</summary>
    public class RadTextBoxElement : LightVisualElement
    {
        protected override void CreateChildElements()
        {
            Children.Add(new RadTextBoxItem());
            Children.Add(new FillPrimitive());
            Children.Add(new BorderPrimitive());
        }

        public RadTextBoxItem TextBoxItem => (RadTextBoxItem)Children[0];
        public FillPrimitive Fill => (FillPrimitive)Children[1];
        public BorderPrimitive Border => (BorderPrimitive)Children[2];
    }

    /// <summary>
    /// The masked editor element: the main element of RadMaskedEditBox, or an item of its own in a
    /// command bar, whose host shows its Text and raises its key events.
    /// </summary>
    public class RadMaskedEditBoxElement : RadTextBoxElement
    {
        public MaskType MaskType { get; set; }
        public string Mask { get; set; }
        public MaskFormat TextMaskFormat { get; set; }
        public bool IncludePrompt { get; set; }
        public char PromptChar { get; set; } = '_';
        public HorizontalAlignment TextAlign { get; set; }

        public event KeyPressEventHandler KeyPress;
        public event KeyEventHandler KeyDown;

        /// <summary>Numeric: the number in Text (Nothing when there is none); otherwise Text.</summary>
        public object Value
        {
            get
            {
                if (MaskType != MaskType.Numeric) return Text;
                return decimal.TryParse(Text, System.Globalization.NumberStyles.Any, System.Globalization.CultureInfo.CurrentCulture, out var d) ? (object)d : null;
            }
            set => Text = System.Convert.ToString(value, System.Globalization.CultureInfo.CurrentCulture);
        }

        internal protected void RaiseKeyPress(KeyPressEventArgs e) => KeyPress?.Invoke(this, e);
        internal protected void RaiseKeyDown(KeyEventArgs e) => KeyDown?.Invoke(this, e);
    }
}
