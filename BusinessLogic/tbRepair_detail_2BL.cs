/*
 * Forwards reads, paged reads, add, update and deletes to a single data-access object created in
 * the constructor, with no checks of its own. Rows can be fetched or deleted by a long id. They
 * can also be fetched as a DataSet or deleted through a RefNo string.
 */
using System.Collections.Generic;
using System.Data;
using DataAccess;
using BusinessObjects;
using BusinessLogic;
namespace BusinessLogic
{
    public class tbRepair_detail_2BL
    {
        /// <summary>
        /// Set once in the constructor and reused by every method on the instance.
        /// </summary>
        private tbRepair_detail_2DA objtbRepair_detail_2DA;

        public tbRepair_detail_2BL()
        {
            objtbRepair_detail_2DA = new tbRepair_detail_2DA();
        }

        public tbRepair_detail_2 GetByID(long id)
        {
            return objtbRepair_detail_2DA.GetByID(id);
        }

        public List<tbRepair_detail_2> GetList()
        {
            return objtbRepair_detail_2DA.GetList();
        }
        public DataSet GetDataSet(string RefNo)
        {
            return objtbRepair_detail_2DA.GetDataSet(RefNo);
        }

        public List<tbRepair_detail_2> GetListPaged(int recperpage, int pageindex)
        {
            return objtbRepair_detail_2DA.GetListPaged(recperpage, pageindex);
        }

        public DataSet GetDataSetPaged(int recperpage, int pageindex)
        {
            return objtbRepair_detail_2DA.GetDataSetPaged(recperpage, pageindex);
        }

        public int Add(tbRepair_detail_2 obj_tbrepair_detail_2)
        {
            return objtbRepair_detail_2DA.Add(obj_tbrepair_detail_2);
        }

        public void Update(tbRepair_detail_2 obj_tbrepair_detail_2)
        {
            objtbRepair_detail_2DA.Update(obj_tbrepair_detail_2);
        }

        public void Delete(long id)
        {
            objtbRepair_detail_2DA.Delete(id);
        }

        /// <summary>
        /// A string argument selects this overload rather than Delete(long), so passing "12" and
        /// passing 12 reach different data-layer methods.
        /// </summary>
        public void Delete(string RefNo)
        {
            objtbRepair_detail_2DA.Delete(RefNo);
        }
    }
}
