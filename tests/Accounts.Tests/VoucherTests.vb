Imports System.Data.SqlClient
Imports Accounts

<Collection("CSDL")>
Public Class VoucherTests
    Private Shared Function GiaTri(ByVal sql As String, ParamArray ByVal thamSo() As Object) As Object
        Return Lenh(sql, thamSo).ExecuteScalar()
    End Function

    ''' <summary>A unit with its contact, two warehouses and two products of the tests' own.</summary>
    Private Shared Sub DuLieu()
        ' Each insert is guarded by IF NOT EXISTS, so every test can call DuLieu on the shared
        ' database without duplicate keys. The unit's tenvt 'PX12' is the value the discount
        ' report test looks up.
        Chay("IF NOT EXISTS (SELECT * FROM Don_Vi WHERE Madv = 'DV12') INSERT INTO Don_Vi (Madv, tenvt, TenDv, Khoano, finish, Capkh) VALUES ('DV12', 'PX12', N'Công ty 12', 0, 0, 0)")
        Chay("IF NOT EXISTS (SELECT * FROM Khach_Hang WHERE MaKh = 'KH12') INSERT INTO Khach_Hang (MaKh, TenKh, Madv, Tel) VALUES ('KH12', N'Khách 12', 'DV12', '0912')")
        Chay("IF NOT EXISTS (SELECT * FROM Kho_Hang WHERE Makho = 'K12') INSERT INTO Kho_Hang (Makho, TenKho) VALUES ('K12', N'Kho 12')")
        Chay("IF NOT EXISTS (SELECT * FROM Kho_Hang WHERE Makho = 'K12B') INSERT INTO Kho_Hang (Makho, TenKho) VALUES ('K12B', N'Kho 12B')")
        For Each sp As String In {"SP12A", "SP12B"}
            ' The same parameter fills both MaSP and TenSp, so each product's name equals its
            ' code.
            Chay("IF NOT EXISTS (SELECT * FROM San_Pham WHERE MaSP = @p0) INSERT INTO San_Pham (MaSP, TenSp, DonVT) VALUES (@p0, @p0, N'Cái')", sp)
        Next
    End Sub

    ''' <summary>A voucher saved as frmPhieuXN saves it: the header through clsXNKho, then its lines.</summary>
    Private Shared Function Phieu(ByVal nhap As Boolean, ByVal maxn As String, ByVal makho As String, ByVal ParamArray dong() As Object) As Long
        ' The voucher number comes from Lay_So_phieu for the same direction as the voucher. id
        ' starts at 0 and is used afterwards as the lines' IDSophieu, so the test relies on
        ' ThemPhieu filling it in and on the call returning True.
        Dim x As New clsXNKho
        Dim id, so, idMoi As Long
        Assert.True(x.ThemPhieu(x.Lay_So_phieu(nhap), nhap, "KH12", "DV12", 0, 1, 0, 0, 0, NgaySVr(), maxn, makho, "", "admin", "", False, True, 0, 1000, 0, 0, 0, "", "admin", "", "",
                                id, so, idMoi, 0, 0, "0", 0, 0, 0, "", CnnKetoan))
        ' dong holds pairs of product code and quantity, so an odd count would index past its end.
        ' For ("SP12A", 5, "SP12B", 3) two lines are inserted, each with unit price 100 and STT 1:
        ' SP12A with 5 and Thanhtien 500, and SP12B with 3 and Thanhtien 300.
        For i As Integer = 0 To dong.Length - 1 Step 2
            Chay("INSERT INTO chi_tiet_pxn (IDSophieu, Masp, Soluong, Dongia, VAT, KhuyenMai, Thanhtien, STT, Trietkhau) VALUES (@p0, @p1, @p2, 100, 0, 0, @p3, 1, 0)", id, dong(i), dong(i + 1), 100 * dong(i + 1))
        Next
        Return id
    End Function

    ''' <summary>
    ''' This reads the Ton_kho row for the warehouse and product, or 0 when there is none. The stock
    ''' assertions rely on saving and cancelling vouchers changing this row.
    ''' </summary>
    Private Shared Function Ton(ByVal makho As String, ByVal masp As String) As Double
        Return CDbl(GiaTri("SELECT ISNULL(MAX(Toncuoi), 0) FROM Ton_kho WHERE Makho = @p0 AND Masp = @p1", makho, masp))
    End Function

    <Fact>
    Public Sub ReceiptRaisesStockIssueLowersItCancelRestoresIt()
        Using h As New HopThoai
            DuLieu()
            ' The stock is taken before the vouchers, so the assertions are relative and hold
            ' whatever earlier tests left in the shared database.
            Dim a As Double = Ton("K12", "SP12A"), b As Double = Ton("K12", "SP12B")
            Phieu(True, "TC", "K12", "SP12A", 5, "SP12B", 3)
            Assert.Equal(a + 5, Ton("K12", "SP12A"))
            Assert.Equal(b + 3, Ton("K12", "SP12B"))
            ' An issue of 2 after a receipt of 5 leaves a + 3. Setting Huy = 1 directly, without
            ' any form, must then bring the stock back to a + 5.
            Dim x As Long = Phieu(False, "TTC", "K12", "SP12A", 2)
            Assert.Equal(a + 3, Ton("K12", "SP12A"))
            Chay("UPDATE Phieu_Xuat_Nhap SET Huy = 1 WHERE IDPhieuXN = @p0", x)
            Assert.Equal(a + 5, Ton("K12", "SP12A"))
            Assert.Empty(h.ThongBao)
        End Using
    End Sub

    <Fact>
    Public Sub TheStockCheckGivesTheStockAtTheDateAndNothingForAnUnknownProduct()
        Using h As New HopThoai
            DuLieu()
            ' Yesterday's figure is read before the receipt, so the later check can show that a
            ' receipt made today does not change it.
            Dim homQua As Double = TonNgay(NgaySVr().AddDays(-1), "SP12B").Rows(0)("Toncuoi")
            Phieu(True, "TC", "K12B", "SP12B", 4)
            Assert.Equal(Ton("K12B", "SP12B"), CDbl(TonNgay(NgaySVr(), "SP12B").Rows(0)("Toncuoi")))
            Assert.Equal(homQua, CDbl(TonNgay(NgaySVr().AddDays(-1), "SP12B").Rows(0)("Toncuoi")))
            ' A product code with no stock row gives an empty table, not a row holding 0.
            Assert.Equal(0, TonNgay(NgaySVr(), "KHONGCO12").Rows.Count)
            Assert.Empty(h.ThongBao)
        End Using
    End Sub

    Private Shared Function TonNgay(ByVal ngay As Date, ByVal masp As String) As DataTable
        ' This makes sure the K12B/SP12B stock row exists, because the first check reads Rows(0)
        ' before any receipt into K12B has been saved.
        Chay("IF NOT EXISTS (SELECT * FROM Ton_kho WHERE Makho = 'K12B' AND Masp = 'SP12B') INSERT INTO Ton_kho (Makho, Masp, Tondau, Nhap, Xuat, Toncuoi) VALUES ('K12B', 'SP12B', 0, 0, 0, 0)")
        ' The warehouse is fixed at K12B. Only the date and the product vary between calls.
        Dim cmd As New SqlCommand("sp_checktonkho", CnnKetoan) With {.CommandType = CommandType.StoredProcedure}
        cmd.Parameters.AddWithValue("@ngay", ngay)
        cmd.Parameters.AddWithValue("@makho", "K12B")
        cmd.Parameters.AddWithValue("@masp", masp)
        Dim dt As New DataTable
        Call New SqlDataAdapter(cmd).Fill(dt)
        Return dt
    End Function

    <Fact>
    Public Sub ACashVoucherFromTheMenuSavesAndIsLogged()
        Using h As New HopThoai
            DuLieu()
            Dim main As New frmMain
            main.Show()
            ' The menu and its item are found by their visible text, so First throws if either
            ' caption changes.
            Dim m As ToolStripMenuItem = main.MainMenuStrip.Items.Cast(Of ToolStripMenuItem)().First(Function(i) i.Text = "Chứng từ")
            m.DropDownItems.Cast(Of ToolStripItem)().First(Function(i) i.Text = "Phiếu thu chi").PerformClick()
            ' Single needs exactly one frmPhieuTC among the main form's owned forms, so the menu
            ' must open the voucher as owned by main.
            Dim f As frmPhieuTC = main.OwnedForms.OfType(Of frmPhieuTC)().Single()
            CType(O(f, "cmbMaTC"), DevExpress.XtraEditors.LookUpEdit).EditValue = "2TPX"
            CType(O(f, "cmbDonvi"), DevExpress.XtraEditors.LookUpEdit).EditValue = "DV12"
            CType(O(f, "cmbKhachhang"), DevExpress.XtraEditors.LookUpEdit).EditValue = "KH12"
            ' The amount is typed with a thousands separator. The next assertions expect it stored
            ' as 250000.
            CType(O(f, "txtSotien"), DevExpress.XtraEditors.TextEdit).Text = "250,000"
            CType(O(f, "btnCap_nhat"), Button).PerformClick()
            Assert.NotEqual(0L, f.IDPhieuTC)
            Assert.Equal(250000.0, CDbl(GiaTri("SELECT Quydoi FROM Phieu_Thu_Chi WHERE IDSophieu = @p0 AND Huy = 0 AND Loaiphieu = 1 AND Makh = 'KH12'", f.IDPhieuTC)))
            Dim so As Long = CLng(GiaTri("SELECT Sophieu FROM Phieu_Thu_Chi WHERE IDSophieu = @p0", f.IDPhieuTC))
            ' The history row is keyed by the voucher number Sophieu, not by IDSophieu, so the
            ' number is read first.
            Assert.Equal("Thêm mới", GiaTri("SELECT Ghichu FROM LS_Phieu_Thu_Chi WHERE Sophieuthuchi = @p0 AND Loaiphieu = 1", so))
            CType(O(f, "btnIn"), Button).PerformClick()
            Dim rp As frmShowReport = Application.OpenForms.OfType(Of frmShowReport)().Single()
            ' The report form carries the id as a string, so the comparison is made on ToString.
            Assert.Equal(f.IDPhieuTC.ToString, rp.IDPhieuTC)
            rp.Close()
            main.Close()
            Assert.Empty(h.ThongBao)
        End Using
    End Sub

    Private Shared Function TonQuy(ByVal maquy As String) As Double
        ' Style 101 turns both dates into mm/dd/yyyy text, so only the day counts and the time of
        ' day is ignored. Today is the server's GETDATE, and the fund's rows for that day are
        ' summed.
        Return CDbl(GiaTri("SELECT ISNULL(SUM(ToncuoiVND), 0) FROM Ton_quy WHERE Maquy = @p0 AND CONVERT(char(10), Ngay, 101) = CONVERT(char(10), GETDATE(), 101)", maquy))
    End Function

    ''' <summary>A cash receipt of today through Phiếu thu chi: Thêm, reason, unit, amount, Cập nhật.</summary>
    Private Shared Sub PhieuThu(ByVal f As frmPhieuTC, ByVal sotien As String)
        Bam(f, "btnThem")
        ' No customer is set here, unlike the menu test. The reason code 2TPX and unit DV12 are
        ' the same for every receipt.
        O(f, "cmbMaTC").EditValue = "2TPX"
        O(f, "cmbDonvi").EditValue = "DV12"
        O(f, "txtSotien").Text = sotien
        Bam(f, "btnCap_nhat")
    End Sub

    ''' <summary>Which of the controls ten of a screen are enabled.</summary>
    Private Shared Function BatTat(ByVal f As Form, ByVal ParamArray ten() As String) As Boolean()
        ' The result follows the order of the names given, so each test compares it with an array
        ' in that same order.
        Return ten.Select(Function(t) CType(O(f, t), Control).Enabled).ToArray()
    End Function

    ''' <summary>
    ''' After a day with two cash receipts, the next day's first voucher, whose save makes that day's
    ''' Hach_toan_von_DN row in trigger CongNo1, is held under its own id: it counts (Huy 0), and Sửa
    ''' changes it alone and posts the difference to 1TM.
    ''' </summary>
    <Fact>
    Public Sub TheDaysFirstCashVoucherIsHeldUnderItsOwnId()
        Using h As New HopThoai
            DuLieu()
            ' The UNION ALL inserts two receipts of 10000 each into fund 1TM, both dated yesterday
            ' through the single @p0.
            Chay("INSERT INTO Phieu_Thu_Chi (Sophieu, Loaiphieu, Tiengui, Ngay, MaTC, Madv, Maquy, SotienVND, Tygia, Quydoi, Huy) " &
                 "SELECT 3100001, 1, 0, @p0, '2TPX', 'DV12', '1TM', 10000, 1, 10000, 0 UNION ALL SELECT 3100002, 1, 0, @p0, '2TPX', 'DV12', '1TM', 10000, 1, 10000, 0", NgaySVr().AddDays(-1))
            ' Today's Hach_toan_von_DN rows are removed so that the voucher saved next is the
            ' day's first.
            Chay("DELETE FROM Hach_toan_von_DN WHERE DATEDIFF(day, Ngay, GETDATE()) = 0")
            Dim truoc As Double = TonQuy("1TM")
            Dim main As New frmMain
            main.Show()
            Dim f As frmPhieuTC = MoMenu(main, "Chứng từ", "Phiếu thu chi")
            PhieuThu(f, "100,000")
            ' The form must hold the id of the row just inserted, the highest IDSophieu, and not
            ' that of another voucher.
            Assert.Equal(CLng(GiaTri("SELECT MAX(IDSophieu) FROM Phieu_Thu_Chi")), f.IDPhieuTC)
            Assert.Equal(100000.0, CDbl(GiaTri("SELECT SotienVND FROM Phieu_Thu_Chi WHERE IDSophieu = @p0 AND Huy = 0", f.IDPhieuTC)))
            Bam(f, "btnSua")
            O(f, "txtSotien").Text = "150,000"
            Bam(f, "btnCap_nhat")
            Assert.Equal(150000.0, CDbl(GiaTri("SELECT SotienVND FROM Phieu_Thu_Chi WHERE IDSophieu = @p0", f.IDPhieuTC)))
            ' After the edit from 100,000 to 150,000, the fund's balance of today is 150000 above
            ' its value before the first save. The difference of 50000 is added on top of the
            ' first 100000.
            Assert.Equal(150000.0, TonQuy("1TM") - truoc)
            ' Yesterday's two receipts must keep their 10000 after the edit.
            Assert.Equal(2, CInt(GiaTri("SELECT COUNT(*) FROM Phieu_Thu_Chi WHERE Sophieu IN (3100001, 3100002) AND SotienVND = 10000")))
            ' Moved to yesterday, the receipt leaves today's receipts, and the balance stays.
            Dim thu As Func(Of Double) = Function() CDbl(GiaTri("SELECT SUM(ThuVND) FROM Ton_quy WHERE Maquy = '1TM' AND DATEDIFF(day, Ngay, GETDATE()) = 0"))
            ' The receipts of today and the balance are both taken just before the date change.
            Dim thuTruoc As Double = thu()
            truoc = TonQuy("1TM")
            Bam(f, "btnSua")
            O(f, "DtpNgay").DateTime = NgaySVr().AddDays(-1)
            Bam(f, "btnCap_nhat")
            ' Moving the voucher to yesterday takes its 150000 out of today's receipts, while
            ' today's balance is unchanged.
            Assert.Equal({thuTruoc - 150000, truoc}, {thu(), TonQuy("1TM")})
            Assert.Equal(0, CInt(GiaTri("SELECT Huy FROM Phieu_Thu_Chi WHERE IDSophieu = @p0", f.IDPhieuTC)))
            Bam(f, "btnSua")
            O(f, "DtpNgay").DateTime = NgaySVr()
            Bam(f, "btnCap_nhat")
            ' Moving the voucher back to today restores both figures exactly.
            Assert.Equal({thuTruoc, truoc}, {thu(), TonQuy("1TM")})
            main.Close()
            Assert.Empty(h.ThongBao)
        End Using
    End Sub

    ''' <summary>A saved cash voucher is closed to edits until Sửa; Xóa phiếu is offered once it is saved.</summary>
    <Fact>
    Public Sub ASavedCashVoucherOpensToEditsOnlyThroughSua()
        Using h As New HopThoai
            DuLieu()
            Dim main As New frmMain
            main.Show()
            Dim f As frmPhieuTC = MoMenu(main, "Chứng từ", "Phiếu thu chi")
            ' On a new voucher the amount and save are enabled and delete is not.
            Assert.Equal({True, True, False}, BatTat(f, "txtSotien", "btnCap_nhat", "btnXoa"))
            PhieuThu(f, "20,000")
            ' After saving, the amount and save are locked, and new, edit and delete are enabled.
            Assert.Equal({False, False, True, True, True}, BatTat(f, "txtSotien", "btnCap_nhat", "btnThem", "btnSua", "btnXoa"))
            Bam(f, "btnSua")
            Assert.Equal({True, True, False}, BatTat(f, "txtSotien", "btnCap_nhat", "btnXoa"))
            main.Close()
            Assert.Empty(h.ThongBao)
        End Using
    End Sub

    ''' <summary>Xóa phiếu cancels a saved receipt and takes it out of 1TM; the cancelled voucher opens locked.</summary>
    <Fact>
    Public Sub XoaPhieuCancelsAReceiptAndTheCancelledVoucherOpensLocked()
        ' HopThoai is built with DialogResult.Yes. The test needs the delete's confirmation
        ' question, which it later expects in ThongBao, to go ahead.
        Using h As New HopThoai(DialogResult.Yes)
            DuLieu()
            Dim main As New frmMain
            main.Show()
            Dim f As frmPhieuTC = MoMenu(main, "Chứng từ", "Phiếu thu chi")
            PhieuThu(f, "50,000")
            Dim truoc As Double = TonQuy("1TM")
            Bam(f, "btnXoa")
            Assert.Equal(1, CInt(GiaTri("SELECT COUNT(*) FROM Phieu_Thu_Chi WHERE IDSophieu = @p0 AND Huy = 1", f.IDPhieuTC)))
            ' Cancelling the 50,000 receipt lowers today's 1TM balance by exactly 50000.
            Assert.Equal(truoc - 50000, TonQuy("1TM"))
            ' A new form opened on the cancelled id must have edit, delete and save all disabled.
            Dim lai As New frmPhieuTC With {.IDPhieuTC = f.IDPhieuTC}
            lai.Show()
            Assert.Equal({False, False, False}, BatTat(lai, "btnSua", "btnXoa", "btnCap_nhat"))
            lai.Close()
            main.Close()
            ' Exactly one message is expected, the delete confirmation, and nothing else.
            Assert.Equal({"Bạn có thật sự muốn xoá phiếu này không"}, h.ThongBao)
        End Using
    End Sub

    ''' <summary>The stock of a product starts from its opening stock (Tồn kho đầu kỳ): 10 + 7 - 7 leaves 10 to issue.</summary>
    <Fact>
    Public Sub TheStockStartsFromTheOpeningStock()
        DuLieu()
        Chay("INSERT INTO Kho_Hang (Makho, TenKho) VALUES ('K23', N'Kho 23')")
        ' The opening stock is 10 in Ton_KhoBackUp, with no row in Ton_kho. A receipt of 7 and an
        ' issue of 7 must then leave 10, not 0.
        Chay("INSERT INTO Ton_KhoBackUp (Makho, Masp, Tondau, Toncuoi) VALUES ('K23', 'SP12A', 0, 10)")
        Phieu(True, "TC", "K23", "SP12A", 7)
        Phieu(False, "TTC", "K23", "SP12A", 7)
        Assert.Equal(10.0, Ton("K23", "SP12A"))
    End Sub

    ''' <summary>Thống kê chiết khấu on its default dates, today, lists the discounts of today's vouchers.</summary>
    <Fact>
    Public Sub TheDiscountReportOfTodayListsTodaysVouchers()
        Using h As New HopThoai
            DuLieu()
            ' Phieu returns the issue's id, and that id picks out the line whose discount is set
            ' to 10.
            Chay("UPDATE chi_tiet_pxn SET Trietkhau = 10 WHERE IDSophieu = @p0", Phieu(False, "TTC", "K12", "SP12B", 1))
            Dim main As New frmMain
            main.Show()
            Dim f As Form = MoMenu(main, "Báo cáo kho", "Thống kê chiết khấu")
            ' Single needs the report to give exactly one row for the unit with tenvt PX12, and
            ' that row's Chietkhau must be 10.
            Assert.Equal(10.0, CDbl(CType(O(f, "GridControl1").DataSource, DataTable).Select("Tenvt = 'PX12'").Single()("Chietkhau")))
            main.Close()
            Assert.Empty(h.ThongBao)
        End Using
    End Sub

    ''' <summary>
    ''' The database that the fixture's first run made (TaoCSDL) holds the carry-forward date, the walk-in
    ''' customer that the retail sale presets and the cash and bank funds: cash vouchers move the cash fund's
    ''' balance of the day, bank money the bank fund's, which shows in the daily summary's bank column; the
    ''' fund rebuild from the new database's carry-forward date keeps the day's vouchers.
    ''' </summary>
    <Fact>
    Public Sub ANewDatabaseHoldsTheRowsThatCashVouchersAndTheRetailSaleUse()
        Using h As New HopThoai
            DuLieu()
            ' The carry-forward date is set to the value CoSoDuLieu holds, which the later fund
            ' rebuild starts from.
            Chay("UPDATE Ket_chuyen SET Ngayketchuyen = @p0", CoSoDuLieu.NgayKetChuyen)
            Assert.Equal(1, Dem("SELECT * FROM Ket_chuyen"))
            ' Unit '10' must exist with loaikh 0 together with a customer '10' of that unit. These
            ' are the values the retail sale presets.
            Assert.Equal(1, Dem("SELECT * FROM Don_Vi d INNER JOIN Khach_Hang k ON k.Madv = d.Madv WHERE d.Madv = '10' AND d.loaikh = 0 AND k.MaKh = '10'"))
            Dim quy As Func(Of String, Double) = AddressOf TonQuy
            Dim truoc As Double = quy("1TM"), truocTG As Double = quy("QTG")
            Dim main As New frmMain
            main.Show()
            Dim ban As frmPhieuXN = MoPhieu(main, "Phiếu xuất bán lẻ")
            Assert.Equal({"10", "10"}, {CStr(O(ban, "scbodvi").EditValue), CStr(O(ban, "scbokh").EditValue)})
            ban.Close()
            Dim f As frmPhieuTC = MoMenu(main, "Chứng từ", "Phiếu thu chi")
            ' p(0) chooses a receipt (True) or a payment, p(1) is the reason code, p(2) is the
            ' amount text and p(3) ticks the bank box.
            Dim phieu As Action(Of Object()) = Sub(p)
                                                   Bam(f, "btnThem")
                                                   CType(IIf(p(0), O(f, "rdbThu"), O(f, "rdbChi")), RadioButton).Checked = True
                                                   O(f, "chkTiengui").Checked = p(3)
                                                   O(f, "cmbMaTC").EditValue = p(1)
                                                   O(f, "cmbDonvi").EditValue = "DV12"
                                                   O(f, "txtSotien").Text = p(2)
                                                   Bam(f, "btnCap_nhat")
                                               End Sub
            ' A cash receipt of 500,000, a cash payment of 200,000 and a bank receipt of 70,000.
            For Each p As Object() In {New Object() {True, "2TPX", "500,000", False}, New Object() {False, "2CPN", "200,000", False}, New Object() {True, "2TPX", "70,000", True}}
                phieu(p)
            Next
            ' The cash fund moves by 500000 - 200000 = 300000. The bank fund QTG moves by 70000
            ' only.
            Assert.Equal({300000.0, 70000.0}, {quy("1TM") - truoc, quy("QTG") - truocTG})
            ' A saved voucher keeps its fund.
            Bam(f, "btnSua")
            Assert.False(O(f, "chkTiengui").Enabled)
            ' The edit is abandoned, so the voucher is left as saved.
            Bam(f, "btnHuy")
            Dim ngay As Form = MoMenu(main, "Báo cáo kho", "Quản lý tổng hợp hàng ngày")
            Bam(ngay, "BtnXem")
            ' The daily summary's bank receipts field shows only the 70,000 bank receipt.
            Assert.Equal("70,000", O(ngay, "txtthunganhang").Text)
            Dim truocTinhLai As Double = quy("1TM")
            Bam(MoMenu(main, "Tài sản cố định", "Hoạch toán vốn doanh nghiệp"), "btnSua")
            ' The rebuild from the carry-forward date must give the same cash balance it found, so
            ' today's vouchers are kept.
            Assert.Equal(truocTinhLai, quy("1TM"))
            phieu(New Object() {True, "2TPX", "500,000", False})
            ' A receipt saved after the rebuild still adds its full 500000.
            Assert.Equal(truocTinhLai + 500000, quy("1TM"))
            main.Close()
            ' The rebuild's completion message, including its two trailing spaces, is the only one
            ' expected.
            Assert.Equal({"Đã tính xong tồn quỹ  "}, h.ThongBao)
        End Using
    End Sub

    ''' <summary>With the option ThuChi on, an issue paid at once gets its cash receipt, which counts against the unit's debt.</summary>
    <Fact>
    Public Sub AnIssuePaidAtOnceWithItsAutomaticReceiptLeavesTheDebtAsItWas()
        Using h As New HopThoai(DialogResult.Yes)
            DuLieu()
            ' The receipt of 5 into K12 gives the issue of 2 stock to draw on.
            Phieu(True, "TC", "K12", "SP12A", 5)
            clsLoginObj.strKhoMacDinh = "K12"
            ' The pause puts the receipt in an earlier second than the issue.
            Threading.Thread.Sleep(1100)
            Dim thuChi As Boolean = _ThuChi
            ' The global ThuChi option is saved, switched on for the issue only, and restored
            ' after the save, so later tests in the collection see its previous value.
            _ThuChi = True
            Dim main As New frmMain
            main.Show()
            Dim f As frmPhieuXN = MoPhieu(main, "Phiếu xuất kho")
            Dat(f, "scbodvi", "DV12") : Dat(f, "scbokh", "KH12") : Dat(f, "cmbLoai_xuat", "TTN")
            ' 2 at 15 makes an issue worth 30.
            Dong(f, "SP12A", 2, 15)
            Dim noCu As Double = Val(Chuanhoa(CType(O(f, "txtNoCu"), Control).Text))
            Bam(f, "btnCap_nhat")
            _ThuChi = thuChi
            f.Close()
            Threading.Thread.Sleep(1100)
            f = MoPhieu(main, "Phiếu xuất kho")
            Dat(f, "scbodvi", "DV12") : Dat(f, "scbokh", "KH12") : Dat(f, "cmbLoai_xuat", "TTC")
            ' The issue of 30 and its automatic receipt of 30 cancel out, so the next issue shows
            ' the same old debt as before.
            Assert.Equal(noCu, Val(Chuanhoa(CType(O(f, "txtNoCu"), Control).Text)))
            f.Close()
            main.Close()
        End Using
    End Sub

    <Fact>
    Public Sub SerialsOfAReceiptLineAreSavedAndOfferedToAnIssue()
        Using h As New HopThoai
            DuLieu()
            Dim id As Long = Phieu(True, "TC", "K12", "SP12B", 2)
            ' With quantity 2, the serial form's grid must offer exactly two rows to fill.
            Dim f As New frm_nhapserial With {.IDPhieuxuat = id, .Masp = "SP12B", .b_loai = True, .soluong = 2}
            f.Show()
            Dim g As DevExpress.XtraGrid.Views.Grid.GridView = O(f, "GridView1")
            Assert.Equal(2, CType(CType(O(f, "GridControl1"), DevExpress.XtraGrid.GridControl).DataSource, DataTable).Rows.Count)
            ' The voucher id in each serial keeps the serials distinct across runs.
            g.SetRowCellValue(0, "serial", "S12-" & id & "-1")
            g.SetRowCellValue(1, "serial", "S12-" & id & "-2")
            CType(O(f, "btnluu"), Button).PerformClick()
            f.Close()
            Assert.Equal(2, CInt(GiaTri("SELECT COUNT(*) FROM tbserial WHERE idphieuxn = @p0 AND masp = 'SP12B' AND b_loai = 1", id)))
            Dim cmd As New SqlCommand("sp_XuatSerial", CnnKetoan) With {.CommandType = CommandType.StoredProcedure}
            ' Id 0 stands for an issue not yet saved. The serial saved from the receipt must be
            ' among those offered.
            cmd.Parameters.AddWithValue("@IDsophieu", 0)
            cmd.Parameters.AddWithValue("@ma", "SP12B")
            Dim dt As New DataTable
            Call New SqlDataAdapter(cmd).Fill(dt)
            Assert.Contains(dt.Rows.Cast(Of DataRow)(), Function(r) r("serial").ToString() = "S12-" & id & "-1")
            ' The save's confirmation must be among the messages. Other messages are allowed.
            Assert.Contains("Cập nhật thành công", h.ThongBao)
        End Using
    End Sub
    ''' <summary>
    ''' Every voucher is opened under "Chứng từ". Last takes the most recently added frmPhieuXN
    ''' among the owned forms.
    ''' </summary>
    Private Shared Function MoPhieu(ByVal main As frmMain, ByVal muc As String) As frmPhieuXN
        Dim m As ToolStripMenuItem = main.MainMenuStrip.Items.Cast(Of ToolStripMenuItem)().First(Function(i) i.Text = "Chứng từ")
        m.DropDownItems.Cast(Of ToolStripItem)().First(Function(i) i.Text = muc).PerformClick()
        Return main.OwnedForms.OfType(Of frmPhieuXN)().Last()
    End Function

    Private Shared Function G(ByVal f As frmPhieuXN) As DevExpress.XtraGrid.Views.Grid.GridView
        Return O(f, "GridView1")
    End Function

    Private Shared Sub Dat(ByVal f As frmPhieuXN, ByVal ten As String, ByVal v As Object)
        CType(O(f, ten), DevExpress.XtraEditors.BaseEdit).EditValue = v
    End Sub

    ''' <summary>A line typed in the voucher's grid: product, then price and quantity.</summary>
    Private Shared Sub Dong(ByVal f As frmPhieuXN, ByVal masp As String, ByVal sl As Integer, ByVal gia As Integer)
        ' The product goes into the new-item row first. The focused row handle is read afterwards,
        ' and the price and then the quantity are set on that row before UpdateCurrentRow commits
        ' it.
        G(f).AddNewRow()
        G(f).SetRowCellValue(DevExpress.XtraGrid.GridControl.NewItemRowHandle, "Masp", masp)
        Dim h As Integer = G(f).FocusedRowHandle
        G(f).SetRowCellValue(h, "Dongia", gia)
        G(f).SetRowCellValue(h, "Soluong", sl)
        G(f).UpdateCurrentRow()
    End Sub

    <Fact>
    Public Sub VouchersFromTheMenuMoveTheStockAndAnIssueBeyondStockIsCapped()
        Using h As New HopThoai(DialogResult.Yes)
            DuLieu()
            ' Both the admin user's stored warehouse and the login's default are set to K12, so
            ' the voucher forms use K12.
            Chay("UPDATE Nguoi_Su_Dung SET Khohang = 'K12' WHERE Username = 'admin'")
            clsLoginObj.strKhoMacDinh = "K12"
            Dim tkd As Boolean = _TonKhoDuong
            ' The _TonKhoDuong option is saved here and restored at the end, so other tests see
            ' its previous value.
            _TonKhoDuong = True
            Dim a As Double = Ton("K12", "SP12A"), b As Double = Ton("K12", "SP12B"), c As Double = Ton("K12B", "SP12B")
            Dim main As New frmMain
            main.Show()
            Dim f As frmPhieuXN = MoPhieu(main, "Phiếu nhập kho")
            Dat(f, "scbodvi", "DV12") : Dat(f, "scbokh", "KH12") : Dat(f, "cmbLoai_xuat", "TC")
            ' A receipt of 5 SP12A and 3 SP12B into K12.
            Dong(f, "SP12A", 5, 10) : Dong(f, "SP12B", 3, 20)
            CType(O(f, "btnCap_nhat"), Button).PerformClick()
            Assert.Equal(a + 5, Ton("K12", "SP12A"))
            Assert.Equal(b + 3, Ton("K12", "SP12B"))
            Dim id As Long = f.IDPhieuxuat
            f.Close()
            ' The saved receipt is reopened through MoForm as a form named frmPhieuN, with
            ' blnLoaiphieu True and its own id.
            f = New frmPhieuXN With {.Name = "frmPhieuN", .blnLoaiphieu = True, .IDPhieuxuat = id}
            main.MoForm(f)
            CType(O(f, "btnSua"), Button).PerformClick()
            ' Row 0 is SP12A. Raising it from 5 to 6 must leave a + 6.
            G(f).SetRowCellValue(0, "Soluong", 6)
            CType(O(f, "btnCap_nhat"), Button).PerformClick()
            Assert.Equal(a + 6, Ton("K12", "SP12A"))
            ' The edit is logged once, as "Sửa phiếu", under the voucher number shown in
            ' txtSophieu.
            Assert.Equal(1, CInt(GiaTri("SELECT COUNT(*) FROM LS_Phieu_Xuat_Nhap WHERE SophieuXN = @p0 AND Loaiphieu = 1 AND GhiChu = N'Sửa phiếu'", CLng(CType(O(f, "txtSophieu"), Control).Text))))
            f.Close()
            ' The old debt counts the vouchers entered before the voucher's time (to the second).
            Threading.Thread.Sleep(1100)

            f = MoPhieu(main, "Phiếu xuất kho")
            Dat(f, "scbodvi", "DV12") : Dat(f, "scbokh", "KH12") : Dat(f, "cmbLoai_xuat", "TTC")
            ' An issue of 2 at 15 is worth 30 and leaves a + 6 - 2 = a + 4.
            Dong(f, "SP12A", 2, 15)
            Dim noCu As Double = Val(Chuanhoa(CType(O(f, "txtNoCu"), Control).Text))
            CType(O(f, "btnCap_nhat"), Button).PerformClick()
            CType(O(f, "btnIn"), Button).PerformClick()
            Dim rp As frmShowReport = Application.OpenForms.OfType(Of frmShowReport)().Single()
            Assert.Equal(f.IDPhieuxuat.ToString, rp.IDPhieuTC)
            rp.Close()
            Threading.Thread.Sleep(1100)
            Assert.Equal(a + 4, Ton("K12", "SP12A"))
            Assert.Equal(30.0, CDbl(GiaTri("SELECT Quydoi FROM Phieu_Xuat_Nhap WHERE IDPhieuXN = @p0 AND Loaiphieu = 0", f.IDPhieuxuat)))
            f.Close()

            f = MoPhieu(main, "Phiếu xuất kho")
            Dat(f, "scbodvi", "DV12") : Dat(f, "scbokh", "KH12") : Dat(f, "cmbLoai_xuat", "TTC")
            ' The next issue's old debt includes the 30 issue saved before it.
            Assert.Equal(noCu + 30, Val(Chuanhoa(CType(O(f, "txtNoCu"), Control).Text)))
            ' 999 is more than the a + 4 in stock. The quantity must be capped at a + 4, with a
            ' message that the stock is not enough.
            Dong(f, "SP12A", 999, 15)
            Assert.Equal(a + 4, CDbl(G(f).GetRowCellValue(0, "Soluong")))
            Assert.Contains(h.ThongBao, Function(t) t.Contains("tồn kho không đủ"))
            f.Close()

            f = MoPhieu(main, "Phiếu chuyển kho")
            ' CbmKho is the receiving warehouse. Moving 1 SP12B from K12 to K12B gives b + 3 - 1 =
            ' b + 2 in K12 and c + 1 in K12B.
            Dat(f, "scbodvi", "DV12") : Dat(f, "scbokh", "KH12") : Dat(f, "CbmKho", "K12B")
            Dong(f, "SP12B", 1, 20)
            CType(O(f, "btnCap_nhat"), Button).PerformClick()
            Assert.Equal(b + 2, Ton("K12", "SP12B"))
            Assert.Equal(c + 1, Ton("K12B", "SP12B"))
            f.Close()
            main.Close()
            _TonKhoDuong = tkd
        End Using
    End Sub
End Class
