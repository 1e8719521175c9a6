// Stands in for Telerik UI for WinForms: the grid template (columns, rows, binding, sorting,
// filtering, grouping, child templates with their relations, summary rows) and the view definitions.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Collections.Specialized;
using System.ComponentModel;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using Telerik.WinControls.Data;

namespace Telerik.WinControls.UI
{
    /// <summary>
    /// Imitates the Telerik WinForms grid template. It turns a data source into row objects,
    /// generates columns from the items' properties when the template has no columns of its own,
    /// and keeps the rows in step with the change events of an IBindingList. The shown rows are
    /// computed lazily in View: visible rows, then filtered, then ordered by the group keys ahead
    /// of the sort keys. That result is cached until OnViewChanged clears it; descriptor, summary,
    /// relation and row changes all call OnViewChanged, and it passes up to the parent template and
    /// the owning grid. Group rows are kept by their key path, so repeated groupings reuse the same
    /// objects. Child rows come from the grid's relations by equal column values, and summary items
    /// aggregate the data rows of a view or group.
    /// </summary>
    public enum GridViewAutoSizeColumnsMode { None, Fill, FitToContent }
    public enum ScrollState { AutoHide, AlwaysShow, AlwaysHide }
    public enum SystemRowPosition { Top, Bottom }
    public enum GridViewSelectionMode { FullRowSelect, CellSelect }
    public enum CopyPasteMode { Disabled, Enabled }
    public enum GridExpandAnimationType { None, Fade, Accordion, Slide }
    public enum RadGridViewNewRowEnterKeyMode { None, EnterMovesToNextCell, EnterMovesToLastAddedRow, EnterMovesToNextRow }
    public enum GridAggregateFunction { None, Count, Sum, Avg, Min, Max, First, Last }

    /// <summary>The rows of a template as the grid shows them: filtered, grouped and sorted.</summary>
    public class GridViewInfo : IHierarchicalRow
    {
        public GridViewInfo(GridViewTemplate template) { ViewTemplate = template; }
        public GridViewTemplate ViewTemplate { get; }
        public GridViewChildRowCollection ChildRows => ViewTemplate.ChildRows;
        public GridViewRowCollection Rows => ViewTemplate.Rows;
    }

    public class GridViewTemplate : ISupportInitialize
    {
        private object dataSource;
        private string dataMember = string.Empty;
        private IList boundList;
        private PropertyDescriptorCollection itemProperties;
        private readonly List<GridViewColumn> generatedColumns = new List<GridViewColumn>();
        private List<GridViewRowInfo> view;
        private readonly Dictionary<string, GridViewGroupRowInfo> groupRows = new Dictionary<string, GridViewGroupRowInfo>();
        private bool enableSorting = true, enableFiltering, enableGrouping = true;

        public GridViewTemplate()
        {
            MasterViewInfo = new GridViewInfo(this);
            Columns = new GridViewColumnCollection(this);
            Rows = new GridViewRowCollection(this);
            Templates = new GridViewTemplateCollection(this);
            SortDescriptors.CollectionChanged += (s, e) => OnViewChanged();
            FilterDescriptors.CollectionChanged += (s, e) => OnViewChanged();
            GroupDescriptors.CollectionChanged += (s, e) => OnViewChanged();
            SummaryRowsBottom.Changed += (s, e) => OnViewChanged();
            SummaryRowsTop.Changed += (s, e) => OnViewChanged();
            SummaryRowGroupHeaders.Changed += (s, e) => OnViewChanged();
        }

        /// <summary>The grid that shows the template (through the parent template for a child one).</summary>
        public RadGridView Owner => owner ?? Parent?.Owner;
        internal RadGridView owner;

