Imports System.Reflection
Imports Accounts
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' Shares the CSDL collection, so these tests never run in parallel with the barcode tests over the
''' same database.
''' </summary>
<Collection("CSDL")>
Public Class CareTests
    ''' <summary>A unit with two contacts, two products and a warehouse of the tests' own.</summary>
    Private Shared Sub DuLieu()
        ' Each insert is guarded by IF NOT EXISTS, so a rerun keeps the rows of the first run,
        ' including the birthdays computed then.
        Chay("IF NOT EXISTS (SELECT * FROM Don_Vi WHERE Madv = 'DV15') INSERT INTO Don_Vi (Madv, tenvt, TenDv, Diachi, Tel) VALUES ('DV15', 'CS15', N'Công ty CS15', N'Huế', '0900')")
        ' KH15A's birthday falls 2 days after the server date and KH15B's falls 6 days after. The
        ' birthday test relies on 2 lying within the next three days and 6 lying beyond them.
        Chay("IF NOT EXISTS (SELECT * FROM Khach_Hang WHERE MaKh = 'KH15A') INSERT INTO Khach_Hang (MaKh, TenKh, Madv, Tel, Dia_chi, Ngaysinh) VALUES ('KH15A', N'An 15', 'DV15', '0911', N'Huế', @p0)", NgaySVr().Date.AddDays(2).AddYears(-30))
        ' Only KH15B is flagged ncc, and it is the contact the purchase-proposal test picks as
        ' supplier.
        Chay("IF NOT EXISTS (SELECT * FROM Khach_Hang WHERE MaKh = 'KH15B') INSERT INTO Khach_Hang (MaKh, TenKh, Madv, Tel, Dia_chi, Ngaysinh, ncc) VALUES ('KH15B', N'Bình 15', 'DV15', '0922', N'Huế', @p0, 1)", NgaySVr().Date.AddDays(6).AddYears(-25))
        Chay("IF NOT EXISTS (SELECT * FROM Nhom_Sp WHERE MaNhom = 'N15') INSERT INTO Nhom_Sp (MaNhom, TenNhom) VALUES ('N15', N'Nhóm 15')")
        For Each sp As String() In {New String() {"SP15A", "Máy 15"}, New String() {"SP15B", "Bo mạch 15"}, New String() {"SP15C", "Vỏ 15"}}
            ' The warranty BH '12' is what the assembly configuration later shows as "12 tháng".
            Chay("IF NOT EXISTS (SELECT * FROM San_Pham WHERE MaSP = @p0) INSERT INTO San_Pham (MaSP, Manhom, TenSp, DonVT, BH) VALUES (@p0, 'N15', @p1, N'Cái', '12')", sp(0), sp(1))
        Next
        Chay("IF NOT EXISTS (SELECT * FROM Kho_Hang WHERE Makho = 'K15') INSERT INTO Kho_Hang (Makho, TenKho) VALUES ('K15', N'Kho 15')")
    End Sub

    <Fact>
    Public Sub BirthdaysOfTheNextDaysAreListedAndTheNextThreeHighlighted()
        DuLieu()
        Dim main As New frmMain
        main.Show()
        Dim f As Form = MoMenu(main, "Chăm sóc khách hàng", "Sinh nhật khách hàng")
        Dim dt As DataTable = CType(CType(O(f, "GridControl1"), GridControl).DataSource, DataTable)
        ' Worked: KH15A, 2 days ahead, is marked loai "1"; KH15B, 6 days ahead, is still listed
        ' but marked "0".
        Assert.Equal("1", dt.Select("Makh = 'KH15A'").Single()("loai"))
        Assert.Equal("0", dt.Select("Makh = 'KH15B'").Single()("loai"))
        Assert.Equal("Công ty CS15", dt.Select("Makh = 'KH15A'").Single()("Tendv"))
        Bam(f, "BtnIn")
        ' The last open form is taken as the preview, so any form opened after it would break the
        ' check. The type is matched by name only.
        Dim xem As Form = Application.OpenForms.Cast(Of Form)().Last()
        Assert.Equal("PrintPreviewForm", xem.GetType().Name)
        xem.Close()
        main.Close()
    End Sub

    <Fact>
    Public Sub TasksAreAddedClosedAndAnEmptyTitleIsRefused()
        Dim main As New frmMain
        main.Show()
        Dim f As Form = MoMenu(main, "Chăm sóc khách hàng", "Danh mục công việc")
        Using h As New HopThoai(DialogResult.Yes)
            For Each tieuDe As String In {"CV15 gọi khách", "CV15 gửi báo giá"}
                Bam(f, "btnNhapMoi")
                O(f, "txtTieuDe").Text = tieuDe
                Bam(f, "btnLuu")
            Next
            ' An empty title is refused before anything is written.
            Bam(f, "btnNhapMoi")
            Bam(f, "btnLuu")
            ' A non-empty error on the title box is how the refusal shows.
            Assert.NotEqual("", CType(O(f, "ErrPro"), ErrorProvider).GetError(O(f, "txtTieuDe")))
            ' Cancelling the pending new entry means the selections that follow act on saved rows.
            Bam(f, "btnBoQua")
            Dim dt As DataTable = CType(CType(O(f, "GridControl1"), GridControl).DataSource, DataTable)
            Dim view As GridView = O(f, "GridView1")
            ' Grid row handles are used as DataTable indexes, which holds only while the grid is
            ' neither sorted nor filtered. Single throws if the title is missing or appears twice.
            view.FocusedRowHandle = dt.Rows.IndexOf(dt.Select("TieuDe = 'CV15 gửi báo giá'").Single())
            Bam(f, "btnKetThuc")
            ' An edit keeps what was typed.
            view.FocusedRowHandle = dt.Rows.IndexOf(dt.Select("TieuDe = 'CV15 gọi khách'").Single())
            Bam(f, "btnSua")
            O(f, "txtTieuDe").Text = "CV15 gọi lại khách"
            Bam(f, "btnLuu")
            Assert.Equal(4, h.ThongBao.Count)
        End Using
        ' Listing only finished tasks should leave the closed task and not the edited one.
        CType(O(f, "rdoKetThuc"), RadioButton).Checked = True
        Bam(f, "btnXem")
        Dim ketThuc As DataTable = CType(CType(O(f, "GridControl1"), GridControl).DataSource, DataTable)
        Assert.Single(ketThuc.Select("TieuDe LIKE 'CV15*'"))
        Assert.Equal("CV15 gửi báo giá", ketThuc.Select("TieuDe LIKE 'CV15*'").Single()("TieuDe"))
        ' Ordering by IdCongViec makes Rows(0) and Rows(1) the two tasks saved first. CLng needs
        ' numeric codes, and the second code must be the first plus one.
        Dim tatCa As DataTable = Bang("SELECT MaCongViec FROM CongViec WHERE TieuDe LIKE 'CV15%' ORDER BY IdCongViec")
        Assert.Equal(CLng(tatCa.Rows(0)(0)) + 1, CLng(tatCa.Rows(1)(0)))
        Assert.Single(Bang("SELECT * FROM CongViec WHERE TieuDe = N'CV15 gọi lại khách'").Rows)
        f.Close()
        main.Close()
    End Sub

    ''' <summary>Adds a line to a grid through its new-item row, as a user types it.</summary>
    Private Shared Sub ThemDong(ByVal view As GridView, ParamArray ByVal gt() As Object)
        ' AddNewRow focuses the new-item row, so FocusedRowHandle addresses it until
        ' UpdateCurrentRow commits it to the data source.
        view.AddNewRow()
        ' The arguments come as field-name, value pairs. An odd count makes gt(i + 1) throw
        ' IndexOutOfRangeException.
        For i As Integer = 0 To gt.Length - 1 Step 2
            view.SetRowCellValue(view.FocusedRowHandle, CStr(gt(i)), gt(i + 1))
        Next
        view.UpdateCurrentRow()
    End Sub

    ''' <summary>Runs a private handler of a screen (a grid event the stand-in cannot raise from here).</summary>
    Private Shared Sub GoiSuKien(ByVal f As Object, ByVal ten As String)
        ' Only non-public instance methods are found, so a public handler gives Nothing and the
        ' call throws NullReferenceException. The screen itself is passed as sender, with
        ' EventArgs.Empty.
        f.GetType().GetMethod(ten, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f, EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub SupportTicketsAreAddedEditedDeletedAndNeedTheirFields()
        DuLieu()
        ' These lookup rows for service, priority, field and status carry the codes the loop below
        ' selects.
        Chay("IF NOT EXISTS (SELECT * FROM Tb_Dichvu WHERE Ma = '15') INSERT INTO Tb_Dichvu (Ma, Ten) VALUES ('15', N'Cài đặt 15')")
        Chay("IF NOT EXISTS (SELECT * FROM Tb_Mucuutien WHERE Ma = '15') INSERT INTO Tb_Mucuutien (Ma, Ten) VALUES ('15', N'Gấp 15')")
        Chay("IF NOT EXISTS (SELECT * FROM Tb_Linhvuc WHERE Ma = '10') INSERT INTO Tb_Linhvuc (Ma, Ten) VALUES ('10', N'Phần mềm')")
        Chay("IF NOT EXISTS (SELECT * FROM Tb_Trangthai WHERE Ma = '10') INSERT INTO Tb_Trangthai (Ma, Ten) VALUES ('10', N'Mới')")
        Dim main As New frmMain
        main.Show()
        Dim f As Form = MoMenu(main, "Chăm sóc khách hàng", "Hỗ trợ khách hàng")
        Dim so As New List(Of String)
        For Each moTa As String In {"HT15 máy không lên", "HT15 lỗi in"}
            Bam(f, "btnThem")
            ' The number is read after btnThem and before saving, so it is the number the ticket
            ' is later found under.
            so.Add(O(f, "txtSophieu").Text)
            O(f, "cmbDonvi").EditValue = "DV15"
            O(f, "cmbnhanvien").EditValue = "admin"
            O(f, "cmbsanpham").EditValue = "SP15A"
            O(f, "cmbuutien").EditValue = "15"
            O(f, "cmbdichvu").EditValue = "15"
            O(f, "cmblinhvuc").EditValue = "10"
            O(f, "cmbtrangthai").EditValue = "10"
            CType(O(f, "date1"), DateEdit).DateTime = NgaySVr().Date
            CType(O(f, "Date2"), DateEdit).DateTime = NgaySVr().Date
            O(f, "RichMota").Text = moTa
            O(f, "Richykienkh").Text = "Gọi lại"
            O(f, "txtDienThoai").Text = "0911"
            Bam(f, "btnCap_nhat")
        Next
        ' Ticket numbers run one after another: the second is the first plus one.
        Assert.Equal(CInt(so(0)) + 1, CInt(so(1)))
        ' No product: nothing is written.
        Bam(f, "btnThem")
        O(f, "cmbDonvi").EditValue = "DV15"
        Bam(f, "btnCap_nhat")
        Assert.NotEqual("", CType(O(f, "Error1"), ErrorProvider).GetError(O(f, "cmbsanpham")))
        Bam(f, "btnHuy")
        Dim dt As DataTable = CType(CType(O(f, "grdDetail"), GridControl).DataSource, DataTable)
        Dim dong As DataRow = dt.Select("sophieu = '" & so(0) & "'").Single()
        Assert.Equal("Công ty CS15", dong("TenDv"))
        Assert.Equal("Cài đặt 15", dong("dichvu"))
        Assert.Equal("Máy 15", dong("TenSp"))
        ' Nothing was saved under the next number, which the refused ticket would have taken.
        Assert.Empty(dt.Select("sophieu = '" & (CInt(so(1)) + 1) & "'"))
        ' Edit the first ticket from the list.
        CType(O(f, "GridView1"), GridView).FocusedRowHandle = dt.Rows.IndexOf(dong)
        ' The click handler loads the focused row into the editor, so btnSua then edits that
        ' ticket.
        GoiSuKien(f, "GridView1_Click")
        Bam(f, "btnSua")
        O(f, "RichMota").Text = "HT15 đã thay nguồn"
        Bam(f, "btnCap_nhat")
        dt = CType(CType(O(f, "grdDetail"), GridControl).DataSource, DataTable)
        Assert.Equal("HT15 đã thay nguồn", dt.Select("sophieu = '" & so(0) & "'").Single()("mota"))
        ' Delete the second.
        dong = dt.Select("sophieu = '" & so(1) & "'").Single()
        CType(O(f, "GridView1"), GridView).FocusedRowHandle = dt.Rows.IndexOf(dong)
        GoiSuKien(f, "GridView1_Click")
        Using h As New HopThoai(DialogResult.Yes)
            Bam(f, "btnXoa")
        End Using
        ' The row is deleted from the table itself, not only from the grid.
        Assert.Equal(0, Bang("SELECT * FROM Tb_phieuhotro WHERE sophieu = @p0", so(1)).Rows.Count)
        Bam(f, "btnexcel")
        Dim xem As Form = Application.OpenForms.Cast(Of Form)().Last()
        Assert.Equal("PrintPreviewForm", xem.GetType().Name)
        xem.Close()
        f.Close()
        main.Close()
    End Sub

    <Fact>
    Public Sub CareSlipsAreSavedListedReopenedAndPrinted()
        DuLieu()
        Chay("IF NOT EXISTS (SELECT * FROM CongViec WHERE MaCongViec = 'T15') INSERT INTO CongViec (MaCongViec, NguoiLap, NgayLap, TuNgay, Denngay, TieuDe, Huy, KetThuc) VALUES ('T15', 'admin', GETDATE(), GETDATE(), GETDATE(), N'Chăm sóc T15', 0, 0)")
        Dim main As New frmMain
        main.Show()
        Dim f As Form = MoMenu(main, "Chăm sóc khách hàng", "Phiếu chăm sóc khách hàng")
        Dim so As New List(Of String)
        Using h As New HopThoai
            For Each ketQua As String In {"Khách hài lòng 15", "Hẹn gặp lại 15"}
                ' The screen opens ready for a new slip, so btnThem is pressed only from the
                ' second slip on.
                If so.Count > 0 Then Bam(f, "btnThem")
                so.Add(O(f, "txtSoPhieu").Text)
                O(f, "cmbDonVi").EditValue = "DV15"
                O(f, "cmbKhachHang").EditValue = "KH15A"
                O(f, "cmbCongViec").EditValue = "T15"
                O(f, "ricNoiDung").Text = "Gọi điện 15"
                O(f, "ricKetQua").Text = ketQua
                ' Completion is 50 for the first slip and 100 for the second; the statistics row
                ' shows the second as the string "100".
                O(f, "txtHoanThanh").Text = If(so.Count = 1, "50", "100")
                Bam(f, "btnCap_nhat")
            Next
            ' Without a result the slip is refused.
            Bam(f, "btnThem")
            O(f, "ricKetQua").Text = ""
            O(f, "txtHoanThanh").Text = "20"
            Bam(f, "btnCap_nhat")
            Assert.NotEqual("", CType(O(f, "ErrPro"), ErrorProvider).GetError(O(f, "ricKetQua")))
            ' Only the two saves report a message, and both start with the success text. The
            ' refused slip adds none.
            Assert.Equal(2, h.ThongBao.Count)
            Assert.All(h.ThongBao, Sub(t) Assert.StartsWith("Cập nhật dữ liệu thành công.", t))
        End Using
        f.Close()
        Assert.NotEqual(so(0), so(1))

        Dim tk As Form = MoMenu(main, "Chăm sóc khách hàng", "Thống kê phiếu chăm sóc")
        Dim dt As DataTable = CType(CType(O(tk, "GridControl1"), GridControl).DataSource, DataTable)
        ' Single throws unless exactly one statistics row has the second slip's number.
        Dim dong As DataRow = dt.Select("MaPhieuChamSocKh = '" & so(1) & "'").Single()
        Assert.Equal("Chăm sóc T15", dong("TieuDe"))
        Assert.Equal("An 15", dong("TenKh"))
        Assert.Equal("Hẹn gặp lại 15", dong("KetQua"))
        Assert.Equal("100", dong("HoanThanh"))
        Assert.Equal("Khách hài lòng 15", dt.Select("MaPhieuChamSocKh = '" & so(0) & "'").Single()("KetQua"))
        ' Double-click opens the slip as saved.
        CType(O(tk, "GridView1"), GridView).FocusedRowHandle = dt.Rows.IndexOf(dong)
        Dim moLai As String = Nothing
        ' The assertion can only pass if the double-click keeps a message loop running until the
        ' slip closes. The timer ticks inside that wait, reads the result and number from each
        ' open slip, and closes it. Otherwise the timer is disposed before it ticks and moLai
        ' stays Nothing.
        Using dong2 As New Timer With {.Interval = 200}
            AddHandler dong2.Tick, Sub()
                                       For Each p As PhieuChamSocKh In Application.OpenForms.OfType(Of PhieuChamSocKh)().ToArray()
                                           moLai = O(p, "ricKetQua").Text & "|" & O(p, "txtSoPhieu").Text
                                           p.Close()
                                       Next
                                   End Sub
            dong2.Start()
            GoiSuKien(tk, "GridView1_DoubleClick")
        End Using
        Assert.Equal("Hẹn gặp lại 15|" & so(1), moLai)
        Bam(tk, "btnIn")
        ' Single fails if no report window is open, or more than one.
        Dim bc As frmShowReport = Application.OpenForms.OfType(Of frmShowReport)().Single()
        Assert.Equal(frmShowReport.TenBc.ChamsocKh, bc.strBC)
        Assert.NotNull(O(bc, "crvViewer").ReportSource)
        bc.Close()
        tk.Close()
        main.Close()
    End Sub

    <Fact>
    Public Sub PurchaseProposalsKeepTheirLinesAndGoodsAreMarkedReceived()
        DuLieu()
        Dim main As New frmMain
        main.Show()
        Dim ids As New List(Of Integer)
        ' Quantities 3 and 5 make two proposals; only the first one checks the refusal without a
        ' supplier.
        For Each sl As Integer In {3, 5}
            Dim f As DeXuatNhapHangUI = MoMenu(main, "Báo giá - Đề xuất - Lắp ráp", "Đề xuất nhập hàng")
            Dim view As GridView = O(f, "GridView1")
            ThemDong(view, "MaSanPham", "SP15A", "SoLuong", sl)
            ThemDong(view, "MaSanPham", "SP15B", "SoLuong", 1)
            If ids.Count = 0 Then
                ' No supplier: refused.
                Bam(f, "btnCap_nhat")
                Assert.NotEqual("", CType(O(f, "ErrPro"), ErrorProvider).GetError(O(f, "cmbNhaCungCap")))
            End If
            O(f, "cmbNhaCungCap").EditValue = "KH15B"
            ' The first proposal is saved as paid, and when reopened it must have btnNhanhang
            ' enabled.
            CType(O(f, "checkBoxThanhToan"), CheckBox).Checked = True
            Bam(f, "btnCap_nhat")
            ' A saved proposal has a non-zero Id, which is used below to reopen it and to query
            ' its lines.
            Assert.NotEqual(0, f.Id)
            ids.Add(f.Id)
            Dim dong As DataTable = CType(CType(O(f, "GridControl1"), GridControl).DataSource, DataTable)
            Assert.Equal({"SP15A", "SP15B"}, dong.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("MaSanPham"))).ToArray())
            Assert.Equal(CDbl(sl), CDbl(dong.Rows(0)("SoLuong")))
            f.Close()
        Next
        Assert.Equal(2, Bang("SELECT * FROM tblDeXuatNhapHangChiTiet WHERE IdDeXuatNhapHang = @p0", ids(1)).Rows.Count)
        ' The paid proposal, opened again, takes the goods received once.
        Dim moLai As New DeXuatNhapHangUI With {.Id = ids(0)}
        main.MoForm(moLai)
        Assert.True(CType(O(moLai, "btnNhanhang"), Control).Enabled)
        Using h As New HopThoai(DialogResult.Yes)
            Bam(moLai, "btnNhanhang")
        End Using
        Assert.True(CBool(Bang("SELECT IsDaNhanHang FROM tblDeXuatNhapHang WHERE Id = @p0", ids(0)).Rows(0)(0)))
        moLai.Close()
        main.Close()
    End Sub

    <Fact>
    Public Sub ACompletedAssemblyTakesItsComponentsOutOfStockAndPutsTheProductIn()
        DuLieu()
        ' ISNULL gives 0 when the product has no stock row in K15, so the before and after figures
        ' are always numbers.
        Dim ton As Func(Of String, Double) = Function(masp) CDbl(Bang("SELECT ISNULL(SUM(Toncuoi), 0) FROM Ton_Kho WHERE Makho = 'K15' AND Masp = @p0", masp).Rows(0)(0))
        Dim main As New frmMain
        main.Show()
        ' The structure is written only once per database, and later runs reuse it: SP15A is built
        ' from 2 x SP15B and 1 x SP15C.
        If Bang("SELECT * FROM tblSanPhamLapRap WHERE MaSanPham = 'SP15A'").Rows.Count = 0 Then
            Dim ch As Form = MoMenu(main, "Báo giá - Đề xuất - Lắp ráp", "Cấu hình lắp ráp")
            O(ch, "cmbSanPham").EditValue = "SP15A"
            Dim v As GridView = O(ch, "GridView1")
            ThemDong(v, "IdLinhKien", "SP15B", "SoLuong", 2)
            ThemDong(v, "IdLinhKien", "SP15C", "SoLuong", 1)
            Bam(ch, "btnCap_nhat")
            Dim bom As DataTable = CType(CType(O(ch, "GridControl1"), GridControl).DataSource, DataTable)
            Assert.Equal({"SP15B", "SP15C"}, bom.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("IdLinhKien"))).ToArray())
            Assert.Equal("12 tháng", bom.Rows(0)("BaoHanh"))
            ch.Close()
        End If
        Dim truoc() As Double = {ton("SP15A"), ton("SP15B"), ton("SP15C")}
        For lan As Integer = 1 To 2
            Dim f As PhieuLapRapUI = MoMenu(main, "Báo giá - Đề xuất - Lắp ráp", "Phiếu lắp ráp")
            If lan = 1 Then
                Using h As New HopThoai
                    Bam(f, "btnCap_nhat")
                    ' An empty save reports the missing components first, then the missing
                    ' product.
                    Assert.Equal({"Bạn chưa chọn linh kiện", "Bạn chưa chọn sản phẩm"}, h.ThongBao)
                End Using
                ' The component list's closing-stock column gives a component's stock.
                Dim lk As DataTable = O(f, "RepositoryItemSearchLookUpEdit1").DataSource
                ' The component list is compared with the sum over every warehouse, not with K15
                ' alone.
                Assert.Equal(CDbl(Bang("SELECT ISNULL(SUM(Toncuoi), 0) FROM Ton_Kho WHERE Masp = 'SP15B'").Rows(0)(0)), CDbl(lk.Select("MaSp = 'SP15B'")(0)(O(f, "colTonCuoi").FieldName)))
            End If
            O(f, "cmbSanPham").EditValue = "SP15A"
            Assert.Equal(3, CType(O(f, "GridView1"), GridView).RowCount)
            O(f, "cmbKhoSanPham").EditValue = "K15"
            O(f, "cmbKhoLinhKien").EditValue = "K15"
            ' Serials are generated before the slip is saved.
            Bam(f, "btnCreateSerial")
            Bam(f, "btnCap_nhat")
            Assert.NotEqual(0, f.Id)
            If lan = 1 Then
                ' The serial picker of a line is the voucher's serial screen, for this slip.
                Dim nhap As frm_nhapserial = Nothing
                Using dong As New Timer With {.Interval = 200}
                    AddHandler dong.Tick, Sub()
                                              For Each s As frm_nhapserial In Application.OpenForms.OfType(Of frm_nhapserial)().ToArray()
                                                  nhap = s
                                                  s.Close()
                                              Next
                                          End Sub
                    dong.Start()
                    CType(O(f, "GridView1"), GridView).FocusedRowHandle = 0
                    ' The handler is invoked with no event arguments. The timer keeps the serial
                    ' screen it opens for the checks below and closes it.
                    f.GetType().GetMethod("RepositoryItemButtonSerial_ButtonClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f, Nothing})
                End Using
                Assert.Equal("SP15B", nhap.Masp)
                ' The serial screen receives the slip's Id negated as its voucher id.
                Assert.Equal(-f.Id, nhap.IDPhieuxuat)
            End If
            Using h As New HopThoai(DialogResult.Yes)
                Bam(f, "btnHoanThanh")
            End Using
            Assert.True(CBool(Bang("SELECT IsHoanThanh FROM tblPhieuLapRap WHERE Id = @p0", f.Id).Rows(0)(0)))
            f.Close()
        Next
        ' Worked: two slips of one SP15A each give SP15A +2, SP15B -2 x 2 = -4, and SP15C -1 x 2 =
        ' -2.
        Assert.Equal({truoc(0) + 2, truoc(1) - 4, truoc(2) - 2}, {ton("SP15A"), ton("SP15B"), ton("SP15C")})
        ' A later voucher of a component recomputes its stock, which keeps the assemblies.
        Chay("EXEC sp_TinhTonKho_Sp 'K15', 'SP15B'")
        Assert.Equal(truoc(1) - 4, ton("SP15B"))
        main.Close()
    End Sub

    <Fact>
    Public Sub QuotationsComputeTheirTotalsAndAreSavedReopenedAndPrinted()
        DuLieu()
        Chay("IF NOT EXISTS (SELECT * FROM TB_THUEVAT WHERE MAVAT = 'V15') INSERT INTO TB_THUEVAT (MAVAT, TENVAT, PHANTRAM) VALUES ('V15', N'VAT 10% (15)', 10)")
        Chay("IF NOT EXISTS (SELECT * FROM Tien_Te WHERE Matiente = 'VND') INSERT INTO Tien_Te (Matiente, Tentiente) VALUES ('VND', N'Việt Nam đồng')")
        ' The UPDATE after the guarded insert sets the retail price to 20,000 even when the row
        ' already existed.
        Chay("IF NOT EXISTS (SELECT * FROM Ton_Kho WHERE Makho = 'K15' AND Masp = 'SP15C') INSERT INTO Ton_Kho (Makho, Masp, Toncuoi, Giabankhachle) VALUES ('K15', 'SP15C', 0, 20000)")
        Chay("UPDATE Ton_Kho SET Giabankhachle = 20000 WHERE Makho = 'K15' AND Masp = 'SP15C'")
        Dim main As New frmMain
        main.Show()
        Dim so As New List(Of Long)
        For Each sl As Integer In {3, 5}
            Dim f As FRM_BAOGIA_B = MoMenu(main, "Báo giá - Đề xuất - Lắp ráp", "Báo giá")
            O(f, "cmbDonvi").EditValue = "DV15"
            If so.Count = 0 Then
                ' No contact: refused.
                Bam(f, "btnCap_nhat")
                Assert.NotEqual("", CType(O(f, "ErrPro"), ErrorProvider).GetError(O(f, "cmbMakh")))
            End If
            O(f, "cmbMakh").EditValue = "KH15A"
            ' Picking the contact fills the delivery field with its phone number, 0911 from the
            ' seed.
            Assert.Equal("0911", O(f, "txtgiaohang").Text)
            ' No price is given for SP15C, so its 20,000 must come from the stock's retail price.
            ' SP15B is priced 10,000 by hand.
            ThemDong(O(f, "GridView1"), "MASP", "SP15C", "SOLUONG", sl)
            ThemDong(O(f, "GridView1"), "MASP", "SP15B", "SOLUONG", 1, "DONGIA", 10000)
            O(f, "cmbLoaithue").EditValue = "V15"
            O(f, "txtchiphivanchuyen").EditValue = "50000"
            Bam(f, "btnCap_nhat")
            so.Add(f.SoPhieu)
            f.Close()
        Next
        ' Quotation numbers also run consecutively.
        Assert.Equal(so(0) + 1, so(1))
        ' Opened again: 5 x 20,000 + 1 x 10,000, plus 10% VAT, plus 50,000 shipping.
        Dim moLai As New FRM_BAOGIA_B With {.SoPhieu = so(1)}
        main.MoForm(moLai)
        Assert.Equal(121000, CDbl(O(moLai, "txtTienhang").Text.Replace(",", "")))
        Assert.Equal(171000, CDbl(O(moLai, "txttongthanhtien").Text.Replace(",", "")))
        Dim dong As DataTable = CType(O(moLai, "DataSet_BAOGIA1"), DataSet).Tables(0)
        ' The line amounts include the VAT: 5 x 20,000 x 1.1 = 110,000 and 10,000 x 1.1 = 11,000,
        ' which sum to the 121,000 above.
        Assert.Equal({110000.0, 11000.0}, dong.Rows.Cast(Of DataRow).Select(Function(r) CDbl(r("THANHTIEN"))).ToArray())
        Bam(moLai, "btnINdonvi")
        Dim bc As frmShowReport = Application.OpenForms.OfType(Of frmShowReport)().Single()
        Assert.Equal(frmShowReport.TenBc.PhieuBaogia, bc.strBC)
        ' The report gets the quotation number as its first parameter and the contact's name as
        ' its second.
        Assert.Equal(so(1).ToString, bc.Paraval1)
        Assert.Equal("An 15", bc.Paraval2)
        bc.Close()
        moLai.Close()
        main.Close()
    End Sub
End Class
