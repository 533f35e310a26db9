Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Partial Public Class TaoCSDL
    ''' <summary>
    ''' Creates Ketoan1 on a server that lacks it: the database, the procedures, the tables, then
    ''' Database\Ketoan1.sql of the program's folder (what the program uses and TaoCSDL does not
    ''' create), then the triggers. Errors show in message boxes as in every function here.
    ''' The procedures come before the tables: SQL Server checks a procedure's INSERTs against
    ''' tables that already exist, and several positional INSERTs below do not match their tables
    ''' (ID without IDENTITY, columns the script adds), so they are created while no table exists
    ''' and are resolved when they run. The triggers come last because the script rebuilds Gia_moi.
    ''' Pro_DMQuy and Pro_DMdoi_ung send an empty text and create nothing, so they are not called.
    ''' </summary>
    Public Sub TaoMoi(ByVal server As String)
        ServerNameVar = server
        Tao_Database()
        Pro_ThemPXN()
        UpdateGiaMoiIntonkho()
        Tonquycuoiky()
        Tonkhocuoiky()
        TinhLaiVonhangton()
        TinhLaiVonDuNo()
        TinhLaiVonBangtien()
        TinhlaicongnoTC1()
        TinhlaicongnoNX()
        Tinh_lai_lai()
        Tinh_Gia_Thanh()
        ProCongno()
        pro_ton_quy()
        Pro_ton_kho_dau_ky()
        Pro_ton_kho()
        Pro_TinhTonquy()
        Pro_TinhTonkho3()
        Pro_TinhTonkho2()
        Pro_TinhTonkho1()
        Pro_TinhTonkho()
        Pro_TinhCongNo5()
        Pro_TinhCongNo4()
        Pro_ThueVaT()
        Pro_ThongKeLogin()
        Pro_Themtiente()
        Pro_ThemPhieuTC()
        Pro_ThemKhohang()
        Pro_taisancodinh_VDN()
        Pro_TaiKhoan()
        Pro_Tai_san_so_dinh()
        Pro_sanpham()
        Pro_Phongban()
        Pro_Nobandau()
        Pro_NhomSP()
        Pro_NhomQuyen()
        Pro_NhomNSD()
        Pro_NguoiSD()
        Pro_Khachhang()
        Pro_DonVi()
        Pro_DMXuatNhap()
        Pro_DMThuChi()
        tb_rpt_TheKho()
        tb_rpt_TaisanCDDN()
        tb_rpt_HoachToanVDN()
        tb_rpt_doanhso()
        tb_rpt_congno_Sodu()
        tb_rpt_CongNo5()
        tb_rpt_CongNo4()
        tb_rpt_CongNo2()
        tb_rpt_CongNo1()
        tb_rpt_CongNo()
        tb_Quoc_gia()
        tb_Phong_Ban()
        tb_Phieu_xuat_nhap()
        tb_Phieu_Thu_Chi()
        tb_Phan_Quyen()
        tb_No_Ban_Dau()
        tb_Nhom_Sp()
        tb_Nhom_Quyen()
        tb_Nhom_NSD()
        tb_Nguoi_Su_Dung()
        tb_kho_Hang()
        tb_Khach_Hang()
        tb_Ket_chuyen()
        tb_Hach_toan_von_DN()
        tb_Gia_moi()
        tb_Don_Vi()
        tb_DMQuy()
        tb_DM_Xuat_Nhap()
        tb_DM_Thu_Chi()
        tb_Dinh_ky_khau_hao()
        tb_TCQuy()
        tb_ChitietKH()
        tb_Chi_tietTSCD()
        tb_Chi_tiet_PXN()
        tb_Bangtam_Congno1()
        tb_Bangtam_Congno()
        tb_Ton_quyBackup()
        tb_Ton_quy()
        tb_Ton_KhoBackUp()
        tb_Ton_Kho()
        tb_Tien_Te()
        tb_Thue_VAT()
        tb_Thong_Ke_Login()
        tb_Ten_Menu_Baocao()
        tb_Tai_San_Co_dinh()
        tb_Tai_Khoan()
        tb_San_Pham()
        tb_rpt_TonKho()
        tb_rpt_TKtruycap()
        tb_rpt_TKTon_Quy()
        tb_rpt_TK_Congno_DV()
        tb_rpt_ThongkeXN()
        tb_rpt_ThongkeTC()
        tb_rpt_ThongKeLai()
        Tao_Script()
        Trigger_Tinhgia1()
        Trigger_VonTonQuy()
        Trigger_VonTonKho()
        Trigger_CongNo()
        Trigger_CongNo1()
    End Sub
    ''' <summary>
    ''' Runs Database\Ketoan1.sql batch by batch; a line holding only GO ends a batch. A batch that
    ''' fails shows its message and the next one still runs.
    ''' </summary>
    Private Sub Tao_Script()
        Dim Conn As New SqlConnection
        Dim MyCm As New SqlCommand
        Dim sSQL As String = IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Database", "Ketoan1.sql"))
        Conn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        Conn.Open()
        MyCm.Connection = Conn
        For Each batch As String In Regex.Split(sSQL, "^[ \t]*GO[ \t]*\r?$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
            If batch.Trim() = "" Then Continue For
            MyCm.CommandText = batch
            Try
                MyCm.ExecuteNonQuery()
            Catch ex As Exception
                MsgBox(ex.Message.ToString)
            End Try
        Next
        MyCm.Dispose()
        Conn.Close()
    End Sub
End Class
