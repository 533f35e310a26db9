/*
 * Gives list screens a shared frame. On load it sets the range from the first of the current month
 * to CommonLib.currentdate, shows or hides the range and print buttons as the subclass chooses,
 * and loads the grid from GetDataTable. Each reload first copies the date editors and the lock
 * check into ngay1, ngay2 and look, so GetDataTable can read them. Add, edit and delete reload the
 * list afterwards. Data, entry-form, delete and print calls go through Run, which turns an
 * exception into an error box and keeps the screen open.
 */
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using Common;
using DevExpress.XtraEditors;
using DevExpress.XtraGrid;
using DevExpress.XtraGrid.Views.Grid;
using Braterel.Baohanh.Properties;

namespace BaseComponent
{
    /// <summary>
    /// Base of the list screens: a grid of GetDataTable() for a date range, with buttons to add,
    /// edit (also by double click) and delete rows and to print the detail (InBaoCao) and summary
    /// (InBaoCao2) reports. Add and edit open the entry screen that OpenUI puts in frmUI, as a
    /// dialog, and reload the list when it closes.
    /// </summary>
    public class ListBase : XtraForm
    {
        /// <summary>Full class name of the list (set by the subclasses before the base load).</summary>
        public string NameClass;
        /// <summary>
        /// Shows the summary button btnIn2, and VisbleInCt below shows the detail button btnIn.
        /// Both are read only during the base load, so subclasses set them before then.
        /// </summary>
        protected bool VisbleIn = true;
        protected bool VisbleInCt = true;
        /// <summary>
        /// OpenUI creates this entry form. ShowUI clears it before each call, so an override that
        /// leaves it null opens nothing.
        /// </summary>
        protected UIBase frmUI;
        /// <summary>
        /// GetDataTable reads these. LoadData overwrites them from the editors just before each
        /// load.
        /// </summary>
        protected DateTime ngay1;
        protected DateTime ngay2;
        protected bool look;
        /// <summary>
        /// Holds the last table loaded. Print does nothing while it is null, for example after
        /// GetDataTable returned null.
        /// </summary>
        protected DataTable dtSource;

        protected GridControl gridControl1;
        protected GridView gridView1;
        private PanelControl panelTop;
        private LabelControl lblTitle;
        private LabelControl lblTuNgay;
        private DateEdit dateEditTuNgay;
        private LabelControl lblDenNgay;
        private DateEdit dateEditDenNgay;
        private CheckEdit checkEditLook;
        private FlowLayoutPanel panelButtons;
        private SimpleButton btnThem;
        private SimpleButton btnSua;
        private SimpleButton btnXoa;
        private SimpleButton btnNap;
        private SimpleButton btnIn;
        private SimpleButton btnIn2;
        private SimpleButton btnDong;

        public ListBase()
        {
            InitializeComponent();
            this.Load += new EventHandler(this.ListBase_Load);
            this.gridView1.RowStyle += new RowStyleEventHandler(this.gridView1_RowStyle);
        }

        protected virtual void ListBase_Load(object sender, EventArgs e)
        {
            // For a current date of 15 March, the range starts as 1 March to 15 March.
            ngay1 = new DateTime(CommonLib.currentdate.Year, CommonLib.currentdate.Month, 1);
            ngay2 = CommonLib.currentdate;
            dateEditTuNgay.EditValue = ngay1;
            dateEditDenNgay.EditValue = ngay2;
            bool chonNgay = ChonNgay_View();
            lblTuNgay.Visible = dateEditTuNgay.Visible = chonNgay;
            lblDenNgay.Visible = dateEditDenNgay.Visible = chonNgay;
            checkEditLook.Visible = chonNgay;
            panelTop.Height = chonNgay ? 72 : 40;
            btnIn.Visible = VisbleInCt;
            btnIn2.Visible = VisbleIn;
            LoadData();
        }

        protected void SetTitle(string title)
        {
            this.Text = title;
            lblTitle.Text = title.ToUpper();
        }

        public virtual DataTable GetDataTable()
        {
            return null;
        }

        /// <summary>Deletes the record of the row; 0 = not allowed, 1 = deleted.</summary>
        protected virtual int Delete(DataRow r)
        {
            return 0;
        }

        /// <summary>Puts the entry screen of the list in frmUI.</summary>
        protected virtual void OpenUI()
        {
        }

