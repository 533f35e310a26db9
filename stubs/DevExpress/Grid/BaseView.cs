// Stand-in for DevExpress WinForms: DevExpress.XtraGrid.Views.Base. A view holds the grid's columns and its rows:
// the rows of the data source, filtered (column filters, auto-filter row, find text), sorted (SortInfo) and grouped.
// A row handle is the index of a data row in that filtered and sorted order; group rows have negative handles.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Globalization;
using System.Linq;
using System.Text;
using System.Windows.Forms;
using DevExpress.Data;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraExport;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Export;
using DevExpress.XtraGrid.Views.Grid;

namespace DevExpress.XtraGrid.Views.Base
{
    public enum ScrollVisibility { Never, Always, Auto }
    public enum ShowButtonModeEnum { Default, ShowAlways, ShowForFocusedRow, ShowForFocusedCell, ShowOnlyInEditor }

    public class CellValueChangedEventArgs : EventArgs
    {
        public CellValueChangedEventArgs(int rowHandle, GridColumn column, object value) { RowHandle = rowHandle; Column = column; Value = value; }
        public int RowHandle { get; }
        public GridColumn Column { get; }
        public object Value { get; }
    }
    public delegate void CellValueChangedEventHandler(object sender, CellValueChangedEventArgs e);

    public class ColumnViewOptionsFind
    {
        /// <summary>Columns the find text searches: "*" (all visible columns) or field names separated by ';'.</summary>
        public string FindFilterColumns { get; set; } = "*";
    }

    public class BaseView : Component, ISupportInitialize
    {
        private GridControl gridControl;
        private int initCount;

        public string Name { get; set; } = "";

        /// <summary>The grid that shows this view (set by the designer, or by GridControl.MainView).</summary>
        public GridControl GridControl
        {
            get => gridControl;
            set { if (gridControl == value) return; gridControl = value; OnGridControlChanged(); }
        }

        protected virtual void OnGridControlChanged() { }

        /// <summary>The list the view shows: a DataView for a DataTable source, else the list itself.</summary>
        public virtual object DataSource => null;

        public event EventHandler Click;
        public event EventHandler DoubleClick;
        public event KeyEventHandler KeyDown;
        public event KeyEventHandler KeyUp;
        public event EventHandler LostFocus;
        public event MouseEventHandler MouseDown;

        internal void RaiseClick(EventArgs e) => Click?.Invoke(this, e);
        internal void RaiseDoubleClick(EventArgs e) => DoubleClick?.Invoke(this, e);
        internal void RaiseKeyDown(KeyEventArgs e) => KeyDown?.Invoke(this, e);
        internal void RaiseKeyUp(KeyEventArgs e) => KeyUp?.Invoke(this, e);
        internal void RaiseLostFocus(EventArgs e) => LostFocus?.Invoke(this, e);
        internal void RaiseMouseDown(MouseEventArgs e) => MouseDown?.Invoke(this, e);

        internal bool IsShown => gridControl != null && gridControl.MainView == this;

        public bool Focus() => IsShown && gridControl.FocusView();

        public BaseExportLink CreateExportLink(IExportProvider provider) => new BaseExportLink(this, provider);

        public bool IsLoading => initCount > 0;
        public void BeginInit() => initCount++;
        public void EndInit() { if (initCount > 0 && --initCount == 0) OnEndInit(); }
        protected virtual void OnEndInit() { }
    }

    /// <summary>One line the grid shows: a data row (Handle >= 0 or the new-item row) or a group row.</summary>
    internal class DisplayRow
    {
        public int Handle;
        public int Level;
        public GroupInfo Group;
        public bool IsGroup => Group != null;
    }

    internal class GroupInfo
    {
        public int Handle;
        public int Level;
        public GridColumn Column;
        public object Value;
        public string Path;
        public int FirstRow, RowCount;
        public List<GroupInfo> Children = new List<GroupInfo>();
    }

