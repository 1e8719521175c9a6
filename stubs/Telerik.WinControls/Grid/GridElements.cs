// Stands in for Telerik UI for WinForms: the visual elements of a grid. The grid hands a cell (or row)
// element to its formatting events and paints the cell from what the handlers set on it (text,
// colours, font, image, enabled, visibility). A column's GetCellType may name a cell element type of
// the code's own: the grid creates it, gives it the cell's value (SetContentCore), lays out and paints
// its child elements (buttons, check boxes, radio buttons, text) and passes clicks on to them.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;
using Telerik.WinControls.Primitives;

namespace Telerik.WinControls.UI
{
    [Flags]
    public enum GridUINotifyAction
    {
        None = 0, Reset = 1, DataChanged = 2, StateChanged = 4, RowsChanged = 8, RowInserted = 16,
        RowRemoved = 32, DataSourceChanged = 64, SelectionChanged = 128, ColumnsChanged = 256,
        ExpandedChanged = 512, ResetView = 1024, CurrentChanged = 2048
    }

    public interface IVirtualizedElement<T>
    {
        T Data { get; }
        void Attach(T data, object context);
        void Detach();
        void Synchronize();
        bool IsCompatible(T data, object context);
    }

    public class GridVisualElement : LightVisualElement
    {
        public GridTableElement TableElement { get; internal set; }
        public RadGridViewElement GridViewElement => TableElement?.GridViewElement;
        public RadGridView GridControl => TableElement?.Grid;
    }

    public class GridCellElement : GridVisualElement, IVirtualizedElement<GridViewColumn>
    {
        private object value;

        public GridCellElement(GridViewColumn column, GridRowElement row)
        {
            ColumnInfo = column;
            RowElement = row;
            TableElement = row?.TableElement;
        }

        public GridViewColumn ColumnInfo { get; private set; }
        public GridRowElement RowElement { get; private set; }
        public GridViewRowInfo RowInfo => RowElement?.RowInfo;
        public GridViewColumn Data => ColumnInfo;
        public int ColumnIndex => ColumnInfo?.Index ?? -1;
        public int RowIndex => RowInfo?.Index ?? -1;
        public string FormatString { get; set; }
        public bool IsCurrent { get; internal set; }
        public bool IsSelected { get; internal set; }

        /// <summary>The cell's value; setting it writes the row's cell and shows it (SetContent).</summary>
        public virtual object Value
        {
            get => value;
            set
            {
                this.value = value;
                if (RowInfo != null && ColumnInfo != null && !(RowInfo is GridViewTableHeaderRowInfo) && !updating)
                {
                    updating = true;
                    try { RowInfo.SetValue(ColumnInfo, value); } finally { updating = false; }
                }
                SetContent();
            }
        }
        private bool updating;

        internal void LoadValue(object v)
        {
            updating = true;
            try { Value = v; } finally { updating = false; }
        }

        public virtual void Initialize(GridViewColumn column, GridRowElement row)
        {
            ColumnInfo = column;
            RowElement = row;
            TableElement = row?.TableElement ?? TableElement;
        }

        public virtual void Attach(GridViewColumn data, object context) => Initialize(data, context as GridRowElement);
        public virtual void Detach() { }
        public virtual void Synchronize() => SetContent();
        public virtual bool IsCompatible(GridViewColumn data, object context) => true;

        public virtual void SetContent() => SetContentCore(Value);

        protected virtual void SetContentCore(object value) { }

        /// <summary>Measures and lays out the children over the cell's size.</summary>
        public virtual void UpdateInfo() { }

        internal void Layout(Size size)
        {
            foreach (var child in Children) child.Measure(size);
            Arrange(new RectangleF(PointF.Empty, size));
        }
    }

    public class GridDataCellElement : GridCellElement
    {
        public GridDataCellElement(GridViewColumn column, GridRowElement row) : base(column, row) { }
    }

    public class GridHeaderCellElement : GridCellElement
    {
        public GridHeaderCellElement(GridViewColumn column, GridRowElement row) : base(column, row) { }
    }

    public class GridSummaryCellElement : GridCellElement
    {
        public GridSummaryCellElement(GridViewColumn column, GridRowElement row) : base(column, row) { }
    }

    public class GridGroupContentCellElement : GridCellElement
    {
        public GridGroupContentCellElement(GridViewColumn column, GridRowElement row) : base(column, row) { }
    }

    public class GridGroupExpanderCellElement : GridCellElement
    {
        public GridGroupExpanderCellElement(GridViewColumn column, GridRowElement row) : base(column, row) { }

        protected override void CreateChildElements()
        {
            Children.Add(new GridExpanderItem());
        }

        public GridExpanderItem Expander => (GridExpanderItem)Children[0];
    }

    public class GridExpanderItem : LightVisualElement
    {
        public bool Expanded { get; set; }
    }

    /// <summary>A cell of a command column: its first child is the button.</summary>
    public class GridCommandCellElement : GridDataCellElement
    {
        public GridCommandCellElement(GridViewColumn column, GridRowElement row) : base(column, row) { }

        protected override void CreateChildElements()
        {
            Children.Add(new RadButtonElement());
        }

