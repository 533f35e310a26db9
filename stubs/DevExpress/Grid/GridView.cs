// Stand-in for DevExpress WinForms: the table view of the grid (DevExpress.XtraGrid.Views.Grid), its banded and card
// variants, and the event arguments and hit information the program uses.
using System;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid.ViewInfo;

namespace DevExpress.XtraGrid.Views.Grid
{
    public enum DrawFocusRectStyle { None, CellFocus, RowFocus, RowFullFocus }
    public enum NewItemRowPosition { None, Top, Bottom }

    public class GridOptionsBehavior
    {
        public bool AutoExpandAllGroups { get; set; }
        public bool Editable { get; set; } = true;
    }

    public class GridOptionsSelection
    {
        public bool EnableAppearanceFocusedCell { get; set; } = true;
        public bool MultiSelect { get; set; }
    }

    public class GridOptionsView
    {
        internal event EventHandler Changed;
        private bool allowCellMerge, columnAutoWidth = true, showAutoFilterRow, showFooter, showGroupPanel = true;
        private NewItemRowPosition newItemRowPosition;

        public bool AllowCellMerge { get => allowCellMerge; set { allowCellMerge = value; OnChanged(); } }
        public bool ColumnAutoWidth { get => columnAutoWidth; set { columnAutoWidth = value; OnChanged(); } }
        public NewItemRowPosition NewItemRowPosition { get => newItemRowPosition; set { newItemRowPosition = value; OnChanged(); } }
        public bool ShowAutoFilterRow { get => showAutoFilterRow; set { showAutoFilterRow = value; OnChanged(); } }
        public bool ShowFooter { get => showFooter; set { showFooter = value; OnChanged(); } }
        public bool ShowGroupPanel { get => showGroupPanel; set { showGroupPanel = value; OnChanged(); } }
        private void OnChanged() => Changed?.Invoke(this, EventArgs.Empty);
    }

    public class GridViewAppearances
    {
        public AppearanceObject HeaderPanel { get; } = new AppearanceObject();
        public AppearanceObject Row { get; } = new AppearanceObject();
        public AppearanceObject FooterPanel { get; } = new AppearanceObject();
        public AppearanceObject GroupRow { get; } = new AppearanceObject();
    }

    public class InitNewRowEventArgs : EventArgs
    {
        public InitNewRowEventArgs(int rowHandle) { RowHandle = rowHandle; }
        public int RowHandle { get; }
    }
    public delegate void InitNewRowEventHandler(object sender, InitNewRowEventArgs e);

    public class RowStyleEventArgs : EventArgs
    {
        public RowStyleEventArgs(int rowHandle, AppearanceObject appearance) { RowHandle = rowHandle; Appearance = appearance; }
        public int RowHandle { get; }
        public AppearanceObject Appearance { get; }
    }
    public delegate void RowStyleEventHandler(object sender, RowStyleEventArgs e);

    public class RowCellStyleEventArgs : EventArgs
    {
        public RowCellStyleEventArgs(int rowHandle, GridColumn column, AppearanceObject appearance)
        {
            RowHandle = rowHandle; Column = column; Appearance = appearance;
        }
        public int RowHandle { get; }
        public GridColumn Column { get; }
        public AppearanceObject Appearance { get; }
    }
    public delegate void RowCellStyleEventHandler(object sender, RowCellStyleEventArgs e);

    public class RowClickEventArgs : MouseEventArgs
    {
        public RowClickEventArgs(MouseEventArgs e, int rowHandle) : base(e.Button, e.Clicks, e.X, e.Y, e.Delta) { RowHandle = rowHandle; }
        public int RowHandle { get; }
        public bool Handled { get; set; }
    }
    public delegate void RowClickEventHandler(object sender, RowClickEventArgs e);

    public class PopupMenuShowingEventArgs : EventArgs
    {
        public PopupMenuShowingEventArgs(Point point, GridHitInfo hitInfo) { Point = point; HitInfo = hitInfo; }
        /// <summary>Where the mouse was, in the grid control's client coordinates.</summary>
        public Point Point { get; }
        public GridHitInfo HitInfo { get; }
        public bool Allow { get; set; } = true;
    }
    public delegate void PopupMenuShowingEventHandler(object sender, PopupMenuShowingEventArgs e);

    public class GridView : ColumnView
    {
        private int groupCount;

        public GridView()
        {
            OptionsView.Changed += (s, e) => NotifyUI(true);
        }

        public GridViewAppearances Appearance { get; } = new GridViewAppearances();
        public DrawFocusRectStyle FocusRectStyle { get; set; } = DrawFocusRectStyle.CellFocus;
        public ScrollVisibility HorzScrollVisibility { get; set; } = ScrollVisibility.Auto;
        public GridOptionsBehavior OptionsBehavior { get; } = new GridOptionsBehavior();
        public GridOptionsSelection OptionsSelection { get; } = new GridOptionsSelection();
        public GridOptionsView OptionsView { get; } = new GridOptionsView();