        public GridViewTemplate Parent { get; internal set; }
        public GridViewInfo MasterViewInfo { get; }
        public GridViewColumnCollection Columns { get; }
        public GridViewRowCollection Rows { get; }
        public GridViewTemplateCollection Templates { get; }
        public SortDescriptorCollection SortDescriptors { get; } = new SortDescriptorCollection();
        public FilterDescriptorCollection FilterDescriptors { get; } = new FilterDescriptorCollection();
        public GroupDescriptorCollection GroupDescriptors { get; } = new GroupDescriptorCollection();
        public GridViewSummaryRowItemCollection SummaryRowsBottom { get; } = new GridViewSummaryRowItemCollection();
        public GridViewSummaryRowItemCollection SummaryRowsTop { get; } = new GridViewSummaryRowItemCollection();
        /// <summary>Summaries shown in each group's header, over the group's rows.</summary>
        public GridViewSummaryRowItemCollection SummaryRowGroupHeaders { get; } = new GridViewSummaryRowItemCollection();
        public IGridViewDefinition ViewDefinition { get; set; } = new TableViewDefinition();

        public string Caption { get; set; }
        public bool ReadOnly { get; set; }
        public bool AllowAddNewRow { get; set; } = true;
        public bool AllowDeleteRow { get; set; } = true;
        public bool AllowEditRow { get; set; } = true;
        public bool AutoGenerateColumns { get; set; } = true;
        public bool ShowRowHeaderColumn { get; set; } = true;
        public bool ShowColumnHeaders { get; set; } = true;
        public bool ShowFilteringRow { get; set; } = true;
        public bool ShowHeaderCellButtons { get; set; }
        public bool ShowTotals { get; set; }
        public bool ShowParentGroupSummaries { get; set; }
        public bool ShowChildViewCaptions { get; set; }
        public bool AllowColumnReorder { get; set; } = true;
        public bool AllowColumnResize { get; set; } = true;
        public bool AllowColumnChooser { get; set; } = true;
        public bool AllowColumnHeaderContextMenu { get; set; } = true;
        public bool AllowRowHeaderContextMenu { get; set; } = true;
        public bool AllowCellContextMenu { get; set; } = true;
        public bool AllowDragToGroup { get; set; } = true;
        public bool AllowRowResize { get; set; } = true;
        public bool AllowRowReorder { get; set; }
        /// <summary>Whether groups start expanded (groups made anew take the setting).</summary>
        public bool AutoExpandGroups
        {
            get => autoExpandGroups;
            set { autoExpandGroups = value; groupRows.Clear(); OnViewChanged(); }
        }
        private bool autoExpandGroups;
        /// <summary>
        /// Setting this changes nothing in this stub, since View never splits the rows into pages;
        /// in Telerik, enabling paging shows the rows one page at a time, PageSize rows per page.
        /// </summary>
        public bool EnablePaging { get; set; }
        public bool EnableAlternatingRowColor { get; set; }
        public bool EnableCustomFiltering { get; set; }
        public bool SelectLastAddedRow { get; set; } = true;
        public bool MultiSelect { get; set; }
        public ScrollState VerticalScrollState { get; set; }
        public ScrollState HorizontalScrollState { get; set; }
        public SystemRowPosition AddNewRowPosition { get; set; } = SystemRowPosition.Top;

        public GridViewAutoSizeColumnsMode AutoSizeColumnsMode
        {
            get => autoSizeColumnsMode;
            set { autoSizeColumnsMode = value; OnColumnsChanged(); }
        }
        private GridViewAutoSizeColumnsMode autoSizeColumnsMode;

        /// <summary>Whether the sort descriptors (and header clicks) sort the rows.</summary>
        public bool EnableSorting { get => enableSorting; set { enableSorting = value; OnViewChanged(); } }
        /// <summary>Whether the filter descriptors filter the rows.</summary>
        public bool EnableFiltering { get => enableFiltering; set { enableFiltering = value; OnViewChanged(); } }
        /// <summary>Whether the group descriptors group the rows.</summary>
        public bool EnableGrouping { get => enableGrouping; set { enableGrouping = value; OnViewChanged(); } }

