namespace Braterel.Baohanh
{
    /// <summary>
    /// Warranty send-out to a supplier (slip "OS", numbers BH-P2-yyMM), with the date the products
    /// are due back. The screen is baohanh4UI's.
    /// </summary>
    public class baohanh2UI : baohanh4UI
    {
        public baohanh2UI()
        {
            this.Name = "baohanh2UI";
            this.labelControl18.Text = "Tình trạng sản phẩm gửi đi:";
        }

        protected override string RefType { get { return "OS"; } }
        protected override string RefPrefix { get { return "P2"; } }
        protected override string SlipTitle { get { return "PHIẾU XUẤT BẢO HÀNH NHÀ CUNG CẤP"; } }
        protected override string TitleColumn { get { return "Title2"; } }
        protected override bool HasReturnDate { get { return true; } }

        protected override string ReportName(string khoIn)
        {
            return "rptPhieuXuatBaoHanhNcc";
        }
    }
}
