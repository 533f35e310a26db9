// Stand-in for DevExpress WinForms: the grid look-ups (SearchLookUpEdit and its repository item and popup form).
// The drop-down is a grid showing Properties.View over Properties.DataSource, with a find box above it; the text
// typed there (or in the editor) filters the rows; a click or Enter on a row chooses its value member.
using System;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Popup;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Views.Grid;

namespace DevExpress.XtraEditors.Repository
{
    public class RepositoryItemGridLookUpEditBase : RepositoryItemLookUpEditBase
    {
        private GridView view;
        private object syncedSource;

        public RepositoryItemGridLookUpEditBase()
        {
            PropertiesChanged += (s, e) => SyncView();
        }

        /// <summary>The view of the drop-down grid; its rows are those of DataSource even while the drop-down is closed.</summary>
        public GridView View
        {
            get
            {
                if (view == null) { view = new GridView(); SyncView(); }
                return view;
            }
            set { view = value; syncedSource = null; SyncView(); }
        }

        public Size PopupFormSize { get; set; } = Size.Empty;

        internal void SyncView()
        {
            if (view == null || (syncedSource == DataSource && view.DataSource != null) || IsLoading) return;
            syncedSource = DataSource;
            if (view.IsShown) view.GridControl.DataSource = DataSource;
            else view.SetDataSource(DataSource, null);
        }

        protected override BaseEdit CreateEditorInstance() => new SearchLookUpEdit();
    }

    public class RepositoryItemSearchLookUpEdit : RepositoryItemGridLookUpEditBase
    {
        public bool ShowClearButton { get; set; } = true;
        public bool ShowFooter { get; set; }
        protected override BaseEdit CreateEditorInstance() => new SearchLookUpEdit();
    }
}

namespace DevExpress.XtraEditors
{
    public class GridLookUpEditBase : LookUpEditBase
    {
        private bool searching;

        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemGridLookUpEditBase();
        public new RepositoryItemGridLookUpEditBase Properties => (RepositoryItemGridLookUpEditBase)base.Properties;

        /// <summary>Makes the drop-down (derived editors return their own popup form).</summary>
        protected virtual PopupGridLookUpEditForm CreatePopupForm() => new PopupGridLookUpEditForm(this);

        protected override Control CreatePopupControl() => CreatePopupForm();

        internal PopupGridLookUpEditForm PopupForm => PopupControl as PopupGridLookUpEditForm;

        protected override void PreparePopup(Control content) => ((PopupGridLookUpEditForm)content).Prepare(searching ? textBox.Text : "");

        protected override Size GetPopupSize(Control content)
        {
            var s = Properties.PopupFormSize;
            return new Size(Math.Max(Width, s.Width > 0 ? s.Width : 400), s.Height > 0 ? s.Height : 300);
        }

        protected override void AcceptPopupValue(Control content)
        {
            var view = Properties.View;
            int h = view.FocusedRowHandle;
            var row = h >= 0 ? view.GetRow(h) : null;
            EndSearch();
            if (row != null) EditValue = Properties.GetKeyValue(row);
        }

        public override void CancelPopup()
        {
            base.CancelPopup();
            EndSearch();
        }

        private void EndSearch()
        {
            PopupForm?.ClearFilter();
            if (!searching) return;
            searching = false;
            UpdateDisplayText();
        }

        protected override void OnUserTextChanged(string text)
        {
            if (Properties.TextEditStyle != TextEditStyles.Standard || Properties.ReadOnly) return;
            searching = true;
            if (!IsPopupOpen) ShowPopup();
            else PopupForm?.SetFindText(text);
        }

        protected override void UpdateDisplayText()
        {
            if (!searching) base.UpdateDisplayText();
        }

        protected override string GetTextForValue(object value, bool editing) => Properties.GetDisplayText(value);
    }

    public class SearchLookUpEdit : GridLookUpEditBase
    {
        protected override RepositoryItem CreateRepositoryItem() => new RepositoryItemSearchLookUpEdit();
        public new RepositoryItemSearchLookUpEdit Properties => (RepositoryItemSearchLookUpEdit)base.Properties;

        protected override PopupGridLookUpEditForm CreatePopupForm() => new PopupSearchLookUpEditForm(this);
    }
}

namespace DevExpress.XtraEditors.Popup
{
    /// <summary>The drop-down of a grid look-up: a grid over the editor's View and DataSource.</summary>
    public class PopupGridLookUpEditForm : Control
    {
        private readonly GridControl grid;

