// Stands in for Telerik UI for WinForms: types the list views share with the grid and command bar
// families (sort descriptors, scroll state, check-on-click mode). Only one copy of each may stand in
// the assembly; whichever family's copy is kept, the list views use only the members below.
using System.Collections.ObjectModel;
using System.ComponentModel;

namespace Telerik.WinControls.Data
{
    public class SortDescriptor
    {
        public SortDescriptor() { }
        public SortDescriptor(string propertyName, ListSortDirection direction)
        {
            PropertyName = propertyName;
            Direction = direction;
        }
        public string PropertyName { get; set; }
        public ListSortDirection Direction { get; set; }
    }

    /// <summary>The sort order of a view; its owner re-sorts when the collection changes.</summary>
    public class SortDescriptorCollection : ObservableCollection<SortDescriptor>
    {
        public void AddRange(params SortDescriptor[] descriptors)
        {
            foreach (var d in descriptors) Add(d);
        }
    }
}

namespace Telerik.WinControls.UI
{
    public enum ScrollState { AutoHide, AlwaysHide, AlwaysShow }
    public enum CheckOnClickMode { Never, FirstClick, SecondClick }
}
