// Stands in for Telerik UI for WinForms: the list element, which holds a list's items and its one
// selected item. It is the main element of RadListControl and the drop-down part of RadDropDownList;
// the control that shows it mirrors its items and selection in a real WinForms list.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using Telerik.WinControls.Enumerations;
using Telerik.WinControls.Primitives;
using Telerik.WinControls.UI.Data;

namespace Telerik.WinControls.UI
{
    public class RadListElement : LightVisualElement
    {
        private object dataSource;
        private string displayMember = string.Empty;
        private string valueMember = string.Empty;
        private int selectedIndex = -1;
        private SortStyle sortStyle;
        private int updateLevel;
        private bool itemsDirty;
        private bool sorting;
        private bool selectFirst;

        public RadListElement()
        {
            Items = new RadListDataItemCollection(this);
        }

        protected override void CreateChildElements()
        {
            Children.Add(new DefaultListControlStackContainer());
            Children.Add(new RadScrollBarElement());
        }

        public RadListDataItemCollection Items { get; }
        public DefaultListControlStackContainer ViewElement => (DefaultListControlStackContainer)Children[0];
        public RadScrollBarElement VScrollBar => (RadScrollBarElement)Children[1];
        public int ItemHeight { get; set; } = 18;

        public event EventHandler<PositionChangingCancelEventArgs> SelectedIndexChanging;
        public event EventHandler<PositionChangedEventArgs> SelectedIndexChanged;
        public event EventHandler<ValueChangedEventArgs> SelectedValueChanged;
        public event EventHandler<ListItemDataBoundEventArgs> ItemDataBound;
        public event EventHandler<VisualItemFormattingEventArgs> VisualItemFormatting;

        /// <summary>For the control that shows the list: the items changed (raised once per update).</summary>
        internal event EventHandler ItemsChanged;
        /// <summary>For the control that shows the list: the selection changed, before the public events.</summary>
        internal event EventHandler SelectionChanged;
        /// <summary>For the control that shows the list: bring this item into view.</summary>
        internal event EventHandler<ListItemDataBoundEventArgs> ScrollRequested;

        public object DataSource
        {
            get => dataSource;
            set
            {
                if (dataSource is IBindingList oldList) oldList.ListChanged -= DataSourceListChanged;
                dataSource = value;
                if (dataSource is IBindingList newList) newList.ListChanged += DataSourceListChanged;
                Rebind();
            }
        }

        public string DisplayMember
        {
            get => displayMember;
            set { displayMember = value ?? string.Empty; RefreshBoundItems(); }
        }

        public string ValueMember
        {
            get => valueMember;
            set { valueMember = value ?? string.Empty; RefreshBoundItems(); }
        }

        public SortStyle SortStyle
        {
            get => sortStyle;
            set { sortStyle = value; SortItems(); OnItemsChanged(); }
        }

        public int SelectedIndex
        {
            get => selectedIndex;
            set => SelectIndex(value < -1 || value >= Items.Count ? -1 : value);
        }

        public RadListDataItem SelectedItem
        {
            get => selectedIndex >= 0 && selectedIndex < Items.Count ? Items[selectedIndex] : null;
            set => SelectedIndex = value == null ? -1 : Items.IndexOf(value);
        }

        public object SelectedValue
        {
            get => SelectedItem?.Value;
            set
            {
                // Telerik takes no value as no choice made: the list keeps its selection (a bound
                // list its first item), as callers that set a value the server may not send expect.
                if (value == null) return;
                var index = -1;
                for (int i = 0; i < Items.Count && index < 0; i++)
                    if (Equals(Items[i].Value, value)) index = i;
                for (int i = 0; i < Items.Count && index < 0; i++)
                    if (ListBinding.SameValue(Items[i].Value, value)) index = i;
                SelectedIndex = index;
            }
        }

        public void BeginUpdate() => updateLevel++;

        public void EndUpdate()
        {
            if (updateLevel > 0 && --updateLevel == 0 && itemsDirty) OnItemsChanged();
            if (updateLevel == 0 && selectFirst) SelectIndex(Items.Count > 0 ? 0 : -1);
        }

        /// <summary>Makes the items again from the data source; the first one is selected (under BeginUpdate, at EndUpdate).</summary>
        public void Rebind()
        {
            if (dataSource == null && Items.All(i => i.DataBoundItem == null)) return;
            BeginUpdate();
            try
            {
                Items.Clear();
                foreach (var row in ListBinding.Rows(dataSource))
                {
                    var item = new RadListDataItem();
                    item.SetBound(row, displayMember, valueMember);
                    Items.Add(item);
                    ItemDataBound?.Invoke(this, new ListItemDataBoundEventArgs(item, row));
                }
            }
            finally { EndUpdate(); }
            if (Items.Count > 0 && updateLevel > 0) selectFirst = true;
            else if (Items.Count > 0) SelectIndex(0);
        }

        public int FindString(string text) => FindString(text, -1);

        /// <summary>The first item after startIndex (wrapping round) whose text starts with the given text, or -1.</summary>
        public int FindString(string text, int startIndex)
        {
            if (string.IsNullOrEmpty(text) || Items.Count == 0) return -1;
            for (int n = 1; n <= Items.Count; n++)
            {
                int i = (startIndex + n + Items.Count) % Items.Count;
                if (Items[i].Text.StartsWith(text, StringComparison.CurrentCultureIgnoreCase)) return i;
            }
            return -1;
        }