        public int RowCount => Rows.Count;
        public int ColumnCount => Columns.Count;
        public int HierarchyLevel => Parent == null ? 0 : Parent.HierarchyLevel + 1;
        internal bool IsBound => boundList != null;

        #region Binding

        public string DataMember
        {
            get => dataMember;
            set { dataMember = value ?? string.Empty; if (dataSource != null) Bind(); }
        }

        /// <summary>A list, DataTable, DataSet (with DataMember), BindingSource or any IEnumerable; each item is a row.</summary>
        public object DataSource
        {
            get => dataSource;
            set
            {
                if (ReferenceEquals(dataSource, value) && value != null) { Bind(); return; }
                dataSource = value;
                Bind();
            }
        }

        private void Bind()
        {
            if (boundList is IBindingList old) old.ListChanged -= OnListChanged;
            boundList = null;
            itemProperties = null;
            if (dataSource != null)
            {
                var list = ListBindingHelper.GetList(dataSource, dataMember);
                boundList = list as IList ?? (list as IEnumerable)?.Cast<object>().ToList() ?? new List<object> { list };
                itemProperties = boundList is ITypedList typed ? typed.GetItemProperties(null)
                    : TypeDescriptor.GetProperties(ListBindingHelper.GetListItemType(boundList));
                if (itemProperties.Count == 0 && boundList.Count > 0 && boundList[0] != null)
                    itemProperties = TypeDescriptor.GetProperties(boundList[0]);
            }
            // Columns are generated for a template bound with none of its own (as the Designer's are);
            // one that got them on an earlier binding gets them again.
            bool generate = AutoGenerateColumns && (generatedColumns.Count > 0 || Columns.Count == 0);
            foreach (var c in generatedColumns) Columns.Remove(c);
            generatedColumns.Clear();
            if (boundList != null && generate) GenerateColumns();
            if (boundList is IBindingList bl) bl.ListChanged += OnListChanged;
            foreach (var r in Rows.List) r.ViewInfo = null;
            Rows.List.Clear();
            if (boundList != null)
                foreach (var item in boundList) Rows.List.Add(CreateRowInfo(item));
            OnRowsChanged();
            Owner?.OnDataBound(this);
        }

        private void GenerateColumns()
        {
            foreach (PropertyDescriptor p in itemProperties)
            {
                if (!p.IsBrowsable || Columns.Any(c => string.Equals(c.FieldName, p.Name, StringComparison.OrdinalIgnoreCase))) continue;
                if (typeof(IList).IsAssignableFrom(p.PropertyType) && p.PropertyType != typeof(byte[])) continue;
                var t = Nullable.GetUnderlyingType(p.PropertyType) ?? p.PropertyType;
                GridViewDataColumn c =
                    t == typeof(bool) ? new GridViewCheckBoxColumn(p.Name) :
                    t == typeof(DateTime) ? new GridViewDateTimeColumn(p.Name) :
                    t == typeof(decimal) || t == typeof(double) || t == typeof(float) ? new GridViewDecimalColumn(p.Name) :
                    (GridViewDataColumn)new GridViewTextBoxColumn(p.Name);
                c.DataType = p.PropertyType;
                c.HeaderText = p.DisplayName;
                c.ReadOnly = p.IsReadOnly;
                generatedColumns.Add(c);
                Columns.Add(c);
            }
        }

