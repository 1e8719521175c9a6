// Stands in for Telerik's spreadsheet document model: a workbook of worksheets whose cells hold
// values by row and column (from 0). A grid export fills it and writes it out; AutoFitWidth sets
// each column's width (in pixels) to its widest text in the sheet's font.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Drawing;
using System.Globalization;
using System.Linq;
using System.Windows.Forms;

namespace Telerik.Windows.Documents.Spreadsheet.Model
{
    public class Workbook
    {
        public Collection<Worksheet> Sheets { get; } = new Collection<Worksheet>();
    }

    public class Worksheet
    {
        internal readonly Dictionary<CellIndex, object> Values = new Dictionary<CellIndex, object>();
        internal readonly Dictionary<int, double> Widths = new Dictionary<int, double>();

        public Worksheet(string name)
        {
            Name = name;
            Columns = new ColumnSelections(this);
        }

        public string Name { get; set; }
        public Font Font { get; set; } = new Font("Calibri", 11f);
        public CellSelections Cells => new CellSelections(this);
        public ColumnSelections Columns { get; }

        /// <summary>The range from the first row and column that hold a value to the last ones.</summary>
        public CellRange UsedCellRange
        {
            get
            {
                if (Values.Count == 0) return new CellRange(new CellIndex(0, 0), new CellIndex(0, 0));
                return new CellRange(new CellIndex(Values.Keys.Min(k => k.RowIndex), Values.Keys.Min(k => k.ColumnIndex)),
                    new CellIndex(Values.Keys.Max(k => k.RowIndex), Values.Keys.Max(k => k.ColumnIndex)));
            }
        }
    }

    public struct CellIndex : IEquatable<CellIndex>
    {
        public CellIndex(int rowIndex, int columnIndex) { RowIndex = rowIndex; ColumnIndex = columnIndex; }

        public int RowIndex { get; }
        public int ColumnIndex { get; }

        public bool Equals(CellIndex other) => RowIndex == other.RowIndex && ColumnIndex == other.ColumnIndex;
        public override bool Equals(object obj) => obj is CellIndex other && Equals(other);
        public override int GetHashCode() => RowIndex * 16411 ^ ColumnIndex;
    }

    public class CellRange
    {
        public CellRange(CellIndex fromIndex, CellIndex toIndex) { FromIndex = fromIndex; ToIndex = toIndex; }

        public CellIndex FromIndex { get; }
        public CellIndex ToIndex { get; }
    }

    /// <summary>worksheet.Cells[row, column]: one cell's value.</summary>
    public class CellSelections
    {
        private readonly Worksheet sheet;

        internal CellSelections(Worksheet sheet) { this.sheet = sheet; }

        public CellSelection this[int rowIndex, int columnIndex] => new CellSelection(sheet, new CellIndex(rowIndex, columnIndex));
    }

    public class CellSelection
    {
        private readonly Worksheet sheet;
        private readonly CellIndex index;

        internal CellSelection(Worksheet sheet, CellIndex index) { this.sheet = sheet; this.index = index; }

        public object GetValue() => sheet.Values.TryGetValue(index, out var value) ? value : null;

        public void SetValue(object value)
        {
            if (value == null) sheet.Values.Remove(index);
            else sheet.Values[index] = value;
        }
    }

    /// <summary>worksheet.Columns[index] or Columns[range]: the width of columns.</summary>
    public class ColumnSelections
    {
        private readonly Worksheet sheet;

        internal ColumnSelections(Worksheet sheet) { this.sheet = sheet; }

        public ColumnSelection this[int columnIndex] => new ColumnSelection(sheet, columnIndex, columnIndex);
        public ColumnSelection this[CellRange range] => new ColumnSelection(sheet, range.FromIndex.ColumnIndex, range.ToIndex.ColumnIndex);
    }

    public class ColumnSelection
    {
        private readonly Worksheet sheet;
        private readonly int from, to;

        internal ColumnSelection(Worksheet sheet, int from, int to) { this.sheet = sheet; this.from = from; this.to = to; }

        /// <summary>The width of the first column, in pixels; 0 where none is set.</summary>
        public double GetWidth() => sheet.Widths.TryGetValue(from, out var width) ? width : 0;

        public void SetWidth(double width)
        {
            for (int c = from; c <= to; c++) sheet.Widths[c] = width;
        }

        public void AutoFitWidth()
        {
            for (int c = from; c <= to; c++)
            {
                int widest = sheet.Values.Where(v => v.Key.ColumnIndex == c)
                    .Select(v => TextRenderer.MeasureText(Convert.ToString(v.Value, CultureInfo.CurrentCulture), sheet.Font).Width)
                    .DefaultIfEmpty(0).Max();
                if (widest > 0) sheet.Widths[c] = widest + 8;
            }
        }
    }
}
