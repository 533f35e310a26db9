// Stand-in for DevExpress WinForms: DevExpress.XtraTreeList. A TreeList shows the rows of its DataSource as a tree
// (a row's ParentFieldName value is its parent's KeyFieldName value; rows whose parent is absent are roots), in a
// DataGridView with the tree drawn in the first column. A click on a node's box expands or collapses it.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Globalization;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraPrinting;
using DevExpress.XtraTreeList.Columns;
using DevExpress.XtraTreeList.Nodes;

namespace DevExpress.XtraTreeList
{
    public enum ScrollVisibility { Never, Always, Auto }

    public class TreeList : Control, ISupportInitialize, IPrintTableSource
    {
        private const int Indent = 16;
        private readonly DataGridView grid;
        private object dataSource;
        private IList list;
        private string keyFieldName = "ID", parentFieldName = "ParentID";
        private readonly List<TreeListNode> roots = new List<TreeListNode>();
        private List<TreeListNode> shown = new List<TreeListNode>();
        private List<TreeListColumn> shownColumns = new List<TreeListColumn>();
        private TreeListNode focusedNode;
        private int initCount;
        private bool refreshScheduled, syncing;

        public TreeList()
        {
            Columns = new TreeListColumnCollection(this);
            // The grid is read-only and no column's OptionsColumn flags are ever read in this
            // stub, so cells can never be edited in place, unlike DevExpress, where a TreeList
            // column with AllowEdit left at true lets the user edit its cells.
            grid = new DataGridView
            {
                Dock = DockStyle.Fill, VirtualMode = true, ReadOnly = true, AllowUserToAddRows = false, AllowUserToDeleteRows = false,
                AllowUserToResizeRows = false, RowHeadersVisible = false, SelectionMode = DataGridViewSelectionMode.FullRowSelect,
                MultiSelect = false, BorderStyle = BorderStyle.None, BackgroundColor = SystemColors.Window, EnableHeadersVisualStyles = false
            };
            grid.RowTemplate.Height = 20;
            grid.ColumnHeadersDefaultCellStyle.BackColor = Color.FromArgb(235, 235, 235);
            grid.DefaultCellStyle.SelectionBackColor = Color.FromArgb(198, 215, 240);
            grid.DefaultCellStyle.SelectionForeColor = Color.Black;
            grid.CellValueNeeded += Grid_CellValueNeeded;
            grid.CellPainting += Grid_CellPainting;
            grid.CellMouseClick += Grid_CellMouseClick;
            grid.CurrentCellChanged += (s, e) =>
            {
                if (!syncing && grid.CurrentCell != null && grid.CurrentCell.RowIndex < shown.Count) focusedNode = shown[grid.CurrentCell.RowIndex];
            };
            grid.KeyDown += Grid_KeyDown;
            grid.KeyUp += (s, e) => OnKeyUp(e);
            grid.Click += (s, e) => OnClick(e);
            grid.DoubleClick += (s, e) => OnDoubleClick(e);
            grid.MouseDown += (s, e) => OnMouseDown(new MouseEventArgs(e.Button, e.Clicks, e.X, e.Y, e.Delta));
            Controls.Add(grid);
            Size = new Size(300, 200);
        }

        public TreeListColumnCollection Columns { get; }
        public RepositoryItemCollection RepositoryItems { get; } = new RepositoryItemCollection();
        public ScrollVisibility HorzScrollVisibility { get; set; } = ScrollVisibility.Auto;

        public string KeyFieldName { get => keyFieldName; set { keyFieldName = value ?? ""; RefreshData(); } }
        public string ParentFieldName { get => parentFieldName; set { parentFieldName = value ?? ""; RefreshData(); } }

