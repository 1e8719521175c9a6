// Stands in for Telerik UI for WinForms: the sort, filter and group descriptors of namespace
// Telerik.WinControls.Data. A grid template sorts, filters and groups its rows by them (GridView.cs).
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Globalization;

namespace Telerik.WinControls.Data
{
    /// <summary>
    /// Sort, filter and group descriptors that a grid template applies to its rows.
    /// FilterDescriptor.Evaluate decides each row by reading property values through a callback.
    /// ValueComparer orders mixed cell values: null first, then numbers as decimals, dates,
    /// booleans, and finally case-insensitive text. The descriptor collections raise
    /// CollectionChanged when their items change. A group added to a GroupDescriptorCollection also
    /// relays changes to its GroupNames.
    /// </summary>
    public enum FilterOperator
    {
        None, IsLike, IsNotLike, IsLessThan, IsLessThanOrEqualTo, IsEqualTo, IsNotEqualTo,
        IsGreaterThanOrEqualTo, IsGreaterThan, StartsWith, EndsWith, Contains, NotContains,
        IsNull, IsNotNull, IsContainedIn, IsNotContainedIn
    }

    public enum FilterLogicalOperator { And, Or }

    /// <summary>A collection that tells its owner when it changes.</summary>
    public class DescriptorCollection<T> : Collection<T>
    {
        public event EventHandler CollectionChanged;

        public void AddRange(params T[] items)
        {
            foreach (var item in items) Items.Add(item);
            OnChanged();
        }

        protected override void InsertItem(int index, T item) { base.InsertItem(index, item); OnChanged(); }
        protected override void SetItem(int index, T item) { base.SetItem(index, item); OnChanged(); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); OnChanged(); }
        protected override void ClearItems()
        {
            if (Count == 0) return;
            base.ClearItems();
            OnChanged();
        }

