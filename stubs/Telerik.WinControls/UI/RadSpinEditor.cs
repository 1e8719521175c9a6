// Stands in for Telerik UI for WinForms: RadSpinEditor is a real NumericUpDown. A value set out of
// range is held at the nearest limit; ValueChanging comes before a set value or a spin takes effect.
using System;
using System.ComponentModel;
using System.Linq;
using System.Windows.Forms;
using Telerik.WinControls.Primitives;

namespace Telerik.WinControls.UI
{
    public class RadSpinEditor : NumericUpDown
    {
        private readonly RadElementTree tree;
        private bool isNull;

        public RadSpinEditor()
        {
            tree = new RadElementTree(this, new RadSpinElement());
            ((RadSpinElement)tree.MainElement).TextBoxElement.TextBoxItem.HostedTextBox = Controls.OfType<TextBox>().FirstOrDefault();
        }

        public RootRadElement RootElement => tree.RootElement;
        public RadElementTree ElementTree => tree;
        public RadElement GetChildAt(int index) => tree.RootElement.GetChildAt(index);
        /// <summary>
        /// Only the name is kept here, while Telerik applies the named theme.
        /// </summary>
        public string ThemeName { get; set; }
        public RadSpinElement SpinElement => (RadSpinElement)tree.MainElement;
        /// <summary>
        /// This flag is only stored in this stub, and NullableValue accepts null either way; in
        /// Telerik it decides whether the user can clear the editor to a null value.
        /// </summary>
        public bool EnableNullValueInput { get; set; }

        public event ValueChangingEventHandler ValueChanging;

        public HorizontalAlignment TextAlignment
        {
            get => TextAlign;
            set => TextAlign = value;
        }

        public new decimal Value
        {
            get => base.Value;
            set
            {
                value = Math.Max(Minimum, Math.Min(Maximum, value));
                if ((value == base.Value && !isNull) || !Allow(value)) return;
                isNull = false;
                base.Value = value;
                if (base.Text != value.ToString("N" + DecimalPlaces)) UpdateEditText();
            }
        }

        public decimal? NullableValue
        {
            get => isNull ? (decimal?)null : base.Value;
            set
            {
                if (value.HasValue) { Value = value.Value; return; }
                isNull = true;
                base.Text = string.Empty;
            }
        }

        private bool Allow(decimal next)
        {
            var e = new ValueChangingEventArgs(next, base.Value);
            ValueChanging?.Invoke(this, e);
            return !e.Cancel;
        }

        public override void UpButton()
        {
            if (ReadOnly || !Allow(Math.Min(Maximum, base.Value + Increment))) return;
            isNull = false;
            base.UpButton();
        }

        public override void DownButton()
        {
            if (ReadOnly || !Allow(Math.Max(Minimum, base.Value - Increment))) return;
            isNull = false;
            base.DownButton();
        }
    }

    /// <summary>Children: 0 fill, 1 border, 2 the text box element (whose child 0 is the text box item).</summary>
    public class RadSpinElement : LightVisualElement
    {
        protected override void CreateChildElements()
        {
            Children.Add(new FillPrimitive());
            Children.Add(new BorderPrimitive());
            Children.Add(new RadTextBoxElement());
        }

        public RadTextBoxElement TextBoxElement => (RadTextBoxElement)Children[2];
    }
}
