/*
 * Wraps one data-access object and forwards each call to it unchanged, with no checks or
 * transformation. Results and exceptions come straight from the data layer. The same read is
 * offered both as a list and as a DataSet, either whole or paged.
 */
using System.Collections.Generic;
using System.Data;
using BusinessObjects;
using DataAccess;

namespace BusinessLogic
{
    public class Catalog_JobBL
    {
        /// <summary>
        /// Created once in the constructor and reused by every method, so all calls on one instance
        /// go through the same data-access object.
        /// </summary>
        private Catalog_JobDA objCatalog_JobDA;

        public Catalog_JobBL()
        {
            objCatalog_JobDA = new Catalog_JobDA();
        }

        public Catalog_Job GetByJobID(string jobid)
        {
            return objCatalog_JobDA.GetByJobID(jobid);
        }

        public List<Catalog_Job> GetList()
        {
            return objCatalog_JobDA.GetList();
        }
        public DataSet GetDataSet()
        {
            return objCatalog_JobDA.GetDataSet();
        }

        public List<Catalog_Job> GetListPaged(int recperpage, int pageindex)
        {
            return objCatalog_JobDA.GetListPaged(recperpage, pageindex);
        }

        public DataSet GetDataSetPaged(int recperpage, int pageindex)
        {
            return objCatalog_JobDA.GetDataSetPaged(recperpage, pageindex);
        }

        public int Add(Catalog_Job obj_catalog_job)
        {
            return objCatalog_JobDA.Add(obj_catalog_job);
        }

        public void Update(Catalog_Job obj_catalog_job)
        {
            objCatalog_JobDA.Update(obj_catalog_job);
        }

        public void Delete(string jobid)
        {
            objCatalog_JobDA.Delete(jobid);
        }
    }
}
