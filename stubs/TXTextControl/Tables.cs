// Part of the stand-in for TX Text Control: tables, their rows, columns, cells and cell formats.
// A table lives in the document's characters (each cell's text, then its cell-end mark); these
// classes find their text there. Rows and columns of Cells.GetItem count from 1, the Rows and
// Columns indexers from 0, as the suite calls them.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;

namespace TXTextControl
{
    public enum VerticalAlignment { Top, Center, Bottom }

    public class Table
    {
        internal Doc Doc;
        internal readonly List<List<TableCell>> Grid = new List<List<TableCell>>();

        internal Table(Doc doc, int id) { Doc = doc; ID = id; }

        public int ID { get; internal set; }
        public TableCellCollection Cells => new TableCellCollection(this);
        public TableRowCollection Rows => new TableRowCollection(this);
        public TableColumnCollection Columns => new TableColumnCollection(this);

        internal IEnumerable<TableCell> AllCells() => Grid.SelectMany(r => r);
        internal int ColumnCount => Grid.Count == 0 ? 0 : Grid.Max(r => r.Count);

        internal Table CopyShape(Doc doc)
        {
            var t = new Table(doc, ID);
            foreach (var row in Grid)
                t.Grid.Add(row.Select(c => new TableCell(t) { _width = c._width, Fmt = c.Fmt.Copy() }).ToList());
            return t;
        }

        internal int RowOf(TableCell c) => Grid.FindIndex(r => r.Contains(c)) + 1;
        internal int ColumnOf(TableCell c) => Grid[RowOf(c) - 1].IndexOf(c) + 1;
    }

    public class TableCell
    {
        internal readonly Table Table;
        internal Ch End;
        internal int _width = -1;
        internal TableCellFormat Fmt = new TableCellFormat();

        internal TableCell(Table table) { Table = table; }

        private Doc Doc => Table.Doc;
        private int EndIndex => Doc.Chars.IndexOf(End);

        private int First
        {
            get
            {
                int e = EndIndex, i = e;
                while (i > 0 && Doc.Chars[i - 1].Cell == this) i--;
                return i;
            }
        }

        /// <summary>One-based position of the cell's first character.</summary>
        public int Start => First + 1;
        internal int Length => EndIndex - First;
        public int Row => Table.RowOf(this);
        public int Column => Table.ColumnOf(this);
        /// <summary>The cell's text position, counted from 1 (as Start).</summary>
        public int Position => Start;

        public string Text
        {
            get => Doc.Text.Substring(First, Length);
            set
            {
                int s = First;
                CharFmt f = Length > 0 ? Doc.Chars[s].F : End.F;
                Doc.Delete(s, Length);
                Doc.Insert(s, value, f);
            }
        }

        /// <summary>Width in twips; cells nobody sized share the text width evenly.</summary>
        public int Width
        {
            get => _width >= 0 ? _width : Doc.TextWidth / Math.Max(1, Table.Grid[Row - 1].Count);
            set { _width = Math.Max(0, value); Doc.Touch(); }
        }

        public TableCellFormat CellFormat
        {
            get => Fmt;
            set { Fmt = value.Copy(); Doc.Touch(); }
        }

        /// <summary>Selects the cell's text in the control that holds the table.</summary>
        public void Select() => Doc.SelectRequest?.Invoke(First, Length);
    }

    /// <summary>Cell borders in twips and text distances in twips. A row's format sets all its cells.</summary>
    public class TableCellFormat
    {
        /// <summary>
        /// This stub keeps only the four text distances, the top and right border widths, the top
        /// border colour and the vertical alignment. TX Text Control's TableCellFormat has more,
        /// such as BackColor and the bottom and left border widths.
        /// </summary>
        private IEnumerable<TableCell> _cells;
        private int _top, _bottom, _left, _right, _topBorder, _rightBorder;
        private Color _topBorderColor = Color.Black;
        private VerticalAlignment _valign;

