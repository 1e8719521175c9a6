// Stands in for Telerik UI for WinForms: RadGridView shows its master template through a real
// DataGridView (virtual mode). The template's visible columns are the DataGridView's columns; its rows,
// filtered, grouped and sorted, are the DataGridView's rows, with group headers, the child rows of an
// expanded hierarchy row, summary rows and a new row among them. The grid raises its formatting events
// as the DataGridView paints, its editing events as the DataGridView edits, and keeps the current and
// selected rows of the template in step with it.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Printing;
using System.Linq;
using System.Windows.Forms;
using CheckBoxState = System.Windows.Forms.VisualStyles.CheckBoxState;
using PushButtonState = System.Windows.Forms.VisualStyles.PushButtonState;
using RadioButtonState = System.Windows.Forms.VisualStyles.RadioButtonState;
using Telerik.WinControls.Data;

namespace Telerik.WinControls.UI
{
    /// <summary>
    /// Every row the virtual DataGridView shows is an entry in a flat display list, which
    /// RefreshView rebuilds from the master template's groups, data rows, expanded child templates,
    /// summaries and new row. The value, painting and formatting handlers find the entry at a row
    /// index and the template column at a column index; that column index moves up by one when an
    /// expander column comes first. BeginUpdate and EndUpdate keep a nesting count. A refresh asked
    /// for while the count is above zero waits until it gets back to zero. The grid sets a syncing
    /// flag while it pushes the current cell, selection or widths into the DataGridView, so those
    /// changes do not come back as user changes. Editing runs CellBeginEdit, then editing control
    /// shown, validating and end edit, with the chosen editor, row and column kept in fields
    /// between these steps.
    /// </summary>
    public enum PrintFitWidthMode { NoFit, FitPageWidth, NoFitCentered }

    public class GridPrintStyle
    {
        public PrintFitWidthMode FitWidthMode { get; set; }
        public bool PrintHeaderOnEachPage { get; set; } = true;
        public bool PrintGrouping { get; set; } = true;
        public bool PrintSummaries { get; set; } = true;
        public Font CellFont { get; set; }
        public Font HeaderCellFont { get; set; }
    }

    public class GridNavigator
    {
        private readonly RadGridView grid;
        internal GridNavigator(RadGridView grid) { this.grid = grid; }

        public bool SelectFirstRow() => Select(grid.MasterTemplate.ChildRows.FirstOrDefault());
        public bool SelectLastRow() => Select(grid.MasterTemplate.ChildRows.LastOrDefault());
        public bool SelectNextRow(int step) => Select(Step(step));
        public bool SelectPreviousRow(int step) => Select(Step(-step));

        private GridViewRowInfo Step(int step)
        {
            var rows = grid.MasterTemplate.ChildRows;
            int i = rows.IndexOf(grid.CurrentRow) + step;
            return i >= 0 && i < rows.Count ? rows[i] : null;
        }

        private bool Select(GridViewRowInfo row)
        {
            if (row == null) return false;
            grid.CurrentRow = row;
            return grid.CurrentRow == row;
        }
    }

    public class RadGridView : RadControl, IPrintable
    {
        private enum Kind { Data, Group, Caption, ChildHeader, Summary, NewRow }

        private sealed class DisplayRow
        {
            public Kind Kind;
            public GridViewRowInfo Row;
            public GridViewTemplate Template;
            public int Level;
            public string Text;
        }

        private readonly GridDataGridView dgv;
        private readonly List<DisplayRow> display = new List<DisplayRow>();
        private readonly Dictionary<GridViewRowInfo, int> displayIndex = new Dictionary<GridViewRowInfo, int>();
        private readonly Dictionary<int, GridRowElement> rowElements = new Dictionary<int, GridRowElement>();
        private readonly Dictionary<long, GridCellElement> cellElements = new Dictionary<long, GridCellElement>();
        private readonly Dictionary<(GridViewRowInfo, GridViewColumn), GridCellElement> customCells = new Dictionary<(GridViewRowInfo, GridViewColumn), GridCellElement>();
        private readonly HashSet<GridViewRowInfo> createdRows = new HashSet<GridViewRowInfo>();
        private List<GridViewColumn> shownColumns = new List<GridViewColumn>();
        private bool hasExpander;
        private int updateCount;
        private bool refreshPending, columnsPending, syncing, formatting, refreshQueued;
        private GridViewRowInfo currentRow;
        private GridViewNewRowInfo newRow;
        private BaseInputEditor activeEditor;
        private GridViewRowInfo editRow;
        private GridViewColumn editColumn;
        private object editOldValue, checkValue;
        private BaseInputEditor pendingEditor;
        private Point pendingCell;

        public RadGridView()
        {
            MasterTemplate = new MasterGridViewTemplate { owner = this };
            Relations = new GridViewRelationCollection(this);
            TableElement = new GridTableElement(this);
            GridViewElement = new RadGridViewElement(this);
            GridNavigator = new GridNavigator(this);
            newRow = new GridViewNewRowInfo(MasterTemplate.MasterViewInfo);
            dgv = new GridDataGridView(this)
            {
                Dock = DockStyle.Fill,
                VirtualMode = true,
                AutoGenerateColumns = false,
                AllowUserToAddRows = false,
                AllowUserToDeleteRows = false,
                AllowUserToResizeRows = false,
                AllowUserToOrderColumns = true,
                SelectionMode = DataGridViewSelectionMode.FullRowSelect,
                MultiSelect = false,
                BorderStyle = BorderStyle.None,
                BackgroundColor = SystemColors.Window,
                RowHeadersWidth = 24,
                ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing,
                ColumnHeadersHeight = 26,
                EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2,
                ShowCellToolTips = true,
            };
            dgv.RowTemplate.Height = TableElement.RowHeight;
            Controls.Add(dgv);
            Size = new Size(240, 150);
            Hook();
        }

        #region Public members: templates, rows, columns

        public MasterGridViewTemplate MasterTemplate { get; }
        public GridViewRelationCollection Relations { get; }
        public GridTableElement TableElement { get; }
        public GridTableElement CurrentView => TableElement;
        public RadGridViewElement GridViewElement { get; }
        public GridNavigator GridNavigator { get; }
        public GridPrintStyle PrintStyle { get; set; } = new GridPrintStyle();

        public GridViewColumnCollection Columns => MasterTemplate.Columns;
        public GridViewRowCollection Rows => MasterTemplate.Rows;
        public GridViewChildRowCollection ChildRows => MasterTemplate.ChildRows;
        public GridViewTemplateCollection Templates => MasterTemplate.Templates;
        public SortDescriptorCollection SortDescriptors => MasterTemplate.SortDescriptors;
        public FilterDescriptorCollection FilterDescriptors => MasterTemplate.FilterDescriptors;
        public GroupDescriptorCollection GroupDescriptors => MasterTemplate.GroupDescriptors;
        public GridViewSummaryRowItemCollection SummaryRowsBottom => MasterTemplate.SummaryRowsBottom;
        public GridViewSummaryRowItemCollection SummaryRowsTop => MasterTemplate.SummaryRowsTop;
        public int RowCount => MasterTemplate.RowCount;
        public int ColumnCount => MasterTemplate.ColumnCount;

        public object DataSource { get => MasterTemplate.DataSource; set => MasterTemplate.DataSource = value; }
        public string DataMember { get => MasterTemplate.DataMember; set => MasterTemplate.DataMember = value; }

        public bool AutoGenerateColumns { get => MasterTemplate.AutoGenerateColumns; set => MasterTemplate.AutoGenerateColumns = value; }
        public bool AllowAddNewRow { get => MasterTemplate.AllowAddNewRow; set { MasterTemplate.AllowAddNewRow = value; RefreshView(); } }
        public bool AllowDeleteRow { get => MasterTemplate.AllowDeleteRow; set => MasterTemplate.AllowDeleteRow = value; }
        public bool AllowEditRow { get => MasterTemplate.AllowEditRow; set { MasterTemplate.AllowEditRow = value; ApplyReadOnly(); } }
        public bool AllowAutoSizeColumns { get; set; }
        public bool AllowColumnReorder { get => MasterTemplate.AllowColumnReorder; set { MasterTemplate.AllowColumnReorder = value; dgv.AllowUserToOrderColumns = value; } }
        public bool AllowColumnResize { get => MasterTemplate.AllowColumnResize; set { MasterTemplate.AllowColumnResize = value; dgv.AllowUserToResizeColumns = value; } }
        /// <summary>
        /// In this stub the value is only passed to the template: the DataGridView keeps user row
        /// resizing off. In Telerik, setting it lets the user drag row heights.
        /// </summary>
        public bool AllowRowResize { get => MasterTemplate.AllowRowResize; set => MasterTemplate.AllowRowResize = value; }
        /// <summary>
        /// Only stored in this stub: no search row is ever added to the display list, and
        /// SearchRowPosition is not read either. In Telerik, true shows a search row in the grid.
        /// </summary>
        public bool AllowSearchRow { get; set; }
        public bool EnableSorting { get => MasterTemplate.EnableSorting; set => MasterTemplate.EnableSorting = value; }
        public bool EnableFiltering { get => MasterTemplate.EnableFiltering; set => MasterTemplate.EnableFiltering = value; }
        public bool EnableGrouping { get => MasterTemplate.EnableGrouping; set => MasterTemplate.EnableGrouping = value; }
        public bool EnableCustomFiltering { get => MasterTemplate.EnableCustomFiltering; set => MasterTemplate.EnableCustomFiltering = value; }
        /// <summary>
        /// This stub builds no filtering row, so the value only reaches the template. In Telerik,
        /// with filtering enabled, it shows a row of filter cells under the column headers.
        /// </summary>
        public bool ShowFilteringRow { get => MasterTemplate.ShowFilteringRow; set => MasterTemplate.ShowFilteringRow = value; }
        public bool ShowColumnHeaders { get => MasterTemplate.ShowColumnHeaders; set { MasterTemplate.ShowColumnHeaders = value; dgv.ColumnHeadersVisible = value; } }
        public bool ShowRowHeaderColumn { get => MasterTemplate.ShowRowHeaderColumn; set { MasterTemplate.ShowRowHeaderColumn = value; dgv.RowHeadersVisible = value; } }
        /// <summary>
        /// Only passed to the template here: no filter buttons are painted in the header cells. In
        /// Telerik, with filtering enabled, it shows a filter button in each header cell.
        /// </summary>
        public bool ShowHeaderCellButtons { get => MasterTemplate.ShowHeaderCellButtons; set => MasterTemplate.ShowHeaderCellButtons = value; }
        /// <summary>
        /// Has no effect on this stub's display: AddDataRow adds a caption entry for every child
        /// template of an expanded row whatever this is set to. Telerik shows child view captions
        /// only when it is true.
        /// </summary>
        public bool ShowChildViewCaptions { get => MasterTemplate.ShowChildViewCaptions; set => MasterTemplate.ShowChildViewCaptions = value; }
        public bool AutoExpandGroups { get => MasterTemplate.AutoExpandGroups; set { MasterTemplate.AutoExpandGroups = value; MasterTemplate.Refresh(); } }
        public bool MultiSelect { get => MasterTemplate.MultiSelect; set { MasterTemplate.MultiSelect = value; dgv.MultiSelect = value; } }
        public GridViewAutoSizeColumnsMode AutoSizeColumnsMode { get => MasterTemplate.AutoSizeColumnsMode; set => MasterTemplate.AutoSizeColumnsMode = value; }
        /// <summary>
        /// Only stored: this stub draws no group panel. In Telerik it shows the area above the rows
        /// into which column headers are dragged to group by them.
        /// </summary>
        public bool ShowGroupPanel { get; set; } = true;
        public bool ShowGroupPanelScrollbars { get; set; }
        public bool ShowNoDataText { get; set; } = true;
        public bool ShowRowErrors { get; set; } = true;
        /// <summary>
        /// Not read in this stub: the DataGridView's cell tooltips stay on whatever this is set to.
        /// In Telerik, false turns item tooltips off.
        /// </summary>
        public bool ShowItemToolTips { get; set; } = true;
        public bool ShowCellErrors { get; set; } = true;
        /// <summary>
        /// Only stored: this stub does not highlight the row under the mouse, as Telerik does when
        /// this is true.
        /// </summary>
        public bool EnableHotTracking { get; set; } = true;
        public bool EnableFastScrolling { get; set; }
        public bool HideSelection { get; set; }
        public bool AutoScroll { get; set; }

