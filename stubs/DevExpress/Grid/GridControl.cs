// Stand-in for DevExpress WinForms: GridControl. It shows its MainView in a DataGridView (virtual mode): the view's
// visible columns and its rows (group rows, data rows, the new-item row), an auto-filter row above and a footer below
// when the view asks for them. Cells are edited with the column's repository item editor laid over the cell.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Data;
using DevExpress.Utils;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.XtraGrid.Views.Grid.ViewInfo;
using DevExpress.XtraPrinting;

namespace DevExpress.XtraGrid
{
    public class ViewRepositoryCollection : CollectionBase
    {
        private readonly GridControl grid;
        internal ViewRepositoryCollection(GridControl grid) { this.grid = grid; }
        public BaseView this[int index] => (BaseView)List[index];
        public int Add(BaseView view) => List.Add(view);
        public void AddRange(BaseView[] views) { foreach (var v in views) List.Add(v); }
        protected override void OnInsertComplete(int index, object value) { if (((BaseView)value).GridControl == null) ((BaseView)value).GridControl = grid; }
    }

    public class GridControl : Control, ISupportInitialize, IPrintTableSource
    {
        public const int InvalidRowHandle = -2147483648;
        public const int NewItemRowHandle = -2147483647;
        public const int AutoFilterRowHandle = -2147483646;

        private readonly InnerGrid grid;
        private readonly Panel filterPanel;
        private readonly FooterPanel footer;
        private BaseView mainView;
        private object dataSource;
        private int initCount, updateCount;
        private bool uiScheduled, pendingColumns, pendingRows, pendingFocus, syncingFocus;
        private List<DisplayRow> displayRows = new List<DisplayRow>();
        private List<GridColumn> shownColumns = new List<GridColumn>();
        private readonly Dictionary<int, int> rowIndexByHandle = new Dictionary<int, int>();
        private readonly Dictionary<RepositoryItem, BaseEdit> editors = new Dictionary<RepositoryItem, BaseEdit>();
        private readonly Dictionary<GridColumn, RepositoryItem> defaultItems = new Dictionary<GridColumn, RepositoryItem>();
        private readonly Dictionary<int, AppearanceObject> rowAppearances = new Dictionary<int, AppearanceObject>();
        private BaseEdit activeEditor;
        private int editHandle;
        private GridColumn editColumn;
        private bool closingEditor;

        public GridControl()
        {
            ViewCollection = new ViewRepositoryCollection(this);
            grid = new InnerGrid(this) { Dock = DockStyle.Fill };
            filterPanel = new Panel { Dock = DockStyle.Top, Height = 22, Visible = false, BackColor = Color.FromArgb(240, 244, 250) };
            footer = new FooterPanel(this) { Dock = DockStyle.Bottom, Height = 22, Visible = false };
            // Only the rows, an auto-filter strip and a footer are built. There is no group panel
            // above the rows, which a DevExpress GridView shows by default, so columns can't be
            // grouped by dragging their headers there.
            Controls.Add(grid);
            Controls.Add(filterPanel);
            Controls.Add(footer);
            grid.BringToFront();
            Size = new Size(400, 200);
            HookGrid();
        }

        // ---- public API ----

        public object DataSource
        {
            get => dataSource;
            set
            {
                CloseEditor(false);
                dataSource = value;
                (EnsureMainView() as ColumnView)?.SetDataSource(value, FindBindingContext());
                RequestUI(true, true, true);
            }
        }

        public BaseView MainView
        {
            get => mainView;
            set
            {
                if (mainView == value) return;
                CloseEditor(false);
                mainView = value;
                if (value != null)
                {
                    value.GridControl = this;
                    if (!((IList)ViewCollection).Contains(value)) ViewCollection.Add(value);
                    if (dataSource != null) (value as ColumnView)?.SetDataSource(dataSource, FindBindingContext());
                }
                RequestUI(true, true, true);
            }
        }

        public BaseView DefaultView => EnsureMainView();

        /// <summary>False for a grid whose cells are never edited (a look-up's drop-down).</summary>
        internal bool AllowCellEditing { get; set; } = true;
        public ViewRepositoryCollection ViewCollection { get; }
        public RepositoryItemCollection RepositoryItems { get; } = new RepositoryItemCollection();

        public void BeginUpdate() => updateCount++;
        public void EndUpdate() { if (updateCount > 0 && --updateCount == 0) RequestUI(true, true, true); }

        public void BeginInit() => initCount++;
        public void EndInit() { if (initCount > 0 && --initCount == 0) RequestUI(true, true, true); }

        private BaseView EnsureMainView()
        {
            if (mainView == null) MainView = new GridView();
            return mainView;
        }

        private ColumnView View => mainView as ColumnView;
        private GridView GView => mainView as GridView;

        private BindingContext FindBindingContext() => Parent != null ? BindingContext : null;

        protected override void OnBindingContextChanged(EventArgs e)
        {
            base.OnBindingContextChanged(e);
            if (dataSource != null && View != null && Parent != null) View.SetDataSource(dataSource, BindingContext);
        }

        protected override void OnHandleCreated(EventArgs e)
        {
            base.OnHandleCreated(e);
            RequestUI(true, true, true);
        }

