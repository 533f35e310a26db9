// Stand-in for Crystal Reports: what the viewer shows and prints for a report, as lines of plain text
// (the report's name, "parameter: value" lines, then each data table as a header and its rows),
// measured and drawn the same way on the screen and on printed pages.
using System;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Drawing.Printing;
using System.Linq;
using CrystalDecisions.CrystalReports.Engine;

namespace CrystalDecisions.Windows.Forms
{
    internal sealed class ReportPage
    {
        public const int ScreenMargin = 20;
        private const int RowsMeasured = 200;

        private static readonly Font TitleFont = new Font(FontFamily.GenericSansSerif, 14, FontStyle.Bold);
        private static readonly Font BodyFont = new Font(FontFamily.GenericSansSerif, 9);
        private static readonly Font HeaderFont = new Font(FontFamily.GenericSansSerif, 9, FontStyle.Bold);

        private readonly List<Line> _lines = new List<Line>();

        private ReportPage(string title)
        {
            Title = title;
        }

        public string Title { get; }

        /// <summary>
        /// Crystal Reports draws the fields placed in the layout's sections, with their groups,
        /// totals and formulas; here no layout is read, so the page is the report's name, each
        /// parameter's value as text, and every column and row of every data table, with deleted
        /// rows left out.
        /// </summary>
        public static ReportPage From(ReportDocument report)
        {
            var page = new ReportPage(report.ReportName);
            page.Add(LineKind.Title, page.Title);
            var parameters = report.DataDefinition.ParameterFields.Items.ToList();
            if (parameters.Count > 0)
                page.Add(LineKind.Gap, "");
            foreach (var p in parameters)
                page.Add(LineKind.Text, p.Name + ": " + Text(p.Value));
            var tables = report.Database.Tables.Items.Select(t => t.Data).ToList();
            foreach (var table in tables)
            {
                page.Add(LineKind.Gap, "");
                if (tables.Count > 1)
                    page.Add(LineKind.Text, table.TableName);
                var columns = table.Columns.Cast<DataColumn>().ToList();
                var block = new Block { Right = columns.Select(c => IsNumber(c.DataType)).ToArray() };
                block.Header = new Line { Kind = LineKind.Header, Cells = columns.Select(c => c.ColumnName).ToArray(), Block = block };
                page._lines.Add(block.Header);
                foreach (DataRow row in table.Rows)
                {
                    if (row.RowState == DataRowState.Deleted)
                        continue;
                    var line = new Line { Kind = LineKind.Row, Cells = columns.Select(c => Text(row[c])).ToArray(), Block = block };
                    block.Rows.Add(line);
                    page._lines.Add(line);
                }
            }
            return page;
        }

        public Layout Measure(Graphics g) => new Layout(_lines, g);

        // Prints the lines page by page inside the margins (narrowed to the page's width); a page that
        // starts inside a table repeats its header.
        public PrintDocument CreatePrintDocument()
        {
            var document = new PrintDocument { DocumentName = Title };
            Layout layout = null;
            var next = 0;
            document.BeginPrint += (s, e) =>
            {
                layout = null;
                next = 0;
            };
            document.PrintPage += (s, e) =>
            {
                // Drawn in points: Mono's printer Graphics misplaces text in its default 1/100-inch unit.
                e.Graphics.PageUnit = GraphicsUnit.Point;
                if (layout == null)
                    layout = Measure(e.Graphics);
                var m = e.MarginBounds;
                var bounds = new RectangleF(m.X * 0.72f, m.Y * 0.72f, m.Width * 0.72f, m.Height * 0.72f);
                // A report wider than the page is drawn smaller, so that every column is on paper.
                var scale = Math.Min(1f, bounds.Width / layout.Width);
                e.Graphics.ScaleTransform(scale, scale);
                bounds = new RectangleF(bounds.X / scale, bounds.Y / scale, bounds.Width / scale, bounds.Height / scale);
                e.Graphics.SetClip(bounds);
                var y = bounds.Top;
                if (layout.Lines[next].Kind == LineKind.Row)
                    y += layout.Draw(e.Graphics, layout.Lines[next].Block.Header, bounds.Left, y);
                do
                {
                    y += layout.Draw(e.Graphics, layout.Lines[next], bounds.Left, y);
                    next++;
                }
                while (next < layout.Lines.Count && y + layout.HeightOf(layout.Lines[next]) <= bounds.Bottom);
                e.HasMorePages = next < layout.Lines.Count;
            };
            return document;
        }

        private void Add(LineKind kind, string text)
        {
            _lines.Add(new Line { Kind = kind, Text = text });
        }

