/*
 * Maps rows from the Don_Vi stored procedures to Don_Vi objects and sends object properties back
 * as named parameters. Each call opens its own command through SqlHelper with
 * Data.ConnectionString. The reader-based reads pass each row to Populate, while the DataSet
 * variants return the procedure's result as it comes. Add gets the generated Madv back through an
 * output parameter. The class holds no state, so its methods can be called in any order.
 */
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using BusinessObjects;
using System.Transactions;

namespace DataAccess
{
    public class Don_ViDA
    {
        
        public Don_ViDA() {}

        /// <summary>
        /// Copies the current reader row into a new Don_Vi by column name. Each cast unboxes
        /// directly, so every column must be non-NULL and hold exactly the cast type (a bigint ID
        /// for long, a bit Khoano for bool). A DBNull or any other type throws
        /// InvalidCastException.
        /// </summary>
        public Don_Vi Populate(IDataReader myReader)
        {
            Don_Vi myItem = new Don_Vi();

            //Fields
            myItem.ID = (long)myReader["ID"];
            
            myItem.Madv = (string)myReader["Madv"];
            
            myItem.Tenvt = (string)myReader["Tenvt"];
            
            myItem.TenDv = (string)myReader["TenDv"];
            
            myItem.DiaChi = (string)myReader["DiaChi"];
            
            myItem.Tel = (string)myReader["Tel"];
            
            myItem.Fax = (string)myReader["Fax"];
            
            myItem.Email = (string)myReader["Email"];
            
            myItem.Khoano = (bool)myReader["Khoano"];
            
            myItem.Capkh = (int)myReader["Capkh"];
            
            myItem.Hanmucno = (double)myReader["Hanmucno"];
            

            return myItem;
        }

        public Don_Vi GetByID(long id) {

            // Reads only the first row and returns null when there is none. The using block
            // disposes the reader on both return paths.
            using (IDataReader myReader = SqlHelper.ExecuteReader(Data.ConnectionString, CommandType.StoredProcedure, "sproc_Don_Vi_GetByID", Data.CreateParameter("ID", id)))
            {
                if (myReader.Read())
                {
                    return Populate(myReader);
                }

                return null;
            }
        }

        public List<Don_Vi> GetList() {
            IDataReader myReader = SqlHelper.ExecuteReader(Data.ConnectionString, CommandType.StoredProcedure, "sproc_Don_Vi_Get");
            List<Don_Vi> items;

            // The using block releases the reader even if Populate throws partway through. An
            // empty result gives an empty list, never null.
            using (myReader)
            {
                items = new List<Don_Vi>();

                while (myReader.Read())
                {
                    items.Add(Populate(myReader));
                }
            }
            return items;
        }

        public DataSet GetDataSet()
        {
            return SqlHelper.ExecuteDataSet(Data.ConnectionString, CommandType.StoredProcedure, "sproc_Don_Vi_Get");
        }

        public List<Don_Vi> GetListPaged(int recperpage, int pageindex)
        {
            IDataReader myReader = SqlHelper.ExecuteReader(Data.ConnectionString, CommandType.StoredProcedure, "sproc_Don_Vi_GetPaged", Data.CreateParameter("recperpage", recperpage), Data.CreateParameter("pageindex", pageindex));
            List<Don_Vi> items;

            using (myReader)
            {
                items = new List<Don_Vi>();

                while (myReader.Read())
                {
                    items.Add(Populate(myReader));
                }
            }
            return items;
        }

        public DataSet GetDataSetPaged(int recperpage, int pageindex)
        {
            return SqlHelper.ExecuteDataSet(Data.ConnectionString, CommandType.StoredProcedure, "sproc_Don_Vi_GetPaged", Data.CreateParameter("recperpage", recperpage), Data.CreateParameter("pageindex", pageindex));
        }

        /// <summary>
        /// Returns 0 on every completed call. The new Madv reaches the caller only through the ref
        /// argument.
        /// </summary>
        public int Add(Don_Vi obj, ref string madv)
        {
            DbParameter param = Data.CreateParameter("Madv",madv);
            // As an output parameter it carries the procedure's generated Madv back, and Size caps
            // that text at 30 characters.
            param.Direction = ParameterDirection.Output;
            param.Size = 30;
            SqlHelper.ExecuteNonQuery(Data.ConnectionString, CommandType.StoredProcedure, "sproc_Don_Vi_Add",
              param,
              Data.CreateParameter("Tenvt",obj.Tenvt),
              Data.CreateParameter("TenDv",obj.TenDv),
              Data.CreateParameter("DiaChi",obj.DiaChi),
              Data.CreateParameter("Tel",obj.Tel));
            // Read only after the call completes. A DBNull output becomes an empty string.
            madv = param.Value.ToString();
            return 0;
        }

        /// <summary>
        /// Sends only ID, Madv, Tenvt, TenDv, DiaChi and Tel. Fax, Email, Khoano, Capkh and
        /// Hanmucno, which Populate reads, are not written.
        /// </summary>
        public void Update(Don_Vi obj)
        {
            SqlHelper.ExecuteNonQuery(Data.ConnectionString, CommandType.StoredProcedure, "sproc_Don_Vi_Update",
              Data.CreateParameter("ID",obj.ID),
              Data.CreateParameter("Madv",obj.Madv),
              Data.CreateParameter("Tenvt",obj.Tenvt),
              Data.CreateParameter("TenDv",obj.TenDv),
              Data.CreateParameter("DiaChi",obj.DiaChi),
              Data.CreateParameter("Tel",obj.Tel));
        }

        public void Delete(long id)
        {
            SqlHelper.ExecuteNonQuery(Data.ConnectionString, CommandType.StoredProcedure, "sproc_Don_Vi_Delete", Data.CreateParameter("ID", id));
        }
    }
}