        protected override void OnFontChanged(EventArgs e) { base.OnFontChanged(e); RequestUI(true, false, false); }

        protected override void OnGotFocus(EventArgs e)
        {
            base.OnGotFocus(e);
            if (!grid.Focused && activeEditor == null) grid.Focus();
        }

        // ---- called by the views ----

        internal void OnViewChanged(bool rowsChanged)
        {
            if (rowsChanged) RequestUI(false, true, true);
            else { grid.Invalidate(); footer.Invalidate(); }
        }

        internal void OnColumnsChanged(ColumnView view)
        {
            if (view == mainView) RequestUI(true, true, false);
        }

        internal void OnFocusedRowChanged() => RequestUI(false, false, true);

        internal bool FocusView() { FlushUI(); return grid.Focus(); }

        internal int TopRowIndex
        {
            get { FlushUI(); return Math.Max(0, grid.FirstDisplayedScrollingRowIndex); }
            set { FlushUI(); if (value >= 0 && value < grid.RowCount) grid.FirstDisplayedScrollingRowIndex = value; }
        }

        // ---- refreshing the DataGridView ----

        private void RequestUI(bool columns, bool rows, bool focus)
        {
            pendingColumns |= columns; pendingRows |= rows; pendingFocus |= focus;
            if (uiScheduled || initCount > 0 || updateCount > 0 || !IsHandleCreated) return;
            uiScheduled = true;
            BeginInvoke((Action)FlushUI);
        }

        /// <summary>Applies pending changes of the view to the DataGridView now.</summary>
        internal void FlushUI()
        {
            uiScheduled = false;
            if (initCount > 0 || updateCount > 0 || IsDisposed) return;
            if (pendingColumns) { pendingColumns = false; RebuildColumns(); pendingRows = true; }
            if (pendingRows) { pendingRows = false; RebuildRows(); pendingFocus = true; }
            if (pendingFocus) { pendingFocus = false; SyncFocusToGrid(); }
            grid.Invalidate();
            footer.Invalidate();
        }

        private bool IsCheckColumn(GridColumn c)
        {
            if (c.ColumnEdit != null) return c.ColumnEdit is RepositoryItemCheckEdit;
            var t = View?.GetColumnType(c.FieldName);
            return t == typeof(bool) || t == typeof(bool?);
        }

        private static bool IsNumeric(Type t)
        {
            t = t == null ? null : Nullable.GetUnderlyingType(t) ?? t;
            return t == typeof(decimal) || t == typeof(double) || t == typeof(float) || t == typeof(int) || t == typeof(long)
                || t == typeof(short) || t == typeof(byte) || t == typeof(uint) || t == typeof(ulong) || t == typeof(ushort);
        }

        private DataGridViewContentAlignment CellAlignment(GridColumn c)
        {
            var a = c.AppearanceCell.HAlignment;
            if (a == HorzAlignment.Default && c.ColumnEdit != null) a = c.ColumnEdit.Appearance.HAlignment;
            if (a == HorzAlignment.Default) a = IsNumeric(View?.GetColumnType(c.FieldName)) ? HorzAlignment.Far : HorzAlignment.Near;
            return a == HorzAlignment.Center ? DataGridViewContentAlignment.MiddleCenter
                : a == HorzAlignment.Far ? DataGridViewContentAlignment.MiddleRight : DataGridViewContentAlignment.MiddleLeft;
        }

