' Builds a Crystal report from the rows returned by the stored procedure sp_TkHoaDonXuatNhap,
' filtered by a date range and optional choices taken from lookup combos and radio buttons.
' Thongke does all the work: it fills the procedure's parameters, counts documents and sums their
' amounts into the two total boxes, then binds the rows to CrystalReportViewer1. It runs once when
' the form loads and again on each Btnxem click. Load must fill the lookup combos before that
' first call, because Thongke reads their data-source rows for captions. The customer combo is
' filled only when the unit combo changes, so its list always matches the chosen unit.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Globalization
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class FRM_tonghophoadon
    Dim dvt As String
    Dim masp As String
    Private Sub Thongke()

        'su dung de fix loi ngay thang format dd/mm/yyyy => trang sang format us mm/dd/yyyy 
        Dim ci As New CultureInfo("en-US")
        ' The culture is set for the application thread and stays in force after this method
        ' returns, so later formatting anywhere in the program also follows en-US rules, such as
        ' the comma group separator in the totals below.
        Application.CurrentCulture = ci
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        'fix loi ngay thang fomat kieu us 

        Dim Tong_tien As Double = 0
        Dim DMPHONG, DON_VI, NGUOI_DAI_DIEN As String
        DMPHONG = ""
        DON_VI = ""
        NGUOI_DAI_DIEN = ""

        'doan nay dung de load ra report bang ke hoa don ban hang 

        'dung thu tuc chua tong tien 

        Dim rpt As New ReportDocument
        ' The file name is appended directly to GetReportPath(), so that path must already end
        ' with a directory separator.
        rpt.Load(GetReportPath() & "rptBangKeHoaDonBanHang.rpt")
        'nap report 

        'tao dieu kien loc theo Ngay
        Dim TuNgay As New ParameterDiscreteValue()
        TuNgay.Value = Convert.ToDateTime(dtpTu_ngay.DateTime)
        Dim DenNgay As New ParameterDiscreteValue()
        DenNgay.Value = Convert.ToDateTime(dtpDen_ngay.DateTime)
        Dim cm As New SqlCommand
        Dim dt As New DataTable
        Dim da As SqlDataAdapter

        Dim parMadv As SqlParameter
        Dim parMakh As SqlParameter
        Dim parFrom_Date As SqlParameter
        Dim parTo_Date As SqlParameter
        Dim parMaxn As SqlParameter
        Dim ParMakho As SqlParameter
        Dim ParMaphong As SqlParameter
        Dim ParNguoinhap As SqlParameter
        Dim ParMacap As SqlParameter
        Dim ParNvbh As SqlParameter
        Dim ParHuy As SqlParameter
        Dim ParLoaiXuatNhap As SqlParameter

        ' The command reuses the shared connection cnnKetoan; SqlDataAdapter.Fill opens it when it
        ' is closed and closes it again afterwards, and leaves an already open connection open.
        cm.Connection = cnnKetoan
        cm.CommandText = "sp_TkHoaDonXuatNhap"
        cm.CommandType = CommandType.StoredProcedure

        'tu ngay 
        parFrom_Date = New SqlParameter
        parFrom_Date.ParameterName = "@TuNgay"
        parFrom_Date.DbType = DbType.DateTime
        parFrom_Date.Direction = ParameterDirection.Input
        ' The full DateTime from each picker is sent, time part included; Load sets both pickers
        ' to Today, which is midnight.
        parFrom_Date.Value = dtpTu_ngay.DateTime
        cm.Parameters.Add(parFrom_Date)
        'den ngay 
        parTo_Date = New SqlParameter
        parTo_Date.ParameterName = "@DenNgay"
        parTo_Date.DbType = DbType.DateTime
        parTo_Date.Direction = ParameterDirection.Input
        parTo_Date.Value = dtpDen_ngay.DateTime
        cm.Parameters.Add(parTo_Date)

        'cap khach hang 
        ParMacap = New SqlParameter
        ParMacap.ParameterName = "@Macap"
        ParMacap.DbType = DbType.Int32
        ParMacap.Direction = ParameterDirection.Input
        ' IIf evaluates both branches and returns Object. An unselected level sends 0 rather than
        ' DBNull, and each unselected text filter below sends an empty string, so every parameter
        ' except @Huy always carries a value.
        ParMacap.Value = IIf(cmbCapKhachHang.EditValue Is Nothing, 0, cmbCapKhachHang.EditValue)
        cm.Parameters.Add(ParMacap)

        'DON_VI 
        parMadv = New SqlParameter
        parMadv.ParameterName = "@Madv"
        parMadv.DbType = DbType.String
        parMadv.Direction = ParameterDirection.Input
        parMadv.Value = IIf(cmbDon_vi.EditValue Is Nothing, "", cmbDon_vi.EditValue)
        cm.Parameters.Add(parMadv)

        'khach hang 
        parMakh = New SqlParameter
        parMakh.ParameterName = "@Makh"
        parMakh.DbType = DbType.String
        parMakh.Direction = ParameterDirection.Input
        parMakh.Value = IIf(cmbKhach_hang.EditValue Is Nothing, "", cmbKhach_hang.EditValue)
        cm.Parameters.Add(parMakh)

        'Nguoi bhhang 
        ParNvbh = New SqlParameter
        ParNvbh.ParameterName = "@Nvbh"
        ParNvbh.DbType = DbType.String
        ParNvbh.Direction = ParameterDirection.Input
        ParNvbh.Value = IIf(cmbNvbh.EditValue Is Nothing, "", cmbNvbh.EditValue)
        cm.Parameters.Add(ParNvbh)
        'Nguoi nhap 
        ParNguoinhap = New SqlParameter
        ParNguoinhap.ParameterName = "@Nguoinhap"
        ParNguoinhap.DbType = DbType.String
        ParNguoinhap.Direction = ParameterDirection.Input
        ParNguoinhap.Value = IIf(cmbnvlapphieu.EditValue Is Nothing, "", cmbnvlapphieu.EditValue)
        cm.Parameters.Add(ParNguoinhap)

        ' Maxn
        parMaxn = New SqlParameter
        parMaxn.ParameterName = "@Maxn"
        parMaxn.DbType = DbType.String
        parMaxn.Direction = ParameterDirection.Input
        parMaxn.Value = IIf(cmb_LoaiXN.EditValue Is Nothing, "", cmb_LoaiXN.EditValue)
        cm.Parameters.Add(parMaxn)
        'Maphong
        ParMaphong = New SqlParameter
        ParMaphong.ParameterName = "@Maphong"
        ParMaphong.DbType = DbType.String
        ParMaphong.Direction = ParameterDirection.Input
        ParMaphong.Value = IIf(cmbPhong.EditValue Is Nothing, "", cmbPhong.EditValue)
        cm.Parameters.Add(ParMaphong)
        'kho xuat 

        ParMakho = New SqlParameter
        ParMakho.ParameterName = "@Makho"
        ParMakho.DbType = DbType.String
        ParMakho.Direction = ParameterDirection.Input
        ParMakho.Value = IIf(cmbKho_hang.EditValue Is Nothing, "", cmbKho_hang.EditValue)
        cm.Parameters.Add(ParMakho)

        'Trang thai huy phieu 
        ParHuy = New SqlParameter
        ParHuy.ParameterName = "@Huy"
        ParHuy.DbType = DbType.Boolean
        ParHuy.Direction = ParameterDirection.Input

        ' Only one of the three radios is expected to be checked: rdoAll sends DBNull, rdoHuy
        ' sends 1 and rdoKhongHuy sends 0. If none is checked, Value stays unset.
        If rdoAll.Checked = True Then
            ParHuy.Value = DBNull.Value
        End If
        If rdoHuy.Checked = True Then
            ParHuy.Value = 1
        End If

        If rdoKhongHuy.Checked = True Then
            ParHuy.Value = 0
        End If
        cm.Parameters.Add(ParHuy)
        'Loai xuat nhap 


        ParLoaiXuatNhap = New SqlParameter
        ParLoaiXuatNhap.ParameterName = "@LoaiXuatNhap"
        ParLoaiXuatNhap.DbType = DbType.Boolean
        ParLoaiXuatNhap.Direction = ParameterDirection.Input
        ' Any state other than rdoNhap being checked, including no choice at all, sends 0.
        If rdoNhap.Checked = True Then
            ParLoaiXuatNhap.Value = 1
        Else
            ParLoaiXuatNhap.Value = 0
        End If
        cm.Parameters.Add(ParLoaiXuatNhap)

        da = New SqlDataAdapter(cm)
        da.Fill(dt)
        ' A document is counted once for each run of consecutive rows sharing an IDPhieuXn, and
        ' only the first row of that run adds its Quydoi, so the count depends on the procedure
        ' returning each document's rows together. Example: IDs 5, 5, 7 with Quydoi 100, 100, 50
        ' give Dem = 2 and Tong_tien = 150, while IDs 5, 7, 5 would give Dem = 3.
        If dt.Rows.Count > 0 Then
            Dim Dem, IDPhieu As Integer
            Dem = 0
            IDPhieu = 0
            For Each r As DataRow In dt.Rows
                If IDPhieu <> Integer.Parse(r("IDPhieuXn")) Then
                    Dem = Dem + 1
                    Tong_tien += r.Item("Quydoi")
                    IDPhieu = Integer.Parse(r("IDPhieuXn"))
                End If

            Next
            ' "###,###" rounds to whole units and groups thousands, so 1234567.6 becomes
            ' "1,234,568". A value of 0 formats as an empty string, while the no-row branch writes
            ' "0" literally.
            txtTongSoPhieu.Text = Format(Dem, "###,###")
            txtTongTien.Text = Format(Tong_tien, "###,###")
        Else
            txtTongSoPhieu.Text = "0"
            txtTongTien.Text = "0"
        End If

        ' The report receives the raw per-row table, and the de-duplicated total reaches it
        ' separately through the TongTien parameter.
        rpt.SetDataSource(dt)

        ' These parameter names must match the ones defined in the loaded .rpt file.
        rpt.SetParameterValue("Tungay", dtpTu_ngay.DateTime)
        rpt.SetParameterValue("Denngay", dtpDen_ngay.DateTime)

        'xuly title report.
        If rdoNhap.Checked = True Then
            rpt.SetParameterValue("Title", "BẢNG THỐNG KÊ HÓA ĐƠN NHẬP HÀNG")
        Else
            rpt.SetParameterValue("Title", "BẢNG THỐNG KÊ HÓA ĐƠN XUẤT HÀNG")
        End If
        ' Captions are read from each combo's own data-source row, so the combos must already be
        ' loaded. Any filter left unselected keeps the empty string assigned at the top of the
        ' method.
        If cmbCapKhachHang.EditValue IsNot Nothing Then
            DMPHONG = cmbCapKhachHang.Properties.GetDataSourceRowByKeyValue(cmbCapKhachHang.EditValue)("Tencap")
        End If
        If cmbDon_vi.EditValue IsNot Nothing Then
            DON_VI = cmbDon_vi.Properties.GetDataSourceRowByKeyValue(cmbDon_vi.EditValue)("Tendv")
        End If
        If cmbKhach_hang.EditValue IsNot Nothing Then
            NGUOI_DAI_DIEN = cmbKhach_hang.Properties.GetDisplayText(cmbKhach_hang.EditValue)
        End If

        rpt.SetParameterValue("CapKhachHang", DMPHONG)

        rpt.SetParameterValue("DonVi", DON_VI)
        rpt.SetParameterValue("NguoiDaiDien", NGUOI_DAI_DIEN)
        rpt.SetParameterValue("TongTien", Tong_tien)
        ' The logon applies the global connection settings to the report's tables, even though the
        ' report's data comes from the bound DataTable.
        rpt.SetDatabaseLogon(P_Username, P_Password, P_Server, P_Database)
        ' The new report is assigned before the old one is closed, so the viewer never points at a
        ' disposed document. The identity check stops a reused document from being disposed.
        Dim oldRpt As ReportDocument = TryCast(CrystalReportViewer1.ReportSource, ReportDocument)
        CrystalReportViewer1.ReportSource = rpt
        If oldRpt IsNot Nothing AndAlso oldRpt IsNot rpt Then
            oldRpt.Close()
            oldRpt.Dispose()
        End If
        CrystalReportViewer1.Refresh()
    End Sub

    ''' <summary>
    ''' Both dates start at today, so the first report covers only today's documents. cmbKhach_hang
    ''' is not loaded here; it gets its rows only through the unit combo's change handler.
    ''' </summary>
    Private Sub FRM_VACXIN_TKTOMKHO_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtpTu_ngay.DateTime = DateTime.Today
        dtpDen_ngay.DateTime = DateTime.Today
        Load_ComboBox("SELECT Madv,tenvt,Tendv From Don_vi order by tenvt,Tendv", cmbDon_vi, cnnKetoan, False)
        Load_ComboBox("SELECT Username,HoTen From Nguoi_su_dung order by HoTen", cmbNvbh, cnnKetoan, False)
        Load_ComboBox("SELECT Username,Hoten From Nguoi_su_dung order by Hoten", cmbnvlapphieu, cnnKetoan, False)
        Load_ComboBox("SELECT MaKho,TenKho From Kho_hang order by TenKho", cmbKho_hang, cnnKetoan, False)
        Load_ComboBox("SELECT MaXn,Tenloai From DM_Xuat_nhap where maxn not in('XNB','NNB') order by Tenloai", cmb_LoaiXN, cnnKetoan, False)
        Load_ComboBox("SELECT Maphong,TenPhong From Phong_ban order by TenPhong", cmbPhong, cnnKetoan, False)
        Load_ComboBox("SELECT Macap,Tencap From Tb_cap_khachhang ", cmbCapKhachHang, cnnKetoan, False)
        Thongke()
    End Sub

    Private Sub Btnthoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnthoat.Click
        Me.Close()
    End Sub

    Private Sub Btnxem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnxem.Click
        Thongke()
    End Sub

    Private Sub cmbDon_vi_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDon_vi.EditValueChanged
        ' Appending "" turns a Nothing value into an empty string, and doubling single quotes
        ' keeps a code containing ' inside the N'...' literal. With no unit chosen, the query
        ' looks for customers whose Madv is empty.
        cmbKhach_hang.Properties.DataSource = Load_DataTable("SELECT Makh,TenKh From Khach_hang where Madv =N'" & Replace(cmbDon_vi.EditValue & "", "'", "''") & "'", cnnKetoan)
    End Sub
End Class