        /// <summary>The number of rows the grid shows (in its viewport once it is on screen).</summary>
        public int DisplayedRowCount(bool includePartialRow) =>
            dgv.IsHandleCreated && dgv.Visible && dgv.DisplayedRowCount(includePartialRow) > 0 ? dgv.DisplayedRowCount(includePartialRow) : display.Count(d => d.Kind == Kind.Data);
        /// <summary>
        /// Only stored: groups open and close at once on a click in this stub. In Telerik this
        /// property chooses how their expanding is animated.
        /// </summary>
        public GridExpandAnimationType GroupExpandAnimationType { get; set; }
        /// <summary>
        /// Only stored: Enter in the new row follows the DataGridView's own key handling here. In
        /// Telerik this mode chooses what Enter does in the new row.
        /// </summary>
        public RadGridViewNewRowEnterKeyMode NewRowEnterKeyMode { get; set; }
        public SystemRowPosition SearchRowPosition { get; set; }
        public CopyPasteMode ClipboardCopyMode { get; set; } = CopyPasteMode.Enabled;

        /// <summary>Rows grow to show all their text.</summary>
        public bool AutoSizeRows
        {
            get => dgv.AutoSizeRowsMode != DataGridViewAutoSizeRowsMode.None;
            set => dgv.AutoSizeRowsMode = value ? DataGridViewAutoSizeRowsMode.AllCells : DataGridViewAutoSizeRowsMode.None;
        }

        public GridViewSelectionMode SelectionMode
        {
            get => dgv.SelectionMode == DataGridViewSelectionMode.CellSelect ? GridViewSelectionMode.CellSelect : GridViewSelectionMode.FullRowSelect;
            set => dgv.SelectionMode = value == GridViewSelectionMode.CellSelect ? DataGridViewSelectionMode.CellSelect : DataGridViewSelectionMode.FullRowSelect;
        }

        /// <summary>No cell can be edited, no row added or deleted.</summary>
        public bool ReadOnly
        {
            get => MasterTemplate.ReadOnly;
            set { MasterTemplate.ReadOnly = value; ApplyReadOnly(); RefreshView(); }
        }

        public bool IsInEditMode => dgv.IsCurrentCellInEditMode;
        public IInputEditor ActiveEditor => activeEditor;

        /// <summary>The selected data rows, in the order shown.</summary>
        public GridViewSelectedRowsCollection SelectedRows =>
            new GridViewSelectedRowsCollection(display.Where(d => d.Kind == Kind.Data && d.Row.IsSelected).Select(d => d.Row)
                .Concat(MasterTemplate.Rows.Where(r => r.IsSelected && !displayIndex.ContainsKey(r))).Distinct().ToList());

        public GridViewColumn CurrentColumn
        {
            get => dgv.CurrentCell == null ? null : ColumnAt(dgv.CurrentCell.RowIndex, dgv.CurrentCell.ColumnIndex);
            set
            {
                int c = shownColumns.IndexOf(value);
                var r = dgv.CurrentCell?.RowIndex ?? (currentRow != null && displayIndex.TryGetValue(currentRow, out var i) ? i : -1);
                if (c >= 0 && r >= 0) SetDgvCurrent(r, c + Offset);
            }
        }

        public GridCellElement CurrentCell
        {
            get
            {
                var cell = dgv.CurrentCell;
                return cell == null ? null : CellElementAt(cell.RowIndex, cell.ColumnIndex);
            }
        }

        /// <summary>The current row; setting it raises CurrentRowChanging (which may refuse) and CurrentRowChanged.</summary>
        public GridViewRowInfo CurrentRow
        {
            get => currentRow;
            set => ChangeCurrentRow(value, true);
        }

        #endregion

        #region Events

        public event GridViewCellEventHandler CellClick;
        public event GridViewCellEventHandler CellDoubleClick;
        public event GridViewCellEventHandler CommandCellClick;
        public event GridViewCellCancelEventHandler CellBeginEdit;
        public event GridViewCellEventHandler CellEditorInitialized;
        public event EditorRequiredEventHandler EditorRequired;
        public event CellValidatingEventHandler CellValidating;
        public event GridViewCellEventHandler CellValidated;
        public event GridViewCellEventHandler CellEndEdit;
        public event GridViewCellEventHandler CellValueChanged;
        public event EventHandler ValueChanged;
        public event CellFormattingEventHandler CellFormatting;
        public event CellFormattingEventHandler ViewCellFormatting;
        public event RowFormattingEventHandler RowFormatting;
        public event RowFormattingEventHandler ViewRowFormatting;
        public event CurrentRowChangedEventHandler CurrentRowChanged;
        public event CurrentRowChangingEventHandler CurrentRowChanging;
        public event EventHandler SelectionChanged;
        public event ContextMenuOpeningEventHandler ContextMenuOpening;
        public event GridViewRowCancelEventHandler UserDeletingRow;
        public event GridViewRowEventHandler UserDeletedRow;
        public event GridViewRowCancelEventHandler UserAddingRow;
        public event GridViewRowEventHandler UserAddedRow;
        public event GroupSummaryEvaluationEventHandler GroupSummaryEvaluate;
        public event GridViewCreateRowEventHandler CreateRow;
        public event ToolTipTextNeededEventHandler ToolTipTextNeeded;
        public event ColumnWidthChangedEventHandler ColumnWidthChanged;
        public event GridViewBindingCompleteEventHandler DataBindingComplete;
        public event GridViewCustomFilteringEventHandler CustomFiltering;

        #endregion

        #region Updates

        public void BeginUpdate() => updateCount++;

        public void EndUpdate()
        {
            if (updateCount > 0) updateCount--;
            if (updateCount == 0) RefreshView();
        }

        public void EndUpdate(bool performUpdate) => EndUpdate();

        /// <summary>A Designer's settings are shown once, at EndInit.</summary>
        public override void BeginInit() => BeginUpdate();
        public override void EndInit() => EndUpdate();

        /// <summary>The table element's and grid element's colours and font go to the DataGridView.</summary>
        internal void OnElementStyleChanged()
        {
            if (TableElement == null || GridViewElement == null) return;
            if (TableElement.HasLocalValue(VisualElement.ForeColorProperty)) dgv.DefaultCellStyle.ForeColor = TableElement.ForeColor;
            if (TableElement.HasLocalValue(VisualElement.BackColorProperty))
            {
                dgv.DefaultCellStyle.BackColor = TableElement.BackColor;
                dgv.BackgroundColor = TableElement.BackColor;
            }
            if (GridViewElement.HasLocalValue(VisualElement.FontProperty) && GridViewElement.Font != null) Font = GridViewElement.Font;
        }
        public void SuspendUpdate() => BeginUpdate();
        public void ResumeUpdate() => EndUpdate();

        /// <summary>Defers showing changes until the returned object is disposed.</summary>
        public IDisposable DeferRefresh()
        {
            BeginUpdate();
            return new Deferral(this);
        }

        private sealed class Deferral : IDisposable
        {
            private RadGridView grid;
            public Deferral(RadGridView grid) { this.grid = grid; }
            public void Dispose() { grid?.EndUpdate(); grid = null; }
        }

        public new void Refresh()
        {
            RefreshView();
            base.Refresh();
        }

        public new void Update()
        {
            RefreshView();
            base.Update();
        }

        public bool EndEdit()
        {
            if (!dgv.IsCurrentCellInEditMode) return true;
            return dgv.EndEdit();
        }

        public bool CancelEdit() => dgv.CancelEdit() && dgv.EndEdit();

        public bool BeginEdit()
        {
            if (dgv.CurrentCell == null) return false;
            return dgv.BeginEdit(true);
        }

        public void ClearSelection()
        {
            foreach (var r in AllRows()) r.IsSelected = false;
            dgv.ClearSelection();
        }

        public void SelectAll()
        {
            if (!MultiSelect) return;
            foreach (var d in display.Where(d => d.Kind == Kind.Data)) d.Row.IsSelected = true;
        }

        /// <summary>Sets every visible column to the width of its widest text.</summary>
        public void BestFitColumns()
        {
            foreach (var c in shownColumns.ToList()) BestFitColumn(c);
        }

        /// <summary>
        /// The mode is ignored: every shown column is fitted to its header text and the text of all
        /// its template's child rows. In Telerik the mode chooses which cells, such as the header
        /// only or the displayed cells, are measured.
        /// </summary>
        public void BestFitColumns(BestFitColumnMode mode) => BestFitColumns();

        internal void BestFitColumn(GridViewColumn column)
        {
            int width = TextRenderer.MeasureText(column.HeaderText ?? string.Empty, Font).Width + 20;
            foreach (var row in column.OwnerTemplate.ChildRows)
            {
                var text = (column as GridViewDataColumn)?.FormatValue(row.GetValue(column)) ?? string.Empty;
                width = Math.Max(width, TextRenderer.MeasureText(text, Font).Width + 12);
            }
            column.Width = width;
        }

        private IEnumerable<GridViewRowInfo> AllRows() =>
            MasterTemplate.Rows.Concat(MasterTemplate.Templates.SelectMany(t => t.Rows));

        #endregion

        #region Template notifications

        internal void OnTemplateColumnsChanged(GridViewTemplate template)
        {
            if (template != MasterTemplate && !MasterTemplate.Templates.Contains(template)) return;
            columnsPending = true;
            RefreshView();
        }

        internal void OnTemplateColumnChanged(GridViewTemplate template, GridViewColumn column, string property)
        {
            if (template != MasterTemplate) { RefreshView(); return; }
            int i = shownColumns.IndexOf(column);
            if (property == nameof(GridViewColumn.IsVisible) || i < 0) { columnsPending = true; RefreshView(); return; }
            var dc = dgv.Columns[i + Offset];
            switch (property)
            {
                case nameof(GridViewColumn.HeaderText): dc.HeaderText = column.HeaderText; break;
                case nameof(GridViewColumn.Width): ApplyWidth(dc, column); break;
                default: RefreshView(); break;
            }
        }

        internal void OnTemplateViewChanged(GridViewTemplate template) => RefreshView();

        internal void OnDataBound(GridViewTemplate template)
        {
            DataBindingComplete?.Invoke(this, new GridViewBindingCompleteEventArgs(ListChangedType.Reset));
            if (template != MasterTemplate) return;
            RefreshView();
            var first = MasterTemplate.ChildRows.FirstOrDefault();
            if (currentRow == null || currentRow.ViewTemplate == null || !MasterTemplate.Rows.Contains(currentRow))
            {
                currentRow = null;
                ChangeCurrentRow(first, false);
            }
        }

        internal void OnRowRemoved(GridViewRowInfo row)
        {
            if (row == currentRow)
            {
                currentRow = null;
                var rows = MasterTemplate.ChildRows;
                ChangeCurrentRow(rows.FirstOrDefault(), false);
            }
        }

        internal void OnCellValueChanged(GridViewRowInfo row, GridViewColumn column)
        {
            InvalidateRow(row);
            CellValueChanged?.Invoke(this, new GridViewCellEventArgs(row, column, activeEditor));
        }

        internal void OnRowSelectionChanged(GridViewRowInfo row)
        {
            if (!syncing && displayIndex.TryGetValue(row, out var i) && i < dgv.RowCount)
            {
                syncing = true;
                try
                {
                    if (row.IsSelected && !MultiSelect)
                        foreach (var other in AllRows().Where(r => r != row && r.IsSelected)) other.IsSelected = false;
                    dgv.Rows[i].Selected = row.IsSelected;
                }
                finally { syncing = false; }
            }
            rowElements.Remove(displayIndex.TryGetValue(row, out var j) ? j : -1);
            if (!syncing) SelectionChanged?.Invoke(this, EventArgs.Empty);
        }

        internal void OnRowHeightChanged()
        {
            dgv.RowTemplate.Height = TableElement.RowHeight;
            RefreshView();
        }

        internal int HeaderHeight
        {
            get => dgv.ColumnHeadersHeight;
            set => dgv.ColumnHeadersHeight = Math.Max(4, value);
        }

