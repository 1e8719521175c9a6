// Stands in for Telerik UI for WinForms: the columns of a grid template. A column names the field it
// shows (FieldName), how it shows it (FormatString, TextAlignment ...) and how it is edited; the grid
// shows each visible column as a column of its real DataGridView.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;
using Telerik.WinControls.UI.Export;

namespace Telerik.WinControls.UI
{
    public enum BestFitColumnMode { None, HeaderCells, DataCells, FilterCells, SummaryRowCells, SystemCells, DisplayedDataCells, DisplayedCells, AllCells }
    public enum RadSortOrder { None, Ascending, Descending }

    public abstract class GridViewColumn : RadObject
    {
        private string name = string.Empty;
        private string headerText;
        private int width = 100;
        private bool isVisible = true;

        protected GridViewColumn() { }

        protected GridViewColumn(string fieldName) : this(fieldName, fieldName) { }

        protected GridViewColumn(string uniqueName, string fieldName)
        {
            name = uniqueName ?? string.Empty;
            FieldName = fieldName;
        }

        /// <summary>The template that holds the column (Nothing until it is added).</summary>
        public GridViewTemplate OwnerTemplate { get; internal set; }

        public string Name
        {
            get => name;
            set { name = value ?? string.Empty; OnChanged(nameof(Name)); }
        }

        public virtual string FieldName { get; set; }

        /// <summary>The header's text; the column's name until one is set.</summary>
        public string HeaderText
        {
            get => headerText ?? (string.IsNullOrEmpty(name) ? FieldName : name);
            set { headerText = value; OnChanged(nameof(HeaderText)); }
        }

        public int Width
        {
            get => width;
            set
            {
                if (MinWidth > 0 && value < MinWidth) value = MinWidth;
                if (MaxWidth > 0 && value > MaxWidth) value = MaxWidth;
                if (width == value) return;
                width = value;
                OnChanged(nameof(Width));
            }
        }

        public int MinWidth { get; set; }
        public int MaxWidth { get; set; }

        public bool IsVisible
        {
            get => isVisible;
            set { if (isVisible == value) return; isVisible = value; OnChanged(nameof(IsVisible)); }
        }

        public int Index => OwnerTemplate?.Columns.IndexOf(this) ?? -1;
        public virtual bool ReadOnly { get; set; }
        public ContentAlignment TextAlignment { get; set; } = ContentAlignment.MiddleLeft;
        public ContentAlignment HeaderTextAlignment { get; set; } = ContentAlignment.MiddleCenter;
        public bool WrapText { get; set; }
        public bool AllowResize { get; set; } = true;
        public bool AllowReorder { get; set; } = true;
        public bool AllowSort { get; set; } = true;
        public bool AllowFiltering { get; set; } = true;
        public bool AllowGroup { get; set; } = true;
        public bool AllowHide { get; set; } = true;
        public bool VisibleInColumnChooser { get; set; } = true;
        public bool EnableExpressionEditor { get; set; }
        public bool StretchVertically { get; set; } = true;
        public bool DisableHTMLRendering { get; set; } = true;
        public int RowSpan { get; set; }
        public RadSortOrder SortOrder { get; set; }
        public BestFitColumnMode AutoSizeMode { get; set; }
        public object Tag { get; set; }

        /// <summary>The rules that colour a cell (or its row) by the cell's value.</summary>
        public ConditionalFormattingObjectCollection ConditionalFormattingObjectList { get; } = new ConditionalFormattingObjectCollection();

        /// <summary>The type of the cell element this column shows in a row of the given kind.</summary>
        public virtual Type GetCellType(GridViewRowInfo row)
        {
            if (row is GridViewTableHeaderRowInfo) return typeof(GridHeaderCellElement);
            if (row is GridViewSummaryRowInfo) return typeof(GridSummaryCellElement);
            return typeof(GridDataCellElement);
        }

        /// <summary>Sets the width to fit the header and every cell's text.</summary>
        public void BestFit() => OwnerTemplate?.Owner?.BestFitColumn(this);

        protected void OnChanged(string property)
        {
            OnPropertyChanged(property);
            OwnerTemplate?.OnColumnChanged(this, property);
        }

        public override string ToString() => Name;
    }

    public class GridViewDataColumn : GridViewColumn
    {
        private string fieldName = string.Empty;

        public GridViewDataColumn() { }
        public GridViewDataColumn(string fieldName) : base(fieldName) { }
        public GridViewDataColumn(string uniqueName, string fieldName) : base(uniqueName, fieldName) { }

        public override string FieldName
        {
            get => fieldName;
            set
            {
                fieldName = value ?? string.Empty;
                OnChanged(nameof(FieldName));
            }
        }

