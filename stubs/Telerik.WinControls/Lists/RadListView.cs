// Stands in for Telerik UI for WinForms: RadListView is a real ListView. Its items are
// ListViewDataItems, made by the code or from DataSource (DisplayMember, ValueMember) and ordered by
// SortDescriptors; each is shown as a ListViewItem after VisualItemFormatting has had its say. Without
// columns the list shows one column of texts without a header; IconsView shows large icons.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using Telerik.WinControls.Data;
using Telerik.WinControls.Enumerations;
using Telerik.WinControls.TextPrimitiveUtils;

namespace Telerik.WinControls.UI
{
    public class RadListView : ListView, ISupportInitialize
    {
        private readonly RadElementTree tree;
        private object dataSource;
        private string displayMember = string.Empty;
        private string valueMember = string.Empty;
        private ListViewType viewType = ListViewType.ListView;
        private ListViewDataItem current;
        private int updateLevel;
        private bool syncing;
        private bool selectionPosted;

        public RadListView()
        {
            tree = new RadElementTree(this, new RadListViewElement());
            Items = new ListViewDataItemCollection(this);
            Columns = new ListViewDetailColumnCollection(this);
            SortDescriptors = new SortDescriptorCollection();
            SortDescriptors.CollectionChanged += (s, e) => RefreshView();
            View = View.Details;
            HeaderStyle = ColumnHeaderStyle.None;
            FullRowSelect = true;
            HideSelection = false;
            MultiSelect = false;
            LayoutColumns();
        }

        public RootRadElement RootElement => tree.RootElement;
        public RadElementTree ElementTree => tree;
        public RadElement GetChildAt(int index) => tree.RootElement.GetChildAt(index);
        /// <summary>
        /// ThemeName is only stored here and no theme is applied, unlike Telerik, where setting it
        /// applies the named theme.
        /// </summary>
        public string ThemeName { get; set; }
        public RadListViewElement ListViewElement => (RadListViewElement)tree.MainElement;

        public new ListViewDataItemCollection Items { get; }
        public new ListViewDetailColumnCollection Columns { get; }
        public SortDescriptorCollection SortDescriptors { get; }

        public event EventHandler SelectedItemChanged;
        public event EventHandler<ListViewVisualItemEventArgs> VisualItemFormatting;
        public event EventHandler<ListViewItemEventArgs> ItemMouseDoubleClick;
        public event EventHandler<ListViewItemMouseEventArgs> ItemMouseDown;

        /// <summary>
        /// AllowEdit and AllowRemove are only stored and nothing reads them. Unlike Telerik, where
        /// they let the user edit an item's text or delete items with the Delete key, this stub
        /// allows neither.
        /// </summary>
        public bool AllowEdit { get; set; }
        public bool AllowRemove { get; set; }
        public bool AllowColumnReorder { get; set; }
        public bool AllowColumnResize { get; set; } = true;
        public bool AllowArbitraryItemHeight { get; set; }
        public bool AllowArbitraryItemWidth { get; set; }
        public bool EnableKineticScrolling { get; set; }
        /// <summary>
        /// EnableSorting is not read. SortItems orders the items by SortDescriptors whenever any
        /// are present, unlike Telerik, where sort descriptors take effect only while EnableSorting
        /// is true.
        /// </summary>
        public bool EnableSorting { get; set; }
        public bool SelectLastAddedItem { get; set; }
        public bool ShowColumnHeaders { get; set; } = true;
        public bool AutoScroll { get; set; }
        public Size ItemSize { get; set; } = new Size(200, 20);
        public Size GroupItemSize { get; set; }
        public int ItemSpacing { get; set; }
        public ScrollState HorizontalScrollState { get; set; }

        public ListViewType ViewType
        {
            get => viewType;
            set { viewType = value; View = value == ListViewType.IconsView ? View.LargeIcon : View.Details; LayoutColumns(); }
        }

        public object DataSource
        {
            get => dataSource;
            set { dataSource = value; Rebind(); }
        }

