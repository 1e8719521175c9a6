// Stands in for Telerik UI for WinForms: the children of an element.
using System.Collections.ObjectModel;

namespace Telerik.WinControls
{
    public class RadElementCollection : Collection<RadElement>
    {
        private readonly RadElement owner;

        public RadElementCollection(RadElement owner) { this.owner = owner; }

        public RadElement Owner => owner;

        public void AddRange(params RadElement[] elements)
        {
            foreach (var e in elements) Add(e);
        }

        protected override void InsertItem(int index, RadElement item)
        {
            item.Parent?.Children.Remove(item);
            base.InsertItem(index, item);
            item.Parent = owner;
        }

        protected override void SetItem(int index, RadElement item)
        {
            this[index].Parent = null;
            base.SetItem(index, item);
            item.Parent = owner;
        }

        protected override void RemoveItem(int index)
        {
            this[index].Parent = null;
            base.RemoveItem(index);
        }

        protected override void ClearItems()
        {
            foreach (var e in this) e.Parent = null;
            base.ClearItems();
        }
    }
}
