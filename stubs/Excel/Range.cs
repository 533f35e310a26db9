// Stand-in for Microsoft.Office.Interop.Excel: Range with its Font and Borders, and the two enums
// frmSanpham uses. A Range is a rectangle of its sheet; what is set on it is kept per cell.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;

namespace Microsoft.Office.Interop.Excel
{
    public enum XlHAlign
    {
        xlHAlignCenter = -4108,
    }

    public enum XlBorderWeight
    {
        xlThin = 2,
    }

    internal enum RangeKind
    {
        Cells,
        Columns,
        Rows,
    }

    public class Range
    {
        internal readonly Worksheet Sheet;
        internal readonly Area Area;
        internal readonly RangeKind Kind;

        internal Range(Worksheet sheet, Area area, RangeKind kind = RangeKind.Cells)
        {
            Sheet = sheet;
            Area = area;
            Kind = kind;
        }

        // Item(row, column) counts from this range's top-left cell. Item("E:E") is an address of the
        // sheet. Item(n) alone is the n-th column of Columns, the n-th row of Rows, otherwise the n-th
        // cell counted across, then down. Setting an item sets its value.
        public object this[object RowIndex, object ColumnIndex = null]
        {
            get => ItemAt(RowIndex, ColumnIndex);
            set => ItemAt(RowIndex, ColumnIndex).Value = value;
        }

        public object Value
        {
            // Only the top-left cell's value comes back here, even for a range of many cells,
            // where Excel returns a two-dimensional array of all their values.
            get => Sheet.GetCell(Area.Row1, Area.Column1, false)?.Value;
            set
            {
                var v = value is DBNull ? null : value;
                Apply(c => c.Value = v);
            }
        }

        public Font Font => new Font(this);

        public Borders Borders => new Borders(this);

        public object HorizontalAlignment
        {
            // A cell whose alignment was never set gives null in this stub, where Excel reports
            // general alignment.
            get => First?.HorizontalAlignment;
            set => Apply(c => c.HorizontalAlignment = (XlHAlign)Convert.ToInt32(value));
        }

        public object NumberFormat
        {
            get => First?.NumberFormat ?? "General";
            set => Apply(c => c.NumberFormat = Convert.ToString(value));
        }

        public object MergeCells
        {
            get => Sheet.Merges.Any(m => m.Contains(Area));
            set
            {
                Sheet.Merges.RemoveAll(m => m.Overlaps(Area));
                if (Convert.ToBoolean(value) && !Area.IsOneCell)
                    Sheet.Merges.Add(Area);
            }
        }

        public object ColumnWidth
        {
            get => Sheet.ColumnWidths.TryGetValue(Area.Column1, out var w) ? w : 8.43;
            set
            {
                // Widths above 255 are cut to 255 here, where Excel refuses them with an error.
                var width = Math.Min(255, Convert.ToDouble(value));
                foreach (var column in ColumnsUsed())
                    Sheet.ColumnWidths[column] = width;
            }
        }

        // Rows fit their largest font; columns (any other range) fit their longest text, merged cells
        // left out as Excel does.
        public object AutoFit()
        {
            if (Kind == RangeKind.Rows)
            {
                foreach (var row in RowsUsed())
                {
                    // Row height is estimated as 1.3 times the largest font size in the row, so a
                    // 14-point row gets 18.2, instead of being measured as Excel does; a row with
                    // no sized cell drops back to the default height.
                    var size = Sheet.CellData.Where(p => p.Key.Row == row).Select(p => p.Value.Size).DefaultIfEmpty(0).Max();
                    if (size > 0)
                        Sheet.RowHeights[row] = Math.Round(size * 1.3, 2);
                    else
                        Sheet.RowHeights.Remove(row);
                }
            }
            else
            {
                foreach (var column in ColumnsUsed())
                {
                    // Widths are estimated from character count, font size and boldness instead of
                    // being measured as in Excel: 12 bold characters at size 14 give 12 × 14 / 11
                    // × 1.1 + 1 ≈ 17.8.
                    var widths = Sheet.CellData
                        .Where(p => p.Key.Column == column && p.Key.Row >= Area.Row1 && p.Key.Row <= Area.Row2 && p.Value.Value != null)
                        .Where(p => !Sheet.Merges.Any(m => !m.IsOneCell && m.Contains(p.Key.Row, p.Key.Column)))
                        .Select(p => Text(p.Value.Value).Length * (p.Value.Size > 0 ? p.Value.Size : 11) / 11 * (p.Value.Bold ? 1.1 : 1) + 1)
                        .ToList();
                    if (widths.Count > 0)
                        Sheet.ColumnWidths[column] = Math.Min(255, Math.Round(widths.Max(), 2));
                    else
                        Sheet.ColumnWidths.Remove(column);
                }
            }
            return true;
        }

        internal Cell First => Sheet.GetCell(Area.Row1, Area.Column1, false);

        internal void Apply(Action<Cell> set)
        {
            foreach (var (row, column) in Positions().ToList())
                set(Sheet.GetCell(row, column, true));
        }

        private Range ItemAt(object rowIndex, object columnIndex)
        {
            if (columnIndex != null)
            {
                var row = Area.Row1 + Convert.ToInt32(rowIndex) - 1;
                var column = Area.Column1 + Convert.ToInt32(columnIndex) - 1;
                return new Range(Sheet, new Area(row, column, row, column));
            }
            if (rowIndex is string address)
                return Sheet.Range(address);
            var n = Convert.ToInt32(rowIndex) - 1;
            switch (Kind)
            {
                case RangeKind.Columns:
                    return new Range(Sheet, new Area(Area.Row1, Area.Column1 + n, Area.Row2, Area.Column1 + n), RangeKind.Columns);
                case RangeKind.Rows:
                    return new Range(Sheet, new Area(Area.Row1 + n, Area.Column1, Area.Row1 + n, Area.Column2), RangeKind.Rows);
                default:
                    var width = Area.Column2 - Area.Column1 + 1;
                    var r = Area.Row1 + n / width;
                    var c = Area.Column1 + n % width;
                    return new Range(Sheet, new Area(r, c, r, c));
            }
        }

