// Stand-in for ExcelDataReader.DataSet (the package isn't served here): the AsDataSet extension and
// its two configuration classes. Every sheet that the served ExcelDataReader reads becomes one
// DataTable named after the sheet; with UseHeaderRow the sheet's first row names the columns,
// otherwise they are Column0, Column1, ... Cells keep the values the reader gives, empty ones DBNull.
using System;
using System.Data;

namespace ExcelDataReader
{
    public class ExcelDataSetConfiguration
    {
        public Func<IExcelDataReader, ExcelDataTableConfiguration> ConfigureDataTable { get; set; }
    }

    public class ExcelDataTableConfiguration
    {
        public bool UseHeaderRow { get; set; }
    }

    public static class ExcelDataReaderExtensions
    {
        public static DataSet AsDataSet(this IExcelDataReader reader, ExcelDataSetConfiguration configuration = null)
        {
            var result = new DataSet();
            reader.Reset();
            do
            {
                var tableConfiguration = configuration?.ConfigureDataTable?.Invoke(reader) ?? new ExcelDataTableConfiguration();
                result.Tables.Add(ReadSheet(reader, tableConfiguration.UseHeaderRow));
            } while (reader.NextResult());
            result.AcceptChanges();
            return result;
        }

        private static DataTable ReadSheet(IExcelDataReader reader, bool useHeaderRow)
        {
            var table = new DataTable(reader.Name);
            var values = new object[reader.FieldCount];
            bool firstRow = true;
            while (reader.Read())
            {
                for (int i = 0; i < values.Length; i++)
                    values[i] = reader.GetValue(i) ?? DBNull.Value;
                if (firstRow)
                {
                    firstRow = false;
                    for (int i = 0; i < values.Length; i++)
                        table.Columns.Add(ColumnName(table, useHeaderRow ? Convert.ToString(values[i]) : "", i), typeof(object));
                    if (useHeaderRow) continue;
                }
                table.Rows.Add(values);
            }
            return table;
        }

        private static string ColumnName(DataTable table, string name, int index)
        {
            if (string.IsNullOrWhiteSpace(name)) name = "Column" + index;
            string unique = name;
            for (int n = 1; table.Columns.Contains(unique); n++) unique = name + "_" + n;
            return unique;
        }
    }
}