        private void OnListChanged(object sender, ListChangedEventArgs e)
        {
            switch (e.ListChangedType)
            {
                case ListChangedType.ItemAdded:
                    if (e.NewIndex >= 0 && e.NewIndex < boundList.Count && !Rows.List.Any(r => Same(r.DataBoundItem, boundList[e.NewIndex])))
                    {
                        Rows.List.Insert(Math.Min(e.NewIndex, Rows.List.Count), CreateRowInfo(boundList[e.NewIndex]));
                        OnRowsChanged();
                    }
                    break;
                case ListChangedType.ItemDeleted:
                    var gone = Rows.List.Where(r => !ContainsItem(r.DataBoundItem)).ToList();
                    foreach (var r in gone) { Rows.List.Remove(r); OnRowRemoved(r); }
                    break;
                case ListChangedType.ItemChanged:
                    OnViewChanged();
                    break;
                case ListChangedType.Reset:
                case ListChangedType.ItemMoved:
                    var keep = Rows.List.ToList();
                    Rows.List.Clear();
                    foreach (var item in boundList)
                        Rows.List.Add(keep.FirstOrDefault(r => Same(r.DataBoundItem, item)) ?? CreateRowInfo(item));
                    OnRowsChanged();
                    break;
                case ListChangedType.PropertyDescriptorAdded:
                case ListChangedType.PropertyDescriptorDeleted:
                case ListChangedType.PropertyDescriptorChanged:
                    Bind();
                    break;
            }
        }

        private static bool Same(object a, object b) =>
            ReferenceEquals(a, b) || (a is DataRowView va && b is DataRowView vb && va.Row == vb.Row);

        private bool ContainsItem(object item)
        {
            foreach (var i in boundList) if (Same(i, item)) return true;
            return false;
        }

        internal GridViewRowInfo CreateRowInfo(object item) => new GridViewHierarchyRowInfo(MasterViewInfo) { DataBoundItem = item };

        internal GridViewRowInfo AddBoundRow(object item)
        {
            var row = CreateRowInfo(item);
            Rows.List.Add(row);
            OnRowsChanged();
            return row;
        }

        /// <summary>Adds a new item to the bound list and returns it (Nothing when the template is unbound).</summary>
        internal object AddNewItem()
        {
            if (boundList == null) return null;
            object item;
            if (boundList is IBindingList bl && bl.AllowNew)
            {
                item = bl.AddNew();
                (item as IEditableObject)?.EndEdit();
                if (bl is ICancelAddNew cancel) cancel.EndNew(bl.IndexOf(item));
            }
            else
            {
                var type = boundList.GetType().GetInterfaces().Where(i => i.IsGenericType && i.GetGenericTypeDefinition() == typeof(IList<>))
                    .Select(i => i.GetGenericArguments()[0]).FirstOrDefault() ?? typeof(object);
                item = Activator.CreateInstance(type);
                boundList.Add(item);
            }
            return item;
        }

        /// <summary>Removes an item from the bound list; false when the list cannot remove it.</summary>
        internal bool RemoveItem(object item)
        {
            if (item is DataRowView drv) { drv.Delete(); return true; }
            if (boundList.IsReadOnly || boundList.IsFixedSize) return false;
            boundList.Remove(item);
            if (!(boundList is IBindingList))
            {
                var row = Rows.List.FirstOrDefault(r => ReferenceEquals(r.DataBoundItem, item));
                if (row != null) { Rows.List.Remove(row); OnRowRemoved(row); }
            }
            return true;
        }

        /// <summary>The property of a bound item that a field name (or a dotted path) names.</summary>
        internal PropertyDescriptor FindProperty(object item, string fieldName)
        {
            if (string.IsNullOrEmpty(fieldName) || item == null) return null;
            if (fieldName.IndexOf('.') > 0) return new PathPropertyDescriptor(this, fieldName);
            var p = itemProperties?.Find(fieldName, true);
            if (p != null && p.ComponentType.IsInstanceOfType(item)) return p;
            return TypeDescriptor.GetProperties(item).Find(fieldName, true);
        }

        /// <summary>Reads a.b.c through the items' properties.</summary>
        private sealed class PathPropertyDescriptor : PropertyDescriptor
        {
            private readonly GridViewTemplate template;
            private readonly string[] path;

            public PathPropertyDescriptor(GridViewTemplate template, string fieldName) : base(fieldName, null)
            {
                this.template = template;
                path = fieldName.Split('.');
            }

