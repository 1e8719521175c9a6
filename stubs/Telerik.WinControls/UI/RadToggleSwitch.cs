// Stands in for Telerik UI for WinForms: RadToggleSwitch is a real CheckBox shown as a button that
// reads OnText or OffText.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Telerik.WinControls.UI
{
    public class RadToggleSwitch : CheckBox, ISupportInitialize
    {
        private readonly RadElementTree tree;
        private string onText = "ON", offText = "OFF";

        public RadToggleSwitch()
        {
            tree = new RadElementTree(this, new RadToggleButtonElement());
            Appearance = Appearance.Button;
            TextAlign = ContentAlignment.MiddleCenter;
            base.Text = offText;
        }

        public RootRadElement RootElement => tree.RootElement;
        public RadElementTree ElementTree => tree;
        public RadElement GetChildAt(int index) => tree.RootElement.GetChildAt(index);
        /// <summary>
        /// Only stored in this stub; in Telerik, setting ThemeName applies that theme's look to the
        /// switch.
        /// </summary>
        public string ThemeName { get; set; }

        public event EventHandler ValueChanged;

        public bool Value { get => Checked; set => Checked = value; }
        public string OnText { get => onText; set { onText = value; ShowText(); } }
        public string OffText { get => offText; set { offText = value; ShowText(); } }

        private void ShowText() => base.Text = Checked ? onText : offText;

        protected override void OnCheckedChanged(EventArgs e)
        {
            base.OnCheckedChanged(e);
            ShowText();
            ValueChanged?.Invoke(this, e);
        }

        public void BeginInit() { }
        public void EndInit() { }
    }
}