        internal bool RaiseCustomFiltering(GridViewRowInfo row)
        {
            if (CustomFiltering == null) return true;
            var e = new GridViewCustomFilteringEventArgs(row);
            CustomFiltering(this, e);
            return e.Visible;
        }

        /// <summary>The header text of a group after GroupSummaryEvaluate (whose SummaryItem names the grouped field).</summary>
        internal string EvaluateGroupHeader(GridViewGroupRowInfo group, GroupDescriptor descriptor, string text)
        {
            if (GroupSummaryEvaluate == null) return text;
            var item = new GridViewSummaryItem(descriptor.GroupNames[0].PropertyName, "{0}", GridAggregateFunction.None);
            var e = new GroupSummaryEvaluationEventArgs(group.Key, text, item, group);
            GroupSummaryEvaluate(this, e);
            return FormatSafe(e.FormatString, e.Value);
        }

        private static string FormatSafe(string format, object value)
        {
            if (format == null) return Convert.ToString(value);
            try { return string.Format(format, value); }
            catch (FormatException) { return format; }
        }

        internal void InvalidateRow(GridViewRowInfo row)
        {
            if (row == null || !displayIndex.TryGetValue(row, out var i)) { Invalidate(true); return; }
            rowElements.Remove(i);
            if (i < dgv.RowCount) dgv.InvalidateRow(i);
        }

        internal void EnsureVisible(GridViewRowInfo row)
        {
            if (row?.ParentRow != null && !row.ParentRow.IsExpanded) { row.ParentRow.IsExpanded = true; RefreshView(); }
            if (row == null || !displayIndex.TryGetValue(row, out var i) || i >= dgv.RowCount) return;
            if (dgv.DisplayedRowCount(false) > 0 && (i < dgv.FirstDisplayedScrollingRowIndex || i >= dgv.FirstDisplayedScrollingRowIndex + dgv.DisplayedRowCount(false)))
            {
                try { dgv.FirstDisplayedScrollingRowIndex = i; } catch (InvalidOperationException) { }
            }
        }

        internal bool BeginEditCell(GridViewRowInfo row, GridViewColumn column)
        {
            if (!displayIndex.TryGetValue(row, out var r)) return false;
            int c = ShownIndex(display[r], column);
            if (c < 0) return false;
            SetDgvCurrent(r, c + Offset);
            return dgv.BeginEdit(true);
        }

        #endregion

        #region Building the view

        private int Offset => hasExpander ? 1 : 0;

        /// <summary>Lays the template's columns and rows into the DataGridView anew.</summary>
        internal void RefreshView()
        {
            if (updateCount > 0 || IsDisposed) { refreshPending = true; return; }
            // A column shown or hidden from CellFormatting (while a cell paints) is applied after the paint, once:
            // the paint that refresh brings asks for none again (else a handler's Update repaints without end).
            if (formatting)
            {
                if (!refreshQueued && IsHandleCreated) { refreshQueued = true; BeginInvoke((Action)(() => { RefreshView(); refreshQueued = true; })); }
                return;
            }
            refreshQueued = false;
            if (refreshPending) refreshPending = false;
            if (dgv.IsCurrentCellInEditMode && !dgv.IsCurrentCellDirty && editRow != null) dgv.CancelEdit();
            bool expander = MasterTemplate.Templates.Count > 0 || MasterTemplate.IsGrouped;
            var columns = MasterTemplate.Columns.Where(c => c.IsVisible).ToList();
            if (columnsPending || expander != hasExpander || !columns.SequenceEqual(shownColumns)) BuildColumns(columns, expander);
            BuildRows();
        }

        private void BuildColumns(List<GridViewColumn> columns, bool expander)
        {
            columnsPending = false;
            syncing = true;
            try
            {
                dgv.RowCount = 0;
                dgv.Columns.Clear();
                hasExpander = expander;
                shownColumns = columns;
                if (expander)
                    dgv.Columns.Add(new DataGridViewTextBoxColumn { Width = 22, Resizable = DataGridViewTriState.False, ReadOnly = true, SortMode = DataGridViewColumnSortMode.NotSortable, Frozen = true, AutoSizeMode = DataGridViewAutoSizeColumnMode.None });
                foreach (var column in columns)
                {
                    DataGridViewColumn dc =
                        column is GridViewCheckBoxColumn ? new DataGridViewCheckBoxColumn { ThreeState = false } :
                        column is GridViewCommandColumn ? new DataGridViewButtonColumn() :
                        column is GridViewHyperlinkColumn ? new DataGridViewLinkColumn() :
                        new DataGridViewColumn(new GridCell());
                    dc.Tag = column;
                    dc.Name = column.Name;
                    dc.HeaderText = column.HeaderText;
                    dc.SortMode = DataGridViewColumnSortMode.Programmatic;
                    dc.MinimumWidth = Math.Max(2, column.MinWidth);
                    dc.DefaultCellStyle.Alignment = Align(column.TextAlignment);
                    dc.DefaultCellStyle.WrapMode = column.WrapText ? DataGridViewTriState.True : DataGridViewTriState.False;
                    dc.HeaderCell.Style.Alignment = Align(column.HeaderTextAlignment);
                    dc.Resizable = column.AllowResize ? DataGridViewTriState.True : DataGridViewTriState.False;
                    ApplyWidth(dc, column);
                    dgv.Columns.Add(dc);
                }
                dgv.AutoSizeColumnsMode = MasterTemplate.AutoSizeColumnsMode == GridViewAutoSizeColumnsMode.Fill
                    ? DataGridViewAutoSizeColumnsMode.Fill : DataGridViewAutoSizeColumnsMode.None;
                if (expander && dgv.Columns.Count > 0) dgv.Columns[0].AutoSizeMode = DataGridViewAutoSizeColumnMode.None;
                dgv.RowHeadersVisible = MasterTemplate.ShowRowHeaderColumn;
                dgv.ColumnHeadersVisible = MasterTemplate.ShowColumnHeaders;
                dgv.MultiSelect = MasterTemplate.MultiSelect;
                ApplyReadOnly();
            }
            finally { syncing = false; }
        }

        private void ApplyWidth(DataGridViewColumn dc, GridViewColumn column)
        {
            syncing = true;
            try
            {
                int w = Math.Max(dc.MinimumWidth, column.Width);
                if (MasterTemplate.AutoSizeColumnsMode == GridViewAutoSizeColumnsMode.Fill) dc.FillWeight = Math.Max(1, w);
                dc.Width = w;
            }
            finally { syncing = false; }
        }

        private static DataGridViewContentAlignment Align(ContentAlignment a)
        {
            switch (a)
            {
                case ContentAlignment.TopLeft: return DataGridViewContentAlignment.TopLeft;
                case ContentAlignment.TopCenter: return DataGridViewContentAlignment.TopCenter;
                case ContentAlignment.TopRight: return DataGridViewContentAlignment.TopRight;
                case ContentAlignment.MiddleCenter: return DataGridViewContentAlignment.MiddleCenter;
                case ContentAlignment.MiddleRight: return DataGridViewContentAlignment.MiddleRight;
                case ContentAlignment.BottomLeft: return DataGridViewContentAlignment.BottomLeft;
                case ContentAlignment.BottomCenter: return DataGridViewContentAlignment.BottomCenter;
                case ContentAlignment.BottomRight: return DataGridViewContentAlignment.BottomRight;
                default: return DataGridViewContentAlignment.MiddleLeft;
            }
        }

        private void ApplyReadOnly()
        {
            dgv.ReadOnly = MasterTemplate.ReadOnly || !MasterTemplate.AllowEditRow;
            foreach (DataGridViewColumn dc in dgv.Columns)
                if (dc.Tag is GridViewColumn c && !dgv.ReadOnly) dc.ReadOnly = c.ReadOnly || c is GridViewCommandColumn;
        }

        private void BuildRows()
        {
            display.Clear();
            displayIndex.Clear();
            rowElements.Clear();
            cellElements.Clear();
            var t = MasterTemplate;
            if (t.AllowAddNewRow && !t.ReadOnly && t.AllowEditRow && t.AddNewRowPosition == SystemRowPosition.Top) AddNewRowEntry();
            foreach (var s in t.SummaryRowsTop) display.Add(new DisplayRow { Kind = Kind.Summary, Row = new GridViewSummaryRowInfo(t.MasterViewInfo, s), Template = t });
            if (t.IsGrouped) AddGroups(t.GetGroups());
            else foreach (var row in t.View) AddDataRow(row, t, 0);
            foreach (var s in t.SummaryRowsBottom) display.Add(new DisplayRow { Kind = Kind.Summary, Row = new GridViewSummaryRowInfo(t.MasterViewInfo, s), Template = t });
            if (t.AllowAddNewRow && !t.ReadOnly && t.AllowEditRow && t.AddNewRowPosition == SystemRowPosition.Bottom) AddNewRowEntry();
            for (int i = 0; i < display.Count; i++)
                if (display[i].Row != null && !displayIndex.ContainsKey(display[i].Row)) displayIndex[display[i].Row] = i;

            syncing = true;
            try
            {
                if (dgv.ColumnCount > 0 && dgv.RowCount != display.Count)
                {
                    if (dgv.RowCount > display.Count) dgv.RowCount = display.Count;
                    else dgv.RowCount = display.Count;
                }
                dgv.ClearSelection();
                for (int i = 0; i < display.Count && i < dgv.RowCount; i++)
                    if (display[i].Kind == Kind.Data && display[i].Row.IsSelected) dgv.Rows[i].Selected = true;
                if (currentRow != null && displayIndex.TryGetValue(currentRow, out var ci))
                {
                    var col = dgv.CurrentCell != null && dgv.CurrentCell.ColumnIndex < dgv.ColumnCount ? dgv.CurrentCell.ColumnIndex : FirstVisibleColumn();
                    if (col >= 0 && (dgv.CurrentCell == null || dgv.CurrentCell.RowIndex != ci)) SetDgvCurrent(ci, col);
                }
                else if (dgv.CurrentCell != null && currentRow == null && display.Count > 0)
                {
                    try { dgv.CurrentCell = null; } catch (InvalidOperationException) { }
                }
                UpdateSortGlyphs();
            }
            finally { syncing = false; }
            dgv.Invalidate();
        }

        private void AddNewRowEntry()
        {
            display.Add(new DisplayRow { Kind = Kind.NewRow, Row = newRow, Template = MasterTemplate, Text = "Click here to add a new row" });
        }

        private void AddGroups(List<GridViewGroupRowInfo> groups)
        {
            foreach (var g in groups)
            {
                display.Add(new DisplayRow { Kind = Kind.Group, Row = g, Template = MasterTemplate, Level = g.GroupLevel, Text = g.HeaderText });
                if (!g.IsExpanded) continue;
                if (g.SubGroups != null) AddGroups(g.SubGroups);
                else foreach (var r in g.Members) AddDataRow(r, MasterTemplate, g.GroupLevel + 1);
            }
        }

        private void AddDataRow(GridViewRowInfo row, GridViewTemplate template, int level)
        {
            display.Add(new DisplayRow { Kind = Kind.Data, Row = row, Template = template, Level = level });
            if (!createdRows.Contains(row))
            {
                createdRows.Add(row);
                CreateRow?.Invoke(this, new GridViewCreateRowEventArgs(row));
            }
            if (!row.IsExpanded || template.Templates.Count == 0) return;
            foreach (var child in template.Templates)
            {
                var rows = template.GetChildRows(row, child);
                var relation = Relations.FirstOrDefault(r => r.ChildTemplate == child);
                display.Add(new DisplayRow { Kind = Kind.Caption, Template = child, Level = level + 1, Text = child.Caption ?? relation?.RelationName ?? string.Empty });
                display.Add(new DisplayRow { Kind = Kind.ChildHeader, Template = child, Level = level + 1 });
                foreach (var r in rows) AddDataRow(r, child, level + 1);
            }
        }

        private int FirstVisibleColumn()
        {
            for (int i = Offset; i < dgv.ColumnCount; i++) if (dgv.Columns[i].Visible) return i;
            return dgv.ColumnCount > 0 ? 0 : -1;
        }

