/*
 * Forwards every call, with its arguments unaltered, to one data-access object created in the
 * constructor. It covers lookup by a string key, plain and paged lists, several date-range report
 * queries, reference-number generation, and add, update and delete. Because nothing is checked
 * here, the data layer decides how date order, null strings and empty results are handled. There
 * are two Update overloads: one takes a whole record, the other takes a RefNo, a flag and a
 * string.
 */
using System;
using System.Collections.Generic;
using System.Data;
using BusinessObjects;
using DataAccess;

namespace BusinessLogic
{
    public class tbRepairBL
    {
        /// <summary>
        /// Assigned only in the constructor and shared by all methods.
        /// </summary>
        private tbRepairDA objtbRepairDA;

        public tbRepairBL()
        {
            objtbRepairDA = new tbRepairDA();
        }

        public tbRepair GetByRepairNo(string repairno)
        {
            return objtbRepairDA.GetByRepairNo(repairno);
        }

        public List<tbRepair> GetList()
        {
            return objtbRepairDA.GetList();
        }
        /// <summary>
        /// P1, P2 and mmyy are passed through unchanged, and the returned string is produced
        /// entirely by the data layer.
        /// </summary>
        public string GetNewRefNo(string P1, string P2, string mmyy)
        {
            return objtbRepairDA.GetNewRefNo(P1, P2, mmyy);
        }
        public DataSet GetDataSetB(string RefNo)
        {
            return objtbRepairDA.GetDataSetB(RefNo);
        }
        /// <summary>
        /// date1 and date2 are forwarded without checking their order, so a call with date1 after
        /// date2 reaches the data layer as is. GetDataSet2 and the report methods below behave the
        /// same way.
        /// </summary>
        public DataSet GetDataSet(DateTime date1, DateTime date2, string type)
        {
            return objtbRepairDA.GetDataSet(date1, date2, type);
        }
        public DataSet GetDataSet2(DateTime date1, DateTime date2, string type)
        {
            return objtbRepairDA.GetDataSet2(date1, date2, type);
        }
        public DataSet GetDataset_Report1(DateTime date1, DateTime date2, string manv, string makh)
        {
            return objtbRepairDA.GetDataset_Report1(date1, date2, manv, makh);
        }
        public DataSet GetDataset_TongHopDVSC(DateTime date1, DateTime date2, string manv)
        {
            return objtbRepairDA.GetDataset_TongHopDVSC(date1, date2, manv);
        }
        /// <summary>
        /// Unlike the other date queries, this signature puts the dates after loai and masp, so
        /// callers passing arguments by position must keep that order.
        /// </summary>
        public DataSet GetSanPhamDv(int loai, string masp, DateTime tungay, DateTime denngay)
        {
            return objtbRepairDA.GetSanPhamDv(loai, masp, tungay, denngay);
        }
        public DataSet GetDataset_Report2(DateTime date1, DateTime date2, string manv, string makh)
        {
            return objtbRepairDA.GetDataset_Report2(date1, date2, manv, makh);
        }
        public DataSet GetDataset_Report3(DateTime date1, DateTime date2, string manv, string makh)
        {
            return objtbRepairDA.GetDataset_Report3(date1, date2, manv, makh);
        }
        public DataSet GetDataset_Report4(DateTime date1, DateTime date2, string manv, string makh)
        {
            return objtbRepairDA.GetDataset_Report4(date1, date2, manv, makh);
        }
        public List<tbRepair> GetListPaged(int recperpage, int pageindex)
        {
            return objtbRepairDA.GetListPaged(recperpage, pageindex);
        }

        public DataSet GetDataSetPaged(int recperpage, int pageindex)
        {
            return objtbRepairDA.GetDataSetPaged(recperpage, pageindex);
        }

        public int Add(tbRepair obj_tbrepair)
        {
            return objtbRepairDA.Add(obj_tbrepair);
        }

        public void Update(tbRepair obj_tbrepair)
        {
            objtbRepairDA.Update(obj_tbrepair);
        }

        public void Delete(string repairno)
        {
            objtbRepairDA.Delete(repairno);
        }
        /// <summary>
        /// Cập nhật trạng thái báo giá
        /// </summary>
        public void Update(string RefNo, bool F, string tinhtrang)
        {
            // This overload is chosen over Update(tbRepair) whenever the call passes a string, a
            // bool and a string. All three values reach the data layer unchanged.
            objtbRepairDA.Update(RefNo, F, tinhtrang);
        }
    }

}
