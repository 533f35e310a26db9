Imports System.IO
Imports System.Reflection
Imports Accounts
Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' Stock reports opened from the main window on ReportTests' March vouchers, plus product
''' STA of group STG in warehouse STK (minimum stock 4): 2 x 100 received on the 20th, 3 x 200 on the
''' 21st, 1 x 300 issued on the 22nd to unit STDV; a receipt of 10 x 500 on the 21st, cancelled, counts nowhere.
''' </summary>
<Collection("CSDL")>
Public Class StockReportTests
    ''' <summary>
    ''' The flag is Shared, so it outlives the per-test instances xUnit creates; the setup below
    ''' runs once, while ReportTests.TaoDuLieu is called on every construction.
    ''' </summary>
    Private Shared daCo As Boolean
    Private ReadOnly tu As New Date(2013, 3, 1)
    Private ReadOnly den As New Date(2013, 3, 31)

    Public Sub New()
        ReportTests.TaoDuLieu()
        If daCo Then Return
        daCo = True
        Chay("UPDATE Ket_chuyen SET Ngayketchuyen = @p0", New Date(2026, 1, 1))
        ' The IF NOT EXISTS guard keeps the R13K1/R13A carry-forward row from being added twice
        ' when it already exists.
        Chay("IF NOT EXISTS (SELECT * FROM Ton_KhoBackUp WHERE Makho='R13K1' AND Masp='R13A') INSERT INTO Ton_KhoBackUp(Makho,Masp,Tondau,Toncuoi) VALUES('R13K1','R13A',0,0)")
        Chay("INSERT INTO Nhom_Sp(MaNhom,TenNhom) VALUES('STG',N'Nhóm STG')")
        Chay("INSERT INTO San_Pham(MaSP,Manhom,TenSp,DonVT,SL_Toithieu) VALUES('STA','STG','STA',N'Cái',4)")
        Chay("INSERT INTO Kho_Hang(Makho,TenKho) VALUES('STK',N'Kho STK')")
        Chay("INSERT INTO Don_Vi(Madv,tenvt,TenDv,loaikh,Capkh) VALUES('STDV','STDV',N'Đơn vị STDV',0,0)")
        Chay("INSERT INTO Khach_Hang(MaKh,TenKh,Madv) VALUES('STKH',N'Người STKH','STDV')")
        ' Each voucher's total is quantity times price: 2 × 100 = 200, 3 × 200 = 600, 1 × 300 =
        ' 300 and 10 × 500 = 5000; True marks the three receipts and False the one issue.
        ReportTests.Phieu(920001, True, 20, "STK", "STDV", "STKH", 200, {"STA", 2, 100, 0})
        ReportTests.Phieu(920002, True, 21, "STK", "STDV", "STKH", 600, {"STA", 3, 200, 0})
        ReportTests.Phieu(920003, False, 22, "STK", "STDV", "STKH", 300, {"STA", 1, 300, 0})
        ReportTests.Phieu(920004, True, 21, "STK", "STDV", "STKH", 5000, {"STA", 10, 500, 0})
        ' Setting Huy on 920004 after it is written is what keeps its 10 units out of every figure
        ' below.
        Chay("UPDATE Phieu_Xuat_Nhap SET Huy=1 WHERE Sophieu=920004")
        ' What the voucher screen writes besides (clsXNKho), and the product's carry-forward row in the warehouse.
        Chay("UPDATE Phieu_Xuat_Nhap SET Ghichu=N'', GhichuBH=N'', TienUSD=0, Tygia=1, Tienkhachdua=0, Tientralai=0, TienTt=0 WHERE Makho='STK'")
        Chay("INSERT INTO Ton_KhoBackUp(Makho,Masp,Tondau,Toncuoi) VALUES('STK','STA',0,0)")
    End Sub

    ''' <summary>
    ''' grid is late-bound; a DataView source is copied to a new table by ToTable, and any other
    ''' source must be a DataTable or the cast throws.
    ''' </summary>
    Private Shared Function Bang(ByVal grid As Object) As DataTable
        Return If(TypeOf grid.DataSource Is DataView, CType(grid.DataSource, DataView).ToTable(), CType(grid.DataSource, DataTable))
    End Function

    ''' <summary>
    ''' Each named column is converted with CDbl in the order given; for example, So(r, "toncuoi",
    ''' "dongian") gives {4, 160} for the averaged STA row, and a DBNull cell throws.
    ''' </summary>
    Private Shared Function So(ByVal r As DataRow, ByVal ParamArray cot() As String) As Double()
        Return cot.Select(Function(c) CDbl(r(c))).ToArray()
    End Function

    ''' <summary>The rows a report viewer shows (its report's one table).</summary>
    Private Shared Function BaoCao(ByVal viewer As Object) As DataTable
        ' Single throws unless the report has exactly one table; that table's rows are read
        ' through its non-public Data property by reflection.
        Dim t As Object = CType(viewer.ReportSource.Database.Tables, IEnumerable).Cast(Of Object).Single()
        Return t.GetType().GetProperty("Data", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(t)
    End Function

    ''' <summary>Double-clicks the row of the grid whose column cot holds ma.</summary>
    Private Shared Sub BamDup(ByVal f As Form, ByVal grid As String, ByVal view As String, ByVal cot As String, ByVal ma As String)
        Dim v As GridView = O(f, view)
        ' The focused row becomes the first index whose cot value, as a string, equals ma; First
        ' throws when no row matches, and the double-click then acts on the focused row.
        v.FocusedRowHandle = Enumerable.Range(0, v.RowCount).First(Function(i) Convert.ToString(v.GetDataRow(i)(cot)) = ma)
        HaiLan(O(f, grid))
    End Sub

    ''' <summary>Clicks the export button and answers its save dialog with a new name under the temp folder;
    ''' gives the cells of each row of the workbook written.</summary>
    Private Shared Function XuatExcel(ByVal f As Form, ByVal nut As String) As String()()
        ' The GUID in "N" form makes the name unique, so the later search by prefix finds only
        ' this export.
        Dim ten As String = Path.Combine(Path.GetTempPath(), "stock" & Guid.NewGuid().ToString("N"))
        ' The screens then open the file with Help.ShowHelp, which Mono hands to MONO_HELP_VIEWER.
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", "true")
        ' The timer ticks while Bam waits on the modal save dialog; any open form with a button
        ' reading "Save", ampersand removed, gets the name typed into its editable combo box and
        ' is confirmed.
        Dim dongHo As New Timer With {.Interval = 200}
        AddHandler dongHo.Tick, Sub()
                                    For Each d As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                        Dim o As Control() = TatCa(d).ToArray()
                                        Dim luu As Button = o.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Save")
                                        If luu Is Nothing Then Continue For
                                        o.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = ten
                                        luu.PerformClick()
                                    Next
                                End Sub
        dongHo.Start()
        Bam(f, nut)
        ' The timer is disposed only after Bam returns, that is, after the dialog has been
        ' answered.
        dongHo.Dispose()
        ' The pattern ends in * because the screen adds its own extension; Single also fails if no
        ' file was written.
        Dim file As String = Directory.GetFiles(Path.GetTempPath(), Path.GetFileName(ten) & "*").Single()
        Dim sheet As Object
        Using s As Stream = IO.File.OpenRead(file)
            ' The workbook type is found by name, so NPOI is needed only at run time; the HSSF
            ' reader opens the older binary Excel format, and only the first sheet is read.
            sheet = Activator.CreateInstance(Type.GetType("NPOI.HSSF.UserModel.HSSFWorkbook, NPOI.Core"), s).GetSheetAt(0)
        End Using
        IO.File.Delete(file)
        ' Rows 1 to LastRowNum skip header row 0; LastCellNum is one past the last cell index, so
        ' the inner range covers every cell, and a missing cell would throw.
        Return Enumerable.Range(1, sheet.LastRowNum).Select(Function(i) Enumerable.Range(0, sheet.GetRow(i).LastCellNum).Select(Function(c) CStr(sheet.GetRow(i).GetCell(c).ToString())).ToArray()).ToArray()
    End Function

    ''' <summary>The first cell of each data row (not group row) of the open print preview.</summary>
    Private Shared Function XemTruoc() As String()
        ' Single by type name fails unless exactly one print preview is open.
        Dim xem As Form = Application.OpenForms.Cast(Of Form)().Single(Function(x) x.GetType().Name = "PrintPreviewForm")
        Dim doc As Object = xem.GetType().GetField("doc", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(xem)
        ' Rows with a GroupText are group headers and are dropped; Texts(0) is the first cell of
        ' each remaining row.
        Dim dong As String() = CType(doc.Table.Rows, IEnumerable).Cast(Of Object).Where(Function(r) r.GroupText Is Nothing).Select(Function(r) CStr(r.Texts(0))).ToArray()
        ' The preview is closed before returning, so the next lookup by Single finds no leftover
        ' preview.
        xem.Close()
        Return dong
    End Function

    ''' <summary>
    ''' The walk is depth-first, with each control yielded before its children, so a dialog's nested
    ''' buttons and combo boxes are all reached.
    ''' </summary>
    Private Shared Iterator Function TatCa(ByVal c As Control) As IEnumerable(Of Control)
        For Each con As Control In c.Controls
            Yield con
            For Each x As Control In TatCa(con)
                Yield x
            Next
        Next
    End Function

    <Fact>
    Public Sub StockByPeriodFiltersByWarehouseGroupAndSignAndPrintsExportsAndOpensTheCardOfItsRows()
        Dim main As New frmMain
        main.Show()
        Using h As New HopThoai
            Dim f As Form = MoMenu(main, "Báo cáo kho", "Thống kê tồn kho")
            O(f, "Date_tungay").DateTime = New Date(2013, 3, 3)
            O(f, "Date_denngay").DateTime = den
            O(f, "cmbkho").EditValue = "R13K1"
            O(f, "cmbnhom").EditValue = "R13G"
            O(f, "cmbloai").SelectedIndex = 0
            Bam(f, "btnXem")
            Dim dt As DataTable = Bang(O(f, "DataGrid1"))
            Assert.Equal({"R13A", "R13B"}, Cot(dt, "Masp"))
            ' For R13A, 10 opening plus 0 in minus 3 out gives 7 closing, and 7 × 100 = 700; R13B
            ' likewise gives 5 − 2 = 3 and 3 × 200 = 600.
            Assert.Equal({10.0, 0.0, 3.0, 7.0, 100.0, 700.0}, So(dt.Rows(0), "TONDAUKY", "SoluongN", "SoluongX", "TONCUOI", "Dongia", "TIENCUOI"))
            Assert.Equal({5.0, 0.0, 2.0, 3.0, 200.0, 600.0}, So(dt.Rows(1), "TONDAUKY", "SoluongN", "SoluongX", "TONCUOI", "Dongia", "TIENCUOI"))
            ' There are two products, and 700 + 600 = 1,300 for the stock value, shown with a
            ' thousands separator.
            Assert.Equal({"2", "1,300"}, {O(f, "txtSomathang").Text, O(f, "TxtVonton").Text})
            O(f, "cmbloai").SelectedIndex = 2
            Bam(f, "btnXem")
            ' With the third type choice, the same filters give no rows.
            Assert.Empty(Bang(O(f, "DataGrid1")).Rows)

            O(f, "cmbloai").SelectedIndex = 1
            ' The print uses the second type choice and still gets both products, with closing
            ' stock 7 and 3.
            Bam(f, "btnin")
            Dim bc As frmShowReport = Application.OpenForms.OfType(Of frmShowReport)().Single()
            Assert.Equal(frmShowReport.TenBc.tonkhongay, bc.strBC)
            Assert.Equal({"R13A", "R13B"}, Cot(BaoCao(O(bc, "crvViewer")), "Masp"))
            Assert.Equal({"7", "3"}, Cot(BaoCao(O(bc, "crvViewer")), "TONCUOI"))
            bc.Close()
            ' The first cell of each exported row is the product code, in grid order.
            Assert.Equal({"R13A", "R13B"}, XuatExcel(f, "btnExport").Select(Function(r) r(0)))

            BamDup(f, "DataGrid1", "GridView1", "Masp", "R13A")
            Dim the As frmTheKho = f.OwnedForms.OfType(Of frmTheKho)().Single()
            Assert.Equal({"R13A", "R13K1"}, {the.strMasp, the.strMakho})
            ' The card for R13A in R13K1 lists only the issue X913003.
            Assert.Equal({"X913003"}, Cot(Bang(O(the, "GrdTheKho")), "Sophieu"))
            the.Close()
            f.Close()
            ' No message box appeared during any of these steps.
            Assert.Empty(h.ThongBao)
        End Using
        main.Close()
    End Sub

    <Fact>
    Public Sub StockAtNewOrAveragePriceMarksWhatIsAtItsMinimumAndNhapGiaKeepsThePriceShown()
        Dim main As New frmMain
        main.Show()
        Using h As New HopThoai
            Dim f As Form = MoMenu(main, "Báo cáo kho", "Tồn kho - giá trung bình / giá mới")
            O(f, "Date_tungay").DateTime = tu
            O(f, "Date_denngay").DateTime = New Date(2013, 3, 21)
            O(f, "cmbkho").EditValue = "STK"
            O(f, "cmbnhom").EditValue = "STG"
            Bam(f, "btnXem")
            Dim r As DataRow = Bang(O(f, "DataGrid1")).Rows.Cast(Of DataRow).Single()
            ' Up to the 21st, 2 + 3 = 5 were received and none issued; the price shown is 200,
            ' that of the later receipt, and 5 × 200 = 1000.
            Assert.Equal({0.0, 5.0, 0.0, 5.0, 200.0, 1000.0}, So(r, "tondauky", "soluongn", "soluongx", "toncuoi", "dongian", "tiencuoi"))
            ' loai is "1" here, with the closing 5 above the minimum of 4.
            Assert.Equal("1", r("loai"))
            O(f, "CheckEdit2").Checked = True
            O(f, "Date_denngay").DateTime = den
            Bam(f, "btnXem")
            r = Bang(O(f, "DataGrid1")).Rows.Cast(Of DataRow).Single()
            ' With CheckEdit2 the price is the average (2 × 100 + 3 × 200) / 5 = 160; through
            ' month end 5 − 1 = 4 remain, 4 × 160 = 640, and loai turns "0" now that the closing
            ' stock equals the minimum 4.
            Assert.Equal({4.0, 160.0, 640.0}, So(r, "toncuoi", "dongian", "tiencuoi"))
            Assert.Equal("0", r("loai"))
            ' Ctrl+P writes the shown price into Ton_kho, which the query that follows checks; its
            ' confirmation is the one message asserted at the end.
            Phim(f, Keys.Control Or Keys.P)
            Assert.Equal(160.0, CDbl(New SqlClient.SqlCommand("SELECT Dongia FROM Ton_kho WHERE Makho='STK' AND Masp='STA'", CnnKetoan).ExecuteScalar()))
            f.Activate()
            Bam(f, "btnExport")
            ' Here btnExport opens a print preview, whose only data row is STA.
            Assert.Equal({"STA"}, XemTruoc())
            f.Close()

            Dim b As Form = MoMenu(main, "Báo cáo kho", "Tồn kho bán hàng")
            O(b, "Date_tungay").DateTime = tu
            O(b, "Date_denngay").DateTime = den
            O(b, "cmbkho").EditValue = "STK"
            Bam(b, "btnXem")
            r = Bang(O(b, "DataGrid1")).Rows.Cast(Of DataRow).Single()
            ' The sales stock screen counts the whole month: 5 in, 1 out, 4 left at 200 each,
            ' which makes 800.
            Assert.Equal({0.0, 5.0, 1.0, 4.0, 200.0, 800.0}, So(r, "tondauky", "soluongn", "soluongx", "toncuoi", "dongian", "tiencuoi"))
            b.Close()
            ' The only message of the test is the confirmation from Ctrl+P.
            Assert.Equal({"Đã cập nhật xong!"}, h.ThongBao)
        End Using
        main.Close()
    End Sub

    <Fact>
    Public Sub StockCardOpensTheVoucherOfARowAndPrintsItsRowsAndTotals()
        Using h As New HopThoai
            ' The product, warehouse and period are set before Show, so the card loads with them.
            Dim f As New frmTheKho With {.strMasp = "STA", .strMakho = "STK", .TuNgay = tu, .DenNgay = den}
            f.Show()
            ' The newest voucher comes first and the cancelled N920004 is absent; receipt numbers
            ' carry N and issue numbers X.
            Assert.Equal({"X920003", "N920002", "N920001"}, Cot(Bang(O(f, "GrdTheKho")), "Sophieu"))
            ' The opening box stays empty; the totals are 2 + 3 = 5 in, 1 out and 5 − 1 = 4 left.
            Assert.Equal({"", "5", "1", "4"}, {O(f, "Txttondau").Text, O(f, "TxtTongnhap").Text, O(f, "TxtTongxuat").Text, O(f, "TxtTongton").Text})
            Bam(f, "btninthekho")
            Dim bc As frmShowReport = Application.OpenForms.OfType(Of frmShowReport)().Single()
            Assert.Equal(frmShowReport.TenBc.TheKho, bc.strBC)
            Assert.Equal({"X920003", "N920002", "N920001"}, Cot(BaoCao(O(bc, "crvViewer")), "Sophieu"))
            ' The printed report receives the same figures, with 0 where the screen's opening box
            ' is empty.
            Assert.Equal({0.0, 5.0, 1.0, 4.0}, {bc.fNobandau, bc.Paraval3, bc.Paraval4, bc.paraval5})
            bc.Close()
            BamDup(f, "GrdTheKho", "GridView1", "Sophieu", "X920003")
            Dim p As frmPhieuXN = f.OwnedForms.OfType(Of frmPhieuXN)().Single()
            ' X920003 is the issue, so the voucher screen opens with blnLoaiphieu False and shows
            ' the number without its X.
            Assert.False(p.blnLoaiphieu)
            Assert.Equal("920003", O(p, "txtSophieu").Text)
            p.Close()
            f.Close()
            Assert.Empty(h.ThongBao)
        End Using
    End Sub

    <Fact>
    Public Sub DailyGoodsInAndOutGiveQuantitiesValuesCostAndProfitAndOpenTheDailyCard()
        Dim main As New frmMain
        main.Show()
        Using h As New HopThoai
            Dim f As Form = MoMenu(main, "Báo cáo kho", "Xuất nhập hàng ngày")
            O(f, "date_tungay").DateTime = New Date(2013, 3, 2)
            O(f, "Date_denngay").DateTime = New Date(2013, 3, 6)
            O(f, "CmbManhom").EditValue = "R13G"
            Bam(f, "BtnXem")
            Dim n As DataTable = Bang(O(f, "GridControl1"))
            Assert.Equal({"R13A", "R13B"}, Cot(n, "masp"))
            ' In the window R13A received 14 worth 1400 and R13B received 5 worth 1000, so the
            ' totals read 14 + 5 = 19 and 1400 + 1000 = 2,400.
            Assert.Equal({14.0, 1400.0, 5.0, 1000.0}, So(n.Rows(0), "Soluong", "Thanhtien").Concat(So(n.Rows(1), "Soluong", "Thanhtien")).ToArray())
            Assert.Equal({"19", "2,400"}, {O(f, "txtTongsoluongN").Text, O(f, "TxtThanhtiennhap").Text})
            Dim x As DataTable = Bang(O(f, "GridControl2"))
            Assert.Equal({"R13A", "R13B"}, Cot(x, "masp"))
            ' Profit is sales minus cost: 555 − 400 = 155 for R13A and 600 − 400 = 200 for R13B.
            Assert.Equal({4.0, 555.0, 400.0, 155.0}, So(x.Rows(0), "Soluong", "Thanhtien", "tienvon", "lai"))
            Assert.Equal({2.0, 600.0, 400.0, 200.0}, So(x.Rows(1), "Soluong", "Thanhtien", "tienvon", "lai"))
            Bam(f, "btnInTKXuat")
            ' The preview's first cell for each data row is the unit, R13DV1 for both issues.
            Assert.Equal({"R13DV1", "R13DV1"}, XemTruoc())
            O(f, "cmbDon_vi").EditValue = "R13DV2"
            Bam(f, "BtnXem")
            ' No issue in the window went to unit R13DV2.
            Assert.Empty(Bang(O(f, "GridControl2")).Rows)

            BamDup(f, "GridControl1", "GridView1", "masp", "R13A")
            Dim the As frmTheKho_HANGNGAY = f.OwnedForms.OfType(Of frmTheKho_HANGNGAY)().Single()
            ' The numbers are sorted before comparing, so only the set of receipt vouchers is
            ' checked and not the grid's order; their total of 14 matches the receipts grid.
            Assert.Equal({"N913001", "N913002"}, Cot(Bang(O(the, "GrdTheKho")), "Sophieu").OrderBy(Function(so) so))
            Assert.Equal("14", O(the, "TxtTongnhap").Text)
            the.Close()
            f.Close()
            Assert.Empty(h.ThongBao)
        End Using
        main.Close()
    End Sub

    <Fact>
    Public Sub GoodsAndDiscountReportsPrintAndExportTheRowsShownAndTheInvoiceListShowsItsLines()
        Dim main As New frmMain
        main.Show()
        Using h As New HopThoai
            ' Each entry gives the menu text, the unit and the column whose values identify a row.
            For Each bao In {({"Nhập hàng theo đơn vị", "R13DV2", "MaSp"}), ({"Xuất hàng theo đơn vị", "R13DV1", "MaSp"}), ({"Thống kê chiết khấu", "R13DV1", "TenKh"})}
                Dim f As Form = MoMenu(main, "Báo cáo kho", bao(0))
                O(f, "Date1").DateTime = tu
                O(f, "Date2").DateTime = den
                O(f, "cmbDon_vi").EditValue = bao(1)
                Bam(f, "btnXem")
                Dim dong As String() = Cot(Bang(O(f, "GridControl1")), bao(2))
                Assert.NotEmpty(dong)
                Bam(f, "SimpleButton3")
                Dim bc As frmShowReport = Application.OpenForms.OfType(Of frmShowReport)().Single()
                Assert.Equal(dong, Cot(BaoCao(O(bc, "crvViewer")), bao(2)))
                bc.Close()
                ' The key column's position in the workbook is not assumed: each exported row
                ' gives its first cell found among the grid values, and First throws if a row has
                ' none.
                Assert.Equal(dong, XuatExcel(f, "btnExport").Select(Function(r) r.First(AddressOf dong.Contains)))
                f.Close()
            Next
            Dim hd As Form = MoMenu(main, "Báo cáo kho", "Bảng kê hóa đơn")
            O(hd, "dtpTu_ngay").DateTime = tu
            O(hd, "dtpDen_ngay").DateTime = den
            O(hd, "cmbDon_vi").EditValue = "R13DV1"
            Bam(hd, "Btnxem")
            Assert.Equal({"R13A", "R13B", "R13A"}, Cot(BaoCao(O(hd, "CrystalReportViewer1")), "Masp"))
            hd.Close()
            Assert.Empty(h.ThongBao)
        End Using
        main.Close()
    End Sub

    ''' <summary>
    ''' Like daCo, the flag is Shared, so the assembly data is written once for both tests that call
    ''' LapRap, whichever runs first.
    ''' </summary>
    Private Shared lapRapCo As Boolean

    ''' <summary>
    ''' On the 25th, SPL1 = 2 x SPL2 + 1 x SPL3 is assembled from warehouse KL1 (opening stock of SPL2 and
    ''' SPL3 10 each) into KL2 and completed as Hoàn thành completes it, then 5 SPL2 are received into KL1.
    ''' </summary>
    Private Shared Sub LapRap()
        If lapRapCo Then Return
        lapRapCo = True
        Chay("INSERT INTO Kho_Hang(Makho,TenKho) VALUES('KL1',N'Kho KL1') INSERT INTO Kho_Hang(Makho,TenKho) VALUES('KL2',N'Kho KL2')")
        For Each sp As String In {"SPL1", "SPL2", "SPL3"}
            ' @p0 fills both MaSP and TenSp, so each product is named by its code.
            Chay("INSERT INTO San_Pham(MaSP,TenSp,DonVT) VALUES(@p0,@p0,N'Cái')", sp)
        Next
        ' Tondau 0 with Toncuoi 10 gives each component a carry-forward stock of 10 in KL1.
        Chay("INSERT INTO Ton_KhoBackUp(Makho,Masp,Tondau,Toncuoi) VALUES('KL1','SPL2',0,10) INSERT INTO Ton_KhoBackUp(Makho,Masp,Tondau,Toncuoi) VALUES('KL1','SPL3',0,10)")
        ' The batch takes the header's new ID with SCOPE_IDENTITY, so both detail rows and the
        ' proc_HoanThanhLapRap call refer to it; the details are written before completion runs.
        Chay("DECLARE @id int INSERT INTO tblPhieuLapRap(SoPhieu,NgayLap,MaSanPham,IsHoanThanh,IsHuy,IdKhoSanPham,IdKhoLinhKien) VALUES(3200001,@p0,'SPL1',0,0,'KL2','KL1') " &
             "SET @id = SCOPE_IDENTITY() INSERT INTO tblPhieuLapRapChiTiet(IdPhieuLapRap,IdLinhKien,SoLuong) VALUES(@id,'SPL2',2) " &
             "INSERT INTO tblPhieuLapRapChiTiet(IdPhieuLapRap,IdLinhKien,SoLuong) VALUES(@id,'SPL3',1) EXEC proc_HoanThanhLapRap @id", New Date(2013, 3, 25))
        ' This receipt falls on the day of the assembly, so KL1's SPL2 row mixes a receipt with
        ' the assembly's issue.
        ReportTests.Phieu(920005, True, 25, "KL1", "STDV", "STKH", 500, {"SPL2", 5, 100, 0})
    End Sub

    ''' <summary>Thống kê tồn kho counts a completed assembly as Ton_kho does: in and out in its period, in the opening stock after it.</summary>
    <Fact>
    Public Sub StockByPeriodCountsCompletedAssemblies()
        LapRap()
        Dim main As New frmMain
        main.Show()
        Using h As New HopThoai
            Dim f As Form = MoMenu(main, "Báo cáo kho", "Thống kê tồn kho")
            ' xem sets the start date and warehouse, keeps the end at month end, and returns each
            ' row's opening, in, out and closing.
            Dim xem As Func(Of Date, String, Double()()) = Function(tuNgay, kho)
                                                              O(f, "Date_tungay").DateTime = tuNgay
                                                              O(f, "Date_denngay").DateTime = den
                                                              O(f, "cmbkho").EditValue = kho
                                                              Bam(f, "btnXem")
                                                              Return Bang(O(f, "DataGrid1")).Rows.Cast(Of DataRow).Select(Function(r) So(r, "TONDAUKY", "SoluongN", "SoluongX", "TONCUOI")).ToArray()
                                                          End Function
            ' From the 1st, KL1 shows SPL2 at 10 + 5 − 2 = 13 and SPL3 at 10 − 1 = 9, with the
            ' components used by the assembly counted as issues.
            Assert.Equal({New Double() {10, 5, 2, 13}, New Double() {10, 0, 1, 9}}, xem(tu, "KL1"))
            ' KL2 shows the one assembled SPL1 as an inflow.
            Assert.Equal({New Double() {0, 1, 0, 1}}, xem(tu, "KL2"))
            ' Starting the day after the assembly, the same stock is all opening stock, 13 and 9,
            ' with no movement.
            Assert.Equal({New Double() {13, 0, 0, 13}, New Double() {9, 0, 0, 9}}, xem(New Date(2013, 3, 26), "KL1"))
            f.Close()
            Assert.Empty(h.ThongBao)
        End Using
        main.Close()
    End Sub

    ''' <summary>The stock at the end of the day before the assembly (sp_checktonkho, as the issue screen asks it) is without it.</summary>
    <Fact>
    Public Sub TheStockAtTheDayBeforeAnAssemblyIsWithoutIt()
        LapRap()
        ' ManHinh.Bang is written out in full because this class's own Bang, which takes a grid,
        ' hides the unqualified name.
        Dim ton As Func(Of String, String, Double) = Function(kho, masp) CDbl(ManHinh.Bang("EXEC sp_checktonkho @p0, @p1, @p2", New Date(2013, 3, 24), kho, masp).Rows(0)("Toncuoi"))
        ' On the day before the assembly both components still show 10, and KL2 holds no SPL1.
        Assert.Equal({10.0, 10.0, 0.0}, {ton("KL1", "SPL2"), ton("KL1", "SPL3"), ton("KL2", "SPL1")})
    End Sub
End Class