        private void UpdateSortGlyphs()
        {
            foreach (DataGridViewColumn dc in dgv.Columns)
            {
                if (!(dc.Tag is GridViewColumn c)) continue;
                var s = MasterTemplate.EnableSorting ? MasterTemplate.SortDescriptors.FirstOrDefault(d => Matches(c, d.PropertyName)) : null;
                dc.HeaderCell.SortGlyphDirection = s == null ? SortOrder.None : s.Direction == ListSortDirection.Ascending ? SortOrder.Ascending : SortOrder.Descending;
            }
        }

        private static bool Matches(GridViewColumn c, string name) =>
            string.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase) || string.Equals(c.FieldName, name, StringComparison.OrdinalIgnoreCase);

        /// <summary>The template column shown in a DataGridView cell (a child template's column in a child row).</summary>
        private GridViewColumn ColumnAt(int rowIndex, int columnIndex)
        {
            int i = columnIndex - Offset;
            if (i < 0) return null;
            if (rowIndex >= 0 && rowIndex < display.Count && display[rowIndex].Template != MasterTemplate && display[rowIndex].Template != null)
            {
                var cols = display[rowIndex].Template.Columns.Where(c => c.IsVisible).ToList();
                return i < cols.Count ? cols[i] : null;
            }
            return i < shownColumns.Count ? shownColumns[i] : null;
        }

        private int ShownIndex(DisplayRow d, GridViewColumn column)
        {
            if (d.Template == MasterTemplate) return shownColumns.IndexOf(column);
            return d.Template.Columns.Where(c => c.IsVisible).ToList().IndexOf(column);
        }

        private void SetDgvCurrent(int row, int column)
        {
            if (row < 0 || row >= dgv.RowCount || column < 0 || column >= dgv.ColumnCount) return;
            bool was = syncing;
            syncing = true;
            try { dgv.CurrentCell = dgv[column, row]; }
            catch (InvalidOperationException) { }
            finally { syncing = was; }
        }

        // The row a CurrentRowChanging handler is being told of: setting CurrentRow to it from the
        // handler goes on with the change under way instead of starting it again.
        private GridViewRowInfo changingTo;
        private bool changing;

        private void ChangeCurrentRow(GridViewRowInfo row, bool select)
        {
            if (row == currentRow || (changing && row == changingTo)) return;
            if (CurrentRowChanging != null)
            {
                var e = new CurrentRowChangingEventArgs(currentRow, row);
                changing = true;
                changingTo = row;
                try { CurrentRowChanging(this, e); }
                finally { changing = false; changingTo = null; }
                if (e.Cancel)
                {
                    if (currentRow != null && displayIndex.TryGetValue(currentRow, out var back)) SetDgvCurrent(back, dgv.CurrentCell?.ColumnIndex ?? FirstVisibleColumn());
                    return;
                }
            }
            var old = currentRow;
            currentRow = row;
            if (row != null && displayIndex.TryGetValue(row, out var i))
            {
                int col = dgv.CurrentCell?.ColumnIndex ?? FirstVisibleColumn();
                if (dgv.CurrentCell == null || dgv.CurrentCell.RowIndex != i) SetDgvCurrent(i, col < 0 ? FirstVisibleColumn() : col);
            }
            // In cell selection mode the cell is selected, not its row: SelectedRows stays empty.
            if (row != null && !(row is GridViewNewRowInfo) && dgv.SelectionMode != DataGridViewSelectionMode.CellSelect)
            {
                bool was = syncing;
                syncing = true;
                try
                {
                    if (!MultiSelect || !row.IsSelected)
                        foreach (var other in AllRows().Where(r => r != row && r.IsSelected)) other.IsSelected = false;
                    row.IsSelected = true;
                    if (displayIndex.TryGetValue(row, out var j) && j < dgv.RowCount) dgv.Rows[j].Selected = true;
                }
                finally { syncing = was; }
            }
            if (old != null) InvalidateRow(old);
            if (row != null) InvalidateRow(row);
            CurrentRowChanged?.Invoke(this, new CurrentRowChangedEventArgs(old, row));
            SelectionChanged?.Invoke(this, EventArgs.Empty);
        }

        #endregion

        #region DataGridView events

        private void Hook()
        {
            dgv.CellValueNeeded += OnCellValueNeeded;
            dgv.CellValuePushed += OnCellValuePushed;
            dgv.CellFormatting += OnCellFormatting;
            dgv.CellPainting += OnCellPainting;
            dgv.RowPrePaint += OnRowPrePaint;
            dgv.RowHeightInfoNeeded += OnRowHeightInfoNeeded;
            dgv.CurrentCellChanged += OnCurrentCellChanged;
            dgv.SelectionChanged += OnDgvSelectionChanged;
            dgv.CellClick += OnCellClick;
            dgv.CellDoubleClick += OnCellDoubleClick;
            dgv.CellMouseDown += OnCellMouseDown;
            dgv.CellMouseClick += OnCellMouseClick;
            dgv.ColumnHeaderMouseClick += OnColumnHeaderMouseClick;
            dgv.CellBeginEdit += OnCellBeginEdit;
            dgv.EditingControlShowing += OnEditingControlShowing;
            dgv.CurrentCellDirtyStateChanged += OnDirtyStateChanged;
            dgv.CellContentClick += (s, e) => OnDirtyStateChanged(s, e);
            dgv.CellValidating += OnCellValidating;
            dgv.CellValidated += (s, e) => { if (editRow != null) CellValidated?.Invoke(this, new GridViewCellEventArgs(editRow, editColumn, activeEditor)); };
            dgv.CellEndEdit += OnCellEndEdit;
            dgv.DataError += (s, e) => { e.ThrowException = false; e.Cancel = false; };
            dgv.ColumnWidthChanged += OnColumnWidthChanged;
            dgv.ColumnDisplayIndexChanged += OnColumnDisplayIndexChanged;
            dgv.CellToolTipTextNeeded += OnCellToolTipTextNeeded;
            dgv.RowLeave += OnRowLeave;
            dgv.Paint += OnDgvPaint;
            dgv.KeyDown += (s, e) => OnKeyDown(e);
            dgv.KeyUp += (s, e) => OnKeyUp(e);
            dgv.KeyPress += (s, e) => OnKeyPress(e);
            dgv.Click += (s, e) => OnClick(e);
            dgv.DoubleClick += (s, e) => OnDoubleClick(e);
            dgv.MouseClick += (s, e) => OnMouseClick(e);
            dgv.MouseDoubleClick += (s, e) => OnMouseDoubleClick(e);
            dgv.MouseDown += (s, e) => OnMouseDown(e);
            dgv.MouseUp += (s, e) => OnMouseUp(e);
            dgv.MouseMove += (s, e) => OnMouseMove(e);
            dgv.Enter += (s, e) => OnEnter(e);
            dgv.Leave += (s, e) => OnLeave(e);
            dgv.GotFocus += (s, e) => OnGotFocus(e);
            dgv.LostFocus += (s, e) => OnLostFocus(e);
            dgv.DragEnter += (s, e) => OnDragEnter(e);
            dgv.DragOver += (s, e) => OnDragOver(e);
            dgv.DragDrop += (s, e) => OnDragDrop(e);
            dgv.DragLeave += (s, e) => OnDragLeave(e);
        }

        protected override void OnHandleCreated(EventArgs e)
        {
            base.OnHandleCreated(e);
            // The form's BindingContext is made now, not while a combo box editor binds its list: Mono's
            // DataGridView ends an edit when a binding context appears.
            GC.KeepAlive(dgv.BindingContext);
            if (refreshPending || dgv.RowCount != display.Count) RefreshView();
        }

        protected override void OnFontChanged(EventArgs e)
        {
            base.OnFontChanged(e);
            dgv.Font = Font;
        }

        protected override void OnForeColorChanged(EventArgs e)
        {
            base.OnForeColorChanged(e);
            dgv.DefaultCellStyle.ForeColor = ForeColor;
        }

        public override bool AllowDrop
        {
            get => base.AllowDrop;
            set { base.AllowDrop = value; dgv.AllowDrop = value; }
        }

        public override ContextMenuStrip ContextMenuStrip
        {
            get => base.ContextMenuStrip;
            set { base.ContextMenuStrip = value; dgv.ContextMenuStrip = value; }
        }

        protected override void OnEnabledChanged(EventArgs e)
        {
            base.OnEnabledChanged(e);
            dgv.DefaultCellStyle.ForeColor = Enabled ? ForeColor : SystemColors.GrayText;
        }

        public new bool Focus() => dgv.Focus();

        private DisplayRow At(int rowIndex) => rowIndex >= 0 && rowIndex < display.Count ? display[rowIndex] : null;

        private void OnCellValueNeeded(object sender, DataGridViewCellValueEventArgs e)
        {
            var d = At(e.RowIndex);
            if (d == null) return;
            if (hasExpander && e.ColumnIndex == 0)
            {
                bool expandable = d.Kind == Kind.Data && d.Template.Templates.Count > 0 && d.Row is GridViewHierarchyRowInfo;
                e.Value = expandable ? (d.Row.IsExpanded ? "\u2212" : "+") : string.Empty;
                return;
            }
            var column = ColumnAt(e.RowIndex, e.ColumnIndex);
            switch (d.Kind)
            {
                case Kind.Data:
                case Kind.NewRow:
                    if (column == null) { e.Value = null; return; }
                    var value = d.Row.GetValue(column);
                    var dc = dgv.Columns[e.ColumnIndex];
                    if (d.Template != MasterTemplate) e.Value = (column as GridViewDataColumn)?.FormatValue(value) ?? Convert.ToString(value);
                    else if (dc is DataGridViewCheckBoxColumn) e.Value = ToBool(value);
                    else if (column is GridViewCommandColumn command) e.Value = command.UseDefaultText ? command.DefaultText : Convert.ToString(value);
                    else e.Value = (column as GridViewDataColumn)?.FormatValue(value) ?? Convert.ToString(value);
                    break;
                case Kind.ChildHeader:
                    e.Value = column?.HeaderText;
                    break;
                case Kind.Summary:
                    e.Value = SummaryText(d, column);
                    break;
                default:
                    e.Value = null;
                    break;
            }
        }

        private static bool ToBool(object value)
        {
            if (value == null || value is DBNull) return false;
            if (value is bool b) return b;
            if (value is Enumerations.ToggleState ts) return ts == Enumerations.ToggleState.On;
            var s = Convert.ToString(value).Trim();
            if (bool.TryParse(s, out var r)) return r;
            return decimal.TryParse(s, out var n) && n != 0;
        }

        private string SummaryText(DisplayRow d, GridViewColumn column)
        {
            if (column == null) return null;
            var item = ((GridViewSummaryRowInfo)d.Row).SummaryRowItem.FirstOrDefault(s => Matches(column, s.Name));
            return item == null ? null : SummaryText(item, d.Template.MasterViewInfo);
        }

        /// <summary>A summary's text over a view or group, after GroupSummaryEvaluate.</summary>
        internal string SummaryText(GridViewSummaryItem item, IHierarchicalRow rows)
        {
            var value = item.Evaluate(rows);
            var e = new GroupSummaryEvaluationEventArgs(value, item.FormatString, item, rows);
            GroupSummaryEvaluate?.Invoke(this, e);
            return FormatSafe(e.FormatString, e.Value);
        }

        private void OnCellValuePushed(object sender, DataGridViewCellValueEventArgs e)
        {
            var d = At(e.RowIndex);
            var column = ColumnAt(e.RowIndex, e.ColumnIndex);
            if (d == null || column == null || (d.Kind != Kind.Data && d.Kind != Kind.NewRow)) return;
            object value;
            if (activeEditor != null && !(activeEditor is RadCheckBoxEditor)) value = activeEditor.Value;
            else value = e.Value;
            if (value is string s && column is GridViewDataColumn dataColumn && !(activeEditor is RadDropDownListEditor))
                value = dataColumn.ParseValue(s, d.Row.GetValue(column));
            d.Row.SetValue(column, value);
        }