            private object Walk(object component, int count)
            {
                for (int i = 0; i < count && component != null; i++)
                    component = TypeDescriptor.GetProperties(component).Find(path[i], true)?.GetValue(component);
                return component;
            }

            public override object GetValue(object component) => Walk(component, path.Length);
            public override void SetValue(object component, object value)
            {
                var owner = Walk(component, path.Length - 1);
                if (owner != null) TypeDescriptor.GetProperties(owner).Find(path[path.Length - 1], true)?.SetValue(owner, value);
            }
            public override Type ComponentType => typeof(object);
            public override bool IsReadOnly => false;
            public override Type PropertyType => typeof(object);
            public override bool CanResetValue(object component) => false;
            public override void ResetValue(object component) { }
            public override bool ShouldSerializeValue(object component) => false;
        }

        #endregion

        #region View: filter, sort, group

        /// <summary>The template's rows as shown: filtered (EnableFiltering), sorted by the group and sort descriptors.</summary>
        public GridViewChildRowCollection ChildRows => new GridViewChildRowCollection(View);

        internal List<GridViewRowInfo> View
        {
            get
            {
                if (view != null) return view;
                IEnumerable<GridViewRowInfo> rows = Rows.List.Where(r => r.IsVisible);
                if (EnableFiltering && FilterDescriptors.Count > 0)
                    rows = rows.Where(r => FilterDescriptors.Evaluate(name => ValueOf(r, name)));
                if (EnableCustomFiltering && Owner != null)
                    rows = rows.Where(r => Owner.RaiseCustomFiltering(r));
                var keys = GroupKeys.Concat(EnableSorting ? SortDescriptors : Enumerable.Empty<SortDescriptor>()).ToList();
                if (keys.Count > 0)
                {
                    IOrderedEnumerable<GridViewRowInfo> sorted = null;
                    foreach (var k in keys)
                    {
                        var key = k;
                        var cmp = Comparer<object>.Create(global::Telerik.WinControls.Data.ValueComparer.Compare);
                        Func<GridViewRowInfo, object> sel = r => ValueOf(r, key.PropertyName);
                        bool desc = key.Direction == ListSortDirection.Descending;
                        sorted = sorted == null
                            ? (desc ? rows.OrderByDescending(sel, cmp) : rows.OrderBy(sel, cmp))
                            : (desc ? sorted.ThenByDescending(sel, cmp) : sorted.ThenBy(sel, cmp));
                    }
                    rows = sorted;
                }
                return view = rows.ToList();
            }
        }

        private IEnumerable<SortDescriptor> GroupKeys =>
            EnableGrouping ? GroupDescriptors.SelectMany(g => g.GroupNames) : Enumerable.Empty<SortDescriptor>();

        internal bool IsGrouped => EnableGrouping && GroupDescriptors.Any(g => g.GroupNames.Count > 0);

        /// <summary>The value of a row for a column name, field name or item property.</summary>
        internal object ValueOf(GridViewRowInfo row, string name)
        {
            var column = Columns[name];
            if (column != null) return row.GetValue(column);
            var p = FindProperty(row.DataBoundItem, name);
            return p?.GetValue(row.DataBoundItem);
        }

        /// <summary>The groups of the shown rows, one level per group descriptor.</summary>
        internal List<GridViewGroupRowInfo> GetGroups()
        {
            var result = new List<GridViewGroupRowInfo>();
            if (!IsGrouped) return result;
            var descriptors = GroupDescriptors.Where(g => g.GroupNames.Count > 0).ToList();
            foreach (var g in groupRows.Values) g.Members.Clear();
            Fill(result, View, descriptors, 0, string.Empty);
            return result;
        }