        public PopupGridLookUpEditForm(GridLookUpEditBase ownerEdit)
        {
            OwnerEdit = ownerEdit;
            SetStyle(ControlStyles.Selectable, true);
            grid = new GridControl { Dock = DockStyle.Fill, AllowCellEditing = false };
            Controls.Add(grid);
            grid.KeyDown += (s, e) =>
            {
                if (e.KeyCode == Keys.Enter) { OwnerEdit.ClosePopup(); e.Handled = true; }
                else if (e.KeyCode == Keys.Escape) { OwnerEdit.CancelPopup(); e.Handled = true; }
            };
            Size = new Size(400, 300);
        }

        public GridLookUpEditBase OwnerEdit { get; }

        /// <summary>The control that takes the focus when the drop-down opens.</summary>
        protected virtual Control FocusTarget => grid;

        protected override void OnGotFocus(EventArgs e)
        {
            base.OnGotFocus(e);
            FocusTarget.Focus();
        }
        public RepositoryItemGridLookUpEditBase Properties => OwnerEdit.Properties;
        protected GridControl Grid => grid;

        /// <summary>Shows the rows, with the row of the current value focused and <paramref name="findText"/> as the filter.</summary>
        internal virtual void Prepare(string findText)
        {
            var view = Properties.View;
            view.RowClick -= View_RowClick;
            view.RowClick += View_RowClick;
            if (grid.MainView != view) grid.MainView = view;
            grid.DataSource = Properties.DataSource;
            if (findText.Length > 0) SetFindText(findText);
            else
            {
                int h = Properties.GetIndexByKeyValue(OwnerEdit.EditValue);
                if (h >= 0) view.FocusedRowHandle = h;
            }
        }

        private void View_RowClick(object sender, RowClickEventArgs e)
        {
            if (e.Button == MouseButtons.Left && e.RowHandle >= 0 && OwnerEdit.IsPopupOpen) BeginInvoke((Action)OwnerEdit.ClosePopup);
        }

        internal virtual void SetFindText(string text) => UpdateDisplayFilter(text);

        internal virtual void ClearFilter() => Properties.View.SetFindFilter("");

        /// <summary>Filters the rows: each word of <paramref name="displayFilter"/> must appear in one of the find columns.</summary>
        protected virtual void UpdateDisplayFilter(string displayFilter)
        {
            var view = Properties.View;
            view.SetFindFilter(displayFilter);
            if (view.DataRowCount > 0) view.FocusedRowHandle = 0;
        }
    }

    /// <summary>The drop-down of a SearchLookUpEdit: a find box above the grid.</summary>
    public class PopupSearchLookUpEditForm : PopupGridLookUpEditForm
    {
        private readonly TextBox findBox;
        private bool settingText;

        public PopupSearchLookUpEditForm(SearchLookUpEdit ownerEdit) : base(ownerEdit)
        {
            var top = new Panel { Dock = DockStyle.Top, Height = 26, Padding = new Padding(4, 3, 4, 3) };
            var label = new Label { Text = "Find:", Dock = DockStyle.Left, Width = 36, TextAlign = ContentAlignment.MiddleLeft };
            findBox = new TextBox { Dock = DockStyle.Fill };
            findBox.TextChanged += (s, e) => { if (!settingText) UpdateDisplayFilter(findBox.Text); };
            findBox.KeyDown += (s, e) =>
            {
                if (e.KeyCode == Keys.Enter) { OwnerEdit.ClosePopup(); e.Handled = true; }
                else if (e.KeyCode == Keys.Escape) { OwnerEdit.CancelPopup(); e.Handled = true; }
                else if (e.KeyCode == Keys.Down || e.KeyCode == Keys.Up)
                {
                    var view = Properties.View;
                    int h = view.FocusedRowHandle + (e.KeyCode == Keys.Down ? 1 : -1);
                    if (h >= 0 && h < view.DataRowCount) view.FocusedRowHandle = h;
                    e.Handled = true;
                }
            };
            top.Controls.Add(findBox);
            top.Controls.Add(label);
            Controls.Add(top);
            Grid.BringToFront();
        }

        public new RepositoryItemSearchLookUpEdit Properties => (RepositoryItemSearchLookUpEdit)base.Properties;

        protected override Control FocusTarget => findBox;

        protected override void OnGotFocus(EventArgs e)
        {
            base.OnGotFocus(e);
            findBox.SelectionStart = findBox.Text.Length;
        }

        internal override void SetFindText(string text)
        {
            settingText = true;
            try { findBox.Text = text; } finally { settingText = false; }
            UpdateDisplayFilter(text);
        }

        internal override void ClearFilter()
        {
            settingText = true;
            try { findBox.Text = ""; } finally { settingText = false; }
            base.ClearFilter();
        }
    }
}
