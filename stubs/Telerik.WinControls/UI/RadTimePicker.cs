// Stands in for Telerik UI for WinForms: RadTimePicker is a real DateTimePicker showing a time with
// up-down buttons; its Value is Nothing while it holds no time.
using System;
using System.ComponentModel;
using System.Windows.Forms;

namespace Telerik.WinControls.UI
{
    public class RadTimePicker : DateTimePicker, ISupportInitialize
    {
        private readonly RadElementTree tree;
        private bool isNull = true;
        private bool showing;

        public RadTimePicker()
        {
            tree = new RadElementTree(this, new LightVisualElement());
            ShowUpDown = true;
            Show();
        }

        public RootRadElement RootElement => tree.RootElement;
        public RadElementTree ElementTree => tree;
        public RadElement GetChildAt(int index) => tree.RootElement.GetChildAt(index);
        public string ThemeName { get; set; }
        /// <summary>
        /// These limits are only stored; the clamp in Value uses the DateTimePicker's MinDate and
        /// MaxDate, whereas Telerik's MinValue and MaxValue bound the time.
        /// </summary>
        public DateTime MinValue { get; set; } = DateTime.MinValue;
        public DateTime MaxValue { get; set; } = DateTime.MaxValue;
        /// <summary>
        /// NullText is only stored; a null Value shows as a blank here, whereas Telerik shows this
        /// text.
        /// </summary>
        public string NullText { get; set; } = string.Empty;

        public new DateTime? Value
        {
            get => isNull ? (DateTime?)null : base.Value;
            set
            {
                bool wasNull = isNull;
                isNull = !value.HasValue;
                if (value.HasValue)
                {
                    var v = value.Value < MinDate ? DateTime.Today + value.Value.TimeOfDay : value.Value;
                    base.Value = v > MaxDate ? MaxDate : v;
                }
                Show();
                if (wasNull != isNull) OnValueChanged(EventArgs.Empty);
            }
        }

        private void Show()
        {
            showing = true;
            try
            {
                Format = DateTimePickerFormat.Custom;
                CustomFormat = isNull ? "' '" : CultureTime();
            }
            finally { showing = false; }
        }

        private static string CultureTime() =>
            System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortTimePattern;

        protected override void OnValueChanged(EventArgs e)
        {
            if (showing) return;
            base.OnValueChanged(e);
        }

        protected override void OnKeyDown(KeyEventArgs e)
        {
            if (isNull && e.KeyCode != Keys.Tab) { isNull = false; Show(); }
            base.OnKeyDown(e);
        }

        public void BeginInit() { }
        public void EndInit() { }
    }
}