    public class ColumnView : BaseView
    {
        private object gridDataSource;
        private IList list;
        private PropertyDescriptorCollection props = new PropertyDescriptorCollection(null);
        private CurrencyManager currencyManager;
        private readonly List<object> rows = new List<object>();
        private readonly List<GroupInfo> groups = new List<GroupInfo>();
        private readonly HashSet<string> expandedGroups = new HashSet<string>();
        private object newRow;
        private int focusedRowHandle = GridControl.InvalidRowHandle;
        private bool dirty, autoColumns, syncingPosition;
        private string findText = "";
        internal readonly Dictionary<GridColumn, string> AutoFilterTexts = new Dictionary<GridColumn, string>();

        public ColumnView()
        {
            Columns = CreateColumnCollection();
            SortInfo = new GridColumnSortInfoCollection(this);
            GroupSummary = new GridGroupSummaryItemCollection(this);
        }

        protected virtual GridColumnCollection CreateColumnCollection() => new GridColumnCollection(this);

        public GridColumnCollection Columns { get; }
        public GridColumnSortInfoCollection SortInfo { get; }
        public ColumnViewOptionsFind OptionsFind { get; } = new ColumnViewOptionsFind();

        internal GridGroupSummaryItemCollection GroupSummary { get; }
        internal virtual int GroupColumnCount => 0;
        internal virtual bool ShowNewItemRow => false;
        internal virtual bool AutoExpandGroups => false;
        internal virtual bool AllowEditing => true;

        public event CellValueChangedEventHandler CellValueChanged;
        public event InitNewRowEventHandler InitNewRow;

        public override object DataSource => list;

        // ---- data source ----

        /// <summary>Binds the view to a data source; <paramref name="context"/> (the grid's BindingContext) keeps the
        /// focused row in step with the controls bound to the same source.</summary>
        internal void SetDataSource(object dataSource, BindingContext context)
        {
            if (list is IBindingList oldBl) oldBl.ListChanged -= List_ListChanged;
            if (currencyManager != null) currencyManager.PositionChanged -= CurrencyManager_PositionChanged;
            gridDataSource = dataSource;
            list = null;
            currencyManager = null;
            newRow = null;
            if (dataSource is DataSet ds) dataSource = ds.Tables.Count > 0 ? ds.Tables[0] : null;
            if (dataSource != null && context != null && (dataSource is IList || dataSource is IListSource))
            {
                try { currencyManager = context[dataSource] as CurrencyManager; list = currencyManager?.List; }
                catch (ArgumentException) { currencyManager = null; }
            }
            if (list == null)
            {
                currencyManager = null;
                list = dataSource is IListSource ls ? ls.GetList() : dataSource as IList;
            }
            props = list is ITypedList tl ? tl.GetItemProperties(null)
                : list != null && list.Count > 0 && list[0] != null ? TypeDescriptor.GetProperties(list[0])
                : new PropertyDescriptorCollection(null);
            if (list is IBindingList bl) bl.ListChanged += List_ListChanged;
            if (currencyManager != null) currencyManager.PositionChanged += CurrencyManager_PositionChanged;
            if (!IsLoading && (Columns.Count == 0 || (autoColumns && !ColumnsMatchSource()))) PopulateColumns();
            dirty = true;
            EnsureRows();
            focusedRowHandle = rows.Count > 0 ? 0 : ShowNewItemRow ? GridControl.NewItemRowHandle : GridControl.InvalidRowHandle;
            if (currencyManager != null && currencyManager.Position >= 0 && currencyManager.Position < list.Count)
            {
                int h = FindHandle(list[currencyManager.Position]);
                if (h >= 0) focusedRowHandle = h;
            }
            NotifyUI(true);
        }

        internal object GridDataSource => gridDataSource;
        internal PropertyDescriptorCollection Properties => props;

        private bool ColumnsMatchSource()
        {
            if (Columns.Count != props.Count) return false;
            for (int i = 0; i < props.Count; i++) if (Columns[i].FieldName != props[i].Name) return false;
            return true;
        }