        public RadButtonElement CommandButton => (RadButtonElement)Children[0];
    }

    public class GridRowElement : GridVisualElement
    {
        public GridRowElement(GridViewRowInfo row, GridTableElement table)
        {
            RowInfo = row;
            TableElement = table;
        }

        public GridViewRowInfo RowInfo { get; internal set; }
        public GridViewRowInfo Data => RowInfo;
        public GridViewTemplate ViewTemplate => RowInfo?.ViewTemplate;
        public string VisualState { get; internal set; } = string.Empty;
        public bool IsCurrent => RowInfo?.IsCurrent ?? false;
        public bool IsSelected => RowInfo?.IsSelected ?? false;
    }

    public class GridDataRowElement : GridRowElement
    {
        public GridDataRowElement(GridViewRowInfo row, GridTableElement table) : base(row, table) { }
    }

    public class GridTableHeaderRowElement : GridRowElement
    {
        public GridTableHeaderRowElement(GridViewRowInfo row, GridTableElement table) : base(row, table) { }
    }

    public class GridSummaryRowElement : GridRowElement
    {
        public GridSummaryRowElement(GridViewRowInfo row, GridTableElement table) : base(row, table) { }
    }

    public class GridGroupHeaderRowElement : GridRowElement
    {
        public GridGroupHeaderRowElement(GridViewRowInfo row, GridTableElement table) : base(row, table) { }
    }

    /// <summary>Creates the cell elements of a row: by default an element of the column's GetCellType.</summary>
    public class CellElementProvider
    {
        public CellElementProvider(GridTableElement tableElement) { TableElement = tableElement; }

        public GridTableElement TableElement { get; }

        public virtual IVirtualizedElement<GridViewColumn> CreateElement(GridViewColumn data, object context)
        {
            var row = context as GridRowElement;
            var type = data.GetCellType(row?.RowInfo);
            return (IVirtualizedElement<GridViewColumn>)Activator.CreateInstance(type, data, row);
        }

        public virtual bool IsCompatible(IVirtualizedElement<GridViewColumn> element, GridViewColumn data, object context)
        {
            var row = context as GridRowElement;
            return element.GetType() == data.GetCellType(row?.RowInfo) && element.IsCompatible(data, context);
        }
    }

    /// <summary>The table of rows of the grid's main view: row height, colours, no-data text, updates.</summary>
    public class GridTableElement : VisualElement
    {
        internal GridTableElement(RadGridView grid)
        {
            Grid = grid;
            CellElementProvider = new CellElementProvider(this);
        }

        internal RadGridView Grid { get; }
        public RadGridViewElement GridViewElement => Grid.GridViewElement;
        public GridViewTemplate ViewTemplate => Grid.MasterTemplate;
        public GridViewInfo ViewInfo => Grid.MasterTemplate.MasterViewInfo;
        public CellElementProvider CellElementProvider { get; set; }

        private int rowHeight = 24;
        public int RowHeight
        {
            get => rowHeight;
            set { rowHeight = value; Grid.OnRowHeightChanged(); }
        }

        public int TableHeaderHeight
        {
            get => Grid.HeaderHeight;
            set => Grid.HeaderHeight = value;
        }

        public int GroupHeaderHeight { get; set; } = 30;
        public Color AlternatingRowColor { get; set; } = Color.Empty;

        /// <summary>The text shown over an empty grid.</summary>
        public string Text
        {
            get => text;
            set { text = value ?? string.Empty; Grid.Invalidate(true); }
        }
        private string text = "No data to display";

        public void BeginUpdate() => Grid.BeginUpdate();
        public void EndUpdate() => Grid.EndUpdate();
        public void EndUpdate(bool notify) => Grid.EndUpdate();

        /// <summary>Shows the rows anew.</summary>
        public void Update(GridUINotifyAction action) => Grid.RefreshView();
        /// <summary>
        /// Both Update overloads ignore the action and the rows in this stub and refresh the whole
        /// view; Telerik's table element updates according to the action it is given.
        /// </summary>
        public void Update(GridUINotifyAction action, params GridViewRowInfo[] rows) => Grid.RefreshView();

        public void ScrollToRow(GridViewRowInfo row) => Grid.EnsureVisible(row);
        public void ScrollToRow(int rowIndex)
        {
            var rows = Grid.MasterTemplate.ChildRows;
            if (rowIndex >= 0 && rowIndex < rows.Count) Grid.EnsureVisible(rows[rowIndex]);
        }

        public void EnsureRowVisible(GridViewRowInfo row) => Grid.EnsureVisible(row);

        protected override void OnPropertyChanged(string propertyName)
        {
            base.OnPropertyChanged(propertyName);
            Grid?.OnElementStyleChanged();
        }
    }

    public class RadGridViewElement : VisualElement
    {
        internal RadGridViewElement(RadGridView grid) { Grid = grid; }
        internal RadGridView Grid { get; }
        public GridTableElement TableElement => Grid.TableElement;
        public GridViewTemplate Template => Grid.MasterTemplate;

        protected override void OnPropertyChanged(string propertyName)
        {
            base.OnPropertyChanged(propertyName);
            Grid?.OnElementStyleChanged();
        }
    }
}
