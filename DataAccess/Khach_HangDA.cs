/*
 * Loads and saves Khach_Hang records through stored procedures, mapping each reader row to an
 * object in Populate. GetByID and the two list methods feed rows into Populate. The DataSet
 * methods return results without mapping them. Add and Update first replace a blank address or
 * phone with "." and then send the object's properties as parameters. Add reads the generated
 * customer code back through an output parameter. No state is kept between calls.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using BusinessObjects;
using System.Transactions;

namespace DataAccess
{
    public class Khach_HangDA
    {
        
        public Khach_HangDA() {}

        /// <summary>
        /// Builds a Khach_Hang from the current row by column name. Each column must be non-NULL
        /// and of the exact cast type (bigint ID, string text fields), or the unboxing cast throws
        /// InvalidCastException.
        /// </summary>
        public Khach_Hang Populate(IDataReader myReader)
        {
            Khach_Hang myItem = new Khach_Hang();

            //Fields
            myItem.ID = (long)myReader["ID"];
            
            myItem.MaKh = (string)myReader["MaKh"];
            
            myItem.TenKh = (string)myReader["TenKh"];
            
            myItem.Dia_chi = (string)myReader["Dia_chi"];
            
            myItem.Madv = (string)myReader["Madv"];
            
            myItem.Tel = (string)myReader["Tel"];
            

            return myItem;
        }

        public Khach_Hang GetByID(long id) {

            // Only the first row is used, and null means the ID matched nothing. The reader is
            // disposed on either return.
            using (IDataReader myReader = SqlHelper.ExecuteReader(Data.ConnectionString, CommandType.StoredProcedure, "sproc_Khach_Hang_GetByID", Data.CreateParameter("ID", id)))
            {
                if (myReader.Read())
                {
                    return Populate(myReader);
                }

                return null;
            }
        }

        public List<Khach_Hang> GetList() {
            IDataReader myReader = SqlHelper.ExecuteReader(Data.ConnectionString, CommandType.StoredProcedure, "sproc_Khach_Hang_Get");
            List<Khach_Hang> items;

            using (myReader)
            {
                // Each Read advances one row, so the list keeps the procedure's row order. No rows
                // gives an empty list.
                items = new List<Khach_Hang>();

                while (myReader.Read())
                {
                    items.Add(Populate(myReader));
                }
            }
            return items;
        }

        public DataSet GetDataSet()
        {
            return SqlHelper.ExecuteDataSet(Data.ConnectionString, CommandType.StoredProcedure, "sproc_Khach_Hang_Get");
        }

        public List<Khach_Hang> GetListPaged(int recperpage, int pageindex)
        {
            IDataReader myReader = SqlHelper.ExecuteReader(Data.ConnectionString, CommandType.StoredProcedure, "sproc_Khach_Hang_GetPaged", Data.CreateParameter("recperpage", recperpage), Data.CreateParameter("pageindex", pageindex));
            List<Khach_Hang> items;

            using (myReader)
            {
                items = new List<Khach_Hang>();

                while (myReader.Read())
                {
                    items.Add(Populate(myReader));
                }
            }
            return items;
        }

        public DataSet GetDataSetPaged(int recperpage, int pageindex)
        {
            return SqlHelper.ExecuteDataSet(Data.ConnectionString, CommandType.StoredProcedure, "sproc_Khach_Hang_GetPaged", Data.CreateParameter("recperpage", recperpage), Data.CreateParameter("pageindex", pageindex));
        }

        /// <summary>
        /// Returns 0 on every completed call. The generated code is handed back through makh.
        /// </summary>
        public int Add(Khach_Hang obj, ref string makh)
        {
            DbParameter param = Data.CreateParameter("Makh",makh);
            // The output direction lets the procedure return the new code, and the 30-character
            // Size bounds the text that comes back.
            param.Direction = ParameterDirection.Output;
            param.Size = 30;
            // Trim turns whitespace-only values into empty strings, so "  " becomes "." before
            // sending. Because Trim is called on the property itself, Dia_chi and Tel must not be
            // null, or a NullReferenceException is thrown before any database call.
            if (obj.Dia_chi.Trim() == string.Empty) obj.Dia_chi = ".";
            if (obj.Tel.Trim() == string.Empty) obj.Tel = ".";

            SqlHelper.ExecuteNonQuery(Data.ConnectionString, CommandType.StoredProcedure, "sproc_Khach_Hang_Add",
              param,
              Data.CreateParameter("TenKh", obj.TenKh),
              Data.CreateParameter("Dia_chi", obj.Dia_chi),
              Data.CreateParameter("Madv", obj.Madv),
              Data.CreateParameter("Tel", obj.Tel));
            // A DBNull output becomes an empty string here.
            makh = param.Value.ToString();
            return 0;
        }

        public void Update(Khach_Hang obj)
        {
            // Uses the same blank-to-"." rule as Add, so both paths store the same placeholder for
            // an empty address or phone.
            if (obj.Dia_chi.Trim() == string.Empty) obj.Dia_chi = ".";
            if (obj.Tel.Trim() == string.Empty) obj.Tel = ".";

            // Dia_chi and Tel are given DbType.String explicitly. The other parameters leave their
            // type to Data.CreateParameter.
            SqlHelper.ExecuteNonQuery(Data.ConnectionString, CommandType.StoredProcedure, "sproc_Khach_Hang_Update",
              Data.CreateParameter("ID",obj.ID),
              Data.CreateParameter("MaKh",obj.MaKh),
              Data.CreateParameter("TenKh",obj.TenKh),
              Data.CreateParameter("Dia_chi",obj.Dia_chi, DbType.String),
              Data.CreateParameter("Madv",obj.Madv),
              Data.CreateParameter("Tel",obj.Tel, DbType.String));
        }

        public void Delete(long id)
        {
            // Removes the row selected by the numeric ID.
            SqlHelper.ExecuteNonQuery(Data.ConnectionString, CommandType.StoredProcedure, "sproc_Khach_Hang_Delete", Data.CreateParameter("ID", id));
        }
    }
}
