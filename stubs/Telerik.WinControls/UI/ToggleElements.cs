// Stands in for Telerik UI for WinForms: the check box, radio and toggle button elements. As the main
// element of a control they follow the control's state; hosted by a strip they keep their own.
using System;
using Telerik.WinControls.Enumerations;

namespace Telerik.WinControls.UI
{
    public delegate void StateChangedEventHandler(object sender, StateChangedEventArgs args);
    public delegate void StateChangingEventHandler(object sender, StateChangingEventArgs args);

    public class StateChangedEventArgs : EventArgs
    {
        public StateChangedEventArgs(ToggleState toggleState) { ToggleState = toggleState; }
        public ToggleState ToggleState { get; }
    }

    public class StateChangingEventArgs : System.ComponentModel.CancelEventArgs
    {
        public StateChangingEventArgs(ToggleState oldValue, ToggleState newValue, bool cancel) : base(cancel)
        {
            OldValue = oldValue;
            NewValue = newValue;
        }
        public ToggleState OldValue { get; }
        public ToggleState NewValue { get; }
    }

    public class RadToggleButtonElement : RadButtonElement
    {
        private ToggleState toggleState;

        public event StateChangingEventHandler ToggleStateChanging;
        public event StateChangedEventHandler ToggleStateChanged;

        public ToggleState ToggleState
        {
            get => toggleState;
            set
            {
                if (value == toggleState) return;
                var changing = new StateChangingEventArgs(toggleState, value, false);
                ToggleStateChanging?.Invoke(this, changing);
                if (changing.Cancel) return;
                toggleState = value;
                OnPropertyChanged(nameof(ToggleState));
                ToggleStateChanged?.Invoke(this, new StateChangedEventArgs(value));
            }
        }

        public bool IsChecked
        {
            get => ToggleState == ToggleState.On;
            set => ToggleState = value ? ToggleState.On : ToggleState.Off;
        }

        public bool Checked { get => IsChecked; set => IsChecked = value; }
        public bool ReadOnly { get; set; }

        /// <summary>A click on a hosted element turns it over, as a click on the control does.</summary>
        protected internal override void OnClick(EventArgs e)
        {
            if (!ReadOnly && ElementTree == null) Toggle();
            base.OnClick(e);
        }

        protected virtual void Toggle() => IsChecked = !IsChecked;
    }

    public class RadCheckBoxElement : RadToggleButtonElement { }

    public class RadRadioButtonElement : RadToggleButtonElement
    {
        protected override void Toggle() => IsChecked = true;
    }
}
