// Stands in for Telerik UI for WinForms: RadToggleButton and RadCheckBox are real CheckBoxes (as a
// button and as a box). ToggleStateChanging comes before a click or a set ToggleState takes effect
// and can cancel it; ToggleStateChanged follows every change of state.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using Telerik.WinControls.Enumerations;

namespace Telerik.WinControls.UI
{
    /// <summary>
    /// Only stored in this stub; nothing here draws by it, while in Telerik DisplayStyle chooses
    /// whether the button shows its image, its text or both.
    /// </summary>
    public class RadToggleButton : CheckBox, ISupportInitialize
    {
        private readonly RadElementTree tree;

        public RadToggleButton() : this(new RadToggleButtonElement())
        {
            Appearance = Appearance.Button;
            TextAlign = ContentAlignment.MiddleCenter;
        }

        protected RadToggleButton(RadToggleButtonElement element)
        {
            tree = new RadElementTree(this, element);
        }

        public RootRadElement RootElement => tree.RootElement;
        public RadElementTree ElementTree => tree;
        public RadElement GetChildAt(int index) => tree.RootElement.GetChildAt(index);
        /// <summary>
        /// ThemeName is only kept as a string in this stub; in Telerik, setting it applies that
        /// theme's look to the control.
        /// </summary>
        public string ThemeName { get; set; }
        public RadToggleButtonElement ButtonElement => (RadToggleButtonElement)tree.MainElement;
        public bool ReadOnly { get; set; }
        public DisplayStyle DisplayStyle { get; set; } = DisplayStyle.ImageAndText;
        public ContentAlignment TextAlignment { get => TextAlign; set => TextAlign = value; }
        public ContentAlignment ImageAlignment { get => ImageAlign; set => ImageAlign = value; }

        public event StateChangingEventHandler ToggleStateChanging;
        public event StateChangedEventHandler ToggleStateChanged;

        public ToggleState ToggleState
        {
            get => ToToggle(CheckState);
            set
            {
                if (value == ToggleState || !Allow(value)) return;
                CheckState = value == ToggleState.On ? CheckState.Checked : value == ToggleState.Off ? CheckState.Unchecked : CheckState.Indeterminate;
            }
        }

        public bool IsChecked
        {
            get => Checked;
            set => ToggleState = value ? ToggleState.On : ToggleState.Off;
        }

        private static ToggleState ToToggle(CheckState s) =>
            s == CheckState.Checked ? ToggleState.On : s == CheckState.Unchecked ? ToggleState.Off : ToggleState.Indeterminate;

        private bool Allow(ToggleState next)
        {
            var e = new StateChangingEventArgs(ToggleState, next, false);
            OnToggleStateChanging(e);
            return !e.Cancel;
        }

        protected virtual void OnToggleStateChanging(StateChangingEventArgs e) => ToggleStateChanging?.Invoke(this, e);
        protected virtual void OnToggleStateChanged(StateChangedEventArgs e) => ToggleStateChanged?.Invoke(this, e);

        protected override void OnClick(EventArgs e)
        {
            if (ReadOnly) return;
            var next = CheckState == CheckState.Checked ? (ThreeState ? ToggleState.Indeterminate : ToggleState.Off) : CheckState == CheckState.Indeterminate ? ToggleState.Off : ToggleState.On;
            if (!Allow(next)) return;
            base.OnClick(e);
        }

        // Mono's CheckBox raises only CheckedChanged when Checked is set (and on a click), .NET both
        // events: whichever comes, CheckStateChanged and ToggleStateChanged are raised once per
        // change of state.
        private ToggleState raisedState = ToggleState.Off;
        private CheckState raisedCheckState = CheckState.Unchecked;

        protected override void OnCheckedChanged(EventArgs e)
        {
            base.OnCheckedChanged(e);
            OnCheckStateChanged(e);
        }

        protected override void OnCheckStateChanged(EventArgs e)
        {
            if (CheckState != raisedCheckState)
            {
                raisedCheckState = CheckState;
                base.OnCheckStateChanged(e);
            }
            RaiseToggleStateChanged();
        }

        private void RaiseToggleStateChanged()
        {
            if (ToggleState == raisedState) return;
            raisedState = ToggleState;
            OnToggleStateChanged(new StateChangedEventArgs(raisedState));
        }

        public void BeginInit() { }
        public void EndInit() { }
    }

    public class RadCheckBox : RadToggleButton
    {
        public RadCheckBox() : base(new RadCheckBoxElement()) { }

        public new RadCheckBoxElement ButtonElement => (RadCheckBoxElement)base.ButtonElement;
        public ContentAlignment CheckAlignment { get => CheckAlign; set => CheckAlign = value; }
    }
}
