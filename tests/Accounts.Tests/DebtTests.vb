Imports System.Reflection
Imports Accounts
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes

''' <summary>
''' Debts and sales analysis on ReportTests.TaoDuLieu's March-2013 vouchers: R13DV1
''' (contact R13KH1) owes 100 at the start, takes goods for 1,005 and 150 and pays 500 (owes 755);
''' R13DV2 (R13KH2) delivers 2,000 and 400 and is paid 1,000 (is owed 1,400). The carry-forward
''' date is put on 1 January 2013 (the day of the opening debt) while a test runs.
''' The reports' company header (Ten_menu_baocao) is written for each test and removed after it.
''' </summary>
<Collection("CSDL")>
Public Class DebtTests
    Implements IDisposable

    ''' <summary>
    ''' tu and den bound March, and den is the day the debt screens are read on.
    ''' </summary>
    Private ReadOnly tu As New Date(2013, 3, 1)
    Private ReadOnly den As New Date(2013, 3, 31)
    ''' <summary>
    ''' Shared, so it outlives the per-test instances. DuLieu's inserts have no existence check, so
    ''' they run once per test process.
    ''' </summary>
    Private Shared daCo As Boolean

    Public Sub New()
        ' TaoDuLieu runs first; DuLieu then adds its own rows, partly through ReportTests.Phieu.
        ReportTests.TaoDuLieu()
        DuLieu()
        ' Emptying the table first leaves exactly one carry-forward row, which is the day the
        ' opening debts such as R13DV1's 100 count from.
        Chay("DELETE FROM Ket_chuyen")
        Chay("INSERT INTO Ket_chuyen (ID, Ngayketchuyen) VALUES (1, @p0)", New Date(2013, 1, 1))
        ' The company header of the reports, which the registration writes; removed after the test.
        Chay("INSERT INTO Ten_menu_baocao (Tenct, diachi, Tel, Web) VALUES (N'Công ty DBT', N'Hà Nội', '0', 'dbt')")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The carry-forward row is moved forward rather than deleted, so the table still holds one
        ' row for the tests that follow.
        Chay("UPDATE Ket_chuyen SET Ngayketchuyen = @p0", New Date(2026, 1, 1))
        Chay("DELETE FROM Ten_menu_baocao WHERE Tenct = N'Công ty DBT'")
        ' ToArray takes a snapshot because OpenForms shrinks as forms close. Only forms without an
        ' owner are closed, since owned ones close with their owner, and the main form is left to
        ' the tests.
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If f.Owner Is Nothing AndAlso Not TypeOf f Is frmMain Then f.Close()
        Next
    End Sub

    ''' <summary>
    ''' Vouchers of units of our own on 20 March 2013 (no lines, warehouse DBTK): DBTDV takes issues of
    ''' 300 due in 30 days, 200 paid at once and 400 with 100 paid due in 5 days, and has repairs of
    ''' 300 + 50 travel less a warranty receipt of 200; salesman dbtnv (room DBTP) sells 1,000 (cost 600)
    ''' to DBTDV2 and takes 200 back (cost 150).
    ''' </summary>
    Private Shared Sub DuLieu()
        If daCo Then Return
        daCo = True
        Chay("INSERT INTO Don_Vi(Madv,tenvt,TenDv,loaikh,Capkh) VALUES('DBTDV','DBTDV',N'Khách DBT',0,0)")
        Chay("INSERT INTO Don_Vi(Madv,tenvt,TenDv,loaikh,Capkh) VALUES('DBTDV2','DBTDV2',N'Khách DBT 2',0,0)")
        Chay("INSERT INTO Khach_Hang(MaKh,TenKh,Madv) VALUES('DBTKH',N'Người DBT','DBTDV')")
        Chay("INSERT INTO Khach_Hang(MaKh,TenKh,Madv) VALUES('DBTKH2',N'Người DBT 2','DBTDV2')")
        ' Each array holds the voucher number, amount, days to pay, a paid-at-once flag and the
        ' amount paid. For example, 914003 is 400, due in 5 days, with 100 paid.
        For Each v As Object() In {New Object() {914001, 300, 30, 0, 0}, New Object() {914002, 200, 30, 1, 0}, New Object() {914003, 400, 5, 0, 100}}
            ReportTests.Phieu(v(0), False, 20, "DBTK", "DBTDV", "DBTKH", v(1))
            ' The update touches only the Loaiphieu 0 row of each number.
            Chay("UPDATE Phieu_Xuat_Nhap SET NgayTT=@p1, Thanhtoan=@p2, TienTt=@p3 WHERE Sophieu=@p0 AND Loaiphieu=0", v(0), v(2), v(3), v(4))
        Next
        ' The repair is 300 plus 50 for travel, so 350 is owed for service.
        Chay("INSERT INTO tbRepair(RepairNo,Create_date,CustomerID,Sum_Cost,TienDiChuyen) VALUES('DBT-R1',@p0,'DBTDV',300,50)", New Date(2013, 3, 10))
        Chay("INSERT INTO DM_Thu_Chi(MaTC,TenLoaiTC,Loai,Congno,BH) VALUES('DBTB',N'Thu bảo hành DBT',1,1,1)")
        ' This receipt of 200 uses DBTB, a cash type marked for both debt and warranty, and it is
        ' what the service debt subtracts.
        Chay("INSERT INTO Phieu_Thu_Chi(Sophieu,Loaiphieu,Tiengui,Ngay,MaTC,Makh,Madv,Maquy,SotienVND,Tygia,Quydoi,NguoiNhap,Huy) " &
            "VALUES(914001,1,0,@p0,'DBTB','DBTKH','DBTDV','1TM',200,1,200,'admin',0)", New Date(2013, 3, 20))
        Chay("INSERT INTO Phong_Ban(MaPhong,TenPhong) VALUES('DBTP',N'Phòng DBT')")
        Chay("INSERT INTO Nguoi_Su_Dung(Hoten,Username,Password,MaPhong,MaNhom) VALUES(N'Nhân viên DBT','dbtnv','x','DBTP','Admin')")
        ' 914004 is a sale (Loaiphieu False) of 1,000 costing 600, and 914005 is a return (True)
        ' of 200 costing 150. Both are by dbtnv.
        For Each v As Object() In {New Object() {914004, False, "TTC", 1000, 600}, New Object() {914005, True, "NL", 200, 150}}
            Chay("INSERT INTO Phieu_Xuat_Nhap(Sophieu,Loaiphieu,Ngay,MaXN,Makho,Madv,Makh,Quydoi,VAT,Giavon,Huy,Nguoinhap,NVBH,Thanhtoan,NgayTT,Ngaylap) " &
                "VALUES(@p0,@p1,@p2,@p3,'DBTK','DBTDV2','DBTKH2',@p4,0,@p5,0,'dbtnv','dbtnv',1,0,@p2)", v(0), v(1), New Date(2013, 3, 20), v(2), v(3), v(4))
        Next
    End Sub

    ''' <summary>The report that frmShowReport shows: its name and its data table (Nothing when it has none); closes it.</summary>
    Private Shared Function BaoCao(ByRef ten As String) As DataTable
        ' Single requires exactly one report window to be open.
        Dim bc As frmShowReport = Application.OpenForms.OfType(Of frmShowReport)().Single()
        Dim rd As Object = O(bc, "crvViewer").ReportSource
        ' ReportName here, and Data below, are non-public properties, so they are read through
        ' reflection.
        ten = rd.GetType().GetProperty("ReportName", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(rd)
        ' SingleOrDefault gives Nothing for a report without a table and throws for one with
        ' several.
        Dim t As Object = CType(rd.Database.Tables, IEnumerable).Cast(Of Object).SingleOrDefault()
        ' The window is closed before returning, so the next print finds only its own window.
        bc.Close()
        If t Is Nothing Then Return Nothing
        Return t.GetType().GetProperty("Data", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(t)
    End Function

    <Fact>
    Public Sub DebtSummaryPrintsItsRowsAndOpensTheStatementOfTheUnit()
        Dim main As New frmMain
        main.Show()
        Using h As New HopThoai
            Dim f As Form = MoMenu(main, "Công nợ", "Thống kê công nợ")
            O(f, "dtpNgay").DateTime = den
            O(f, "scbodvi").EditValue = "R13DV1"
            Bam(f, "btnXem")
            Bam(f, "btnIn")
            Dim ten As String = Nothing
            Dim dt As DataTable = BaoCao(ten)
            Assert.Equal("rptTkCongNo", ten)
            ' 755 = 100 opening + 1,005 + 150 − 500.
            Assert.Equal({"755"}, Cot(dt, "Tonno"))

            ' HaiLan on the grid opens the unit's statement as a window owned by the summary.
            HaiLan(O(f, "grdCong_no"))
            Dim s As Form = f.OwnedForms.OfType(Of frmcongno_TH_Donvi)().Single()
            Assert.Equal("Khách R13", O(s, "Label6").Text)
            Dim ct As DataTable = O(s, "GrCongno").DataSource
            ' The 500 receipt sits between the two issues, in that order.
            Assert.Equal({"X913003", "T913001", "X913004"}, Cot(ct, "Sophieu"))
            Assert.Equal({"100", "755"}, {O(s, "TextNobndau").Text, O(s, "TextTonno").Text})
            Bam(s, "btnIn")
            ' The printed detail carries the same running balances as the grid.
            Assert.Equal(Cot(ct, "Tonno"), Cot(BaoCao(ten), "Tonno"))
            Assert.Equal("rptCongnoChiTiet1", ten)
            Assert.Empty(h.ThongBao)
        End Using
        main.Close()
    End Sub

    ''' <summary>The statement of a unit and the detail of its contact end at the summary's balance.</summary>
    <Fact>
    Public Sub RunningBalanceOfEachPartnerEndsAtTheSummaryFigure()
        Using h As New HopThoai
            ' Each entry is a unit, its contact, and the expected balance. R13DV2 is owed money,
            ' so its balance is negative.
            For Each p As String() In {New String() {"R13DV1", "R13KH1", "755"}, New String() {"R13DV2", "R13KH2", "-1,400"}}
                Dim tong As New frmCongno
                tong.Show()
                O(tong, "dtpNgay").DateTime = den
                O(tong, "scbodvi").EditValue = p(0)
                O(tong, "cmbLoai").EditValue = 4
                Bam(tong, "btnXem")
                Assert.Equal(p(2), O(tong, "TextTonno").Text)
                tong.Close()

                Dim dv As New frmcongno_TH_Donvi With {.strMadv = p(0), .TuNgay = tu, .Ngay = den}
                dv.Show()
                Dim ct As DataTable = O(dv, "GrCongno").DataSource
                ' The last row's running balance, formatted with thousands separators, must equal
                ' the summary's.
                Assert.Equal(p(2), Format(ct.Rows(ct.Rows.Count - 1)("Tonno"), "#,###"))
                dv.Close()

                ' ncc is set only for R13DV2, the unit that delivers goods.
                Dim kh As New frmCongno2 With {.strMakh = p(1), .TuNgay = tu, .Ngay = den, .ncc = (p(0) = "R13DV2")}
                kh.Show()
                Assert.Equal(p(2), O(kh, "TextTonno").Text)
                kh.Close()
            Next
            Assert.Empty(h.ThongBao)
        End Using
    End Sub

    <Fact>
    Public Sub DebtDetailOfAContactShowsVouchersWithTheirLinesAndOpensThem()
        Using h As New HopThoai
            ' Reached from the unit's statement: its contact box's "..." button.
            Dim dv As New frmcongno_TH_Donvi With {.strMadv = "R13DV1", .TuNgay = tu, .Ngay = den}
            dv.Show()
            Dim kh As DevExpress.XtraEditors.LookUpEdit = O(dv, "cmbKhach_hang")
            kh.EditValue = "R13KH1"
            ' Buttons(1) opens the contact's detail as a window owned by the statement.
            kh.PerformButtonClick(kh.Properties.Buttons(1))
            Dim f As frmCongno2 = dv.OwnedForms.OfType(Of frmCongno2)().Single()
            ' The figures are 100 opening, 1,155 taken (1,005 + 150), and 500 paid.
            Assert.Equal({"Khách R13", "100", "1,155", "500"}, {O(f, "LTendv").Text, O(f, "TxtNo").Text, O(f, "TextTongno").Text, O(f, "TextTongtra").Text})
            Dim tree As TreeList = O(f, "TreeList1")
            ' DoEvents lets the tree fill before its nodes are read.
            Application.DoEvents()
            Dim x As TreeListNode = tree.Nodes.Single(Function(n) CStr(n.GetValue("Ngay")).StartsWith("X913003"))
            ' The voucher's node holds one child per line: R13A and R13B.
            Assert.Equal({"R13A: R13A", "R13B: R13B"}, x.Nodes.Select(Function(n) CStr(n.GetValue("Ngay")).Trim()).ToArray())
            Assert.Equal(1005.0, CDbl(x.GetValue("PSNo")))
            Bam(f, "btnIn")
            Dim ten As String = Nothing
            Dim dt As DataTable = BaoCao(ten)
            Assert.Equal("rptCongnoChiTiet2", ten)
            ' The printed report has one row for each row of the tree's table.
            Assert.Equal(CType(tree.DataSource, DataTable).Rows.Count, dt.Rows.Count)
            Application.DoEvents()
            Dim t As TreeListNode = tree.Nodes.Single(Function(n) CStr(n.GetValue("Ngay")).StartsWith("T913001"))
            tree.FocusedNode = t
            ' Double-clicking the receipt's node opens its cash voucher, checked by ID and by the
            ' amount of 500.
            HaiLan(tree)
            Dim p As frmPhieuTC = f.OwnedForms.OfType(Of frmPhieuTC)().Single()
            Assert.Equal({CLng(t.GetValue("IDPhieu")), 500L}, {CLng(p.IDPhieuTC), CLng(O(p, "txtSotien").Text)})
            p.Close()
            dv.Close()
            Assert.Empty(h.ThongBao)
        End Using
    End Sub

    <Fact>
    Public Sub OverdueDebtListsTheUnpaidIssuesWithTheirDaysPastDue()
        Dim main As New frmMain
        main.Show()
        Using h As New HopThoai
            Dim f As Form = MoMenu(main, "Công nợ", "Nợ quá hạn và lãi")
            O(f, "dtbtungay").DateTime = tu
            O(f, "dtpNgay").DateTime = den
            Dim cot() As String = {"Sophieu", "Thanhtien", "TienDaTT", "ngayqh", "noquahan", "nochuadenhan", "tienphat", "laixuat"}
            Dim xem = Function(dv As String)
                          O(f, "cmbdon_vi").EditValue = dv
                          Bam(f, "btnXem")
                          Dim dt As DataTable = O(f, "grdCong_no").DataSource
                          ' Each row becomes its chosen columns as numbers joined by spaces.
                          Return dt.Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", cot.Select(Function(c) CDbl(r(c))))).ToArray()
                      End Function
            ' Days past due are counted to the 31st, so the 1,005 of the 4th gives 31 − 4 = 27.
            Assert.Equal({"913003 1005 0 27 1005 0 0 0", "913004 150 0 25 150 0 0 0"}, xem("R13DV1"))
            ' Paid at once: not owed; due after the day: not yet overdue; part paid: the rest is overdue.
            Assert.Equal({"914001 300 0 0 0 300 0 0", "914003 400 100 6 300 0 0 0"}, xem("DBTDV"))
            Assert.Empty(h.ThongBao)
        End Using
        main.Close()
    End Sub

    <Fact>
    Public Sub ServiceDebtIsTheRepairsLessTheWarrantyReceiptsUpToTheDay()
        Dim main As New frmMain
        main.Show()
        Using h As New HopThoai
            Dim f As Form = MoMenu(main, "Công nợ", "Công nợ dịch vụ")
            O(f, "cmbdon_vi").EditValue = "DBTDV"
            ' Each entry gives the day, the expected paid amount and the three boxes. On the 31st
            ' the remaining debt is 350 − 200 = 150. On the 15th the receipt of the 20th is not
            ' counted, so the paid box shows empty, hence the two spaces.
            For Each d As Object() In {New Object() {den, 200.0, "350 200 150"}, New Object() {New Date(2013, 3, 15), 0.0, "350  350"}}
                O(f, "dtpNgay").DateTime = d(0)
                Bam(f, "btnXem")
                Dim r As DataRow = CType(O(f, "grdCong_no").DataSource, DataTable).Rows.Cast(Of DataRow).Single()
                Assert.Equal({350.0, d(1), 350.0 - d(1)}, {CDbl(r("Tongno")), CDbl(r("Tongtra")), CDbl(r("Tonno"))})
                Assert.Equal(d(2), O(f, "TextTongno").Text & " " & O(f, "TextTongtra").Text & " " & O(f, "TextTonno").Text)
            Next
            Assert.Empty(h.ThongBao)
        End Using
        main.Close()
    End Sub

    <Fact>
    Public Sub RevenueOfAnEmployeeIsSalesLessReturnsWithCostAndProfitAndIsPrinted()
        Dim main As New frmMain
        main.Show()
        Using h As New HopThoai
            Dim f As Form = MoMenu(main, "Phân tích bán hàng", "Doanh thu nhân viên")
            O(f, "dtp_tungay").DateTime = tu
            O(f, "dtp_denngay").DateTime = den
            O(f, "cmbphong").EditValue = "DBTP"
            Bam(f, "btnXem")
            Dim dt As DataTable = O(f, "Data_doanhso").DataSource
            ' Sales are 1,000 − 200 = 800 and cost is 600 − 150 = 450, leaving 350 profit. 350 /
            ' 800 = 43.75 percent, shown rounded as 44.
            Assert.Equal({800.0, 450.0, 350.0, 43.75}, {"doanhso", "giavon", "lai", "tyle"}.Select(Function(c) CDbl(dt.Rows.Cast(Of DataRow).Single()(c))).ToArray())
            Assert.Equal({"800", "450", "350", "44"}, {O(f, "TxtDoanhso").Text, O(f, "txtvon").Text, O(f, "Txtlai").Text, O(f, "txttyle").Text})
            Bam(f, "btnIn")
            Dim ten As String = Nothing
            ' The report's data has a single row, for dbtnv.
            Assert.Equal({"dbtnv"}, Cot(BaoCao(ten), "username"))
            Assert.Equal("rptDoanhThuNhanVien", ten)
            Assert.Empty(h.ThongBao)
        End Using
        main.Close()
    End Sub

    ''' <summary>Each chart mode on warehouse R13K1, whose only sale is R13DV1's 1,005 on 4 March by admin.</summary>
    <Fact>
    Public Sub ChartsDrawTheSalesByGroupUnitContactEmployeeMonthAndDay()
        Dim main As New frmMain
        main.Show()
        Using h As New HopThoai
            Dim f As Form = MoMenu(main, "Phân tích bán hàng", "Biểu đồ thống kê")
            O(f, "dtTuNgay").DateTime = tu
            O(f, "dtDenNgay").DateTime = den
            O(f, "cmbKhoHang").EditValue = "R13K1"
            ' The year and month feed the month and day modes.
            O(f, "cmbNam").Text = "2013"
            O(f, "cmbThang").Text = "3"
            ' Each entry gives a radio button, the expected key, and the expected value. Every
            ' mode sees the single sale of 1,005 under its own key, and the quantity mode gives 1
            ' under 4.
            For Each m As String() In {New String() {"rdoNhomSanPham", "R13G", "1005"}, New String() {"rdoDonVi", "R13DV1", "1005"},
                                       New String() {"rdoKhachHang", "R13KH1", "1005"}, New String() {"rdoNhanVien", "admin", "1005"},
                                       New String() {"rdoThangTrongNam", "3", "1005"}, New String() {"rdoNgayTrongThang", "4", "1005"},
                                       New String() {"rdoSoLuong", "4", "1"}}
                O(f, m(0)).Checked = True
                Bam(f, "btnXem")
                Dim v As DataView = O(f, "GridControl1").DataSource
                ' The grid's view must hold exactly one row.
                Assert.Equal({m(1) & " " & m(2)}, v.Cast(Of DataRowView).Select(Function(r) r("Ma").ToString() & " " & CDbl(r("Value"))).ToArray())
                Dim s As Object = O(f, "ChartControl1").Series(0)
                ' GetPoints is non-public, so it is invoked through reflection. The first series
                ' must hold one point with the grid's value.
                Dim diem As IEnumerable = s.GetType().GetMethod("GetPoints", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(s, Nothing)
                Assert.Equal({CDbl(m(2))}, diem.Cast(Of Object).Select(Function(p) CDbl(p.Value)).ToArray())
            Next
            Assert.Empty(h.ThongBao)
        End Using
        main.Close()
    End Sub
End Class
