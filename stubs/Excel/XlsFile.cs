// Stand-in for Microsoft.Office.Interop.Excel: writes a workbook to a real spreadsheet file with NPOI
// (.xls as Excel 97-2003, any other name as .xlsx) and reads one back for Workbooks.Open.
using System;
using System.Collections.Generic;
using System.IO;
using NPOI.HSSF.UserModel;
using NPOI.SS.UserModel;
using NPOI.SS.Util;
using NPOI.XSSF.UserModel;

namespace Microsoft.Office.Interop.Excel
{
    internal static class XlsFile
    {
        public static void Write(Workbook book, string path)
        {
            // The extension alone picks the format, so any name other than .xls, .csv included,
            // gets .xlsx content, unlike Excel, whose SaveAs writes the format it is asked for.
            IWorkbook file = string.Equals(Path.GetExtension(path), ".xls", StringComparison.OrdinalIgnoreCase)
                ? (IWorkbook)new HSSFWorkbook()
                : new XSSFWorkbook();
            var styles = new Dictionary<string, ICellStyle>();
            foreach (var sheet in book.Sheets)
            {
                var output = file.CreateSheet(sheet.Name);
                foreach (var pair in sheet.CellData)
                {
                    var row = output.GetRow(pair.Key.Row - 1) ?? output.CreateRow(pair.Key.Row - 1);
                    var cell = row.CreateCell(pair.Key.Column - 1);
                    SetValue(cell, pair.Value.Value);
                    var style = Style(file, styles, pair.Value);
                    if (style != null)
                        cell.CellStyle = style;
                }
                foreach (var m in sheet.Merges)
                    output.AddMergedRegion(new CellRangeAddress(m.Row1 - 1, m.Row2 - 1, m.Column1 - 1, m.Column2 - 1));
                foreach (var w in sheet.ColumnWidths)
                    output.SetColumnWidth(w.Key - 1, (int)(w.Value * 256));
                foreach (var h in sheet.RowHeights)
                    (output.GetRow(h.Key - 1) ?? output.CreateRow(h.Key - 1)).HeightInPoints = (float)h.Value;
            }
            using (var stream = File.Create(path))
                file.Write(stream);
        }

        // Values, merged cells and column widths; formats are not read back.
        public static Workbook Read(string path)
        {
            IWorkbook file;
            using (var stream = File.OpenRead(path))
                file = WorkbookFactory.Create(stream);
            var book = new Workbook();
            book.Sheets.Clear();
            for (var i = 0; i < file.NumberOfSheets; i++)
            {
                var input = file.GetSheetAt(i);
                var sheet = new Worksheet(input.SheetName);
                book.Sheets.Add(sheet);
                foreach (IRow row in input)
                {
                    foreach (var cell in row.Cells)
                    {
                        var value = GetValue(cell);
                        if (value != null)
                            sheet.GetCell(cell.RowIndex + 1, cell.ColumnIndex + 1, true).Value = value;
                    }
                }
                foreach (var m in input.MergedRegions)
                    sheet.Merges.Add(new Area(m.FirstRow + 1, m.FirstColumn + 1, m.LastRow + 1, m.LastColumn + 1));
            }
            if (book.Sheets.Count == 0)
                book.Sheets.Add(new Worksheet("Sheet1"));
            return book;
        }

        private static void SetValue(ICell cell, object value)
        {
            switch (value)
            {
                case null:
                    break;
                case string s:
                    cell.SetCellValue(s);
                    break;
                case bool b:
                    cell.SetCellValue(b);
                    break;
                case DateTime d:
                    cell.SetCellValue(d);
                    break;
                case byte _: case sbyte _: case short _: case ushort _: case int _: case uint _:
                case long _: case ulong _: case float _: case double _: case decimal _:
                    cell.SetCellValue(Convert.ToDouble(value));
                    break;
                default:
                    cell.SetCellValue(value.ToString());
                    break;
            }
        }

        private static object GetValue(ICell cell)
        {
            // Only the cached result of a formula is read, so a workbook reopened here holds plain
            // values where Excel would keep the formulas.
            var type = cell.CellType == CellType.Formula ? cell.CachedFormulaResultType : cell.CellType;
            switch (type)
            {
                case CellType.String:
                    return cell.StringCellValue;
                case CellType.Boolean:
                    return cell.BooleanCellValue;
                case CellType.Numeric:
                    return DateUtil.IsCellDateFormatted(cell) ? (object)cell.DateCellValue : cell.NumericCellValue;
                default:
                    return null;
            }
        }

        // One style per distinct look, shared by the cells that have it.
        private static ICellStyle Style(IWorkbook file, Dictionary<string, ICellStyle> styles, Cell c)
        {
            var format = c.NumberFormat ?? (c.Value is DateTime ? "dd/mm/yyyy" : null);
            var key = $"{c.Bold}|{c.Size}|{c.HorizontalAlignment}|{format}|{c.Border}";
            if (key == "False|0|||")
                return null;
            if (styles.TryGetValue(key, out var style))
                return style;
            style = file.CreateCellStyle();
            if (c.Bold || c.Size > 0)
            {
                var font = file.CreateFont();
                font.IsBold = c.Bold;
                if (c.Size > 0)
                    font.FontHeightInPoints = c.Size;
                style.SetFont(font);
            }
            if (c.HorizontalAlignment == XlHAlign.xlHAlignCenter)
                style.Alignment = HorizontalAlignment.Center;
            if (format != null)
                style.DataFormat = file.CreateDataFormat().GetFormat(format);
            if (c.Border != null)
                style.BorderTop = style.BorderBottom = style.BorderLeft = style.BorderRight = BorderStyle.Thin;
            return styles[key] = style;
        }
    }
}