        /// <summary>The format of the shown value, as in String.Format ("{0:C}").</summary>
        public string FormatString { get; set; } = string.Empty;
        public CultureInfo FormatInfo { get; set; }
        public Type DataType { get; set; }
        public string Expression { get; set; }
        public string NullValue { get; set; }
        public DisplayFormatType ExcelExportType { get; set; }
        public string ExcelExportFormatString { get; set; }

        /// <summary>The text a cell of this column shows for a value.</summary>
        public virtual string FormatValue(object value)
        {
            if (value == null || value is DBNull) return NullValue ?? string.Empty;
            if (!string.IsNullOrEmpty(FormatString))
            {
                try { return string.Format(FormatInfo ?? CultureInfo.CurrentCulture, FormatString, value); }
                catch (FormatException) { }
            }
            return Convert.ToString(value, FormatInfo ?? CultureInfo.CurrentCulture);
        }

        /// <summary>The value a cell of this column takes from text typed into it.</summary>
        public virtual object ParseValue(object typed, object oldValue)
        {
            var text = typed as string;
            if (text == null) return typed;
            var type = DataType ?? (oldValue == null || oldValue is DBNull ? null : oldValue.GetType());
            if (type == null || type == typeof(string) || type == typeof(object)) return text;
            if (text.Trim().Length == 0) return null;
            var underlying = Nullable.GetUnderlyingType(type) ?? type;
            try { return TypeDescriptor.GetConverter(underlying).ConvertFromString(null, CultureInfo.CurrentCulture, text); }
            catch (Exception) { return text; }
        }
    }

    public class GridViewTextBoxColumn : GridViewDataColumn
    {
        public GridViewTextBoxColumn() { }
        public GridViewTextBoxColumn(string fieldName) : base(fieldName) { }
        public GridViewTextBoxColumn(string uniqueName, string fieldName) : base(uniqueName, fieldName) { }

        public int MaxLength { get; set; }
        public bool Multiline { get; set; }
        public bool AcceptsReturn { get; set; }
        public CharacterCasing CharacterCasing { get; set; }
    }

    public class GridViewMaskBoxColumn : GridViewTextBoxColumn
    {
        public string Mask { get; set; }
        public MaskType MaskType { get; set; }
    }

    public class GridViewHyperlinkColumn : GridViewDataColumn { }

    public class GridViewDecimalColumn : GridViewDataColumn
    {
        public GridViewDecimalColumn() { DataType = typeof(decimal); }
        public GridViewDecimalColumn(string fieldName) : base(fieldName) { DataType = typeof(decimal); }

        public bool ThousandsSeparator { get; set; }
        public int DecimalPlaces { get; set; } = 2;
        public decimal Minimum { get; set; } = decimal.MinValue;
        public decimal Maximum { get; set; } = decimal.MaxValue;
        public decimal Step { get; set; } = 1;
        public bool ShowUpDownButtons { get; set; } = true;
    }

    public class GridViewDateTimeColumn : GridViewDataColumn
    {
        public GridViewDateTimeColumn() { DataType = typeof(DateTime); }
        public GridViewDateTimeColumn(string fieldName) : base(fieldName) { DataType = typeof(DateTime); }

        /// <summary>The editor's format; the shown text follows FormatString, else the short date.</summary>
        public DateTimePickerFormat Format { get; set; } = DateTimePickerFormat.Short;
        public string CustomFormat { get; set; }

        public override string FormatValue(object value)
        {
            if (string.IsNullOrEmpty(FormatString) && value is DateTime d)
                return Format == DateTimePickerFormat.Custom && !string.IsNullOrEmpty(CustomFormat) ? d.ToString(CustomFormat) :
                    Format == DateTimePickerFormat.Time ? d.ToLongTimeString() :
                    Format == DateTimePickerFormat.Long ? d.ToLongDateString() : d.ToShortDateString();
            return base.FormatValue(value);
        }
    }

    public class GridViewCheckBoxColumn : GridViewDataColumn
    {
        public GridViewCheckBoxColumn() { DataType = typeof(bool); }
        public GridViewCheckBoxColumn(string fieldName) : base(fieldName) { DataType = typeof(bool); }

        public bool EnableHeaderCheckBox { get; set; }
        /// <summary>The state of the header's check box (EnableHeaderCheckBox).</summary>
        public Enumerations.ToggleState Checked { get; set; }
        public bool ThreeState { get; set; }
    }

    /// <summary>A column of drop-down cells: the value is a ValueMember of DataSource, the text its DisplayMember.</summary>
    public class GridViewComboBoxColumn : GridViewDataColumn
    {
        public GridViewComboBoxColumn() { }
        public GridViewComboBoxColumn(string fieldName) : base(fieldName) { }

        public object DataSource { get; set; }
        public string DisplayMember { get; set; }
        public string ValueMember { get; set; }
        /// <summary>
        /// This stub makes AutoCompleteMode a bool, where Telerik's property is of the WinForms
        /// AutoCompleteMode enum.
        /// </summary>
        public bool AutoCompleteMode { get; set; }
        public ComboBoxStyle DropDownStyle { get; set; } = ComboBoxStyle.DropDownList;