        private GridRowElement RowElementAt(int rowIndex)
        {
            if (rowElements.TryGetValue(rowIndex, out var element)) return element;
            var d = At(rowIndex);
            if (d == null) return null;
            element = d.Kind == Kind.Data ? new GridDataRowElement(d.Row, TableElement) :
                d.Kind == Kind.Summary ? new GridSummaryRowElement(d.Row, TableElement) :
                d.Kind == Kind.Group ? new GridGroupHeaderRowElement(d.Row, TableElement) :
                new GridRowElement(d.Row, TableElement);
            element.VisualState = d.Row != null && d.Row.IsCurrent ? "GridDataRowElement.IsCurrent" : d.Row != null && d.Row.IsSelected ? "GridDataRowElement.IsSelected" : "GridDataRowElement";
            rowElements[rowIndex] = element;
            if (d.Kind == Kind.Data)
            {
                var args = new RowFormattingEventArgs(element);
                RowFormatting?.Invoke(this, args);
                ViewRowFormatting?.Invoke(this, args);
            }
            return element;
        }

        private GridCellElement CellElementAt(int rowIndex, int columnIndex)
        {
            long key = ((long)rowIndex << 20) | (uint)columnIndex;
            if (cellElements.TryGetValue(key, out var element)) return element;
            var d = At(rowIndex);
            var column = ColumnAt(rowIndex, columnIndex);
            if (d == null || column == null || d.Kind != Kind.Data) return null;
            var rowElement = RowElementAt(rowIndex);
            var type = column.GetCellType(d.Row);
            bool custom = type != typeof(GridDataCellElement) && type != typeof(GridHeaderCellElement) && type != typeof(GridSummaryCellElement) && type != typeof(GridCommandCellElement);
            if (custom)
            {
                if (!customCells.TryGetValue((d.Row, column), out element) || !TableElement.CellElementProvider.IsCompatible(element, column, rowElement))
                {
                    element = TableElement.CellElementProvider.CreateElement(column, rowElement) as GridCellElement;
                    if (element == null) return null;
                    element.Initialize(column, rowElement);
                    customCells[(d.Row, column)] = element;
                }
                else element.Initialize(column, rowElement);
            }
            else element = column is GridViewCommandColumn ? new GridCommandCellElement(column, rowElement) : (GridCellElement)new GridDataCellElement(column, rowElement);
            element.TableElement = TableElement;
            element.IsCurrent = d.Row.IsCurrent && dgv.CurrentCell != null && dgv.CurrentCell.ColumnIndex == columnIndex;
            element.IsSelected = d.Row.IsSelected;
            element.FormatString = (column as GridViewDataColumn)?.FormatString;
            element.LoadValue(d.Row.GetValue(column));
            cellElements[key] = element;
            return element;
        }

        private void OnRowPrePaint(object sender, DataGridViewRowPrePaintEventArgs e)
        {
            var d = At(e.RowIndex);
            if (d == null) return;
            if (d.Kind == Kind.Data)
            {
                rowElements.Remove(e.RowIndex);
                long lo = (long)e.RowIndex << 20, hi = lo | 0xFFFFF;
                foreach (var k in cellElements.Keys.Where(k => k >= lo && k <= hi).ToList()) cellElements.Remove(k);
                return;
            }
            if (d.Kind == Kind.ChildHeader || d.Kind == Kind.Summary) return;
            if (d.Kind == Kind.NewRow && (d.Row == currentRow || MasterTemplate.Columns.Any(c => d.Row.GetValue(c) != null))) return;
            // Group headers, child captions and the empty new row take the whole row.
            var g = e.Graphics;
            var bounds = e.RowBounds;
            bool selected = d.Row != null && d.Row == currentRow;
            using (var back = new SolidBrush(d.Kind == Kind.Group ? SystemColors.ControlLight : d.Kind == Kind.Caption ? SystemColors.Control : SystemColors.Window))
                g.FillRectangle(back, bounds);
            int x = bounds.X + (dgv.RowHeadersVisible ? dgv.RowHeadersWidth : 0) + 4 + d.Level * 16;
            string text = d.Text ?? string.Empty;
            if (d.Kind == Kind.Group) text = (((GridViewGroupRowInfo)d.Row).IsExpanded ? "\u25BE " : "\u25B8 ") + text;
            var font = d.Kind == Kind.NewRow ? Font : new Font(Font, FontStyle.Bold);
            TextRenderer.DrawText(g, text, font, new Rectangle(x, bounds.Y, Math.Max(0, bounds.Right - x), bounds.Height),
                d.Kind == Kind.NewRow ? SystemColors.GrayText : ForeColor, TextFormatFlags.VerticalCenter | TextFormatFlags.Left | TextFormatFlags.EndEllipsis);
            if (font != Font) font.Dispose();
            using (var pen = new Pen(dgv.GridColor)) g.DrawLine(pen, bounds.Left, bounds.Bottom - 1, bounds.Right, bounds.Bottom - 1);
            if (selected) ControlPaint.DrawFocusRectangle(g, bounds);
            e.Handled = true;
        }

        private void OnRowHeightInfoNeeded(object sender, DataGridViewRowHeightInfoNeededEventArgs e)
        {
            var d = At(e.RowIndex);
            if (d == null) return;
            if (d.Kind == Kind.Data)
            {
                e.Height = Math.Max(e.MinimumHeight, d.Row.Height);
                if (d.Row.MinHeight > 0) e.MinimumHeight = Math.Min(e.Height, Math.Max(e.MinimumHeight, d.Row.MinHeight));
            }
            else e.Height = Math.Max(e.MinimumHeight, TableElement.RowHeight);
        }

        private void OnCellFormatting(object sender, DataGridViewCellFormattingEventArgs e)
        {
            if (e.RowIndex < 0) return;
            var d = At(e.RowIndex);
            if (d == null) return;
            if (d.Kind == Kind.ChildHeader || d.Kind == Kind.Summary)
            {
                e.CellStyle.Font = new Font(e.CellStyle.Font ?? Font, FontStyle.Bold);
                e.CellStyle.BackColor = SystemColors.Control;
                return;
            }
            if (d.Kind != Kind.Data || (hasExpander && e.ColumnIndex == 0))
            {
                if (hasExpander && e.ColumnIndex == 0) e.CellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
                return;
            }
            var column = ColumnAt(e.RowIndex, e.ColumnIndex);
            if (column == null) return;
            var rowElement = RowElementAt(e.RowIndex);
            ApplyRowStyle(rowElement, e.CellStyle);
            ApplyConditionalFormatting(d.Row, e.CellStyle);
            long key = ((long)e.RowIndex << 20) | (uint)e.ColumnIndex;
            cellElements.Remove(key);
            var element = CellElementAt(e.RowIndex, e.ColumnIndex);
            if (element == null) return;
            string text = e.Value as string ?? Convert.ToString(e.Value);
            element.Text = text;
            if (element is GridCommandCellElement command)
            {
                var cc = (GridViewCommandColumn)column;
                command.CommandButton.Text = text;
                command.CommandButton.Image = cc.Image;
                command.CommandButton.ImageAlignment = cc.ImageAlignment;
                command.CommandButton.TextImageRelation = cc.TextImageRelation;
            }
            element.SetContent();
            var args = new CellFormattingEventArgs(element);
            formatting = true;
            try
            {
                // As Telerik's, the cell element raises it (a handler may cast its sender to the cell).
                if (d.Template == MasterTemplate || true) CellFormatting?.Invoke(element, args);
                ViewCellFormatting?.Invoke(this, args);
            }
            finally { formatting = false; }
            if (element.Text != text && !(e.Value is bool))
            {
                e.Value = TextPrimitiveUtils.TextPrimitiveHtmlImpl.PlainText(element.Text, e.CellStyle.Font ?? Font, " "); // a markup text shows its words
                e.FormattingApplied = true;
            }
            else if (e.Value is string) e.FormattingApplied = true;
            ApplyElementStyle(element, e.CellStyle);
            if (!element.Enabled) e.CellStyle.ForeColor = SystemColors.GrayText;
            var cellInfo = d.Row.Cells.Peek(column);
            if (cellInfo != null && cellInfo.HasStyle)
            {
                if (!cellInfo.Style.ForeColor.IsEmpty) e.CellStyle.ForeColor = cellInfo.Style.ForeColor;
                if (!cellInfo.Style.BackColor.IsEmpty) e.CellStyle.BackColor = cellInfo.Style.BackColor;
                if (cellInfo.Style.Font != null) e.CellStyle.Font = cellInfo.Style.Font;
            }
            if (!TableElement.AlternatingRowColor.IsEmpty && MasterTemplate.EnableAlternatingRowColor && e.RowIndex % 2 == 1 && !element.HasLocalValue(VisualElement.BackColorProperty))
                e.CellStyle.BackColor = TableElement.AlternatingRowColor;
        }

        /// <summary>A header cell goes through ViewCellFormatting; what the handlers set is painted.</summary>
        private void PaintHeader(DataGridViewCellPaintingEventArgs e)
        {
            if (ViewCellFormatting == null || e.ColumnIndex < Offset) return;
            var column = ColumnAt(-1, e.ColumnIndex);
            if (column == null) return;
            var header = new GridHeaderCellElement(column, new GridTableHeaderRowElement(new GridViewTableHeaderRowInfo(MasterTemplate.MasterViewInfo), TableElement));
            header.Text = column.HeaderText;
            ViewCellFormatting(this, new CellFormattingEventArgs(header));
            bool changed = header.Text != column.HeaderText || header.HasLocalValue(VisualElement.BackColorProperty) ||
                           header.HasLocalValue(VisualElement.ForeColorProperty) || header.HasLocalValue(VisualElement.FontProperty) || header.Visibility != ElementVisibility.Visible;
            if (!changed) return;
            var style = e.CellStyle.Clone();
            ApplyElementStyle(header, style);
            if (header.HasLocalValue(VisualElement.BackColorProperty))
                using (var b = new SolidBrush(style.BackColor)) e.Graphics.FillRectangle(b, e.CellBounds);
            else e.PaintBackground(e.ClipBounds, false);
            if (header.Visibility == ElementVisibility.Visible)
                TextRenderer.DrawText(e.Graphics, header.Text, style.Font ?? Font, Rectangle.Inflate(e.CellBounds, -3, 0), style.ForeColor,
                    TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis | (column.HeaderTextAlignment == ContentAlignment.MiddleCenter ? TextFormatFlags.HorizontalCenter : TextFormatFlags.Left));
            e.Paint(e.ClipBounds, DataGridViewPaintParts.Border);
            e.Handled = true;
        }

        private static void ApplyRowStyle(GridRowElement row, DataGridViewCellStyle style)
        {
            if (row == null) return;
            if (row.HasLocalValue(VisualElement.BackColorProperty) && !row.BackColor.IsEmpty && !(row.HasLocalValue(LightVisualElement.DrawFillProperty) && !row.DrawFill))
                style.BackColor = row.BackColor;
            if (row.HasLocalValue(VisualElement.ForeColorProperty) && !row.ForeColor.IsEmpty) style.ForeColor = row.ForeColor;
            if (row.HasLocalValue(VisualElement.FontProperty) && row.Font != null) style.Font = row.Font;
        }

        private static void ApplyElementStyle(VisualElement element, DataGridViewCellStyle style)
        {
            var light = element as LightVisualElement;
            if (element.HasLocalValue(VisualElement.BackColorProperty) && !element.BackColor.IsEmpty &&
                !(light != null && light.HasLocalValue(LightVisualElement.DrawFillProperty) && !light.DrawFill))
            {
                style.BackColor = element.BackColor;
                style.SelectionBackColor = ControlPaint.Dark(element.BackColor, 0.1f);
            }
            if (element.HasLocalValue(VisualElement.ForeColorProperty) && !element.ForeColor.IsEmpty)
            {
                style.ForeColor = element.ForeColor;
                style.SelectionForeColor = element.ForeColor;
            }
            if (element.HasLocalValue(VisualElement.FontProperty) && element.Font != null) style.Font = element.Font;
            if (light != null) style.Alignment = light.TextAlignment == ContentAlignment.MiddleLeft ? style.Alignment : Align(light.TextAlignment);
        }

        private void ApplyConditionalFormatting(GridViewRowInfo row, DataGridViewCellStyle style)
        {
            foreach (var column in row.ViewTemplate.Columns)
                foreach (var rule in column.ConditionalFormattingObjectList)
                {
                    if (!rule.Enabled || !rule.Evaluate(row, column)) continue;
                    if (!rule.RowBackColor.IsEmpty) style.BackColor = rule.RowBackColor;
                    if (!rule.RowForeColor.IsEmpty) style.ForeColor = rule.RowForeColor;
                    if (rule.RowFont != null) style.Font = rule.RowFont;
                }
        }

