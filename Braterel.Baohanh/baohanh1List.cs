/*
 * Lists records from the tbbaohanh business object for the range ngay1–ngay2 with code "IC",
 * narrowed by look and the current user CommonLib.manv. GetDataTable fills the grid,
 * gridView1_RowStyle colours each row from its R_date and P2/P3/P4 columns, and Delete removes a
 * record only for its own nhanvien1. InBaoCao and InBaoCao2 send the rows the grid currently shows
 * to two report layouts that share the same title and date parameters.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using System.Data;

using BaseComponent;
using BusinessLogic;
using DevExpress.XtraEditors;
using Common;
using DevExpress.Utils;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.XtraGrid;

namespace Braterel.Baohanh
{
	public class baohanh1List : BaseComponent.ListBase
	{
		private System.ComponentModel.IContainer components = null;

        public baohanh1List()
		{
            InitializeComponent();
        }
        protected override void ListBase_Load(object sender, EventArgs e)
        {
            // Set before the base load runs, so the base sees the full type name,
            // "Braterel.Baohanh.baohanh1List", while loading.
            NameClass = this.GetType().ToString();
            base.ListBase_Load(sender, e);
            SetTitle("Danh sách phiếu nhận bảo hành KH");
        }
    

        protected override bool ChonNgay_View()
        {
            return true;
        }
        protected override void gridView1_RowStyle(object sender, RowStyleEventArgs e)
        {
            base.gridView1_RowStyle(sender, e);

            // Negative handles are group or new-item rows, which have no DataRow, so only data
            // rows are styled.
            if (e.RowHandle > -1)
            {
                // The text turns red when R_date is on or before CommonLib.currentdate and yellow
                // when it is at most one day later, but only while P4 is false. With currentdate
                // D, an R_date of D+1 gives yellow and D+2 leaves the colour unchanged. R_date and
                // P4 must not be DBNull, or these casts throw.
                if (((DateTime)(this.gridView1.GetDataRow(e.RowHandle)["R_date"]) <= CommonLib.currentdate) && !(bool)(this.gridView1.GetDataRow(e.RowHandle)["P4"]))
                {
                    e.Appearance.ForeColor = Color.Red;
                }
                else if (((DateTime)(this.gridView1.GetDataRow(e.RowHandle)["R_date"]) <= CommonLib.currentdate.AddDays(1)) && !(bool)(this.gridView1.GetDataRow(e.RowHandle)["P4"]))
                {
                    e.Appearance.ForeColor = Color.Yellow;
                }

                // The background is LightCyan when none of P2, P3 or P4 is set, LightBlue when
                // only P2 is set, and Wheat when P3 is set but P4 is not. Any row with P4 set gets
                // LightSalmon.
                if (!(bool)this.gridView1.GetDataRow(e.RowHandle)["P2"] && !(bool)this.gridView1.GetDataRow(e.RowHandle)["P3"] && !(bool)this.gridView1.GetDataRow(e.RowHandle)["P4"])
                {
                    e.Appearance.BackColor = Color.LightCyan;
                }
                else if (!(bool)this.gridView1.GetDataRow(e.RowHandle)["P3"] && !(bool)this.gridView1.GetDataRow(e.RowHandle)["P4"])
                {
                    e.Appearance.BackColor = Color.LightBlue;
                }
                else if (!(bool)this.gridView1.GetDataRow(e.RowHandle)["P4"])
                {
                    e.Appearance.BackColor = Color.Wheat;
                }
                else
                {
                    e.Appearance.BackColor = Color.LightSalmon;
                }
            }
        }
        public override DataTable GetDataTable()
        {
           return BrateRelDatabaseFacade.GettbbaohanhBL().GetDataSet(ngay1, ngay2, "IC",look,CommonLib.manv).Tables[0];
        }
        protected override int Delete(DataRow r)
        {
            string szRefNo = (string)r["RefNo"];
            string nhanvien1 = (string)r["nhanvien1"];
            // The owner check ignores case. A row owned by another user is left alone and 0 is
            // returned, while 1 is returned after both deletes.
            if (nhanvien1.ToLower() != CommonLib.manv.ToLower()) return 0;
            // The ct object's rows for this RefNo are deleted before the main record.
            BrateRelDatabaseFacade.GettbbaohanhctBL().Delete(szRefNo);
            BrateRelDatabaseFacade.GettbbaohanhBL().Delete(szRefNo);          
            return 1;
            
        }
        protected override void OpenUI()
        {
            frmUI = new baohanh1UI();
        }
        protected override void InBaoCao()
        {
            frmShowReport frmDoiChieuKetChuyenTiGia = null;
            frmDoiChieuKetChuyenTiGia = new frmShowReport("rptTkBaoHanhKh_Ct", null);
            frmDoiChieuKetChuyenTiGia.AddParam("THỐNG KÊ BẢO HÀNH ĐÃ NHẬN CỦA KHÁCH HÀNG", "Title");

            frmDoiChieuKetChuyenTiGia.AddParam(ngay1, "date1");
            frmDoiChieuKetChuyenTiGia.AddParam(ngay2, "date2");
            // Clone copies only the schema. The loop takes handles 0 to RowCount-1, so the report
            // holds the grid's filtered and sorted rows, not all of dtSource. Values go into new
            // rows because a DataRow cannot belong to two tables.
            DataTable dtCopy = this.dtSource.Clone();
            for (int i = 0; i <= this.gridView1.RowCount - 1; i++)
            {
                DataRow r = dtCopy.NewRow();
                r.ItemArray = this.gridView1.GetDataRow(i).ItemArray;
                dtCopy.Rows.Add(r);
            }

            DataSet dataSet = new DataSet();
            dataSet.Tables.Add(dtCopy);
            frmDoiChieuKetChuyenTiGia.ds = dataSet;
            frmDoiChieuKetChuyenTiGia.Show();

        }
        protected override void InBaoCao2()
        {
            frmShowReport frmDoiChieuKetChuyenTiGia = null;
            // This builds the same data and parameters as InBaoCao, but for the
            // "rptTkBaoHanhKh_Th" layout.
            frmDoiChieuKetChuyenTiGia = new frmShowReport("rptTkBaoHanhKh_Th", null);
            frmDoiChieuKetChuyenTiGia.AddParam("THỐNG KÊ BẢO HÀNH ĐÃ NHẬN CỦA KHÁCH HÀNG", "Title");

            frmDoiChieuKetChuyenTiGia.AddParam(ngay1, "date1");
            frmDoiChieuKetChuyenTiGia.AddParam(ngay2, "date2");
            DataTable dtCopy = this.dtSource.Clone();
            for (int i = 0; i <= this.gridView1.RowCount - 1; i++)
            {
                DataRow r = dtCopy.NewRow();
                r.ItemArray = this.gridView1.GetDataRow(i).ItemArray;
                dtCopy.Rows.Add(r);
            }

            DataSet dataSet = new DataSet();
            dataSet.Tables.Add(dtCopy);
            frmDoiChieuKetChuyenTiGia.ds = dataSet;
            frmDoiChieuKetChuyenTiGia.Show();

        }
        protected override void Dispose(bool disposing)
		{
            if (disposing && (components != null))
			{
                components.Dispose();
				}
			base.Dispose(disposing);
			}

        private void InitializeComponent()
		{
            this.components = new System.ComponentModel.Container();
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			this.Text = "Form1";
			}
	}
}
