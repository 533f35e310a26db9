/*
 * Forwards reads, add, update and deletes to a data-access object created by a field initializer
 * when the instance is built. SelectById takes a string id, while one Delete overload takes an int
 * and the other a RefNo string.
 */
using System.Data;
using BusinessObjects;
using DataAccess;

namespace BusinessLogic
{
    public class tbRepair_detail_CongViecBll
    {
        tbRepair_detail_CongViecDal dal = new tbRepair_detail_CongViecDal();

        public DataSet SelectById(string id)
        {
            return dal.SelectById(id);
        }
        public int Add(tbRepair_detail_CongViec dto)
        {
            return dal.Add(dto);
        }

        public void Update(tbRepair_detail_CongViec dto)
        {
            dal.Update(dto);
        }

        public void Delete(int id)
        {
            dal.Delete(id);
        }
        public void Delete(string RefNo)
        {
            dal.Delete(RefNo);
        }
    }

}