        private void PopulateColumns()
        {
            autoColumns = false;
            Columns.Clear();
            int i = 0;
            foreach (PropertyDescriptor p in props)
            {
                if (typeof(IList).IsAssignableFrom(p.PropertyType)) continue;
                Columns.Add(new GridColumn { FieldName = p.Name, Caption = p.Name, Name = "col" + p.Name, VisibleIndex = i++ });
            }
            autoColumns = true;
        }

        private void List_ListChanged(object sender, ListChangedEventArgs e)
        {
            if (e.ListChangedType == ListChangedType.ItemChanged) { NotifyUI(false); return; }
            dirty = true;
            NotifyUI(true);
        }

        private void CurrencyManager_PositionChanged(object sender, EventArgs e)
        {
            if (syncingPosition || currencyManager == null) return;
            int pos = currencyManager.Position;
            if (pos < 0 || pos >= list.Count) return;
            int h = FindHandle(list[pos]);
            if (h >= 0 && h != focusedRowHandle) SetFocusedRow(h, false);
        }

        private int FindHandle(object item)
        {
            EnsureRows();
            int i = rows.IndexOf(item);
            if (i < 0 && item is DataRowView v)
                i = rows.FindIndex(r => r is DataRowView rv && rv.Row == v.Row);
            return i;
        }

        /// <summary>Tells the grid showing this view to refresh (all rows, or only the cell values).</summary>
        internal void NotifyUI(bool rowsChanged)
        {
            if (IsShown) GridControl.OnViewChanged(rowsChanged);
        }

        internal void RefreshRows()
        {
            dirty = true;
            NotifyUI(true);
        }

        internal void OnColumnsChanged() { if (!IsLoading) NotifyUI(true); GridControl?.OnColumnsChanged(this); }
        internal void OnColumnChanged(GridColumn column) { if (!IsLoading) GridControl?.OnColumnsChanged(this); }

        internal int NextVisibleIndex()
        {
            int max = -1;
            foreach (GridColumn c in Columns) if (c.VisibleIndex > max) max = c.VisibleIndex;
            return max + 1;
        }

        /// <summary>The visible columns in VisibleIndex order.</summary>
        internal List<GridColumn> VisibleColumns()
        {
            var l = new List<GridColumn>();
            foreach (GridColumn c in Columns) if (c.Visible && c.VisibleIndex >= 0) l.Add(c);
            var order = l.Select((c, i) => new { c, i }).OrderBy(x => x.c.VisibleIndex).ThenBy(x => x.i).Select(x => x.c).ToList();
            return order;
        }

        protected override void OnEndInit()
        {
            if (Columns.Count == 0 && props.Count > 0) PopulateColumns();
            NotifyUI(true);
        }

        /// <summary>Columns made from the data source are dropped when the designer's columns arrive.</summary>
        internal void DropAutoColumns()
        {
            if (!autoColumns) return;
            autoColumns = false;
            Columns.Clear();
        }

        // ---- rows: filter, sort, group ----

        internal void EnsureRows()
        {
            if (!dirty) return;
            dirty = false;
            var focusedRow = focusedRowHandle >= 0 && focusedRowHandle < rows.Count ? rows[focusedRowHandle] : null;
            rows.Clear();
            groups.Clear();
            if (list == null) return;
            foreach (var item in list)
            {
                if (item == newRow || (item is DataRowView v && (v.IsNew || v.Row.RowState == DataRowState.Deleted || v.Row.RowState == DataRowState.Detached))) continue;
                rows.Add(item);
            }
            ApplyFilter();
            ApplySort();
            BuildGroups();
            int kept = focusedRow == null ? -1 : rows.IndexOf(focusedRow);
            if (kept >= 0) focusedRowHandle = kept;
            else if (focusedRowHandle >= rows.Count) focusedRowHandle = rows.Count > 0 ? rows.Count - 1 : ShowNewItemRow ? GridControl.NewItemRowHandle : GridControl.InvalidRowHandle;
            else if (focusedRowHandle == GridControl.InvalidRowHandle && rows.Count > 0) focusedRowHandle = 0;
        }

        internal void SetFindFilter(string text)
        {
            findText = text ?? "";
            RefreshRows();
        }