        private void Fill(List<GridViewGroupRowInfo> into, IEnumerable<GridViewRowInfo> rows, List<GroupDescriptor> descriptors, int level, string path)
        {
            var descriptor = descriptors[level];
            foreach (var group in rows.GroupBy(r => string.Join(",", descriptor.GroupNames.Select(n => Convert.ToString(ValueOf(r, n.PropertyName))))))
            {
                string id = path + "\u0001" + group.Key;
                if (!groupRows.TryGetValue(id, out var row))
                {
                    var first = group.First();
                    object key = descriptor.GroupNames.Count == 1 ? ValueOf(first, descriptor.GroupNames[0].PropertyName) : group.Key;
                    groupRows[id] = row = new GridViewGroupRowInfo(MasterViewInfo, key, level);
                }
                var header = string.Join(", ", descriptor.GroupNames.Select(n => Columns[n.PropertyName]?.HeaderText ?? n.PropertyName));
                string text;
                try { text = string.Format(descriptor.Format ?? "{0}: {1}", header, row.Key); }
                catch (FormatException) { text = header + ": " + row.Key; }
                row.Members.Clear();
                row.Members.AddRange(group);
                row.HeaderText = Owner?.EvaluateGroupHeader(row, descriptor, text) ?? text;
                foreach (var item in SummaryRowGroupHeaders.SelectMany(s => s))
                    row.HeaderText += "  " + (Owner?.SummaryText(item, row) ?? Convert.ToString(item.Evaluate(row)));
                if (level + 1 < descriptors.Count)
                {
                    var sub = new List<GridViewGroupRowInfo>();
                    Fill(sub, group, descriptors, level + 1, id);
                    row.SubGroups = sub;
                }
                else row.SubGroups = null;
                into.Add(row);
            }
        }

        /// <summary>The rows of a child template that belong to a parent row by the relations of the grid.</summary>
        internal List<GridViewRowInfo> GetChildRows(GridViewRowInfo parent, GridViewTemplate child)
        {
            var relation = Owner?.Relations.FirstOrDefault(r => r.ChildTemplate == child && (r.ParentTemplate == null || r.ParentTemplate == this));
            if (relation == null) return new List<GridViewRowInfo>();
            var rows = child.View.Where(c =>
            {
                for (int i = 0; i < relation.ParentColumnNames.Count && i < relation.ChildColumnNames.Count; i++)
                    if (global::Telerik.WinControls.Data.ValueComparer.Compare(ValueOf(parent, relation.ParentColumnNames[i]), child.ValueOf(c, relation.ChildColumnNames[i])) != 0)
                        return false;
                return true;
            }).ToList();
            foreach (var r in rows) r.ParentRow = parent as GridViewHierarchyRowInfo;
            return rows;
        }

        #endregion

        #region Changes

        internal void OnColumnsChanged()
        {
            view = null;
            Owner?.OnTemplateColumnsChanged(this);
        }

        internal void OnColumnChanged(GridViewColumn column, string property)
        {
            if (property == nameof(GridViewColumn.FieldName) || property == nameof(GridViewColumn.Name)) view = null;
            Owner?.OnTemplateColumnChanged(this, column, property);
        }

        internal void OnRowsChanged() => OnViewChanged();

        internal void OnRowRemoved(GridViewRowInfo row)
        {
            row.IsSelected = false;
            Owner?.OnRowRemoved(row);
            OnViewChanged();
        }

        internal void OnViewChanged()
        {
            view = null;
            Parent?.OnViewChanged();
            Owner?.OnTemplateViewChanged(this);
        }

        internal void OnCellValueChanged(GridViewRowInfo row, GridViewColumn column)
        {
            Owner?.OnCellValueChanged(row, column);
        }

        /// <summary>Shows the rows anew (their order, filter and formatting).</summary>
        public void Refresh() => OnViewChanged();

        public void BeginUpdate() => Owner?.BeginUpdate();
        public void EndUpdate() => Owner?.EndUpdate();
        public void EndUpdate(bool notify) => Owner?.EndUpdate();

        public void BeginInit() { }
        public void EndInit() { }

        #endregion
    }

    public class MasterGridViewTemplate : GridViewTemplate { }