        public int FindStringExact(string text) => FindStringExact(text, -1);

        public int FindStringExact(string text, int startIndex)
        {
            if (text == null || Items.Count == 0) return -1;
            for (int n = 1; n <= Items.Count; n++)
            {
                int i = (startIndex + n + Items.Count) % Items.Count;
                if (string.Equals(Items[i].Text, text, StringComparison.CurrentCultureIgnoreCase)) return i;
            }
            return -1;
        }

        public RadListDataItem FindItemExact(string text, bool caseSensitive)
        {
            var comparison = caseSensitive ? StringComparison.CurrentCulture : StringComparison.CurrentCultureIgnoreCase;
            return Items.FirstOrDefault(i => string.Equals(i.Text, text, comparison));
        }

        public void ScrollToItem(RadListDataItem item) => ScrollRequested?.Invoke(this, new ListItemDataBoundEventArgs(item, item?.DataBoundItem));

        /// <summary>
        /// Makes one visual item per data item under ViewElement and raises VisualItemFormatting for
        /// each; called as the list is shown.
        /// </summary>
        internal void CreateVisualItems(object sender, EventHandler<VisualItemFormattingEventArgs> formatting)
        {
            ViewElement.Children.Clear();
            foreach (var item in Items)
            {
                var visual = new RadListVisualItem { Data = item, Text = item.Text };
                if (item.Font != null) visual.Font = item.Font;
                ViewElement.Children.Add(visual);
                var e = new VisualItemFormattingEventArgs(visual);
                VisualItemFormatting?.Invoke(this, e);
                formatting?.Invoke(sender, e);
            }
        }

        /// <summary>Selects an index: SelectedIndexChanging may cancel; then the selection events follow.</summary>
        private void SelectIndex(int index, bool force = false)
        {
            selectFirst = false;
            if (index == selectedIndex && !force) return;
            var changing = new PositionChangingCancelEventArgs(index);
            SelectedIndexChanging?.Invoke(this, changing);
            if (changing.Cancel) { SelectionChanged?.Invoke(this, EventArgs.Empty); return; }
            var oldValue = SelectedValue;
            selectedIndex = index;
            OnPropertyChanged(nameof(SelectedIndex));
            SelectionChanged?.Invoke(this, EventArgs.Empty);
            SelectedIndexChanged?.Invoke(this, new PositionChangedEventArgs(index));
            SelectedValueChanged?.Invoke(this, new ValueChangedEventArgs(index, SelectedValue, oldValue));
        }

        internal void OnItemInserted(int index)
        {
            if (selectedIndex >= index) selectedIndex++;
            OnItemsChanged();
        }

        internal void OnItemReplaced(int index, RadListDataItem old)
        {
            OnItemsChanged();
            if (index == selectedIndex) SelectIndex(index, true);
        }

        internal void OnItemRemoved(int index, RadListDataItem old)
        {
            var gone = index == selectedIndex;
            if (index < selectedIndex) selectedIndex--;
            if (gone) selectedIndex = -1;
            OnItemsChanged();
            if (gone) OnSelectionGone(old.Value);
        }

        internal void OnItemsCleared()
        {
            var gone = selectedIndex != -1;
            selectedIndex = -1;
            OnItemsChanged();
            if (gone) OnSelectionGone(null);
        }

        /// <summary>The selected item left the list: nothing is selected now.</summary>
        private void OnSelectionGone(object oldValue)
        {
            OnPropertyChanged(nameof(SelectedIndex));
            SelectionChanged?.Invoke(this, EventArgs.Empty);
            SelectedIndexChanged?.Invoke(this, new PositionChangedEventArgs(-1));
            SelectedValueChanged?.Invoke(this, new ValueChangedEventArgs(-1, null, oldValue));
        }

        internal void OnItemTextChanged(RadListDataItem item) => OnItemsChanged();

        private void OnItemsChanged()
        {
            if (sorting) return;
            if (updateLevel > 0) { itemsDirty = true; return; }
            itemsDirty = false;
            SortItems();
            ItemsChanged?.Invoke(this, EventArgs.Empty);
        }

        /// <summary>Orders the items by text under SortStyle; the selected item stays selected.</summary>
        private void SortItems()
        {
            if (sortStyle == SortStyle.None || Items.Count < 2) return;
            var selected = SelectedItem;
            var order = Items.OrderBy(i => i.Text, StringComparer.CurrentCultureIgnoreCase).ToList();
            if (sortStyle == SortStyle.Descending) order.Reverse();
            sorting = true;
            try { Items.Reorder(order); }
            finally { sorting = false; }
            if (selected != null) selectedIndex = Items.IndexOf(selected);
        }

        private void RefreshBoundItems()
        {
            if (dataSource == null) return;
            foreach (var item in Items)
                if (item.DataBoundItem != null) item.SetBound(item.DataBoundItem, displayMember, valueMember);
            OnItemsChanged();
        }

        private void DataSourceListChanged(object sender, ListChangedEventArgs e)
        {
            if (e.ListChangedType != ListChangedType.ItemChanged) Rebind();
            else RefreshBoundItems();
        }
    }

    /// <summary>Holds the visual items of a list while it is shown.</summary>
    public class DefaultListControlStackContainer : LightVisualElement { }

    /// <summary>The look of one list item as it is shown; Data is the item it shows.</summary>
    public class RadListVisualItem : LightVisualElement
    {
        public RadListDataItem Data { get; internal set; }
    }
}