        protected void OnChanged() => CollectionChanged?.Invoke(this, EventArgs.Empty);
    }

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

    public class SortDescriptorCollection : DescriptorCollection<SortDescriptor>
    {
        public void Add(string propertyName, ListSortDirection direction) => Add(new SortDescriptor(propertyName, direction));

        public int IndexOf(string propertyName)
        {
            for (int i = 0; i < Count; i++)
                if (string.Equals(this[i].PropertyName, propertyName, StringComparison.OrdinalIgnoreCase)) return i;
            return -1;
        }

        public bool Contains(string propertyName) => IndexOf(propertyName) >= 0;
    }

    /// <summary>A filter on one value: the row passes when its value compares to Value as the operator says.</summary>
    public class FilterDescriptor
    {
        public FilterDescriptor() { }

        public FilterDescriptor(string propertyName, FilterOperator filterOperator, object value)
        {
            PropertyName = propertyName;
            Operator = filterOperator;
            Value = value;
        }

        public string PropertyName { get; set; }
        public FilterOperator Operator { get; set; }
        public object Value { get; set; }
        public bool IsFilterEditor { get; set; }

        /// <summary>Whether a row passes; getValue reads the row's value of a property name.</summary>
        public virtual bool Evaluate(Func<string, object> getValue)
        {
            var value = getValue(PropertyName);
            bool isNull = value == null || value is DBNull;
            switch (Operator)
            {
                case FilterOperator.None: return true;
                case FilterOperator.IsNull: return isNull;
                case FilterOperator.IsNotNull: return !isNull;
            }
            string text = isNull ? string.Empty : Convert.ToString(value, CultureInfo.CurrentCulture);
            string wanted = Value == null ? string.Empty : Convert.ToString(Value, CultureInfo.CurrentCulture);
            var ci = CultureInfo.CurrentCulture.CompareInfo;
            switch (Operator)
            {
                case FilterOperator.Contains: return ci.IndexOf(text, wanted, CompareOptions.IgnoreCase) >= 0;
                case FilterOperator.NotContains: return ci.IndexOf(text, wanted, CompareOptions.IgnoreCase) < 0;
                case FilterOperator.StartsWith: return ci.IsPrefix(text, wanted, CompareOptions.IgnoreCase);
                case FilterOperator.EndsWith: return ci.IsSuffix(text, wanted, CompareOptions.IgnoreCase);
                // IsLike and IsNotLike drop every % and * and look for the rest as a
                // case-insensitive substring, so "a%c" matches only text containing "ac". Telerik
                // instead treats those characters as wildcards.
                case FilterOperator.IsLike: return ci.IndexOf(text, wanted.Replace("%", "").Replace("*", ""), CompareOptions.IgnoreCase) >= 0;
                case FilterOperator.IsNotLike: return ci.IndexOf(text, wanted.Replace("%", "").Replace("*", ""), CompareOptions.IgnoreCase) < 0;
                case FilterOperator.IsContainedIn:
                case FilterOperator.IsNotContainedIn:
                    bool found = false;
                    if (Value is IEnumerable list && !(Value is string))
                        foreach (var v in list) found |= ValueComparer.Compare(value, v) == 0;
                    return found == (Operator == FilterOperator.IsContainedIn);
            }
            int c = ValueComparer.Compare(value, Value);
            switch (Operator)
            {
                case FilterOperator.IsEqualTo: return c == 0;
                case FilterOperator.IsNotEqualTo: return c != 0;
                case FilterOperator.IsLessThan: return c < 0;
                case FilterOperator.IsLessThanOrEqualTo: return c <= 0;
                case FilterOperator.IsGreaterThan: return c > 0;
                case FilterOperator.IsGreaterThanOrEqualTo: return c >= 0;
            }
            return true;
        }
    }

    /// <summary>Filters joined by And or Or.</summary>
    public class CompositeFilterDescriptor : FilterDescriptor
    {
        public FilterDescriptorCollection FilterDescriptors { get; } = new FilterDescriptorCollection();
        public FilterLogicalOperator LogicalOperator { get; set; }
        public bool NotOperator { get; set; }

        public override bool Evaluate(Func<string, object> getValue)
        {
            bool result = LogicalOperator == FilterLogicalOperator.And;
            foreach (var f in FilterDescriptors)
            {
                bool pass = f.Evaluate(getValue);
                if (LogicalOperator == FilterLogicalOperator.And ? !pass : pass) { result = pass; break; }
            }
            return NotOperator ? !result : result;
        }
    }

    public class FilterDescriptorCollection : DescriptorCollection<FilterDescriptor>
    {
        public FilterLogicalOperator LogicalOperator { get; set; }

        public FilterDescriptor Add(string propertyName, FilterOperator filterOperator, object value)
        {
            var f = new FilterDescriptor(propertyName, filterOperator, value);
            Add(f);
            return f;
        }

        /// <summary>Whether a row passes every filter (or any, with Or).</summary>
        public bool Evaluate(Func<string, object> getValue)
        {
            if (Count == 0) return true;
            foreach (var f in this)
            {
                bool pass = f.Evaluate(getValue);
                if (LogicalOperator == FilterLogicalOperator.And && !pass) return false;
                if (LogicalOperator == FilterLogicalOperator.Or && pass) return true;
            }
            return LogicalOperator == FilterLogicalOperator.And;
        }
    }

    /// <summary>Groups rows by the values of GroupNames, in their order and directions.</summary>
    public class GroupDescriptor
    {
        public GroupDescriptor() { GroupNames.CollectionChanged += (s, e) => Changed?.Invoke(this, EventArgs.Empty); }

        public GroupDescriptor(string propertyName) : this() { GroupNames.Add(propertyName, ListSortDirection.Ascending); }

        public GroupDescriptor(params SortDescriptor[] groupNames) : this() { GroupNames.AddRange(groupNames); }

        public SortDescriptorCollection GroupNames { get; } = new SortDescriptorCollection();

        /// <summary>The group names as "Name ASC, Other DESC"; setting it fills GroupNames.</summary>
        public string Expression
        {
            get
            {
                var parts = new List<string>();
                foreach (var s in GroupNames) parts.Add(s.PropertyName + (s.Direction == ListSortDirection.Descending ? " DESC" : " ASC"));
                return string.Join(", ", parts);
            }
            set
            {
                var names = new List<SortDescriptor>();
                foreach (var part in (value ?? string.Empty).Split(','))
                {
                    var words = part.Trim().Split(new[] { ' ' }, StringSplitOptions.RemoveEmptyEntries);
                    if (words.Length == 0) continue;
                    bool desc = words.Length > 1 && words[words.Length - 1].Equals("DESC", StringComparison.OrdinalIgnoreCase);
                    names.Add(new SortDescriptor(words[0], desc ? ListSortDirection.Descending : ListSortDirection.Ascending));
                }
                GroupNames.Clear();
                GroupNames.AddRange(names.ToArray());
            }
        }

        /// <summary>The format of a group's header, with {0} the column's header text and {1} the value.</summary>
        public string Format { get; set; } = "{0}: {1}";

        internal event EventHandler Changed;
    }

    public class GroupDescriptorCollection : DescriptorCollection<GroupDescriptor>
    {
        public GroupDescriptor Add(string propertyName, ListSortDirection direction)
        {
            var g = new GroupDescriptor(new SortDescriptor(propertyName, direction));
            Add(g);
            return g;
        }

        protected override void InsertItem(int index, GroupDescriptor item)
        {
            item.Changed += (s, e) => OnChanged();
            base.InsertItem(index, item);
        }
    }

    /// <summary>Compares cell values: numbers as numbers, dates as dates, text without case, empty first.</summary>
    internal static class ValueComparer
    {
        public static int Compare(object a, object b)
        {
            bool an = a == null || a is DBNull, bn = b == null || b is DBNull;
            if (an || bn) return an == bn ? 0 : (an ? -1 : 1);
            if (IsNumber(a) && IsNumber(b)) return Convert.ToDecimal(a).CompareTo(Convert.ToDecimal(b));
            if (a is DateTime da)
            {
                if (b is DateTime db) return da.CompareTo(db);
                if (DateTime.TryParse(Convert.ToString(b), out var pb)) return da.CompareTo(pb);
            }
            if (a is bool ba && bool.TryParse(Convert.ToString(b), out var bb)) return ba.CompareTo(bb);
            if (IsNumber(a) && decimal.TryParse(Convert.ToString(b), out var nb)) return Convert.ToDecimal(a).CompareTo(nb);
            if (a.GetType() == b.GetType() && a is IComparable ca && !(a is string)) return ca.CompareTo(b);
            return string.Compare(Convert.ToString(a), Convert.ToString(b), StringComparison.CurrentCultureIgnoreCase);
        }

        private static bool IsNumber(object o)
        {
            switch (Type.GetTypeCode(o.GetType()))
            {
                case TypeCode.Byte: case TypeCode.SByte: case TypeCode.Int16: case TypeCode.UInt16:
                case TypeCode.Int32: case TypeCode.UInt32: case TypeCode.Int64: case TypeCode.UInt64:
                case TypeCode.Single: case TypeCode.Double: case TypeCode.Decimal:
                    return true;
            }
            return false;
        }
    }
}
