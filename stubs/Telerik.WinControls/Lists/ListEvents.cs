// Stands in for Telerik UI for WinForms: the enumerations and event arguments of the drop-down lists,
// list controls and list views.
using System;
using System.ComponentModel;
using System.Windows.Forms;

namespace Telerik.WinControls
{
    public enum RadDropDownStyle { DropDown, DropDownList }
}

namespace Telerik.WinControls.Enumerations
{
    public enum SortStyle { None, Ascending, Descending }
}

namespace Telerik.WinControls.UI.Data
{
    /// <summary>The new selected position (-1 when nothing is selected).</summary>
    public class PositionChangedEventArgs : EventArgs
    {
        public PositionChangedEventArgs(int position) { Position = position; }
        public int Position { get; }
    }

    public class PositionChangingCancelEventArgs : CancelEventArgs
    {
        public PositionChangingCancelEventArgs(int position) { Position = position; }
        public int Position { get; }
    }

    public class ValueChangedEventArgs : EventArgs
    {
        public ValueChangedEventArgs(int position, object newValue, object oldValue)
        {
            Position = position;
            NewValue = newValue;
            OldValue = oldValue;
        }
        public int Position { get; }
        public object NewValue { get; }
        public object OldValue { get; }
    }
}

namespace Telerik.WinControls.UI
{
    public enum ListViewType { ListView, IconsView, DetailsView }
    public enum CheckOnClickMode { Never, FirstClick, SecondClick }

    /// <summary>Raised for each visual item of a list as it is shown; handlers may change its looks.</summary>
    public class VisualItemFormattingEventArgs : EventArgs
    {
        public VisualItemFormattingEventArgs(RadListVisualItem visualItem) { VisualItem = visualItem; }
        public RadListVisualItem VisualItem { get; }
    }

    public class ListItemDataBoundEventArgs : EventArgs
    {
        public ListItemDataBoundEventArgs(RadListDataItem newItem, object dataBoundItem)
        {
            NewItem = newItem;
            DataBoundItem = dataBoundItem;
        }
        public RadListDataItem NewItem { get; }
        public object DataBoundItem { get; }
    }

    public class TokenValidatingEventArgs : EventArgs
    {
        public TokenValidatingEventArgs(string text) { Text = text; }
        public string Text { get; }
        public bool IsValidToken { get; set; } = true;
    }

    public class ListViewItemEventArgs : EventArgs
    {
        public ListViewItemEventArgs(ListViewDataItem item) { Item = item; }
        public ListViewDataItem Item { get; }
    }

    public class ListViewItemMouseEventArgs : ListViewItemEventArgs
    {
        public ListViewItemMouseEventArgs(ListViewDataItem item, MouseEventArgs originalEventArgs) : base(item)
        {
            OriginalEventArgs = originalEventArgs;
        }
        public MouseEventArgs OriginalEventArgs { get; }
    }

    public class ListViewVisualItemEventArgs : EventArgs
    {
        public ListViewVisualItemEventArgs(BaseListViewVisualItem visualItem) { VisualItem = visualItem; }
        public BaseListViewVisualItem VisualItem { get; }
    }
}
