// Stands in for Telerik UI for WinForms: RadRadioButton is a real RadioButton (one per container is
// on). ToggleStateChanging comes before a click or a set state takes effect and can cancel it.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using Telerik.WinControls.Enumerations;

namespace Telerik.WinControls.UI
{
    public class RadRadioButton : RadioButton, ISupportInitialize
    {
        private readonly RadElementTree tree;

        public RadRadioButton()
        {
            tree = new RadElementTree(this, new RadRadioButtonElement());
        }

        public RootRadElement RootElement => tree.RootElement;
        public RadElementTree ElementTree => tree;
        public RadElement GetChildAt(int index) => tree.RootElement.GetChildAt(index);
        public string ThemeName { get; set; }
        public RadRadioButtonElement ButtonElement => (RadRadioButtonElement)tree.MainElement;
        public bool ReadOnly { get; set; }
        public ContentAlignment TextAlignment { get => TextAlign; set => TextAlign = value; }

        public event StateChangingEventHandler ToggleStateChanging;
        public event StateChangedEventHandler ToggleStateChanged;
        public event EventHandler CheckStateChanged;

        public ToggleState ToggleState
        {
            get => Checked ? ToggleState.On : ToggleState.Off;
            set
            {
                if (value == ToggleState || !Allow(value)) return;
                Checked = value == ToggleState.On;
            }
        }

        public bool IsChecked
        {
            get => Checked;
            set => ToggleState = value ? ToggleState.On : ToggleState.Off;
        }

        public CheckState CheckState
        {
            get => Checked ? CheckState.Checked : CheckState.Unchecked;
            set => ToggleState = value == CheckState.Checked ? ToggleState.On : ToggleState.Off;
        }

        private bool Allow(ToggleState next)
        {
            var e = new StateChangingEventArgs(ToggleState, next, false);
            ToggleStateChanging?.Invoke(this, e);
            return !e.Cancel;
        }

        protected override void OnClick(EventArgs e)
        {
            if (ReadOnly || (!Checked && !Allow(ToggleState.On))) return;
            base.OnClick(e);
        }

        protected override void OnCheckedChanged(EventArgs e)
        {
            base.OnCheckedChanged(e);
            CheckStateChanged?.Invoke(this, e);
            ToggleStateChanged?.Invoke(this, new StateChangedEventArgs(ToggleState));
        }

        public void BeginInit() { }
        public void EndInit() { }
    }
}
