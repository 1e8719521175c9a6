// Stands in for Telerik UI for WinForms: the grid's spreadsheet export. RunExport writes the grid's
// shown rows (with group headers, child rows and summary rows) to a real .xlsx through ClosedXML; the
// renderer's WorkbookCreated event hands the workbook to the code before it is saved.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Linq;
using ClosedXML.Excel;
using Telerik.WinControls.UI;
using Telerik.WinControls.UI.Export;
using Telerik.Windows.Documents.Spreadsheet.Model;

namespace Telerik.WinControls.UI.Export
{
    public enum ExcelMaxRows { _65536, _1048576 }
    public enum HiddenOption { DoNotExport, ExportAlways, ExportAsHidden }
    public enum DisplayFormatType { None, GeneralDate, LongDate, MediumDate, ShortDate, LongTime, MediumTime, ShortTime, Currency, Standard, Percent, Scientific, Fixed, General, Custom, Text }
}

namespace Telerik.WinControls.Export
{
    public enum SpreadExportFormat { Xlsx, Pdf, Csv, Txt }
    public enum FileExportMode { CreateOrOverrideFile, NewSheetInExistingFile }

    public delegate void WorkbookCreatedEventHandler(object sender, WorkbookCreatedEventArgs e);

    public class WorkbookCreatedEventArgs : EventArgs
    {
        public WorkbookCreatedEventArgs(Workbook workbook) { Workbook = workbook; }
        public Workbook Workbook { get; }
    }

    public interface ISpreadExportRenderer { }

    /// <summary>Writes the workbook; WorkbookCreated comes before it is saved.</summary>
    public class SpreadExportRenderer : ISpreadExportRenderer
    {
        public event WorkbookCreatedEventHandler WorkbookCreated;

        internal void OnWorkbookCreated(Workbook workbook) => WorkbookCreated?.Invoke(this, new WorkbookCreatedEventArgs(workbook));
    }

    public class GridViewSpreadExport
    {
        private readonly RadGridView grid;

        public GridViewSpreadExport(RadGridView grid) { this.grid = grid; }

        public GridViewSpreadExport(RadGridView grid, SpreadExportFormat format) : this(grid) { ExportFormat = format; }

        public bool ExportVisualSettings { get; set; }
        public bool ExportHierarchy { get; set; }
        public bool ExportViewDefinition { get; set; } = true;
        /// <summary>
        /// Not read by this stub, whose exported columns depend only on visibility and
        /// HiddenColumnOption, unlike Telerik, where this decides whether the columns the grid is
        /// grouped by are exported.
        /// </summary>
        public bool ExportGroupedColumns { get; set; } = true;
        public bool FreezeHeaderRow { get; set; }
        /// <summary>
        /// Neither this nor FreezePinnedRows is read by this stub, unlike Telerik, which freezes
        /// the grid's pinned columns and rows in the sheet when they are set.
        /// </summary>
        public bool FreezePinnedColumns { get; set; }
        public bool FreezePinnedRows { get; set; }
        /// <summary>
        /// Not read by this stub, which outlines child rows and group members in every export,
        /// unlike Telerik, where this setting decides whether exported child rows are grouped in
        /// the sheet.
        /// </summary>
        public bool ExportChildRowsGrouped { get; set; }
        public ExcelMaxRows SheetMaxRows { get; set; } = ExcelMaxRows._1048576;
        public SpreadExportFormat ExportFormat { get; set; }
        public FileExportMode FileExportMode { get; set; }
        public HiddenOption HiddenColumnOption { get; set; } = HiddenOption.ExportAlways;
        /// <summary>
        /// Not read by this stub, unlike Telerik, where it decides whether hidden rows are left
        /// out, exported or exported as hidden rows.
        /// </summary>
        public HiddenOption HiddenRowOption { get; set; } = HiddenOption.DoNotExport;
        public string SheetName { get; set; } = "Sheet1";

