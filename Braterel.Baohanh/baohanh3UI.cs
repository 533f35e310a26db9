namespace Braterel.Baohanh
{
    /// <summary>
    /// Warranty receipt back from a supplier (slip "IS", numbers BH-P3-yyMM). The screen is
    /// baohanh4UI's.
    /// </summary>
    public class baohanh3UI : baohanh4UI
    {
        public baohanh3UI()
        {
            this.Name = "baohanh3UI";
        }

        protected override string RefType { get { return "IS"; } }
        protected override string RefPrefix { get { return "P3"; } }
        protected override string SlipTitle { get { return "PHIẾU NHẬN BẢO HÀNH NHÀ CUNG CẤP"; } }
        protected override string TitleColumn { get { return "Title3"; } }

        protected override string ReportName(string khoIn)
        {
            return khoIn == "A5" ? "rptPhieuNhanBaoHanhNcc_A5" : "rptPhieuNhanBaoHanhNcc";
        }
    }
}
