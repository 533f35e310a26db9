Imports System.Reflection
Imports Accounts
Imports DevExpress.XtraEditors

''' <summary>
''' The lists of the "Danh mục" menu worked from the main window: trading partners and their
''' quick add, contacts, departments, stock and cash catalogues, the support-ticket catalogues and the
''' backup, on codes and names of their own (A11...).
''' </summary>
<Collection("CSDL")>
Public Class CatalogueTests
    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so this runs before every test. The
    ''' IF NOT EXISTS keeps voucher 1100003 to a single row however many tests run.
    ''' </summary>
    Public Sub New()
        ' A stock voucher with neither unit nor contact, as old rows and other tests have.
        Chay("IF NOT EXISTS (SELECT * FROM Phieu_Xuat_Nhap WHERE Sophieu = 1100003) INSERT INTO Phieu_Xuat_Nhap (Sophieu, Loaiphieu, Ngay, Makho, Tygia, Quydoi, Huy) VALUES (1100003, 1, '2001-01-01', 'A11', 1, 0, 0)")
    End Sub

    ''' <summary>Clicks the row of the screen's grid Lsv (or luoi) whose column cot holds ma.</summary>
    Private Shared Sub ChonDong(ByVal f As Form, ByVal cot As String, ByVal ma As String, Optional ByVal luoi As String = "Lsv")
        ' luoi names the grid control. The old DataGrid and the DevExpress grid are told apart by
        ' the control's type, not by its name.
        Dim lsv As Control = O(f, luoi)
        If TypeOf lsv Is DataGrid Then
            Dim dt As DataTable = CType(lsv, DataGrid).DataSource
            ' Select must match exactly one row, or Single throws. A code missing from the grid's
            ' table, or held by two rows, therefore fails the test here. The row's index in the
            ' table becomes the current cell's row, in column 0.
            CType(lsv, DataGrid).CurrentCell = New DataGridCell(dt.Rows.IndexOf(dt.Select(cot & "='" & ma & "'").Single()), 0)
            Nhap(lsv)
        Else
            ' This branch always focuses the view named GridView1, whatever luoi says. It then
            ' hands Nhap the single DataGridView nested inside the grid control.
            Dim v As DevExpress.XtraGrid.Views.Grid.GridView = O(f, "GridView1")
            v.FocusedRowHandle = v.LocateByValue(cot, ma)
            Nhap(lsv.Controls.OfType(Of DataGridView)().Single())
        End If
    End Sub

    <Fact>
    Public Sub UnitsAreSavedWithTheirFirstContactEditedPrintedAndAUnitInUseIsKept()
        ' Contact codes that are not numbers (as other lists have) do not stop the next contact code.
        Chay("IF NOT EXISTS (SELECT * FROM Khach_Hang WHERE MaKh = 'A11KH') INSERT INTO Khach_Hang (MaKh, TenKh, Madv) VALUES ('A11KH', N'A11', 'A11')")
        Dim main As New frmMain
        main.Show()
        Dim f As Form = MoMenu(main, "Danh mục", "Đơn vị giao dịch")
        Using h As New HopThoai(DialogResult.Yes)
            ' Only A11AN and A11BINH have chkcopy ticked, so each gets a contact copied from the
            ' unit while A11CUONG gets none. That difference is what lets A11CUONG be deleted near
            ' the end.
            For Each vt As String In {"A11AN", "A11BINH", "A11CUONG"}
                Bam(f, "btnThem")
                O(f, "txtTenvt").Text = vt
                O(f, "txtTen").Text = "Công ty " & vt
                O(f, "TxtDiaChi").Text = "Huế"
                O(f, "chkcopy").Checked = vt <> "A11CUONG"
                ' Only A11AN gets a date, so the query below can tell a copied date from an empty
                ' one.
                If vt = "A11AN" Then O(f, "DtpNgay").DateTime = New Date(2020, 3, 25)
                Bam(f, "btnCap_nhat")
            Next
            ' The three saves raised no message at all.
            Assert.Empty(h.ThongBao)
            ' Two is the count of the copied contacts. Each takes its unit's full name and
            ' address, and NOT LIKE '%[^0-9]%' demands a code of digits only, even though the
            ' A11KH row inserted above has letters in its code.
            Assert.Equal(2, Dem("SELECT * FROM Khach_Hang k JOIN Don_Vi d ON d.Madv = k.Madv WHERE d.Tenvt IN ('A11AN', 'A11BINH') AND k.TenKh = d.TenDv AND k.Dia_chi = N'Huế' AND k.MaKh NOT LIKE '%[^0-9]%'"))
            ' Each half of the UNION ALL yields one row. A11AN's unit and contact both carry the
            ' date, and A11BINH's unit has none, so 1 + 1 = 2.
            Assert.Equal(2, Dem("SELECT * FROM Khach_Hang k JOIN Don_Vi d ON d.Madv = k.Madv WHERE d.Tenvt = 'A11AN' AND d.Ngaysinh = '2020-03-25' AND k.Ngaysinh = '2020-03-25' UNION ALL SELECT * FROM Khach_Hang k JOIN Don_Vi d ON d.Madv = k.Madv WHERE d.Tenvt = 'A11BINH' AND d.Ngaysinh IS NULL"))
            Dim ma As String = Load_DataTable("SELECT Madv FROM Don_Vi WHERE Tenvt = 'A11AN'", CnnKetoan).Rows(0)(0)
            ChonDong(f, "MaDV", ma)
            Bam(f, "btnSua")
            O(f, "TxtTel").Text = "0905"
            ' The debt limit is typed with thousands separators and must be stored as the number
            ' 1500000.
            O(f, "txthanmuc").Text = "1,500,000"
            Bam(f, "btnCap_nhat")
            ' The edit must leave the unit's full name as it was saved on the add.
            Assert.Equal(1, Dem("SELECT * FROM Don_Vi WHERE Madv = '" & ma & "' AND Tel = '0905' AND Hanmucno = 1500000 AND TenDv = N'Công ty A11AN'"))
            ' The short name of another unit, and an empty name, are refused.
            Bam(f, "btnThem")
            O(f, "txtTenvt").Text = "A11BINH"
            O(f, "txtTen").Text = "Trùng A11"
            Bam(f, "btnCap_nhat")
            ' Last is used because h.ThongBao keeps every message raised inside this Using block,
            ' in order.
            Assert.Equal("Chú ý! Mã đơn vị đã tồn tại", h.ThongBao.Last())
            ' The same pending add goes on with a fresh short name but an empty full name, which
            ' must also be refused.
            O(f, "txtTenvt").Text = "A11DUNG"
            O(f, "txtTen").Text = ""
            Bam(f, "btnCap_nhat")
            ' Neither the duplicate nor the nameless unit reached Don_Vi.
            Assert.Equal(0, Dem("SELECT * FROM Don_Vi WHERE Tenvt = 'A11DUNG' OR TenDv = N'Trùng A11'"))
            ' Huy drops the refused entry that is still open, before rows are picked from the grid
            ' again.
            Bam(f, "btnHuy")
            ' A unit with a contact is kept; one without is deleted.
            ChonDong(f, "MaDV", ma)
            ' A11AN still owns its copied contact, so this delete is refused.
            Bam(f, "btnXoa")
            Assert.Equal("Không thể xóa đơn vị này!", h.ThongBao.Last())
            ' A11CUONG is picked by its short name, since its code is generated and was never read
            ' back.
            ChonDong(f, "tenvt", "A11CUONG")
            Bam(f, "btnXoa")
            Assert.Equal(1, Dem("SELECT * FROM Don_Vi WHERE Madv = '" & ma & "'"))
            Assert.Equal(0, Dem("SELECT * FROM Don_Vi WHERE Tenvt = 'A11CUONG'"))
            ' The list is printed through the report launcher and previewed from the grid.
            Bam(f, "btnInTK")
            ' Single also proves that just one report window is open, so a window left over from
            ' another test fails here.
            Dim bc As frmShowReport = Application.OpenForms.OfType(Of frmShowReport)().Single()
            Assert.Equal(frmShowReport.TenBc.Danhsachkh, bc.strBC)
            Assert.NotNull(O(bc, "crvViewer").ReportSource)
            bc.Close()
            Bam(f, "btnExport")
            ' The preview is found by its caption; Single throws if there is none or more than
            ' one.
            Application.OpenForms.Cast(Of Form)().Single(Function(x) x.Text = "Print Preview").Close()
        End Using
        main.Close()
    End Sub

    <Fact>
    Public Sub AVoucherQuickAddsAUnitAndItsContactAndRefusesATakenShortName()
        Dim main As New frmMain
        main.Show()
        ' The quick add is reached from the stock issue voucher, not from the catalogue screen.
        Dim f As Form = MoMenu(main, "Chứng từ", "Phiếu xuất kho")
        Dim dv As CustomSearchLookUpEdit = O(f, "scbodvi")
        Dim kh As CustomSearchLookUpEdit = O(f, "scbokh")
        Using h As New HopThoai(DialogResult.Yes)
            ' The same short name is entered twice: the first pass creates the unit, and the
            ' second must be refused.
            For Each vt As String In {"A11NHANH", "A11NHANH"}
                ' The lambda runs when a modal quick-add window of exactly that type opens. After
                ' a refused save the window is still visible, so btnThoat closes it; otherwise the
                ' modal window would never return.
                Using New KhiMo(Function(x) x.Modal AndAlso x.GetType() Is GetType(frmDonVi_ThemNhanh), Sub(d)
                                                                  O(d, "txtTenvt").Text = vt
                                                                  O(d, "txtTen").Text = "Đơn vị nhanh A11"
                                                                  ' With chkcopy off, no contact is copied from the
                                                                  ' unit, so the contact added below becomes the
                                                                  ' unit's only one.
                                                                  O(d, "chkcopy").Checked = False
                                                                  Bam(d, "btnCap_nhat")
                                                                  If d.Visible Then Bam(d, "btnThoat")
                                                              End Sub)
                    ' Buttons(1) is the editor's second button, the one that opens the quick-add
                    ' window.
                    dv.PerformButtonClick(dv.Properties.Buttons(1))
                End Using
            Next
            ' Over both passes there is exactly one message: the refusal of the repeated short
            ' name.
            Assert.Equal({"Chú ý! Mã hoặc tên viết tắt đơn vị đã tồn tại"}, h.ThongBao)
        End Using
        Dim ma As String = Load_DataTable("SELECT Madv FROM Don_Vi WHERE Tenvt = 'A11NHANH'", CnnKetoan).Rows(0)(0)
        ' After the quick add, the voucher's unit box holds the new unit's code.
        Assert.Equal(ma, dv.EditValue)
        ' The contact's quick add refuses an empty name and stays open.
        Dim conMo As Boolean
        Using New KhiMo(Function(x) x.Modal AndAlso x.GetType() Is GetType(frmKhachHang_ThemNhanh), Sub(d)
                                                             ' The first save has no name, and conMo records
                                                             ' whether the window stayed open after it.
                                                             Bam(d, "btnCap_nhat")
                                                             conMo = d.Visible
                                                             O(d, "txtTen").Text = "Người nhanh A11"
                                                             Bam(d, "btnCap_nhat")
                                                         End Sub)
            kh.PerformButtonClick(kh.Properties.Buttons(1))
        End Using
        Assert.True(conMo)
        ' Single fails unless the unit has exactly one contact, and that contact must be the one
        ' now selected on the voucher.
        Assert.Equal(Load_DataTable("SELECT MaKh FROM Khach_Hang WHERE Madv = '" & ma & "'", CnnKetoan).Rows.Cast(Of DataRow)().Single()(0), kh.EditValue)
        f.Close()
        main.Close()
    End Sub

    <Fact>
    Public Sub ContactsAreAddedEditedAndAContactInUseIsKept()
        ' The unit is made only when missing, so later runs reuse it.
        Chay("IF NOT EXISTS (SELECT * FROM Don_Vi WHERE Madv = 'A11DV') INSERT INTO Don_Vi (Madv, tenvt, TenDv, finish) VALUES ('A11DV', 'A11DV', N'Đơn vị A11', 0)")
        Dim main As New frmMain
        main.Show()
        Dim f As Form = MoMenu(main, "Danh mục", "Khách hàng")
        Using h As New HopThoai(DialogResult.Yes)
            ' The third, empty name is the refused one. It raises no message and adds no row.
            For Each ten As String In {"Lan A11", "Mai A11", ""}
                Bam(f, "btnThem")
                O(f, "CmbMaDV").EditValue = "A11DV"
                O(f, "txtTen").Text = ten
                O(f, "TxtTel").Text = "0911"
                Bam(f, "btnCap_nhat")
            Next
            Assert.Empty(h.ThongBao)
            ' The empty name is refused.
            Assert.Equal(2, Dem("SELECT * FROM Khach_Hang WHERE Madv = 'A11DV'"))
            ' Huy cancels the refused third add so the grid can be used to pick rows.
            Bam(f, "btnHuy")
            Dim lan As String = Load_DataTable("SELECT MaKh FROM Khach_Hang WHERE TenKh = N'Lan A11'", CnnKetoan).Rows(0)(0)
            Dim mai As String = Load_DataTable("SELECT MaKh FROM Khach_Hang WHERE TenKh = N'Mai A11'", CnnKetoan).Rows(0)(0)
            ChonDong(f, "MaKh", lan)
            Bam(f, "btnSua")
            O(f, "TxtDiaChi").Text = "Đà Nẵng"
            O(f, "DtpNgay").DateTime = New Date(1990, 5, 20)
            Bam(f, "btnCap_nhat")
            ' The edit writes the address and date while keeping the name and the unit.
            Assert.Equal(1, Dem("SELECT * FROM Khach_Hang WHERE MaKh = '" & lan & "' AND Dia_chi = N'Đà Nẵng' AND TenKh = N'Lan A11' AND Madv = 'A11DV' AND Ngaysinh = '1990-05-20'"))
            ' The list is exported to the spreadsheet file chosen in the save dialog.
            Dim tep As String = IO.Path.Combine(IO.Path.GetTempPath(), "A11_" & Guid.NewGuid().ToString("N") & ".xls")
            Const co As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
            ' The save dialog runs as a private form nested in CommonDialog. Through reflection,
            ' the lambda reads its owner field to reach the FileDialog, writes the path into the
            ' private file-name combo box, and clicks the private save button.
            Using New KhiMo(Function(x) x.Modal AndAlso x.GetType() Is GetType(CommonDialog).GetNestedType("DialogForm", BindingFlags.NonPublic), Sub(d)
                                                                                                      Dim hop As Object = d.GetType().GetField("owner", co).GetValue(d)
                                                                                                      CType(GetType(FileDialog).GetField("fileNameComboBox", co).GetValue(hop), ComboBox).Text = tep
                                                                                                      CType(GetType(FileDialog).GetField("openSaveButton", co).GetValue(hop), Button).PerformClick()
                                                                                                  End Sub)
                Bam(f, "btnExport")
            End Using
            ' A non-empty file shows that the export wrote to the chosen path.
            Assert.True(New IO.FileInfo(tep).Length > 0)
            IO.File.Delete(tep)
            ' A contact of a cash voucher is kept; the other is deleted.
            Chay("INSERT INTO Phieu_Thu_Chi (Sophieu, Loaiphieu, Ngay, MaTC, Madv, Makh, Tygia, SotienVND, Quydoi, Huy) VALUES (1100002, 1, '2001-01-01', 'A11', 'A11DV', @p0, 1, 0, 0, 0)", lan)
            ChonDong(f, "MaKh", lan)
            Bam(f, "btnXoa")
            Assert.Equal("Không thể xóa khách hàng này!", h.ThongBao.Last())
            ChonDong(f, "MaKh", mai)
            Bam(f, "btnXoa")
            ' Of the two contacts, only Lan is left.
            Assert.Equal(1, Dem("SELECT * FROM Khach_Hang WHERE Madv = 'A11DV'"))
        End Using
        main.Close()
    End Sub

    ''' <summary>
    ''' A code list through its screen: two codes added (fill sets the screen's other fields), the first
    ''' code again and an empty name refused, the second renamed, then deleted, and the first, put in use
    ''' by dung, kept.
    ''' </summary>
    Private Shared Sub DanhMuc(ByVal main As frmMain, ByVal muc As String, ByVal oMa As String, ByVal oTen As String, ByVal bang As String,
                               ByVal cotMa As String, ByVal cotTen As String, ByVal ma As String, ByVal dien As Action(Of Form), ByVal dung As String)
        Dim f As Form = MoMenu(main, "Danh mục", muc)
        ' soDong counts rows whose code starts with ma and, given a name, also requires that name.
        ' For ma = "A11P" it counts A11P1 and A11P2 but no other list's codes.
        Dim soDong = Function(ten As String) Dem("SELECT * FROM " & bang & " WHERE " & cotMa & " LIKE '" & ma & "%'" & If(ten Is Nothing, "", " AND " & cotTen & " = N'" & ten & "'"))
        Using h As New HopThoai(DialogResult.Yes)
            ' Codes 1 and 2 are saved. The second 1 is the duplicate and raises the only message,
            ' and 3 has an empty name and is refused. That leaves one message and two rows.
            For Each s As String In {"1", "2", "1", "3"}
                Bam(f, "btnThem")
                O(f, oMa).Text = ma & s
                O(f, oTen).Text = If(s = "3", "", "Tên " & ma & s)
                ' dien fills any fields the screen needs besides code and name; it is Nothing when
                ' there are none.
                If dien IsNot Nothing Then dien(f)
                Bam(f, "btnCap_nhat")
            Next
            Assert.Equal(1, h.ThongBao.Count)
            Assert.EndsWith("đã tồn tại", h.ThongBao(0))
            Assert.Equal(2, soDong(Nothing))
            ' Huy drops the refused entry left open by the last pass.
            Bam(f, "btnHuy")
            ChonDong(f, cotMa, ma & "2")
            Bam(f, "btnSua")
            O(f, oTen).Text = "Tên mới " & ma
            Bam(f, "btnCap_nhat")
            Assert.Equal(1, soDong("Tên mới " & ma))
            ChonDong(f, cotMa, ma & "2")
            ' Code 2 is not in use, so it is deleted.
            Bam(f, "btnXoa")
            ' dung receives the first code as @p0 and inserts a row referring to it, after which
            ' deleting that code must be refused.
            Chay(dung, ma & "1")
            ChonDong(f, cotMa, ma & "1")
            Bam(f, "btnXoa")
            Assert.Equal("Không thể xóa bản ghi này.", h.ThongBao.Last())
            ' The code in use survives with its first name.
            Assert.Equal(1, soDong("Tên " & ma & "1"))
        End Using
        f.Close()
    End Sub

    <Fact>
    Public Sub DepartmentsStockAndCashCataloguesRefuseDuplicatesEmptyNamesAndCodesInUse()
        Dim main As New frmMain
        main.Show()
        ' Each call's dung puts its code in use in a different table: a user's department, a stock
        ' voucher's type, a cash type's Kieu, and a cash voucher's MaTC.
        DanhMuc(main, "Phòng ban", "txtMaPhong", "txtTenPhong", "Phong_Ban", "MaPhong", "TenPhong", "A11P", Nothing,
                "INSERT INTO Nguoi_Su_Dung (Hoten, Username, MaPhong) VALUES ('A11', 'a11', @p0)")
        DanhMuc(main, "Nghiệp vụ xuất nhập", "txtMa", "txtTen", "DM_Xuat_Nhap", "MaXn", "TenLoai", "A11X", Nothing,
                "INSERT INTO Phieu_Xuat_Nhap (Sophieu, Loaiphieu, Ngay, MaXN, Makho, Madv, Tygia, Quydoi, Huy) VALUES (1100002, 1, '2001-01-01', @p0, 'A11', 'A11', 1, 0, 1)")
        ' Sửa also changes the kind and the new-price mark of a voucher type.
        Dim xn As Form = MoMenu(main, "Danh mục", "Nghiệp vụ xuất nhập")
        ' A11X1 is still there because the call above could not delete it.
        ChonDong(xn, "MaXn", "A11X1")
        Dim loai As Boolean = O(xn, "RdbPhieuXuat").Checked
        Dim moi As Boolean = Not O(xn, "Chktinhgiamoi").Checked
        Bam(xn, "btnSua")
        ' Whichever kind the row has, the other radio button is chosen, and the new-price box is
        ' inverted.
        O(xn, If(loai, "RdbPhieuNhap", "RdbPhieuXuat")).Checked = True
        O(xn, "Chktinhgiamoi").Checked = moi
        Bam(xn, "btnCap_nhat")
        ' After choosing RdbPhieuNhap the row must hold Loai 0, and after RdbPhieuXuat it must
        ' hold 1. Tinhgiamoi follows the box.
        Assert.Equal(1, Dem("SELECT * FROM DM_Xuat_Nhap WHERE MaXn = 'A11X1' AND Loai = " & If(loai, 0, 1) & " AND Tinhgiamoi = " & If(moi, 1, 0)))
        xn.Close()
        DanhMuc(main, "Loại thu chi", "txtMaNhom", "txtTyle", "TB_LoaiTC", "Maloai", "Tenloai", "A11L", Nothing,
                "INSERT INTO DM_Thu_Chi (MaTC, TenLoaiTC, Loai, Kieu) VALUES ('A11LT', 'A11', 1, @p0)")
        ' The fill sets the group to A11L1, the code the previous call was unable to delete, so
        ' this call must come after that one.
        DanhMuc(main, "Nghiệp vụ thu chi", "txtMa", "txtTen", "DM_Thu_Chi", "MaTC", "TenLoaiTC", "A11T", Sub(f) O(f, "cmbNghiep_vu").EditValue = "A11L1",
                "INSERT INTO Phieu_Thu_Chi (Sophieu, Loaiphieu, Ngay, MaTC, Madv, Huy) VALUES (1100001, 1, '2001-01-01', @p0, 'A11', 1)")
        ' The kept code A11T1 still carries group A11L1 and Loai 1.
        Assert.Equal(1, Dem("SELECT * FROM DM_Thu_Chi WHERE MaTC = 'A11T1' AND Kieu = 'A11L1' AND Loai = 1"))
        main.Close()
    End Sub

    <Fact>
    Public Sub AWarehouseIsRenamedAnUnusedOneDeletedAndOneInUseKept()
        Dim main As New frmMain
        main.Show()
        Dim f As Form = MoMenu(main, "Danh mục", "Kho hàng")
        Using h As New HopThoai(DialogResult.Yes)
            ' The A24K codes are removed at the end of the test, so the same codes can be added
            ' again on the next run.
            For Each ma As String In {"A24K1", "A24K2"}
                Bam(f, "btnThem")
                O(f, "txtMa").Text = ma
                O(f, "txtTen").Text = "Kho " & ma
                Bam(f, "btnCap_nhat")
            Next
            ' Passing GridControl1 sends ChonDong down its DevExpress branch.
            ChonDong(f, "MaKho", "A24K1", "GridControl1")
            Bam(f, "btnSua")
            O(f, "txtTen").Text = "Kho mới A24"
            Bam(f, "btnCap_nhat")
            ' The voucher is cancelled (Huy = 1), yet it still blocks the delete.
            Chay("INSERT INTO Phieu_Xuat_Nhap (Sophieu, Loaiphieu, Ngay, Makho, Tygia, Quydoi, Huy) VALUES (2400001, 1, '2001-01-01', 'A24K1', 1, 0, 1)")
            ChonDong(f, "MaKho", "A24K1", "GridControl1")
            Bam(f, "btnXoa")
            ' The whole array is compared, so the adds, the edit and the final delete raised no
            ' other message.
            Assert.Equal({"Kho hàng đã có phiếu xuất nhập, bạn không thể xóa."}, h.ThongBao)
            ChonDong(f, "MaKho", "A24K2", "GridControl1")
            Bam(f, "btnXoa")
        End Using
        ' Only A24K1 is left, under its new name.
        Assert.Equal({"Kho mới A24"}, Cot(Bang("SELECT TenKho FROM Kho_hang WHERE MaKho LIKE 'A24K%'"), "TenKho"))
        ' The voucher is deleted first and the warehouse second, since the warehouse is kept while
        ' a voucher names it.
        Chay("DELETE FROM Phieu_Xuat_Nhap WHERE Sophieu = 2400001 DELETE FROM Kho_hang WHERE MaKho = 'A24K1'")
        main.Close()
    End Sub

    Private Shared Function Luoi(ByVal f As Form) As DataTable
        ' This works only for screens whose Lsv is the old DataGrid bound to a DataTable.
        Return CType(O(f, "Lsv"), DataGrid).DataSource
    End Function

    <Fact>
    Public Sub SupportTicketCataloguesProposeTheNextCodeAndWarnOfATakenOne()
        Dim main As New frmMain
        main.Show()
        ' Each of the four catalogues goes through the same steps in its own window.
        For Each muc As String In {"Lĩnh vực hoạt động", "Dịch vụ", "Mức độ ưu tiên", "Trạng thái"}
            Dim f As Form = MoMenu(main, "Danh mục", muc)
            Using h As New HopThoai(DialogResult.Yes)
                ' A letter code first: the next proposed code is still a number.
                For Each ma As String In {"AA", "", ""}
                    Bam(f, "btnThem")
                    If ma <> "" Then O(f, "txtMa").Text = ma
                    ' The name ends with the code, so the rows of this run can be found by name.
                    O(f, "txtTen").Text = muc & " A11 " & O(f, "txtMa").Text
                    Bam(f, "btnCap_nhat")
                Next
                ' In a DataTable filter both % and * are wildcards. The two numbered rows are kept
                ' and AA is dropped.
                Dim so As String() = Luoi(f).Select("Ten LIKE '% A11 *'").Select(Function(r) CStr(r("Ma"))).Where(Function(m) m <> "AA").ToArray()
                Assert.Equal(2, so.Length)
                ' The proposals must be consecutive: if the first is 7, the second must be 8.
                Assert.Equal(CInt(so(0)) + 1, CInt(so(1)))
                ' Editing renames; a code taken is warned of while typing; deleting removes.
                ChonDong(f, "Ma", so(0))
                Bam(f, "btnSua")
                O(f, "txtTen").Text = muc & " sửa"
                Bam(f, "btnCap_nhat")
                Assert.Equal(muc & " sửa", Luoi(f).Select("Ma = '" & so(0) & "'").Single()("Ten"))
                Bam(f, "btnThem")
                O(f, "txtMa").Text = so(1)
                ' The warning comes as soon as the taken code is typed, before any save.
                Assert.Equal({"Chú ý! Mã đã tồn tại"}, h.ThongBao)
                ' Saved all the same, the taken code is refused.
                O(f, "txtTen").Text = muc & " A11 lần hai"
                Bam(f, "btnCap_nhat")
                Assert.Equal({"Chú ý! Mã đã tồn tại", "Chú ý! Mã đã tồn tại"}, h.ThongBao)
                ' There is still just one row with that code.
                Assert.Single(Luoi(f).Select("Ma = '" & so(1) & "'"))
                Bam(f, "btnHuy")
                ' After Huy, a code picked from the list is no new one.
                ChonDong(f, "Ma", so(0))
                ' Picking an existing row after Huy raises no third warning.
                Assert.Equal({"Chú ý! Mã đã tồn tại", "Chú ý! Mã đã tồn tại"}, h.ThongBao)
                For Each ma As String In {so(0), so(1), "AA"}
                    ChonDong(f, "Ma", ma)
                    Bam(f, "btnXoa")
                Next
                ' All three codes are gone from the grid.
                Assert.Empty(Luoi(f).Select("Ma IN ('AA', '" & so(0) & "', '" & so(1) & "')"))
            End Using
            f.Close()
        Next
        main.Close()
    End Sub

    <Fact>
    Public Sub TheBackupWritesTheDatabaseToTheChosenFile()
        ' A random name keeps each run's backup file apart.
        Dim tep As String = IO.Path.Combine(IO.Path.GetTempPath(), "A11_" & Guid.NewGuid().ToString("N") & ".bak")
        Dim main As New frmMain
        main.Show()
        Dim f As Form = MoMenu(main, "Danh mục", "Sao lưu dữ liệu")
        O(f, "txtFile").Text = tep
        ' HopThoai is created here without the Yes answer the other tests pass.
        Using h As New HopThoai
            Bam(f, "btnSaoLuu")
            ' Exactly one message is expected, and it names the chosen path.
            Assert.Equal({"Đã sao lưu dữ liệu vào " & tep}, h.ThongBao)
        End Using
        ' A non-empty file shows that the backup reached the path typed into txtFile.
        Assert.True(New IO.FileInfo(tep).Length > 0)
        IO.File.Delete(tep)
        main.Close()
    End Sub
End Class