        /// <summary>How many of the first SortInfo columns group the rows.</summary>
        public int GroupCount { get => groupCount; set { groupCount = Math.Max(0, value); RefreshRows(); } }

        public new GridGroupSummaryItemCollection GroupSummary => base.GroupSummary;

        internal override int GroupColumnCount => groupCount;
        internal override bool ShowNewItemRow => OptionsView.NewItemRowPosition != NewItemRowPosition.None && OptionsBehavior.Editable;
        internal override bool AutoExpandGroups => OptionsBehavior.AutoExpandAllGroups;
        internal override bool AllowEditing => OptionsBehavior.Editable;

        public event PopupMenuShowingEventHandler PopupMenuShowing;
        public event RowCellStyleEventHandler RowCellStyle;
        public event RowClickEventHandler RowClick;
        public event RowStyleEventHandler RowStyle;

        internal bool HasRowStyle => RowStyle != null;
        internal bool HasRowCellStyle => RowCellStyle != null;
        internal void RaiseRowStyle(RowStyleEventArgs e) => RowStyle?.Invoke(this, e);
        internal void RaiseRowCellStyle(RowCellStyleEventArgs e) => RowCellStyle?.Invoke(this, e);
        internal void RaiseRowClick(RowClickEventArgs e) => RowClick?.Invoke(this, e);
        internal void RaisePopupMenuShowing(PopupMenuShowingEventArgs e) => PopupMenuShowing?.Invoke(this, e);

        /// <summary>What is at <paramref name="pt"/> (grid control client coordinates).</summary>
        public GridHitInfo CalcHitInfo(Point pt) => IsShown ? GridControl.CalcHitInfo(pt) : new GridHitInfo();
    }
}

namespace DevExpress.XtraGrid.Views.Grid.ViewInfo
{
    public enum GridHitTest { None, Row, RowCell, GroupRow, Column, ColumnFilterButton, ColumnEdge, RowIndicator, Footer, FilterPanel, EmptyRow }

    public class GridHitInfo
    {
        public GridHitTest HitTest { get; internal set; } = GridHitTest.None;
        public int RowHandle { get; internal set; } = GridControl.InvalidRowHandle;
        public GridColumn Column { get; internal set; }
        public Point HitPoint { get; internal set; }
        public bool InRow => HitTest == GridHitTest.Row || HitTest == GridHitTest.RowCell || HitTest == GridHitTest.GroupRow;
        public bool InRowCell => HitTest == GridHitTest.RowCell;
        public bool InColumn => HitTest == GridHitTest.Column || HitTest == GridHitTest.ColumnFilterButton;
    }
}

namespace DevExpress.XtraGrid.Views.BandedGrid
{
    using System.Collections;
    using DevExpress.XtraGrid.Views.Grid;

    public class BandedGridColumn : GridColumn { }

    public class BandedGridColumnCollection : GridColumnCollection
    {
        public BandedGridColumnCollection(ColumnView view) : base(view) { }
        public void AddRange(BandedGridColumn[] columns) => base.AddRange(columns);
    }

    public class GridBandColumnCollection : CollectionBase
    {
        public BandedGridColumn this[int index] => (BandedGridColumn)List[index];
        public void Add(BandedGridColumn column) => List.Add(column);
    }

    public class GridBand
    {
        public string Caption { get; set; } = "";
        public string Name { get; set; } = "";
        public int Width { get; set; } = 75;
        public GridBandColumnCollection Columns { get; } = new GridBandColumnCollection();
    }

    public class GridBandCollection : CollectionBase
    {
        public GridBand this[int index] => (GridBand)List[index];
        public int Add(GridBand band) => List.Add(band);
        public void AddRange(GridBand[] bands) { foreach (var b in bands) List.Add(b); }
    }

    /// <summary>A grid view whose columns sit under bands; it shows its columns as a plain grid does.</summary>
    public class BandedGridView : GridView
    {
        protected override GridColumnCollection CreateColumnCollection() => new BandedGridColumnCollection(this);
        public new BandedGridColumnCollection Columns => (BandedGridColumnCollection)base.Columns;
        public GridBandCollection Bands { get; } = new GridBandCollection();
    }

    public class AdvBandedGridView : BandedGridView { }
}

namespace DevExpress.XtraGrid.Views.Card
{
    public class CardOptionsBehavior
    {
        public bool Editable { get; set; } = true;
    }

    /// <summary>A view of one card per row; it shows its columns as a plain grid does.</summary>
    public class CardView : ColumnView
    {
        public CardOptionsBehavior OptionsBehavior { get; } = new CardOptionsBehavior();
        public int FocusedCardTopFieldIndex { get; set; }
        public ScrollVisibility VertScrollVisibility { get; set; } = ScrollVisibility.Auto;
        internal override bool AllowEditing => OptionsBehavior.Editable;
    }
}

namespace DevExpress.XtraGrid.Registrator { internal static class NamespacePlaceholder { } }