        private static bool IsNumber(Type type) =>
            type == typeof(byte) || type == typeof(short) || type == typeof(int) || type == typeof(long) ||
            type == typeof(float) || type == typeof(double) || type == typeof(decimal);

        private static string Text(object value)
        {
            switch (value)
            {
                case null:
                case DBNull _:
                    return "";
                case DateTime d:
                    return d.TimeOfDay == TimeSpan.Zero ? d.ToShortDateString() : d.ToString();
                case double _:
                case float _:
                case decimal _:
                    // Numbers get one fixed pattern, with thousands separators and at most two
                    // decimals, where Crystal Reports would use each field's format from the
                    // layout; a DateTime at midnight shows only its date.
                    return string.Format("{0:#,##0.##}", value);
                default:
                    return Convert.ToString(value);
            }
        }

        internal enum LineKind
        {
            Title,
            Text,
            Gap,
            Header,
            Row,
        }

        internal sealed class Line
        {
            public LineKind Kind;
            public string Text;
            public string[] Cells;
            public Block Block;
        }

        // One data table: its header line, rows, and which columns are numbers (aligned right).
        internal sealed class Block
        {
            public Line Header;
            public readonly List<Line> Rows = new List<Line>();
            public bool[] Right;
        }

        // The lines measured on one Graphics (screen or printer): heights and column widths.
        internal sealed class Layout
        {
            private readonly Dictionary<Block, float[]> _widths = new Dictionary<Block, float[]>();
            private readonly float _lineHeight;
            private readonly float _titleHeight;
            private readonly float _padding;

            public Layout(List<Line> lines, Graphics g)
            {
                Lines = lines;
                _lineHeight = BodyFont.GetHeight(g) * 1.3f;
                _titleHeight = TitleFont.GetHeight(g) * 1.4f;
                _padding = g.MeasureString("00", BodyFont).Width;
                var widest = g.MeasureString(new string('0', 40), BodyFont).Width;
                foreach (var line in lines)
                {
                    if (line.Kind == LineKind.Header)
                    {
                        var block = line.Block;
                        var widths = line.Cells.Select(c => g.MeasureString(c, HeaderFont).Width).ToArray();
                        // Column widths come from the header and the first 200 rows only, each
                        // capped at the width of forty zeros plus padding, where Crystal Reports
                        // takes field widths from the layout; a longer cell here is cut with an
                        // ellipsis when drawn.
                        foreach (var row in block.Rows.Take(RowsMeasured))
                            for (var i = 0; i < widths.Length; i++)
                                widths[i] = Math.Max(widths[i], g.MeasureString(row.Cells[i], BodyFont).Width);
                        _widths[block] = widths.Select(w => Math.Min(w, widest) + _padding).ToArray();
                        Width = Math.Max(Width, _widths[block].Sum());
                    }
                    else if (line.Kind != LineKind.Row)
                        Width = Math.Max(Width, g.MeasureString(line.Text, line.Kind == LineKind.Title ? TitleFont : BodyFont).Width);
                    Height += HeightOf(line);
                }
            }

            public List<Line> Lines { get; }

            public float Width { get; }

            public float Height { get; }

            public float HeightOf(Line line)
            {
                switch (line.Kind)
                {
                    case LineKind.Title:
                        return _titleHeight;
                    case LineKind.Gap:
                        return _lineHeight / 2;
                    default:
                        return _lineHeight;
                }
            }

            // Draws one line with its left edge at x and top at y; returns its height.
            public float Draw(Graphics g, Line line, float x, float y)
            {
                var height = HeightOf(line);
                if (line.Kind == LineKind.Title || line.Kind == LineKind.Text)
                {
                    g.DrawString(line.Text, line.Kind == LineKind.Title ? TitleFont : BodyFont, Brushes.Black, x, y);
                    return height;
                }
                if (line.Kind == LineKind.Gap)
                    return height;
                var widths = _widths[line.Block];
                var font = line.Kind == LineKind.Header ? HeaderFont : BodyFont;
                using (var format = new StringFormat(StringFormatFlags.NoWrap) { Trimming = StringTrimming.EllipsisCharacter, LineAlignment = StringAlignment.Center })
                {
                    var left = x;
                    for (var i = 0; i < widths.Length; i++)
                    {
                        format.Alignment = line.Block.Right[i] ? StringAlignment.Far : StringAlignment.Near;
                        g.DrawString(line.Cells[i], font, Brushes.Black, new RectangleF(left, y, widths[i] - _padding / 2, height), format);
                        left += widths[i];
                    }
                    if (line.Kind == LineKind.Header)
                        g.DrawLine(Pens.Black, x, y + height - 1, left, y + height - 1);
                }
                return height;
            }
        }
    }
}