        /// <summary>The display text of the data source item whose value is the given one.</summary>
        public object GetLookupValue(object cellValue)
        {
            var list = DataSource == null ? null : ListBindingHelper.GetList(DataSource) as IList;
            if (list == null) return cellValue;
            foreach (var item in list)
                if (global::Telerik.WinControls.Data.ValueComparer.Compare(Member(item, ValueMember), cellValue) == 0)
                    return Member(item, DisplayMember);
            return null;
        }

        internal static object Member(object item, string member)
        {
            if (string.IsNullOrEmpty(member) || item == null) return item;
            var p = TypeDescriptor.GetProperties(item).Find(member, true);
            return p == null ? item : p.GetValue(item);
        }

        public override string FormatValue(object value)
        {
            return base.FormatValue(DataSource == null ? value : GetLookupValue(value));
        }
    }

    public class GridViewMultiComboBoxColumn : GridViewComboBoxColumn { }

    /// <summary>A column of buttons; a click raises the grid's CommandCellClick.</summary>
    public class GridViewCommandColumn : GridViewDataColumn
    {
        public GridViewCommandColumn() { }
        public GridViewCommandColumn(string uniqueName) : base(uniqueName, uniqueName) { }

        /// <summary>With UseDefaultText every button shows DefaultText, else its cell's value.</summary>
        public bool UseDefaultText { get; set; }
        public string DefaultText { get; set; } = string.Empty;
        public Image Image { get; set; }
        public ImageLayout ImageLayout { get; set; }
        public ContentAlignment ImageAlignment { get; set; } = ContentAlignment.MiddleCenter;
        public TextImageRelation TextImageRelation { get; set; } = TextImageRelation.Overlay;
    }

    public class GridViewColumnCollection : Collection<GridViewColumn>
    {
        private readonly GridViewTemplate owner;

        public GridViewColumnCollection(GridViewTemplate owner) { this.owner = owner; }

        /// <summary>The column with this name (or, failing that, field name); Nothing if none.</summary>
        public GridViewDataColumn this[string name]
        {
            get
            {
                int i = IndexOf(name);
                return i < 0 ? null : this[i] as GridViewDataColumn;
            }
        }

        public new GridViewDataColumn this[int index]
        {
            get => base[index] as GridViewDataColumn;
            set => base[index] = value;
        }

        public int IndexOf(string name)
        {
            for (int i = 0; i < Count; i++)
                if (string.Equals(Items[i].Name, name, StringComparison.OrdinalIgnoreCase)) return i;
            for (int i = 0; i < Count; i++)
                if (string.Equals(Items[i].FieldName, name, StringComparison.OrdinalIgnoreCase)) return i;
            return -1;
        }

        public bool Contains(string name) => IndexOf(name) >= 0;

        public GridViewDataColumn Add(string name)
        {
            var c = new GridViewTextBoxColumn(name);
            Add(c);
            return c;
        }

        public GridViewDataColumn Add(string name, string headerText)
        {
            var c = new GridViewTextBoxColumn(name) { HeaderText = headerText };
            Add(c);
            return c;
        }

        public GridViewDataColumn Add(string uniqueName, string headerText, string fieldName)
        {
            var c = new GridViewTextBoxColumn(uniqueName, fieldName) { HeaderText = headerText };
            Add(c);
            return c;
        }

        public void AddRange(params GridViewDataColumn[] columns)
        {
            foreach (var c in columns) Add(c);
        }

        public void Remove(string name)
        {
            int i = IndexOf(name);
            if (i >= 0) RemoveAt(i);
        }

        public void Move(int oldIndex, int newIndex)
        {
            var c = Items[oldIndex];
            Items.RemoveAt(oldIndex);
            Items.Insert(newIndex, c);
            owner.OnColumnsChanged();
        }

        protected override void InsertItem(int index, GridViewColumn item)
        {
            if (string.IsNullOrEmpty(item.Name) && !string.IsNullOrEmpty(item.FieldName)) item.Name = item.FieldName;
            base.InsertItem(index, item);
            item.OwnerTemplate = owner;
            owner.OnColumnsChanged();
        }

        protected override void SetItem(int index, GridViewColumn item)
        {
            Items[index].OwnerTemplate = null;
            base.SetItem(index, item);
            item.OwnerTemplate = owner;
            owner.OnColumnsChanged();
        }

        protected override void RemoveItem(int index)
        {
            Items[index].OwnerTemplate = null;
            base.RemoveItem(index);
            owner.OnColumnsChanged();
        }

        protected override void ClearItems()
        {
            foreach (var c in Items) c.OwnerTemplate = null;
            base.ClearItems();
            owner.OnColumnsChanged();
        }
    }
}
