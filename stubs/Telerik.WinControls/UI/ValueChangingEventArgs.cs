// Stands in for Telerik UI for WinForms: raised before an editor's value changes; Cancel keeps the old one.
using System.ComponentModel;

namespace Telerik.WinControls.UI
{
    public delegate void ValueChangingEventHandler(object sender, ValueChangingEventArgs e);

    public class ValueChangingEventArgs : CancelEventArgs
    {
        public ValueChangingEventArgs(object newValue) : this(newValue, null) { }

        public ValueChangingEventArgs(object newValue, object oldValue)
        {
            NewValue = newValue;
            OldValue = oldValue;
        }

        public object NewValue { get; set; }
        public object OldValue { get; }
    }
}