        public object DataSource
        {
            get => dataSource;
            set
            {
                if (list is IBindingList old) old.ListChanged -= List_ListChanged;
                dataSource = value;
                list = value is DataSet ds ? (ds.Tables.Count > 0 ? ds.Tables[0].DefaultView : null) : value is IListSource ls ? ls.GetList() : value as IList;
                if (list is IBindingList bl) bl.ListChanged += List_ListChanged;
                // Columns are made automatically only when the list is an ITypedList, such as a
                // DataView, leaving out the key and parent fields. Unlike DevExpress, which also
                // builds columns from the public properties of a plain object list, this stub
                // shows no columns for such a list unless the program adds them.
                if (Columns.Count == 0 && list is ITypedList tl)
                {
                    int i = 0;
                    foreach (PropertyDescriptor p in tl.GetItemProperties(null))
                        if (p.Name != keyFieldName && p.Name != parentFieldName)
                            Columns.Add(new TreeListColumn { FieldName = p.Name, Caption = p.Name, VisibleIndex = i++ });
                }
                RefreshData();
            }
        }

        /// <summary>The first-level nodes.</summary>
        public IList<TreeListNode> Nodes => roots.AsReadOnly();

        public TreeListNode FocusedNode
        {
            get { BuildNow(); return focusedNode; }
            set { focusedNode = value; if (value != null) { for (var p = value.ParentNode; p != null; p = p.ParentNode) p.Expanded = true; } RefreshView(); }
        }

        public void ExpandAll() { foreach (var n in AllNodes()) n.Expanded = true; RefreshView(); }
        public void CollapseAll() { foreach (var n in AllNodes()) n.Expanded = false; RefreshView(); }

        public void BeginInit() => initCount++;
        public void EndInit() { if (initCount > 0 && --initCount == 0) RefreshData(); }

        private IEnumerable<TreeListNode> AllNodes()
        {
            var stack = new Stack<TreeListNode>(roots);
            while (stack.Count > 0)
            {
                var n = stack.Pop();
                yield return n;
                foreach (var c in n.Nodes) stack.Push(c);
            }
        }

        private void List_ListChanged(object sender, ListChangedEventArgs e)
        {
            if (e.ListChangedType == ListChangedType.ItemChanged) grid.Invalidate(); else RefreshData();
        }

        private bool needsBuild = true;

        internal void RefreshData()
        {
            needsBuild = true;
            if (initCount > 0 || refreshScheduled || !IsHandleCreated) return;
            refreshScheduled = true;
            BeginInvoke((Action)(() => { refreshScheduled = false; BuildNow(); RefreshView(); }));
        }

        protected override void OnHandleCreated(EventArgs e) { base.OnHandleCreated(e); RefreshData(); }

        protected override void OnGotFocus(EventArgs e)
        {
            base.OnGotFocus(e);
            if (!grid.Focused) grid.Focus();
        }

        private void BuildNow()
        {
            if (!needsBuild) return;
            needsBuild = false;
            var expanded = new HashSet<string>(AllNodes().Where(n => n.Expanded).Select(n => KeyText(n.Row)));
            string focusedKey = focusedNode != null ? KeyText(focusedNode.Row) : null;
            roots.Clear();
            focusedNode = null;
            if (list == null) return;
            var nodes = new List<TreeListNode>();
            var byKey = new Dictionary<string, TreeListNode>();
            foreach (var row in list)
            {
                var n = new TreeListNode(this, row);
                nodes.Add(n);
                string k = KeyText(row);
                if (k.Length > 0 && !byKey.ContainsKey(k)) byKey[k] = n;
            }
            foreach (var n in nodes)
            {
                string pk = Convert.ToString(Member(n.Row, parentFieldName), CultureInfo.InvariantCulture);
                if (pk.Length > 0 && byKey.TryGetValue(pk, out var parent) && parent != n && !IsAncestor(n, parent)) { n.ParentNode = parent; parent.NodesList.Add(n); }
                else roots.Add(n);
            }
            // Only the first column with a SortOrder other than None is used, and any later sorted
            // columns are ignored. DevExpress's TreeList can sort by several columns at once.
            var sortCol = Columns.Cast<TreeListColumn>().FirstOrDefault(c => c.SortOrder != SortOrder.None);
            if (sortCol != null)
            {
                Comparison<TreeListNode> cmp = (a, b) =>
                {
                    int c = DevExpress.XtraGrid.Views.Base.ColumnView.CompareValues(a.GetValue(sortCol.FieldName), b.GetValue(sortCol.FieldName));
                    return sortCol.SortOrder == SortOrder.Descending ? -c : c;
                };
                StableSort(roots, cmp);
                foreach (var n in nodes) StableSort(n.NodesList, cmp);
            }
            foreach (var n in nodes)
            {
                string k = KeyText(n.Row);
                n.Expanded = expanded.Contains(k);
                if (focusedKey != null && k == focusedKey) focusedNode = n;
            }
            if (focusedNode == null && roots.Count > 0) focusedNode = roots[0];
        }