        private void RebuildColumns()
        {
            var view = View;
            grid.SuspendLayout();
            grid.RowCount = 0;
            grid.Columns.Clear();
            shownColumns = view?.VisibleColumns() ?? new List<GridColumn>();
            var gv = GView;
            bool autoWidth = gv == null || gv.OptionsView.ColumnAutoWidth;
            grid.DefaultCellStyle.Font = gv != null && gv.Appearance.Row.HasFont ? gv.Appearance.Row.Font : Font;
            if (gv != null && gv.Appearance.Row.HasBackColor) grid.DefaultCellStyle.BackColor = gv.Appearance.Row.BackColor;
            if (gv != null && gv.Appearance.Row.HasForeColor) grid.DefaultCellStyle.ForeColor = gv.Appearance.Row.ForeColor;
            grid.ColumnHeadersDefaultCellStyle.Font = gv != null && gv.Appearance.HeaderPanel.HasFont ? gv.Appearance.HeaderPanel.Font : Font;
            grid.RowTemplate.Height = Math.Max(20, grid.DefaultCellStyle.Font.Height + 6);
            grid.ColumnHeadersHeight = Math.Max(22, grid.ColumnHeadersDefaultCellStyle.Font.Height + 8);
            filterPanel.Height = grid.RowTemplate.Height + 2;
            grid.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter;
            var sorts = view?.SortInfo.ToList() ?? new List<GridColumnSortInfo>();
            foreach (var c in shownColumns)
            {
                DataGridViewColumn dc = IsCheckColumn(c) ? (DataGridViewColumn)new DataGridViewCheckBoxColumn() : new DataGridViewTextBoxColumn();
                dc.HeaderText = c.GetCaption();
                dc.Name = string.IsNullOrEmpty(c.Name) ? c.FieldName : c.Name;
                dc.Tag = c;
                dc.SortMode = DataGridViewColumnSortMode.Programmatic;
                dc.MinimumWidth = Math.Max(5, c.MinWidth);
                dc.Width = Math.Max(dc.MinimumWidth, c.Width);
                if (autoWidth && !c.OptionsColumn.FixedWidth) { dc.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill; dc.FillWeight = Math.Max(1, c.Width); }
                dc.DefaultCellStyle.Alignment = CellAlignment(c);
                if (c.AppearanceCell.HasFont) dc.DefaultCellStyle.Font = c.AppearanceCell.Font;
                if (c.AppearanceCell.HasBackColor) dc.DefaultCellStyle.BackColor = c.AppearanceCell.BackColor;
                if (c.AppearanceCell.HasForeColor) dc.DefaultCellStyle.ForeColor = c.AppearanceCell.ForeColor;
                if (c.AppearanceHeader.HasFont) dc.HeaderCell.Style.Font = c.AppearanceHeader.Font;
                if (c.AppearanceHeader.HasForeColor) dc.HeaderCell.Style.ForeColor = c.AppearanceHeader.ForeColor;
                if (c.AppearanceHeader.HAlignment != HorzAlignment.Default)
                    dc.HeaderCell.Style.Alignment = c.AppearanceHeader.HAlignment == HorzAlignment.Near ? DataGridViewContentAlignment.MiddleLeft
                        : c.AppearanceHeader.HAlignment == HorzAlignment.Far ? DataGridViewContentAlignment.MiddleRight : DataGridViewContentAlignment.MiddleCenter;
                if (c.Fixed == FixedStyle.Left) dc.Frozen = true;
                grid.Columns.Add(dc);
                var s = sorts.FirstOrDefault(x => x.Column == c);
                if (s != null) dc.HeaderCell.SortGlyphDirection = s.SortOrder == ColumnSortOrder.Descending ? SortOrder.Descending : SortOrder.Ascending;
            }
            grid.ScrollBars = gv != null && gv.HorzScrollVisibility == ScrollVisibility.Never ? ScrollBars.Vertical : ScrollBars.Both;
            grid.MultiSelect = gv != null && gv.OptionsSelection.MultiSelect;
            grid.ResumeLayout();
            RebuildFilterRow();
        }

        private void RebuildRows()
        {
            var view = View;
            displayRows = view == null ? new List<DisplayRow>() : view.GetDisplayRows(false, true);
            rowIndexByHandle.Clear();
            for (int i = 0; i < displayRows.Count; i++) rowIndexByHandle[displayRows[i].Handle] = i;
            if (grid.Columns.Count == 0) return;
            syncingFocus = true;
            try
            {
                if (grid.RowCount != displayRows.Count) grid.RowCount = displayRows.Count;
            }
            finally { syncingFocus = false; }
            var gv = GView;
            filterPanel.Visible = gv != null && gv.OptionsView.ShowAutoFilterRow;
            footer.Visible = gv != null && gv.OptionsView.ShowFooter;
            LayoutFilterRow();
        }

        private void SyncFocusToGrid()
        {
            var view = View;
            if (view == null || grid.Columns.Count == 0) return;
            if (!rowIndexByHandle.TryGetValue(view.FocusedRowHandle, out int index)) return;
            int col = grid.CurrentCell != null ? grid.CurrentCell.ColumnIndex : FirstFocusableColumn();
            if (col < 0 || col >= grid.Columns.Count) col = 0;
            if (grid.CurrentCell != null && grid.CurrentCell.RowIndex == index) return;
            syncingFocus = true;
            try { grid.CurrentCell = grid[col, index]; }
            catch (InvalidOperationException) { }
            finally { syncingFocus = false; }
        }

        private int FirstFocusableColumn()
        {
            for (int i = 0; i < shownColumns.Count; i++) if (shownColumns[i].OptionsColumn.AllowFocus) return i;
            return 0;
        }

        internal DisplayRow RowAt(int index) => index >= 0 && index < displayRows.Count ? displayRows[index] : null;
        internal GridColumn ColumnAt(int index) => index >= 0 && index < grid.Columns.Count ? grid.Columns[index].Tag as GridColumn : null;

        // ---- auto-filter row and footer ----

        private void RebuildFilterRow()
        {
            filterPanel.SuspendLayout();
            foreach (Control c in filterPanel.Controls.Cast<Control>().ToList()) c.Dispose();
            filterPanel.Controls.Clear();
            var view = View;
            if (view != null)
                foreach (var c in shownColumns)
                {
                    // Check columns get a hidden placeholder rather than a filter editor, so they
                    // can't be filtered from this strip, and every other column gets a plain
                    // TextBox. DevExpress puts the column's own kind of editor in the auto-filter
                    // row, including a check editor for boolean columns.
                    if (IsCheckColumn(c)) { filterPanel.Controls.Add(new Control { Tag = c, Visible = false }); continue; }
                    var tb = new TextBox { Tag = c, BorderStyle = BorderStyle.FixedSingle, Font = grid.DefaultCellStyle.Font ?? Font };
                    view.AutoFilterTexts.TryGetValue(c, out string t);
                    tb.Text = t ?? "";
                    tb.TextChanged += (s, e) => View?.SetAutoFilterText((GridColumn)((Control)s).Tag, ((Control)s).Text);
                    filterPanel.Controls.Add(tb);
                }
            filterPanel.ResumeLayout();
            LayoutFilterRow();
        }

