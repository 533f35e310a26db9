// Stand-in for DevExpress WinForms: grid columns (DevExpress.XtraGrid.Columns) and the grid's summary items.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using DevExpress.Data;
using DevExpress.Utils;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid.Views.Base;

namespace DevExpress.XtraGrid.Columns
{
    public enum ColumnFilterType { None, Value, Custom, AutoFilter }
    public enum FixedStyle { None, Left, Right }

    /// <summary>A column filter; FilterString is an expression such as "[toncuoi] <> 0".</summary>
    public class ColumnFilterInfo
    {
        public ColumnFilterInfo() : this(ColumnFilterType.None, null, null) { }
        public ColumnFilterInfo(ColumnFilterType type, object value, string filterString)
        {
            Type = type; Value = value; FilterString = filterString ?? "";
        }
        public ColumnFilterType Type { get; }
        public object Value { get; }
        public string FilterString { get; }
    }

    public class OptionsColumn
    {
        public bool AllowEdit { get; set; } = true;
        public bool AllowFocus { get; set; } = true;
        public bool FixedWidth { get; set; }
        public bool ReadOnly { get; set; }
    }

    public class GridColumn
    {
        private bool visible;
        private int visibleIndex = -1, width = 75;
        private string fieldName = "", caption = "";
        private RepositoryItem columnEdit;
        private ColumnFilterInfo filterInfo = new ColumnFilterInfo();

        public GridColumn()
        {
            DisplayFormat.Changed += (s, e) => Changed();
            AppearanceCell.Changed += (s, e) => Changed();
            AppearanceHeader.Changed += (s, e) => Changed();
            SummaryItem = new GridColumnSummaryItem { Column = this };
        }

        /// <summary>The view whose Columns holds this column.</summary>
        public ColumnView View { get; internal set; }

        public string Name { get; set; } = "";
        public string FieldName { get => fieldName; set { fieldName = value ?? ""; Changed(); } }
        public string Caption { get => caption; set { caption = value ?? ""; Changed(); } }
        /// <summary>The header text: Caption, else the field name.</summary>
        public string GetCaption() => caption.Length > 0 ? caption : fieldName;

        public bool Visible
        {
            get => visible;
            set
            {
                if (visible == value) return;
                visible = value;
                if (!value) visibleIndex = -1;
                else if (visibleIndex < 0) visibleIndex = View == null ? 0 : View.NextVisibleIndex();
                Changed();
            }
        }

        public int VisibleIndex
        {
            get => visibleIndex;
            set { visibleIndex = value < 0 ? -1 : value; visible = value >= 0; Changed(); }
        }

        public int Width { get => width; set { width = value; Changed(); } }
        public int MinWidth { get; set; } = 20;
        public RepositoryItem ColumnEdit { get => columnEdit; set { columnEdit = value; Changed(); } }
        public FormatInfo DisplayFormat { get; } = new FormatInfo();
        public FormatInfo GroupFormat { get; } = new FormatInfo();
        public AppearanceObjectEx AppearanceCell { get; } = new AppearanceObjectEx();
        public AppearanceObjectEx AppearanceHeader { get; } = new AppearanceObjectEx();
        public OptionsColumn OptionsColumn { get; } = new OptionsColumn();
        public FixedStyle Fixed { get; set; }
        public StringAlignment ImageAlignment { get; set; }
        public ShowButtonModeEnum ShowButtonMode { get; set; }
        public GridColumnSummaryItem SummaryItem { get; }

        public ColumnFilterInfo FilterInfo
        {
            get => filterInfo;
            set { filterInfo = value ?? new ColumnFilterInfo(); View?.RefreshRows(); }
        }

        public override string ToString() => GetCaption();

        private void Changed() => View?.OnColumnChanged(this);
    }

    public class GridColumnCollection : CollectionBase
    {
        public GridColumnCollection(ColumnView view) { View = view; }

        public ColumnView View { get; }

        public GridColumn this[int index] => (GridColumn)List[index];

        /// <summary>The column with this FieldName (case-insensitive), else with this Name; Nothing if none.</summary>
        public GridColumn this[string fieldName]
        {
            get
            {
                foreach (GridColumn c in List) if (string.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase)) return c;
                foreach (GridColumn c in List) if (string.Equals(c.Name, fieldName, StringComparison.OrdinalIgnoreCase)) return c;
                return null;
            }
        }

        public GridColumn ColumnByFieldName(string fieldName) => this[fieldName];

        public int Add(GridColumn column) => List.Add(column);
        public void AddRange(GridColumn[] columns)
        {
            View.DropAutoColumns();
            foreach (var c in columns) List.Add(c);
        }

        public void Remove(GridColumn column) { if (List.Contains(column)) List.Remove(column); }

        public int IndexOf(GridColumn column) => List.IndexOf(column);

        protected override void OnInsertComplete(int index, object value)
        {
            var c = (GridColumn)value;
            c.View = View;
            if (c.Visible && c.VisibleIndex < 0) c.VisibleIndex = View.NextVisibleIndex();
            View.OnColumnsChanged();
        }

        protected override void OnRemoveComplete(int index, object value)
        {
            ((GridColumn)value).View = null;
            View.OnColumnsChanged();
        }