        private void OnCellPainting(object sender, DataGridViewCellPaintingEventArgs e)
        {
            if (e.RowIndex == -1 && e.ColumnIndex >= 0) { PaintHeader(e); return; }
            if (e.RowIndex < 0 || e.ColumnIndex < 0) return;
            var d = At(e.RowIndex);
            if (d == null) return;
            if (d.Kind == Kind.Summary || d.Kind == Kind.ChildHeader || (d.Kind == Kind.Data && d.Template != MasterTemplate && !(hasExpander && e.ColumnIndex == 0)))
            {
                // Rows that are not the master template's: their cells are text (or a check box) whatever the master column's kind.
                e.PaintBackground(e.ClipBounds, (e.State & DataGridViewElementStates.Selected) != 0 && d.Kind == Kind.Data);
                var childColumn = d.Kind == Kind.Summary ? null : ColumnAt(e.RowIndex, e.ColumnIndex);
                var text = Convert.ToString(e.Value);
                if (d.Kind == Kind.Data && childColumn is GridViewCheckBoxColumn)
                    CheckBoxRenderer.DrawCheckBox(e.Graphics, new Point(e.CellBounds.X + (e.CellBounds.Width - 13) / 2, e.CellBounds.Y + (e.CellBounds.Height - 13) / 2),
                        ToBool(d.Row.GetValue(childColumn)) ? CheckBoxState.CheckedNormal : CheckBoxState.UncheckedNormal);
                else
                    TextRenderer.DrawText(e.Graphics, text, e.CellStyle.Font ?? Font, Rectangle.Inflate(e.CellBounds, -3, 0),
                        (e.State & DataGridViewElementStates.Selected) != 0 && d.Kind == Kind.Data ? e.CellStyle.SelectionForeColor : e.CellStyle.ForeColor,
                        TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis | TextFormatFlags.Left);
                e.Paint(e.ClipBounds, DataGridViewPaintParts.Border);
                e.Handled = true;
                return;
            }
            if (d.Kind != Kind.Data) return;
            var column = ColumnAt(e.RowIndex, e.ColumnIndex);
            if (column == null) return;
            // The rules of a column colour its own cells; a rule with ApplyToRow colours the row (above).
            foreach (var rule in column.ConditionalFormattingObjectList)
                if (rule.Enabled && rule.Evaluate(d.Row, column))
                {
                    if (!rule.CellBackColor.IsEmpty) e.CellStyle.BackColor = rule.CellBackColor;
                    if (!rule.CellForeColor.IsEmpty) e.CellStyle.ForeColor = rule.CellForeColor;
                }
            var key = ((long)e.RowIndex << 20) | (uint)e.ColumnIndex;
            if (!cellElements.TryGetValue(key, out var element)) return;
            var g = e.Graphics;
            var bounds = e.CellBounds;
            bool selected = (e.State & DataGridViewElementStates.Selected) != 0;
            if (element.Visibility != ElementVisibility.Visible)
            {
                e.PaintBackground(e.ClipBounds, selected);
                e.Handled = true;
                return;
            }
            if (element is GridCommandCellElement command)
            {
                e.PaintBackground(e.ClipBounds, selected);
                var button = command.CommandButton;
                if (button.Visibility == ElementVisibility.Visible)
                {
                    var r = Rectangle.Inflate(bounds, -2, -2);
                    bool flat = button.ButtonFillElement.Visibility != ElementVisibility.Visible && button.BorderElement.Visibility != ElementVisibility.Visible;
                    var state = !command.Enabled ? PushButtonState.Disabled : PushButtonState.Normal;
                    if (!flat) ButtonRenderer.DrawButton(g, r, state);
                    var image = button.Image;
                    if (image != null)
                    {
                        var size = FitImage(image.Size, r.Size);
                        var at = new Rectangle(r.X + (r.Width - size.Width) / 2, r.Y + (r.Height - size.Height) / 2, size.Width, size.Height);
                        if (command.Enabled) g.DrawImage(image, at);
                        else ControlPaint.DrawImageDisabled(g, image, at.X, at.Y, e.CellStyle.BackColor);
                    }
                    if (!string.IsNullOrEmpty(button.Text) && (image == null || button.TextImageRelation != TextImageRelation.Overlay))
                        TextRenderer.DrawText(g, button.Text, e.CellStyle.Font ?? Font, r, command.Enabled ? e.CellStyle.ForeColor : SystemColors.GrayText,
                            TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis);
                }
                e.Paint(e.ClipBounds, DataGridViewPaintParts.Border);
                e.Handled = true;
                return;
            }
            if (element.GetType() != typeof(GridDataCellElement))
            {
                // A cell element of the code's own: lay out and draw its children.
                e.PaintBackground(e.ClipBounds, selected);
                element.Layout(bounds.Size);
                foreach (var child in element.Children) PaintElement(g, child, bounds.Location, e.CellStyle);
                e.Paint(e.ClipBounds, DataGridViewPaintParts.Border);
                e.Handled = true;
                return;
            }
            if (element.Image != null)
            {
                e.Paint(e.ClipBounds, DataGridViewPaintParts.All & ~DataGridViewPaintParts.ContentForeground);
                var image = element.Image;
                var size = FitImage(image.Size, Rectangle.Inflate(bounds, -2, -2).Size);
                var at = AlignRect(Rectangle.Inflate(bounds, -2, -2), size, element.ImageAlignment);
                g.DrawImage(image, at);
                if (element.TextImageRelation != TextImageRelation.Overlay || string.IsNullOrEmpty(Convert.ToString(e.FormattedValue)) == false)
                {
                    var textBounds = element.TextImageRelation == TextImageRelation.ImageBeforeText ? new Rectangle(at.Right + 2, bounds.Y, bounds.Right - at.Right - 2, bounds.Height) : bounds;
                    TextRenderer.DrawText(g, Convert.ToString(e.FormattedValue), e.CellStyle.Font ?? Font, textBounds,
                        selected ? e.CellStyle.SelectionForeColor : e.CellStyle.ForeColor, TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis);
                }
                e.Handled = true;
            }
        }

        private void PaintElement(Graphics g, RadElement child, Point origin, DataGridViewCellStyle style)
        {
            if (child.Visibility != ElementVisibility.Visible) return;
            var r = child.Bounds;
            r.Offset(origin);
            var item = child as RadItem;
            var font = (child as VisualElement)?.HasLocalValue(VisualElement.FontProperty) == true ? ((VisualElement)child).Font : style.Font ?? Font;
            var fore = child.Enabled ? ((child as VisualElement)?.HasLocalValue(VisualElement.ForeColorProperty) == true ? ((VisualElement)child).ForeColor : style.ForeColor) : SystemColors.GrayText;
            switch (child)
            {
                case RadRadioButtonElement radio:
                    var rs = radio.IsChecked ? (radio.Enabled ? RadioButtonState.CheckedNormal : RadioButtonState.CheckedDisabled) : (radio.Enabled ? RadioButtonState.UncheckedNormal : RadioButtonState.UncheckedDisabled);
                    RadioButtonRenderer.DrawRadioButton(g, new Point(r.X + 2, r.Y + (r.Height - 13) / 2), rs);
                    TextRenderer.DrawText(g, radio.Text, font, new Rectangle(r.X + 18, r.Y, Math.Max(0, r.Width - 18), r.Height), fore, TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis);
                    return;
                case RadCheckBoxElement check:
                    var cs = check.IsChecked ? (check.Enabled ? CheckBoxState.CheckedNormal : CheckBoxState.CheckedDisabled) : (check.Enabled ? CheckBoxState.UncheckedNormal : CheckBoxState.UncheckedDisabled);
                    CheckBoxRenderer.DrawCheckBox(g, new Point(r.X + 2, r.Y + (r.Height - 13) / 2), cs);
                    TextRenderer.DrawText(g, check.Text, font, new Rectangle(r.X + 18, r.Y, Math.Max(0, r.Width - 18), r.Height), fore, TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis);
                    return;
                case RadButtonElement button:
                    ButtonRenderer.DrawButton(g, r, button.Enabled ? PushButtonState.Normal : PushButtonState.Disabled);
                    if (button.Image != null) g.DrawImage(button.Image, AlignRect(r, FitImage(button.Image.Size, r.Size), ContentAlignment.MiddleCenter));
                    else TextRenderer.DrawText(g, button.Text, font, r, fore, TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis);
                    return;
            }
            if (item != null && !string.IsNullOrEmpty(item.Text))
                TextRenderer.DrawText(g, item.Text, font, r, fore, TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis);
            foreach (var c in child.Children) PaintElement(g, c, r.Location, style);
        }

        private static Size FitImage(Size image, Size box)
        {
            if (image.Width <= box.Width && image.Height <= box.Height) return image;
            double k = Math.Min((double)box.Width / Math.Max(1, image.Width), (double)box.Height / Math.Max(1, image.Height));
            return new Size(Math.Max(1, (int)(image.Width * k)), Math.Max(1, (int)(image.Height * k)));
        }

        private static Rectangle AlignRect(Rectangle box, Size size, ContentAlignment a)
        {
            int x = box.X, y = box.Y + (box.Height - size.Height) / 2;
            if (a == ContentAlignment.TopCenter || a == ContentAlignment.MiddleCenter || a == ContentAlignment.BottomCenter) x = box.X + (box.Width - size.Width) / 2;
            else if (a == ContentAlignment.TopRight || a == ContentAlignment.MiddleRight || a == ContentAlignment.BottomRight) x = box.Right - size.Width;
            if (a == ContentAlignment.TopLeft || a == ContentAlignment.TopCenter || a == ContentAlignment.TopRight) y = box.Y;
            else if (a == ContentAlignment.BottomLeft || a == ContentAlignment.BottomCenter || a == ContentAlignment.BottomRight) y = box.Bottom - size.Height;
            return new Rectangle(new Point(x, y), size);
        }

        private void OnDgvPaint(object sender, PaintEventArgs e)
        {
            if (!ShowNoDataText || display.Any(d => d.Kind != Kind.NewRow) || string.IsNullOrEmpty(TableElement.Text)) return;
            int top = (dgv.ColumnHeadersVisible ? dgv.ColumnHeadersHeight : 0) + display.Count * TableElement.RowHeight;
            var r = new Rectangle(0, top, dgv.ClientSize.Width, Math.Max(TableElement.RowHeight, 30));
            TextRenderer.DrawText(e.Graphics, TableElement.Text, Font, r, SystemColors.GrayText, TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter);
        }

        private void OnCurrentCellChanged(object sender, EventArgs e)
        {
            if (syncing || dgv.CurrentCell == null) return;
            var d = At(dgv.CurrentCell.RowIndex);
            if (d == null || (d.Kind != Kind.Data && d.Kind != Kind.NewRow)) return;
            ChangeCurrentRow(d.Row, true);
        }

        private void OnDgvSelectionChanged(object sender, EventArgs e)
        {
            if (syncing) return;
            syncing = true;
            bool changed = false;
            try
            {
                for (int i = 0; i < display.Count && i < dgv.RowCount; i++)
                {
                    var d = display[i];
                    if (d.Kind != Kind.Data) continue;
                    bool selected = dgv.Rows.GetRowState(i).HasFlag(DataGridViewElementStates.Selected);
                    if (d.Row.IsSelected != selected) { d.Row.IsSelected = selected; changed = true; rowElements.Remove(i); }
                }
            }
            finally { syncing = false; }
            if (changed) SelectionChanged?.Invoke(this, EventArgs.Empty);
        }

