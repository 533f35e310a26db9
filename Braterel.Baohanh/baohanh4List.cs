/*
 * Lists tbbaohanh records for ngay1–ngay2 with code "OC", narrowed by look and CommonLib.manv.
 * There is no row-style override, so rows keep the base styling. Delete lets only the row's own
 * nhanvien1 remove it, clearing the ct rows first. Only InBaoCao is overridden, and it reuses the
 * "rptTkBaoHanhKh_Ct" layout with its own title.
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
	public class baohanh4List : BaseComponent.ListBase
	{
		private System.ComponentModel.IContainer components = null;

        public baohanh4List()
		{
            InitializeComponent();
            // Set after InitializeComponent, for this list only.
            VisbleIn = false;
        }
        protected override void ListBase_Load(object sender, EventArgs e)
        {
            // Assigned before the base load, so the base sees "Braterel.Baohanh.baohanh4List".
            NameClass = this.GetType().ToString();
            base.ListBase_Load(sender, e);
            SetTitle("Danh sách phiếu xuất bảo hành KH");
        }
    

        protected override bool ChonNgay_View()
        {
            return true;
        }
        public override DataTable GetDataTable()
        {
           return BrateRelDatabaseFacade.GettbbaohanhBL().GetDataSet(ngay1, ngay2, "OC",look, CommonLib.manv).Tables[0];
        }
        protected override int Delete(DataRow r)
        {
            string szRefNo = (string)r["RefNo"];
            string nhanvien1 = (string)r["nhanvien1"];
            // The comparison ignores case. A mismatch returns 0 and deletes nothing, while a match
            // deletes the ct rows and then the main record, then returns 1.
            if (nhanvien1.ToLower() != CommonLib.manv.ToLower()) return 0;
            BrateRelDatabaseFacade.GettbbaohanhctBL().Delete(szRefNo);
            BrateRelDatabaseFacade.GettbbaohanhBL().Delete(szRefNo);          
            return 1;
            
        }
        protected override void OpenUI()
        {
            frmUI = new baohanh4UI();
        }
        protected override void InBaoCao()
        {
            frmShowReport frmDoiChieuKetChuyenTiGia = null;
            frmDoiChieuKetChuyenTiGia = new frmShowReport("rptTkBaoHanhKh_Ct", null);
            frmDoiChieuKetChuyenTiGia.AddParam("THỐNG KÊ BẢO HÀNH ĐÃ TRẢ KHÁCH HÀNG", "Title");

            frmDoiChieuKetChuyenTiGia.AddParam(ngay1, "date1");
            frmDoiChieuKetChuyenTiGia.AddParam(ngay2, "date2");
            // The clone takes only the schema. The grid's shown rows, handles 0 to RowCount-1, are
            // copied as values into new rows, so filtering and sorting in the grid carry into the
            // report.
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
