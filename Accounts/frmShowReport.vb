' Shows one Crystal Reports report in the crvViewer control, picked by the TenBc value in strBC. A
' caller creates the form, fills the public fields the chosen report needs (dates, text, totals
' and the DataTable dtb), sets strBC and shows the form. The Load handler then reads the report
' folder and calls Load_CnnInfor. That method loads the matching .rpt file, binds dtb where the
' report uses it, and copies the public fields into named report parameters. It then points every
' table of the report at the P_Server/P_Database login and hands the document to the viewer. The
' same public fields are reused under different parameter names from report to report, so what a
' caller must fill depends on the report chosen.
Imports CrystalDecisions.Shared
Public Class frmShowReport
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Selects the branch in Load_CnnInfor. Its default is 0, which matches no TenBc member, so a
    ''' caller that never sets it gets no branch, crDatabase stays Nothing, and the viewer is left
    ''' without a report.
    ''' </summary>
    Public strBC As TenBc
    ''' <summary>
    ''' Values are explicit and not in declaration order: CongNo3 = 10, TheKho = 11, CongNo2 = 12.
    ''' Load_CnnInfor compares by member, so a new member needs its own branch there, or the sub
    ''' exits without setting a report source.
    ''' </summary>
    Enum TenBc
        PhieuXN = 1
        PhieuTC = 2
        Tonkho = 3
        ThongKeLai = 4
        CongNo = 5
        TKTon_Quy = 6
        ThongkeTC = 7
        TaisanCD = 8
        CongNo1 = 9
        CongNo3 = 10
        CongNo2 = 12
        TheKho = 11
        ThongKeXN = 13
        HoachToanVDN = 14
        ThongKeTruyCap = 15
        CongnoKH = 16
        KTHoaDonThue = 17
        congno_sodu = 18
        congno_donvi = 19
        doanhsoNV = 20
        TKtonkho_kogia = 21
        PhieuBH = 22
        TKPhieuBH = 23
        TKtonkho_banle = 24
        Danhsachkh = 25
        PhieuXN_Daily = 26
        PhieuXN_Khachle = 27
        TK_BH_THEONHANVIEN = 28
        Thongxuathang = 29
        PhieuXNBH = 30
        PhieuXNBHDV = 31
        Inbaohanh = 32
        CongNoBH = 33
        TK_KHUYENMAI = 34
        TK_CHIETKHAU = 35
        Tonkho2 = 36
        PhieuBaogia = 37
        ChamsocKh = 38
        Lichgap = 39
        TKbaogia = 40
        baogiatonghop = 41
        PhieuXNBH_bill = 42
        tonkhongay = 43
        tonkhongay2 = 44
        Phieu_ban_hang_bill = 45
        PhieuXn_BanGiao = 46
        ThongKeXN_GroupDonVi = 47
        ThongkeTC_GroupDonVi = 48
        ThongKeLai_GroupDonVi = 49
        Test = 50
        bangkeSerial = 51
    End Enum
    ''' <summary>
    ''' strMakh and strMadv are general-purpose slots. strMadv becomes "Tenct" in most reports,
    ''' "Donvi" in TK_BH_THEONHANVIEN and TK_KHUYENMAI, and "Kho" in tonkhongay. strMakh becomes
    ''' "Diachi" in most reports, "Nhom" in tonkhongay, "NguoiGD" in TK_KHUYENMAI and "Khachhang" in
    ''' TKbaogia.
    ''' </summary>
    Public strMakh As String = ""
    Public strMadv As String = ""
    ''' <summary>
    ''' In most reports Paraval1 and Paraval2 feed the "Tel" and "Fax" parameters. In PhieuBaogia
    ''' they feed "SOPHIEU" and "KhachHang", and in the PhieuXN and bangkeSerial reports Paraval2
    ''' feeds "Prefix".
    ''' </summary>
    Public Paraval1 As String = ""
    Public Paraval2 As String = ""
    ''' <summary>
    ''' Kept as text for the PhieuXN reports, but the PhieuTC branch parses it with Long.Parse, so
    ''' for that report it must hold a whole number that fits in a Long, or the load throws.
    ''' </summary>
    Public IDPhieuTC As String = ""
    Public sophieu As Long = 0
    Public LoaiPhieuTC As String = ""
    Public NguoiTC As String = ""
    Public Bangchu As String = ""
    Public BangchuVND As String = ""
    Public Title As String = ""
    ''' <summary>
    ''' A fresh table per form instance. The caller fills its rows before showing the form, and the
    ''' branches that call SetDataSource bind it as the report's data. The PhieuXN, bangkeSerial,
    ''' PhieuBaogia and PhieuTC branches never bind it.
    ''' </summary>
    Public dtb As New DataTable
    ''' <summary>
    ''' These numeric slots change meaning per report. For example, DoanhSo is "tongno" in CongNo,
    ''' "ThuUSD" in ThongkeTC and "Tongbandau" in TaisanCD. fNobandau is "Tongtra" in CongNo and
    ''' "tondau" in TheKho.
    ''' </summary>
    Public DoanhSo As Double = 0
    Public TienLai As Double = 0
    Public fNobandau As Double = 0
    Public Paraval3 As Double = 0
    Public Paraval4 As Double = 0
    Public paraval5 As Double = 0
    ''' <summary>
    ''' Each instance calls NgaySVr() three times while its fields are initialised. A caller that
    ''' sets no dates gets those values in every date parameter.
    ''' </summary>
    Public Ngay As Date = NgaySVr()
    Public Tngay As Date = NgaySVr()
    Public Dngay As Date = NgaySVr()

    Public Tienhang As Double = 0
    Public TienVND As Double = 0
    Public VAT As Double = 0
    Public TongSo As Double = 0
    ''' <summary>
    ''' Has no initializer, so it starts at the Double default of 0 like its neighbours.
    ''' </summary>
    Public TongSP As Double
    Public NguoiGD As String = ""
    Public xuatnhap As String = ""
    Public Phong As String = ""
    Public Nhanvien As String = ""
    Public donvi As String = ""

    Public Tongds As Double = 0
    Public Tongnl As Double = 0
    Public Thucds As Double = 0
    Public Tongvon As Double = 0
    Public TongvonNL As Double = 0
    Public Thucvon As Double = 0
    Public Tonglai As Double = 0
    Public LaiNL As Double = 0
    Public Thuclai As Double = 0
    ''' <summary>
    ''' Does two jobs: in PhieuTC it picks the print size, and in ThongKeLai, ThongKeLai_GroupDonVi
    ''' and doanhsoNV it is passed as the "Tyle" parameter.
    ''' </summary>
    Public Tyle As Double = 0
    ''' <summary>
    ''' Only read by the PhieuXN/PhieuXN_Daily branch, where its exact text picks the .rpt file.
    ''' </summary>
    Public KhoIn As String = ""
    Public BangChu_1 As String = ""
    Public BangChu_2 As String = ""
    ''' <summary>
    ''' Passed as "TenNhom_TenSp" by the PhieuXN and bangkeSerial branches. PhieuBaogia passes
    ''' _TenNhom_TenSp for that parameter instead.
    ''' </summary>
    Public b1 As Boolean = False
    Public b2 As Boolean = False

    ''' <summary>
    ''' Set in the Load handler and joined straight onto file names with &amp;, so it must already
    ''' end with a path separator.
    ''' </summary>
    Dim _rptPath As String

    ''' <summary>
    ''' Field initializers, including the NgaySVr() calls and title1/title2 declared further down,
    ''' run right after MyBase.New(), before InitializeComponent.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Read only by the CongNo, CongNo3 and congno_sodu branches.
    ''' </summary>
    Public title1 As String = ""
    Public title2 As String = ""
    ''' <summary>
    ''' Builds the whole report in a fixed order: Load the file, optionally SetDataSource(dtb), set
    ''' parameters, take oRD.Database, apply login to each table, and assign the viewer source. Load
    ''' must come first, because parameters and tables only exist once a file is loaded. Branches
    ''' that do nothing leave crDatabase unassigned (Nothing), which ends the sub at the Nothing
    ''' check.
    ''' </summary>
    Private Sub Load_CnnInfor(ByVal BC As TenBc)
        Dim oRD As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim crDatabase As CrystalDecisions.CrystalReports.Engine.Database
        ' PhieuXN and PhieuXN_Daily share this branch. The file comes from KhoIn by exact match.
        ' For example, "X_A5" loads rptPhieuXuat_A5.rpt, "" loads rptPhieuNhap_A5.rpt, and any
        ' text not listed falls to the Else and loads rptPhieuXuatNhap_Bill.rpt.
        If BC = TenBc.PhieuXN Or BC = TenBc.PhieuXN_Daily Then
            If KhoIn = "N_A4" Then
                oRD.Load(_rptPath & "rptPhieuNhap.rpt")
            ElseIf KhoIn = "X_A4" Then
                oRD.Load(_rptPath & "rptPhieuXuat.rpt")
            ElseIf KhoIn = "N_A5" Then
                oRD.Load(_rptPath & "rptPhieuNhap_A5.rpt")
            ElseIf KhoIn = "X_A5" Then
                oRD.Load(_rptPath & "rptPhieuXuat_A5.rpt")
            ElseIf KhoIn = "X_A4_Congno" Then
                oRD.Load(_rptPath & "rptPhieuXuat_Congno.rpt")
            ElseIf KhoIn = "N_A4_Congno" Then
                oRD.Load(_rptPath & "rptPhieuNhap_Congno.rpt")
            ElseIf KhoIn = "X_A5_Congno" Then
                oRD.Load(_rptPath & "rptPhieuxuat_A5_Congno.rpt")
            ElseIf KhoIn = "N_A5_Congno" Then
                oRD.Load(_rptPath & "rptPhieuNhap_A5_Congno.rpt")
            ElseIf KhoIn = "XT_A4" Then
                oRD.Load(_rptPath & "rptPhieuXuatTong.rpt")
            ElseIf KhoIn = "Vat" Then
                oRD.Load(_rptPath & "rptPhieuXuatNhap_Vat.rpt")
            ElseIf KhoIn = "" Then
                oRD.Load(_rptPath & "rptPhieuNhap_A5.rpt")
            Else
                oRD.Load(_rptPath & "rptPhieuXuatNhap_Bill.rpt")
            End If
            ' Every chosen file gets the same parameter set, so every file reachable through KhoIn
            ' has to define each of these parameter names.
            oRD.SetParameterValue("Banhang", NguoiGD)
            oRD.SetParameterValue("IDSophieu", IDPhieuTC)
            oRD.SetParameterValue("Bangchu", Bangchu)
            oRD.SetParameterValue("Title", Title)
            oRD.SetParameterValue("Prefix", Paraval2)
            oRD.SetParameterValue("xuatnhap", xuatnhap)
            oRD.SetParameterValue("THTToan", Nhanvien)
            oRD.SetParameterValue("NoCu", fNobandau)
            oRD.SetParameterValue("LoaiXn", BangchuVND)
            oRD.SetParameterValue("KhoHang", NguoiTC)
            oRD.SetParameterValue("NoCu", Paraval4)
            oRD.SetParameterValue("TongCongNo", paraval5)
            oRD.SetParameterValue("Bangchu_QuyetToan", BangChu_1)
            oRD.SetParameterValue("Bangchu_TienTt", BangChu_2)
            oRD.SetParameterValue("TenNhom_TenSp", b1)
            ' The decimal-place count comes from _XnSoLe. When it is True and _XnSoLe_SlChuSo is
            ' 2, SoThapPhan is 2; when it is False, SoThapPhan is 0 whatever the count holds.
            If _XnSoLe Then
                oRD.SetParameterValue("SoThapPhan", _XnSoLe_SlChuSo)
            Else
                oRD.SetParameterValue("SoThapPhan", 0)
            End If
            crDatabase = oRD.Database
        ElseIf BC = TenBc.bangkeSerial Then
            ' Takes a subset of the PhieuXN parameters (Banhang, IDSophieu, Title, Prefix,
            ' TenNhom_TenSp) and binds no DataTable.
            oRD.Load(_rptPath & "rptPhieusrl.rpt")

            oRD.SetParameterValue("Banhang", NguoiGD)
            oRD.SetParameterValue("IDSophieu", IDPhieuTC)

            oRD.SetParameterValue("Title", Title)
            oRD.SetParameterValue("Prefix", Paraval2)
            oRD.SetParameterValue("TenNhom_TenSp", b1)
            crDatabase = oRD.Database
        ElseIf BC = TenBc.Phieu_ban_hang_bill Then


        ElseIf BC = TenBc.PhieuBaogia Then
            ' Ngay feeds NGAYHIEULUC, Paraval1 feeds SOPHIEU and Paraval2 feeds KhachHang. The
            ' group/product switch comes from the global _TenNhom_TenSp, not from b1.
            oRD.Load(_rptPath & "rptPhieuBaoGia.rpt")

            oRD.SetParameterValue("NGAYHIEULUC", Ngay)
            oRD.SetParameterValue("SOPHIEU", Paraval1)

            oRD.SetParameterValue("Bangchu", Bangchu)
            oRD.SetParameterValue("DonVi", donvi)
            oRD.SetParameterValue("KhachHang", Paraval2)
            oRD.SetParameterValue("TenNhom_TenSp", _TenNhom_TenSp)
            crDatabase = oRD.Database
        ElseIf BC = TenBc.ChamsocKh Then
            ' The customer-care slips listed by ThongKePhieuChamSocKh, for the period and staff.
            oRD.Load(_rptPath & "rptTkChamSocKh.rpt")
            oRD.SetDataSource(dtb)
            oRD.SetParameterValue("Tngay", Tngay)
            oRD.SetParameterValue("Dngay", Dngay)
            oRD.SetParameterValue("NhanVien", Paraval1)
            crDatabase = oRD.Database
        ElseIf BC = TenBc.Lichgap Then


        ElseIf BC = TenBc.TKbaogia Then
            ' The customer filter goes out through strMakh as "Khachhang", next to the period from
            ' Tngay/Dngay.
            oRD.Load(_rptPath & "rptTkBaoGia.rpt")
            oRD.SetDataSource(dtb)

            oRD.SetParameterValue("Tngay", Tngay)
            oRD.SetParameterValue("Dngay", Dngay)

            oRD.SetParameterValue("Khachhang", strMakh)
            crDatabase = oRD.Database
        ElseIf BC = TenBc.PhieuXN_Khachle Then


        ElseIf BC = TenBc.PhieuTC Then
            ' Only Tyle = 1 picks the full-size rptPhieuthuchi.rpt; any other value, including the
            ' default 0, loads rptPhieuthuchi_A5.rpt.
            If Tyle = 1 Then
                oRD.Load(_rptPath & "rptPhieuthuchi.rpt")
            Else
                oRD.Load(_rptPath & "rptPhieuthuchi_A5.rpt")
            End If
            ' Parsed here so the parameter receives a Long. Empty or non-numeric text throws a
            ' FormatException before the viewer gets a source.
            oRD.SetParameterValue("IDSophieu", Long.Parse(IDPhieuTC))
            oRD.SetParameterValue("NguoiTC", NguoiTC)
            oRD.SetParameterValue("Title", Title)
            oRD.SetParameterValue("nhanvientc", Nhanvien)
            oRD.SetParameterValue("Loaiphieu", LoaiPhieuTC)

            oRD.SetParameterValue("Bangchu", Bangchu)
            oRD.SetParameterValue("BangchuVND", BangchuVND)
            crDatabase = oRD.Database

        ElseIf BC = TenBc.Tonkho Then
            oRD.Load(_rptPath & "")
            ' Tonkho and Tonkho2 push the same fields to the same parameter names. Bangchu becomes
            ' "kho", NguoiTC "Nhomhang" and paraval5 "Tongsl".
            oRD.SetDataSource(dtb)
            oRD.SetParameterValue("Dngay", Dngay)
            oRD.SetParameterValue("Tenct", strMadv)
            oRD.SetParameterValue("Diachi", strMakh)
            oRD.SetParameterValue("Tel", Paraval1)
            oRD.SetParameterValue("Fax", Paraval2)
            oRD.SetParameterValue("kho", Bangchu)
            oRD.SetParameterValue("Nhomhang", NguoiTC)
            oRD.SetParameterValue("Tongsl", paraval5)
            crDatabase = oRD.Database
        ElseIf BC = TenBc.Tonkho2 Then
            oRD.Load(_rptPath & "")
            ' Same mapping as the Tonkho branch above.
            oRD.SetDataSource(dtb)
            oRD.SetParameterValue("Dngay", Dngay)
            oRD.SetParameterValue("Tenct", strMadv)
            oRD.SetParameterValue("Diachi", strMakh)
            oRD.SetParameterValue("Tel", Paraval1)
            oRD.SetParameterValue("Fax", Paraval2)
            oRD.SetParameterValue("kho", Bangchu)
            oRD.SetParameterValue("Nhomhang", NguoiTC)
            oRD.SetParameterValue("Tongsl", paraval5)
            crDatabase = oRD.Database
        ElseIf BC = TenBc.TK_BH_THEONHANVIEN Then
            ' strMadv goes out as "Donvi" here, not as "Tenct" as in the company-header reports.
            oRD.Load(_rptPath & "rptTkXuatNhapSanPham.rpt")
            oRD.SetDataSource(dtb)
            oRD.SetParameterValue("Tungay", Tngay)
            oRD.SetParameterValue("Denngay", Dngay)
            oRD.SetParameterValue("Donvi", strMadv)
            oRD.SetParameterValue("Title", Title)
            crDatabase = oRD.Database
        ElseIf BC = TenBc.Thongxuathang Then
            ' Unlike TK_BH_THEONHANVIEN, the unit comes from donvi and the customer from NguoiGD.
            oRD.Load(_rptPath & "rptThongKe_XUAT.rpt")
            oRD.SetDataSource(dtb)
            oRD.SetParameterValue("Tungay", Tngay)
            oRD.SetParameterValue("Denngay", Dngay)
            oRD.SetParameterValue("Nhanvien", Nhanvien)
            oRD.SetParameterValue("Donvi", donvi)
            oRD.SetParameterValue("Khachhang", NguoiGD)
            oRD.SetParameterValue("Title", Title)
            crDatabase = oRD.Database
        ElseIf BC = TenBc.TKtonkho_kogia Then
        ElseIf BC = TenBc.TKtonkho_banle Then
        ElseIf BC = TenBc.ThongKeLai Then
            ' The three total groups (sales, cost, profit) each go out as total, NL part and net
            ' value. ThongKeLai_GroupDonVi further down sends exactly the same set to
            ' rptTkLai_DonVi.rpt.
            oRD.Load(_rptPath & "rptTkLai.rpt")
            oRD.SetDataSource(dtb)
            oRD.SetParameterValue("Tungay", Tngay)
            oRD.SetParameterValue("Denngay", Dngay)
            oRD.SetParameterValue("Tenct", strMadv)
            oRD.SetParameterValue("Diachi", strMakh)
            oRD.SetParameterValue("Tel", Paraval1)
            oRD.SetParameterValue("Fax", Paraval2)
            oRD.SetParameterValue("phong", Phong)
            oRD.SetParameterValue("Nhanvien", Nhanvien)
            oRD.SetParameterValue("Donvi", donvi)
            oRD.SetParameterValue("khachhang", NguoiGD)

            oRD.SetParameterValue("Tongds", Tongds)
            oRD.SetParameterValue("TongNL", Tongnl)
            oRD.SetParameterValue("Thucds", Thucds)

            oRD.SetParameterValue("Tongvon", Tongvon)
            oRD.SetParameterValue("TongvonNL", TongvonNL)
            oRD.SetParameterValue("Thucvon", Thucvon)

            oRD.SetParameterValue("Tonglai", Tonglai)
            oRD.SetParameterValue("LaiNL", LaiNL)
            oRD.SetParameterValue("Thuclai", Thuclai)

            oRD.SetParameterValue("Tyle", Tyle)
            crDatabase = oRD.Database

        ElseIf BC = TenBc.CongNo Then
            ' Totals map as DoanhSo to tongno, fNobandau to Tongtra, Paraval3 to Tongton and
            ' Paraval4 to Tongkh.
            oRD.Load(_rptPath & "rptTkCongNo.rpt")
            oRD.SetDataSource(dtb)

            oRD.SetParameterValue("tongno", DoanhSo)
            oRD.SetParameterValue("Tongtra", fNobandau)
            oRD.SetParameterValue("Tongton", Paraval3)
            oRD.SetParameterValue("Tongkh", Paraval4)
            oRD.SetParameterValue("Denngay", Dngay)

            oRD.SetParameterValue("Tenct", strMadv)
            oRD.SetParameterValue("Diachi", strMakh)
            oRD.SetParameterValue("Tel", Paraval1)
            oRD.SetParameterValue("Fax", Paraval2)
            oRD.SetParameterValue("title1", title1)
            oRD.SetParameterValue("title2", title2)
            crDatabase = oRD.Database
        ElseIf BC = TenBc.CongNoBH Then
        ElseIf BC = TenBc.CongNo2 Then
        ElseIf BC = TenBc.CongNo3 Then
            ' The rows of Bangtam_congno1 that frmCongno2 has just written and shows.
            oRD.Load(_rptPath & "rptCongnoChiTiet2.rpt")
            ' This report takes its company header from Bangchu ("Tenct") and BangchuVND
            ' ("diachi") rather than from strMadv/strMakh. strMadv goes out under its own name.
            oRD.SetDataSource(dtb)
            oRD.SetParameterValue("strMadv", strMadv)
            oRD.SetParameterValue("Tngay", Tngay)
            oRD.SetParameterValue("Dngay", Dngay)

            ' Here Paraval3 and Paraval4 are the debt and paid totals, DoanhSo the remaining
            ' balance and TienLai the opening balance.
            oRD.SetParameterValue("Tongno", Paraval3)
            oRD.SetParameterValue("Tongtra", Paraval4)
            oRD.SetParameterValue("Tonno", DoanhSo)
            oRD.SetParameterValue("Nobandau", TienLai)

            oRD.SetParameterValue("nguoiGD", NguoiGD)

            oRD.SetParameterValue("Tenct", Bangchu)
            oRD.SetParameterValue("diachi", BangchuVND)
            oRD.SetParameterValue("tel", Paraval1)
            oRD.SetParameterValue("Fax", Paraval2)
            oRD.SetParameterValue("title1", title1)
            oRD.SetParameterValue("title2", title2)
            crDatabase = oRD.Database
        ElseIf BC = TenBc.TheKho Then
            ' Stock-card totals: fNobandau is the opening quantity "tondau", Paraval3 "sln",
            ' Paraval4 "slx" and paraval5 the closing "toncuoi".
            oRD.Load(_rptPath & "rptTheKho.rpt")
            oRD.SetDataSource(dtb)

            oRD.SetParameterValue("tel", Paraval1)
            oRD.SetParameterValue("Fax", Paraval2)

            oRD.SetParameterValue("tondau", fNobandau)
            oRD.SetParameterValue("sln", Paraval3)
            oRD.SetParameterValue("slx", Paraval4)
            oRD.SetParameterValue("toncuoi", paraval5)
            crDatabase = oRD.Database
        ElseIf BC = TenBc.TKTon_Quy Then
            ' The two balances go out as Paraval3 ("TonVND") and Paraval4 ("TonUSD").
            oRD.Load(_rptPath & "rptTkTonQuy.rpt")
            oRD.SetDataSource(dtb)
            oRD.SetParameterValue("Tenct", strMadv)
            oRD.SetParameterValue("diachi", strMakh)
            oRD.SetParameterValue("tel", Paraval1)
            oRD.SetParameterValue("Fax", Paraval2)
            oRD.SetParameterValue("TonVND", Paraval3)
            oRD.SetParameterValue("TonUSD", Paraval4)
            oRD.SetParameterValue("tNgay", Tngay)
            oRD.SetParameterValue("dNgay", Dngay)
            crDatabase = oRD.Database
        ElseIf BC = TenBc.ThongkeTC Then
            ' Receipts and payments map as DoanhSo "ThuUSD", TienLai "ThuVND", fNobandau "ChiUSD"
            ' and Paraval3 "ChiVND", with Paraval4 as "TongSP". ThongkeTC_GroupDonVi repeats this
            ' mapping with rptTkThuChi_DonVi.rpt.
            oRD.Load(_rptPath & "rptTkThuChi.rpt")
            oRD.SetDataSource(dtb)

            oRD.SetParameterValue("Tenct", strMadv)
            oRD.SetParameterValue("diachi", strMakh)
            oRD.SetParameterValue("tel", Paraval1)
            oRD.SetParameterValue("Fax", Paraval2)

            oRD.SetParameterValue("ThuUSD", DoanhSo)
            oRD.SetParameterValue("ThuVND", TienLai)
            oRD.SetParameterValue("ChiUSD", fNobandau)
            oRD.SetParameterValue("ChiVND", Paraval3)
            oRD.SetParameterValue("TongSP", Paraval4)

            oRD.SetParameterValue("Tungay", Tngay)
            oRD.SetParameterValue("Denngay", Dngay)
            oRD.SetParameterValue("phong", Phong)
            oRD.SetParameterValue("Nhanvien", Nhanvien)
            oRD.SetParameterValue("Donvi", donvi)
            oRD.SetParameterValue("khachhang", NguoiGD)
            oRD.SetParameterValue("Title", Title)
            crDatabase = oRD.Database
        ElseIf BC = TenBc.TaisanCD Then
            ' DoanhSo, TienLai and fNobandau carry the opening, remaining and depreciation totals.
            oRD.Load(_rptPath & "rptTkTaiSanCoDinh.rpt")
            oRD.SetDataSource(dtb)

            oRD.SetParameterValue("Tenct", strMadv)
            oRD.SetParameterValue("diachi", strMakh)
            oRD.SetParameterValue("tel", Paraval1)
            oRD.SetParameterValue("Fax", Paraval2)

            oRD.SetParameterValue("Tongbandau", DoanhSo)
            oRD.SetParameterValue("Tongconlai", TienLai)
            oRD.SetParameterValue("Tongkhauhao", fNobandau)
            crDatabase = oRD.Database
        ElseIf BC = TenBc.ThongKeXN Then

            ' ThongKeXN_GroupDonVi sends this same parameter set to rptTkXuatNhap_DonVi.rpt.
            oRD.Load(_rptPath & "rptTkXuatNhap.rpt")
            oRD.SetDataSource(dtb)
            oRD.SetParameterValue("Tenct", strMadv)
            oRD.SetParameterValue("diachi", strMakh)
            oRD.SetParameterValue("tel", Paraval1)
            oRD.SetParameterValue("Fax", Paraval2)
            oRD.SetParameterValue("VAT", VAT)
            oRD.SetParameterValue("Tienhang", Tienhang)
            oRD.SetParameterValue("Tongso", TongSo)
            oRD.SetParameterValue("TongSP", TongSP)
            oRD.SetParameterValue("Title", Title)
            oRD.SetParameterValue("Tungay", Tngay)
            oRD.SetParameterValue("Denngay", Dngay)
            oRD.SetParameterValue("phong", Phong)
            oRD.SetParameterValue("Nhanvien", Nhanvien)
            oRD.SetParameterValue("Donvi", donvi)
            oRD.SetParameterValue("khachhang", NguoiGD)
            crDatabase = oRD.Database
        ElseIf BC = TenBc.HoachToanVDN Then
            ' Needs only the period; every other value comes from dtb.
            oRD.Load(_rptPath & "rptHoachToanVon.rpt")
            oRD.SetDataSource(dtb)

            oRD.SetParameterValue("Tungay", Tngay)
            oRD.SetParameterValue("Denngay", Dngay)
            crDatabase = oRD.Database
        ElseIf BC = TenBc.ThongKeTruyCap Then
            ' Period plus company header; the rows come from dtb.
            oRD.Load(_rptPath & "rptTkTruyCap.rpt")
            oRD.SetDataSource(dtb)

            oRD.SetParameterValue("Tungay", Tngay)
            oRD.SetParameterValue("Denngay", Dngay)

            oRD.SetParameterValue("Tenct", strMadv)
            oRD.SetParameterValue("diachi", strMakh)
            oRD.SetParameterValue("tel", Paraval1)
            oRD.SetParameterValue("Fax", Paraval2)
            crDatabase = oRD.Database
        ElseIf BC = TenBc.CongnoKH Then


        ElseIf BC = TenBc.congno_sodu Then
            ' Same totals as CongNo plus Tienhang as "Nobandau", with the period and NguoiGD as
            ' "donvi".
            oRD.Load(_rptPath & "rptTkCongNoKhachHang.rpt")
            oRD.SetDataSource(dtb)

            oRD.SetParameterValue("Nobandau", Tienhang)
            oRD.SetParameterValue("tongno", DoanhSo)
            oRD.SetParameterValue("Tongtra", fNobandau)
            oRD.SetParameterValue("Tongton", Paraval3)
            oRD.SetParameterValue("Tongkh", Paraval4)

            oRD.SetParameterValue("Tungay", Tngay)
            oRD.SetParameterValue("Denngay", Dngay)
            oRD.SetParameterValue("Tenct", strMadv)
            oRD.SetParameterValue("Diachi", strMakh)
            oRD.SetParameterValue("Tel", Paraval1)
            oRD.SetParameterValue("Fax", Paraval2)
            oRD.SetParameterValue("donvi", NguoiGD)
            oRD.SetParameterValue("title1", title1)
            oRD.SetParameterValue("title2", title2)
            crDatabase = oRD.Database
        ElseIf BC = TenBc.congno_donvi Then

            ' The totals are wired in a different order from CongNo: fNobandau is "Nobandau",
            ' Paraval4 "Tongtra" and Paraval3 "Tongton".
            oRD.Load(_rptPath & "rptCongnoChiTiet1.rpt")
            oRD.SetDataSource(dtb)

            oRD.SetParameterValue("Nobandau", fNobandau)
            oRD.SetParameterValue("Tongno", DoanhSo)
            oRD.SetParameterValue("Tongtra", Paraval4)
            oRD.SetParameterValue("Tongton", Paraval3)


            oRD.SetParameterValue("Tungay", Tngay)
            oRD.SetParameterValue("Denngay", Dngay)
            oRD.SetParameterValue("donvi", NguoiGD)
            oRD.SetParameterValue("Tenct", strMadv)
            oRD.SetParameterValue("Diachi", strMakh)
            oRD.SetParameterValue("Tel", Paraval1)
            oRD.SetParameterValue("Fax", Paraval2)
            crDatabase = oRD.Database


        ElseIf BC = TenBc.doanhsoNV Then
            ' Sends the plain Tongds/Tongvon/Tonglai totals of ThongKeLai and Tyle, without the NL
            ' and net values.
            oRD.Load(_rptPath & "rptDoanhThuNhanVien.rpt")
            oRD.SetDataSource(dtb)

            oRD.SetParameterValue("Tungay", Tngay)
            oRD.SetParameterValue("Denngay", Dngay)

            oRD.SetParameterValue("Tenct", strMadv)
            oRD.SetParameterValue("Diachi", strMakh)
            oRD.SetParameterValue("Tel", Paraval1)
            oRD.SetParameterValue("Fax", Paraval2)
            oRD.SetParameterValue("phong", Phong)
            oRD.SetParameterValue("Nhanvien", Nhanvien)

            oRD.SetParameterValue("Tongds", Tongds)
            oRD.SetParameterValue("Tongvon", Tongvon)
            oRD.SetParameterValue("Tonglai", Tonglai)
            oRD.SetParameterValue("Tyle", Tyle)
            crDatabase = oRD.Database
        ElseIf BC = TenBc.Danhsachkh Then
            ' Only data from dtb; no parameters are set.
            oRD.Load(_rptPath & "rptTkDonvi.rpt")
            oRD.SetDataSource(dtb)
            crDatabase = oRD.Database
        ElseIf BC = TenBc.PhieuXNBH Then
        ElseIf BC = TenBc.PhieuXNBH_bill Then
        ElseIf BC = TenBc.PhieuXNBHDV Then
        ElseIf BC = TenBc.Inbaohanh Then
        ElseIf BC = TenBc.TK_KHUYENMAI Then
            ' strMadv, strMakh and Paraval1 carry the unit, trader and product-group filters.
            ' TK_CHIETKHAU below sends the same fields minus "Nhomsp".
            oRD.Load(_rptPath & "rptTkKhuyenMai.rpt")
            oRD.SetDataSource(dtb)
            oRD.SetParameterValue("Tungay", Tngay)
            oRD.SetParameterValue("Denngay", Dngay)
            oRD.SetParameterValue("Donvi", strMadv)
            oRD.SetParameterValue("NguoiGD", strMakh)
            oRD.SetParameterValue("Nhomsp", Paraval1)
            crDatabase = oRD.Database
        ElseIf BC = TenBc.TK_CHIETKHAU Then
            oRD.Load(_rptPath & "rptTkChietKhau.rpt")
            oRD.SetDataSource(dtb)
            oRD.SetParameterValue("Tungay", Tngay)
            oRD.SetParameterValue("Denngay", Dngay)
            oRD.SetParameterValue("Donvi", strMadv)
            oRD.SetParameterValue("NguoiGD", strMakh)
            crDatabase = oRD.Database
        ElseIf BC = TenBc.baogiatonghop Then
            ' Only data from dtb; no parameters are set.
            oRD.Load(_rptPath & "rptBaoGiaTongHop.rpt")
            oRD.SetDataSource(dtb)
            crDatabase = oRD.Database
        ElseIf BC = TenBc.tonkhongay Then
            ' strMadv goes out as "Kho" and strMakh as "Nhom". SoThapPhan follows the same _XnSoLe
            ' rule as the PhieuXN branch.
            oRD.Load(_rptPath & "rptTkTonKhoQuanLy.rpt")
            oRD.SetDataSource(dtb)
            oRD.SetParameterValue("tungay", Tngay)
            oRD.SetParameterValue("denngay", Dngay)
            oRD.SetParameterValue("Kho", strMadv)
            oRD.SetParameterValue("Nhom", strMakh)
            If _XnSoLe Then
                oRD.SetParameterValue("SoThapPhan", _XnSoLe_SlChuSo)
            Else
                oRD.SetParameterValue("SoThapPhan", 0)
            End If
            crDatabase = oRD.Database
        ElseIf BC = TenBc.tonkhongay2 Then
            ' Only the period and the decimal-place count go out as parameters.
            oRD.Load(_rptPath & "rptTkTonKhoBanHang.rpt")
            oRD.SetDataSource(dtb)
            oRD.SetParameterValue("tungay", Tngay)
            oRD.SetParameterValue("denngay", Dngay)
            If _XnSoLe Then
                oRD.SetParameterValue("SoThapPhan", _XnSoLe_SlChuSo)
            Else
                oRD.SetParameterValue("SoThapPhan", 0)
            End If
            crDatabase = oRD.Database
        ElseIf BC = TenBc.PhieuXn_BanGiao Then


        ElseIf BC = TenBc.ThongKeXN_GroupDonVi Then
            ' Same parameters as ThongKeXN, sent to the per-unit layout.
            oRD.Load(_rptPath & "rptTkXuatNhap_DonVi.rpt")
            oRD.SetDataSource(dtb)
            oRD.SetParameterValue("Tenct", strMadv)
            oRD.SetParameterValue("diachi", strMakh)
            oRD.SetParameterValue("tel", Paraval1)
            oRD.SetParameterValue("Fax", Paraval2)
            oRD.SetParameterValue("VAT", VAT)
            oRD.SetParameterValue("Tienhang", Tienhang)
            oRD.SetParameterValue("Tongso", TongSo)
            oRD.SetParameterValue("TongSP", TongSP)
            oRD.SetParameterValue("Title", Title)
            oRD.SetParameterValue("Tungay", Tngay)
            oRD.SetParameterValue("Denngay", Dngay)
            oRD.SetParameterValue("phong", Phong)
            oRD.SetParameterValue("Nhanvien", Nhanvien)
            oRD.SetParameterValue("Donvi", donvi)
            oRD.SetParameterValue("khachhang", NguoiGD)
            crDatabase = oRD.Database
        ElseIf BC = TenBc.ThongkeTC_GroupDonVi Then
            ' Same mapping as ThongkeTC, sent to the per-unit layout.
            oRD.Load(_rptPath & "rptTkThuChi_DonVi.rpt")
            oRD.SetDataSource(dtb)

            oRD.SetParameterValue("Tenct", strMadv)
            oRD.SetParameterValue("diachi", strMakh)
            oRD.SetParameterValue("tel", Paraval1)
            oRD.SetParameterValue("Fax", Paraval2)

            oRD.SetParameterValue("ThuUSD", DoanhSo)
            oRD.SetParameterValue("ThuVND", TienLai)
            oRD.SetParameterValue("ChiUSD", fNobandau)
            oRD.SetParameterValue("ChiVND", Paraval3)
            oRD.SetParameterValue("TongSP", Paraval4)

            oRD.SetParameterValue("Tungay", Tngay)
            oRD.SetParameterValue("Denngay", Dngay)
            oRD.SetParameterValue("phong", Phong)
            oRD.SetParameterValue("Nhanvien", Nhanvien)
            oRD.SetParameterValue("Donvi", donvi)
            oRD.SetParameterValue("khachhang", NguoiGD)
            oRD.SetParameterValue("Title", Title)
            crDatabase = oRD.Database
        ElseIf BC = TenBc.ThongKeLai_GroupDonVi Then
            ' Same parameter set as ThongKeLai, sent to the per-unit layout.
            oRD.Load(_rptPath & "rptTkLai_DonVi.rpt")
            oRD.SetDataSource(dtb)
            oRD.SetParameterValue("Tungay", Tngay)
            oRD.SetParameterValue("Denngay", Dngay)
            oRD.SetParameterValue("Tenct", strMadv)
            oRD.SetParameterValue("Diachi", strMakh)
            oRD.SetParameterValue("Tel", Paraval1)
            oRD.SetParameterValue("Fax", Paraval2)
            oRD.SetParameterValue("phong", Phong)
            oRD.SetParameterValue("Nhanvien", Nhanvien)
            oRD.SetParameterValue("Donvi", donvi)
            oRD.SetParameterValue("khachhang", NguoiGD)

            oRD.SetParameterValue("Tongds", Tongds)
            oRD.SetParameterValue("TongNL", Tongnl)
            oRD.SetParameterValue("Thucds", Thucds)

            oRD.SetParameterValue("Tongvon", Tongvon)
            oRD.SetParameterValue("TongvonNL", TongvonNL)
            oRD.SetParameterValue("Thucvon", Thucvon)

            oRD.SetParameterValue("Tonglai", Tonglai)
            oRD.SetParameterValue("LaiNL", LaiNL)
            oRD.SetParameterValue("Thuclai", Thuclai)

            oRD.SetParameterValue("Tyle", Tyle)
            crDatabase = oRD.Database
        ElseIf BC = TenBc.Test Then

        End If
        ' Stops here when no branch loaded a report. The viewer then keeps whatever source it had,
        ' which is none on a new form.
        If crDatabase Is Nothing Then Exit Sub
        Dim crTblLogonInfo As CrystalDecisions.Shared.TableLogOnInfo
        ' One ConnectionInfo, built from the global P_Server, P_Database, P_Username and
        ' P_Password, is shared by every table.
        Dim crConnectionInfo As New CrystalDecisions.Shared.ConnectionInfo
        With crConnectionInfo
            .ServerName = P_Server
            .DatabaseName = P_Database
            .UserID = P_Username
            .Password = P_Password
        End With
        Dim CrTables As CrystalDecisions.CrystalReports.Engine.Tables
        Dim CrTable As CrystalDecisions.CrystalReports.Engine.Table
        CrTables = crDatabase.Tables
        ' Each table's own LogOnInfo is read, its ConnectionInfo replaced, and the result applied
        ' back. Only the tables of oRD.Database are visited by this loop.
        For Each CrTable In CrTables
            crTblLogonInfo = CrTable.LogOnInfo
            crTblLogonInfo.ConnectionInfo = crConnectionInfo
            CrTable.ApplyLogOnInfo(crTblLogonInfo)
        Next
        ' Assigned last, so the viewer renders a document whose parameters and table logins are
        ' already set.
        Me.crvViewer.ReportSource = oRD
    End Sub
    ''' <summary>
    ''' Runs the same per-table login step as the end of Load_CnnInfor on any ReportDocument passed
    ''' in. It reads rpt.Database, builds a ConnectionInfo from the P_ globals, and applies it to
    ''' each table.
    ''' </summary>
    Private Sub RefreshSub(ByVal rpt As CrystalDecisions.CrystalReports.Engine.ReportDocument)
        Dim v_Database As CrystalDecisions.CrystalReports.Engine.Database
        Dim v_Tables As CrystalDecisions.CrystalReports.Engine.Tables
        Dim v_Table As CrystalDecisions.CrystalReports.Engine.Table
        Dim v_SetDBLogonForTable As CrystalDecisions.Shared.TableLogOnInfo
        Dim v_ConnectionInfo As CrystalDecisions.Shared.ConnectionInfo
        v_Database = rpt.Database
        v_ConnectionInfo = New CrystalDecisions.Shared.ConnectionInfo
        With v_ConnectionInfo
            .ServerName = P_Server
            .DatabaseName = P_Database
            .UserID = P_Username
            .Password = P_Password
        End With
        v_Tables = v_Database.Tables
        For Each v_Table In v_Tables
            v_SetDBLogonForTable = v_Table.LogOnInfo
            v_SetDBLogonForTable.ConnectionInfo = v_ConnectionInfo
            v_Table.ApplyLogOnInfo(v_SetDBLogonForTable)
        Next
    End Sub
    Private Sub frmShowReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The viewer takes the form's size at load time; docked to fill the form, it follows it when
        ' the form changes size later (maximized).
        Me.crvViewer.Height = Me.Height
        Me.crvViewer.Width = Me.Width
        ' Must run before Load_CnnInfor, because every Load call there prefixes this path.
        _rptPath = GetReportPath()
        ' The public fields are read at this moment, so a caller sets them after construction and
        ' before Show.
        Load_CnnInfor(Me.strBC)
    End Sub
    Private Sub frmShowReport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form; this check and the one below are separate Ifs, not an ElseIf
        ' chain.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        ' Ctrl+P prints through the viewer, which uses the document set by Load_CnnInfor.
        If (e.KeyCode = Keys.P) And (e.Control = True) Then
            Me.crvViewer.PrintReport()
        End If
    End Sub

End Class
