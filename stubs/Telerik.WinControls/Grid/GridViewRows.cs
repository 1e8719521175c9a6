// Stands in for Telerik UI for WinForms: the rows and cells of a grid template. A bound row reads and
// writes its cells through the properties of its DataBoundItem (a list item or a DataRowView); an
// unbound row keeps its own values.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;

namespace Telerik.WinControls.UI
{
    public interface IHierarchicalRow
    {
        GridViewChildRowCollection ChildRows { get; }
    }

    public class GridViewRowInfo
    {
        private readonly Dictionary<GridViewColumn, object> values = new Dictionary<GridViewColumn, object>();
        private GridViewCellInfoCollection cells;
        private bool isSelected;
        private int height = -1;

        public GridViewRowInfo(GridViewInfo viewInfo) { ViewInfo = viewInfo; }

        public GridViewInfo ViewInfo { get; internal set; }
        public GridViewTemplate ViewTemplate => ViewInfo?.ViewTemplate;
        public GridViewTemplate Template => ViewTemplate;
        public object DataBoundItem { get; internal set; }
        public GridViewCellInfoCollection Cells => cells ?? (cells = new GridViewCellInfoCollection(this));
        public object Tag { get; set; }
        public string ErrorText { get; set; }
        public bool IsVisible { get; set; } = true;
        public int MinHeight { get; set; }
        public int MaxHeight { get; set; }
        public bool AllowResize { get; set; } = true;

        /// <summary>The parent row of a child row; else the view the row is in.</summary>
        public IHierarchicalRow Parent => (IHierarchicalRow)ParentRow ?? ViewInfo;
        internal GridViewHierarchyRowInfo ParentRow { get; set; }

        /// <summary>The row's height: its own, else the grid's row height, within MinHeight and MaxHeight.</summary>
        public int Height
        {
            get
            {
                int h = height >= 0 ? height : (ViewTemplate?.Owner?.TableElement.RowHeight ?? 24);
                if (MinHeight > 0 && h < MinHeight) h = MinHeight;
                if (MaxHeight > 0 && h > MaxHeight) h = MaxHeight;
                return h;
            }
            set { height = value; InvalidateRow(); }
        }

        /// <summary>The position of the row in its template's Rows (-1 when it is in none).</summary>
        public int Index => ViewTemplate?.Rows.IndexOf(this) ?? -1;

        public bool IsSelected
        {
            get => isSelected;
            set
            {
                if (isSelected == value) return;
                isSelected = value;
                ViewTemplate?.Owner?.OnRowSelectionChanged(this);
            }
        }

        /// <summary>Whether the row is the grid's current row; setting True makes it current.</summary>
        public bool IsCurrent
        {
            get => ViewTemplate?.Owner != null && ViewTemplate.Owner.CurrentRow == this;
            set
            {
                var grid = ViewTemplate?.Owner;
                if (grid == null) return;
                if (value) grid.CurrentRow = this;
                else if (grid.CurrentRow == this) grid.CurrentRow = null;
            }
        }

        public bool IsExpanded { get; set; }

        /// <summary>The rows under this one (child rows of a hierarchy row, the rows of a group); none for others.</summary>
        public virtual GridViewChildRowCollection ChildRows => new GridViewChildRowCollection(new List<GridViewRowInfo>());

        public int HierarchyLevel => ParentRow == null ? 0 : ParentRow.HierarchyLevel + 1;

        /// <summary>The value of a column's cell.</summary>
        internal virtual object GetValue(GridViewColumn column)
        {
            if (DataBoundItem != null && column.OwnerTemplate != null)
            {
                var p = column.OwnerTemplate.FindProperty(DataBoundItem, column.FieldName);
                if (p != null)
                {
                    // A DataRow deleted from its table has no values until the grid drops its row.
                    try { return p.GetValue(DataBoundItem); }
                    catch (DataException) { return null; }
                }
            }
            return values.TryGetValue(column, out var v) ? v : null;
        }

        internal virtual void SetValue(GridViewColumn column, object value)
        {
            var old = GetValue(column);
            if (Equals(old, value)) return;
            var p = DataBoundItem != null && column.OwnerTemplate != null ? column.OwnerTemplate.FindProperty(DataBoundItem, column.FieldName) : null;
            if (p != null)
            {
                if (p.IsReadOnly) return;
                p.SetValue(DataBoundItem, ConvertTo(value, p.PropertyType, DataBoundItem is DataRowView));
                (DataBoundItem as DataRowView)?.EndEdit();
            }
            else values[column] = value;
            ViewTemplate?.OnCellValueChanged(this, column);
        }