        /// <summary>True shows the date range.</summary>
        protected virtual bool ChonNgay_View()
        {
            return false;
        }

        protected virtual void gridView1_RowStyle(object sender, RowStyleEventArgs e)
        {
        }

        protected virtual void InBaoCao()
        {
        }

        protected virtual void InBaoCao2()
        {
        }

        private void LoadData()
        {
            // The editors are read even when hidden, and then they still hold the load-time range.
            // Date drops any time part.
            ngay1 = dateEditTuNgay.DateTime.Date;
            ngay2 = dateEditDenNgay.DateTime.Date;
            look = checkEditLook.Checked;
            Run(delegate
            {
                dtSource = GetDataTable();
                gridControl1.DataSource = dtSource;
            });
        }

        private void ShowUI(bool addNew)
        {
            DataRow row = null;
            if (!addNew)
            {
                // A negative handle means no data row is focused, as in an empty grid, so editing
                // does nothing.
                if (gridView1.FocusedRowHandle < 0)
                    return;
                row = gridView1.GetDataRow(gridView1.FocusedRowHandle);
            }
            Run(delegate
            {
                frmUI = null;
                OpenUI();
                if (frmUI == null)
                    return;
                // Both are set before ShowDialog because UIBase reads them in its Load handler.
                frmUI.isAddNew = addNew;
                frmUI.rowEdit = row;
                frmUI.ShowDialog(this);
            });
            // The list reloads whether the dialog saved, was cancelled or never opened.
            LoadData();
        }

        private void DeleteRow()
        {
            if (gridView1.FocusedRowHandle < 0)
                return;
            // Confirmation comes before the row is read, so answering No touches nothing.
            if (MessageEx.Show(Resources.ConfirmDelete, Resources.ConfirmCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) != DialogResult.Yes)
                return;
            DataRow row = gridView1.GetDataRow(gridView1.FocusedRowHandle);
            Run(delegate
            {
                // A result of 0 means the subclass refused the delete. The list reloads either
                // way.
                if (Delete(row) == 0)
                    MessageEx.Show(Resources.DeleteRefused, Resources.ErrorCaption, MessageBoxButtons.OK, MessageBoxIcon.Warning);
            });
            LoadData();
        }

        private void Print(Action report)
        {
            if (dtSource != null)
                Run(report);
        }