        internal void SetAutoFilterText(GridColumn column, string text)
        {
            if (string.IsNullOrEmpty(text)) AutoFilterTexts.Remove(column); else AutoFilterTexts[column] = text;
            RefreshRows();
        }

        private static string FieldRef(string field) => "[" + field.Replace("]", "\\]") + "]";

        private static string LikeText(string text)
        {
            var sb = new StringBuilder();
            foreach (char ch in text)
            {
                if (ch == '*' || ch == '%' || ch == '[' || ch == ']') sb.Append('[').Append(ch).Append(']');
                else if (ch == '\'') sb.Append("''");
                else sb.Append(ch);
            }
            return sb.ToString();
        }

        private string ContainsExpr(DataTable table, string field, string text, bool startsWith)
        {
            if (!table.Columns.Contains(field)) return null;
            string f = table.Columns[field].DataType == typeof(string) ? FieldRef(field) : "CONVERT(" + FieldRef(field) + ", 'System.String')";
            return f + " LIKE '" + (startsWith ? "" : "%") + LikeText(text) + "%'";
        }

        private IEnumerable<GridColumn> FindColumns()
        {
            string spec = OptionsFind.FindFilterColumns ?? "*";
            if (spec.Trim() == "*" || spec.Trim().Length == 0) return VisibleColumns();
            var names = spec.Split(';').Select(s => s.Trim()).Where(s => s.Length > 0).ToList();
            var cols = new List<GridColumn>();
            foreach (var n in names) { var c = Columns[n]; cols.Add(c ?? new GridColumn { FieldName = n }); }
            return cols;
        }

        private void ApplyFilter()
        {
            var filters = new List<string>();
            var textFilters = new List<KeyValuePair<string, string>>();
            foreach (GridColumn c in Columns)
                if (!string.IsNullOrEmpty(c.FilterInfo.FilterString)) filters.Add("(" + c.FilterInfo.FilterString + ")");
            var table = (list as DataView)?.Table;
            foreach (var kv in AutoFilterTexts)
            {
                if (table == null) { textFilters.Add(new KeyValuePair<string, string>(kv.Key.FieldName, kv.Value)); continue; }
                var expr = ContainsExpr(table, kv.Key.FieldName, kv.Value, true);
                if (expr != null) filters.Add(expr);
            }
            var words = findText.Split(new[] { ' ' }, StringSplitOptions.RemoveEmptyEntries);
            var findCols = words.Length > 0 ? FindColumns().ToList() : new List<GridColumn>();
            if (table != null)
                foreach (var w in words)
                {
                    var ors = findCols.Select(c => ContainsExpr(table, c.FieldName, w, false)).Where(x => x != null).ToList();
                    if (ors.Count > 0) filters.Add("(" + string.Join(" OR ", ors) + ")");
                }
            // This stub runs column filter strings as DataView row-filter expressions, and only
            // when the source is a DataView. For any other list they are ignored. In the library,
            // column filters use its own criteria language and apply to every kind of source.
            if (table != null && filters.Count > 0)
            {
                HashSet<DataRow> keep = null;
                try
                {
                    var dv = new DataView(table, string.Join(" AND ", filters), "", DataViewRowState.CurrentRows);
                    keep = new HashSet<DataRow>();
                    foreach (DataRowView v in dv) keep.Add(v.Row);
                }
                catch (Exception ex) when (ex is EvaluateException || ex is SyntaxErrorException || ex is InvalidCastException || ex is FormatException) { }
                if (keep != null) rows.RemoveAll(r => !(r is DataRowView v) || !keep.Contains(v.Row));
            }
            if (table == null && (textFilters.Count > 0 || words.Length > 0))
            {
                rows.RemoveAll(r =>
                {
                    foreach (var tf in textFilters)
                        if (!Convert.ToString(GetValue(r, tf.Key)).StartsWith(tf.Value, StringComparison.CurrentCultureIgnoreCase)) return true;
                    foreach (var w in words)
                        if (!findCols.Any(c => Convert.ToString(GetValue(r, c.FieldName)).IndexOf(w, StringComparison.CurrentCultureIgnoreCase) >= 0)) return true;
                    return false;
                });
            }
        }

