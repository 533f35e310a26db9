' A statistics form that runs one of four stored procedures, chosen by the checked grouping radio
' button, and shows the top rows as a bar or pie chart and in a grid. Load sets defaults, fills
' the lookup combos, then runs the first report, and the Xem button reruns it. Each query method
' clears the shared _dtSource, refills it and replaces _dvSource with its filtered default view.
' XemThongKe then binds the chart and grid to that view, so a query must run before binding. The
' radio handlers call ChangeTab to switch the tab page, show or hide the date range and enable the
' matching filter combo.
Imports DevExpress.XtraEditors.Repository
Imports System.Data.SqlClient
Imports DevExpress.XtraCharts
Public Class ThongKeBieuDo
    ''' <summary>
    ''' Reused by all four query methods: its rows are cleared before each Fill, so it holds only
    ''' the latest result.
    ''' </summary>
    Dim _dtSource As New DataTable
    ''' <summary>
    ''' Replaced with _dtSource.DefaultView after every query, and both the chart series and the
    ''' grid bind to it.
    ''' </summary>
    Dim _dvSource As New DataView
    Private Sub ThongKeBieuDo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FirtsLoad()
        XemThongKe()
    End Sub
    ''' <summary>
    ''' Checking the default radios here raises their CheckedChanged handlers, so ChangeTab has set
    ''' up the first tab before XemThongKe runs.
    ''' </summary>
    Function FirtsLoad() As Integer
        rdoSanPham.Checked = True
        rdoDoanhSo.Checked = True
        rdoBieuDoCot.Checked = True
        ' With headers hidden, the tab page changes only through ChangeTab.
        XtraTabControl1.ShowTabHeader = DevExpress.Utils.DefaultBoolean.False
        ' The default range covers the last twelve months; run on 15 March, it starts on 15 March
        ' of the year before.
        dtTuNgay.DateTime = DateAdd(DateInterval.Month, -12, DateTime.Now)
        dtDenNgay.DateTime = DateTime.Now
        cmbNam.Text = Year(DateTime.Now)
        cmbThang.Text = Month(DateTime.Now)
        ' The first count option supplies the Stt limit used in each query's RowFilter.
        cmbSluongKqua.SelectedIndex = 0
        Load_ComboBox("SELECT MaKho,TenKho From Kho_hang order by Tenkho", cmbKhoHang, CnnKetoan, False)
        Load_ComboBox("Select Manhom,Tennhom from nhom_sp order by tennhom ", cmbNhomSanPham, CnnKetoan, False)
        Load_ComboBox("SELECT Madv,tenvt,Tendv From Don_vi order by tenvt,Tendv", cmbDonVi, CnnKetoan, False)
        Return 0
    End Function
    ''' <summary>
    ''' Picks the query by radio state, then rebuilds the chart from _dvSource.
    ''' </summary>
    Function XemThongKe() As Integer
        If rdoSanPham.Checked = True Or rdoNhomSanPham.Checked = True Then
            TkSp_NhomSp()
        End If
        If rdoDonVi.Checked = True Or rdoKhachHang.Checked = True Then
            TkDonVi_KhachHang()
        End If
        If rdoNgayTrongThang.Checked = True Or rdoThangTrongNam.Checked = True Then
            TkNam_Ngay()
        End If
        If rdoNhanVien.Checked = True Then
            TkNhanVien()
        End If
        ' Clearing first leaves exactly one series, so Series(0) below is the one just added.
        ChartControl1.Series.Clear()
        Dim s As New Series
        s.DataSource = _dvSource
        s.ArgumentScaleType = ScaleType.Qualitative
        ' Every procedure must return the columns Ten, Stt and Value, since the series reads them
        ' by name.
        If chkHienThiTen.Checked = True Then s.ArgumentDataMember = "Ten" Else s.ArgumentDataMember = "Stt"
        s.PointOptions.PointView = PointView.ArgumentAndValues
        s.PointOptions.ValueNumericOptions.Format = NumericFormat.Number
        s.ValueScaleType = ScaleType.Numerical
        s.ValueDataMembers.AddRange(New String() {"Value"})
        ChartControl1.Series.Add(s)
        If rdoBieuDoCot.Checked = True Then
            ChartControl1.Series(0).ChangeView(ViewType.Bar)
        Else
            ChartControl1.Series(0).ChangeView(ViewType.Pie)
        End If
        GridControl1.DataSource = _dvSource
        Return 0
    End Function
    Function TkDonVi_KhachHang() As Integer
        Dim _Cnn As New SqlCommand
        _Cnn.Connection = CnnKetoan
        _Cnn.CommandText = "sp_ThongKeDonVi"
        _Cnn.CommandType = CommandType.StoredProcedure
        _Cnn.Parameters.Add("@TuNgay", SqlDbType.DateTime)
        _Cnn.Parameters("@TuNgay").Value = dtTuNgay.DateTime
        _Cnn.Parameters.Add("@DenNgay", SqlDbType.DateTime)
        _Cnn.Parameters("@DenNgay").Value = dtDenNgay.DateTime
        _Cnn.Parameters.Add("@MaKho", SqlDbType.NVarChar)
        ' An empty selection is sent as an empty string, not DBNull; the Delete-key handlers
        ' produce this value.
        If cmbKhoHang.EditValue <> "" Then
            _Cnn.Parameters("@MaKho").Value = cmbKhoHang.EditValue
        Else
            _Cnn.Parameters("@MaKho").Value = ""
        End If
        If rdoKhachHang.Checked = True Then
            _Cnn.Parameters.Add("@MaDonVi", SqlDbType.NVarChar)
            If cmbDonVi.EditValue <> "" Then
                _Cnn.Parameters("@MaDonVi").Value = cmbDonVi.EditValue
            Else
                _Cnn.Parameters("@MaDonVi").Value = ""
            End If
        End If
        _Cnn.Parameters.Add("@TieuChi", SqlDbType.Bit)
        ' @TieuChi is 1 when rdoDoanhSo is checked and 0 for any other choice.
        _Cnn.Parameters("@TieuChi").Value = IIf(rdoDoanhSo.Checked = True, 1, 0)
        Dim daDTDoanhThu As New SqlDataAdapter(_Cnn)
        Dim dtDoanhThu As New DataTable
        _dtSource.Clear()
        daDTDoanhThu.Fill(_dtSource)
        _dvSource = _dtSource.DefaultView
        ' Keeps the top rows by rank. A count text of "10" gives "Stt<=10", which keeps rows 1 to
        ' 10, so the text must be numeric.
        _dvSource.RowFilter = "Stt<=" & cmbSluongKqua.Text
        Return 0
    End Function
    ''' <summary>
    ''' Same flow as the other query methods, with only date range, warehouse and criterion as
    ''' parameters.
    ''' </summary>
    Function TkNhanVien() As Integer
        Dim _Cnn As New SqlCommand
        _Cnn.Connection = CnnKetoan
        _Cnn.CommandText = "sp_ThongKeNhanVien"
        _Cnn.CommandType = CommandType.StoredProcedure
        _Cnn.Parameters.Add("@TuNgay", SqlDbType.DateTime)
        _Cnn.Parameters("@TuNgay").Value = dtTuNgay.DateTime
        _Cnn.Parameters.Add("@DenNgay", SqlDbType.DateTime)
        _Cnn.Parameters("@DenNgay").Value = dtDenNgay.DateTime
        _Cnn.Parameters.Add("@MaKho", SqlDbType.NVarChar)
        If cmbKhoHang.EditValue <> "" Then
            _Cnn.Parameters("@MaKho").Value = cmbKhoHang.EditValue
        Else
            _Cnn.Parameters("@MaKho").Value = ""
        End If
        _Cnn.Parameters.Add("@TieuChi", SqlDbType.Bit)
        _Cnn.Parameters("@TieuChi").Value = IIf(rdoDoanhSo.Checked = True, 1, 0)
        Dim daDTDoanhThu As New SqlDataAdapter(_Cnn)
        Dim dtDoanhThu As New DataTable
        _dtSource.Clear()
        daDTDoanhThu.Fill(_dtSource)
        _dvSource = _dtSource.DefaultView
        _dvSource.RowFilter = "Stt<=" & cmbSluongKqua.Text
        Return 0
    End Function
    Function TkSp_NhomSp() As Integer
        Dim _Cnn As New SqlCommand
        _Cnn.Connection = CnnKetoan
        _Cnn.CommandText = "sp_ThongKeSanPham"
        _Cnn.CommandType = CommandType.StoredProcedure
        _Cnn.Parameters.Add("@TuNgay", SqlDbType.DateTime)
        _Cnn.Parameters("@TuNgay").Value = dtTuNgay.DateTime
        _Cnn.Parameters.Add("@DenNgay", SqlDbType.DateTime)
        _Cnn.Parameters("@DenNgay").Value = dtDenNgay.DateTime
        _Cnn.Parameters.Add("@MaKho", SqlDbType.NVarChar)
        If cmbKhoHang.EditValue <> "" Then
            _Cnn.Parameters("@MaKho").Value = cmbKhoHang.EditValue
        Else
            _Cnn.Parameters("@MaKho").Value = ""
        End If
        If rdoSanPham.Checked = True Then
            _Cnn.Parameters.Add("@MaNhom", SqlDbType.NVarChar)
            If cmbNhomSanPham.EditValue <> "" Then
                _Cnn.Parameters("@MaNhom").Value = cmbNhomSanPham.EditValue
            Else
                _Cnn.Parameters("@MaNhom").Value = ""
            End If
        End If
        _Cnn.Parameters.Add("@TieuChi", SqlDbType.Bit)
        _Cnn.Parameters("@TieuChi").Value = IIf(rdoDoanhSo.Checked = True, 1, 0)
        Dim daDTDoanhThu As New SqlDataAdapter(_Cnn)
        Dim dtDoanhThu As New DataTable
        _dtSource.Clear()
        daDTDoanhThu.Fill(_dtSource)
        _dvSource = _dtSource.DefaultView
        _dvSource.RowFilter = "Stt<=" & cmbSluongKqua.Text
        Return 0
    End Function
    ''' <summary>
    ''' Uses the year and month combos instead of the date range, which ChangeTab hides for this
    ''' tab.
    ''' </summary>
    Function TkNam_Ngay() As Integer
        Dim _Cnn As New SqlCommand
        _Cnn.Connection = CnnKetoan
        _Cnn.CommandText = "sp_ThongKeThangNam"
        _Cnn.CommandType = CommandType.StoredProcedure
        _Cnn.Parameters.Add("@Nam", SqlDbType.Int)
        ' Integer.Parse throws if the year text is not numeric.
        _Cnn.Parameters("@Nam").Value = Integer.Parse(cmbNam.Text)
        If rdoNgayTrongThang.Checked = True Then
            ' @Thang is passed only for days-in-month mode, and month-in-year mode sends the year
            ' alone.
            _Cnn.Parameters.Add("@Thang", SqlDbType.Int)
            _Cnn.Parameters("@Thang").Value = Integer.Parse(cmbThang.Text)
        End If
        _Cnn.Parameters.Add("@MaKho", SqlDbType.NVarChar)
        If cmbKhoHang.EditValue <> "" Then
            _Cnn.Parameters("@MaKho").Value = cmbKhoHang.EditValue
        Else
            _Cnn.Parameters("@MaKho").Value = ""
        End If
        _Cnn.Parameters.Add("@TieuChi", SqlDbType.Bit)
        _Cnn.Parameters("@TieuChi").Value = IIf(rdoDoanhSo.Checked = True, 1, 0)
        Dim daDTDoanhThu As New SqlDataAdapter(_Cnn)
        Dim dtDoanhThu As New DataTable
        _dtSource.Clear()
        daDTDoanhThu.Fill(_dtSource)
        _dvSource = _dtSource.DefaultView
        _dvSource.RowFilter = "Stt<=" & cmbSluongKqua.Text
        Return 0
    End Function
    ''' <summary>
    ''' Index 1 selects the product tab, 2 the unit, staff and customer tab, and any other value the
    ''' year and month tab. The flag enables only the filter combo that the matching query sends,
    ''' and rdoSoLuong's caption follows the tab.
    ''' </summary>
    Function ChangeTab(ByVal index As Integer, ByVal flag As Boolean) As Integer
        If index = 1 Then
            lblDenNgay.Visible = True
            lblTuNgay.Visible = True
            dtDenNgay.Visible = True
            dtTuNgay.Visible = True
            cmbNhomSanPham.Enabled = flag
            XtraTabControl1.SelectedTabPage = XtraTabPage1
            rdoSoLuong.Text = "Số lượng"
        ElseIf index = 2 Then
            lblDenNgay.Visible = True
            lblTuNgay.Visible = True
            dtDenNgay.Visible = True
            dtTuNgay.Visible = True
            cmbDonVi.Enabled = flag
            XtraTabControl1.SelectedTabPage = XtraTabPage2
            rdoSoLuong.Text = "Số lượng HĐ"
        Else
            ' Dates are hidden here because TkNam_Ngay never reads dtTuNgay or dtDenNgay.
            lblDenNgay.Visible = False
            lblTuNgay.Visible = False
            dtDenNgay.Visible = False
            dtTuNgay.Visible = False
            cmbThang.Enabled = flag
            XtraTabControl1.SelectedTabPage = XtraTabPage3
            rdoSoLuong.Text = "Số lượng HĐ"
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Reruns the report with the current settings; changing a radio alone only switches the tab.
    ''' </summary>
    Private Sub btnXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXem.Click
        XemThongKe()
    End Sub

    Private Sub rdoSanPham_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoSanPham.CheckedChanged
        ChangeTab(1, True)
    End Sub

    Private Sub rdoNhomSanPham_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoNhomSanPham.CheckedChanged
        ChangeTab(1, False)
    End Sub

    Private Sub rdoDonVi_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoDonVi.CheckedChanged, rdoNhanVien.CheckedChanged
        ChangeTab(2, False)
    End Sub

    Private Sub rdoKhachHang_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoKhachHang.CheckedChanged
        ChangeTab(2, True)
    End Sub

    Private Sub rdoNgayTrongThang_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoNgayTrongThang.CheckedChanged
        ChangeTab(3, True)
    End Sub

    Private Sub rdoThangTrongNam_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoThangTrongNam.CheckedChanged
        ChangeTab(3, False)
    End Sub

    Private Sub cmbKhoHang_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKhoHang.KeyDown
        If e.KeyCode = Keys.Delete Then cmbKhoHang.EditValue = ""
    End Sub

    Private Sub cmbNhomSanPham_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbNhomSanPham.KeyDown
        If e.KeyCode = Keys.Delete Then cmbNhomSanPham.EditValue = ""
    End Sub

    Private Sub cmbDonVi_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbDonVi.KeyDown
        If e.KeyCode = Keys.Delete Then cmbDonVi.EditValue = ""
    End Sub
End Class