        private static object ConvertTo(object value, Type type, bool dbNull)
        {
            if (value == null || value is DBNull) return dbNull ? DBNull.Value : null;
            var target = Nullable.GetUnderlyingType(type) ?? type;
            if (target.IsInstanceOfType(value) || target == typeof(object)) return value;
            try
            {
                if (value is string s && target != typeof(string))
                    return s.Trim().Length == 0 ? (dbNull ? DBNull.Value : null) : TypeDescriptor.GetConverter(target).ConvertFromString(s);
                return Convert.ChangeType(value, target);
            }
            catch (Exception) { return value; }
        }

        /// <summary>Removes the row (and its data item from the bound list).</summary>
        public void Delete() => ViewTemplate?.Rows.Remove(this);

        /// <summary>Shows the row again (its formatting events run anew).</summary>
        public void InvalidateRow() => ViewTemplate?.Owner?.InvalidateRow(this);

        public void EnsureVisible() => ViewTemplate?.Owner?.EnsureVisible(this);
        public void EnsureVisible(bool expandParentRows) => EnsureVisible();

        public override string ToString() => GetType().Name + " " + Index;
    }

    public class GridViewDataRowInfo : GridViewRowInfo
    {
        public GridViewDataRowInfo(GridViewInfo viewInfo) : base(viewInfo) { }
    }

    /// <summary>A data row of a template with child templates: its child rows come from the relations.</summary>
    public class GridViewHierarchyRowInfo : GridViewDataRowInfo, IHierarchicalRow
    {
        private GridViewDetailsRowInfo childRow;

        public GridViewHierarchyRowInfo(GridViewInfo viewInfo) : base(viewInfo) { }

        /// <summary>The row that holds the child views (Nothing when the template has no child template).</summary>
        public GridViewDetailsRowInfo ChildRow =>
            ViewTemplate == null || ViewTemplate.Templates.Count == 0 ? null : childRow ?? (childRow = new GridViewDetailsRowInfo(this));

        public bool HasChildRows() => ChildRows.Count > 0;

        /// <summary>The rows of every child template related to this row.</summary>
        public override GridViewChildRowCollection ChildRows
        {
            get
            {
                var list = new List<GridViewRowInfo>();
                if (ViewTemplate != null)
                    foreach (var t in ViewTemplate.Templates) list.AddRange(ViewTemplate.GetChildRows(this, t));
                return new GridViewChildRowCollection(list);
            }
        }
    }

    public class GridViewDetailsRowInfo : GridViewRowInfo
    {
        public GridViewDetailsRowInfo(GridViewHierarchyRowInfo owner) : base(owner.ViewInfo) { ParentRow = owner; }
    }

    /// <summary>The header of a group of rows with equal values of the grouped fields.</summary>
    public class GridViewGroupRowInfo : GridViewRowInfo, IHierarchicalRow
    {
        internal readonly List<GridViewRowInfo> Members = new List<GridViewRowInfo>();

        public GridViewGroupRowInfo(GridViewInfo viewInfo, object key, int level) : base(viewInfo)
        {
            Key = key;
            GroupLevel = level;
            IsExpanded = viewInfo.ViewTemplate.AutoExpandGroups;
        }

        public object Key { get; }
        public int GroupLevel { get; }
        public string HeaderText { get; set; }
        internal List<GridViewGroupRowInfo> SubGroups { get; set; }
        public override GridViewChildRowCollection ChildRows => new GridViewChildRowCollection(Members);
    }

    public class GridViewTableHeaderRowInfo : GridViewRowInfo
    {
        public GridViewTableHeaderRowInfo(GridViewInfo viewInfo) : base(viewInfo) { }
    }

    public class GridViewSummaryRowInfo : GridViewRowInfo
    {
        public GridViewSummaryRowInfo(GridViewInfo viewInfo, GridViewSummaryRowItem item) : base(viewInfo) { SummaryRowItem = item; }
        public GridViewSummaryRowItem SummaryRowItem { get; }
    }

    public class GridViewNewRowInfo : GridViewDataRowInfo
    {
        public GridViewNewRowInfo(GridViewInfo viewInfo) : base(viewInfo) { }
    }