        internal static int CompareValues(object a, object b)
        {
            bool na = a == null || a is DBNull, nb = b == null || b is DBNull;
            if (na || nb) return na == nb ? 0 : na ? -1 : 1;
            if (a is string sa && b is string sb) return string.Compare(sa, sb, StringComparison.CurrentCulture);
            if (a.GetType() == b.GetType() && a is IComparable ca) return ca.CompareTo(b);
            try { return Convert.ToDecimal(a).CompareTo(Convert.ToDecimal(b)); }
            catch (Exception) { return string.Compare(a.ToString(), b.ToString(), StringComparison.CurrentCulture); }
        }

        private void ApplySort()
        {
            var sorts = SortInfo.ToList();
            if (sorts.Count == 0) return;
            var keyed = rows.Select((r, i) => new { r, i }).ToList();
            keyed.Sort((x, y) =>
            {
                foreach (var s in sorts)
                {
                    int c = CompareValues(GetValue(x.r, s.Column.FieldName), GetValue(y.r, s.Column.FieldName));
                    if (c != 0) return s.SortOrder == ColumnSortOrder.Descending ? -c : c;
                }
                return x.i.CompareTo(y.i);
            });
            rows.Clear();
            rows.AddRange(keyed.Select(k => k.r));
        }

        private void BuildGroups()
        {
            var sorts = SortInfo.ToList();
            int levels = Math.Min(GroupColumnCount, sorts.Count);
            if (levels <= 0) return;
            var open = new GroupInfo[levels];
            for (int i = 0; i < rows.Count; i++)
            {
                for (int l = 0; l < levels; l++)
                {
                    var col = sorts[l].Column;
                    var v = GetValue(rows[i], col.FieldName);
                    if (open[l] != null && CompareValues(open[l].Value, v) == 0) { open[l].RowCount++; continue; }
                    for (int k = l; k < levels; k++)
                    {
                        var value = GetValue(rows[i], sorts[k].Column.FieldName);
                        var g = new GroupInfo
                        {
                            Handle = -(groups.Count + 1), Level = k, Column = sorts[k].Column, Value = value, FirstRow = i, RowCount = 1,
                            Path = (k > 0 ? open[k - 1].Path + "\u0001" : "") + Convert.ToString(value)
                        };
                        groups.Add(g);
                        if (k > 0) open[k - 1].Children.Add(g);
                        open[k] = g;
                    }
                    break;
                }
            }
        }

        internal bool IsGroupExpanded(GroupInfo g) => AutoExpandGroups ? !expandedGroups.Contains(g.Path) : expandedGroups.Contains(g.Path);

        internal void ToggleGroup(GroupInfo g)
        {
            if (!expandedGroups.Remove(g.Path)) expandedGroups.Add(g.Path);
            NotifyUI(true);
        }

        /// <summary>The lines to show: group rows and the data rows of expanded groups (all of them when
        /// <paramref name="expandAll"/>), then the new-item row when shown.</summary>
        internal List<DisplayRow> GetDisplayRows(bool expandAll, bool withNewItemRow)
        {
            EnsureRows();
            var result = new List<DisplayRow>();
            if (groups.Count == 0)
                for (int i = 0; i < rows.Count; i++) result.Add(new DisplayRow { Handle = i });
            else
            {
                void Add(GroupInfo g)
                {
                    result.Add(new DisplayRow { Handle = g.Handle, Level = g.Level, Group = g });
                    if (!expandAll && !IsGroupExpanded(g)) return;
                    if (g.Children.Count > 0) foreach (var c in g.Children) Add(c);
                    else for (int i = g.FirstRow; i < g.FirstRow + g.RowCount; i++) result.Add(new DisplayRow { Handle = i, Level = g.Level + 1 });
                }
                foreach (var g in groups) if (g.Level == 0) Add(g);
            }
            if (withNewItemRow && (ShowNewItemRow || newRow != null)) result.Add(new DisplayRow { Handle = GridControl.NewItemRowHandle });
            return result;
        }

