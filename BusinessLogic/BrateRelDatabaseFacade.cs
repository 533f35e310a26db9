/*
 * Static factory methods that each return a newly constructed business-logic object. Nothing is
 * cached, so two calls give two separate instances. Each of those objects builds its own
 * data-access object when it is created, so instances handed out here share no state.
 */
namespace BusinessLogic
{
    public class BrateRelDatabaseFacade
    {

        /// <summary>
        /// Every getter below builds a new instance on each call. Keeping the result avoids
        /// building a fresh data-access object for every use.
        /// </summary>
        public static tbbaohanhBL GettbbaohanhBL()
        {
            return new tbbaohanhBL();
        }
        public static tbbaohanhctBL GettbbaohanhctBL()
        {
            return new tbbaohanhctBL();
        }
        public static Catalog_JobBL GetCatalog_JobBL()
        {
            return new Catalog_JobBL();
        }

        public static Don_ViBL GetDonViBL()
        {
            return new Don_ViBL();
        }

        public static Khach_HangBL GetKhachHangBL()
        {
            return new Khach_HangBL();
        }

        public static San_PhamBL GetSanPhamBL()
        {
            return new San_PhamBL();
        }

        public static tbRepairBL GettbRepairBL()
        {
            return new tbRepairBL();
        }
        public static tbRepair_detail_1BL GettbRepair_detail_1BL()
        {
            return new tbRepair_detail_1BL();
        }
        public static tbRepair_detail_CongViecBll GettbRepair_detail_CongViecBll()
        {
            return new tbRepair_detail_CongViecBll();
        }
        public static tbRepair_detail_2BL GettbRepair_detail_2BL()
        {
            return new tbRepair_detail_2BL();
        }
    }
}