        private void OnCellClick(object sender, DataGridViewCellEventArgs e)
        {
            var d = At(e.RowIndex);
            if (d == null) return;
            if (d.Kind == Kind.Group)
            {
                d.Row.IsExpanded = !d.Row.IsExpanded;
                RefreshView();
                return;
            }
            if (d.Kind == Kind.NewRow) return;
            if (d.Kind != Kind.Data) return;
            if (hasExpander && e.ColumnIndex == 0)
            {
                if (d.Template.Templates.Count > 0)
                {
                    d.Row.IsExpanded = !d.Row.IsExpanded;
                    RefreshView();
                }
                return;
            }
            var column = ColumnAt(e.RowIndex, e.ColumnIndex);
            if (column == null) return;
            var element = CellElementAt(e.RowIndex, e.ColumnIndex);
            CellClick?.Invoke((object)element ?? this, new GridViewCellEventArgs(d.Row, column, activeEditor));
            if (column is GridViewCommandColumn && element is GridCommandCellElement command && command.Enabled && command.Visibility == ElementVisibility.Visible
                && command.CommandButton.Visibility == ElementVisibility.Visible)
                CommandCellClick?.Invoke(command, new GridViewCellEventArgs(d.Row, column, null));
        }

        private void OnCellDoubleClick(object sender, DataGridViewCellEventArgs e)
        {
            var d = At(e.RowIndex);
            if (d == null || d.Kind != Kind.Data || (hasExpander && e.ColumnIndex == 0)) return;
            var column = ColumnAt(e.RowIndex, e.ColumnIndex);
            CellDoubleClick?.Invoke((object)CellElementAt(e.RowIndex, e.ColumnIndex) ?? this, new GridViewCellEventArgs(d.Row, column, activeEditor));
        }

