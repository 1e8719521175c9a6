// Stands in for Telerik UI for WinForms: the events of the grid view and their arguments.
using System;
using System.ComponentModel;

namespace Telerik.WinControls.UI
{
    public delegate void GridViewCellEventHandler(object sender, GridViewCellEventArgs e);
    public delegate void GridViewCellCancelEventHandler(object sender, GridViewCellCancelEventArgs e);
    public delegate void CellValidatingEventHandler(object sender, CellValidatingEventArgs e);
    public delegate void CellFormattingEventHandler(object sender, CellFormattingEventArgs e);
    public delegate void RowFormattingEventHandler(object sender, RowFormattingEventArgs e);
    public delegate void CurrentRowChangedEventHandler(object sender, CurrentRowChangedEventArgs e);
    public delegate void CurrentRowChangingEventHandler(object sender, CurrentRowChangingEventArgs e);
    public delegate void ContextMenuOpeningEventHandler(object sender, ContextMenuOpeningEventArgs e);
    public delegate void EditorRequiredEventHandler(object sender, EditorRequiredEventArgs e);
    public delegate void GroupSummaryEvaluationEventHandler(object sender, GroupSummaryEvaluationEventArgs e);
    public delegate void SearchProgressChangedEventHandler(object sender, SearchProgressChangedEventArgs e);
    public delegate void GridViewCreateRowEventHandler(object sender, GridViewCreateRowEventArgs e);
    public delegate void GridViewRowEventHandler(object sender, GridViewRowEventArgs e);
    public delegate void GridViewRowCancelEventHandler(object sender, GridViewRowCancelEventArgs e);
    public delegate void GridViewBindingCompleteEventHandler(object sender, GridViewBindingCompleteEventArgs e);
    public delegate void GridViewCustomFilteringEventHandler(object sender, GridViewCustomFilteringEventArgs e);

    public class GridViewCellEventArgsBase : EventArgs
    {
        public GridViewCellEventArgsBase(GridViewRowInfo row, GridViewColumn column)
        {
            Row = row;
            Column = column;
        }

        public GridViewRowInfo Row { get; }
        public GridViewColumn Column { get; }
        public int RowIndex => Row?.Index ?? -1;
        public int ColumnIndex => Column?.Index ?? -1;
    }

    public class GridViewCellEventArgs : GridViewCellEventArgsBase
    {
        public GridViewCellEventArgs(GridViewRowInfo row, GridViewColumn column, IInputEditor editor) : base(row, column)
        {
            ActiveEditor = editor;
        }

        public IInputEditor ActiveEditor { get; }
        public object Value => Row != null && Column != null ? Row.GetValue(Column) : null;
    }

    public class GridViewCellCancelEventArgs : GridViewCellEventArgs
    {
        public GridViewCellCancelEventArgs(GridViewRowInfo row, GridViewColumn column, IInputEditor editor) : base(row, column, editor) { }
        public bool Cancel { get; set; }
    }

    public class CellValidatingEventArgs : GridViewCellCancelEventArgs
    {
        public CellValidatingEventArgs(GridViewRowInfo row, GridViewColumn column, object value, object oldValue, IInputEditor editor)
            : base(row, column, editor)
        {
            Value = value;
            OldValue = oldValue;
        }

        public new object Value { get; }
        public object OldValue { get; }
    }

    public class CellFormattingEventArgs : GridViewCellEventArgsBase
    {
        public CellFormattingEventArgs(GridCellElement cellElement) : base(cellElement.RowInfo, cellElement.ColumnInfo)
        {
            CellElement = cellElement;
        }

        public GridCellElement CellElement { get; }
    }

    public class RowFormattingEventArgs : EventArgs
    {
        public RowFormattingEventArgs(GridRowElement rowElement) { RowElement = rowElement; }
        public GridRowElement RowElement { get; }
    }

    public class CurrentRowChangedEventArgs : EventArgs
    {
        public CurrentRowChangedEventArgs(GridViewRowInfo oldRow, GridViewRowInfo currentRow)
        {
            OldRow = oldRow;
            CurrentRow = currentRow;
        }