        /// <summary>The text of a group row: "Column: value" and the group summaries.</summary>
        internal string GetGroupRowText(GroupInfo g)
        {
            string value = g.Column.GroupFormat.IsEmpty ? GetDisplayText(g.Column, g.Value) : g.Column.GroupFormat.GetDisplayText(g.Value);
            var sb = new StringBuilder(g.Column.GetCaption() + ": " + value);
            foreach (GridSummaryItem s in GroupSummary)
            {
                var values = Enumerable.Range(g.FirstRow, g.RowCount).Select(i => GetValue(rows[i], s.FieldName));
                string t = s.FormatValue(s.Calculate(values));
                if (t.Length > 0) sb.Append(' ').Append(t);
            }
            return sb.ToString();
        }

        /// <summary>The footer text of a column's summary ("" when it has none).</summary>
        internal string GetFooterText(GridColumn column)
        {
            var s = column.SummaryItem;
            // In this stub a Custom summary gives an empty footer. In the library, the GridView's
            // CustomSummaryCalculate event supplies the value for such a summary.
            if (s.SummaryType == SummaryItemType.None || s.SummaryType == SummaryItemType.Custom) return "";
            EnsureRows();
            string field = s.EffectiveFieldName;
            return s.FormatValue(s.Calculate(rows.Select(r => GetValue(r, field))));
        }

        // ---- values ----

        internal object GetValue(object row, string field)
        {
            if (row == null || string.IsNullOrEmpty(field)) return null;
            if (row is DataRowView v)
            {
                var r = v.Row;
                if (!r.Table.Columns.Contains(field) || r.RowState == DataRowState.Deleted) return null;
                try { return r[field]; } catch (DataException) { return null; }
            }
            var p = props.Find(field, true) ?? TypeDescriptor.GetProperties(row).Find(field, true);
            return p?.GetValue(row);
        }

        private void SetValue(object row, string field, object value)
        {
            if (row is DataRowView v)
            {
                var col = v.Row.Table.Columns[field];
                if (col == null) return;
                v.Row[col] = ConvertTo(value, col.DataType);
                return;
            }
            var p = props.Find(field, true) ?? TypeDescriptor.GetProperties(row).Find(field, true);
            if (p != null && !p.IsReadOnly) p.SetValue(row, ConvertTo(value, p.PropertyType));
        }

        internal static object ConvertTo(object value, Type type)
        {
            if (value == null || value is DBNull) return type.IsValueType && Nullable.GetUnderlyingType(type) == null ? (object)DBNull.Value : null;
            type = Nullable.GetUnderlyingType(type) ?? type;
            if (type.IsInstanceOfType(value) || type == typeof(object)) return value;
            if (value is string s)
            {
                if (s.Trim().Length == 0 && type != typeof(string)) return DBNull.Value;
                if (type == typeof(DateTime)) return DateTime.Parse(s, CultureInfo.CurrentCulture);
                if (type == typeof(bool)) return s == "1" || bool.Parse(s);
            }
            return Convert.ChangeType(value, type, CultureInfo.CurrentCulture);
        }

        internal Type GetColumnType(string field)
        {
            if (list is DataView dv && dv.Table.Columns.Contains(field)) return dv.Table.Columns[field].DataType;
            return props.Find(field, true)?.PropertyType;
        }

        /// <summary>The text a cell shows: the look-up, check or combo editor's text; else DisplayFormat; else the editor's text.</summary>
        internal string GetDisplayText(GridColumn column, object value)
        {
            var edit = column?.ColumnEdit;
            if (edit is RepositoryItemLookUpEditBase || edit is RepositoryItemCheckEdit || edit is RepositoryItemComboBox || edit is RepositoryItemPictureEdit)
                return edit.GetDisplayText(value);
            if (value == null || value is DBNull) return edit is RepositoryItemTextEdit te ? te.NullText : "";
            if (column != null && !column.DisplayFormat.IsEmpty) return column.DisplayFormat.GetDisplayText(value);
            if (edit != null) return edit.GetDisplayText(value);
            if (value is DateTime d) return d.TimeOfDay == TimeSpan.Zero ? d.ToString("d") : d.ToString("g");
            return Convert.ToString(value, CultureInfo.CurrentCulture);
        }

