/*
 * Reads and writes the work-item detail rows of a repair in table tbRepair_detail_3, mostly
 * through stored procedures. Each method opens its own call through SqlHelper with
 * Data.ConnectionString, so the methods share no state and need no call order.
 */
#region using
using System.Data;
using System.Data.SqlClient;
using BusinessObjects;

#endregion

namespace DataAccess
{
    public class tbRepair_detail_CongViecDal
    {
        /// <summary>
        /// The id is sent as the RepairNo parameter, so this returns every detail row of one repair
        /// number, not a single row.
        /// </summary>
        public DataSet SelectById(string id)
        {
            return SqlHelper.ExecuteDataSet(Data.ConnectionString, CommandType.StoredProcedure
                , "tbRepair_detail_3_Select"
                , Data.CreateParameter("RepairNo", id));
        }
        //Add new
        public int Add(tbRepair_detail_CongViec obj)
        {

            SqlHelper.ExecuteNonQuery(Data.ConnectionString, CommandType.StoredProcedure, "tbRepair_detail_3_Insert"
                , Data.CreateParameter("RepairNo", obj.RepairNo)
                , Data.CreateParameter("MaCv", obj.MaCv)
                , Data.CreateParameter("SoLuong", obj.SoLuong)
                , Data.CreateParameter("DonGia", obj.DonGia)
                , Data.CreateParameter("ThanhTien", obj.ThanhTien)
                , Data.CreateParameter("GhiChu", obj.GhiChu)
                );
            // The result is the constant 1, not the row count from the call above.
            return 1;
        }
        // update
        public void Update(tbRepair_detail_CongViec obj)
        {
            // The row is chosen by obj.Id, and its other columns are overwritten with the values
            // on obj.
            SqlHelper.ExecuteNonQuery(Data.ConnectionString, CommandType.StoredProcedure, "tbRepair_detail_3_Update"
                , Data.CreateParameter("Id", obj.Id)
                , Data.CreateParameter("RepairNo", obj.RepairNo)
                , Data.CreateParameter("MaCv", obj.MaCv)
                , Data.CreateParameter("SoLuong", obj.SoLuong)
                , Data.CreateParameter("DonGia", obj.DonGia)
                , Data.CreateParameter("ThanhTien", obj.ThanhTien)
                , Data.CreateParameter("GhiChu", obj.GhiChu)
                );
        }
        //Delete
        public void Delete(string RefNo)
        {
            // This removes every row with the given RepairNo and passes the value as parameter
            // @RefNo.
            SqlHelper.ExecuteNonQuery(Data.ConnectionString, CommandType.Text, "Delete tbRepair_detail_3 where RepairNo=@RefNo "
                , Data.CreateParameter("RefNo", RefNo));
        }
        /// <summary>
        /// An int argument picks this overload, which deletes one row by its ID through a stored
        /// procedure.
        /// </summary>
        public void Delete(int id)
        {
            SqlHelper.ExecuteNonQuery(Data.ConnectionString, CommandType.StoredProcedure, "tbRepair_detail_3_Delete"
                , Data.CreateParameter("ID", id));
        }
    }
}
