/*
 * A pass-through over one data-access object. Single rows are read and deleted by a long id, while
 * GetDataSet and one Delete overload work from a RefNo string instead. Paged reads, add and update
 * forward their arguments without any checks.
 */
using System.Collections.Generic;
using System.Data;
using BusinessObjects;
using DataAccess;

namespace BusinessLogic
{
    public class tbRepair_detail_1BL
    {
        private tbRepair_detail_1DA objtbRepair_detail_1DA;

        public tbRepair_detail_1BL()
        {
            objtbRepair_detail_1DA = new tbRepair_detail_1DA();
        }

        public tbRepair_detail_1 GetByID(long id)
        {
            return objtbRepair_detail_1DA.GetByID(id);
        }

        public List<tbRepair_detail_1> GetList()
        {
            return objtbRepair_detail_1DA.GetList();
        }
        public DataSet GetDataSet(string RefNo)
        {
            return objtbRepair_detail_1DA.GetDataSet(RefNo);
        }
        public List<tbRepair_detail_1> GetListPaged(int recperpage, int pageindex)
        {
            return objtbRepair_detail_1DA.GetListPaged(recperpage, pageindex);
        }

        public DataSet GetDataSetPaged(int recperpage, int pageindex)
        {
            return objtbRepair_detail_1DA.GetDataSetPaged(recperpage, pageindex);
        }

        public int Add(tbRepair_detail_1 obj_tbrepair_detail_1)
        {
            return objtbRepair_detail_1DA.Add(obj_tbrepair_detail_1);
        }

        public void Update(tbRepair_detail_1 obj_tbrepair_detail_1)
        {
            objtbRepair_detail_1DA.Update(obj_tbrepair_detail_1);
        }

        public void Delete(long id)
        {
            objtbRepair_detail_1DA.Delete(id);
        }

        /// <summary>
        /// The overload is chosen by argument type. Delete(7L) and Delete(7) go to the long
        /// version, while Delete("7") comes here. A key held as a string must therefore be
        /// converted before calling if the id-based delete is meant.
        /// </summary>
        public void Delete(string RefNo)
        {
            objtbRepair_detail_1DA.Delete(RefNo);
        }
    }
}