        internal object GetRowObject(int rowHandle)
        {
            if (rowHandle == GridControl.NewItemRowHandle) return newRow;
            EnsureRows();
            return rowHandle >= 0 && rowHandle < rows.Count ? rows[rowHandle] : null;
        }

        public int DataRowCount { get { EnsureRows(); return rows.Count; } }
        internal bool HasNewRow => newRow != null;

        // ---- public API ----

        public int RowCount
        {
            get { EnsureRows(); return rows.Count + (ShowNewItemRow || newRow != null ? 1 : 0); }
        }

        public int FocusedRowHandle
        {
            get { EnsureRows(); return focusedRowHandle; }
            set { EnsureRows(); SetFocusedRow(value, true); }
        }

        internal void SetFocusedRow(int handle, bool moveUI)
        {
            if (newRow != null && handle != GridControl.NewItemRowHandle) CommitNewRow(false);
            EnsureRows();
            if (handle >= rows.Count) handle = rows.Count - 1;
            if (handle < 0 && handle != GridControl.NewItemRowHandle && (handle < -groups.Count || handle == GridControl.InvalidRowHandle))
                handle = rows.Count > 0 ? 0 : GridControl.InvalidRowHandle;
            focusedRowHandle = handle;
            if (currencyManager != null && handle >= 0)
            {
                int pos = list.IndexOf(rows[handle]);
                if (pos >= 0 && pos != currencyManager.Position)
                {
                    syncingPosition = true;
                    try { currencyManager.Position = pos; } finally { syncingPosition = false; }
                }
            }
            if (moveUI && IsShown) GridControl.OnFocusedRowChanged();
        }

        public int TopRowIndex
        {
            get => IsShown ? GridControl.TopRowIndex : 0;
            set { if (IsShown) GridControl.TopRowIndex = value; }
        }

        public DataRow GetDataRow(int rowHandle) => (GetRowObject(rowHandle) as DataRowView)?.Row;

        public object GetRow(int rowHandle) => GetRowObject(rowHandle);

        public object GetRowCellValue(int rowHandle, string fieldName) => GetValue(GetRowObject(rowHandle), fieldName);
        public object GetRowCellValue(int rowHandle, GridColumn column) => column == null ? null : GetRowCellValue(rowHandle, column.FieldName);

        public string GetRowCellDisplayText(int rowHandle, GridColumn column) =>
            column == null ? "" : GetDisplayText(column, GetRowCellValue(rowHandle, column.FieldName));

        public string GetRowCellDisplayText(int rowHandle, string fieldName)
        {
            var c = Columns[fieldName];
            return c != null ? GetRowCellDisplayText(rowHandle, c) : GetDisplayText(null, GetRowCellValue(rowHandle, fieldName));
        }

        public void SetRowCellValue(int rowHandle, string fieldName, object value)
        {
            var row = GetRowObject(rowHandle);
            if (row == null) return;
            SetValue(row, fieldName, value);
            NotifyUI(false);
            var col = Columns[fieldName] ?? new GridColumn { FieldName = fieldName };
            CellValueChanged?.Invoke(this, new CellValueChangedEventArgs(rowHandle, col, value));
        }

        public void SetRowCellValue(int rowHandle, GridColumn column, object value)
        {
            if (column != null) SetRowCellValue(rowHandle, column.FieldName, value);
        }

        /// <summary>The handle of the first row whose field equals value; GridControl.InvalidRowHandle if none.</summary>
        public int LocateByValue(string fieldName, object value)
        {
            EnsureRows();
            for (int i = 0; i < rows.Count; i++)
            {
                var v = GetValue(rows[i], fieldName);
                if (Equals(v, value) || (v != null && value != null && !(v is DBNull) && string.Equals(v.ToString(), value.ToString(), StringComparison.Ordinal)))
                    return i;
            }
            return GridControl.InvalidRowHandle;
        }