        /// <summary>The left edge and width of each shown column in the control's coordinates.</summary>
        internal List<KeyValuePair<int, int>> ColumnSpans()
        {
            var spans = new List<KeyValuePair<int, int>>();
            int x = (grid.RowHeadersVisible ? grid.RowHeadersWidth : 0) - grid.HorizontalScrollingOffset;
            foreach (DataGridViewColumn c in grid.Columns)
            {
                spans.Add(new KeyValuePair<int, int>(x, c.Width));
                x += c.Width;
            }
            return spans;
        }

        internal void LayoutFilterRow()
        {
            if (!filterPanel.Visible) return;
            var spans = ColumnSpans();
            for (int i = 0; i < filterPanel.Controls.Count && i < spans.Count; i++)
            {
                var c = filterPanel.Controls[i];
                c.Bounds = new Rectangle(spans[i].Key, 1, Math.Max(1, spans[i].Value - 1), filterPanel.Height - 2);
            }
            footer.Invalidate();
        }

        internal string FooterText(int columnIndex)
        {
            var c = ColumnAt(columnIndex);
            return c == null || View == null ? "" : View.GetFooterText(c);
        }

        private class FooterPanel : Panel
        {
            private readonly GridControl owner;
            public FooterPanel(GridControl owner) { this.owner = owner; DoubleBuffered = true; BackColor = Color.FromArgb(235, 235, 235); }

            protected override void OnPaint(PaintEventArgs e)
            {
                base.OnPaint(e);
                var spans = owner.ColumnSpans();
                var fmt = new StringFormat { Alignment = StringAlignment.Far, LineAlignment = StringAlignment.Center, Trimming = StringTrimming.EllipsisCharacter, FormatFlags = StringFormatFlags.NoWrap };
                for (int i = 0; i < spans.Count; i++)
                {
                    string t = owner.FooterText(i);
                    if (t.Length == 0) continue;
                    var r = new Rectangle(spans[i].Key + 1, 2, spans[i].Value - 4, Height - 4);
                    e.Graphics.DrawRectangle(Pens.Silver, r);
                    e.Graphics.DrawString(t, owner.grid.DefaultCellStyle.Font ?? Font, Brushes.Black, new RectangleF(r.X, r.Y, r.Width - 2, r.Height), fmt);
                }
            }
        }

        // ---- DataGridView events ----

        private void HookGrid()
        {
            grid.CellValueNeeded += Grid_CellValueNeeded;
            grid.CellFormatting += Grid_CellFormatting;
            grid.CellPainting += Grid_CellPainting;
            grid.RowPostPaint += Grid_RowPostPaint;
            grid.CurrentCellChanged += Grid_CurrentCellChanged;
            grid.CellMouseClick += Grid_CellMouseClick;
            grid.ColumnHeaderMouseClick += Grid_ColumnHeaderMouseClick;
            grid.ColumnWidthChanged += (s, e) =>
            {
                if (e.Column.Tag is GridColumn c && e.Column.AutoSizeMode != DataGridViewAutoSizeColumnMode.Fill) c.Width = e.Column.Width;
                LayoutFilterRow();
            };
            grid.Scroll += (s, e) => { CloseEditor(true); LayoutFilterRow(); };
            grid.Resize += (s, e) => LayoutFilterRow();
            grid.Click += (s, e) => { mainView?.RaiseClick(e); OnClick(e); };
            grid.DoubleClick += (s, e) => { mainView?.RaiseDoubleClick(e); OnDoubleClick(e); };
            grid.KeyDown += Grid_KeyDown;
            grid.KeyUp += (s, e) => { mainView?.RaiseKeyUp(e); OnKeyUp(e); };
            grid.KeyPress += Grid_KeyPress;
            grid.MouseDown += (s, e) =>
            {
                var p = PointToClient(grid.PointToScreen(e.Location));
                var args = new DXMouseEventArgs(e.Button, e.Clicks, p.X, p.Y, e.Delta);
                mainView?.RaiseMouseDown(args);
                OnMouseDown(args);
            };
            grid.MouseUp += (s, e) =>
            {
                var p = PointToClient(grid.PointToScreen(e.Location));
                OnMouseUp(new MouseEventArgs(e.Button, e.Clicks, p.X, p.Y, e.Delta));
                if (e.Button == MouseButtons.Right && GView != null)
                    GView.RaisePopupMenuShowing(new PopupMenuShowingEventArgs(p, CalcHitInfo(p)));
            };
            grid.LostFocus += (s, e) => { if (!ContainsFocus) mainView?.RaiseLostFocus(e); };
            grid.GotFocus += (s, e) => OnGotFocus(e);
        }