        public GridViewRowInfo OldRow { get; }
        public GridViewRowInfo CurrentRow { get; }
    }

    public class CurrentRowChangingEventArgs : CancelEventArgs
    {
        public CurrentRowChangingEventArgs(GridViewRowInfo currentRow, GridViewRowInfo newRow)
        {
            CurrentRow = currentRow;
            NewRow = newRow;
        }

        public GridViewRowInfo CurrentRow { get; }
        public GridViewRowInfo NewRow { get; }
    }

    /// <summary>
    /// Raised before the grid shows a context menu. ContextMenuProvider is the element under the mouse
    /// (a GridHeaderCellElement on a header); ContextMenu is the menu, which a handler may change or replace.
    /// </summary>
    public class ContextMenuOpeningEventArgs : CancelEventArgs
    {
        public ContextMenuOpeningEventArgs(object provider, RadDropDownMenu contextMenu)
        {
            ContextMenuProvider = provider;
            ContextMenu = contextMenu;
        }

        public object ContextMenuProvider { get; }
        public RadDropDownMenu ContextMenu { get; set; }
    }

    public class EditorRequiredEventArgs : EventArgs
    {
        public EditorRequiredEventArgs(Type editorType, GridViewRowInfo row, GridViewColumn column)
        {
            EditorType = editorType;
            Row = row;
            Column = column;
        }

        /// <summary>The type of editor to open; a handler may name another, or set Editor itself.</summary>
        public Type EditorType { get; set; }
        public IInputEditor Editor { get; set; }
        public GridViewRowInfo Row { get; }
        public GridViewColumn Column { get; }
    }

    public class GroupSummaryEvaluationEventArgs : EventArgs
    {
        public GroupSummaryEvaluationEventArgs(object value, string formatString, GridViewSummaryItem summaryItem, IHierarchicalRow parent)
        {
            Value = value;
            FormatString = formatString;
            SummaryItem = summaryItem;
            Parent = parent;
        }

        public object Value { get; set; }
        /// <summary>The shown text's format, with {0} the value; a handler may put the whole text here.</summary>
        public string FormatString { get; set; }
        public GridViewSummaryItem SummaryItem { get; }
        public IHierarchicalRow Parent { get; }
        public object Context => Parent;
    }

    public class SearchProgressChangedEventArgs : EventArgs
    {
        public SearchProgressChangedEventArgs(string criteria, GridSearchResultCellInfo cell, bool finished)
        {
            SearchCriteria = criteria;
            Cell = cell;
            SearchFinished = finished;
        }

        public string SearchCriteria { get; }
        public GridSearchResultCellInfo Cell { get; }
        public bool SearchFinished { get; }
    }

    public class GridViewCreateRowEventArgs : EventArgs
    {
        public GridViewCreateRowEventArgs(GridViewRowInfo rowInfo) { RowInfo = rowInfo; }
        public GridViewRowInfo RowInfo { get; }
        public GridRowElement RowElement { get; set; }
        public Type RowType { get; set; }
    }

    public class GridViewRowEventArgs : EventArgs
    {
        public GridViewRowEventArgs(params GridViewRowInfo[] rows) { Rows = rows; }
        public GridViewRowInfo[] Rows { get; }
        public GridViewRowInfo Row => Rows.Length > 0 ? Rows[0] : null;
    }

    public class GridViewRowCancelEventArgs : CancelEventArgs
    {
        public GridViewRowCancelEventArgs(params GridViewRowInfo[] rows) { Rows = rows; }
        public GridViewRowInfo[] Rows { get; }
        public GridViewRowInfo Row => Rows.Length > 0 ? Rows[0] : null;
    }

    public class GridViewBindingCompleteEventArgs : EventArgs
    {
        public GridViewBindingCompleteEventArgs(ListChangedType listChangedType) { ListChangedType = listChangedType; }
        public ListChangedType ListChangedType { get; }
    }

    public class GridViewCustomFilteringEventArgs : EventArgs
    {
        public GridViewCustomFilteringEventArgs(GridViewRowInfo row) { Row = row; Visible = true; }
        public GridViewRowInfo Row { get; }
        public bool Visible { get; set; }
        public bool Handled { get; set; }
    }
}