        /// <summary>Starts a new row (the new-item row), raises InitNewRow and focuses it.</summary>
        public void AddNewRow()
        {
            if (IsShown) GridControl.CloseEditor(true);
            if (newRow != null) CommitNewRow(false);
            if (!(list is IBindingList bl) || !bl.AllowNew) return;
            object row = bl.AddNew();
            newRow = row;
            dirty = true;
            focusedRowHandle = GridControl.NewItemRowHandle;
            InitNewRow?.Invoke(this, new InitNewRowEventArgs(GridControl.NewItemRowHandle));
            NotifyUI(true);
            if (IsShown) GridControl.OnFocusedRowChanged();
        }

        /// <summary>Ends the edit of the new row: it becomes a data row of the source. False if the source refused it.</summary>
        internal bool CommitNewRow(bool showError)
        {
            var row = newRow;
            if (row == null) return true;
            try
            {
                if (row is IEditableObject eo) eo.EndEdit();
                else if (list is ICancelAddNew can) can.EndNew(list.IndexOf(row));
            }
            catch (Exception ex) when (ex is DataException || ex is ArgumentException || ex is InvalidCastException || ex is FormatException)
            {
                if (showError) MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
                return false;
            }
            newRow = null;
            dirty = true;
            EnsureRows();
            int h = FindHandle(row);
            bool wasFocused = focusedRowHandle == GridControl.NewItemRowHandle;
            if (wasFocused) focusedRowHandle = h >= 0 ? h : rows.Count > 0 ? rows.Count - 1 : GridControl.InvalidRowHandle;
            NotifyUI(true);
            return true;
        }

        internal void CancelNewRow()
        {
            var row = newRow;
            if (row == null) return;
            newRow = null;
            if (row is IEditableObject eo) eo.CancelEdit();
            else if (list is ICancelAddNew can) can.CancelNew(list.IndexOf(row));
            dirty = true;
            if (focusedRowHandle == GridControl.NewItemRowHandle && !ShowNewItemRow)
                focusedRowHandle = DataRowCount > 0 ? rows.Count - 1 : GridControl.InvalidRowHandle;
            NotifyUI(true);
        }

        public void DeleteRow(int rowHandle)
        {
            if (IsShown) GridControl.CloseEditor(false);
            if (rowHandle == GridControl.NewItemRowHandle) { CancelNewRow(); return; }
            var row = GetRowObject(rowHandle);
            if (row == null) return;
            if (row is DataRowView v) v.Delete();
            else if (list != null && !list.IsReadOnly && !list.IsFixedSize) list.Remove(row);
            dirty = true;
            EnsureRows();
            NotifyUI(true);
            if (IsShown) GridControl.OnFocusedRowChanged();
        }

        /// <summary>Posts the cell being edited and ends the edit of the current row (a new row is added to the source).</summary>
        public bool UpdateCurrentRow()
        {
            if (IsShown) GridControl.CloseEditor(true);
            return CommitNewRow(false);
        }

        internal void RaiseCellValueChanged(int rowHandle, GridColumn column, object value) =>
            CellValueChanged?.Invoke(this, new CellValueChangedEventArgs(rowHandle, column, value));

        /// <summary>Sets a cell from an editor: writes the value and raises CellValueChanged.</summary>
        internal void SetCellFromEditor(int rowHandle, GridColumn column, object value)
        {
            var row = GetRowObject(rowHandle);
            if (row == null || column == null) return;
            SetValue(row, column.FieldName, value);
            NotifyUI(false);
            RaiseCellValueChanged(rowHandle, column, GetValue(row, column.FieldName));
        }

        internal bool IsColumnEditable(GridColumn c) =>
            AllowEditing && c.OptionsColumn.AllowEdit && !c.OptionsColumn.ReadOnly && (c.ColumnEdit == null || !c.ColumnEdit.ReadOnly);

        /// <summary>Creates a new row for the user typing in the new-item row.</summary>
        internal void BeginNewRowFromUI()
        {
            if (newRow == null) AddNewRow();
        }
    }
}