        public string DisplayMember
        {
            get => displayMember;
            set { displayMember = value ?? string.Empty; RefreshBound(); }
        }

        public string ValueMember
        {
            get => valueMember;
            set { valueMember = value ?? string.Empty; RefreshBound(); }
        }

        /// <summary>The current item: the one last selected (Nothing when none is).</summary>
        public ListViewDataItem SelectedItem
        {
            get => current;
            set => Select(value == null ? new ListViewDataItem[0] : new[] { value });
        }

        public int SelectedIndex
        {
            get => current == null ? -1 : Items.IndexOf(current);
            set => SelectedItem = value >= 0 && value < Items.Count ? Items[value] : null;
        }

        public new IReadOnlyList<ListViewDataItem> SelectedItems => Items.Where(i => i.Selected).ToList();

        public IReadOnlyList<ListViewDataItem> CheckedItems => Items.Where(i => i.CheckState == ToggleState.On).ToList();

        public ListViewDataItem FindItemByKey(object key) => Items.FirstOrDefault(i => ListBinding.SameValue(i.Key, key));

        public new void BeginUpdate() { updateLevel++; base.BeginUpdate(); }

        public new void EndUpdate()
        {
            base.EndUpdate();
            if (updateLevel > 0 && --updateLevel == 0) RefreshView();
        }

        /// <summary>Selects exactly these items; the last becomes the current one.</summary>
        public void Select(ListViewDataItem[] items)
        {
            var old = current;
            foreach (var item in Items) item.selected = items.Contains(item);
            current = items.LastOrDefault(i => i.Owner == this);
            SyncSelection();
            if (old != current) OnSelectionChanged();
        }

        private void OnSelectionChanged()
        {
            base.OnSelectedIndexChanged(EventArgs.Empty);
            SelectedItemChanged?.Invoke(this, EventArgs.Empty);
        }

        private void Rebind()
        {
            var old = current;
            current = null;
            Items.ClearCore();
            foreach (var row in ListBinding.Rows(dataSource))
            {
                var item = new ListViewDataItem();
                item.SetBound(row, displayMember, valueMember);
                Items.AddCore(item);
            }
            RefreshView();
            if (Items.Count > 0) SelectedIndex = 0;
            else if (old != null) OnSelectionChanged();
        }

        private void RefreshBound()
        {
            foreach (var item in Items.Where(i => i.DataBoundItem != null)) item.SetBound(item.DataBoundItem, displayMember, valueMember);
            RefreshView();
        }

        /// <summary>After the items changed: the current item stays current while it is in the list.</summary>
        internal void OnItemsChanged(ListViewDataItem added)
        {
            if (current != null && current.Owner != this)
            {
                current = null;
                OnSelectionChanged();
            }
            if (added != null && SelectLastAddedItem) { SelectedItem = added; return; }
            RefreshView();
        }

        /// <summary>Shows the items as ListViewItems, sorted, each after VisualItemFormatting.</summary>
        internal void RefreshView()
        {
            if (updateLevel > 0) return;
            SortItems();
            syncing = true;
            try
            {
                base.BeginUpdate();
                base.Items.Clear();
                foreach (var item in Items) base.Items.Add(CreateViewItem(item));
                base.EndUpdate();
            }
            finally { syncing = false; }
            LayoutColumns();
        }

        private ListViewItem CreateViewItem(ListViewDataItem item)
        {
            var visual = new BaseListViewVisualItem(item, CheckBoxes);
            VisualItemFormatting?.Invoke(this, new ListViewVisualItemEventArgs(visual));
            var view = new ListViewItem(PlainText(visual.Text)) { Tag = item, Selected = item.Selected };
            view.Checked = item.CheckState == ToggleState.On;
            if (visual.Font != Font) view.Font = visual.Font;
            foreach (var column in Columns.Skip(1))
                view.SubItems.Add(Convert.ToString(item[column.Name]));
            return view;
        }

        /// <summary>The words of a markup text (&lt;html&gt;...), one line each.</summary>
        private string PlainText(string text) => TextPrimitiveHtmlImpl.PlainText(text, Font, " ");