        private static bool IsAncestor(TreeListNode node, TreeListNode candidate)
        {
            for (var p = candidate.ParentNode; p != null; p = p.ParentNode) if (p == node) return true;
            return false;
        }

        private static void StableSort(List<TreeListNode> nodes, Comparison<TreeListNode> cmp)
        {
            var sorted = nodes.Select((n, i) => new { n, i }).OrderBy(x => x.n, Comparer<TreeListNode>.Create(cmp)).ThenBy(x => x.i).Select(x => x.n).ToList();
            nodes.Clear();
            nodes.AddRange(sorted);
        }

        private string KeyText(object row) => Convert.ToString(Member(row, keyFieldName), CultureInfo.InvariantCulture);

        internal static object Member(object row, string member)
        {
            if (row == null || string.IsNullOrEmpty(member)) return null;
            if (row is DataRowView v)
            {
                var r = v.Row;
                if (r.RowState == DataRowState.Deleted || r.RowState == DataRowState.Detached) return null;
                return r.Table.Columns.Contains(member) ? r[member] : null;
            }
            return TypeDescriptor.GetProperties(row).Find(member, true)?.GetValue(row);
        }

        internal string GetDisplayText(TreeListColumn c, object value)
        {
            if (!c.Format.IsEmpty) return c.Format.GetDisplayText(value);
            if (c.ColumnEdit != null) return c.ColumnEdit.GetDisplayText(value);
            if (value == null || value is DBNull) return "";
            if (value is DateTime d) return d.TimeOfDay == TimeSpan.Zero ? d.ToString("d") : d.ToString("g");
            return Convert.ToString(value, CultureInfo.CurrentCulture);
        }

        private List<TreeListNode> VisibleNodes(bool all)
        {
            var result = new List<TreeListNode>();
            void Add(TreeListNode n) { result.Add(n); if (all || n.Expanded) foreach (var c in n.Nodes) Add(c); }
            foreach (var r in roots) Add(r);
            return result;
        }

        internal List<TreeListColumn> VisibleColumns() =>
            Columns.Cast<TreeListColumn>().Select((c, i) => new { c, i }).Where(x => x.c.Visible && x.c.VisibleIndex >= 0)
                .OrderBy(x => x.c.VisibleIndex).ThenBy(x => x.i).Select(x => x.c).ToList();

        internal void RefreshView()
        {
            if (initCount > 0) return;
            BuildNow();
            var cols = VisibleColumns();
            if (!cols.SequenceEqual(shownColumns) || grid.Columns.Count != cols.Count || cols.Any(c => c.Changed))
            {
                shownColumns = cols;
                grid.RowCount = 0;
                grid.Columns.Clear();
                foreach (var c in cols)
                {
                    c.Changed = false;
                    // Column headers are set to NotSortable, so clicking a header never changes
                    // the order. In DevExpress's TreeList, a header click sorts by that column;
                    // here the order changes only when the code sets a column's SortOrder.
                    var dc = new DataGridViewTextBoxColumn { HeaderText = c.Caption.Length > 0 ? c.Caption : c.FieldName, Width = Math.Max(10, c.Width), SortMode = DataGridViewColumnSortMode.NotSortable, Tag = c };
                    if (HorzScrollVisibility != ScrollVisibility.Always) { dc.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill; dc.FillWeight = Math.Max(1, c.Width); }
                    grid.Columns.Add(dc);
                }
            }
            shown = VisibleNodes(false);
            if (grid.Columns.Count == 0) return;
            syncing = true;
            try
            {
                grid.RowCount = shown.Count;
                int i = focusedNode == null ? -1 : shown.IndexOf(focusedNode);
                if (i >= 0) grid.CurrentCell = grid[0, i];
            }
            finally { syncing = false; }
            grid.Invalidate();
        }