        private void Grid_CellValueNeeded(object sender, DataGridViewCellValueEventArgs e)
        {
            var row = RowAt(e.RowIndex);
            var col = ColumnAt(e.ColumnIndex);
            var view = View;
            if (row == null || col == null || view == null || row.IsGroup) { e.Value = grid.Columns[e.ColumnIndex] is DataGridViewCheckBoxColumn ? (object)false : ""; return; }
            var value = view.GetRowCellValue(row.Handle, col.FieldName);
            if (grid.Columns[e.ColumnIndex] is DataGridViewCheckBoxColumn)
            {
                bool b = false;
                try { b = value != null && !(value is DBNull) && Convert.ToBoolean(value); } catch (FormatException) { } catch (InvalidCastException) { }
                e.Value = b;
            }
            else e.Value = view.GetDisplayText(col, value);
        }

        private AppearanceObject RowAppearance(int rowIndex, DisplayRow row)
        {
            if (rowAppearances.TryGetValue(rowIndex, out var a)) return a;
            a = new AppearanceObject();
            var gv = GView;
            if (gv != null && gv.HasRowStyle && !row.IsGroup) gv.RaiseRowStyle(new RowStyleEventArgs(row.Handle, a));
            rowAppearances[rowIndex] = a;
            return a;
        }

        private void Grid_CellFormatting(object sender, DataGridViewCellFormattingEventArgs e)
        {
            var row = RowAt(e.RowIndex);
            var col = ColumnAt(e.ColumnIndex);
            var gv = GView;
            if (row == null || col == null || gv == null || row.IsGroup) return;
            AppearanceObject a;
            try
            {
                a = RowAppearance(e.RowIndex, row);
                if (gv.HasRowCellStyle)
                {
                    var cellA = new AppearanceObject();
                    cellA.Combine(a);
                    gv.RaiseRowCellStyle(new RowCellStyleEventArgs(row.Handle, col, cellA));
                    a = cellA;
                }
            }
            catch (Exception ex) when (ex is InvalidCastException || ex is NullReferenceException || ex is ArgumentException || ex is FormatException || ex is OverflowException)
            {
                return;
            }
            if (a.HasBackColor) e.CellStyle.BackColor = a.BackColor;
            if (a.HasForeColor) { e.CellStyle.ForeColor = a.ForeColor; e.CellStyle.SelectionForeColor = a.ForeColor; }
            if (a.HasFont) e.CellStyle.Font = a.Font;
        }

        private void Grid_CellPainting(object sender, DataGridViewCellPaintingEventArgs e)
        {
            var row = RowAt(e.RowIndex);
            if (row == null || !row.IsGroup) return;
            using (var b = new SolidBrush(Color.FromArgb(225, 232, 245))) e.Graphics.FillRectangle(b, e.CellBounds);
            e.Graphics.DrawLine(Pens.Silver, e.CellBounds.Left, e.CellBounds.Bottom - 1, e.CellBounds.Right, e.CellBounds.Bottom - 1);
            e.Handled = true;
        }

        private void Grid_RowPostPaint(object sender, DataGridViewRowPostPaintEventArgs e)
        {
            var row = RowAt(e.RowIndex);
            var view = View;
            if (row == null || !row.IsGroup || view == null) return;
            var r = e.RowBounds;
            int x = r.X + 4 + row.Level * 16 - grid.HorizontalScrollingOffset;
            var box = new Rectangle(x, r.Y + (r.Height - 9) / 2, 9, 9);
            e.Graphics.FillRectangle(Brushes.White, box);
            e.Graphics.DrawRectangle(Pens.Gray, box);
            e.Graphics.DrawLine(Pens.Black, box.X + 2, box.Y + 4, box.X + 6, box.Y + 4);
            if (!view.IsGroupExpanded(row.Group)) e.Graphics.DrawLine(Pens.Black, box.X + 4, box.Y + 2, box.X + 4, box.Y + 6);
            var font = new Font(grid.DefaultCellStyle.Font ?? Font, FontStyle.Bold);
            var fmt = new StringFormat { LineAlignment = StringAlignment.Center, FormatFlags = StringFormatFlags.NoWrap, Trimming = StringTrimming.EllipsisCharacter };
            e.Graphics.DrawString(view.GetGroupRowText(row.Group), font, Brushes.Black, new RectangleF(box.Right + 6, r.Y, Math.Max(1, r.Right - box.Right - 6), r.Height), fmt);
            font.Dispose();
        }

        private void Grid_CurrentCellChanged(object sender, EventArgs e)
        {
            if (syncingFocus || grid.CurrentCell == null || View == null) return;
            var row = RowAt(grid.CurrentCell.RowIndex);
            if (row == null || row.Handle == View.FocusedRowHandle) return;
            CloseEditor(true);
            View.SetFocusedRow(row.Handle, false);
        }

        private void Grid_CellMouseClick(object sender, DataGridViewCellMouseEventArgs e)
        {
            var row = RowAt(e.RowIndex);
            var view = View;
            if (row == null || view == null) return;
            if (row.IsGroup) { if (e.Button == MouseButtons.Left) view.ToggleGroup(row.Group); return; }
            var p = PointToClient(grid.PointToScreen(grid.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, false).Location + new Size(e.X, e.Y)));
            GView?.RaiseRowClick(new RowClickEventArgs(new MouseEventArgs(e.Button, e.Clicks, p.X, p.Y, 0), row.Handle));
            if (e.Button != MouseButtons.Left) return;
            var col = ColumnAt(e.ColumnIndex);
            if (col == null || !view.IsColumnEditable(col) || !AllowCellEditing) return;
            if (grid.Columns[e.ColumnIndex] is DataGridViewCheckBoxColumn)
            {
                if (row.Handle == NewItemRowHandle && !view.HasNewRow) { view.BeginNewRowFromUI(); FlushUI(); }
                var old = view.GetRowCellValue(row.Handle, col.FieldName);
                bool b = false;
                try { b = old != null && !(old is DBNull) && Convert.ToBoolean(old); } catch (FormatException) { } catch (InvalidCastException) { }
                view.SetCellFromEditor(row.Handle, col, !b);
                return;
            }
            if (e.Clicks == 1) ShowEditor(null);
        }

