/*
 * Forwards every call, with its arguments unchanged, to one data-access object built in the
 * constructor; nothing here validates dates, strings or flags. Reads return a single record by
 * refno, lists, or DataSets filtered by date range and other keys. GetNewRefNo returns a string
 * made by the data layer, and Add, Update and Delete change stored records. The three GetDataSet
 * overloads are told apart only by their parameter lists.
 */
using System;
using System.Collections.Generic;
using System.Data;
using BusinessObjects;
using DataAccess;

namespace BusinessLogic
{
    public class tbbaohanhBL
    {
        private tbbaohanhDA objtbbaohanhDA;

        public tbbaohanhBL()
        {
            objtbbaohanhDA = new tbbaohanhDA();
        }

        public tbbaohanh GetByRefNo(string refno)
        {
            return objtbbaohanhDA.GetByRefNo(refno);
        }

        public List<tbbaohanh> GetList()
        {
            return objtbbaohanhDA.GetList();
        }
        public List<tbbaohanh> GetList2()
        {
            return objtbbaohanhDA.GetList2();
        }
        /// <summary>
        /// Picked when the call supplies two dates, a string, a bool and a string. look and
        /// UserName go to the data layer unchanged, as they do in GetDataSet2.
        /// </summary>
        public DataSet GetDataSet(DateTime date1, DateTime date2, string Ref_type, bool look, string UserName)
        {
            return objtbbaohanhDA.GetDataSet(date1, date2, Ref_type, look, UserName);
        }
        public DataSet GetDataSet2(DateTime date1, DateTime date2, string Ref_type, bool look, string UserName)
        {
            return objtbbaohanhDA.GetDataSet2(date1, date2, Ref_type, look, UserName);
        }
        public DataSet GetDataSet_bh1(DateTime date1, DateTime date2, string Makh)
        {
            return objtbbaohanhDA.GetDataSet_bh1(date1, date2, Makh);
        }
        public DataSet GetDataSet_bh2(DateTime date1, DateTime date2, string Makh)
        {
            return objtbbaohanhDA.GetDataSet_bh2(date1, date2, Makh);
        }
        /// <summary>
        /// Chosen for four arguments ending in an int, for example GetDataSet(d1, d2, "A", 1). The
        /// five-argument overload instead needs a bool and a string after the string.
        /// </summary>
        public DataSet GetDataSet(DateTime date1, DateTime date2, string masp, int P)
        {
            return objtbbaohanhDA.GetDataSet(date1, date2, masp, P);
        }
        public string GetNewRefNo(string P1, string P2, string mmyy)
        {
            return objtbbaohanhDA.GetNewRefNo(P1, P2, mmyy);
        }
        /// <summary>
        /// The single-string overload: a call that passes only a RefNo lands here.
        /// </summary>
        public DataSet GetDataSet(string RefNo)
        {
            return objtbbaohanhDA.GetDataSet(RefNo);
        }

        public List<tbbaohanh> GetListPaged(int recperpage, int pageindex)
        {
            return objtbbaohanhDA.GetListPaged(recperpage, pageindex);
        }

        public DataSet GetDataSetPaged(int recperpage, int pageindex)
        {
            return objtbbaohanhDA.GetDataSetPaged(recperpage, pageindex);
        }

        public DataSet GetDataset_Bhnokhach(DateTime date1, DateTime date2, string madv)
        {
            return objtbbaohanhDA.GetDataset_Bhnokhach(date1, date2, madv);
        }
        public DataSet GetDataset_Bhnccno(DateTime date1, DateTime date2, string madv)
        {
            return objtbbaohanhDA.GetDataset_Bhnccno(date1, date2, madv);
        }
        /// <summary>
        /// GetProductBySerial and GetProductBySerialN both take only a serial string and differ
        /// only in which data-layer method they call.
        /// </summary>
        public DataSet GetProductBySerial(string serial)
        {
            return objtbbaohanhDA.GetProductBySerial(serial);
        }
        public DataSet GetProductBySerialN(string serial)
        {
            return objtbbaohanhDA.GetProductBySerialN(serial);
        }
        public int Add(tbbaohanh obj_tbbaohanh)
        {
            return objtbbaohanhDA.Add(obj_tbbaohanh);
        }

        public void Update(tbbaohanh obj_tbbaohanh)
        {
            objtbbaohanhDA.Update(obj_tbbaohanh);
        }

        public void Delete(string refno)
        {
            objtbbaohanhDA.Delete(refno);
        }
    }
}
