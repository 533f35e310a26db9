/*
 * Lists tbbaohanh records for ngay1–ngay2 with code "OS", fetched through GetDataSet2 instead of
 * GetDataSet, and narrowed by look and CommonLib.manv. Rows are coloured only by foreground, from
 * R_date and P4. Delete lets only the row's own nhanvien1 remove it, clearing the ct rows before
 * the main record. Both report methods copy the rows the grid currently shows and pass the date
 * range but no Title parameter.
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
	public class baohanh2List : BaseComponent.ListBase
	{
		private System.ComponentModel.IContainer components = null;

        public baohanh2List()
		{
            InitializeComponent();
        }
        protected override void ListBase_Load(object sender, EventArgs e)
        {
            // Assigned before the base load runs, so the base gets "Braterel.Baohanh.baohanh2List"
            // during load.
            NameClass = this.GetType().ToString();
            base.ListBase_Load(sender, e);
            SetTitle("Danh sách phiếu xuất bảo hành NCC");
        }
    

        protected override bool ChonNgay_View()
        {
            return true;
        }
        protected override void gridView1_RowStyle(object sender, RowStyleEventArgs e)
        {
            base.gridView1_RowStyle(sender, e);

            // Only rows with a non-negative handle, which are data rows, are styled. No background
            // is set here.
            if (e.RowHandle > -1)
            {
                // The text turns red when R_date is on or before CommonLib.currentdate and orange
                // when it is at most one day later, both only while P4 is false. With currentdate
                // D, D+1 gives orange and D+2 gives no change.
                if (((DateTime)(this.gridView1.GetDataRow(e.RowHandle)["R_date"]) <= CommonLib.currentdate) && !(bool)(this.gridView1.GetDataRow(e.RowHandle)["P4"]))
                {
                    e.Appearance.ForeColor = Color.Red;
                }
                else if (((DateTime)(this.gridView1.GetDataRow(e.RowHandle)["R_date"]) <= CommonLib.currentdate.AddDays(1)) && !(bool)(this.gridView1.GetDataRow(e.RowHandle)["P4"]))
                {
                    e.Appearance.ForeColor = Color.Orange;
                }

            }
        }
        public override DataTable GetDataTable()
        {
           return BrateRelDatabaseFacade.GettbbaohanhBL().GetDataSet2(ngay1, ngay2, "OS",look, CommonLib.manv).Tables[0];
        }
        protected override int Delete(DataRow r)
        {
            string szRefNo = (string)r["RefNo"];
            string nhanvien1 = (string)r["nhanvien1"];
            // A row whose nhanvien1 differs, ignoring case, returns 0 with nothing deleted.
            if (nhanvien1.ToLower() != CommonLib.manv.ToLower()) return 0;
            BrateRelDatabaseFacade.GettbbaohanhctBL().Delete(szRefNo);
            BrateRelDatabaseFacade.GettbbaohanhBL().Delete(szRefNo);          
            return 1;
            
        }
        protected override void OpenUI()
        {
            frmUI = new baohanh2UI();
        }
        protected override void InBaoCao()
        {
            frmShowReport frmDoiChieuKetChuyenTiGia = null;
            frmDoiChieuKetChuyenTiGia = new frmShowReport("rptTkBaoHanhNcc_Ct", null);

            frmDoiChieuKetChuyenTiGia.AddParam(ngay1, "date1");
            frmDoiChieuKetChuyenTiGia.AddParam(ngay2, "date2");
             // Only the schema is cloned. Rows for grid handles 0 to RowCount-1 are then copied as
             // values, so the report follows the grid's current filter and sort.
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
            // This uses the same row copy as InBaoCao, but for the "rptTkBaoHanhNcc_Th" layout.
            frmDoiChieuKetChuyenTiGia = new frmShowReport("rptTkBaoHanhNcc_Th", null);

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
