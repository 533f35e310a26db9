/*
 * Lists warranty receipts in a grid on top of ListBase, which calls the overrides here to load
 * data, delete a row, open the entry form and print. Rows are fetched for the chosen date range,
 * the "IS" code, look and the current employee. Deletion is limited to rows owned by that
 * employee. Printing sends the grid's visible rows to a report.
 */
using System;
using DevExpress.XtraBars;
using BaseComponent;
using Braterel.Baohanh;
using BusinessObjects;
using BusinessLogic;
using System.Windows.Forms;
using DevExpress.XtraGrid.Views.Base;
using System.Data;
using Common;
using DevExpress.XtraGrid;

namespace Braterel.Baohanh
{
    public class baohanh3List : ListBase
    {
        private System.ComponentModel.IContainer components = null;

        public baohanh3List()
        {
            InitializeComponent();
            VisbleIn = false;
        }

        protected override void ListBase_Load(object sender, EventArgs e)
        {
            // Set before the base load runs, so that load can already read the type name.
            NameClass = (this.GetType()).ToString();
            base.ListBase_Load(sender, e);
            base.SetTitle("Danh sách phiếu nhận bảo hành NCC");
        }

        protected override bool ChonNgay_View()
        {
            return true;
        }
        // Lấy dữ liệu
        public override DataTable GetDataTable()
        {
            return BrateRelDatabaseFacade.GettbbaohanhBL().GetDataSet(ngay1, ngay2, "IS", look, CommonLib.manv).Tables[0];
        }

        protected override int Delete(DataRow r)
        {
            string refno = (string)r["RefNo"];
            string manv1 = (string)r["nhanvien1"];
            // The owner check ignores case; returning 0 reports that nothing was deleted.
            if (manv1.ToLower() != CommonLib.manv.ToLower())
                return 0;
            else
            {
            // Detail rows for this RefNo are removed before the header row with the same RefNo.
            BrateRelDatabaseFacade.GettbbaohanhctBL().Delete(refno);
            BrateRelDatabaseFacade.GettbbaohanhBL().Delete(refno);
            return 1;
            }
        }


        protected override void OpenUI()
        {
            frmUI=new baohanh3UI ();
        }

        protected override void InBaoCao()
        {
            // thực hiện call report 
            frmShowReport frm = null;
            frm = new frmShowReport("rptTkBaoHanhNcc_Ct", null);
            frm.AddParam("THỐNG KÊ BẢO HÀNH ĐÃ NHẬN TỪ NCC", "Title");
            frm.AddParam(ngay1, "date1");
            frm.AddParam(ngay2, "date2");
            // Clone copies only the schema, so the rows copied below are the only data the report
            // gets.
            DataTable dt = dtSource.Clone();
            // Only rows the grid currently shows are copied, in grid order; if a filter leaves 3
            // of 10 rows, the report gets 3.
            for (int i = 0; i <= gridView1.RowCount - 1; i++)
            {
                DataRow r = dt.NewRow();
                r.ItemArray = gridView1.GetDataRow(i).ItemArray;
                dt.Rows.Add(r);
            }
            DataSet ds = new DataSet();
            ds.Tables.Add(dt);
            frm.ds = ds;
            frm.Show();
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