        protected override void OnClearComplete() => View.OnColumnsChanged();
        protected override void OnClear() { foreach (GridColumn c in List) c.View = null; }
    }

    public class GridColumnSortInfo
    {
        public GridColumnSortInfo(GridColumn column, ColumnSortOrder sortOrder) { Column = column; SortOrder = sortOrder; }
        public GridColumn Column { get; }
        public ColumnSortOrder SortOrder { get; }
    }

    public class GridColumnSortInfoCollection : CollectionBase
    {
        private readonly ColumnView view;
        internal GridColumnSortInfoCollection(ColumnView view) { this.view = view; }

        public GridColumnSortInfo this[int index] => (GridColumnSortInfo)List[index];
        public int Add(GridColumnSortInfo info) => List.Add(info);
        public void AddRange(GridColumnSortInfo[] sortInfos) { foreach (var s in sortInfos) List.Add(s); }

        protected override void OnInsertComplete(int index, object value) => view.RefreshRows();
        protected override void OnRemoveComplete(int index, object value) => view.RefreshRows();
        protected override void OnClearComplete() => view.RefreshRows();

        internal List<GridColumnSortInfo> ToList()
        {
            var l = new List<GridColumnSortInfo>();
            foreach (GridColumnSortInfo s in List) if (s.Column != null && s.SortOrder != ColumnSortOrder.None) l.Add(s);
            return l;
        }
    }
}

namespace DevExpress.XtraGrid
{
    using DevExpress.XtraGrid.Columns;

    /// <summary>A summary: SummaryType over FieldName's values, shown with DisplayFormat ("{0:n0}" or "n0").</summary>
    public class GridSummaryItem
    {
        public GridSummaryItem() { }
        public GridSummaryItem(SummaryItemType summaryType, string fieldName, string displayFormat)
        {
            SummaryType = summaryType; FieldName = fieldName ?? ""; DisplayFormat = displayFormat ?? "";
        }

        public SummaryItemType SummaryType { get; set; } = SummaryItemType.None;
        public string FieldName { get; set; } = "";
        public string DisplayFormat { get; set; } = "";

        /// <summary>The summary of <paramref name="values"/> (DBNull values skipped).</summary>
        internal object Calculate(IEnumerable<object> values)
        {
            int count = 0;
            decimal sum = 0;
            object min = null, max = null;
            bool numeric = true;
            foreach (var v in values)
            {
                if (v == null || v is DBNull) continue;
                count++;
                if (SummaryType == SummaryItemType.Count) continue;
                if (numeric)
                {
                    try { sum += Convert.ToDecimal(v); } catch (Exception) { numeric = false; }
                }
                if (v is IComparable c)
                {
                    if (min == null || Compare(c, min) < 0) min = v;
                    if (max == null || Compare(c, max) > 0) max = v;
                }
            }
            switch (SummaryType)
            {
                case SummaryItemType.Count: return count;
                case SummaryItemType.Sum: return sum;
                case SummaryItemType.Average: return count == 0 ? 0m : sum / count;
                case SummaryItemType.Min: return min;
                case SummaryItemType.Max: return max;
                default: return null;
            }
        }

        private static int Compare(IComparable a, object b)
        {
            try { return a.CompareTo(b); }
            catch (ArgumentException) { return string.Compare(a.ToString(), b.ToString(), StringComparison.CurrentCulture); }
        }

        /// <summary>The text of a calculated value under DisplayFormat.</summary>
        internal string FormatValue(object value)
        {
            // Custom summaries always come out empty in this stub, and Calculate gives null for
            // them. In DevExpress, the view's CustomSummaryCalculate event supplies their value.
            if (SummaryType == SummaryItemType.None || SummaryType == SummaryItemType.Custom) return "";
            string f = DisplayFormat;
            if (string.IsNullOrEmpty(f))
            {
                string v = value is decimal d ? d.ToString("#,##0.##") : Convert.ToString(value);
                return SummaryType == SummaryItemType.Count ? v : SummaryType.ToString().ToUpperInvariant() + "=" + v;
            }
            try { return f.Contains("{") ? string.Format(f, value) : value is IFormattable fm ? fm.ToString(f, null) : Convert.ToString(value); }
            catch (FormatException) { return Convert.ToString(value); }
        }
    }

    /// <summary>The footer summary of a column (shown when OptionsView.ShowFooter is on).</summary>
    public class GridColumnSummaryItem : GridSummaryItem
    {
        internal GridColumn Column { get; set; }

        /// <summary>The field summed: FieldName, else the column's.</summary>
        internal string EffectiveFieldName => string.IsNullOrEmpty(FieldName) ? Column?.FieldName ?? "" : FieldName;
    }

    public class GridGroupSummaryItem : GridSummaryItem
    {
        public GridGroupSummaryItem() { }
        public GridGroupSummaryItem(SummaryItemType summaryType, string fieldName, GridColumn showInGroupColumnFooter, string displayFormat)
            : base(summaryType, fieldName, displayFormat)
        {
            ShowInGroupColumnFooter = showInGroupColumnFooter;
        }
        public GridColumn ShowInGroupColumnFooter { get; set; }
    }

    public class GridGroupSummaryItemCollection : CollectionBase
    {
        private readonly Views.Base.ColumnView view;
        internal GridGroupSummaryItemCollection(Views.Base.ColumnView view) { this.view = view; }

        public GridSummaryItem this[int index] => (GridSummaryItem)List[index];
        public int Add(GridSummaryItem item) => List.Add(item);
        public void AddRange(GridSummaryItem[] items) { foreach (var i in items) List.Add(i); }
        /// <summary>
        /// Only adding an item refreshes the rows here. Removing or clearing group summaries leaves
        /// the shown rows as they were until something else refreshes them. DevExpress updates the
        /// view on any change to its group summary collection.
        /// </summary>
        protected override void OnInsertComplete(int index, object value) => view.RefreshRows();
    }
}