        public TableCellFormat() { }
        internal TableCellFormat(IEnumerable<TableCell> cells) { _cells = cells; }

        private void Each(Action<TableCellFormat> set)
        {
            set(this);
            if (_cells == null) return;
            foreach (TableCell c in _cells) { set(c.Fmt); c.Table.Doc.Touch(); }
        }

        public int TopTextDistance { get => _top; set => Each(f => f._top = value); }
        public int BottomTextDistance { get => _bottom; set => Each(f => f._bottom = value); }
        public int LeftTextDistance { get => _left; set => Each(f => f._left = value); }
        public int RightTextDistance { get => _right; set => Each(f => f._right = value); }
        public int TopBorderWidth { get => _topBorder; set => Each(f => f._topBorder = value); }
        public int RightBorderWidth { get => _rightBorder; set => Each(f => f._rightBorder = value); }
        public Color TopBorderColor { get => _topBorderColor; set => Each(f => f._topBorderColor = value); }
        public VerticalAlignment VerticalAlignment { get => _valign; set => Each(f => f._valign = value); }

        internal TableCellFormat Copy()
        {
            var c = (TableCellFormat)MemberwiseClone();
            c._cells = null;
            return c;
        }
    }

    public class TableRow
    {
        private readonly List<TableCell> _cells;
        internal TableRow(List<TableCell> cells) { _cells = cells; }
        public TableCellFormat CellFormat => new TableCellFormat(_cells);
    }

    public class TableColumn
    {
        private readonly Table _t;
        private readonly int _i;
        internal TableColumn(Table t, int i) { _t = t; _i = i; }

        public int Width
        {
            get => _t.Grid[0][_i].Width;
            set { foreach (var row in _t.Grid) if (_i < row.Count) row[_i].Width = value; }
        }
    }

    public class TableCellCollection : IEnumerable
    {
        private readonly Table _t;
        internal TableCellCollection(Table t) { _t = t; }

        public int Count => _t.AllCells().Count();

        /// <summary>The cell at row and column, both counted from 1.</summary>
        public TableCell GetItem(int row, int column) => _t.Grid[row - 1][column - 1];

        /// <summary>The cell holding the input position.</summary>
        public TableCell GetItem()
        {
            TableCell c = _t.Doc.CellAt(_t.Doc.Caret?.Invoke() ?? 0);
            return c != null && c.Table == _t ? c : null;
        }
        public IEnumerator GetEnumerator() => _t.AllCells().GetEnumerator();
    }

    public class TableRowCollection : IEnumerable
    {
        private readonly Table _t;
        internal TableRowCollection(Table t) { _t = t; }

        public int Count => _t.Grid.Count;
        public TableRow this[int index] => new TableRow(_t.Grid[index]);
        public IEnumerator GetEnumerator() => _t.Grid.Select(r => new TableRow(r)).GetEnumerator();
    }

    public class TableColumnCollection : IEnumerable
    {
        private readonly Table _t;
        internal TableColumnCollection(Table t) { _t = t; }

        public int Count => _t.ColumnCount;
        public TableColumn this[int index] => new TableColumn(_t, index);
        public IEnumerator GetEnumerator() => Enumerable.Range(0, Count).Select(i => this[i]).GetEnumerator();
    }

    public class TableCollection : IEnumerable
    {
        private readonly Editor _ed;
        internal TableCollection(Editor ed) { _ed = ed; }

        public int Count => _ed.Doc.Tables.Count;

        /// <summary>The table with this id.</summary>
        public Table this[int id] => GetItem(id);
        public Table GetItem(int id) => _ed.Doc.Tables.FirstOrDefault(t => t.ID == id);

        /// <summary>Inserts a table of rows by columns at the input position.</summary>
        public bool Add(int rows, int columns, int id)
        {
            if (rows < 1 || columns < 1) return false;
            _ed.AddTable(rows, columns, id);
            return true;
        }

        public IEnumerator GetEnumerator() => _ed.Doc.Tables.GetEnumerator();
    }
}