    public class GridViewTemplateCollection : Collection<GridViewTemplate>
    {
        private readonly GridViewTemplate owner;

        public GridViewTemplateCollection(GridViewTemplate owner) { this.owner = owner; }

        public void AddRange(params GridViewTemplate[] templates)
        {
            foreach (var t in templates) Add(t);
        }

        protected override void InsertItem(int index, GridViewTemplate item)
        {
            base.InsertItem(index, item);
            item.Parent = owner;
            owner.OnColumnsChanged();
        }

        protected override void RemoveItem(int index)
        {
            this[index].Parent = null;
            base.RemoveItem(index);
            owner.OnColumnsChanged();
        }

        protected override void ClearItems()
        {
            foreach (var t in this) t.Parent = null;
            base.ClearItems();
            owner.OnColumnsChanged();
        }
    }

    /// <summary>Ties the rows of a child template to a parent row: equal values in the named columns.</summary>
    public class GridViewRelation
    {
        public GridViewRelation() { }
        public GridViewRelation(GridViewTemplate parentTemplate) { ParentTemplate = parentTemplate; }
        public GridViewRelation(GridViewTemplate parentTemplate, GridViewTemplate childTemplate) : this(parentTemplate) { ChildTemplate = childTemplate; }

        public GridViewTemplate ParentTemplate { get; set; }
        public GridViewTemplate ChildTemplate { get; set; }
        public string RelationName { get; set; }
        /// <summary>The relation's column names; a Designer that loads them from resources may set them.</summary>
        public StringCollection ParentColumnNames { get => parentNames; set => parentNames = value ?? new StringCollection(); }
        public StringCollection ChildColumnNames { get => childNames; set => childNames = value ?? new StringCollection(); }
        private StringCollection parentNames = new StringCollection(), childNames = new StringCollection();
    }

    public class GridViewRelationCollection : Collection<GridViewRelation>
    {
        private readonly RadGridView grid;

        public GridViewRelationCollection(RadGridView grid) { this.grid = grid; }

        public void AddRange(params GridViewRelation[] relations)
        {
            foreach (var r in relations) Add(r);
        }

