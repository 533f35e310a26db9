// Stand-in for DevExpress WinForms: DevExpress.XtraCharts. ChartControl draws its series with GDI+: bars, lines or
// pies, one point per row of the series' DataSource (ArgumentDataMember, first of ValueDataMembers).
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Globalization;
using System.Linq;
using System.Windows.Forms;

namespace DevExpress.XtraCharts
{
    public enum ViewType { Bar, Line, Pie }
    public enum ScaleType { Auto, Qualitative, Numerical, DateTime }
    public enum PointView { Undefined, Argument, Values, ArgumentAndValues }
    public enum NumericFormat { General, Number, Currency, Percent, Scientific, FixedPoint }
    public enum PieExplodingMode { None, All, MinValue, MaxValue, UseFilters, UsePoints }

    public class NumericOptions
    {
        public NumericFormat Format { get; set; }
        public int Precision { get; set; } = 2;

        internal string FormatValue(double v)
        {
            switch (Format)
            {
                case NumericFormat.Number: return v.ToString("N" + (v == Math.Floor(v) ? 0 : Precision), CultureInfo.CurrentCulture);
                case NumericFormat.Currency: return v.ToString("C" + Precision, CultureInfo.CurrentCulture);
                case NumericFormat.Percent: return v.ToString("P" + Precision, CultureInfo.CurrentCulture);
                case NumericFormat.Scientific: return v.ToString("E" + Precision, CultureInfo.CurrentCulture);
                case NumericFormat.FixedPoint: return v.ToString("F" + Precision, CultureInfo.CurrentCulture);
                default: return v.ToString(CultureInfo.CurrentCulture);
            }
        }
    }

    public class PointOptions
    {
        public PointView PointView { get; set; } = PointView.Values;
        public NumericOptions ValueNumericOptions { get; } = new NumericOptions();
    }

    public class SeriesViewBase { internal virtual ViewType Kind => ViewType.Bar; }
    public class BarSeriesView : SeriesViewBase { }
    public class LineSeriesView : SeriesViewBase { internal override ViewType Kind => ViewType.Line; }

    public class PieSeriesView : SeriesViewBase, ISupportInitialize
    {
        internal override ViewType Kind => ViewType.Pie;
        /// <summary>
        /// RuntimeExploding is stored but never read when drawing. In DevExpress, setting it lets
        /// the user drag pie slices out at run time.
        /// </summary>
        public bool RuntimeExploding { get; set; }
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class SeriesLabelBase
    {
        public bool Visible { get; set; } = true;
    }

    public class PieSeriesLabel : SeriesLabelBase, ISupportInitialize
    {
        /// <summary>
        /// LineVisible is stored only. Pie labels are drawn as percentages inside the slices, with
        /// no connector lines. DevExpress, when it is set, draws lines from the labels to their
        /// slices.
        /// </summary>
        public bool LineVisible { get; set; }
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class ValueDataMemberCollection : CollectionBase
    {
        public string this[int index] => (string)List[index];
        public int Add(string dataMember) => List.Add(dataMember);
        public void AddRange(string[] dataMembers) { foreach (var m in dataMembers) List.Add(m); }
    }

    public class SeriesBase
    {
        private SeriesViewBase view = new BarSeriesView();
        internal event EventHandler Changed;

        public SeriesViewBase View { get => view; set { view = value ?? new BarSeriesView(); OnChanged(); } }
        public SeriesLabelBase Label { get; set; } = new SeriesLabelBase();
        public string ArgumentDataMember { get; set; } = "";
        /// <summary>
        /// Neither ArgumentScaleType nor ValueScaleType is read in this stub. Arguments are always
        /// laid out as evenly spaced text categories in first-seen order, and values sit on a
        /// linear axis. DevExpress instead places numerical and date-time arguments by their value.
        /// </summary>
        public ScaleType ArgumentScaleType { get; set; } = ScaleType.Auto;
        public ScaleType ValueScaleType { get; set; } = ScaleType.Numerical;
        public PointOptions PointOptions { get; } = new PointOptions();
        public ValueDataMemberCollection ValueDataMembers { get; } = new ValueDataMemberCollection();