        private void Grid_CellValueNeeded(object sender, DataGridViewCellValueEventArgs e)
        {
            if (e.RowIndex >= shown.Count || e.ColumnIndex >= shownColumns.Count) return;
            var c = shownColumns[e.ColumnIndex];
            e.Value = GetDisplayText(c, shown[e.RowIndex].GetValue(c.FieldName));
        }

        private void Grid_CellPainting(object sender, DataGridViewCellPaintingEventArgs e)
        {
            if (e.RowIndex < 0 || e.ColumnIndex != 0 || e.RowIndex >= shown.Count) return;
            var node = shown[e.RowIndex];
            var selected = (e.State & DataGridViewElementStates.Selected) != 0;
            using (var back = new SolidBrush(selected ? e.CellStyle.SelectionBackColor : e.CellStyle.BackColor)) e.Graphics.FillRectangle(back, e.CellBounds);
            var r = e.CellBounds;
            int x = r.X + 2 + node.Level * Indent;
            if (node.HasChildren)
            {
                var box = new Rectangle(x + 2, r.Y + (r.Height - 9) / 2, 9, 9);
                e.Graphics.FillRectangle(Brushes.White, box);
                e.Graphics.DrawRectangle(Pens.Gray, box);
                e.Graphics.DrawLine(Pens.Black, box.X + 2, box.Y + 4, box.X + 6, box.Y + 4);
                if (!node.Expanded) e.Graphics.DrawLine(Pens.Black, box.X + 4, box.Y + 2, box.X + 4, box.Y + 6);
            }
            var tr = new Rectangle(x + Indent, r.Y, Math.Max(1, r.Right - x - Indent), r.Height);
            TextRenderer.DrawText(e.Graphics, Convert.ToString(e.FormattedValue), e.CellStyle.Font, tr,
                selected ? e.CellStyle.SelectionForeColor : e.CellStyle.ForeColor,
                TextFormatFlags.VerticalCenter | TextFormatFlags.Left | TextFormatFlags.EndEllipsis | TextFormatFlags.SingleLine);
            using (var pen = new Pen(grid.GridColor))
            {
                e.Graphics.DrawLine(pen, r.Left, r.Bottom - 1, r.Right, r.Bottom - 1);
                e.Graphics.DrawLine(pen, r.Right - 1, r.Top, r.Right - 1, r.Bottom);
            }
            e.Handled = true;
        }

        private void Grid_CellMouseClick(object sender, DataGridViewCellMouseEventArgs e)
        {
            if (e.RowIndex < 0 || e.RowIndex >= shown.Count || e.ColumnIndex != 0) return;
            var node = shown[e.RowIndex];
            int x = 2 + node.Level * Indent;
            if (node.HasChildren && e.X >= x && e.X < x + Indent) { node.Expanded = !node.Expanded; RefreshView(); }
        }

        private void Grid_KeyDown(object sender, KeyEventArgs e)
        {
            OnKeyDown(e);
            if (e.Handled || grid.CurrentCell == null || grid.CurrentCell.RowIndex >= shown.Count) return;
            var node = shown[grid.CurrentCell.RowIndex];
            if ((e.KeyCode == Keys.Right || e.KeyCode == Keys.Add) && node.HasChildren && !node.Expanded) { node.Expanded = true; RefreshView(); e.Handled = true; }
            else if ((e.KeyCode == Keys.Left || e.KeyCode == Keys.Subtract) && node.Expanded) { node.Expanded = false; RefreshView(); e.Handled = true; }
        }

