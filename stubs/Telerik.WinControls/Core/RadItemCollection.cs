// Stands in for Telerik UI for WinForms: the Items of strips, menus and other item hosts. A host
// listens to ItemsChanged to show the items it holds.
using System;
using System.Collections.ObjectModel;

namespace Telerik.WinControls
{
    public class RadItemCollection<T> : Collection<T> where T : RadItem
    {
        public event EventHandler ItemsChanged;

        public void AddRange(params T[] items)
        {
            foreach (var item in items) Add(item);
        }

        protected override void InsertItem(int index, T item) { base.InsertItem(index, item); OnItemsChanged(); }
        protected override void SetItem(int index, T item) { base.SetItem(index, item); OnItemsChanged(); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); OnItemsChanged(); }
        protected override void ClearItems() { base.ClearItems(); OnItemsChanged(); }

        protected virtual void OnItemsChanged() => ItemsChanged?.Invoke(this, EventArgs.Empty);
    }

    public class RadItemCollection : RadItemCollection<RadItem> { }
}