        // Whole rows or columns reach only the cells in use; any other range reaches every cell.
        private IEnumerable<(int, int)> Positions()
        {
            // Formatting a whole row or column therefore leaves cells written later unformatted,
            // unlike Excel, where such a format also applies to cells filled in afterwards.
            if (Area.IsWholeRows || Area.IsWholeColumns)
                return Sheet.CellData.Keys.Where(k => Area.Contains(k.Row, k.Column));
            return from row in Enumerable.Range(Area.Row1, Area.Row2 - Area.Row1 + 1)
                   from column in Enumerable.Range(Area.Column1, Area.Column2 - Area.Column1 + 1)
                   select (row, column);
        }

        private IEnumerable<int> ColumnsUsed()
        {
            if (!Area.IsWholeRows)
                return Enumerable.Range(Area.Column1, Area.Column2 - Area.Column1 + 1);
            return Sheet.CellData.Keys.Select(k => k.Column).Distinct().ToList();
        }

        private IEnumerable<int> RowsUsed()
        {
            if (!Area.IsWholeColumns)
                return Enumerable.Range(Area.Row1, Area.Row2 - Area.Row1 + 1);
            return Sheet.CellData.Keys.Select(k => k.Row).Distinct().ToList();
        }

        private static string Text(object value) => Convert.ToString(value, CultureInfo.CurrentCulture);
    }

    public class Font
    {
        private readonly Range _range;

        internal Font(Range range)
        {
            _range = range;
        }

        public object Bold
        {
            get => _range.First?.Bold ?? false;
            set => _range.Apply(c => c.Bold = Convert.ToBoolean(value));
        }

        public object Size
        {
            get => _range.First?.Size > 0 ? _range.First.Size : 11;
            set => _range.Apply(c => c.Size = Convert.ToDouble(value));
        }
    }

    // Setting Weight draws every edge of every cell of the range.
    public class Borders
    {
        private readonly Range _range;

        internal Borders(Range range)
        {
            _range = range;
        }

        public object Weight
        {
            get => _range.First?.Border;
            set => _range.Apply(c => c.Border = (XlBorderWeight)Convert.ToInt32(value));
        }
    }

    // A rectangle of cells, rows and columns counted from 1.
    internal struct Area
    {
        public readonly int Row1, Column1, Row2, Column2;

        public Area(int row1, int column1, int row2, int column2)
        {
            Row1 = Math.Min(row1, row2);
            Row2 = Math.Max(row1, row2);
            Column1 = Math.Min(column1, column2);
            Column2 = Math.Max(column1, column2);
        }

        public bool IsOneCell => Row1 == Row2 && Column1 == Column2;
        public bool IsWholeColumns => Row1 == 1 && Row2 == Worksheet.MaxRows;
        public bool IsWholeRows => Column1 == 1 && Column2 == Worksheet.MaxColumns;

        public Area Union(Area other) =>
            new Area(Math.Min(Row1, other.Row1), Math.Min(Column1, other.Column1), Math.Max(Row2, other.Row2), Math.Max(Column2, other.Column2));

        public bool Contains(int row, int column) => row >= Row1 && row <= Row2 && column >= Column1 && column <= Column2;

        public bool Contains(Area other) => Contains(other.Row1, other.Column1) && Contains(other.Row2, other.Column2);

        public bool Overlaps(Area other) =>
            Row1 <= other.Row2 && other.Row1 <= Row2 && Column1 <= other.Column2 && other.Column1 <= Column2;

        // "A1", "A1:I4", "E:E" (whole columns) or "4:5" (whole rows); "$" is ignored.
        public static (Area, RangeKind) Parse(string address)
        {
            var parts = address.Replace("$", "").ToUpperInvariant().Split(':');
            // Bad addresses raise ArgumentException here, where Excel raises a COMException.
            if (parts.Length > 2)
                throw new ArgumentException("Bad range address: " + address);
            var first = ParseCell(parts[0], address);
            var last = parts.Length == 2 ? ParseCell(parts[1], address) : first;
            if (first.Row == 0 && last.Row == 0 && first.Column > 0 && last.Column > 0)
                return (new Area(1, first.Column, Worksheet.MaxRows, last.Column), RangeKind.Columns);
            if (first.Column == 0 && last.Column == 0 && first.Row > 0 && last.Row > 0)
                return (new Area(first.Row, 1, last.Row, Worksheet.MaxColumns), RangeKind.Rows);
            if (first.Row == 0 || first.Column == 0 || last.Row == 0 || last.Column == 0)
                throw new ArgumentException("Bad range address: " + address);
            return (new Area(first.Row, first.Column, last.Row, last.Column), RangeKind.Cells);
        }

        private static (int Row, int Column) ParseCell(string text, string address)
        {
            var i = 0;
            var column = 0;
            for (; i < text.Length && text[i] >= 'A' && text[i] <= 'Z'; i++)
                column = column * 26 + text[i] - 'A' + 1;
            var row = 0;
            if (i < text.Length && !int.TryParse(text.Substring(i), NumberStyles.None, CultureInfo.InvariantCulture, out row))
                throw new ArgumentException("Bad range address: " + address);
            if (row > Worksheet.MaxRows || column > Worksheet.MaxColumns)
                throw new ArgumentException("Bad range address: " + address);
            return (row, column);
        }
    }
}