        /// <summary>
        /// A left click keeps the grouping sorts (the first GroupColumnCount entries) and replaces
        /// every other sort with this column, ascending unless it was ascending already. For
        /// example, with sorts [A asc, B asc] and one group column, a click on B gives keep 1 and
        /// order Descending; B is not among the kept sorts, so the result is [A asc, B desc]. Shift
        /// and Ctrl are ignored here. In DevExpress, Shift+click adds a column to the sort and
        /// Ctrl+click clears a column's sort.
        /// </summary>
        private void Grid_ColumnHeaderMouseClick(object sender, DataGridViewCellMouseEventArgs e)
        {
            var col = ColumnAt(e.ColumnIndex);
            var view = View;
            if (col == null || view == null || e.Button != MouseButtons.Left) return;
            CloseEditor(true);
            var sorts = view.SortInfo.ToList();
            int keep = Math.Min(view.GroupColumnCount, sorts.Count);
            var current = sorts.FirstOrDefault(s => s.Column == col);
            var order = current != null && current.SortOrder == ColumnSortOrder.Ascending ? ColumnSortOrder.Descending : ColumnSortOrder.Ascending;
            var list = sorts.Take(keep).Where(s => s.Column != col).ToList();
            if (sorts.Take(keep).Any(s => s.Column == col))
                list = sorts.Take(keep).Select(s => s.Column == col ? new GridColumnSortInfo(col, order) : s).ToList();
            else list.Add(new GridColumnSortInfo(col, order));
            view.SortInfo.Clear();
            view.SortInfo.AddRange(list.ToArray());
            RequestUI(true, true, true);
        }

        private void Grid_KeyDown(object sender, KeyEventArgs e)
        {
            mainView?.RaiseKeyDown(e);
            if (!e.Handled) OnKeyDown(e);
            if (e.Handled || View == null) return;
            if (e.KeyCode == Keys.F2) { ShowEditor(null); e.Handled = true; }
            else if (e.KeyCode == Keys.Enter)
            {
                if (View.FocusedRowHandle == NewItemRowHandle && View.HasNewRow) View.CommitNewRow(true);
                else ShowEditor(null);
                e.Handled = true;
            }
            else if (e.KeyCode == Keys.Escape && View.FocusedRowHandle == NewItemRowHandle && View.HasNewRow) { View.CancelNewRow(); e.Handled = true; }
        }

        private void Grid_KeyPress(object sender, KeyPressEventArgs e)
        {
            OnKeyPress(e);
            if (e.Handled || char.IsControl(e.KeyChar)) return;
            if (ShowEditor(e.KeyChar.ToString())) e.Handled = true;
        }

        // ---- in-place editor ----

        private RepositoryItem DefaultItem(GridColumn c)
        {
            if (defaultItems.TryGetValue(c, out var item)) return item;
            var t = View?.GetColumnType(c.FieldName);
            t = t == null ? null : Nullable.GetUnderlyingType(t) ?? t;
            if (t == typeof(DateTime)) item = new RepositoryItemDateEdit();
            else
            {
                var te = new RepositoryItemTextEdit();
                if (!c.DisplayFormat.IsEmpty && !IsNumeric(t)) { te.DisplayFormat.FormatType = c.DisplayFormat.FormatType; te.DisplayFormat.FormatString = c.DisplayFormat.FormatString; }
                item = te;
            }
            defaultItems[c] = item;
            return item;
        }

