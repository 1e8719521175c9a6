// Stands in for Telerik UI for WinForms: the arguments of TextChanging, raised before text changes.
using System.ComponentModel;

namespace Telerik.WinControls
{
    public delegate void TextChangingEventHandler(object sender, TextChangingEventArgs e);

    public class TextChangingEventArgs : CancelEventArgs
    {
        public TextChangingEventArgs(string oldValue, string newValue)
        {
            OldValue = oldValue;
            NewValue = newValue;
        }

        public string OldValue { get; }
        public string NewValue { get; }
    }
}