        public void RunExport(string fileName, ISpreadExportRenderer exportRenderer)
        {
            var dir = Path.GetDirectoryName(Path.GetFullPath(fileName));
            if (!string.IsNullOrEmpty(dir)) Directory.CreateDirectory(dir);
            if (ExportFormat == SpreadExportFormat.Csv || ExportFormat == SpreadExportFormat.Txt)
            {
                WriteText(fileName);
                return;
            }
            // Pdf also lands here and is saved as an .xlsx workbook, unlike Telerik, which writes
            // a PDF document for SpreadExportFormat.Pdf.
            bool append = FileExportMode == FileExportMode.NewSheetInExistingFile && File.Exists(fileName);
            using (var book = append ? new XLWorkbook(fileName) : new XLWorkbook())
            {
                var name = SheetName ?? "Sheet1";
                for (int n = 2; book.Worksheets.Contains(name); n++) name = (SheetName ?? "Sheet") + n;
                var sheet = book.Worksheets.Add(name);
                Fill(sheet);
                (exportRenderer as SpreadExportRenderer)?.OnWorkbookCreated(new Workbook(book));
                if (append) book.Save();
                else book.SaveAs(fileName);
            }
        }

        private List<GridViewDataColumn> ExportedColumns(GridViewTemplate template) =>
            template.Columns.OfType<GridViewDataColumn>()
                .Where(c => !(c is GridViewCommandColumn) && (c.IsVisible || HiddenColumnOption != HiddenOption.DoNotExport)).ToList();

        private void Fill(IXLWorksheet sheet)
        {
            var template = grid.MasterTemplate;
            var columns = ExportedColumns(template);
            int max = SheetMaxRows == ExcelMaxRows._65536 ? 65536 : 1048576;
            int r = 1;
            WriteHeader(sheet, r++, 1, columns);
            void Rows(IEnumerable<GridViewRowInfo> rows, int level)
            {
                foreach (var row in rows)
                {
                    if (r > max) return;
                    WriteRow(sheet, r++, 1, row, columns);
                    if (ExportHierarchy && row is GridViewHierarchyRowInfo && template.Templates.Count > 0)
                        foreach (var child in template.Templates)
                        {
                            var childRows = template.GetChildRows(row, child);
                            if (childRows.Count == 0) continue;
                            var childColumns = ExportedColumns(child);
                            int first = r;
                            WriteHeader(sheet, r++, 2, childColumns);
                            foreach (var c in childRows) if (r <= max) WriteRow(sheet, r++, 2, c, childColumns);
                            sheet.Rows(first, r - 1).Group();
                        }
                }
            }
            foreach (var summary in template.SummaryRowsTop) WriteSummary(sheet, r++, summary, columns, template);
            if (template.IsGrouped)
            {
                void Groups(IEnumerable<GridViewGroupRowInfo> groups)
                {
                    foreach (var g in groups)
                    {
                        var cell = sheet.Cell(r, 1);
                        cell.Value = new string(' ', g.GroupLevel * 2) + g.HeaderText;
                        cell.Style.Font.Bold = true;
                        int first = ++r;
                        if (g.SubGroups != null) Groups(g.SubGroups);
                        else Rows(g.Members, g.GroupLevel + 1);
                        if (r > first) sheet.Rows(first, r - 1).Group();
                    }
                }
                Groups(template.GetGroups());
            }
            else Rows(template.ChildRows, 0);
            foreach (var summary in template.SummaryRowsBottom) WriteSummary(sheet, r++, summary, columns, template);
            for (int i = 0; i < columns.Count; i++)
            {
                var column = sheet.Column(i + 1);
                column.Width = Math.Max(4, columns[i].Width / 7.0);
                if (!columns[i].IsVisible && HiddenColumnOption == HiddenOption.ExportAsHidden) column.Hide();
            }
            if (FreezeHeaderRow) sheet.SheetView.FreezeRows(1);
        }

        private void WriteHeader(IXLWorksheet sheet, int row, int firstColumn, List<GridViewDataColumn> columns)
        {
            for (int i = 0; i < columns.Count; i++)
            {
                var cell = sheet.Cell(row, firstColumn + i);
                cell.Value = columns[i].HeaderText ?? string.Empty;
                cell.Style.Font.Bold = true;
                if (ExportVisualSettings) cell.Style.Fill.BackgroundColor = XLColor.FromColor(SystemColors.Control);
            }
        }

