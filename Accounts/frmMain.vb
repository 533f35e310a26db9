''' <summary>
''' The main window: one menu item per screen, grouped by job. Each item creates its screen with its
''' parameterless New, sets what the job needs, and shows it; the screens apply the rights of the
''' user's group themselves (Ctrl_QuyenForm by form Name).
''' </summary>
Public Class frmMain
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The title shows the username that DangNhap stored in clsLoginObj.
        Me.Text = "Accounts - " & clsLoginObj.strUsername
        ' m is reused for each group. Nhom appends a top-level item on every call, so the menu
        ' order follows the order of the code below.
        Dim m As ToolStripMenuItem
        m = Nhom("Chứng từ")
        ' Each item gets a factory rather than a form, so every click builds a fresh instance, and
        ' clicking an item twice opens two windows.
        Them(m, "Phiếu nhập kho", Function() PhieuXN("frmPhieuN", "Phiếu nhập kho", True))
        Them(m, "Phiếu xuất kho", Function() PhieuXN("frmPhieuX", "Phiếu xuất kho", False))
        Them(m, "Phiếu xuất bán lẻ", Function() PhieuXN("frmPhieuXBL", "Phiếu xuất kho bán lẻ", False))
        Them(m, "Phiếu chuyển kho", Function() PhieuXN("frmPhieuXNB", "Phiếu xuất kho nội bộ", False))
        ' The object initializer sets these values before MoForm calls Show, so they are already
        ' in place when the form's Load runs.
        Them(m, "Phiếu thu chi", Function() New frmPhieuTC With {.IDPhieuTC = 0, .blnLoaiphieu = True})
        Them(m, "Lịch sử phiếu", Function() New FRM_THONGKELSPHIEU)
        m = Nhom("Danh mục")
        Them(m, "Nghiệp vụ xuất nhập", Function() New frmXuatNhap)
        Them(m, "Loại thu chi", Function() New frm_loaiTC)
        Them(m, "Lĩnh vực hoạt động", Function() New Frm_Linhvuc)
        Them(m, "Dịch vụ", Function() New frm_Dichvu)
        Them(m, "Mức độ ưu tiên", Function() New frm_Mucuutien)
        Them(m, "Trạng thái", Function() New frm_trangthai)
        Them(m, "Đơn vị giao dịch", Function() New frmThemDonVi)
        Them(m, "Khách hàng", Function() New frmKhach_hang)
        Them(m, "Sản phẩm", Function() New frmSanpham)
        Them(m, "Nhóm sản phẩm", Function() New frmNhomSP)
        Them(m, "Kho hàng", Function() New frmThemKhoHang)
        Them(m, "Phòng ban", Function() New frmPhongBan)
        Them(m, "Nghiệp vụ thu chi", Function() New frmThuChi)
        Them(m, "Sao lưu dữ liệu", Function() New frmBackupCSDL)
        m = Nhom("Số dư đầu kỳ")
        Them(m, "Công nợ ban đầu", Function() New frmCongNoBanDau)
        Them(m, "Tồn kho đầu kỳ", Function() New frmTonkho_dauky_B)
        Them(m, "Giá bán sản phẩm", Function() New frmTonkhodauky_banle)
        Them(m, "Lấy giá mới vào kho", Function() New FRM_TKTONKHO_GIAMOI)
        m = Nhom("Báo cáo kho")
        Them(m, "Quản lý tổng hợp hàng ngày", Function() New FRM_QLDTHANGNGAY)
        Them(m, "Nhập hàng theo đơn vị", Function() New FRM_TK_NHAPHANG_DONVI)
        Them(m, "Xuất hàng theo đơn vị", Function() New FRM_TK_XUATHANG_DONVI)
        Them(m, "Thống kê chiết khấu", Function() New FRM_TK_CHIETKHAU)
        Them(m, "Bảng kê hóa đơn", Function() New FRM_tonghophoadon)
        Them(m, "Thống kê tồn kho", Function() New FRM_TKTONKHO_2)
        Them(m, "Tồn kho - giá trung bình / giá mới", Function() New FRM_TKTONKHO_XN)
        Them(m, "Tồn kho bán hàng", Function() New frm_TKTONKHOBANHANG)
        Them(m, "Xuất nhập hàng ngày", Function() New FRM_QLNHAPXUATHANGNGAY)
        m = Nhom("Công nợ")
        Them(m, "Công nợ dịch vụ", Function() New frmCongnoBaoHanh)
        Them(m, "Thống kê công nợ", Function() New frmCongno)
        Them(m, "Nợ quá hạn và lãi", Function() New frmCongno_XN)
        m = Nhom("Phân tích bán hàng")
        Them(m, "Doanh thu nhân viên", Function() New frmdoanhthu_nhanvien)
        Them(m, "Biểu đồ thống kê", Function() New ThongKeBieuDo)
        Them(m, "Tỷ trọng doanh thu", Function() New frmThongKeDoanhThu)
        m = Nhom("Chăm sóc khách hàng")
        Them(m, "Sinh nhật khách hàng", Function() New Frm_TKngaysinh)
        Them(m, "Hỗ trợ khách hàng", Function() New Frm_hotrokh)
        Them(m, "Danh mục công việc", Function() New DanhMucCongViec)
        ' Set through the initializer, like the other preset screens, before the form is shown.
        Them(m, "Phiếu chăm sóc khách hàng", Function() New PhieuChamSocKh With {._PhieuMoi = True})
        Them(m, "Thống kê phiếu chăm sóc", Function() New ThongKePhieuChamSocKh)
        m = Nhom("Báo giá - Đề xuất - Lắp ráp")
        Them(m, "Báo giá", Function() New FRM_BAOGIA_B)
        ' These Id and flag values reach each of the three screens before it is shown.
        Them(m, "Đề xuất nhập hàng", Function() New DeXuatNhapHangUI With {.Id = 0, .flag = True})
        Them(m, "Cấu hình lắp ráp", Function() New CauHinhLapRap With {.Id = 0, .flag = True})
        Them(m, "Phiếu lắp ráp", Function() New PhieuLapRapUI With {.Id = 0, .flag = True})
        m = Nhom("Mã vạch")
        Them(m, "In mã vạch", Function() New frmBarcode)
        Them(m, "In mã vạch (khổ tem tự chọn)", Function() New FRM_MAVACH_plus224)
        m = Nhom("Bảo hành")
        Them(m, "Thông tin bảo hành", Function() New frm_BHthongtinsanpham)
        Them(m, "Phiếu nhận bảo hành khách hàng", Function() New Braterel.Baohanh.baohanh1List)
        Them(m, "Phiếu gửi bảo hành nhà cung cấp", Function() New Braterel.Baohanh.baohanh2List)
        Them(m, "Phiếu nhận bảo hành nhà cung cấp", Function() New Braterel.Baohanh.baohanh3List)
        Them(m, "Phiếu trả bảo hành khách hàng", Function() New Braterel.Baohanh.baohanh4List)
        Them(m, "Danh mục công việc sửa chữa", Function() New Braterel.Baohanh.CatalogJobList)
        m = Nhom("Tài sản cố định")
        Them(m, "Cập nhật tài sản cố định", Function() New frmCapNhatTSCD)
        Them(m, "Vốn cố định doanh nghiệp", Function() New frmVonCDDN)
        Them(m, "Hoạch toán vốn doanh nghiệp", Function() New frmHTVonDN)
        m = Nhom("Hệ thống")
        Them(m, "Thông tin công ty", Function() New frmTen_menu_Baocao)
        ' Goes through TaoOption instead of New frmOption so that every settings window gets the
        ' restart handler.
        Them(m, "Cài đặt", Function() TaoOption())
    End Sub

    ''' <summary>
    ''' A new stock voucher of one of the four jobs of frmPhieuXN: the form Name chooses the job (and its
    ''' rights), blnType True makes the save insert; loaixuatnhap and noibo keep the next new voucher
    ''' (button Thêm) a retail sale or a transfer.
    ''' </summary>
    Private Function PhieuXN(ByVal ten As String, ByVal tieuDe As String, ByVal nhap As Boolean) As Form
        ' A single frmPhieuXN class serves all four voucher menu items; only the values set here
        ' tell them apart.
        Dim f As New frmPhieuXN
        f.Name = ten
        f.Text = tieuDe
        ' Only the receipt item passes nhap True.
        f.blnLoaiphieu = nhap
        f.IDPhieuxuat = 0
        f.blnType = True
        ' Worked cases: "frmPhieuXBL" gives loaixuatnhap True and noibo False; "frmPhieuXNB" gives
        ' both True; "frmPhieuN" and "frmPhieuX" give both False.
        f.loaixuatnhap = (ten = "frmPhieuXBL" Or ten = "frmPhieuXNB")
        f.noibo = (ten = "frmPhieuXNB")
        Return f
    End Function

    ''' <summary>
    ''' Adds a top-level menu group and returns it so that Them can fill its drop-down.
    ''' </summary>
    Private Function Nhom(ByVal text As String) As ToolStripMenuItem
        Dim item As New ToolStripMenuItem(text)
        MenuStrip1.Items.Add(item)
        Return item
    End Function

    Private Sub Them(ByVal nhom As ToolStripMenuItem, ByVal text As String, ByVal tao As Func(Of Form))
        ' The lambda captures tao and calls it only at click time, then hands the new form to
        ' MoForm.
        nhom.DropDownItems.Add(text, Nothing, Sub() MoForm(tao()))
    End Sub

    ''' <summary>
    ''' The settings screen; when its changes need it (_CloseApp), the program starts again.
    ''' </summary>
    Private Function TaoOption() As Form
        Dim f As New frmOption
        ' The handler closes over f, so it reads _CloseApp from this settings window once it has
        ' closed.
        AddHandler f.FormClosed, Sub()
                                     If f._CloseApp Then
                                         ' The first command-line argument is the program's own
                                         ' path; a new process of it is started before this one
                                         ' exits.
                                         Process.Start(Environment.GetCommandLineArgs()(0))
                                         ' Application.Exit closes the open forms, which raises
                                         ' frmMain's FormClosed, so the logout is still logged
                                         ' before the restart completes.
                                         Application.Exit()
                                     End If
                                 End Sub
        Return f
    End Function

    Public Sub MoForm(ByVal f As Form)
        ' Owned forms stay above the main window, minimize with it, and close when it closes.
        Me.AddOwnedForm(f)
        f.Show()
    End Sub

    Private Sub frmMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Logs the logout for the session that DangNhap opened, using the ID kept in
        ' frmDangNhap.IDLogin.
        frmDangNhap.DangXuat()
    End Sub
End Class
