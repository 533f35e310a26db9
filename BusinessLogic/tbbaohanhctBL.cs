/*
 * Forwards each call to a single data-access object built in the constructor, adding no checks.
 * Rows are read or deleted by a long id or through a RefNo string, listed whole or by page, and
 * added or updated as objects.
 */
using System.Collections.Generic;
using System.Data;
using BusinessObjects;
using DataAccess;

namespace BusinessLogic
{
    public class tbbaohanhctBL
    {
        private tbbaohanhctDA objtbbaohanhctDA;

        public tbbaohanhctBL()
        {
            objtbbaohanhctDA = new tbbaohanhctDA();
        }

        public tbbaohanhct GetByID(long id)
        {
            return objtbbaohanhctDA.GetByID(id);
        }

        public List<tbbaohanhct> GetList()
        {
            return objtbbaohanhctDA.GetList();
        }
        public DataSet GetDataSet()
        {
            return objtbbaohanhctDA.GetDataSet();
        }
        /// <summary>
        /// GetDataSet() with no arguments and GetDataSet(RefNo) are separate overloads. Passing
        /// null still selects this one, because only the one-argument overload can accept an
        /// argument.
        /// </summary>
        public DataSet GetDataSet(string RefNo)
        {
            return objtbbaohanhctDA.GetDataSet(RefNo);
        }
        /// <summary>
        /// The bool tennhom is passed straight through; this class does not branch on it.
        /// </summary>
        public DataSet GetsanphamBH(string Ref_type, bool tennhom)
        {
            return objtbbaohanhctDA.GetsanphamBH(Ref_type, tennhom);
        }

        public List<tbbaohanhct> GetListPaged(int recperpage, int pageindex)
        {
            return objtbbaohanhctDA.GetListPaged(recperpage, pageindex);
        }

        public DataSet GetDataSetPaged(int recperpage, int pageindex)
        {
            return objtbbaohanhctDA.GetDataSetPaged(recperpage, pageindex);
        }

        public int Add(tbbaohanhct obj_tbbaohanhct)
        {
            return objtbbaohanhctDA.Add(obj_tbbaohanhct);
        }

        public void Update(tbbaohanhct obj_tbbaohanhct)
        {
            objtbbaohanhctDA.Update(obj_tbbaohanhct);
        }

        public void Delete(long id)
        {
            objtbbaohanhctDA.Delete(id);
        }

        public void Delete(string RefNo)
        {
            objtbbaohanhctDA.Delete(RefNo);
        }
    }
}