        private void WriteRow(IXLWorksheet sheet, int r, int firstColumn, GridViewRowInfo row, List<GridViewDataColumn> columns)
        {
            for (int i = 0; i < columns.Count; i++)
            {
                var column = columns[i];
                var cell = sheet.Cell(r, firstColumn + i);
                var value = row.GetValue(column);
                var element = ExportVisualSettings ? grid.FormatForExport(row, column) : null;
                string text = element?.Text ?? column.FormatValue(value);
                SetValue(cell, value, text, column, element != null && element.Text != column.FormatValue(value));
                if (element == null) continue;
                var back = element.HasLocalValue(VisualElement.BackColorProperty) ? element.BackColor : element.RowElement?.HasLocalValue(VisualElement.BackColorProperty) == true ? element.RowElement.BackColor : Color.Empty;
                var fore = element.HasLocalValue(VisualElement.ForeColorProperty) ? element.ForeColor : element.RowElement?.HasLocalValue(VisualElement.ForeColorProperty) == true ? element.RowElement.ForeColor : Color.Empty;
                if (!back.IsEmpty && back.A > 0) cell.Style.Fill.BackgroundColor = XLColor.FromColor(Color.FromArgb(255, back));
                if (!fore.IsEmpty && fore.A > 0) cell.Style.Font.FontColor = XLColor.FromColor(Color.FromArgb(255, fore));
                var font = element.HasLocalValue(VisualElement.FontProperty) ? element.Font : null;
                if (font != null) { cell.Style.Font.Bold = font.Bold; cell.Style.Font.Italic = font.Italic; }
            }
        }

        /// <summary>Numbers, dates and booleans go in as such (with the column's format); the rest as the shown text.</summary>
        private static void SetValue(IXLCell cell, object value, string text, GridViewDataColumn column, bool textChanged)
        {
            if (value == null || value is DBNull) { cell.Value = textChanged ? text : string.Empty; return; }
            if (textChanged || column is GridViewComboBoxColumn) { cell.Value = text ?? string.Empty; return; }
            switch (value)
            {
                case bool b: cell.Value = b; return;
                case DateTime d:
                    cell.Value = d;
                    cell.Style.DateFormat.Format = d.TimeOfDay == TimeSpan.Zero ? "m/d/yyyy" : "m/d/yyyy h:mm";
                    return;
                case byte _: case short _: case int _: case long _: case float _: case double _: case decimal _:
                case ushort _: case uint _: case ulong _: case sbyte _:
                    cell.Value = Convert.ToDouble(value);
                    var f = column.FormatString ?? string.Empty;
                    if (f.Contains(":C")) cell.Style.NumberFormat.Format = "$#,##0.00";
                    else if (f.Contains(":N")) cell.Style.NumberFormat.Format = "#,##0.00";
                    else if (f.Contains(":P")) cell.Style.NumberFormat.Format = "0.00%";
                    return;
            }
            cell.Value = text ?? string.Empty;
        }

        private void WriteSummary(IXLWorksheet sheet, int r, GridViewSummaryRowItem summary, List<GridViewDataColumn> columns, GridViewTemplate template)
        {
            for (int i = 0; i < columns.Count; i++)
            {
                var item = summary.FirstOrDefault(s => string.Equals(s.Name, columns[i].Name, StringComparison.OrdinalIgnoreCase) || string.Equals(s.Name, columns[i].FieldName, StringComparison.OrdinalIgnoreCase));
                if (item == null) continue;
                var cell = sheet.Cell(r, i + 1);
                cell.Value = grid.SummaryTextForExport(item, template);
                cell.Style.Font.Bold = true;
            }
        }