        protected override void InsertItem(int index, GridViewRelation item) { base.InsertItem(index, item); grid.MasterTemplate.OnViewChanged(); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); grid.MasterTemplate.OnViewChanged(); }
        protected override void ClearItems() { base.ClearItems(); grid.MasterTemplate.OnViewChanged(); }
    }

    #region Summary rows

    /// <summary>One value of a summary row: the aggregate of a column's values, shown through FormatString.</summary>
    public class GridViewSummaryItem
    {
        public GridViewSummaryItem() { }

        public GridViewSummaryItem(string name, string formatString, GridAggregateFunction aggregate)
        {
            Name = name;
            FormatString = formatString;
            Aggregate = aggregate;
        }

        public GridViewSummaryItem(string name, string formatString, string aggregateExpression)
        {
            Name = name;
            FormatString = formatString;
            AggregateExpression = aggregateExpression;
        }

        /// <summary>The name of the column the value shows under (and whose values it aggregates).</summary>
        public string Name { get; set; }
        public string FormatString { get; set; } = "{0}";
        public GridAggregateFunction Aggregate { get; set; }
        /// <summary>A DataTable aggregate such as "Sum(Amount)" over the rows' values.</summary>
        public string AggregateExpression { get; set; }

        /// <summary>The value of the summary over the rows of a view or group.</summary>
        public virtual object Evaluate(IHierarchicalRow row)
        {
            var rows = row.ChildRows.Where(r => r is GridViewDataRowInfo).ToList();
            var template = rows.FirstOrDefault()?.ViewTemplate;
            if (!string.IsNullOrEmpty(AggregateExpression) && template != null) return EvaluateExpression(template, rows);
            var values = template == null ? new List<object>() : rows.Select(r => template.ValueOf(r, Name)).ToList();
            var numbers = values.Where(v => v != null && !(v is DBNull)).Select(v => { decimal.TryParse(Convert.ToString(v), out var d); return d; }).ToList();
            switch (Aggregate)
            {
                case GridAggregateFunction.Count: return rows.Count;
                case GridAggregateFunction.Sum: return numbers.Sum();
                case GridAggregateFunction.Avg: return numbers.Count == 0 ? (object)null : numbers.Average();
                case GridAggregateFunction.Min: return numbers.Count == 0 ? (object)null : numbers.Min();
                case GridAggregateFunction.Max: return numbers.Count == 0 ? (object)null : numbers.Max();
                case GridAggregateFunction.First: return values.FirstOrDefault();
                case GridAggregateFunction.Last: return values.LastOrDefault();
            }
            return null;
        }

        private object EvaluateExpression(GridViewTemplate template, List<GridViewRowInfo> rows)
        {
            var table = new DataTable();
            var columns = template.Columns.Where(c => !string.IsNullOrEmpty(c.Name)).ToList();
            foreach (var c in columns)
            {
                var type = rows.Select(r => r.GetValue(c)).FirstOrDefault(v => v != null && !(v is DBNull))?.GetType() ?? typeof(string);
                if (!table.Columns.Contains(c.Name)) table.Columns.Add(c.Name, type);
            }
            foreach (var r in rows)
            {
                var dr = table.NewRow();
                foreach (var c in columns)
                {
                    try { dr[c.Name] = r.GetValue(c) ?? DBNull.Value; } catch (ArgumentException) { }
                }
                table.Rows.Add(dr);
            }
            try { return table.Compute(AggregateExpression, string.Empty); }
            catch (Exception) { return null; }
        }
    }

    public class GridViewSummaryRowItem : Collection<GridViewSummaryItem>
    {
        public GridViewSummaryRowItem() { }
        public GridViewSummaryRowItem(params GridViewSummaryItem[] items) { foreach (var i in items) Add(i); }

        public void AddRange(params GridViewSummaryItem[] items) { foreach (var i in items) Add(i); }

        public GridViewSummaryItem GetSummaryItem(string name) => this.FirstOrDefault(i => i.Name == name);
    }

    public class GridViewSummaryRowItemCollection : Collection<GridViewSummaryRowItem>
    {
        internal event EventHandler Changed;

        public void AddRange(params GridViewSummaryRowItem[] items) { foreach (var i in items) Add(i); }

        protected override void InsertItem(int index, GridViewSummaryRowItem item) { base.InsertItem(index, item); Changed?.Invoke(this, EventArgs.Empty); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); Changed?.Invoke(this, EventArgs.Empty); }
        protected override void ClearItems() { base.ClearItems(); Changed?.Invoke(this, EventArgs.Empty); }
    }

    #endregion

    #region View definitions

    public interface IGridViewDefinition { }

    public class TableViewDefinition : IGridViewDefinition
    {
        public bool AllowGroupMultipleColumns { get; set; }
    }

    /// <summary>Columns under group headers; the grid shows the columns in the order of the groups' rows.</summary>
    public class ColumnGroupsViewDefinition : IGridViewDefinition
    {
        public List<GridViewColumnGroup> ColumnGroups { get; } = new List<GridViewColumnGroup>();
    }

    public class GridViewColumnGroup
    {
        public GridViewColumnGroup() { }
        public GridViewColumnGroup(string text) { Text = text; }
        public GridViewColumnGroup(string text, string name) { Text = text; Name = name; }

        public string Name { get; set; }
        public string Text { get; set; }
        public bool ShowHeader { get; set; } = true;
        public List<GridViewColumnGroupRow> Rows { get; } = new List<GridViewColumnGroupRow>();
        public List<GridViewColumnGroup> Groups { get; } = new List<GridViewColumnGroup>();
    }

    public class GridViewColumnGroupRow
    {
        public List<string> ColumnNames { get; } = new List<string>();
        public int MinHeight { get; set; }
    }

    #endregion
}