        private void Run(Action action)
        {
            try
            {
                // On a failed load the assignment is skipped, so the grid keeps its previous data.
                action();
            }
            catch (Exception ex)
            {
                MessageEx.Show(ex.Message, Resources.ErrorCaption, MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
        }

        /// <summary>
        /// The grid is added first, then the button bar and top panel. Under WinForms docking, the
        /// later-added Top and Bottom panels take their edges first and the Fill grid gets the
        /// space left. Buttons and captions pair by array position, and a grid double click acts
        /// like the edit button.
        /// </summary>
        private void InitializeComponent()
        {
            this.gridControl1 = new GridControl();
            this.gridView1 = new GridView();
            this.panelTop = new PanelControl();
            this.lblTitle = new LabelControl();
            this.lblTuNgay = new LabelControl();
            this.dateEditTuNgay = new DateEdit();
            this.lblDenNgay = new LabelControl();
            this.dateEditDenNgay = new DateEdit();
            this.checkEditLook = new CheckEdit();
            this.panelButtons = new FlowLayoutPanel();
            this.btnThem = new SimpleButton();
            this.btnSua = new SimpleButton();
            this.btnXoa = new SimpleButton();
            this.btnNap = new SimpleButton();
            this.btnIn = new SimpleButton();
            this.btnIn2 = new SimpleButton();
            this.btnDong = new SimpleButton();
            ((System.ComponentModel.ISupportInitialize)(this.gridControl1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridView1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.panelTop)).BeginInit();
            this.panelTop.SuspendLayout();
            this.panelButtons.SuspendLayout();
            this.SuspendLayout();
            // 
            // panelTop: title and date range
            // 
            this.panelTop.Controls.Add(this.lblTitle);
            this.panelTop.Controls.Add(this.lblTuNgay);
            this.panelTop.Controls.Add(this.dateEditTuNgay);
            this.panelTop.Controls.Add(this.lblDenNgay);
            this.panelTop.Controls.Add(this.dateEditDenNgay);
            this.panelTop.Controls.Add(this.checkEditLook);
            this.panelTop.Dock = DockStyle.Top;
            this.panelTop.Size = new Size(884, 72);
            this.lblTitle.Appearance.Font = new Font("Tahoma", 14F, FontStyle.Bold);
            this.lblTitle.Appearance.ForeColor = Color.Navy;
            this.lblTitle.Location = new Point(12, 8);
            this.lblTitle.Size = new Size(700, 24);
            this.lblTuNgay.Location = new Point(12, 45);
            this.lblTuNgay.Size = new Size(50, 13);
            this.lblTuNgay.Text = "Từ ngày";
            this.dateEditTuNgay.Location = new Point(68, 42);
            this.dateEditTuNgay.Size = new Size(110, 20);
            this.dateEditTuNgay.Properties.DisplayFormat.FormatString = "dd/MM/yyyy";
            this.dateEditTuNgay.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.dateEditTuNgay.Properties.EditFormat.FormatString = "dd/MM/yyyy";
            this.dateEditTuNgay.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.lblDenNgay.Location = new Point(196, 45);
            this.lblDenNgay.Size = new Size(56, 13);
            this.lblDenNgay.Text = "Đến ngày";
            this.dateEditDenNgay.Location = new Point(262, 42);
            this.dateEditDenNgay.Size = new Size(110, 20);
            this.dateEditDenNgay.Properties.DisplayFormat.FormatString = "dd/MM/yyyy";
            this.dateEditDenNgay.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.dateEditDenNgay.Properties.EditFormat.FormatString = "dd/MM/yyyy";
            this.dateEditDenNgay.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime;
            this.checkEditLook.Location = new Point(392, 42);
            this.checkEditLook.Size = new Size(160, 19);
            this.checkEditLook.Properties.Caption = "Phiếu đã khóa";
            // 
            // gridControl1
            // 
            this.gridControl1.Dock = DockStyle.Fill;
            this.gridControl1.MainView = this.gridView1;
            this.gridControl1.Name = "gridControl1";
            this.gridControl1.ViewCollection.AddRange(new DevExpress.XtraGrid.Views.Base.BaseView[] { this.gridView1 });
            this.gridView1.GridControl = this.gridControl1;
            this.gridView1.Name = "gridView1";
            this.gridView1.OptionsBehavior.Editable = false;
            this.gridView1.OptionsView.ShowGroupPanel = false;
            this.gridView1.OptionsView.ColumnAutoWidth = false;
            this.gridView1.OptionsSelection.EnableAppearanceFocusedCell = false;
            this.gridView1.FocusRectStyle = DrawFocusRectStyle.RowFocus;
            this.gridView1.DoubleClick += delegate { ShowUI(false); };
            // 
            // panelButtons
            // 
            SimpleButton[] buttons = { btnThem, btnSua, btnXoa, btnNap, btnIn, btnIn2, btnDong };
            string[] texts = { "&Thêm", "&Sửa", "&Xóa", "&Nạp lại", "In &chi tiết", "In &tổng hợp", "Đó&ng" };
            for (int i = 0; i < buttons.Length; i++)
            {
                buttons[i].Size = new Size(90, 23);
                buttons[i].Text = texts[i];
                this.panelButtons.Controls.Add(buttons[i]);
            }
            this.btnThem.Click += delegate { ShowUI(true); };
            this.btnSua.Click += delegate { ShowUI(false); };
            this.btnXoa.Click += delegate { DeleteRow(); };
            this.btnNap.Click += delegate { LoadData(); };
            this.btnIn.Click += delegate { Print(InBaoCao); };
            this.btnIn2.Click += delegate { Print(InBaoCao2); };
            this.btnDong.Click += delegate { Close(); };
            this.panelButtons.Dock = DockStyle.Bottom;
            this.panelButtons.FlowDirection = FlowDirection.LeftToRight;
            this.panelButtons.Padding = new Padding(6);
            this.panelButtons.Size = new Size(884, 40);
            // 
            // ListBase
            // 
            this.ClientSize = new Size(884, 561);
            this.Controls.Add(this.gridControl1);
            this.Controls.Add(this.panelButtons);
            this.Controls.Add(this.panelTop);
            this.Name = "ListBase";
            ((System.ComponentModel.ISupportInitialize)(this.gridControl1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.gridView1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.panelTop)).EndInit();
            this.panelTop.ResumeLayout(false);
            this.panelButtons.ResumeLayout(false);
            this.ResumeLayout(false);
        }
    }
}
