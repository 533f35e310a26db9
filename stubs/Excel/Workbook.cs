// Stand-in for Microsoft.Office.Interop.Excel: a workbook and its sheets, kept in memory and
// written to a real .xls/.xlsx file (XlsFile) on SaveAs and Save.
using System;
using System.Collections.Generic;

namespace Microsoft.Office.Interop.Excel
{
    public class Workbook
    {
        internal readonly List<Worksheet> Sheets = new List<Worksheet>();

        public Workbook()
        {
            Sheets.Add(new Worksheet("Sheet1"));
        }

        /// <summary>
        /// Always the first sheet here, whereas Excel returns whichever sheet is active.
        /// </summary>
        public object ActiveSheet => Sheets[0];

        internal string FullName { get; set; }

        public void SaveAs(object Filename)
        {
            var path = Convert.ToString(Filename);
            XlsFile.Write(this, path);
            FullName = path;
        }

        public void Save()
        {
            if (FullName == null)
                throw new InvalidOperationException("The workbook has no file yet: call SaveAs first.");
            XlsFile.Write(this, FullName);
        }

        // Saves first when asked to; the workbook holds no file open.
        public void Close(object SaveChanges = null)
        {
            // Without SaveChanges this stub closes without saving and without asking, where Excel
            // prompts about unsaved changes.
            if (SaveChanges is bool save && save)
                Save();
        }
    }

    public class Worksheet
    {
        internal const int MaxRows = 1048576;
        internal const int MaxColumns = 16384;

        internal readonly string Name;
        internal readonly SortedDictionary<(int Row, int Column), Cell> CellData = new SortedDictionary<(int, int), Cell>();
        internal readonly List<Area> Merges = new List<Area>();
        internal readonly Dictionary<int, double> ColumnWidths = new Dictionary<int, double>();
        internal readonly Dictionary<int, double> RowHeights = new Dictionary<int, double>();

        internal Worksheet(string name)
        {
            Name = name;
        }

        public Range Cells => new Range(this, new Area(1, 1, MaxRows, MaxColumns));

        public Range Columns => new Range(this, new Area(1, 1, MaxRows, MaxColumns), RangeKind.Columns);

        public Range Rows => new Range(this, new Area(1, 1, MaxRows, MaxColumns), RangeKind.Rows);

        // Range("A1", "I1"), Range("A1:I1") or Range("E:E").
        public Range Range(object Cell1, object Cell2 = null)
        {
            var (first, kind) = ToArea(Cell1);
            if (Cell2 == null)
                return new Range(this, first, kind);
            var (second, _) = ToArea(Cell2);
            return new Range(this, first.Union(second));
        }

        internal Cell GetCell(int row, int column, bool create)
        {
            if (!CellData.TryGetValue((row, column), out var cell) && create)
                CellData[(row, column)] = cell = new Cell();
            return cell;
        }

        private static (Area, RangeKind) ToArea(object cell)
        {
            if (cell is Range range)
                return (range.Area, range.Kind);
            return Area.Parse(Convert.ToString(cell));
        }
    }

    internal class Cell
    {
        public object Value;
        public bool Bold;
        public double Size;
        public XlHAlign? HorizontalAlignment;
        public string NumberFormat;
        public XlBorderWeight? Border;
    }
}