        private void SortItems()
        {
            if (SortDescriptors.Count == 0 || Items.Count < 2) return;
            IOrderedEnumerable<ListViewDataItem> order = null;
            foreach (var d in SortDescriptors)
            {
                Func<ListViewDataItem, object> key = i => i.SortValue(d.PropertyName);
                var comparer = Comparer<object>.Create(CompareValues);
                if (order == null)
                    order = d.Direction == ListSortDirection.Ascending ? Items.OrderBy(key, comparer) : Items.OrderByDescending(key, comparer);
                else
                    order = d.Direction == ListSortDirection.Ascending ? order.ThenBy(key, comparer) : order.ThenByDescending(key, comparer);
            }
            Items.Reorder(order.ToList());
        }

        private static int CompareValues(object a, object b)
        {
            if (a == null || b == null) return a == null ? (b == null ? 0 : -1) : 1;
            if (a is string || b is string) return string.Compare(Convert.ToString(a), Convert.ToString(b), StringComparison.CurrentCultureIgnoreCase);
            return a is IComparable c && a.GetType() == b.GetType() ? c.CompareTo(b) : string.Compare(a.ToString(), b.ToString(), StringComparison.CurrentCulture);
        }

        private void SyncSelection()
        {
            syncing = true;
            try
            {
                foreach (ListViewItem view in base.Items)
                {
                    var item = (ListViewDataItem)view.Tag;
                    if (view.Selected != item.Selected) view.Selected = item.Selected;
                    if (item == current) view.Focused = true;
                }
                if (current != null && current.Index >= 0 && current.Index < base.Items.Count) base.Items[current.Index].EnsureVisible();
            }
            finally { syncing = false; }
        }

        internal void SyncCheck(ListViewDataItem item)
        {
            int index = Items.IndexOf(item);
            if (index < 0 || index >= base.Items.Count) return;
            syncing = true;
            try { base.Items[index].Checked = item.CheckState == ToggleState.On; }
            finally { syncing = false; }
        }

        /// <summary>One column spanning the list where the code made none; else the code's columns.</summary>
        private void LayoutColumns()
        {
            base.Columns.Clear();
            if (Columns.Count == 0)
            {
                HeaderStyle = ColumnHeaderStyle.None;
                base.Columns.Add(string.Empty, Math.Max(ClientSize.Width - 4, 50));
                return;
            }
            HeaderStyle = ShowColumnHeaders && viewType == ListViewType.DetailsView ? ColumnHeaderStyle.Nonclickable : ColumnHeaderStyle.None;
            foreach (var column in Columns) base.Columns.Add(column.Name, column.HeaderText, column.Width);
        }

        protected override void OnResize(EventArgs e)
        {
            base.OnResize(e);
            if (Columns.Count == 0 && base.Columns.Count == 1) base.Columns[0].Width = Math.Max(ClientSize.Width - 4, 50);
        }

        /// <summary>A selection made in the list: the items follow once the list has settled.</summary>
        protected override void OnSelectedIndexChanged(EventArgs e)
        {
            if (syncing) return;
            if (!IsHandleCreated) { base.OnSelectedIndexChanged(e); return; }
            if (selectionPosted) return;
            selectionPosted = true;
            BeginInvoke((Action)TakeSelection);
        }

        private void TakeSelection()
        {
            selectionPosted = false;
            var selected = base.SelectedItems.Cast<ListViewItem>().Select(v => (ListViewDataItem)v.Tag).ToList();
            var focused = FocusedItem?.Tag as ListViewDataItem;
            if (focused != null && selected.Remove(focused)) selected.Add(focused);
            var old = current;
            foreach (var item in Items) item.selected = selected.Contains(item);
            current = selected.LastOrDefault();
            if (old != current) OnSelectionChanged();
        }

