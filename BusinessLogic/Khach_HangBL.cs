/*
 * Forwards each call to one data-access object built in the constructor and keeps no other state.
 * Reads and deletes use a long id. Add returns an int result and also, through its ref argument, a
 * string the data layer may set.
 */
using System.Collections.Generic;
using System.Data;
using BusinessObjects;
using DataAccess;

namespace BusinessLogic
{
    public class Khach_HangBL
    {
        private Khach_HangDA objKhach_HangDA;

        public Khach_HangBL()
        {
            objKhach_HangDA = new Khach_HangDA();
        }

        public Khach_Hang GetByID(long id)
        {
            return objKhach_HangDA.GetByID(id);
        }

        public List<Khach_Hang> GetList()
        {
            return objKhach_HangDA.GetList();
        }
        public DataSet GetDataSet()
        {
            return objKhach_HangDA.GetDataSet();
        }

        /// <summary>
        /// recperpage and pageindex go through unchanged, so the data layer decides the page
        /// numbering and how out-of-range values are handled.
        /// </summary>
        public List<Khach_Hang> GetListPaged(int recperpage, int pageindex)
        {
            return objKhach_HangDA.GetListPaged(recperpage, pageindex);
        }

        public DataSet GetDataSetPaged(int recperpage, int pageindex)
        {
            return objKhach_HangDA.GetDataSetPaged(recperpage, pageindex);
        }

        public int Add(Khach_Hang obj_khach_hang, ref string makh)
        {
            return objKhach_HangDA.Add(obj_khach_hang, ref makh);
        }

        public void Update(Khach_Hang obj_khach_hang)
        {
            objKhach_HangDA.Update(obj_khach_hang);
        }

        public void Delete(long id)
        {
            objKhach_HangDA.Delete(id);
        }
    }
}
