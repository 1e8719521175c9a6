// Stands in for Telerik UI for WinForms: the types the list views share with the grid (sort
// descriptors, scroll state). The grid family declares them too; where both stand in the assembly,
// keep the grid's copy and drop this file: the list views use only PropertyName, Direction, the
// collection's Add/AddRange/Clear/Count, its CollectionChanged event and ScrollState's names.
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
}
