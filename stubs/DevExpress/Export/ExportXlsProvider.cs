// Stand-in for DevExpress WinForms: DevExpress.XtraExport. ExportXlsProvider writes an Excel 97-2003 workbook (.xls)
// with NPOI (HSSF): the column captions, then the rows as the grid shows them (group rows as text), then the footer.
using System;
using System.IO;
using DevExpress.XtraPrinting;
using NPOI.HSSF.UserModel;
using NPOI.SS.UserModel;
using NPOI.SS.Util;

namespace DevExpress.XtraExport
{
    public interface IExportProvider
    {
        string FileName { get; }
    }

    public class ExportXlsProvider : IExportProvider
    {
        public ExportXlsProvider(string fileName) { FileName = fileName; }

        public string FileName { get; }

        internal void Export(PrintTable table)
        {
            var wb = new HSSFWorkbook();
            var sheet = wb.CreateSheet("Sheet1");
            var bold = wb.CreateFont();
            bold.IsBold = true;
            var headerStyle = wb.CreateCellStyle();
            headerStyle.SetFont(bold);
            headerStyle.Alignment = HorizontalAlignment.Center;
            headerStyle.FillForegroundColor = NPOI.HSSF.Util.HSSFColor.Grey25Percent.Index;
            headerStyle.FillPattern = FillPattern.SolidForeground;
            var groupStyle = wb.CreateCellStyle();
            groupStyle.SetFont(bold);
            var numberStyle = wb.CreateCellStyle();
            numberStyle.DataFormat = wb.CreateDataFormat().GetFormat("#,##0.##");
            var dateStyle = wb.CreateCellStyle();
            dateStyle.DataFormat = wb.CreateDataFormat().GetFormat("dd/mm/yyyy");
            var footerStyle = wb.CreateCellStyle();
            footerStyle.SetFont(bold);
            footerStyle.Alignment = HorizontalAlignment.Right;

            int r = 0;
            var header = sheet.CreateRow(r++);
            for (int c = 0; c < table.Columns.Count; c++)
            {
                var cell = header.CreateCell(c);
                cell.SetCellValue(table.Columns[c].Caption);
                cell.CellStyle = headerStyle;
                sheet.SetColumnWidth(c, Math.Min(255 * 256, Math.Max(8, table.Columns[c].Width / 7) * 256));
            }
            foreach (var row in table.Rows)
            {
                var xr = sheet.CreateRow(r);
                if (row.GroupText != null)
                {
                    var cell = xr.CreateCell(0);
                    cell.SetCellValue(new string(' ', row.Level * 2) + row.GroupText);
                    cell.CellStyle = groupStyle;
                    if (table.Columns.Count > 1) sheet.AddMergedRegion(new CellRangeAddress(r, r, 0, table.Columns.Count - 1));
                    r++;
                    continue;
                }
                for (int c = 0; c < table.Columns.Count; c++)
                {
                    var cell = xr.CreateCell(c);
                    var v = row.Values?[c];
                    string text = row.Texts[c] ?? "";
                    if (c == 0 && row.Level > 0 && table.IndentWidth > 0) text = new string(' ', row.Level * 2) + text;
                    if (IsNumber(v) && text.Length > 0 && !(v is bool))
                    {
                        cell.SetCellValue(Convert.ToDouble(v));
                        cell.CellStyle = numberStyle;
                    }
                    else if (v is DateTime d && text.Length > 0 && !text.Contains(":"))
                    {
                        cell.SetCellValue(d);
                        cell.CellStyle = dateStyle;
                    }
                    else if (text.Length > 0) cell.SetCellValue(text);
                }
                r++;
            }
            if (table.Footer != null)
            {
                var xr = sheet.CreateRow(r);
                for (int c = 0; c < table.Footer.Length; c++)
                {
                    if (string.IsNullOrEmpty(table.Footer[c])) continue;
                    var cell = xr.CreateCell(c);
                    cell.SetCellValue(table.Footer[c]);
                    cell.CellStyle = footerStyle;
                }
            }
            using (var fs = new FileStream(FileName, FileMode.Create, FileAccess.Write)) wb.Write(fs);
        }

        private static bool IsNumber(object v) =>
            v is decimal || v is double || v is float || v is int || v is long || v is short || v is byte || v is uint || v is ulong || v is ushort;
    }
}

namespace DevExpress.XtraGrid.Export
{
    using DevExpress.XtraExport;
    using DevExpress.XtraGrid.Views.Base;

    /// <summary>Exports a view's visible columns and rows through an export provider.</summary>
    public class BaseExportLink
    {
        private readonly BaseView view;
        private readonly IExportProvider provider;

        internal BaseExportLink(BaseView view, IExportProvider provider) { this.view = view; this.provider = provider; }

        /// <summary>Writes the file (the argument, a progress display in the original, is not used).</summary>
        public void ExportTo(bool showProgress)
        {
            if (view.IsShown) view.GridControl.CloseEditor(true);
            // Only an ExportXlsProvider writes a file in this stub. Any other provider is ignored
            // and nothing is written, whereas the library's export link exports through whichever
            // provider it was given.
            if (provider is ExportXlsProvider xls) xls.Export(GridControl.CreatePrintTable(view as ColumnView));
        }
    }
}
