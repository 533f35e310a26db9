namespace Braterel.Baohanh
{
    /// <summary>
    /// Warranty receipt from a customer (slip "IC", numbers BH-P1-yyMM), with the date the
    /// products are promised back. The screen is baohanh4UI's.
    /// </summary>
    public class baohanh1UI : baohanh4UI
    {
        public baohanh1UI()
        {
            this.Name = "baohanh1UI";
            this.groupControl4.Text = "Thông tin khách hàng";
            this.labelControl18.Text = "Tình trạng sản phẩm khi nhận:";
        }

        protected override string RefType { get { return "IC"; } }
        protected override string RefPrefix { get { return "P1"; } }
        protected override string SlipTitle { get { return "PHIẾU NHẬN BẢO HÀNH"; } }
        protected override string TitleColumn { get { return "Title1"; } }
        protected override bool HasReturnDate { get { return true; } }

        protected override string ReportName(string khoIn)
        {
            return khoIn == "A5" ? "rptPhieuNhanBaoHanhKh_A5" : "rptPhieuNhanBaoHanhKh";
        }
    }
}
