// Stands in for Telerik UI for WinForms: RadMaskedEditBox is a real MaskedTextBox. MaskType Standard
// uses the WinForms mask; Numeric takes a number and shows it in the .NET format the Mask names
// ("n", "N0", "d", "c2" ...); EMail and None take plain text.
using System;
using System.ComponentModel;
using System.Globalization;
using System.Windows.Forms;

namespace Telerik.WinControls.UI
{
    public class RadMaskedEditBox : MaskedTextBox, ISupportInitialize
    {
        private readonly RadElementTree tree;
        private string mask = string.Empty;
        private MaskType maskType = MaskType.None;

        public RadMaskedEditBox()
        {
            tree = new RadElementTree(this, new RadMaskedEditBoxElement());
            MaskedEditBoxElement.TextBoxItem.HostedTextBox = this;
        }

        public RootRadElement RootElement => tree.RootElement;
        public RadElementTree ElementTree => tree;
        public RadElement GetChildAt(int index) => tree.RootElement.GetChildAt(index);
        public string ThemeName { get; set; }
        public RadMaskedEditBoxElement MaskedEditBoxElement => (RadMaskedEditBoxElement)tree.MainElement;
        /// <summary>
        /// Only kept here: nothing in this class draws it, whereas Telerik shows it in an empty
        /// box.
        /// </summary>
        public string NullText { get; set; }

        public event ValueChangingEventHandler ValueChanging;
        public event EventHandler ValueChanged;

        public new string Mask
        {
            get => mask;
            set { mask = value ?? string.Empty; ApplyMask(); }
        }

        public MaskType MaskType
        {
            get => maskType;
            set { maskType = value; ApplyMask(); }
        }

        private void ApplyMask()
        {
            base.Mask = maskType == MaskType.Standard ? mask : string.Empty;
            MaskedEditBoxElement.Mask = mask;
            MaskedEditBoxElement.MaskType = maskType;
        }

        /// <summary>Numeric: the number (Nothing when empty); otherwise the text with its literals and prompts.</summary>
        public object Value
        {
            get
            {
                if (maskType == MaskType.Numeric)
                    return TryParse(Text, out var d) ? (object)d : null;
                if (maskType == MaskType.Standard && MaskedTextProvider != null)
                    return MaskedTextProvider.ToString(true, true);
                return Text;
            }
            set
            {
                var e = new ValueChangingEventArgs(value, Value);
                ValueChanging?.Invoke(this, e);
                if (e.Cancel) return;
                Text = maskType == MaskType.Numeric ? Format(value) : Convert.ToString(value, CultureInfo.CurrentCulture);
            }
        }

        private static bool TryParse(string text, out decimal value) =>
            decimal.TryParse(text?.Trim(), NumberStyles.Any, CultureInfo.CurrentCulture, out value);

        private string Format(object value)
        {
            if (value == null || value is DBNull || (value is string s && !TryParse(s, out _))) return string.Empty;
            var d = value is string str ? decimal.Parse(str, NumberStyles.Any, CultureInfo.CurrentCulture) : Convert.ToDecimal(value, CultureInfo.CurrentCulture);
            if (mask.Length == 0) return d.ToString(CultureInfo.CurrentCulture);
            try { return d.ToString(mask, CultureInfo.CurrentCulture); }
            catch (FormatException) { return decimal.ToInt64(decimal.Truncate(d)).ToString(mask, CultureInfo.CurrentCulture); }
        }

        protected override void OnTextChanged(EventArgs e)
        {
            base.OnTextChanged(e);
            OnValueChanged(this, EventArgs.Empty);
        }

        protected virtual void OnValueChanged(object sender, EventArgs e) => ValueChanged?.Invoke(sender, e);

        protected override void OnLeave(EventArgs e)
        {
            if (maskType == MaskType.Numeric && TryParse(Text, out var d))
            {
                var shown = Format(d);
                if (shown != Text) Text = shown;
            }
            base.OnLeave(e);
        }

        protected override void OnKeyPress(KeyPressEventArgs e)
        {
            base.OnKeyPress(e);
            MaskedEditBoxElement.TextBoxItem.RaiseKeyPress(e);
            MaskedEditBoxElement.RaiseKeyPress(e);
            if (e.Handled || ReadOnly || maskType != MaskType.Numeric) return;
            var next = TextInput.Typed(this, e.KeyChar);
            if (next == null) return;
            if (next.Trim().Length > 0 && next.Trim() != "-" && !TryParse(next, out _)) { e.Handled = true; return; }
            var args = new ValueChangingEventArgs(next, Text);
            ValueChanging?.Invoke(this, args);
            e.Handled = args.Cancel;
        }

        protected override void OnKeyDown(KeyEventArgs e)
        {
            base.OnKeyDown(e);
            MaskedEditBoxElement.TextBoxItem.RaiseKeyDown(e);
            MaskedEditBoxElement.RaiseKeyDown(e);
        }

        protected override void OnKeyUp(KeyEventArgs e)
        {
            base.OnKeyUp(e);
            MaskedEditBoxElement.TextBoxItem.RaiseKeyUp(e);
        }

        public void BeginInit() { }
        public void EndInit() { }
    }
}
