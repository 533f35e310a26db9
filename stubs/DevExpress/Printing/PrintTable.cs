// Stand-in for DevExpress WinForms: the table a grid or tree list hands to printing and export (its visible columns
// and rows as shown), and the drawing of that table on pages.
using System;
using System.Collections.Generic;
using System.Drawing;

namespace DevExpress.XtraPrinting
{
    internal class PrintColumn
    {
        public string Caption;
        public int Width;
        public StringAlignment Alignment;
    }

    internal class PrintRow
    {
        /// <summary>Cell texts as shown, one per column (null for a group row).</summary>
        public string[] Texts;
        /// <summary>Cell values (for export), one per column.</summary>
        public object[] Values;
        /// <summary>The text of a group row (null for a data row).</summary>
        public string GroupText;
        /// <summary>Indent level (group level, or tree node depth).</summary>
        public int Level;
    }

    internal class PrintTable
    {
        public List<PrintColumn> Columns = new List<PrintColumn>();
        public List<PrintRow> Rows = new List<PrintRow>();
        /// <summary>Footer texts, one per column; null when there is no footer.</summary>
        public string[] Footer;
        public Font Font;
        public Font HeaderFont;
        /// <summary>Indent of the first column per Level (tree lists).</summary>
        public int IndentWidth;
    }

    /// <summary>Something whose content can be printed and exported as a table (GridControl, TreeList).</summary>
    internal interface IPrintTableSource
    {
        PrintTable CreatePrintTable();
    }

    /// <summary>Lays a table out on pages and draws a page, in units of 1/100 inch.</summary>
    internal class TablePageRenderer
    {
        private readonly PrintTable table;
        private readonly List<int> pageStarts = new List<int>();
        private float[] widths;
        private float rowHeight, headerHeight;

        public TablePageRenderer(PrintTable table) { this.table = table; }

        public int PageCount => Math.Max(1, pageStarts.Count);

        private Font Font => table.Font ?? new Font("Tahoma", 8.25f);
        private Font HeaderFont => table.HeaderFont ?? new Font(Font, FontStyle.Bold);

        /// <summary>Splits the rows into pages whose table area is <paramref name="area"/>.</summary>
        public void Paginate(RectangleF area)
        {
            rowHeight = Font.GetHeight(100f) + 6;
            headerHeight = HeaderFont.GetHeight(100f) + 8;
            float total = 0;
            foreach (var c in table.Columns) total += Math.Max(10, c.Width);
            float scale = total > 0 ? area.Width / total : 1f;
            widths = new float[table.Columns.Count];
            for (int i = 0; i < widths.Length; i++) widths[i] = Math.Max(10, table.Columns[i].Width) * scale;
            pageStarts.Clear();
            int perPage = Math.Max(1, (int)((area.Height - headerHeight) / rowHeight));
            int rowsWithFooter = table.Rows.Count + (table.Footer != null ? 1 : 0);
            for (int i = 0; i < Math.Max(1, rowsWithFooter); i += perPage) pageStarts.Add(i);
        }

        public void DrawPage(Graphics g, int page, RectangleF area)
        {
            if (widths == null) Paginate(area);
            float x0 = area.Left, y = area.Top, tableWidth = 0;
            foreach (var w in widths) tableWidth += w;
            var pen = Pens.Gray;
            var fmt = new StringFormat { LineAlignment = StringAlignment.Center, Trimming = StringTrimming.EllipsisCharacter, FormatFlags = StringFormatFlags.NoWrap };

            // column headers
            float x = x0;
            for (int i = 0; i < widths.Length; i++)
            {
                var r = new RectangleF(x, y, widths[i], headerHeight);
                g.FillRectangle(Brushes.Gainsboro, r);
                g.DrawRectangle(pen, r.X, r.Y, r.Width, r.Height);
                fmt.Alignment = StringAlignment.Center;
                g.DrawString(table.Columns[i].Caption, HeaderFont, Brushes.Black, Inset(r), fmt);
                x += widths[i];
            }
            y += headerHeight;

            int start = page < pageStarts.Count ? pageStarts[page] : 0;
            int end = page + 1 < pageStarts.Count ? pageStarts[page + 1] : table.Rows.Count + (table.Footer != null ? 1 : 0);
            for (int ri = start; ri < end; ri++)
            {
                if (ri >= table.Rows.Count)
                {
                    DrawCells(g, table.Footer, x0, y, fmt, pen, Brushes.WhiteSmoke, 0, FontStyle.Bold);
                    y += rowHeight;
                    continue;
                }
                var row = table.Rows[ri];
                if (row.GroupText != null)
                {
                    var r = new RectangleF(x0, y, tableWidth, rowHeight);
                    g.FillRectangle(Brushes.LightSteelBlue, r);
                    g.DrawRectangle(pen, r.X, r.Y, r.Width, r.Height);
                    fmt.Alignment = StringAlignment.Near;
                    var tr = Inset(r);
                    tr.X += row.Level * 15; tr.Width -= row.Level * 15;
                    using (var bold = new Font(Font, FontStyle.Bold)) g.DrawString(row.GroupText, bold, Brushes.Black, tr, fmt);
                }
                else DrawCells(g, row.Texts, x0, y, fmt, pen, null, row.Level * table.IndentWidth, FontStyle.Regular);
                y += rowHeight;
            }
        }

        private void DrawCells(Graphics g, string[] texts, float x, float y, StringFormat fmt, Pen pen, Brush back, int indent, FontStyle style)
        {
            using (var font = style == FontStyle.Regular ? null : new Font(Font, style))
                for (int i = 0; i < widths.Length; i++)
                {
                    var r = new RectangleF(x, y, widths[i], rowHeight);
                    if (back != null) g.FillRectangle(back, r);
                    g.DrawRectangle(pen, r.X, r.Y, r.Width, r.Height);
                    var tr = Inset(r);
                    if (i == 0 && indent > 0) { tr.X += indent; tr.Width -= indent; }
                    fmt.Alignment = table.Columns[i].Alignment;
                    if (texts != null && i < texts.Length && !string.IsNullOrEmpty(texts[i]))
                        g.DrawString(texts[i], font ?? Font, Brushes.Black, tr, fmt);
                    x += widths[i];
                }
        }

        private static RectangleF Inset(RectangleF r) => new RectangleF(r.X + 3, r.Y, Math.Max(1, r.Width - 6), r.Height);
    }
}