        public void ChangeView(ViewType viewType)
        {
            View = viewType == ViewType.Pie ? new PieSeriesView() : viewType == ViewType.Line ? (SeriesViewBase)new LineSeriesView() : new BarSeriesView();
            if (viewType == ViewType.Pie && !(Label is PieSeriesLabel)) Label = new PieSeriesLabel();
        }

        protected void OnChanged() => Changed?.Invoke(this, EventArgs.Empty);
    }

    public class Series : SeriesBase, ISupportInitialize
    {
        private object dataSource;

        public Series() { }
        public Series(string name, ViewType viewType) { Name = name; ChangeView(viewType); }

        public string Name { get; set; } = "";

        public object DataSource
        {
            get => dataSource;
            set
            {
                if (dataSource is IBindingList old) old.ListChanged -= List_ListChanged;
                dataSource = value;
                if (GetList() is IBindingList bl) bl.ListChanged += List_ListChanged;
                OnChanged();
            }
        }

        private void List_ListChanged(object sender, ListChangedEventArgs e) => OnChanged();

        private IList GetList() => dataSource is IListSource ls ? ls.GetList() : dataSource as IList;

        /// <summary>(argument text, value) of each row; rows without a numeric value are skipped.</summary>
        internal List<KeyValuePair<string, double>> GetPoints()
        {
            var points = new List<KeyValuePair<string, double>>();
            var list = GetList();
            if (list == null || ValueDataMembers.Count == 0) return points;
            foreach (var row in list)
            {
                var v = Member(row, ValueDataMembers[0]);
                if (v == null || v is DBNull) continue;
                double d;
                try { d = Convert.ToDouble(v, CultureInfo.CurrentCulture); } catch (Exception ex) when (ex is FormatException || ex is InvalidCastException) { continue; }
                points.Add(new KeyValuePair<string, double>(Convert.ToString(Member(row, ArgumentDataMember), CultureInfo.CurrentCulture), d));
            }
            return points;
        }

        private static object Member(object row, string member)
        {
            if (string.IsNullOrEmpty(member)) return null;
            if (row is DataRowView v) return v.Row.Table.Columns.Contains(member) ? v[member] : null;
            return TypeDescriptor.GetProperties(row).Find(member, true)?.GetValue(row);
        }

        public void BeginInit() { }
        public void EndInit() { }
    }

    public class SeriesCollection : CollectionBase
    {
        internal event EventHandler Changed;
        public Series this[int index] => (Series)List[index];
        public int Add(Series series) => List.Add(series);
        public void AddRange(Series[] series) { foreach (var s in series) List.Add(s); }
        protected override void OnInsertComplete(int index, object value) { ((Series)value).Changed += Item_Changed; Item_Changed(this, EventArgs.Empty); }
        protected override void OnRemoveComplete(int index, object value) { ((Series)value).Changed -= Item_Changed; Item_Changed(this, EventArgs.Empty); }
        protected override void OnClear() { foreach (Series s in List) s.Changed -= Item_Changed; }
        protected override void OnClearComplete() => Item_Changed(this, EventArgs.Empty);
        private void Item_Changed(object sender, EventArgs e) => Changed?.Invoke(this, EventArgs.Empty);
    }

    public class ChartControl : Control, ISupportInitialize
    {
        private static readonly Color[] Palette =
        {
            Color.FromArgb(79, 129, 189), Color.FromArgb(192, 80, 77), Color.FromArgb(155, 187, 89), Color.FromArgb(128, 100, 162),
            Color.FromArgb(75, 172, 198), Color.FromArgb(247, 150, 70), Color.FromArgb(44, 77, 117), Color.FromArgb(119, 44, 42),
            Color.FromArgb(95, 117, 48), Color.FromArgb(77, 59, 98), Color.FromArgb(39, 106, 124), Color.FromArgb(182, 87, 8)
        };

        public ChartControl()
        {
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw | ControlStyles.UserPaint, true);
            BackColor = Color.White;
            Series.Changed += (s, e) => Invalidate();
            Size = new Size(300, 200);
        }