        PrintTable IPrintTableSource.CreatePrintTable()
        {
            BuildNow();
            var cols = VisibleColumns();
            var t = new PrintTable { Font = grid.DefaultCellStyle.Font ?? Font, IndentWidth = 15 };
            foreach (var c in cols)
                t.Columns.Add(new PrintColumn { Caption = c.Caption.Length > 0 ? c.Caption : c.FieldName, Width = c.Width, Alignment = StringAlignment.Near });
            foreach (var n in VisibleNodes(false))
            {
                var values = cols.Select(c => n.GetValue(c.FieldName)).ToArray();
                t.Rows.Add(new PrintRow { Level = n.Level, Values = values, Texts = cols.Select((c, i) => GetDisplayText(c, values[i])).ToArray() });
            }
            return t;
        }
    }
}

namespace DevExpress.XtraTreeList.Columns
{
    public class TreeListOptionsColumn
    {
        public bool AllowEdit { get; set; } = true;
        public bool AllowFocus { get; set; } = true;
        public bool ReadOnly { get; set; }
    }

    public class TreeListColumn
    {
        private string caption = "", fieldName = "";
        private bool visible;
        private int visibleIndex = -1, width = 75;
        private SortOrder sortOrder;

        internal TreeList TreeList { get; set; }
        internal bool Changed { get; set; } = true;

        public string Name { get; set; } = "";
        public string Caption { get => caption; set { caption = value ?? ""; Update(); } }
        public string FieldName { get => fieldName; set { fieldName = value ?? ""; Update(); } }
        public bool Visible { get => visible; set { visible = value; if (!value) visibleIndex = -1; else if (visibleIndex < 0) visibleIndex = 0; Update(); } }
        public int VisibleIndex { get => visibleIndex; set { visibleIndex = value < 0 ? -1 : value; visible = value >= 0; Update(); } }
        public int Width { get => width; set { width = value; Update(); } }
        public SortOrder SortOrder { get => sortOrder; set { sortOrder = value; TreeList?.RefreshData(); } }
        public RepositoryItem ColumnEdit { get; set; }
        public FormatInfo Format { get; } = new FormatInfo();
        public TreeListOptionsColumn OptionsColumn { get; } = new TreeListOptionsColumn();

        private void Update()
        {
            Changed = true;
            if (TreeList != null && TreeList.IsHandleCreated) TreeList.BeginInvoke((Action)TreeList.RefreshView);
        }
    }

    public class TreeListColumnCollection : CollectionBase
    {
        private readonly TreeList treeList;
        internal TreeListColumnCollection(TreeList treeList) { this.treeList = treeList; }

        public TreeListColumn this[int index] => (TreeListColumn)List[index];
        public TreeListColumn this[string fieldName] =>
            List.Cast<TreeListColumn>().FirstOrDefault(c => string.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase));
        public int Add(TreeListColumn column) => List.Add(column);
        public void AddRange(TreeListColumn[] columns) { foreach (var c in columns) List.Add(c); }
        public void Remove(TreeListColumn column) { if (List.Contains(column)) List.Remove(column); }

        protected override void OnInsertComplete(int index, object value) { ((TreeListColumn)value).TreeList = treeList; treeList.RefreshData(); }
        protected override void OnRemoveComplete(int index, object value) { ((TreeListColumn)value).TreeList = null; treeList.RefreshData(); }
    }
}

namespace DevExpress.XtraTreeList.Nodes
{
    public class TreeListNode
    {
        private readonly TreeList treeList;

        internal TreeListNode(TreeList treeList, object row) { this.treeList = treeList; Row = row; }

        internal object Row { get; }
        internal List<TreeListNode> NodesList { get; } = new List<TreeListNode>();

        public TreeList TreeList => treeList;
        public TreeListNode ParentNode { get; internal set; }
        public IList<TreeListNode> Nodes => NodesList.AsReadOnly();
        public bool HasChildren => NodesList.Count > 0;
        public bool Expanded { get; set; }

        public int Level
        {
            get { int l = 0; for (var p = ParentNode; p != null; p = p.ParentNode) l++; return l; }
        }

        /// <summary>The value of a field of the node's row; <paramref name="column"/> is a field name or a TreeListColumn.</summary>
        public object GetValue(object column)
        {
            string field = column is TreeListColumn c ? c.FieldName : Convert.ToString(column);
            return TreeList.Member(Row, field);
        }
    }
}