        /// <summary>Opens the editor of the focused cell; <paramref name="typed"/> is a first character typed.</summary>
        internal bool ShowEditor(string typed)
        {
            FlushUI();
            var view = View;
            var cell = grid.CurrentCell;
            if (view == null || cell == null || activeEditor != null || !AllowCellEditing) return false;
            var row = RowAt(cell.RowIndex);
            var col = ColumnAt(cell.ColumnIndex);
            if (row == null || row.IsGroup || col == null || !view.IsColumnEditable(col) || grid.Columns[cell.ColumnIndex] is DataGridViewCheckBoxColumn) return false;
            if (row.Handle == NewItemRowHandle && !view.HasNewRow)
            {
                view.BeginNewRowFromUI();
                FlushUI();
                cell = grid.CurrentCell;
                if (cell == null) return false;
            }
            int handle = RowAt(cell.RowIndex)?.Handle ?? InvalidRowHandle;
            var item = col.ColumnEdit ?? DefaultItem(col);
            if (!editors.TryGetValue(item, out var editor) || editor.IsDisposed)
            {
                editor = item.CreateEditor();
                editor.Visible = false;
                editor.KeyDown += (s, e) => { if (s == activeEditor && HandleEditorKey(e.KeyData)) e.Handled = e.SuppressKeyPress = true; };
                editor.Leave += (s, e) => { if (!(s is PopupBaseEdit p && p.IsPopupOpen)) CloseEditor(true); };
                if (editor is PopupBaseEdit pe) pe.Closed += (s, e) => BeginInvoke((Action)(() => { if (s == activeEditor) PostEditor(); }));
                else if (editor is CheckEdit) editor.EditValueChanged += (s, e) => { if (s == activeEditor) PostEditor(); };
                Controls.Add(editor);
                editors[item] = editor;
            }
            var value = view.GetRowCellValue(handle, col.FieldName);
            editor.EditValue = value is DBNull ? null : value;
            grid.CurrentCell = cell;
            var rect = grid.GetCellDisplayRectangle(cell.ColumnIndex, cell.RowIndex, false);
            if (rect.Width <= 0 || rect.Height <= 0) return false;
            activeEditor = editor;
            editHandle = handle;
            editColumn = col;
            editor.Bounds = RectangleToClient(grid.RectangleToScreen(rect));
            editor.Visible = true;
            editor.BringToFront();
            editor.Focus();
            if (typed != null && editor is TextEdit te && !te.Properties.ReadOnly)
            {
                te.MaskBox.Text = typed;
                te.MaskBox.SelectionStart = te.MaskBox.Text.Length;
            }
            return true;
        }

        /// <summary>Writes the editor's value to the cell when it differs, keeping the editor open.</summary>
        private void PostEditor()
        {
            var editor = activeEditor;
            var view = View;
            if (editor == null || view == null) return;
            var value = editor.EditValue;
            var old = view.GetRowCellValue(editHandle, editColumn.FieldName);
            if (SameValue(old, value)) return;
            try { view.SetCellFromEditor(editHandle, editColumn, value); }
            catch (Exception ex) when (ex is FormatException || ex is InvalidCastException || ex is ArgumentException || ex is OverflowException || ex is DataException)
            {
                // A rejected value only brings up this message box. When CloseEditor called
                // PostEditor, the editor is hidden afterwards anyway and the cell keeps its old
                // value. By default, DevExpress instead offers to keep the editor open so the
                // value can be corrected.
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
        }

        private static bool SameValue(object a, object b)
        {
            bool na = a == null || a is DBNull || "".Equals(a), nb = b == null || b is DBNull || "".Equals(b);
            if (na || nb) return na && nb;
            if (a.Equals(b)) return true;
            return a.GetType() != b.GetType() && string.Equals(Convert.ToString(a), Convert.ToString(b));
        }

        /// <summary>Closes the cell editor; with <paramref name="post"/> its value goes to the cell first.</summary>
        internal void CloseEditor(bool post)
        {
            if (activeEditor == null || closingEditor) return;
            closingEditor = true;
            try
            {
                if (post) PostEditor();
                var ed = activeEditor;
                activeEditor = null;
                ed.Visible = false;
            }
            finally { closingEditor = false; }
        }

        protected override bool ProcessDialogKey(Keys keyData) => HandleEditorKey(keyData) || base.ProcessDialogKey(keyData);

        /// <summary>Enter/Tab post and close the cell editor, Escape cancels it, Up/Down post it and move the row.
        /// (Reached through ProcessDialogKey, or through the editor's KeyDown where the text box takes these keys.)</summary>
        private bool HandleEditorKey(Keys keyData)
        {
            var key = keyData & Keys.KeyCode;
            var ed = activeEditor;
            if (ed != null && ed.ContainsFocus)
            {
                // While a drop-down is open its editor gets every key.
                if (ed is PopupBaseEdit p && p.IsPopupOpen) return false;
                // Tab ends the edit just as Enter does and leaves the same cell focused. In
                // DevExpress, Tab in a cell editor moves focus to the next cell.
                if (key == Keys.Enter || key == Keys.Tab || key == Keys.Escape)
                {
                    CloseEditor(key != Keys.Escape);
                    grid.Focus();
                    return true;
                }
                if ((key == Keys.Up || key == Keys.Down) && !(ed is MemoEdit) && !(ed is PopupBaseEdit))
                {
                    CloseEditor(true);
                    grid.Focus();
                    var cell = grid.CurrentCell;
                    int j = (cell?.RowIndex ?? -1) + (key == Keys.Up ? -1 : 1);
                    if (cell != null && j >= 0 && j < grid.RowCount) grid.CurrentCell = grid[cell.ColumnIndex, j];
                    return true;
                }
                return false;
            }
            return false;
        }

        // ---- hit information ----

        internal GridHitInfo CalcHitInfo(Point pt)
        {
            FlushUI();
            var info = new GridHitInfo { HitPoint = pt };
            var gp = grid.PointToClient(PointToScreen(pt));
            // Outside the DataGridView only the footer and the auto-filter strip are told apart,
            // and a footer hit carries no Column. Inside it, anything but a header or a row cell
            // counts as EmptyRow. Areas that DevExpress reports, such as the row indicator, column
            // edges or the group panel, never occur in this stub.
            if (!grid.ClientRectangle.Contains(gp))
            {
                if (footer.Visible && footer.Bounds.Contains(pt)) info.HitTest = GridHitTest.Footer;
                else if (filterPanel.Visible && filterPanel.Bounds.Contains(pt)) { info.HitTest = GridHitTest.RowCell; info.RowHandle = AutoFilterRowHandle; }
                return info;
            }
            var ht = grid.HitTest(gp.X, gp.Y);
            info.Column = ColumnAt(ht.ColumnIndex);
            if (ht.Type == DataGridViewHitTestType.ColumnHeader) info.HitTest = GridHitTest.Column;
            else if (ht.Type == DataGridViewHitTestType.Cell && RowAt(ht.RowIndex) is DisplayRow row)
            {
                info.RowHandle = row.Handle;
                info.HitTest = row.IsGroup ? GridHitTest.GroupRow : GridHitTest.RowCell;
            }
            else info.HitTest = GridHitTest.EmptyRow;
            return info;
        }

        // ---- printing and export ----

        PrintTable IPrintTableSource.CreatePrintTable() => CreatePrintTable(View);

        internal static PrintTable CreatePrintTable(ColumnView view)
        {
            var t = new PrintTable();
            if (view == null) return t;
            var cols = view.VisibleColumns();
            var gc = view.GridControl;
            t.Font = gc?.grid.DefaultCellStyle.Font ?? gc?.Font;
            var hf = gc?.grid.ColumnHeadersDefaultCellStyle.Font ?? t.Font;
            if (hf != null) t.HeaderFont = new Font(hf, FontStyle.Bold);
            foreach (var c in cols)
            {
                var type = view.GetColumnType(c.FieldName);
                var a = c.AppearanceCell.HAlignment;
                t.Columns.Add(new PrintColumn
                {
                    Caption = c.GetCaption(),
                    Width = c.Width,
                    Alignment = a == HorzAlignment.Center ? StringAlignment.Center : a == HorzAlignment.Far || (a == HorzAlignment.Default && IsNumeric(type)) ? StringAlignment.Far : StringAlignment.Near
                });
            }
            foreach (var r in view.GetDisplayRows(true, false))
            {
                if (r.IsGroup) { t.Rows.Add(new PrintRow { GroupText = view.GetGroupRowText(r.Group), Level = r.Level }); continue; }
                var pr = new PrintRow { Texts = new string[cols.Count], Values = new object[cols.Count] };
                for (int i = 0; i < cols.Count; i++)
                {
                    var v = view.GetRowCellValue(r.Handle, cols[i].FieldName);
                    bool check = cols[i].ColumnEdit is RepositoryItemCheckEdit || v is bool;
                    pr.Values[i] = v;
                    pr.Texts[i] = check ? (v is bool b && b ? "\u2714" : "") : view.GetDisplayText(cols[i], v);
                }
                t.Rows.Add(pr);
            }
            if (view is GridView gv && gv.OptionsView.ShowFooter)
                t.Footer = cols.Select(c => view.GetFooterText(c)).ToArray();
            return t;
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing)
                foreach (var ed in editors.Values) ed.Dispose();
            base.Dispose(disposing);
        }