    /// <summary>The search row; the grid's search reports its matches through SearchProgressChanged.</summary>
    public class GridViewSearchRowInfo : GridViewRowInfo
    {
        public GridViewSearchRowInfo(GridViewInfo viewInfo) : base(viewInfo) { }

        public event SearchProgressChangedEventHandler SearchProgressChanged;

        /// <summary>Finds the cells whose text holds the criteria, raising SearchProgressChanged for each.</summary>
        public void Search(string criteria)
        {
            var grid = ViewTemplate?.Owner;
            if (grid == null) return;
            var found = new List<GridSearchResultCellInfo>();
            if (!string.IsNullOrEmpty(criteria))
                foreach (var row in ViewTemplate.ChildRows)
                    foreach (var column in ViewTemplate.Columns)
                        if (column.IsVisible && (Convert.ToString(row.GetValue(column)) ?? "").IndexOf(criteria, StringComparison.CurrentCultureIgnoreCase) >= 0)
                        {
                            var cell = new GridSearchResultCellInfo(row, column);
                            found.Add(cell);
                            SearchProgressChanged?.Invoke(this, new SearchProgressChangedEventArgs(criteria, cell, false));
                        }
            SearchProgressChanged?.Invoke(this, new SearchProgressChangedEventArgs(criteria, null, true));
        }
    }

    public class GridSearchResultCellInfo
    {
        public GridSearchResultCellInfo(GridViewRowInfo row, GridViewColumn column) { RowInfo = row; ColumnInfo = column; }
        public GridViewRowInfo RowInfo { get; }
        public GridViewColumn ColumnInfo { get; }
    }

    public class GridViewCellStyle
    {
        public Color ForeColor { get; set; }
        public Color BackColor { get; set; }
        public Font Font { get; set; }
        public bool DrawFill { get; set; }
        public bool CustomizeFill { get; set; }
        public GradientStyles GradientStyle { get; set; }
    }

    public class GridViewCellInfo
    {
        private GridViewCellStyle style;

        public GridViewCellInfo(GridViewRowInfo row, GridViewColumn column)
        {
            RowInfo = row;
            ColumnInfo = column as GridViewDataColumn;
        }

        public GridViewRowInfo RowInfo { get; }
        public GridViewDataColumn ColumnInfo { get; }

        public object Value
        {
            get => RowInfo.GetValue(ColumnInfo);
            set => RowInfo.SetValue(ColumnInfo, value);
        }

        public bool ReadOnly { get; set; }
        public object Tag { get; set; }
        public string ErrorText { get; set; }
        public string ToolTipText { get; set; }
        public GridViewCellStyle Style => style ?? (style = new GridViewCellStyle());
        internal bool HasStyle => style != null;
        public bool IsSelected { get; set; }

        /// <summary>Makes the cell current and opens its editor.</summary>
        public bool BeginEdit() => RowInfo.ViewTemplate?.Owner?.BeginEditCell(RowInfo, ColumnInfo) ?? false;

        public void EnsureVisible() => RowInfo.EnsureVisible();
    }

    /// <summary>The cells of a row, by column index or column name; a cell keeps its settings.</summary>
    public class GridViewCellInfoCollection : IEnumerable<GridViewCellInfo>
    {
        private readonly GridViewRowInfo row;
        private readonly Dictionary<GridViewColumn, GridViewCellInfo> cells = new Dictionary<GridViewColumn, GridViewCellInfo>();

        public GridViewCellInfoCollection(GridViewRowInfo row) { this.row = row; }

        private GridViewColumnCollection Columns => row.ViewTemplate.Columns;

        public int Count => row.ViewTemplate?.Columns.Count ?? 0;

        public GridViewCellInfo this[int index] => this[(GridViewColumn)Columns[index]];

        public GridViewCellInfo this[string name]
        {
            get
            {
                var column = Columns[name];
                if (column == null) throw new ArgumentException("No column named " + name + ".", nameof(name));
                return this[column];
            }
        }

        public GridViewCellInfo this[GridViewColumn column]
        {
            get
            {
                if (!cells.TryGetValue(column, out var cell)) cells[column] = cell = new GridViewCellInfo(row, column);
                return cell;
            }
        }

        internal GridViewCellInfo Peek(GridViewColumn column) => cells.TryGetValue(column, out var c) ? c : null;

        public IEnumerator<GridViewCellInfo> GetEnumerator()
        {
            foreach (var c in Columns) yield return this[(GridViewColumn)c];
        }

        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
    }