        private void OnCellMouseDown(object sender, DataGridViewCellMouseEventArgs e)
        {
            var d = At(e.RowIndex);
            if (d == null || d.Kind != Kind.Data || e.Button != MouseButtons.Left) return;
            var key = ((long)e.RowIndex << 20) | (uint)e.ColumnIndex;
            if (!cellElements.TryGetValue(key, out var element) || element.GetType() == typeof(GridDataCellElement) || element is GridCommandCellElement) return;
            // A click on a child of a cell element of the code's own goes to that child.
            var bounds = dgv.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, false);
            element.Layout(bounds.Size);
            var point = new Point(e.X, e.Y);
            foreach (var child in element.Children)
                if (child.Visibility == ElementVisibility.Visible && child.Enabled && child.Bounds.Contains(point))
                {
                    var args = new MouseEventArgs(e.Button, e.Clicks, e.X - child.Bounds.X, e.Y - child.Bounds.Y, 0);
                    child.OnMouseDown(args);
                    child.OnClick(EventArgs.Empty);
                    child.OnMouseUp(args);
                    element.SetContent();
                    dgv.InvalidateCell(e.ColumnIndex, e.RowIndex);
                    break;
                }
        }

        private void OnCellMouseClick(object sender, DataGridViewCellMouseEventArgs e)
        {
            // A header's right click comes through ColumnHeaderMouseClick.
            if (e.Button == MouseButtons.Right && e.RowIndex >= 0) ShowContextMenu(e);
        }

        private void ShowContextMenu(DataGridViewCellMouseEventArgs e)
        {
            var d = At(e.RowIndex);
            var column = e.ColumnIndex >= 0 ? ColumnAt(e.RowIndex, e.ColumnIndex) : null;
            object provider;
            if (e.RowIndex < 0)
            {
                if (!MasterTemplate.AllowColumnHeaderContextMenu || column == null) return;
                provider = new GridHeaderCellElement(column, new GridTableHeaderRowElement(new GridViewTableHeaderRowInfo(MasterTemplate.MasterViewInfo), TableElement));
            }
            else
            {
                if (!MasterTemplate.AllowCellContextMenu || d == null || d.Kind != Kind.Data) return;
                if (d.Row != currentRow) CurrentRow = d.Row;
                provider = CellElementAt(e.RowIndex, e.ColumnIndex) ?? (object)RowElementAt(e.RowIndex);
            }
            var menu = GridContextMenu.Create(this, column, e.RowIndex < 0 ? null : d.Row);
            var args = new ContextMenuOpeningEventArgs(provider, menu);
            ContextMenuOpening?.Invoke(this, args);
            if (args.Cancel || args.ContextMenu == null) return;
            var rect = dgv.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, false);
            args.ContextMenu.Show(dgv, new Point(rect.X + e.X, rect.Y + e.Y));
        }

        internal void SortBy(GridViewColumn column, ListSortDirection? direction)
        {
            SortDescriptors.Clear();
            if (direction != null) SortDescriptors.Add(new SortDescriptor(column.Name, direction.Value));
        }

        private void OnColumnHeaderMouseClick(object sender, DataGridViewCellMouseEventArgs e)
        {
            if (e.Button == MouseButtons.Right) ShowContextMenu(e);
            if (e.Button != MouseButtons.Left) return;
            var column = ColumnAt(-1, e.ColumnIndex);
            if (column == null || !MasterTemplate.EnableSorting || !column.AllowSort || column is GridViewCommandColumn) return;
            var current = SortDescriptors.FirstOrDefault(s => Matches(column, s.PropertyName));
            // A click sorts ascending, the next descending, the next clears the sort.
            ListSortDirection? next = current == null ? ListSortDirection.Ascending :
                current.Direction == ListSortDirection.Ascending ? ListSortDirection.Descending : (ListSortDirection?)null;
            SortBy(column, next);
        }

        private void OnCellBeginEdit(object sender, DataGridViewCellCancelEventArgs e)
        {
            var editor = EditorFor(e.RowIndex, e.ColumnIndex);
            pendingEditor = null;
            if (editor == null) { e.Cancel = true; return; }
            var d = At(e.RowIndex);
            var column = ColumnAt(e.RowIndex, e.ColumnIndex);
            var begin = new GridViewCellCancelEventArgs(d.Row, column, null);
            CellBeginEdit?.Invoke(this, begin);
            if (begin.Cancel) { e.Cancel = true; return; }
            editor.Grid = this;
            editor.OwnerElement = CellElementAt(e.RowIndex, e.ColumnIndex);
            editRow = d.Row;
            editColumn = column;
            editOldValue = d.Row.GetValue(column);
            activeEditor = editor;
            if (editor is RadCheckBoxEditor check)
            {
                check.Cell = dgv.CurrentCell as DataGridViewCheckBoxCell;
                check.SetValueFromCell(editOldValue);
                checkValue = ToBool(editOldValue);
                CellEditorInitialized?.Invoke(this, new GridViewCellEventArgs(d.Row, column, editor));
            }
        }

        /// <summary>
        /// The editor a cell opens with (EditorRequired may name another), or Nothing when the cell cannot be
        /// edited. It is worked out once per edit: the DataGridView asks the cell's EditType before CellBeginEdit.
        /// </summary>
        private BaseInputEditor EditorFor(int rowIndex, int columnIndex)
        {
            if (pendingEditor != null && pendingCell == new Point(columnIndex, rowIndex)) return pendingEditor;
            pendingEditor = null;
            var d = At(rowIndex);
            var column = ColumnAt(rowIndex, columnIndex);
            if (d == null || column == null || (d.Kind != Kind.Data && d.Kind != Kind.NewRow) || column is GridViewCommandColumn
                || column.ReadOnly || d.Template.ReadOnly || !d.Template.AllowEditRow || (d.Row.Cells.Peek(column)?.ReadOnly ?? false))
                return null;
            var element = d.Kind == Kind.Data ? CellElementAt(rowIndex, columnIndex) : null;
            if (element != null && !element.Enabled) return null;
            var required = new EditorRequiredEventArgs(DefaultEditorType(column), d.Row, column);
            EditorRequired?.Invoke(this, required);
            pendingEditor = required.Editor as BaseInputEditor ?? CreateEditor(required.EditorType);
            pendingCell = new Point(columnIndex, rowIndex);
            return pendingEditor;
        }

        /// <summary>The editing control the DataGridView opens for the current cell: a combo box for a drop-down editor.</summary>
        internal Type EditingControlType()
        {
            var at = dgv.CurrentCellAddress;
            return EditorFor(at.Y, at.X) is RadDropDownListEditor ? typeof(DataGridViewComboBoxEditingControl) : typeof(DataGridViewTextBoxEditingControl);
        }

        /// <summary>Gives a drop-down editor its column's data source and the cell's value.</summary>
        internal void InitializeCombo(ComboBox combo)
        {
            var at = dgv.CurrentCellAddress;
            var column = ColumnAt(at.Y, at.X);
            var value = column == null ? null : At(at.Y)?.Row?.GetValue(column);
            if (!(activeEditor is RadDropDownListEditor editor) || !(editor.EditorElement is RadDropDownListEditorElement element)) return;
            if (column is GridViewComboBoxColumn combos && combos.DataSource != null)
            {
                element.DisplayMember = combos.DisplayMember ?? string.Empty;
                element.ValueMember = combos.ValueMember ?? string.Empty;
                element.DataSource = combos.DataSource;
            }
            else if (value != null && !(value is DBNull)) element.Items.Add(new RadListDataItem(Convert.ToString(value), value));
            editor.Attach(combo, value);
            editor.Value = value;
        }

        private static Type DefaultEditorType(GridViewColumn column)
        {
            switch (column)
            {
                case GridViewCheckBoxColumn _: return typeof(RadCheckBoxEditor);
                case GridViewComboBoxColumn _: return typeof(RadDropDownListEditor);
                case GridViewDateTimeColumn _: return typeof(RadDateTimeEditor);
                case GridViewDecimalColumn _: return typeof(GridSpinEditor);
                default: return typeof(RadTextBoxEditor);
            }
        }

        /// <summary>An editor of the type asked for; a type that is no grid editor (RadSpinEditor ...) gets the grid editor of its kind.</summary>
        private static BaseInputEditor CreateEditor(Type type)
        {
            if (type != null && typeof(BaseInputEditor).IsAssignableFrom(type) && !type.IsAbstract)
                return (BaseInputEditor)Activator.CreateInstance(type);
            var name = type?.Name ?? string.Empty;
            if (name.Contains("Spin")) return new GridSpinEditor { MaxValue = decimal.MaxValue, MinValue = decimal.MinValue };
            if (name.Contains("DateTime")) return new RadDateTimeEditor();
            if (name.Contains("DropDown") || name.Contains("Combo")) return new RadDropDownListEditor();
            if (name.Contains("CheckBox")) return new RadCheckBoxEditor();
            return new RadTextBoxEditor();
        }

        private void OnEditingControlShowing(object sender, DataGridViewEditingControlShowingEventArgs e)
        {
            if (activeEditor == null || editRow == null) return;
            if (!(activeEditor is RadDropDownListEditor)) activeEditor.Attach(e.Control, editOldValue);
            CellEditorInitialized?.Invoke(this, new GridViewCellEventArgs(editRow, editColumn, activeEditor));
        }

        private void OnDirtyStateChanged(object sender, EventArgs e)
        {
            // A check box cell changes as it is clicked: the change is committed and ValueChanged raised at once.
            if (activeEditor is RadCheckBoxEditor check && dgv.CurrentCell is DataGridViewCheckBoxCell cell) check.Cell = cell;
            if (activeEditor is RadCheckBoxEditor check2 && !Equals(check2.Value, checkValue))
            {
                checkValue = check2.Value;
                if (dgv.IsCurrentCellDirty) dgv.CommitEdit(DataGridViewDataErrorContexts.Commit);
                activeEditor.OnValueChanged();
            }
        }

        internal void RaiseEditorValueChanged(BaseInputEditor editor)
        {
            ValueChanged?.Invoke(editor, EventArgs.Empty);
        }

        private void OnCellValidating(object sender, DataGridViewCellValidatingEventArgs e)
        {
            if (activeEditor == null || editRow == null || !dgv.IsCurrentCellInEditMode) return;
            var value = activeEditor.Value;
            if (activeEditor is RadCheckBoxEditor) value = e.FormattedValue is bool b ? b : value;
            if (value is string s && editColumn is GridViewDataColumn dc && !(activeEditor is RadDropDownListEditor)) value = dc.ParseValue(s, editOldValue);
            var args = new CellValidatingEventArgs(editRow, editColumn, value, editOldValue, activeEditor);
            CellValidating?.Invoke(this, args);
            if (args.Cancel) e.Cancel = true;
        }

        private void OnCellEndEdit(object sender, DataGridViewCellEventArgs e)
        {
            var row = editRow;
            var column = editColumn;
            var editor = activeEditor;
            if (row == null) return;
            if (editor is RadCheckBoxEditor check)
            {
                var cell = dgv[e.ColumnIndex, e.RowIndex];
                var value = cell.Value;
                if (!Equals(row.GetValue(column), value) && value is bool) row.SetValue(column, value);
            }
            CellEndEdit?.Invoke(this, new GridViewCellEventArgs(row, column, editor));
            editor?.Detach();
            activeEditor = null;
            editRow = null;
            editColumn = null;
            if (row is GridViewNewRowInfo) return;
            InvalidateRow(row);
        }

        private void OnRowLeave(object sender, DataGridViewCellEventArgs e)
        {
            var d = At(e.RowIndex);
            if (d == null || d.Kind != Kind.NewRow) return;
            if (dgv.IsCurrentCellInEditMode) dgv.EndEdit();
            if (IsHandleCreated && !Disposing && !IsDisposed) BeginInvoke((MethodInvoker)CommitNewRow);
        }

        /// <summary>Adds the values typed into the new row as a row of the template (UserAddingRow may refuse).</summary>
        private void CommitNewRow()
        {
            var pending = newRow;
            var values = MasterTemplate.Columns.Select(c => pending.GetValue(c)).ToList();
            if (values.All(v => v == null || v is DBNull || (v is string s && s.Length == 0))) return;
            newRow = new GridViewNewRowInfo(MasterTemplate.MasterViewInfo);
            var adding = new GridViewRowCancelEventArgs(pending);
            UserAddingRow?.Invoke(this, adding);
            if (adding.Cancel) { RefreshView(); return; }
            BeginUpdate();
            GridViewRowInfo row;
            try
            {
                row = Rows.AddNew();
                for (int i = 0; i < values.Count; i++)
                    if (values[i] != null) row.SetValue(MasterTemplate.Columns[i], values[i]);
            }
            finally { EndUpdate(); }
            UserAddedRow?.Invoke(this, new GridViewRowEventArgs(row));
            if (MasterTemplate.SelectLastAddedRow) CurrentRow = row;
        }

        private void OnColumnWidthChanged(object sender, DataGridViewColumnEventArgs e)
        {
            if (syncing || !(e.Column.Tag is GridViewColumn column)) return;
            syncing = true;
            try { column.Width = e.Column.Width; }
            finally { syncing = false; }
            ColumnWidthChanged?.Invoke(this, new ColumnWidthChangedEventArgs(column.Index));
        }

        private void OnColumnDisplayIndexChanged(object sender, DataGridViewColumnEventArgs e)
        {
            if (syncing || !IsHandleCreated || !(e.Column.Tag is GridViewColumn column) || dgv.Columns.Count != shownColumns.Count + Offset) return;
            // The user moved a column: the template's columns take the shown order.
            var order = dgv.Columns.Cast<DataGridViewColumn>().Where(c => c.Tag is GridViewColumn).OrderBy(c => c.DisplayIndex).Select(c => (GridViewColumn)c.Tag).ToList();
            if (order.Count != shownColumns.Count) return;
            BeginInvoke((MethodInvoker)(() =>
            {
                var cols = MasterTemplate.Columns;
                var positions = shownColumns.Select(c => cols.IndexOf(c)).OrderBy(i => i).ToList();
                syncing = true;
                try
                {
                    for (int k = 0; k < order.Count; k++)
                    {
                        int from = cols.IndexOf(order[k]);
                        if (from != positions[k]) cols.Move(from, positions[k]);
                    }
                }
                finally { syncing = false; }
                shownColumns = MasterTemplate.Columns.Where(c => c.IsVisible).ToList();
            }));
        }

        private void OnCellToolTipTextNeeded(object sender, DataGridViewCellToolTipTextNeededEventArgs e)
        {
            var key = ((long)e.RowIndex << 20) | (uint)e.ColumnIndex;
            cellElements.TryGetValue(key, out var element);
            if (element != null && !string.IsNullOrEmpty(element.ToolTipText)) e.ToolTipText = element.ToolTipText;
            var cell = At(e.RowIndex)?.Row?.Cells.Peek(ColumnAt(e.RowIndex, e.ColumnIndex));
            if (cell != null && !string.IsNullOrEmpty(cell.ToolTipText)) e.ToolTipText = cell.ToolTipText;
            if (ToolTipTextNeeded == null) return;
            var args = new ToolTipTextNeededEventArgs(e.ToolTipText);
            ToolTipTextNeeded((object)element ?? this, args);
            e.ToolTipText = args.ToolTipText;
        }

        /// <summary>Delete removes the selected rows (UserDeletingRow may refuse).</summary>
        internal bool DeleteSelectedRows()
        {
            if (MasterTemplate.ReadOnly || !MasterTemplate.AllowDeleteRow || dgv.IsCurrentCellInEditMode) return false;
            var rows = SelectedRows.Where(r => r.ViewTemplate == MasterTemplate).ToArray();
            if (rows.Length == 0 && currentRow != null && !(currentRow is GridViewNewRowInfo)) rows = new[] { currentRow };
            if (rows.Length == 0) return false;
            var e = new GridViewRowCancelEventArgs(rows);
            UserDeletingRow?.Invoke(this, e);
            if (e.Cancel) return true;
            BeginUpdate();
            try { foreach (var r in rows) r.Delete(); }
            finally { EndUpdate(); }
            UserDeletedRow?.Invoke(this, new GridViewRowEventArgs(rows));
            return true;
        }

        internal void CopySelection()
        {
            var rows = SelectedRows;
            var columns = shownColumns.OfType<GridViewDataColumn>().ToList();
            var lines = rows.Select(r => string.Join("\t", columns.Select(c => c.FormatValue(r.GetValue(c)))));
            var text = string.Join(Environment.NewLine, lines);
            if (text.Length > 0) Clipboard.SetText(text);
        }

        #endregion

        #region Export

        /// <summary>A data cell as its formatting events leave it (for an export with the grid's visual settings).</summary>
        internal GridCellElement FormatForExport(GridViewRowInfo row, GridViewColumn column)
        {
            var rowElement = new GridDataRowElement(row, TableElement);
            var rowArgs = new RowFormattingEventArgs(rowElement);
            RowFormatting?.Invoke(this, rowArgs);
            var element = column is GridViewCommandColumn ? new GridCommandCellElement(column, rowElement) : (GridCellElement)new GridDataCellElement(column, rowElement);
            element.TableElement = TableElement;
            element.LoadValue(row.GetValue(column));
            element.Text = (column as GridViewDataColumn)?.FormatValue(element.Value) ?? Convert.ToString(element.Value);
            var args = new CellFormattingEventArgs(element);
            CellFormatting?.Invoke(element, args);
            ViewCellFormatting?.Invoke(this, args);
            return element;
        }

        internal string SummaryTextForExport(GridViewSummaryItem item, GridViewTemplate template) => SummaryText(item, template.MasterViewInfo);

        #endregion

        #region Printing

        public void Print() => Print(false, null);
        public void Print(bool showPrinterSettings) => Print(showPrinterSettings, null);

        /// <summary>Prints the shown rows on a document (a RadPrintDocument or any PrintDocument), pages as needed.</summary>
        public void Print(bool showPrinterSettings, PrintDocument document)
        {
            document = document ?? new PrintDocument();
            if (showPrinterSettings)
                using (var dialog = new PrintDialog { Document = document, UseEXDialog = true })
                    if (dialog.ShowDialog(this) != DialogResult.OK) return;
            int next = 0;
            PrintPageEventHandler handler = (s, e) => next = PrintPage(e, next);
            document.PrintPage += handler;
            try { document.Print(); }
            finally { document.PrintPage -= handler; }
        }

        private int printNext;
        int IPrintable.BeginPrint(RadPrintDocument sender, PrintEventArgs args) { printNext = 0; return 1; }
        bool IPrintable.PrintPage(int pageNumber, RadPrintDocument sender, PrintPageEventArgs args) { printNext = PrintPage(args, printNext); return args.HasMorePages; }
        void IPrintable.EndPrint(RadPrintDocument sender, PrintEventArgs args) { }

        private int PrintPage(PrintPageEventArgs e, int first)
        {
            var g = e.Graphics;
            var area = e.MarginBounds;
            var columns = shownColumns.OfType<GridViewDataColumn>().Where(c => !(c is GridViewCommandColumn)).ToList();
            float total = columns.Sum(c => (float)c.Width);
            // NoFitCentered is handled as NoFit here, so a table narrower than the margins prints
            // at the left margin instead of centred as Telerik prints it.
            float scale = PrintStyle.FitWidthMode == PrintFitWidthMode.FitPageWidth || total > area.Width ? area.Width / Math.Max(1f, total) : 1f;
            var font = PrintStyle.CellFont ?? Font;
            var headerFont = PrintStyle.HeaderCellFont ?? new Font(Font, FontStyle.Bold);
            int rowHeight = (int)Math.Ceiling(font.GetHeight(g)) + 6;
            float y = area.Top;
            void Line(IEnumerable<string> texts, Font f, bool header)
            {
                float x = area.Left;
                int i = 0;
                foreach (var t in texts)
                {
                    var w = columns[i++].Width * scale;
                    var r = new RectangleF(x, y, w, rowHeight);
                    if (header) g.FillRectangle(Brushes.Gainsboro, r);
                    g.DrawRectangle(Pens.Gray, r.X, r.Y, r.Width, r.Height);
                    g.DrawString(t ?? string.Empty, f, Brushes.Black, RectangleF.Inflate(r, -2, -2), new StringFormat { Trimming = StringTrimming.EllipsisCharacter, LineAlignment = StringAlignment.Center });
                    x += w;
                }
                y += rowHeight;
            }
            if (first == 0 || PrintStyle.PrintHeaderOnEachPage) Line(columns.Select(c => c.HeaderText), headerFont, true);
            // PrintGrouping and PrintSummaries are not read in this stub: only the master
            // template's data rows print, with no group header or summary rows. Telerik can print
            // those when these settings are true.
            var rows = display.Where(d => d.Kind == Kind.Data && d.Template == MasterTemplate).Select(d => d.Row).ToList();
            int i2 = first;
            while (i2 < rows.Count && y + rowHeight <= area.Bottom)
            {
                var row = rows[i2++];
                Line(columns.Select(c => c.FormatValue(row.GetValue(c))), font, false);
            }
            e.HasMorePages = i2 < rows.Count;
            return e.HasMorePages ? i2 : 0;
        }

        #endregion

        protected override void Dispose(bool disposing)
        {
            if (disposing && MasterTemplate.DataSource != null)
            {
                updateCount++;
                MasterTemplate.DataSource = null;
            }
            base.Dispose(disposing);
        }

        /// <summary>A text cell whose editing control follows the editor the grid opens (a combo box for a drop-down).</summary>
        private sealed class GridCell : DataGridViewTextBoxCell
        {
            public override Type EditType => (DataGridView as GridDataGridView)?.Grid.EditingControlType() ?? base.EditType;
            public override Type ValueType { get => typeof(object); set { } }

            public override void InitializeEditingControl(int rowIndex, object initialFormattedValue, DataGridViewCellStyle dataGridViewCellStyle)
            {
                if (DataGridView.EditingControl is ComboBox combo)
                {
                    combo.Font = dataGridViewCellStyle.Font;
                    ((GridDataGridView)DataGridView).Grid.InitializeCombo(combo);
                }
                else base.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle);
            }
        }

        /// <summary>The grid's DataGridView: double buffered, with Delete and Ctrl+C going to the grid.</summary>
        private sealed class GridDataGridView : DataGridView
        {
            private readonly RadGridView grid;

            public GridDataGridView(RadGridView grid)
            {
                this.grid = grid;
                DoubleBuffered = true;
            }

            public RadGridView Grid => grid;

            protected override bool ProcessDataGridViewKey(KeyEventArgs e)
            {
                if (e.KeyCode == Keys.Delete && !IsCurrentCellInEditMode && grid.DeleteSelectedRows()) return true;
                if (e.KeyCode == Keys.C && e.Control && !IsCurrentCellInEditMode && grid.ClipboardCopyMode != CopyPasteMode.Disabled)
                {
                    grid.CopySelection();
                    return true;
                }
                return base.ProcessDataGridViewKey(e);
            }
        }
    }
}