        /// <summary>
        /// AppearanceName is stored but never read, so colors always come from the fixed Palette.
        /// In DevExpress, the named appearance changes the chart's colors and styles.
        /// </summary>
        public string AppearanceName { get; set; } = "";
        public SeriesCollection Series { get; } = new SeriesCollection();
        /// <summary>
        /// SeriesTemplate is never drawn or used to make series here. In DevExpress, it is the
        /// pattern for series created automatically when the chart itself is bound to data.
        /// </summary>
        public SeriesBase SeriesTemplate { get; } = new SeriesBase();

        public Series[] SeriesSerializable
        {
            get => Series.Cast<Series>().ToArray();
            set { Series.Clear(); if (value != null) Series.AddRange(value); }
        }

        /// <summary>
        /// BeginInit does nothing, so changes made before EndInit still invalidate the chart as
        /// they happen. DevExpress holds chart updates back until EndInit.
        /// </summary>
        public void BeginInit() { }
        public void EndInit() => Invalidate();

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var g = e.Graphics;
            g.SmoothingMode = SmoothingMode.AntiAlias;
            var data = Series.Cast<Series>().Select(s => new { s, points = s.GetPoints() }).Where(x => x.points.Count > 0).ToList();
            if (data.Count == 0) return;
            var area = Rectangle.Inflate(ClientRectangle, -10, -10);
            if (data[0].s.View.Kind == ViewType.Pie)
            {
                int w = area.Width / data.Count;
                for (int i = 0; i < data.Count; i++)
                    DrawPie(g, new Rectangle(area.X + i * w, area.Y, w, area.Height), data[i].s, data[i].points);
            }
            else DrawXY(g, area, data.Select(x => x.s).ToList(), data.Select(x => x.points).ToList());
        }

        private string PointLabel(SeriesBase s, string argument, double value)
        {
            string v = s.PointOptions.ValueNumericOptions.FormatValue(value);
            switch (s.PointOptions.PointView)
            {
                case PointView.Argument: return argument;
                case PointView.ArgumentAndValues: return argument + ": " + v;
                default: return v;
            }
        }

        private void DrawPie(Graphics g, Rectangle area, Series s, List<KeyValuePair<string, double>> points)
        {
            double total = points.Sum(p => Math.Max(0, p.Value));
            if (total <= 0) return;
            int legendWidth = Math.Min(area.Width / 3, 220);
            int d = Math.Min(area.Width - legendWidth - 40, area.Height - 40);
            if (d < 20) return;
            var pie = new Rectangle(area.X + 20, area.Y + (area.Height - d) / 2, d, d);
            float start = -90f;
            var legendY = area.Y + 10;
            for (int i = 0; i < points.Count; i++)
            {
                float sweep = (float)(Math.Max(0, points[i].Value) / total * 360.0);
                var color = Palette[i % Palette.Length];
                using (var b = new SolidBrush(color)) g.FillPie(b, pie, start, sweep);
                g.DrawPie(Pens.White, pie, start, sweep);
                if (sweep > 12 && s.Label.Visible)
                {
                    double mid = (start + sweep / 2) * Math.PI / 180.0;
                    var pct = (points[i].Value / total).ToString("P0", CultureInfo.CurrentCulture);
                    var sz = g.MeasureString(pct, Font);
                    float cx = pie.X + d / 2f + (float)Math.Cos(mid) * d * 0.33f, cy = pie.Y + d / 2f + (float)Math.Sin(mid) * d * 0.33f;
                    g.DrawString(pct, Font, Brushes.White, cx - sz.Width / 2, cy - sz.Height / 2);
                }
                start += sweep;
                if (legendY + Font.Height < area.Bottom)
                {
                    var lx = pie.Right + 20;
                    using (var b = new SolidBrush(color)) g.FillRectangle(b, lx, legendY + 2, 10, 10);
                    g.DrawString(PointLabel(s, points[i].Key, points[i].Value), Font, Brushes.Black,
                        new RectangleF(lx + 14, legendY, area.Right - lx - 14, Font.Height + 2));
                    legendY += Font.Height + 4;
                }
            }
        }