        private void WriteText(string fileName)
        {
            var columns = ExportedColumns(grid.MasterTemplate);
            string sep = ExportFormat == SpreadExportFormat.Csv ? "," : "\t";
            string Quote(string s) => ExportFormat == SpreadExportFormat.Csv && s != null && (s.Contains(",") || s.Contains("\"") || s.Contains("\n")) ? "\"" + s.Replace("\"", "\"\"") + "\"" : s;
            var lines = new List<string> { string.Join(sep, columns.Select(c => Quote(c.HeaderText))) };
            lines.AddRange(grid.MasterTemplate.ChildRows.Select(row => string.Join(sep, columns.Select(c => Quote(c.FormatValue(row.GetValue(c)))))));
            File.WriteAllLines(fileName, lines);
        }
    }
}

namespace Telerik.Windows.Documents.Spreadsheet.Model
{
    /// <summary>The exported workbook (a ClosedXML workbook underneath).</summary>
    public class Workbook
    {
        internal Workbook(XLWorkbook book)
        {
            Book = book;
            Sheets = new SheetCollection(book);
        }

        internal XLWorkbook Book { get; }
        public SheetCollection Sheets { get; }
        public SheetCollection Worksheets => Sheets;
        public Worksheet ActiveWorksheet => Sheets.Count > 0 ? Sheets[0] : null;
    }

    public class SheetCollection : IEnumerable<Worksheet>
    {
        private readonly XLWorkbook book;
        internal SheetCollection(XLWorkbook book) { this.book = book; }

        public int Count => book.Worksheets.Count;
        public Worksheet this[int index] => new Worksheet(book.Worksheet(index + 1));
        public Worksheet this[string name] => new Worksheet(book.Worksheet(name));

        public IEnumerator<Worksheet> GetEnumerator()
        {
            foreach (var s in book.Worksheets) yield return new Worksheet(s);
        }

        System.Collections.IEnumerator System.Collections.IEnumerable.GetEnumerator() => GetEnumerator();
    }

    public class Worksheet
    {
        internal Worksheet(IXLWorksheet sheet) { Sheet = sheet; }

        internal IXLWorksheet Sheet { get; }
        public string Name { get => Sheet.Name; set => Sheet.Name = value; }

        /// <summary>The range of the cells that hold values.</summary>
        public CellRange UsedCellRange
        {
            get
            {
                var used = Sheet.RangeUsed();
                return used == null ? new CellRange(0, 0, 0, 0)
                    : new CellRange(used.FirstRow().RowNumber() - 1, used.FirstColumn().ColumnNumber() - 1, used.LastRow().RowNumber() - 1, used.LastColumn().ColumnNumber() - 1);
            }
        }

        public ColumnSelection Columns(CellRange range) => new ColumnSelection(Sheet, range.FromIndex.ColumnIndex, range.ToIndex.ColumnIndex);
        public ColumnSelection Columns(int fromIndex, int toIndex) => new ColumnSelection(Sheet, fromIndex, toIndex);
    }

    public class CellIndex
    {
        public CellIndex(int rowIndex, int columnIndex) { RowIndex = rowIndex; ColumnIndex = columnIndex; }
        public int RowIndex { get; }
        public int ColumnIndex { get; }
    }

    /// <summary>A block of cells by zero-based row and column indexes.</summary>
    public class CellRange
    {
        public CellRange(int fromRowIndex, int fromColumnIndex, int toRowIndex, int toColumnIndex)
        {
            FromIndex = new CellIndex(fromRowIndex, fromColumnIndex);
            ToIndex = new CellIndex(toRowIndex, toColumnIndex);
        }

        public CellIndex FromIndex { get; }
        public CellIndex ToIndex { get; }
    }

    public class ColumnSelection
    {
        private readonly IXLWorksheet sheet;
        private readonly int from, to;

        internal ColumnSelection(IXLWorksheet sheet, int from, int to)
        {
            this.sheet = sheet;
            this.from = from;
            this.to = to;
        }

        /// <summary>Widens each column to fit its longest value.</summary>
        public void AutoFitWidth() => sheet.Columns(from + 1, to + 1).AdjustToContents();

        public void SetWidth(double width)
        {
            foreach (var c in sheet.Columns(from + 1, to + 1)) c.Width = width / 7.0;
        }
    }
}
