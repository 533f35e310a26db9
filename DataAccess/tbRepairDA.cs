/*
 * Reads and writes tbRepair records and runs the repair report and statistics procedures. Records
 * are keyed by the string RepairNo. GetByRepairNo, GetList and GetListPaged pass reader rows
 * through Populate. The report methods return DataSets straight from their procedures for the
 * caller to bind or read. GetNewRefNo asks the NewRepairNo procedure for the next key, which a
 * caller can set as RepairNo before calling Add. Add and the full Update send every mapped field
 * plus TinhTrang. The three-argument Update changes only Finish, Edit_date and TinhTrang. There is
 * no instance state.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using BusinessObjects;
using System.Transactions;

namespace DataAccess
{
    public class tbRepairDA
    {
        
        public tbRepairDA() {}

        /// <summary>
        /// Fills a new tbRepair from the current row by column name. Every column must be non-NULL
        /// and of the exact unboxed type: datetime for the two dates, decimal for Sum_Cost,
        /// TienDiChuyen and SoKm, bit for Finish, int for Repair_Time_Len. Otherwise the cast
        /// throws InvalidCastException. TinhTrang is not read here, although Add and both Update
        /// methods write it.
        /// </summary>
        public tbRepair Populate(IDataReader myReader)
        {
            tbRepair myItem = new tbRepair();

            //Fields
            myItem.RepairNo = (string)myReader["RepairNo"];
            
            myItem.Create_date = (DateTime)myReader["Create_date"];
            
            myItem.CustomerID = (string)myReader["CustomerID"];
            
            myItem.Customer_Name = (string)myReader["Customer_Name"];
            
            myItem.Customer_Tel = (string)myReader["Customer_Tel"];
            
            myItem.Customer_Email = (string)myReader["Customer_Email"];
            
            myItem.Customer_Add = (string)myReader["Customer_Add"];
            
            myItem.Sum_Cost = (decimal)myReader["Sum_Cost"];
            
            myItem.JobID = (string)myReader["JobID"];
            
            myItem.StaffID = (string)myReader["StaffID"];
            
            myItem.Repair_Type = (string)myReader["Repair_Type"];
            
            myItem.Finish = (bool)myReader["Finish"];
            
            myItem.Notes = (string)myReader["Notes"];
            
            myItem.Repair_Time_Len = (int)myReader["Repair_Time_Len"];
            
            myItem.Edit_date = (DateTime)myReader["Edit_date"];
            
            myItem.Repair_Staff = (string)myReader["Repair_Staff"];
            
            myItem.Repair_detail = (string)myReader["Repair_detail"];
            
            myItem.Chinhanh = (string)myReader["Chinhanh"];
            
            myItem.masp = (string)myReader["masp"];
            
            myItem.Serial = (string)myReader["Serial"];
            
            myItem.Note_SuCo = (string)myReader["Note_SuCo"];
            
            myItem.TienDiChuyen = (decimal)myReader["TienDiChuyen"];
            
            myItem.KhachhangID = (string)myReader["KhachhangID"];
            
            myItem.Repair_cauhinh = (string)myReader["Repair_cauhinh"];
            
            myItem.SoKm = (decimal)myReader["SoKm"];
            

            return myItem;
        }

        public tbRepair GetByRepairNo(string repairno) {

            // Returns the first matching row, or null when RepairNo matches nothing. The using
            // block disposes the reader either way.
            using (IDataReader myReader = SqlHelper.ExecuteReader(Data.ConnectionString, CommandType.StoredProcedure, "sproc_tbRepair_GetByRepairNo", Data.CreateParameter("RepairNo", repairno)))
            {
                if (myReader.Read())
                {
                    return Populate(myReader);
                }

                return null;
            }
        }

        public List<tbRepair> GetList() {
            // Calls sproc_tbRepair_Get with no parameters. GetDataSet calls the same procedure
            // with date1, date2 and type.
            IDataReader myReader = SqlHelper.ExecuteReader(Data.ConnectionString, CommandType.StoredProcedure, "sproc_tbRepair_Get");
            List<tbRepair> items;

            using (myReader)
            {
                // An empty result yields an empty list, and the using block disposes the reader
                // even if Populate throws.
                items = new List<tbRepair>();

                while (myReader.Read())
                {
                    items.Add(Populate(myReader));
                }
            }
            return items;
        }

        /// <summary>
        /// Returns the first column of the first row that NewRepairNo produces, as text. The mmyy
        /// argument is bound to the procedure parameter named "yymm", so its format must match what
        /// that procedure expects.
        /// </summary>
        public string GetNewRefNo(string P1, string P2, string mmyy)
        {
            // Tables[0] throws IndexOutOfRangeException if the procedure returns no result set.
            DataTable tb = SqlHelper.ExecuteDataSet(Data.ConnectionString, CommandType.StoredProcedure
                , "NewRepairNo", Data.CreateParameter("P1",P1),Data.CreateParameter("P2",P2),Data.CreateParameter("yymm",mmyy)).Tables[0];
            // A result set with no rows gives string.Empty rather than null, so callers test for
            // an empty string.
            if (tb != null && tb.Rows.Count > 0) return tb.Rows[0][0].ToString(); else return string.Empty;
        }

        /// <summary>
        /// Runs the same procedure as GetByRepairNo but returns the raw DataSet, including any
        /// columns Populate does not map.
        /// </summary>
        public DataSet GetDataSetB(string RefNo)
        {
            return SqlHelper.ExecuteDataSet(Data.ConnectionString, CommandType.StoredProcedure
                , "sproc_tbRepair_GetByRepairNo", Data.CreateParameter("RepairNo",RefNo));
        }

        /// <summary>
        /// Passes the date range and type to sproc_tbRepair_Get. How the range bounds and type
        /// filter are applied is up to that procedure.
        /// </summary>
        public DataSet GetDataSet(DateTime date1, DateTime date2, string type)
        {
            return SqlHelper.ExecuteDataSet(Data.ConnectionString, CommandType.StoredProcedure
                , "sproc_tbRepair_Get",Data.CreateParameter("date1",date1),Data.CreateParameter("date2",date2)
                ,Data.CreateParameter("type",type));
        }

        /// <summary>
        /// Same parameters as GetDataSet, but sent to sproc_tbRepair2_Get.
        /// </summary>
        public DataSet GetDataSet2(DateTime date1, DateTime date2, string type)
        {
            return SqlHelper.ExecuteDataSet(Data.ConnectionString, CommandType.StoredProcedure
                , "sproc_tbRepair2_Get", Data.CreateParameter("date1", date1), Data.CreateParameter("date2", date2)
                , Data.CreateParameter("type", type));
        }

        /// <summary>
        /// Report1, Report2 and Report3 all take the same four filters. They differ only in the
        /// procedure they call.
        /// </summary>
        public DataSet GetDataset_Report1(System.DateTime date1, System.DateTime date2, string manv, string makh)
        {
            return SqlHelper.ExecuteDataSet(Data.ConnectionString, CommandType.StoredProcedure
                    , "proc_Repair_Report1", Data.CreateParameter("date1", date1), Data.CreateParameter("date2", date2)
                    , Data.CreateParameter("manv", manv),Data.CreateParameter("makh",makh));
        }

        /// <summary>
        /// Filters by date range and manv only. There is no makh filter, unlike the report methods.
        /// </summary>
        public DataSet GetDataset_TongHopDVSC(System.DateTime date1, System.DateTime date2, string manv)
        {
            return SqlHelper.ExecuteDataSet(Data.ConnectionString, CommandType.StoredProcedure
                    , "proc_TongHopDVSC", Data.CreateParameter("date1", date1), Data.CreateParameter("date2", date2)
                    , Data.CreateParameter("manv", manv));
        }

        /// <summary>
        /// Sends loai, masp and the date range under the procedure's own names Loai, Masp, TuNgay
        /// and DenNgay.
        /// </summary>
        public DataSet GetSanPhamDv(int loai, string masp, DateTime tungay, DateTime denngay)
        {
            return SqlHelper.ExecuteDataSet(Data.ConnectionString, CommandType.StoredProcedure
                    , "Tk_SuaChua", Data.CreateParameter("Loai", loai), Data.CreateParameter("Masp", masp)
                    , Data.CreateParameter("TuNgay", tungay),Data.CreateParameter("DenNgay",denngay));
        }

        public DataSet GetDataset_Report2(System.DateTime date1, System.DateTime date2, string manv, string makh)
        {
            return SqlHelper.ExecuteDataSet(Data.ConnectionString, CommandType.StoredProcedure
                    , "proc_Repair_Report2", Data.CreateParameter("date1", date1), Data.CreateParameter("date2", date2)
                    , Data.CreateParameter("manv", manv), Data.CreateParameter("makh", makh));
        }

        public DataSet GetDataset_Report3(System.DateTime date1, System.DateTime date2, string manv, string makh)
        {
            return SqlHelper.ExecuteDataSet(Data.ConnectionString, CommandType.StoredProcedure
                    , "proc_Repair_Report3", Data.CreateParameter("date1", date1), Data.CreateParameter("date2", date2)
                    , Data.CreateParameter("manv", manv), Data.CreateParameter("makh", makh));
        }

        /// <summary>
        /// Report4 calls proc_Repair_Report_th rather than a numbered procedure.
        /// </summary>
        public DataSet GetDataset_Report4(System.DateTime date1, System.DateTime date2, string manv, string makh)
        {
            return SqlHelper.ExecuteDataSet(Data.ConnectionString, CommandType.StoredProcedure
                    , "proc_Repair_Report_th", Data.CreateParameter("date1", date1), Data.CreateParameter("date2", date2)
                    , Data.CreateParameter("manv", manv), Data.CreateParameter("makh", makh));
        }

        public List<tbRepair> GetListPaged(int recperpage, int pageindex)
        {
            // Page size and page index go straight to sproc_tbRepair_GetPaged, and the rows that
            // come back are mapped with Populate. An out-of-range page yields an empty list.
            IDataReader myReader = SqlHelper.ExecuteReader(Data.ConnectionString, CommandType.StoredProcedure, "sproc_tbRepair_GetPaged", Data.CreateParameter("recperpage", recperpage), Data.CreateParameter("pageindex", pageindex));
            List<tbRepair> items;

            using (myReader)
            {
                items = new List<tbRepair>();

                while (myReader.Read())
                {
                    items.Add(Populate(myReader));
                }
            }
            return items;
        }

        public DataSet GetDataSetPaged(int recperpage, int pageindex)
        {
            return SqlHelper.ExecuteDataSet(Data.ConnectionString, CommandType.StoredProcedure, "sproc_tbRepair_GetPaged", Data.CreateParameter("recperpage", recperpage), Data.CreateParameter("pageindex", pageindex));
        }

        /// <summary>
        /// RepairNo must already be set on obj, for example from GetNewRefNo, because it is sent as
        /// an ordinary input and nothing is read back. The method returns 0 on every completed
        /// call.
        /// </summary>
        public int Add(tbRepair obj)
        {
            SqlHelper.ExecuteNonQuery(Data.ConnectionString, CommandType.StoredProcedure, "sproc_tbRepair_Add",
              Data.CreateParameter("RepairNo",obj.RepairNo),
              Data.CreateParameter("Create_date",obj.Create_date),
              Data.CreateParameter("CustomerID",obj.CustomerID),
              Data.CreateParameter("Customer_Name",obj.Customer_Name),
              Data.CreateParameter("Customer_Tel",obj.Customer_Tel),
              Data.CreateParameter("Customer_Email",obj.Customer_Email),
              Data.CreateParameter("Customer_Add",obj.Customer_Add),
              Data.CreateParameter("Sum_Cost",obj.Sum_Cost),
              Data.CreateParameter("JobID",obj.JobID),
              Data.CreateParameter("StaffID",obj.StaffID),
              Data.CreateParameter("Repair_Type",obj.Repair_Type),
              Data.CreateParameter("Finish",obj.Finish),
              Data.CreateParameter("Notes",obj.Notes),
              Data.CreateParameter("Repair_Time_Len",obj.Repair_Time_Len),
              Data.CreateParameter("Edit_date", obj.Edit_date),
              Data.CreateParameter("Repair_detail",obj.Repair_detail),
              Data.CreateParameter("Repair_Staff",obj.Repair_Staff),
              Data.CreateParameter("Chinhanh",obj.Chinhanh),
              Data.CreateParameter("masp",obj.masp),
              Data.CreateParameter("Serial",obj.Serial),
              Data.CreateParameter("Note_SuCo",obj.Note_SuCo),
              Data.CreateParameter("TienDiChuyen",obj.TienDiChuyen),
              Data.CreateParameter("Repair_cauhinh",obj.Repair_cauhinh),
              Data.CreateParameter("KhachhangID",obj.KhachhangID),
              Data.CreateParameter("SoKm",obj.SoKm),
              Data.CreateParameter("TinhTrang",obj.TinhTrang));
            return 0;
        }

        public void Update(tbRepair obj)
        {
            // Rewrites every mapped field, including Create_date and Edit_date, from the object's
            // current values. A stale object therefore overwrites newer data in those columns.
            SqlHelper.ExecuteNonQuery(Data.ConnectionString, CommandType.StoredProcedure, "sproc_tbRepair_Update",
              Data.CreateParameter("RepairNo",obj.RepairNo),
              Data.CreateParameter("Create_date",obj.Create_date),
              Data.CreateParameter("CustomerID",obj.CustomerID),
              Data.CreateParameter("Customer_Name",obj.Customer_Name),
              Data.CreateParameter("Customer_Tel",obj.Customer_Tel),
              Data.CreateParameter("Customer_Email",obj.Customer_Email),
              Data.CreateParameter("Customer_Add",obj.Customer_Add),
              Data.CreateParameter("Sum_Cost",obj.Sum_Cost),
              Data.CreateParameter("JobID",obj.JobID),
              Data.CreateParameter("StaffID",obj.StaffID),
              Data.CreateParameter("Repair_Type",obj.Repair_Type),
              Data.CreateParameter("Finish",obj.Finish),
              Data.CreateParameter("Notes",obj.Notes),
              Data.CreateParameter("Repair_Time_Len",obj.Repair_Time_Len),
              Data.CreateParameter("Edit_date",obj.Edit_date),
              Data.CreateParameter("Repair_detail",obj.Repair_detail),
              Data.CreateParameter("Repair_Staff",obj.Repair_Staff),
              Data.CreateParameter("Chinhanh",obj.Chinhanh),
              Data.CreateParameter("masp",obj.masp),
              Data.CreateParameter("Serial",obj.Serial),
              Data.CreateParameter("Note_SuCo",obj.Note_SuCo),
              Data.CreateParameter("TienDiChuyen",obj.TienDiChuyen),
              Data.CreateParameter("Repair_cauhinh",obj.Repair_cauhinh),
              Data.CreateParameter("KhachhangID",obj.KhachhangID),
              Data.CreateParameter("SoKm",obj.SoKm),
              Data.CreateParameter("TinhTrang",obj.TinhTrang));
        }

        public void Delete(string repairno)
        {
            // Deletes by the string RepairNo key, not a numeric ID.
            SqlHelper.ExecuteNonQuery(Data.ConnectionString, CommandType.StoredProcedure, "sproc_tbRepair_Delete", Data.CreateParameter("RepairNo", repairno));
        }

        /// <summary>
        /// Finish and TinhTrang are bound as parameters, and Edit_date is set from the database
        /// server's clock by getdate(), not from the client. All other columns stay as they are. A
        /// RepairNo that matches nothing updates no rows, and the affected-row count is not
        /// returned.
        /// </summary>
        public void Update(string RefNo, bool F,string tinhtrang)
        {
            SqlHelper.ExecuteNonQuery(Data.ConnectionString, CommandType.Text
                            , "update tbRepair set [Finish]=@F,[Edit_date]=getdate(),TinhTrang=@TinhTrang  where [RepairNo]=@RefNo"
                            , Data.CreateParameter("RefNo", RefNo), Data.CreateParameter("F",F)
                            ,Data.CreateParameter("TinhTrang",tinhtrang));
        }
    }
}