    /// <summary>A read-only list of rows: a view's rows in the order shown, or the selected rows.</summary>
    public class GridViewChildRowCollection : ReadOnlyCollection<GridViewRowInfo>
    {
        public GridViewChildRowCollection(IList<GridViewRowInfo> rows) : base(rows) { }
    }

    public class GridViewSelectedRowsCollection : GridViewChildRowCollection
    {
        public GridViewSelectedRowsCollection(IList<GridViewRowInfo> rows) : base(rows) { }
    }

    /// <summary>
    /// The rows of a template. For a bound template, Add and Remove go to the data source (a row for a
    /// DataTable gets a new DataRow); an unbound template keeps the rows it is given.
    /// </summary>
    public class GridViewRowCollection : IList<GridViewRowInfo>, IList
    {
        private readonly GridViewTemplate owner;
        internal readonly List<GridViewRowInfo> List = new List<GridViewRowInfo>();

        public GridViewRowCollection(GridViewTemplate owner) { this.owner = owner; }

        public int Count => List.Count;
        public bool IsReadOnly => false;

        public GridViewRowInfo this[int index]
        {
            get => List[index];
            set => throw new NotSupportedException();
        }

        /// <summary>Adds an unbound row with these cell values (in column order); a bound template adds a data item.</summary>
        public GridViewRowInfo Add(params object[] values)
        {
            var row = AddNew();
            if (values != null)
                for (int i = 0; i < values.Length && i < owner.Columns.Count; i++)
                    row.SetValue(owner.Columns[i], values[i]);
            return row;
        }

        /// <summary>Adds an empty row (a new item of the bound list, when the template is bound).</summary>
        public GridViewRowInfo AddNew()
        {
            var item = owner.AddNewItem();
            if (item != null)
                return List.FirstOrDefault(r => ReferenceEquals(r.DataBoundItem, item) || Equals(r.DataBoundItem, item))
                       ?? owner.AddBoundRow(item);
            var row = owner.CreateRowInfo(null);
            List.Add(row);
            owner.OnRowsChanged();
            return row;
        }

        public void Add(GridViewRowInfo row)
        {
            if (owner.IsBound)
            {
                var values = owner.Columns.Select(c => row.GetValue(c)).ToArray();
                Add(values);
                return;
            }
            row.ViewInfo = owner.MasterViewInfo;
            List.Add(row);
            owner.OnRowsChanged();
        }

        public void AddRange(params GridViewRowInfo[] rows)
        {
            foreach (var r in rows) Add(r);
        }

        public void Insert(int index, GridViewRowInfo row)
        {
            row.ViewInfo = owner.MasterViewInfo;
            List.Insert(index, row);
            owner.OnRowsChanged();
        }

        public bool Remove(GridViewRowInfo row)
        {
            if (row == null || !List.Contains(row)) return false;
            if (owner.IsBound && row.DataBoundItem != null && owner.RemoveItem(row.DataBoundItem)) return true;
            List.Remove(row);
            owner.OnRowRemoved(row);
            return true;
        }

        public void RemoveAt(int index) => Remove(List[index]);

        public void Clear()
        {
            if (owner.IsBound)
            {
                foreach (var r in List.ToArray()) Remove(r);
                return;
            }
            List.Clear();
            owner.OnRowsChanged();
        }

        public int IndexOf(GridViewRowInfo row) => List.IndexOf(row);
        public bool Contains(GridViewRowInfo row) => List.Contains(row);
        public void CopyTo(GridViewRowInfo[] array, int arrayIndex) => List.CopyTo(array, arrayIndex);
        public IEnumerator<GridViewRowInfo> GetEnumerator() => List.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => List.GetEnumerator();

        object IList.this[int index] { get => List[index]; set => throw new NotSupportedException(); }
        bool IList.IsFixedSize => false;
        bool ICollection.IsSynchronized => false;
        object ICollection.SyncRoot => List;
        int IList.Add(object value) { Add((GridViewRowInfo)value); return Count - 1; }
        bool IList.Contains(object value) => List.Contains(value as GridViewRowInfo);
        int IList.IndexOf(object value) => List.IndexOf(value as GridViewRowInfo);
        void IList.Insert(int index, object value) => Insert(index, (GridViewRowInfo)value);
        void IList.Remove(object value) => Remove(value as GridViewRowInfo);
        void ICollection.CopyTo(Array array, int index) => ((ICollection)List).CopyTo(array, index);
    }
}
