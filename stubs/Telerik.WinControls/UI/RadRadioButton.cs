// Stands in for Telerik UI for WinForms: RadRadioButton is a RadToggleButton, as Telerik's is (a real
// CheckBox underneath), that acts as a radio button: one per container is on, checking it turns the
// others off and a click on it while on leaves it on. ToggleStateChanging comes before a click or a
// set state takes effect and can cancel it.
using System;
using System.Linq;
using System.Windows.Forms;
using Telerik.WinControls.Enumerations;

namespace Telerik.WinControls.UI
{
    public class RadRadioButton : RadToggleButton
    {
        public RadRadioButton() : base(new RadRadioButtonElement()) { }

        public new RadRadioButtonElement ButtonElement => (RadRadioButtonElement)base.ButtonElement;

        public new event EventHandler CheckStateChanged;

        public new CheckState CheckState
        {
            get => base.CheckState;
            set => ToggleState = value == CheckState.Checked ? ToggleState.On : ToggleState.Off;
        }

        protected override void OnClick(EventArgs e)
        {
            if (!Checked) base.OnClick(e);
        }

        protected override void OnCheckedChanged(EventArgs e)
        {
            if (Checked && Parent != null)
                foreach (var other in Parent.Controls.OfType<RadRadioButton>().Where(r => r != this && r.Checked).ToList())
                    other.Checked = false;
            base.OnCheckedChanged(e);
            CheckStateChanged?.Invoke(this, e);
        }
    }
}
