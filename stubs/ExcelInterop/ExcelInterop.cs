// Stand-in for Microsoft Office Excel interop (Microsoft.Office.Interop.Excel), which needs Excel
// itself: the workbooks keep their cells and SaveAs writes a real spreadsheet with NPOI (.xls, or
// .xlsx for any other name), or plain CSV where the name ends in .csv.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;

namespace Microsoft.Office.Interop.Excel
{
    /// <summary>
    /// Workbooks.Add makes a workbook with at least one sheet and makes it active, and
    /// Application.Cells and Worksheets then reach that workbook. Each worksheet keeps its cells in
    /// a sorted dictionary keyed by 1-based row and column. A Range is only a position: its indexer
    /// offsets from that position (Cells[2, 3] from 1,1 is row 2, column 3), and Value reads or
    /// writes that entry.
    /// </summary>
    public class Application
    {
        public Application()
        {
            Workbooks = new Workbooks(this);
        }

        public Workbooks Workbooks { get; }
        public int SheetsInNewWorkbook { get; set; } = 1;
        public Workbook ActiveWorkbook { get; internal set; }

        public Sheets Worksheets => ActiveWorkbook.Worksheets;

        public Range Cells => ActiveWorkbook.ActiveSheet.Cells;

        /// <summary>
        /// Does nothing in this stub, since no Excel process is started that would need ending.
        /// </summary>
        public void Quit()
        {
        }
    }

    public class Workbooks
    {
        readonly Application app;
        readonly List<Workbook> items = new List<Workbook>();

        internal Workbooks(Application app) { this.app = app; }

        public Workbook Add()
        {
            var book = new Workbook(app.SheetsInNewWorkbook);
            items.Add(book);
            app.ActiveWorkbook = book;
            return book;
        }
    }

    public class Workbook
    {
        internal Workbook(int sheets)
        {
            Worksheets = new Sheets(this);
            for (int i = 0; i < Math.Max(1, sheets); i++) Worksheets.Add();
        }

        public Sheets Worksheets { get; }
        public Worksheet ActiveSheet { get; internal set; }

        public void SaveAs(object filename)
        {
            string path = Convert.ToString(filename);
            if (path.EndsWith(".csv", StringComparison.OrdinalIgnoreCase))
            {
                File.WriteAllText(path, ActiveSheet.ToCsv());
                return;
            }
            NPOI.SS.UserModel.IWorkbook book = path.EndsWith(".xls", StringComparison.OrdinalIgnoreCase)
                ? new NPOI.HSSF.UserModel.HSSFWorkbook()
                : (NPOI.SS.UserModel.IWorkbook)new NPOI.XSSF.UserModel.XSSFWorkbook();
            foreach (var ws in Worksheets.Items)
            {
                var sheet = book.CreateSheet(ws.Name);
                foreach (var c in ws.Values)
                {
                    var row = sheet.GetRow(c.Key.Item1 - 1) ?? sheet.CreateRow(c.Key.Item1 - 1);
                    var cell = row.CreateCell(c.Key.Item2 - 1);
                    var v = c.Value;
                    if (v is DBNull || v == null) continue;
                    // Dates are written as text cells, not as Excel date values.
                    if (v is DateTime d) cell.SetCellValue(d.ToString("yyyy-MM-dd HH:mm:ss"));
                    else if (v is bool b) cell.SetCellValue(b);
                    else if (v is IConvertible && !(v is string) && !(v is char)) cell.SetCellValue(Convert.ToDouble(v));
                    else cell.SetCellValue(Convert.ToString(v));
                }
            }
            using (var fs = new FileStream(path, FileMode.Create, FileAccess.Write)) book.Write(fs);
        }

        public void Close()
        {
        }
    }

    public class Sheets
    {
        readonly Workbook book;
        internal readonly List<Worksheet> Items = new List<Worksheet>();

        internal Sheets(Workbook book) { this.book = book; }

        // Like Excel, the new sheet goes before the active one and becomes active.
        public Worksheet Add()
        {
            var sheet = new Worksheet(book, "Sheet" + (Items.Count + 1));
            int at = book.ActiveSheet == null ? Items.Count : Items.IndexOf(book.ActiveSheet);
            Items.Insert(at, sheet);
            book.ActiveSheet = sheet;
            return sheet;
        }

        public Worksheet this[object index] =>
            index is string name ? Items.First(s => s.Name == name) : Items[Convert.ToInt32(index) - 1];
    }

    public class Worksheet
    {
        readonly Workbook book;
        internal readonly SortedDictionary<Tuple<int, int>, object> Values = new SortedDictionary<Tuple<int, int>, object>();

        internal Worksheet(Workbook book, string name)
        {
            this.book = book;
            Name = name;
            Cells = new Range(this, 1, 1);
        }

        public string Name { get; set; }
        public Range Cells { get; }

        public RangeIndexer Range => new RangeIndexer(this);

        public void Select()
        {
            book.ActiveSheet = this;
        }

        public void SaveAs(object filename) => book.SaveAs(filename);

        internal string ToCsv()
        {
            var sb = new StringBuilder();
            if (Values.Count == 0) return "";
            int rows = Values.Keys.Max(k => k.Item1), cols = Values.Keys.Max(k => k.Item2);
            for (int r = 1; r <= rows; r++)
            {
                var line = Enumerable.Range(1, cols).Select(c =>
                {
                    Values.TryGetValue(Tuple.Create(r, c), out var v);
                    var s = v is DBNull ? "" : Convert.ToString(v);
                    return s.IndexOfAny(new[] { ',', '"', '\n' }) >= 0 ? "\"" + s.Replace("\"", "\"\"") + "\"" : s;
                });
                sb.AppendLine(string.Join(",", line));
            }
            return sb.ToString();
        }
    }

    public class RangeIndexer
    {
        readonly Worksheet sheet;
        internal RangeIndexer(Worksheet sheet) { this.sheet = sheet; }

        // An A1-style address such as "B7" or "AA12".
        public Range this[object cell]
        {
            // Only a single-cell address is accepted. A range such as A1:C3, which Excel takes,
            // throws ArgumentException here.
            get
            {
                var m = Regex.Match(Convert.ToString(cell).Trim(), @"^([A-Za-z]+)(\d+)$");
                if (!m.Success) throw new ArgumentException("Range " + cell);
                int col = 0;
                foreach (char ch in m.Groups[1].Value.ToUpperInvariant()) col = col * 26 + (ch - 'A' + 1);
                return new Range(sheet, int.Parse(m.Groups[2].Value), col);
            }
        }
    }

    public class Range
    {
        readonly Worksheet sheet;
        readonly int row, col;

        internal Range(Worksheet sheet, int row, int col)
        {
            this.sheet = sheet;
            this.row = row;
            this.col = col;
        }

        public Range this[object rowIndex, object columnIndex] =>
            new Range(sheet, row + Convert.ToInt32(rowIndex) - 1, col + Convert.ToInt32(columnIndex) - 1);

        public object Value
        {
            get => sheet.Values.TryGetValue(Tuple.Create(row, col), out var v) ? v : null;
            set => sheet.Values[Tuple.Create(row, col)] = value;
        }
    }
}
