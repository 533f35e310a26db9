/*
 * A pass-through layer over one data-access object for records keyed by an int id. Every method
 * forwards its arguments as given and returns the data layer's result. Missing ids and bad input
 * are therefore handled, or not, by the data layer.
 */
using System.Collections.Generic;
using System.Data;
using BusinessObjects;
using DataAccess;

namespace BusinessLogic
{
    public class San_PhamBL
    {
        private San_PhamDA objSan_PhamDA;

        public San_PhamBL()
        {
            objSan_PhamDA = new San_PhamDA();
        }

        public San_Pham GetByID(int id)
        {
            return objSan_PhamDA.GetByID(id);
        }

        public List<San_Pham> GetList()
        {
            return objSan_PhamDA.GetList();
        }
        public DataSet GetDataSet()
        {
            return objSan_PhamDA.GetDataSet();
        }

        public List<San_Pham> GetListPaged(int recperpage, int pageindex)
        {
            return objSan_PhamDA.GetListPaged(recperpage, pageindex);
        }

        public DataSet GetDataSetPaged(int recperpage, int pageindex)
        {
            return objSan_PhamDA.GetDataSetPaged(recperpage, pageindex);
        }

        /// <summary>
        /// masp is passed by ref, so the caller sees any value the data layer writes to it after
        /// the call returns.
        /// </summary>
        public int Add(San_Pham obj_san_pham,ref string masp)
        {
            return objSan_PhamDA.Add(obj_san_pham, ref masp );
        }

        public void Update(San_Pham obj_san_pham)
        {
            objSan_PhamDA.Update(obj_san_pham);
        }

        public void Delete(int id)
        {
            objSan_PhamDA.Delete(id);
        }
    }
}