        private void DrawXY(Graphics g, Rectangle area, List<Series> series, List<List<KeyValuePair<string, double>>> data)
        {
            var args = new List<string>();
            foreach (var pts in data) foreach (var p in pts) if (!args.Contains(p.Key)) args.Add(p.Key);
            double max = Math.Max(0, data.SelectMany(p => p).Max(p => p.Value));
            double min = Math.Min(0, data.SelectMany(p => p).Min(p => p.Value));
            if (max - min <= 0) max = min + 1;
            var fmt = series[0].PointOptions.ValueNumericOptions;
            int axisW = (int)Math.Max(g.MeasureString(fmt.FormatValue(max), Font).Width, g.MeasureString(fmt.FormatValue(min), Font).Width) + 8;
            var plot = new Rectangle(area.X + axisW, area.Y + Font.Height, area.Width - axisW - 10, area.Height - 2 * Font.Height - 10);
            if (plot.Width < 20 || plot.Height < 20 || args.Count == 0) return;
            float Y(double v) => plot.Bottom - (float)((v - min) / (max - min) * plot.Height);
            for (int i = 0; i <= 5; i++)
            {
                double v = min + (max - min) * i / 5;
                float y = Y(v);
                g.DrawLine(Pens.Gainsboro, plot.Left, y, plot.Right, y);
                var t = fmt.FormatValue(v);
                var sz = g.MeasureString(t, Font);
                g.DrawString(t, Font, Brushes.Black, plot.Left - sz.Width - 2, y - sz.Height / 2);
            }
            g.DrawLine(Pens.Gray, plot.Left, plot.Top, plot.Left, plot.Bottom);
            g.DrawLine(Pens.Gray, plot.Left, Y(0), plot.Right, Y(0));
            float slot = plot.Width / (float)args.Count;
            var center = new StringFormat { Alignment = StringAlignment.Center, Trimming = StringTrimming.EllipsisCharacter, FormatFlags = StringFormatFlags.NoWrap };
            for (int a = 0; a < args.Count; a++)
                g.DrawString(args[a], Font, Brushes.Black, new RectangleF(plot.Left + a * slot, plot.Bottom + 3, slot, Font.Height + 2), center);
            int barSeries = series.Count(s => s.View.Kind == ViewType.Bar);
            int barIndex = 0;
            for (int si = 0; si < series.Count; si++)
            {
                var s = series[si];
                var color = Palette[si % Palette.Length];
                var pts = data[si];
                if (s.View.Kind == ViewType.Line)
                {
                    var line = pts.Select(p => new PointF(plot.Left + (args.IndexOf(p.Key) + 0.5f) * slot, Y(p.Value))).ToArray();
                    using (var pen = new Pen(color, 2)) if (line.Length > 1) g.DrawLines(pen, line);
                    using (var b = new SolidBrush(color)) foreach (var p in line) g.FillEllipse(b, p.X - 3, p.Y - 3, 6, 6);
                    continue;
                }
                float bw = slot * 0.7f / Math.Max(1, barSeries);
                foreach (var p in pts)
                {
                    float x = plot.Left + args.IndexOf(p.Key) * slot + slot * 0.15f + barIndex * bw;
                    float y0 = Y(0), y1 = Y(p.Value);
                    var r = new RectangleF(x, Math.Min(y0, y1), Math.Max(1, bw - 1), Math.Abs(y0 - y1));
                    using (var b = new SolidBrush(color)) g.FillRectangle(b, r);
                    if (s.Label.Visible)
                    {
                        var t = PointLabel(s, p.Key, p.Value);
                        if (s.PointOptions.PointView == PointView.ArgumentAndValues) t = fmt.FormatValue(p.Value);
                        var sz = g.MeasureString(t, Font);
                        g.DrawString(t, Font, Brushes.Black, x + bw / 2 - sz.Width / 2, r.Top - sz.Height);
                    }
                }
                barIndex++;
            }
        }
    }
}
