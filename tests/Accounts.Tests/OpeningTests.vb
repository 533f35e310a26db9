Imports System.IO
Imports System.Reflection
Imports Accounts
Imports DevExpress.XtraEditors.Controls

''' <summary>
''' The opening figures (opening debts, opening stock, sale prices, new cost prices) and the product
''' list's export, import and quick adds, on data of their own: group OBG, warehouse OBK, unit OBD with
''' customers OBDA and OBDB, and products OB2A ... OB5B (their item codes left empty, as old rows have).
''' </summary>
<Collection("CSDL")>
Public Class OpeningTests
    ''' <summary>
    ''' Shared, because xUnit makes a new instance for each test; the flag is set before the
    ''' inserts, so the seed data is written at most once per run, even if an insert fails.
    ''' </summary>
    Private Shared daCo As Boolean

    ''' <summary>
    ''' Runs before every test of the class; only the first call writes anything.
    ''' </summary>
    Public Sub New()
        If daCo Then Return
        daCo = True
        ' Every Ket_chuyen row gets the same carry-forward date; the opening debts are expected on
        ' that date and the opening stock check looks for stock rows dated on it.
        Chay("UPDATE Ket_chuyen SET Ngayketchuyen = @p0", New Date(2026, 1, 1))
        Chay("INSERT INTO Nhom_Sp(MaNhom,TenNhom) VALUES('OBG',N'Nhóm OBG')")
        Chay("INSERT INTO Kho_Hang(Makho,TenKho) VALUES('OBK',N'Kho OBK')")
        Chay("INSERT INTO Don_Vi(Madv,tenvt,TenDv,loaikh,Capkh) VALUES('OBD','OBD',N'Đơn vị OBD',0,0)")
        For Each kh As String In {"OBDA", "OBDB"}
            Chay("INSERT INTO Khach_Hang(MaKh,TenKh,Madv) VALUES(@p0,@p0,'OBD')", kh)
        Next
        For Each sp As String In {"OB2A", "OB2B", "OB3A", "OB3B", "OB4A", "OB4B", "OB5A", "OB5B"}
            ' finish is 0 and Mahanghoa is left out, so these rows look like old products without
            ' an item code.
            Chay("INSERT INTO San_Pham(MaSP,Manhom,TenSp,DonVT,finish) VALUES(@p0,'OBG',N'Hàng ' + @p0,N'Cái',0)", sp)
            ' Each seeded product also goes through the program's ClsThem_moi_Ton_Kho.AddNew; the
            ' stock and price grids below pick rows of these products by Masp.
            Call New ClsThem_moi_Ton_Kho().AddNew(sp, 0, 0, 1)
        Next
    End Sub

    ''' <summary>
    ''' Single throws unless the query gives exactly one row, so each use also checks that one row
    ''' matches.
    ''' </summary>
    Private Shared Function Mot(ByVal sql As String) As Object
        Return Load_DataTable(sql, CnnKetoan).Rows.Cast(Of DataRow)().Single()(0)
    End Function

    ''' <summary>The data row of a grid whose column cot holds ma, focused as a click would.</summary>
    Private Shared Function ChonDong(ByVal grid As DevExpress.XtraGrid.GridControl, ByVal cot As String, ByVal ma As String) As DataRow
        Dim dt As DataTable = grid.DataSource
        ' The filter is built by joining text, so ma must not contain a quote; Single fails unless
        ' exactly one row has that code.
        Dim r As DataRow = dt.Select(cot & "='" & ma & "'").Single()
        ' The row's index in the table serves as the row handle, which matches the view only while
        ' it shows the rows in table order.
        CType(grid.MainView, DevExpress.XtraGrid.Views.Grid.GridView).FocusedRowHandle = dt.Rows.IndexOf(r)
        Return r
    End Function

    ''' <summary>A click on a grid (on its focused row).</summary>
    Private Shared Sub BamLuoi(ByVal c As Control)
        ' Single fails if the control has no DataGridView child or more than one; the click goes
        ' to that child, and the screen's handler reads the focused row.
        Nhap(c.Controls.OfType(Of DataGridView)().Single())
    End Sub

    <Fact>
    Public Sub OpeningDebtsOfTwoCustomersAreAddedEditedAndDeleted()
        Dim main As New frmMain
        main.Show()
        Using h As New HopThoai(DialogResult.Yes)
            Dim f As Form = MoMenu(main, "Số dư đầu kỳ", "Công nợ ban đầu")
            ' OBDB appears twice: its second add must be refused with the duplicate-customer
            ' message, leaving two saved debts.
            For Each kh As String In {"OBDA", "OBDB", "OBDB"}
                Bam(f, "btnThem")
                O(f, "cmbDonvi").EditValue = "OBD"
                O(f, "cmbMakh").EditValue = kh
                ' The text has a thousands separator: "1,500" must be stored as 1500 and "2,000"
                ' as 2000.
                O(f, "TxtNoBanDau").Text = IIf(kh = "OBDA", "1,500", "2,000")
                Bam(f, "btnCap_nhat")
            Next
            ' Thêm dates them on the carry-forward date; the second opening debt of a customer on one date is refused.
            Assert.Equal({"Chú ý! Mã khách hàng đã tồn tại"}, h.ThongBao)
            ' The join on Ket_chuyen checks that each saved debt is dated on the carry-forward
            ' date, and the amount conditions check how the text was read.
            Assert.Equal(2, Dem("SELECT * FROM No_Ban_Dau INNER JOIN Ket_chuyen ON Ngay = Ngayketchuyen WHERE Madv = 'OBD' AND (Makh = 'OBDA' AND NoBanDau = 1500 OR Makh = 'OBDB' AND NoBanDau = 2000)"))
            ' Focusing the OBDB row and clicking the grid loads its debt into the edit box, shown
            ' as "2,000".
            ChonDong(O(f, "GridControl1"), "Makh", "OBDB")
            BamLuoi(O(f, "GridControl1"))
            Assert.Equal("2,000", O(f, "TxtNoBanDau").Text)
            Bam(f, "btnSua")
            O(f, "TxtNoBanDau").Text = "2,500"
            Bam(f, "btnCap_nhat")
            Assert.Equal(2500.0, Mot("SELECT NoBanDau FROM No_Ban_Dau WHERE Makh = 'OBDB'"))
            ' An empty amount is refused.
            Bam(f, "btnSua")
            ' An empty amount must set an error on the box and leave the saved 2500 unchanged.
            O(f, "TxtNoBanDau").Text = ""
            Bam(f, "btnCap_nhat")
            Assert.NotEqual("", CType(O(f, "ErrPro"), ErrorProvider).GetError(O(f, "TxtNoBanDau")))
            Assert.Equal(2500.0, Mot("SELECT NoBanDau FROM No_Ban_Dau WHERE Makh = 'OBDB'"))
            ' Cancelling the failed edit comes before the delete, which removes the focused OBDB
            ' row once HopThoai answers Yes.
            Bam(f, "btnHuy")
            Bam(f, "btnXoa")
            Assert.Equal(0, Dem("SELECT * FROM No_Ban_Dau WHERE Makh = 'OBDB'"))
            ' The delete of OBDB must leave the other customer's debt alone.
            Assert.Equal(1, Dem("SELECT * FROM No_Ban_Dau WHERE Makh = 'OBDA'"))
        End Using
        main.Close()
    End Sub

    <Fact>
    Public Sub OpeningStockOfTwoProductsIsSavedWithAnEmptyVatAsZero()
        ' OB2B gets VAT 10 beforehand, so the check can tell that a VAT already set is kept while
        ' OB2A's unset VAT is saved as 0.
        Chay("UPDATE Ton_khoBackUp SET Vat = 10 WHERE Masp = 'OB2B' AND Makho = 'OBK'")
        Dim main As New frmMain
        main.Show()
        Using h As New HopThoai
            Dim f As Form = MoMenu(main, "Số dư đầu kỳ", "Tồn kho đầu kỳ")
            O(f, "cmbkho").EditValue = "OBK"
            For Each sp As String In {"OB2A", "OB2B"}
                Dim r As DataRow = ChonDong(O(f, "GridControl1"), "Masp", sp)
                ' The values go straight into the bound DataRow, as an edit in the grid would put
                ' them; TT is set True on each row changed here.
                r("TT") = True
                r("Toncuoi") = IIf(sp = "OB2A", 10, 4)
                r("Dongia") = IIf(sp = "OB2A", 100, 250)
            Next
            ' SimpleButton4 saves the changed rows and reports with one message box.
            Bam(f, "SimpleButton4")
            Assert.Equal({"Đã cập nhật xong!"}, h.ThongBao)
            Assert.Equal(2, Dem("SELECT * FROM Ton_khoBackUp WHERE Makho = 'OBK' AND (Masp = 'OB2A' AND Toncuoi = 10 AND Dongia = 100 AND Vat = 0 OR Masp = 'OB2B' AND Toncuoi = 4 AND Dongia = 250 AND Vat = 10)"))
            ' The saved opening stock is in stock at once.
            Assert.Equal(2, Dem("SELECT * FROM Ton_kho WHERE Makho = 'OBK' AND Ngay = '2026-01-01' AND (Masp = 'OB2A' AND Dongia = 100 AND Toncuoi = 10 OR Masp = 'OB2B' AND Dongia = 250 AND Toncuoi = 4)"))
            ' Without a warehouse nothing is saved.
            O(f, "cmbkho").EditValue = ""
            ' With the warehouse box empty, the save must show no further message; only the error
            ' provider marks the box.
            Bam(f, "SimpleButton4")
            Assert.Single(h.ThongBao)
            Assert.NotEqual("", CType(O(f, "ErrPro"), ErrorProvider).GetError(O(f, "cmbkho")))
            ' The export opens a print preview window; Single checks that exactly one is open
            ' before it is closed.
            Bam(f, "btnExport")
            Application.OpenForms.Cast(Of Form)().Single(Function(x) x.Text = "Print Preview").Close()
        End Using
        main.Close()
    End Sub

    <Fact>
    Public Sub SalePricesOfTwoProductsAreSavedAndPrintedInThePriceList()
        Dim main As New frmMain
        main.Show()
        Using h As New HopThoai
            Dim f As Form = MoMenu(main, "Số dư đầu kỳ", "Giá bán sản phẩm")
            O(f, "cmbkho").EditValue = "OBK"
            For Each sp As String In {"OB3A", "OB3B"}
                ' This screen's grid is Lsv, and ChonDong works on it the same way.
                Dim r As DataRow = ChonDong(O(f, "Lsv"), "Masp", sp)
                r("Giabankhachle") = IIf(sp = "OB3A", 150, 300)
                r("Giabancongtycap1") = IIf(sp = "OB3A", 130, 280)
            Next
            Bam(f, "SimpleButton4")
            Assert.Equal({"Đã cập nhật xong!"}, h.ThongBao)
            Assert.Equal(2, Dem("SELECT * FROM Ton_kho WHERE Makho = 'OBK' AND (Masp = 'OB3A' AND Giabankhachle = 150 AND Giabancongtycap1 = 130 OR Masp = 'OB3B' AND Giabankhachle = 300 AND Giabancongtycap1 = 280)"))
            ' Ctrl+P (the In button is hidden) prints the price list.
            Phim(f, Keys.Control Or Keys.P)
            ' Single checks that Ctrl+P opened exactly one report window.
            Dim bc As frmShowReport = Application.OpenForms.OfType(Of frmShowReport)().Single()
            Dim rd As Object = O(bc, "crvViewer").ReportSource
            ' ReportName is read by reflection because the property is not public; the name tells
            ' which report was loaded.
            Assert.Equal("rptBaoGiaTongHop", rd.GetType().GetProperty("ReportName", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(rd))
            ' rd is an Object, so Database.Tables is reached by late binding; Single checks that
            ' the report has one table.
            Dim t As Object = CType(rd.Database.Tables, IEnumerable).Cast(Of Object).Single()
            ' The table's non-public Data property gives the DataTable behind the report, whose
            ' OB3B retail price must be the 300 just saved.
            Dim dt As DataTable = t.GetType().GetProperty("Data", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(t)
            Assert.Equal(300.0, CDbl(dt.Select("Masp = 'OB3B'").Single()("Giabankhachle")))
            bc.Close()
            Bam(f, "btnExport")
            Application.OpenForms.Cast(Of Form)().Single(Function(x) x.Text = "Print Preview").Close()
            ' Printing and exporting must add no message box to the one from the save.
            Assert.Single(h.ThongBao)
        End Using
        main.Close()
    End Sub

    <Fact>
    Public Sub NewCostPricesOfThePeriodAreTakenIntoTheWarehouse()
        ' Two goods-in vouchers into OBK: the first brings OB4A 10 x 100 and OB4B 2 x 50 (quydoi
        ' 1000 + 100 = 1100), the later one OB4A 5 x 120 (600).
        ReportTests.Phieu(926001, True, 2, "OBK", "OBD", "OBDA", 1100, {"OB4A", 10, 100, 0}, {"OB4B", 2, 50, 0})
        ReportTests.Phieu(926002, True, 5, "OBK", "OBD", "OBDA", 600, {"OB4A", 5, 120, 0})
        Dim main As New frmMain
        main.Show()
        Using h As New HopThoai
            Dim f As Form = MoMenu(main, "Số dư đầu kỳ", "Lấy giá mới vào kho")
            ' The period covers both vouchers, so OB4A has two prices in it.
            O(f, "Date_tungay").DateTime = New Date(2013, 3, 1)
            O(f, "Date_denngay").DateTime = New Date(2013, 3, 31)
            O(f, "cmbkho").EditValue = "OBK"
            ' Before Xem there is no list to take prices from: nothing happens.
            Bam(f, "btnin")
            Assert.Empty(h.ThongBao)
            ' Xem loads the list first; btnin then writes its prices.
            Bam(f, "btnXem")
            Bam(f, "btnin")
            Assert.Equal({"Đã cập nhật xong!"}, h.ThongBao)
            ' OB4A must take 120, the price of its later voucher, not 100; OB4B has only its price
            ' of 50.
            Assert.Equal(2, Dem("SELECT * FROM Ton_kho WHERE Makho = 'OBK' AND (Masp = 'OB4A' AND Dongia = 120 OR Masp = 'OB4B' AND Dongia = 50)"))
        End Using
        main.Close()
    End Sub

    <Fact>
    Public Sub ProductsOfAGroupAreExportedToASpreadsheetAndImportedBack()
        ' A unique temporary name keeps runs apart; the file is deleted once the form work is
        ' done.
        Dim ten As String = Path.Combine(Path.GetTempPath(), "ob5-" & Guid.NewGuid().ToString("N") & ".xls")
        Dim main As New frmMain
        main.Show()
        Using h As New HopThoai(DialogResult.Yes)
            Dim f As Form = MoMenu(main, "Danh mục", "Sản phẩm")
            O(f, "CmbManhom").EditValue = "OBG"
            O(f, "chkXemSP").Checked = True
            ' btnExports opens the Save As dialog modally; KhiMo's timer fires inside that
            ' dialog's loop, types the path into the editable combo box and presses Save, so the
            ' export is written before Bam returns.
            Using k As New KhiMo(Function(x) x.Text = "Save As", Sub(d)
                                                                     Dim c As Control() = d.Controls.Cast(Of Control)().ToArray()
                                                                     ' The exact-type check skips classes derived from
                                                                     ' ComboBox; the editable DropDown one takes the file
                                                                     ' name.
                                                                     c.OfType(Of ComboBox)().First(Function(x) x.GetType() Is GetType(ComboBox) AndAlso x.DropDownStyle = ComboBoxStyle.DropDown).Text = ten
                                                                     c.OfType(Of Button)().First(Function(x) x.Text = "Save").PerformClick()
                                                                 End Sub)
                Bam(f, "btnExports")
            End Using
            ' A product deleted after the export comes back, with its stock rows, when the file is imported.
            O(f, "TxtMasp").Text = "OB5B"
            Bam(f, "btnXoa")
            Assert.Equal(0, Dem("SELECT * FROM San_pham WHERE Masp = 'OB5B'"))
            ' In the import screen, the first btnNhap has no file and must give the no-file
            ' message; the second imports the file; closing the form lets btnImports return.
            Using k As New KhiMo(Function(x) TypeOf x Is frmSanPham_Import, Sub(d)
                                                                                Bam(d, "btnNhap")
                                                                                O(d, "txtFile").Text = ten
                                                                                Bam(d, "btnNhap")
                                                                                d.Close()
                                                                            End Sub)
                Bam(f, "btnImports")
            End Using
            ' One message box (the delete confirmation) comes before these, so the no-file message
            ' is second and the import summary, which must report 0 skipped rows, is third.
            Assert.Equal("Chưa chọn tệp Excel!", h.ThongBao(1))
            Assert.EndsWith("bỏ qua 0 dòng.", h.ThongBao(2))
            Assert.Equal(1, Dem("SELECT * FROM San_pham WHERE Masp = 'OB5B' AND Manhom = 'OBG' AND TenSp = N'Hàng OB5B' AND DonVT = N'Cái'"))
            ' The imported product must get one stock row for each warehouse.
            Assert.Equal(Dem("SELECT * FROM Kho_hang"), Dem("SELECT * FROM Ton_kho WHERE Masp = 'OB5B'"))
            ' The product list must be reloaded and show the product again.
            Assert.Single(CType(O(f, "Lsv").DataSource, DataTable).Select("Masp = 'OB5B'"))
        End Using
        File.Delete(ten)
        main.Close()
    End Sub

    <Fact>
    Public Sub QuickAddsGiveTheirCallersANewGroupAndANewProduct()
        ' OB6A has no item code and OB6B has MH6B, the code the voucher's quick add must refuse.
        Chay("INSERT INTO San_Pham(MaSP,Manhom,TenSp,DonVT) VALUES('OB6A','OBG',N'Hàng OB6A',N'Cái')")
        Chay("INSERT INTO San_Pham(MaSP,Manhom,TenSp,DonVT,Mahanghoa) VALUES('OB6B','OBG',N'Hàng OB6B',N'Cái','MH6B')")
        Dim main As New frmMain
        main.Show()
        Using h As New HopThoai
            ' The group button of the product screen: a code in use is refused, a new one is put in the group box.
            Dim f As Form = MoMenu(main, "Danh mục", "Sản phẩm")
            ' The add is started first, so the group chosen in the quick add is put into the new
            ' product.
            Bam(f, "btnThem")
            Dim nhom As DevExpress.XtraEditors.LookUpEdit = O(f, "CmbManhom")
            ' OBG exists, so the first save must be refused with a message; OBN is then saved. The
            ' action does not close the dialog, so the save must close it for the button click to
            ' return.
            Using k As New KhiMo(Function(x) TypeOf x Is frmNhomSP_ThemNhanh, Sub(d)
                                                                                  O(d, "txtMaNhom").Text = "OBG"
                                                                                  O(d, "txtTenNhom").Text = "Nhóm OBN"
                                                                                  Bam(d, "btnCap_nhat")
                                                                                  O(d, "txtMaNhom").Text = "OBN"
                                                                                  Bam(d, "btnCap_nhat")
                                                                              End Sub)
                ' The Glyph button of the group lookup opens frmNhomSP_ThemNhanh modally.
                nhom.PerformButtonClick(nhom.Properties.Buttons.Cast(Of EditorButton)().Single(Function(b) b.Kind = ButtonPredefines.Glyph))
            End Using
            Assert.Equal({"Chú ý! Mã nhóm đã tồn tại"}, h.ThongBao)
            Assert.Equal("OBN", nhom.EditValue)
            ' The new group is empty, so the proposed product code is OBN-1.
            Assert.Equal("OBN-1", O(f, "TxtMasp").Text)
            ' Cancelling leaves OBN-1 unsaved, so the voucher's quick add can use it below.
            Bam(f, "btnHuy")
            ' The plus button of the product column of a goods-in voucher: an item code in use is refused.
            Dim px As Form = MoMenu(main, "Chứng từ", "Phiếu nhập kho")
            ' The product column of the voucher grid edits through this repository item.
            Dim sp As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit = O(px, "RepositoryItemLookUpEdit4")
            Using k As New KhiMo(Function(x) TypeOf x Is frmSanPham_ThemNhanh, Sub(d)
                                                                                   O(d, "CmbManhom").EditValue = "OBN"
                                                                                   O(d, "TxtTensp").Text = "Ổ cứng OBN"
                                                                                   O(d, "TxtDonVT").Text = "Cái"
                                                                                   ' MH6B belongs to OB6B; the refusal comes through
                                                                                   ' the ErrorProvider, not a message box.
                                                                                   O(d, "txtMahanghoa").Text = "MH6B"
                                                                                   Bam(d, "btnCap_nhat")
                                                                                   Assert.Equal("Mã hàng hoá đã có", CType(O(d, "Errpro"), ErrorProvider).GetError(O(d, "txtMahanghoa")))
                                                                                   O(d, "txtMahanghoa").Text = "OBN-1"
                                                                                   Bam(d, "btnCap_nhat")
                                                                               End Sub)
                ' A repository item has no public PerformButtonClick, so RaiseButtonClick is
                ' invoked by reflection with the Plus button, as a click in the cell would raise
                ' it.
                sp.GetType().GetMethod("RaiseButtonClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(sp, {sp, New ButtonPressedEventArgs(sp.Buttons.Cast(Of EditorButton)().Single(Function(b) b.Kind = ButtonPredefines.Plus))})
            End Using
            Assert.Equal(1, Dem("SELECT * FROM San_pham WHERE Masp = 'OBN-1' AND Manhom = 'OBN' AND Mahanghoa = 'OBN-1' AND TenSp = N'Ổ cứng OBN'"))
            ' The quick-added product must get one stock row for each warehouse.
            Assert.Equal(Dem("SELECT * FROM Kho_hang"), Dem("SELECT * FROM Ton_kho WHERE Masp = 'OBN-1'"))
            Dim g As DevExpress.XtraGrid.Views.Grid.GridView = O(px, "GridView1")
            ' The new product must be put into the focused row of the voucher.
            Assert.Equal("OBN-1", g.GetRowCellValue(g.FocusedRowHandle, "Masp"))
            ' The duplicate group is the only message box in the test; the item-code refusal was
            ' shown by the error provider.
            Assert.Single(h.ThongBao)
        End Using
        main.Close()
    End Sub
End Class