        /// <summary>The DataGridView inside the grid control: read-only (edits go through the cell editors), virtual mode.</summary>
        private class InnerGrid : DataGridView
        {
            private readonly GridControl owner;

            public InnerGrid(GridControl owner)
            {
                this.owner = owner;
                VirtualMode = true;
                ReadOnly = true;
                AllowUserToAddRows = false;
                AllowUserToDeleteRows = false;
                AllowUserToResizeRows = false;
                // Columns can't be dragged into a new order, while DevExpress lets users move
                // column headers by default.
                AllowUserToOrderColumns = false;
                // No row indicator column is shown, unlike a DevExpress GridView, which shows one
                // by default.
                RowHeadersVisible = false;
                AutoGenerateColumns = false;
                SelectionMode = DataGridViewSelectionMode.FullRowSelect;
                MultiSelect = false;
                BorderStyle = BorderStyle.None;
                BackgroundColor = SystemColors.Window;
                StandardTab = true;
                RowTemplate.Height = 20;
                ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing;
                ColumnHeadersHeight = 22;
                EnableHeadersVisualStyles = false;
                ColumnHeadersDefaultCellStyle.BackColor = Color.FromArgb(235, 235, 235);
                DefaultCellStyle.SelectionBackColor = Color.FromArgb(198, 215, 240);
                DefaultCellStyle.SelectionForeColor = Color.Black;
                DoubleBuffered = true;
            }

            protected override void OnPaint(PaintEventArgs e)
            {
                owner.rowAppearances.Clear();
                base.OnPaint(e);
            }

            protected override bool ProcessDialogKey(Keys keyData)
            {
                var key = keyData & Keys.KeyCode;
                // Enter opens the editor (or ends a new row) instead of moving down; Escape goes to the KeyDown handlers.
                if (key == Keys.Enter && (keyData & (Keys.Control | Keys.Alt)) == 0)
                {
                    OnKeyDown(new KeyEventArgs(keyData));
                    return true;
                }
                if (key == Keys.Escape)
                {
                    var e = new KeyEventArgs(keyData);
                    OnKeyDown(e);
                    if (e.Handled) return true;
                }
                return base.ProcessDialogKey(keyData);
            }
        }
    }
}
