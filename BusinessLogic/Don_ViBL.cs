/*
 * A thin pass-through over one data-access object covering reads, paged reads, add, update and
 * delete. Arguments are forwarded as given, so null, zero or negative values reach the data layer
 * untouched.
 */
using System.Collections.Generic;
using System.Data;
using BusinessObjects;
using DataAccess;

namespace BusinessLogic
{
    public class Don_ViBL
    {
        private Don_ViDA objDon_ViDA;

        public Don_ViBL()
        {
            objDon_ViDA = new Don_ViDA();
        }

        public Don_Vi GetByID(long id)
        {
            return objDon_ViDA.GetByID(id);
        }

        public List<Don_Vi> GetList()
        {
            return objDon_ViDA.GetList();
        }
        public DataSet GetDataSet()
        {
            return objDon_ViDA.GetDataSet();
        }
        public List<Don_Vi> GetListPaged(int recperpage, int pageindex)
        {
            return objDon_ViDA.GetListPaged(recperpage, pageindex);
        }

        public DataSet GetDataSetPaged(int recperpage, int pageindex)
        {
            return objDon_ViDA.GetDataSetPaged(recperpage, pageindex);
        }

        /// <summary>
        /// Because madv is passed by ref, any value the data layer assigns to it replaces the
        /// caller's variable once the call returns, alongside the int result.
        /// </summary>
        public int Add(Don_Vi obj_don_vi, ref string madv)
        {
            return objDon_ViDA.Add(obj_don_vi, ref madv);
        }

        public void Update(Don_Vi obj_don_vi)
        {
            objDon_ViDA.Update(obj_don_vi);
        }

        public void Delete(long id)
        {
            objDon_ViDA.Delete(id);
        }
    }
}