        protected override void OnItemCheck(ItemCheckEventArgs ice)
        {
            base.OnItemCheck(ice);
            if (syncing || ice.Index < 0 || ice.Index >= Items.Count) return;
            Items[ice.Index].checkState = ice.NewValue == CheckState.Checked ? ToggleState.On : ToggleState.Off;
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            if (GetItemAt(e.X, e.Y)?.Tag is ListViewDataItem item) ItemMouseDown?.Invoke(this, new ListViewItemMouseEventArgs(item, e));
        }

        protected override void OnMouseDoubleClick(MouseEventArgs e)
        {
            base.OnMouseDoubleClick(e);
            if (GetItemAt(e.X, e.Y)?.Tag is ListViewDataItem item) ItemMouseDoubleClick?.Invoke(this, new ListViewItemEventArgs(item));
        }

        public void BeginInit() { }
        public void EndInit() { }
    }

    /// <summary>A list view with a check box on each item.</summary>
    public class RadCheckedListBox : RadListView
    {
        public RadCheckedListBox()
        {
            CheckBoxes = true;
        }

        /// <summary>
        /// CheckOnClickMode is only stored here, so a click on an item never toggles its check box.
        /// In Telerik this property decides whether and when a click checks the item.
        /// </summary>
        public CheckOnClickMode CheckOnClickMode { get; set; }

        public void UncheckAllItems()
        {
            foreach (var item in Items) item.CheckState = ToggleState.Off;
        }
    }

    public class ListViewDataItem
    {
        private readonly Dictionary<string, object> values = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);
        private string text = string.Empty;
        private object value;
        internal bool selected;
        internal ToggleState checkState;

        public ListViewDataItem() { }
        public ListViewDataItem(string text) { this.text = text ?? string.Empty; }
        public ListViewDataItem(string text, string[] values) : this(text)
        {
            for (int i = 0; i < values.Length; i++) this.values[i.ToString()] = values[i];
        }

        public RadListView Owner { get; internal set; }
        public object DataBoundItem { get; private set; }
        public object Tag { get; set; }
        public object Key { get; set; }
        /// <summary>
        /// Image is never given to the ListViewItem that CreateViewItem makes, so item images are
        /// not shown here, unlike Telerik, which draws the image beside the item's text.
        /// </summary>
        public Image Image { get; set; }
        public bool Enabled { get; set; } = true;
        public int Index => Owner?.Items.IndexOf(this) ?? -1;

        public string Text
        {
            get => text;
            set { text = value ?? string.Empty; Owner?.RefreshView(); }
        }

        public object Value
        {
            get => value ?? (DataBoundItem == null ? text : null);
            set => this.value = value;
        }

        public bool Selected
        {
            get => selected;
            set
            {
                if (Owner == null) { selected = value; return; }
                if (value) Owner.SelectedItem = this;
                else if (selected) Owner.SelectedItem = null;
            }
        }

        public ToggleState CheckState
        {
            get => checkState;
            set { checkState = value; Owner?.SyncCheck(this); }
        }

        /// <summary>A named value: the data item's property of that name, else one the code set.</summary>
        public object this[string name]
        {
            get
            {
                if (DataBoundItem != null)
                {
                    var property = TypeDescriptor.GetProperties(DataBoundItem).Find(name, true);
                    if (property != null) return property.GetValue(DataBoundItem);
                }
                return values.TryGetValue(name, out var v) ? v : null;
            }
            set => values[name] = value;
        }

        internal void SetBound(object row, string displayMember, string valueMember)
        {
            DataBoundItem = row;
            text = Convert.ToString(ListBinding.GetValue(row, displayMember)) ?? string.Empty;
            value = ListBinding.GetValue(row, valueMember);
        }

        /// <summary>The value a sort descriptor orders by: the item's own Text/Value/Key, or a named value.</summary>
        internal object SortValue(string name)
        {
            switch (name)
            {
                case nameof(Text): return Text;
                case nameof(Value): return Value;
                case nameof(Key): return Key;
                default: return this[name];
            }
        }

