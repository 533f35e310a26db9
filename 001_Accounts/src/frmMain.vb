''' <summary>
''' The main window: one menu item per screen, grouped by job. Each item creates its screen with its
''' parameterless New, sets what the job needs, and shows it; the screens apply the rights of the
''' user's group themselves (Ctrl_QuyenForm by form Name).
''' </summary>
Public Class frmMain
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Accounts - " & clsLoginObj.strUsername
        Dim m As ToolStripMenuItem
        m = Nhom("Danh mục")
        Them(m, "Nghiệp vụ xuất nhập", Function() New frmXuatNhap)
        Them(m, "Loại thu chi", Function() New frm_loaiTC)
        Them(m, "Lĩnh vực hoạt động", Function() New Frm_Linhvuc)
        Them(m, "Dịch vụ", Function() New frm_Dichvu)
        Them(m, "Mức độ ưu tiên", Function() New frm_Mucuutien)
        Them(m, "Trạng thái", Function() New frm_trangthai)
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
        m = Nhom("Công nợ")
        Them(m, "Công nợ dịch vụ", Function() New frmCongnoBaoHanh)
        m = Nhom("Phân tích bán hàng")
        Them(m, "Doanh thu nhân viên", Function() New frmdoanhthu_nhanvien)
        Them(m, "Biểu đồ thống kê", Function() New ThongKeBieuDo)
        m = Nhom("Chăm sóc khách hàng")
        Them(m, "Sinh nhật khách hàng", Function() New Frm_TKngaysinh)
        Them(m, "Hỗ trợ khách hàng", Function() New Frm_hotrokh)
        Them(m, "Danh mục công việc", Function() New DanhMucCongViec)
        m = Nhom("Mã vạch")
        Them(m, "In mã vạch", Function() New frmBarcode)
        m = Nhom("Bảo hành")
        Them(m, "Thông tin bảo hành", Function() New frm_BHthongtinsanpham)
        m = Nhom("Tài sản cố định")
        Them(m, "Cập nhật tài sản cố định", Function() New frmCapNhatTSCD)
        Them(m, "Vốn cố định doanh nghiệp", Function() New frmVonCDDN)
        m = Nhom("Hệ thống")
        Them(m, "Thông tin công ty", Function() New frmTen_menu_Baocao)
        Them(m, "Cài đặt", Function() TaoOption())
    End Sub

    Private Function Nhom(ByVal text As String) As ToolStripMenuItem
        Dim item As New ToolStripMenuItem(text)
        MenuStrip1.Items.Add(item)
        Return item
    End Function

    Private Sub Them(ByVal nhom As ToolStripMenuItem, ByVal text As String, ByVal tao As Func(Of Form))
        nhom.DropDownItems.Add(text, Nothing, Sub() MoForm(tao()))
    End Sub

    ''' <summary>
    ''' The settings screen; when its changes need it (_CloseApp), the program starts again.
    ''' </summary>
    Private Function TaoOption() As Form
        Dim f As New frmOption
        AddHandler f.FormClosed, Sub()
                                     If f._CloseApp Then
                                         Process.Start(Environment.GetCommandLineArgs()(0))
                                         Application.Exit()
                                     End If
                                 End Sub
        Return f
    End Function

    Public Sub MoForm(ByVal f As Form)
        Me.AddOwnedForm(f)
        f.Show()
    End Sub

    Private Sub frmMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        frmDangNhap.DangXuat()
    End Sub
End Class
