// Stands in for TX Text Control's DocumentServer.MailMerge: fills the document's merge fields
// (MERGEFIELD fields of DOCX and RTF templates) with the values of a DataTable's rows, matching
// field names to column names without regard to case. MergeBlocks repeats each table row that
// holds merge fields once per record of the DataSet table whose columns hold all those fields.
// Merge fills the remaining fields from the first record, and makes one copy of the document
// for each further record, each on a new page; fields no column matches are left empty.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Linq;

namespace TXTextControl.DocumentServer
{
    public class MailMerge : Component
    {
        /// <summary>The TextControl or ServerTextControl whose document is merged.</summary>
        public object TextComponent { get; set; }

        private Editor Ed =>
            (TextComponent as TextControl)?.Ed ?? (TextComponent as ServerTextControl)?.Ed
            ?? throw new InvalidOperationException("MailMerge.TextComponent is not set to a TextControl or ServerTextControl.");

        public void Merge(DataTable data) => Merge(data, false);

        public void Merge(DataTable data, bool append)
        {
            Editor ed = Ed;
            var rows = data?.Rows.Cast<DataRow>().ToList() ?? new List<DataRow>();
            Doc template = rows.Count > 1 ? ed.Doc.Copy() : null;
            Fill(ed.Doc, 0, ed.Doc.Length, rows.FirstOrDefault(), true);
            for (int i = 1; i < rows.Count; i++)
            {
                Doc copy = template.Copy();
                Fill(copy, 0, copy.Length, rows[i], true);
                ed.Append(copy, AppendSettings.AppendPagesOnNewPage);
            }
            ed.SetSel(0, 0);
        }

        public void MergeBlocks(DataSet data)
        {
            Doc d = Ed.Doc;
            foreach (Table t in d.Tables.ToList())
            {
                for (int r = t.Grid.Count - 1; r >= 0; r--)
                {
                    List<TableCell> row = t.Grid[r];
                    int start = Start(d, row[0]), end = d.Chars.IndexOf(row[row.Count - 1].End);
                    var names = d.FieldRuns<MergeField>().Where(f => f.Value[0] >= start && f.Value[0] <= end).Select(f => f.Key.Name).ToList();
                    if (names.Count == 0) continue;
                    DataTable source = data.Tables.Cast<DataTable>().FirstOrDefault(dt => names.All(n => dt.Columns.Contains(n)));
                    if (source == null) continue;
                    var records = source.Rows.Cast<DataRow>().ToList();
                    for (int k = records.Count - 1; k >= 1; k--)
                    {
                        int at = d.Chars.IndexOf(row[row.Count - 1].End) + 1;
                        CopyRow(d, t, r, at);
                        Fill(d, at, d.Chars.IndexOf(t.Grid[r + 1][row.Count - 1].End), records[k], false);
                    }
                    Fill(d, start, d.Chars.IndexOf(row[row.Count - 1].End), records.FirstOrDefault(), false);
                }
            }
            d.Touch();
        }

        private static int Start(Doc d, TableCell cell)
        {
            int i = d.Chars.IndexOf(cell.End);
            while (i > 0 && d.Chars[i - 1].Cell == cell) i--;
            return i;
        }

        /// <summary>Puts a copy of row r, with fields of its own, at position at, as the row after r.</summary>
        private static void CopyRow(Doc d, Table t, int r, int at)
        {
            List<TableCell> row = t.Grid[r];
            int start = Start(d, row[0]), end = d.Chars.IndexOf(row[row.Count - 1].End);
            var cells = row.Select(c => new TableCell(t) { _width = c._width, Fmt = c.Fmt.Copy() }).ToList();
            var fields = new Dictionary<object, object>();
            var copy = d.Chars.GetRange(start, end - start + 1).Select(ch =>
            {
                Ch n = ch.Copy();
                n.Cell = cells[row.IndexOf(ch.Cell)];
                if (n.CellEnd) n.Cell.End = n;
                if (ch.Field is MergeField m && !fields.ContainsKey(m)) fields[m] = new MergeField { Name = m.Name };
                if (ch.Field is MergeField) n.Field = fields[ch.Field];
                return n;
            }).ToList();
            d.Chars.InsertRange(at, copy);
            t.Grid.Insert(r + 1, cells);
        }

        /// <summary>Fills the merge fields that start in [from, to] from row; the others are emptied when all is set.</summary>
        private static void Fill(Doc d, int from, int to, DataRow row, bool all)
        {
            var runs = d.FieldRuns<MergeField>().Where(f => f.Value[0] >= from && f.Value[0] <= to).ToList();
            for (int i = runs.Count - 1; i >= 0; i--)
            {
                string name = runs[i].Key.Name;
                bool known = row != null && row.Table.Columns.Contains(name);
                if (!known && !all) continue;
                int s = runs[i].Value[0];
                CharFmt f = d.Chars[s].F;
                d.Delete(s, runs[i].Value[1]);
                d.Insert(s, known && row[name] != DBNull.Value ? Convert.ToString(row[name]) : "", f);
            }
        }
    }
}
