// Stands in for Telerik UI for WinForms: the conditional formatting rules of grid columns, and the
// grid's own context menu (a RadDropDownMenu whose items sort, hide and best-fit the column under the
// mouse, or copy and delete rows).
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace Telerik.WinControls.UI
{
    public enum ConditionTypes
    {
        None, Equal, NotEqual, StartsWith, EndsWith, Contains, DoesNotContain,
        Greater, GreaterOrEqual, Less, LessOrEqual, Between, NotBetween
    }

    public abstract class BaseFormattingObject
    {
        protected BaseFormattingObject() { }

        protected BaseFormattingObject(string name, bool applyToRow)
        {
            Name = name;
            ApplyToRow = applyToRow;
        }

        public string Name { get; set; }
        public bool ApplyToRow { get; set; }
        public bool ApplyOnSelectedRows { get; set; } = true;
        public bool Enabled { get; set; } = true;
        public Color CellBackColor { get; set; } = Color.Empty;
        public Color CellForeColor { get; set; } = Color.Empty;
        public Font CellFont { get; set; }
        public Color RowBackColor { get; set; } = Color.Empty;
        public Color RowForeColor { get; set; } = Color.Empty;
        public Font RowFont { get; set; }
        public ContentAlignment TextAlignment { get; set; }

        /// <summary>Whether the rule holds for a row's cell of the column that holds the rule.</summary>
        public abstract bool Evaluate(GridViewRowInfo row, GridViewColumn column);
    }

    /// <summary>Holds when the cell's value compares with TValue1 (and TValue2) as ConditionType says.</summary>
    public class ConditionalFormattingObject : BaseFormattingObject
    {
        public ConditionalFormattingObject() { }

        public ConditionalFormattingObject(string name, ConditionTypes type, string tvalue1, string tvalue2, bool applyToRow) : base(name, applyToRow)
        {
            ConditionType = type;
            TValue1 = tvalue1;
            TValue2 = tvalue2;
        }

        public ConditionTypes ConditionType { get; set; }
        public string TValue1 { get; set; }
        public string TValue2 { get; set; }
        public bool CaseSensitive { get; set; }

        public override bool Evaluate(GridViewRowInfo row, GridViewColumn column)
        {
            var value = row.GetValue(column);
            var text = value == null || value is DBNull ? string.Empty : Convert.ToString(value);
            var cmp = CaseSensitive ? StringComparison.CurrentCulture : StringComparison.CurrentCultureIgnoreCase;
            int c1 = global::Telerik.WinControls.Data.ValueComparer.Compare(value, TValue1);
            switch (ConditionType)
            {
                case ConditionTypes.Equal: return c1 == 0;
                case ConditionTypes.NotEqual: return c1 != 0;
                case ConditionTypes.StartsWith: return text.StartsWith(TValue1 ?? string.Empty, cmp);
                case ConditionTypes.EndsWith: return text.EndsWith(TValue1 ?? string.Empty, cmp);
                case ConditionTypes.Contains: return text.IndexOf(TValue1 ?? string.Empty, cmp) >= 0;
                case ConditionTypes.DoesNotContain: return text.IndexOf(TValue1 ?? string.Empty, cmp) < 0;
                case ConditionTypes.Greater: return c1 > 0;
                case ConditionTypes.GreaterOrEqual: return c1 >= 0;
                case ConditionTypes.Less: return c1 < 0;
                case ConditionTypes.LessOrEqual: return c1 <= 0;
                case ConditionTypes.Between: return c1 >= 0 && global::Telerik.WinControls.Data.ValueComparer.Compare(value, TValue2) <= 0;
                case ConditionTypes.NotBetween: return c1 < 0 || global::Telerik.WinControls.Data.ValueComparer.Compare(value, TValue2) > 0;
            }
            return false;
        }
    }

    /// <summary>Holds when a DataTable filter expression over the row's column values holds.</summary>
    public class ExpressionFormattingObject : BaseFormattingObject
    {
        public ExpressionFormattingObject() { }

        public ExpressionFormattingObject(string name, string expression, bool applyToRow) : base(name, applyToRow)
        {
            Expression = expression;
        }

        public string Expression { get; set; }

        /// <summary>
        /// This stub reads the expression as a DataTable filter expression over a one-row table,
        /// while Telerik evaluates it in its own expression language, the one its expression editor
        /// uses.
        /// </summary>
        public override bool Evaluate(GridViewRowInfo row, GridViewColumn column)
        {
            if (string.IsNullOrEmpty(Expression)) return false;
            var table = new DataTable();
            var columns = row.ViewTemplate.Columns.Where(c => !string.IsNullOrEmpty(c.Name) && !table.Columns.Contains(c.Name)).ToList();
            foreach (var c in columns)
            {
                if (table.Columns.Contains(c.Name)) continue;
                var v = row.GetValue(c);
                table.Columns.Add(c.Name, v == null || v is DBNull ? typeof(string) : v.GetType());
            }
            var dr = table.NewRow();
            foreach (var c in columns)
                if (table.Columns.Contains(c.Name)) dr[c.Name] = row.GetValue(c) ?? DBNull.Value;
            table.Rows.Add(dr);
            try { return table.Select(Expression).Length > 0; }
            catch (Exception) { return false; }
        }
    }

    public class ConditionalFormattingObjectCollection : Collection<BaseFormattingObject> { }

    /// <summary>The grid's default context menus: a header's sorts, hides and best-fits its column; a row's copies and deletes.</summary>
    internal static class GridContextMenu
    {
        public static RadDropDownMenu Create(RadGridView grid, GridViewColumn column, GridViewRowInfo row)
        {
            var menu = new RadDropDownMenu();
            void Add(string text, Action action)
            {
                var item = new RadMenuItem(text);
                item.Click += (s, e) => action();
                menu.Items.Add(item);
            }
            if (row == null && column != null)
            {
                if (grid.MasterTemplate.EnableSorting && column.AllowSort && !(column is GridViewCommandColumn))
                {
                    Add("Sort Ascending", () => grid.SortBy(column, ListSortDirection.Ascending));
                    Add("Sort Descending", () => grid.SortBy(column, ListSortDirection.Descending));
                    Add("Clear Sorting", () => grid.SortBy(column, null));
                }
                if (column.AllowHide) Add("Hide Column", () => column.IsVisible = false);
                Add("Best Fit", () => column.BestFit());
            }
            else
            {
                Add("Copy", grid.CopySelection);
                if (grid.MasterTemplate.AllowDeleteRow && !grid.MasterTemplate.ReadOnly) Add("Delete Row", () => grid.DeleteSelectedRows());
            }
            return menu;
        }
    }
}
