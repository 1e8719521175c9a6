// Stands in for Telerik UI for WinForms: the items of drop-down lists and list controls. An item
// added by the code keeps its own Text and Value; an item made from a data source takes them from the
// list's DisplayMember and ValueMember (the data item itself where the member is empty or missing).
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Linq;

namespace Telerik.WinControls.UI
{
    public class RadListDataItem
    {
        private string text = string.Empty;
        private object value;

        public RadListDataItem() { }
        public RadListDataItem(string text) { this.text = text ?? string.Empty; }
        public RadListDataItem(string text, object value) : this(text) { this.value = value; }

        /// <summary>The list that holds the item (Nothing while it is in none).</summary>
        public RadListElement Owner { get; internal set; }
        public object DataBoundItem { get; internal set; }
        public object Tag { get; set; }
        public bool Enabled { get; set; } = true;
        public Font Font { get; set; }
        public Color ForeColor { get; set; }
        public Image Image { get; set; }

        public string Text
        {
            get => text;
            set
            {
                text = value ?? string.Empty;
                Owner?.OnItemTextChanged(this);
            }
        }

        /// <summary>The value given, or the text for an item made with a text alone.</summary>
        public object Value
        {
            get => value ?? (DataBoundItem == null ? text : null);
            set => this.value = value;
        }

        public int Index => Owner?.Items.IndexOf(this) ?? -1;

        public bool Selected
        {
            get => Owner != null && Owner.SelectedItem == this;
            set
            {
                if (Owner == null) return;
                if (value) Owner.SelectedItem = this;
                else if (Owner.SelectedItem == this) Owner.SelectedIndex = -1;
            }
        }

        internal void SetBound(object item, string displayMember, string valueMember)
        {
            DataBoundItem = item;
            text = Convert.ToString(ListBinding.GetValue(item, displayMember)) ?? string.Empty;
            value = ListBinding.GetValue(item, valueMember);
        }

        public override string ToString() => text;
    }

    public class DescriptionTextListDataItem : RadListDataItem
    {
        public DescriptionTextListDataItem() { }
        public DescriptionTextListDataItem(string text) : base(text) { }
        public string DescriptionText { get; set; } = string.Empty;
    }

    /// <summary>The items of one list; every change is reported to the list that owns them.</summary>
    public class RadListDataItemCollection : Collection<RadListDataItem>
    {
        private readonly RadListElement owner;

        internal RadListDataItemCollection(RadListElement owner) { this.owner = owner; }

        public RadListDataItem Add(string text)
        {
            var item = new RadListDataItem(text);
            Add(item);
            return item;
        }

        public void AddRange(IEnumerable<RadListDataItem> items)
        {
            owner.BeginUpdate();
            try { foreach (var item in items) Add(item); }
            finally { owner.EndUpdate(); }
        }

        public void AddRange(params string[] texts) => AddRange(texts.Select(t => new RadListDataItem(t)));

        /// <summary>Whether an item with this text is in the list.</summary>
        public bool Contains(string text) => this.Any(i => i.Text == text);

        internal void Reorder(IList<RadListDataItem> order)
        {
            Items.Clear();
            foreach (var item in order) Items.Add(item);
        }

        protected override void InsertItem(int index, RadListDataItem item)
        {
            item.Owner?.Items.Remove(item);
            base.InsertItem(index, item);
            item.Owner = owner;
            owner.OnItemInserted(index);
        }

        protected override void SetItem(int index, RadListDataItem item)
        {
            var old = this[index];
            base.SetItem(index, item);
            old.Owner = null;
            item.Owner = owner;
            owner.OnItemReplaced(index, old);
        }

        protected override void RemoveItem(int index)
        {
            var old = this[index];
            base.RemoveItem(index);
            old.Owner = null;
            owner.OnItemRemoved(index, old);
        }

        protected override void ClearItems()
        {
            foreach (var item in this) item.Owner = null;
            base.ClearItems();
            owner.OnItemsCleared();
        }
    }

    /// <summary>Reads data sources and their members for the list controls.</summary>
    internal static class ListBinding
    {
        /// <summary>The rows of a data source: a list, a list source (DataTable ...) or any sequence.</summary>
        internal static IEnumerable<object> Rows(object dataSource)
        {
            if (dataSource == null || dataSource is string) return Enumerable.Empty<object>();
            if (dataSource is IListSource source) return source.GetList().Cast<object>();
            if (dataSource is IEnumerable rows) return rows.Cast<object>();
            return Enumerable.Empty<object>();
        }

        /// <summary>The member's value in a data item; the item itself where the member is empty or missing.</summary>
        internal static object GetValue(object item, string member)
        {
            if (item == null || string.IsNullOrEmpty(member)) return item;
            var property = TypeDescriptor.GetProperties(item).Find(member, true);
            if (property != null) return property.GetValue(item);
            var field = item.GetType().GetField(member);
            return field != null ? field.GetValue(item) : item;
        }

        /// <summary>Whether two values stand for the same thing: equal, or equal as text.</summary>
        internal static bool SameValue(object a, object b)
        {
            if (Equals(a, b)) return true;
            if (a == null || b == null) return false;
            return string.Equals(Convert.ToString(a), Convert.ToString(b), StringComparison.Ordinal);
        }
    }
}