        public override string ToString() => text;
    }

    public class ListViewDataItemCollection : Collection<ListViewDataItem>
    {
        private readonly RadListView owner;
        private bool quiet;

        internal ListViewDataItemCollection(RadListView owner) { this.owner = owner; }

        public ListViewDataItem Add(string text)
        {
            var item = new ListViewDataItem(text);
            Add(item);
            return item;
        }

        public void AddRange(params ListViewDataItem[] items)
        {
            owner.BeginUpdate();
            try { foreach (var item in items) Add(item); }
            finally { owner.EndUpdate(); }
        }

        internal void AddCore(ListViewDataItem item) { quiet = true; try { Add(item); } finally { quiet = false; } }
        internal void ClearCore() { quiet = true; try { Clear(); } finally { quiet = false; } }

        internal void Reorder(IList<ListViewDataItem> order)
        {
            Items.Clear();
            foreach (var item in order) Items.Add(item);
        }

        protected override void InsertItem(int index, ListViewDataItem item)
        {
            item.Owner?.Items.Remove(item);
            base.InsertItem(index, item);
            item.Owner = owner;
            if (!quiet) owner.OnItemsChanged(item);
        }

        protected override void SetItem(int index, ListViewDataItem item)
        {
            this[index].Owner = null;
            base.SetItem(index, item);
            item.Owner = owner;
            if (!quiet) owner.OnItemsChanged(null);
        }

        protected override void RemoveItem(int index)
        {
            var item = this[index];
            base.RemoveItem(index);
            item.Owner = null;
            item.selected = false;
            if (!quiet) owner.OnItemsChanged(null);
        }

        protected override void ClearItems()
        {
            foreach (var item in this) { item.Owner = null; item.selected = false; }
            base.ClearItems();
            if (!quiet) owner.OnItemsChanged(null);
        }
    }

    public class ListViewDetailColumn
    {
        public ListViewDetailColumn(string name) : this(name, name) { }
        public ListViewDetailColumn(string name, string headerText)
        {
            Name = name;
            HeaderText = headerText;
        }
        public string Name { get; }
        public string HeaderText { get; set; }
        public int Width { get; set; } = 100;
        /// <summary>
        /// Visible is not read. LayoutColumns adds every column to the ListView whatever its
        /// Visible value, unlike Telerik, which leaves hidden columns out of the details view.
        /// </summary>
        public bool Visible { get; set; } = true;
    }

    public class ListViewDetailColumnCollection : Collection<ListViewDetailColumn>
    {
        private readonly RadListView owner;

        internal ListViewDetailColumnCollection(RadListView owner) { this.owner = owner; }

        public void AddRange(params ListViewDetailColumn[] columns)
        {
            foreach (var c in columns) Add(c);
        }

        protected override void InsertItem(int index, ListViewDetailColumn item) { base.InsertItem(index, item); owner.RefreshView(); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); owner.RefreshView(); }
        protected override void ClearItems() { base.ClearItems(); owner.RefreshView(); }
    }

    /// <summary>Children: 0 the view element (children: 0 the items, 1 the scroll bar).</summary>
    public class RadListViewElement : LightVisualElement
    {
        protected override void CreateChildElements() => Children.Add(new BaseListViewElement());
        public BaseListViewElement ViewElement => (BaseListViewElement)Children[0];
    }

    public class BaseListViewElement : LightVisualElement
    {
        protected override void CreateChildElements()
        {
            Children.Add(new LightVisualElement());
            Children.Add(new RadScrollBarElement());
        }
    }

    /// <summary>The look of one list view item as it is shown. Children: 0 its check box.</summary>
    public class BaseListViewVisualItem : LightVisualElement
    {
        internal BaseListViewVisualItem(ListViewDataItem data, bool checkBox)
        {
            Data = data;
            Text = data.Text;
            Children.Add(new ListViewItemCheckbox { Visibility = checkBox ? ElementVisibility.Visible : ElementVisibility.Collapsed });
        }

        public ListViewDataItem Data { get; }
        public Padding BorderThickness { get; set; }
    }

    public class ListViewItemCheckbox : LightVisualElement { }
}
