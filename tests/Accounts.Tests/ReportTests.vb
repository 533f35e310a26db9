Imports Accounts

''' <summary>
''' Stock reports, debts and sales analysis on vouchers of their own, written as the
''' voucher screens write them: in March 2013, supplier R13DV2 delivers A 10 x 100 and B 5 x 200 into
''' warehouse R13K1 and A 4 x 100 into R13K2 on the 2nd; customer R13DV1 (opening debt 100) takes
''' A 3 x 150 less 10 % and B 2 x 300 from R13K1 on the 4th (settlement 1,005) and A 1 x 150 from
''' R13K2 on the 6th; on the 6th R13DV1 pays 500 and R13DV2 is paid 1,000.
''' </summary>
<Collection("CSDL")>
Public Class ReportTests
    ''' <summary>
    ''' Shared, as xUnit makes a new instance for each test; it lets TaoDuLieu write the vouchers at
    ''' most once per run.
    ''' </summary>
    Private Shared daCo As Boolean
    ''' <summary>
    ''' tu and den span the month in which Phieu dates every voucher.
    ''' </summary>
    Private ReadOnly tu As New Date(2013, 3, 1)
    Private ReadOnly den As New Date(2013, 3, 31)

    Public Sub New()
        TaoDuLieu()
    End Sub

    ''' <summary>Writes the vouchers above once; the other report tests start from them too.</summary>
    Friend Shared Sub TaoDuLieu()
        ' The flag is set before the inserts, so a failing insert is not tried again by later
        ' tests.
        If daCo Then Return
        daCo = True
        Chay("INSERT INTO Nhom_Sp(MaNhom,TenNhom) VALUES('R13G',N'Nhóm R13')")
        For Each sp As String In {"R13A", "R13B"}
            Chay("INSERT INTO San_Pham(MaSP,Manhom,TenSp,DonVT) VALUES(@p0,'R13G',@p0,N'Cái')", sp)
        Next
        Chay("INSERT INTO Kho_Hang(Makho,TenKho) VALUES('R13K1',N'Kho R13 1')")
        Chay("INSERT INTO Kho_Hang(Makho,TenKho) VALUES('R13K2',N'Kho R13 2')")
        Chay("INSERT INTO Don_Vi(Madv,tenvt,TenDv,loaikh,Capkh) VALUES('R13DV1','R13DV1',N'Khách R13',0,0)")
        Chay("INSERT INTO Don_Vi(Madv,tenvt,TenDv,loaikh,Capkh) VALUES('R13DV2','R13DV2',N'Nhà cung cấp R13',1,0)")
        Chay("INSERT INTO Khach_Hang(MaKh,TenKh,Madv) VALUES('R13KH1',N'Người R13 1','R13DV1')")
        Chay("INSERT INTO Khach_Hang(MaKh,TenKh,Madv) VALUES('R13KH2',N'Người R13 2','R13DV2')")
        Chay("INSERT INTO DM_Thu_Chi(MaTC,TenLoaiTC,Loai,Congno,BH) VALUES('R13T',N'Thu nợ R13',1,1,0)")
        Chay("INSERT INTO DM_Thu_Chi(MaTC,TenLoaiTC,Loai,Congno,BH) VALUES('R13C',N'Trả nợ R13',0,1,0)")
        ' The opening debt is dated before tu, so it counts in the debt summary but in no report
        ' of the period.
        Chay("INSERT INTO No_Ban_Dau(Ngay,Madv,Makh,NoBanDau) VALUES(@p0,'R13DV1','R13KH1',100)", New Date(2013, 1, 1))
        ' quydoi is the voucher's total: 10 x 100 + 5 x 200 = 2000.
        Phieu(913001, True, 2, "R13K1", "R13DV2", "R13KH2", 2000, {"R13A", 10, 100, 0}, {"R13B", 5, 200, 0})
        Phieu(913002, True, 2, "R13K2", "R13DV2", "R13KH2", 400, {"R13A", 4, 100, 0})
        ' 3 x 150 = 450 less 10 % is 405, plus 2 x 300 = 600, gives the settlement 1005.
        Phieu(913003, False, 4, "R13K1", "R13DV1", "R13KH1", 1005, {"R13A", 3, 150, 10}, {"R13B", 2, 300, 0})
        Phieu(913004, False, 6, "R13K2", "R13DV1", "R13KH1", 150, {"R13A", 1, 150, 0})
        PhieuThuChi(913001, True, "R13T", "R13DV1", "R13KH1", 500)
        PhieuThuChi(913002, False, "R13C", "R13DV2", "R13KH2", 1000)
    End Sub

    ''' <summary>A stock voucher of March 2013 as frmPhieuXN saves it; each line is {Masp, qty, price, discount %}.</summary>
    Friend Shared Sub Phieu(ByVal so As Long, ByVal nhap As Boolean, ByVal ngay As Integer, ByVal kho As String, ByVal dv As String,
                             ByVal kh As String, ByVal quydoi As Double, ByVal ParamArray dong()() As Object)
        ' The nhap flag is stored as Loaiphieu, with MaXN R13N for goods-in and TTC for goods-out;
        ' @p2 is used for both Ngay and Ngaylap.
        Chay("INSERT INTO Phieu_Xuat_Nhap(Sophieu,Loaiphieu,Ngay,MaXN,Makho,Madv,Makh,Quydoi,VAT,Huy,Nguoinhap,NVBH,Thanhtoan,NgayTT,Ngaylap) " &
            "VALUES(@p0,@p1,@p2,@p3,@p4,@p5,@p6,@p7,0,0,'admin','admin',0,0,@p2)",
            so, nhap, New Date(2013, 3, ngay), IIf(nhap, "R13N", "TTC"), kho, dv, kh, quydoi)
        ' Thanhtien is quantity times price before the discount (3 x 150 = 450 for A); the
        ' discount goes only to Trietkhau. Giathanh is 100 for R13A and 200 otherwise.
        For i As Integer = 0 To dong.Length - 1
            Dim tien As Double = dong(i)(1) * dong(i)(2)
            ' The header is found by number and kind together, so a line joins the voucher just
            ' written even if one of the other kind has the same number; STT counts the lines from
            ' 1.
            Chay("INSERT INTO Chi_tiet_PXN(IDSophieu,Masp,Soluong,Dongia,VAT,KhuyenMai,Thanhtien,STT,Trietkhau,Giathanh) " &
                "SELECT IDPhieuXN,@p1,@p2,@p3,0,0,@p4,@p5,@p6,@p7 FROM Phieu_Xuat_Nhap WHERE Sophieu=@p0 AND Loaiphieu=@p8",
                so, dong(i)(0), dong(i)(1), dong(i)(2), tien, i + 1, dong(i)(3), IIf(dong(i)(0) = "R13A", 100, 200), nhap)
        Next
    End Sub

    Friend Shared Sub PhieuThuChi(ByVal so As Long, ByVal thu As Boolean, ByVal matc As String, ByVal dv As String, ByVal kh As String, ByVal tien As Double)
        ' Receipts and payments all fall on the same day of the period, in fund 1TM at rate 1, so
        ' SotienVND and Quydoi are both tien.
        Chay("INSERT INTO Phieu_Thu_Chi(Sophieu,Loaiphieu,Tiengui,Ngay,MaTC,Makh,Madv,Maquy,SotienVND,Tygia,Quydoi,NguoiNhap,Huy) " &
            "VALUES(@p0,@p1,0,@p2,@p3,@p4,@p5,'1TM',@p6,1,@p6,'admin',0)", so, thu, New Date(2013, 3, 6), matc, kh, dv, tien)
    End Sub

    Friend Shared Function Dong(ByVal grid As Object, ByVal cot As String, ByVal ma As String) As DataRow
        ' grid is late bound, and the filter is joined text, so ma must hold no quote; Single
        ' fails unless exactly one row matches.
        Return CType(grid.DataSource, DataTable).Select(cot & "='" & ma & "'").Single()
    End Function

    <Fact>
    Public Sub GoodsInAndOutReportsGiveTheVouchersQuantitiesValuesAndDiscounts()
        ' HopThoai answers any box with OK, so no report can block the test; the empty list shows
        ' that none gave a message.
        Using h As New HopThoai
            GoodsInAndOut()
            Assert.Empty(h.ThongBao)
        End Using
    End Sub

    Private Sub GoodsInAndOut()
        Dim nhap As New FRM_TK_NHAPHANG_DONVI
        nhap.Show()
        O(nhap, "Date1").DateTime = tu
        O(nhap, "Date2").DateTime = den
        O(nhap, "cmbDon_vi").EditValue = "R13DV2"
        O(nhap, "btnXem").PerformClick()
        Dim r As DataRow = Dong(O(nhap, "GridControl1"), "MaSp", "R13A")
        ' A comes in from R13DV2 into both warehouses: 10 + 4 = 14, worth 10 x 100 + 4 x 100 =
        ' 1400.
        Assert.Equal({14.0, 1400.0, 1400.0}, {CDbl(r("Soluong")), CDbl(r("Thanhtien")), CDbl(r("Tongtien"))})
        nhap.Close()

        Dim xuat As New FRM_TK_XUATHANG_DONVI
        xuat.Show()
        O(xuat, "Date1").DateTime = tu
        ' The period ends before voucher 913004, so only 913003 counts: A 3 x 150 = 450, a 10 %
        ' discount of 45, 405 taken.
        O(xuat, "Date2").DateTime = New Date(2013, 3, 5)
        O(xuat, "cmbDon_vi").EditValue = "R13DV1"
        O(xuat, "btnXem").PerformClick()
        r = Dong(O(xuat, "GridControl1"), "MaSp", "R13A")
        Assert.Equal({3.0, 450.0, 45.0, 405.0}, {CDbl(r("Soluong")), CDbl(r("Thanhtien")), CDbl(r("Chietkhau")), CDbl(r("Thucthu"))})
        xuat.Close()

        Dim ck As New FRM_TK_CHIETKHAU
        ck.Show()
        O(ck, "Date1").DateTime = tu
        O(ck, "Date2").DateTime = den
        O(ck, "cmbDon_vi").EditValue = "R13DV1"
        O(ck, "btnXem").PerformClick()
        ' Only one line of the period has a discount, so a single row of 45 is expected.
        Assert.Equal(45.0, CDbl(CType(O(ck, "GridControl1").DataSource, DataTable).Rows.Cast(Of DataRow).Single()("Chietkhau")))
        ck.Close()

        Dim hd As New FRM_tonghophoadon
        hd.Show()
        O(hd, "dtpTu_ngay").DateTime = tu
        O(hd, "dtpDen_ngay").DateTime = den
        O(hd, "cmbDon_vi").EditValue = "R13DV1"
        O(hd, "Btnxem").PerformClick()
        ' R13DV1 has two goods-out vouchers worth 1005 + 150 = 1155, shown with a thousands
        ' separator.
        Assert.Equal({"2", "1,155"}, {O(hd, "txtTongSoPhieu").Text, O(hd, "txtTongTien").Text})
        hd.Close()

        Dim ngay As New FRM_QLDTHANGNGAY
        ngay.Show()
        O(ngay, "date_tungay").DateTime = New Date(2013, 3, 6)
        O(ngay, "Date_denngay").DateTime = New Date(2013, 3, 6)
        O(ngay, "BtnXem").PerformClick()
        ' On that day the receipt gives 500, the payment 1000, and voucher 913004 150.
        Assert.Equal({"500", "1,000", "150"}, {O(ngay, "txtThutienmat").Text, O(ngay, "TxtChitienmat").Text, O(ngay, "txtXuatbanle").Text})
        ngay.Close()
    End Sub

    <Fact>
    Public Sub RevenueSharesAddUpToTheTotalAndTheDetailListsTheVouchers()
        Using h As New HopThoai
            RevenueShares()
            Assert.Empty(h.ThongBao)
        End Using
    End Sub

    Private Sub RevenueShares()
        Dim f As New frmThongKeDoanhThu
        f.Show()
        O(f, "dtTuNgay").DateTime = tu
        O(f, "dtDenNgay").DateTime = den
        O(f, "rdoDonVi").Checked = True
        O(f, "btnXem").PerformClick()
        Dim dt As DataTable = O(f, "GridControl1").DataSource
        Dim r As DataRow = dt.Select("[Mã đơn vị]='R13DV1'").Single()
        ' Two vouchers for R13DV1, settled 1005 + 150 = 1155.
        Assert.Equal({2.0, 1155.0}, {CDbl(r("Số phiếu")), CDbl(r("Quyết toán"))})
        ' The shares are compared to 100 at 6 decimal places, allowing rounding of each share.
        Assert.Equal(100.0, dt.Rows.Cast(Of DataRow).Sum(Function(x) CDbl(x("Tỷ lệ (%)"))), 6)
        Assert.Equal(CDbl(dt.Compute("sum([Quyết toán])", "")), CDbl(O(f, "txtTongCong").Text))
        ' The detail form reads its settings from these properties when shown, so they are set
        ' before Show.
        Dim ct As New frmThongKeDoanhThu_Ct With {._TuNgay = tu, ._DenNgay = den, ._Ma = "R13DV1", ._Loai = 1, ._LoaiPhieu = False}
        ct.Show()
        Assert.Equal({913003.0, 913004.0}, CType(O(ct, "GridControl1").DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(x) CDbl(x("Số phiếu"))).ToArray())
        ct.Close()
        f.Close()

        Dim bd As New ThongKeBieuDo
        bd.Show()
        O(bd, "dtTuNgay").DateTime = tu
        O(bd, "dtDenNgay").DateTime = den
        O(bd, "cmbKhoHang").EditValue = "R13K1"
        O(bd, "rdoSanPham").Checked = True
        O(bd, "btnXem").PerformClick()
        Dim v As DataView = O(bd, "GridControl1").DataSource
        ' In R13K1, B sold 2 x 300 = 600 and A 405 after its discount, so B is expected first,
        ' with the larger value.
        Assert.Equal({"R13B", "R13A"}, v.Cast(Of DataRowView).Select(Function(x) CStr(x("Ma"))).ToArray())
        Assert.Equal({600.0, 405.0}, v.Cast(Of DataRowView).Select(Function(x) CDbl(x("Value"))).ToArray())
        bd.Close()
    End Sub

    <Fact>
    Public Sub StockOfAWarehouseGivesOpeningInOutAndClosingOfThePeriod()
        Using h As New HopThoai
            Dim f As New FRM_TKTONKHO_GIAMOI
            f.Show()
            ' The period starts after the goods-in, so A opens with 10, takes none in, gives 3 out
            ' and closes with 7, worth 7 x 100 = 700.
            O(f, "Date_tungay").DateTime = New Date(2013, 3, 3)
            O(f, "Date_denngay").DateTime = den
            O(f, "cmbkho").EditValue = "R13K1"
            O(f, "btnXem").PerformClick()
            Dim a As DataRow = Dong(O(f, "DataGrid1"), "Masp", "R13A")
            Assert.Equal({10.0, 0.0, 3.0, 7.0, 100.0, 700.0}, {"tondauky", "soluongn", "soluongx", "toncuoi", "dongian", "tiencuoi"}.Select(Function(c) CDbl(a(c))).ToArray())
            O(f, "cmbkho").EditValue = "R13K2"
            O(f, "Date_tungay").DateTime = tu
            O(f, "btnXem").PerformClick()
            a = Dong(O(f, "DataGrid1"), "Masp", "R13A")
            ' Over the whole month R13K2 opens empty, takes 4 in and gives 1 out, closing with 3.
            Assert.Equal({0.0, 4.0, 1.0, 3.0}, {"tondauky", "soluongn", "soluongx", "toncuoi"}.Select(Function(c) CDbl(a(c))).ToArray())
            ' The prices go to the warehouse the list was loaded for, whatever the box shows now.
            Dim gia As String = "SELECT Dongia FROM Ton_kho WHERE Masp = 'R13A' AND Makho = @p0"
            ' The R13K1 price is saved before btnin, to check that the write leaves it unchanged.
            Dim truoc As Object = Bang(gia, "R13K1").Rows(0)(0)
            ' The box shows R13K1 but no Xem follows, so the loaded list still belongs to R13K2.
            O(f, "cmbkho").EditValue = "R13K1"
            Bam(f, "btnin")
            Assert.Equal({truoc, a("dongian")}, {Bang(gia, "R13K1").Rows(0)(0), Bang(gia, "R13K2").Rows(0)(0)})
            ' With no warehouse the list covers them all, and so do the prices.
            O(f, "cmbkho").EditValue = ""
            O(f, "btnXem").PerformClick()
            a = Dong(O(f, "DataGrid1"), "Masp", "R13A")
            Bam(f, "btnin")
            Assert.Equal({a("dongian"), a("dongian")}, {Bang(gia, "R13K1").Rows(0)(0), Bang(gia, "R13K2").Rows(0)(0)})
            f.Close()
            ' Each btnin shows one message, so two are expected.
            Assert.Equal({"Đã cập nhật xong!", "Đã cập nhật xong!"}, h.ThongBao)
        End Using
    End Sub

    <Fact>
    Public Sub StockCardListsTheVouchersOfThePeriodWithOpeningAndClosing()
        ' The carry-forward date is moved after all the vouchers, so the stock card counts them
        ' from its own dates.
        Chay("UPDATE Ket_chuyen SET Ngayketchuyen = @p0", New Date(2026, 1, 1))
        ' The program gives each product a (zero) carry-forward row in each warehouse when either is added.
        Chay("IF NOT EXISTS (SELECT * FROM Ton_KhoBackUp WHERE Makho='R13K1' AND Masp='R13A') INSERT INTO Ton_KhoBackUp(Makho,Masp,Tondau,Toncuoi) VALUES('R13K1','R13A',0,0)")
        Using h As New HopThoai
            Dim f As New frmTheKho With {.strMasp = "R13A", .strMakho = "R13K1", .TuNgay = New Date(2013, 3, 3), .DenNgay = den}
            f.Show()
            Dim v As DataView = O(f, "GrdTheKho").DataSource
            ' From the third of the month only the goods-out 913003 falls in the period; the card
            ' shows it as X913003.
            Assert.Equal({"X913003"}, v.Cast(Of DataRowView).Select(Function(x) CStr(x("Sophieu"))).ToArray())
            ' No goods-in in the period shows as an empty total, not 0; 10 - 3 leaves 7.
            Assert.Equal({"10", "", "3", "7"}, {O(f, "Txttondau").Text, O(f, "TxtTongnhap").Text, O(f, "TxtTongxuat").Text, O(f, "TxtTongton").Text})
            f.Close()
            Assert.Empty(h.ThongBao)
        End Using
    End Sub

    <Fact>
    Public Sub DebtSummaryGivesWhatEachPartnerOwesAndHasPaid()
        ' As for the stock card, the carry-forward date is moved after the vouchers and the
        ' opening debt.
        Chay("UPDATE Ket_chuyen SET Ngayketchuyen = @p0", New Date(2026, 1, 1))
        Using h As New HopThoai
            Dim f As New frmCongno
            f.Show()
            O(f, "dtpNgay").DateTime = den
            O(f, "scbodvi").EditValue = "R13DV1"
            O(f, "btnXem").PerformClick()
            Dim r As DataRow = Dong(O(f, "grdCong_no"), "Madv", "R13DV1")
            ' R13DV1 owes 100 opening + 1005 + 150 = 1255 and has paid 500, leaving 755.
            Assert.Equal({1255.0, 500.0, 755.0}, {CDbl(r("Tongno")), CDbl(r("Tongtra")), CDbl(r("Tonno"))})
            Assert.Equal("755", O(f, "TextTonno").Text)
            ' A balance filter cleared with Delete shows the positive balances again.
            O(f, "cmbLoai").EditValue = ""
            O(f, "btnXem").PerformClick()
            Assert.Equal("755", O(f, "TextTonno").Text)
            f.Close()
            Assert.Empty(h.ThongBao)
        End Using
    End Sub
End Class
