Imports System.Data.SqlClient
''' <summary>
''' The vouchers behind one row of frmThongKeDoanhThu: the receipts (_LoaiPhieu True) or issues of the
''' period of the unit (_Loai 1) or salesperson (_Loai 2) _Ma, with their settlements.
''' </summary>
Public Class frmThongKeDoanhThu_Ct
    ''' <summary>
    ''' The caller sets these fields before showing the form. The Load handler reads them once.
    ''' </summary>
    Public _TuNgay As Date
    Public _DenNgay As Date
    Public _Ma As String
    Public _Loai As Integer
    Public _LoaiPhieu As Boolean

    Private Sub frmThongKeDoanhThu_Ct_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' _Loai 2 filters on the salesperson, with a null NVBH counted as ""; any other value
        ' filters on the unit code. Cancelled vouchers and those with MaXN XNB or NNB are left
        ' out.
        Dim cmd As New SqlCommand("SELECT p.IDPhieuXN, p.Sophieu AS [Số phiếu], p.Ngay AS [Ngày], d.TenDv AS [Đơn vị], k.TenKh AS [Người giao dịch], " & _
            "p.NVBH AS [Nhân viên], p.Ghichu AS [Ghi chú], p.Quydoi AS [Quyết toán] FROM Phieu_Xuat_Nhap p " & _
            "LEFT JOIN Don_Vi d ON d.Madv = p.Madv LEFT JOIN Khach_Hang k ON k.MaKh = p.Makh " & _
            "WHERE p.Loaiphieu = @LoaiPhieu AND p.Huy = 0 AND ISNULL(p.MaXN, '') NOT IN ('XNB', 'NNB') " & _
            "AND p.Ngay >= @TuNgay AND p.Ngay < @DenNgay AND " & IIf(_Loai = 2, "ISNULL(p.NVBH, '')", "p.Madv") & " = @Ma ORDER BY p.Ngay, p.Sophieu", CnnKetoan)
        cmd.Parameters.AddWithValue("@LoaiPhieu", _LoaiPhieu)
        cmd.Parameters.AddWithValue("@TuNgay", _TuNgay.Date)
        ' The range is half-open on the day after the end date. For example, 01/03 to 31/03 gives
        ' Ngay >= 1 Mar and < 1 Apr, so vouchers at any time on 31 Mar are included.
        cmd.Parameters.AddWithValue("@DenNgay", _DenNgay.Date.AddDays(1))
        cmd.Parameters.AddWithValue("@Ma", _Ma)
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter(cmd)
        da.Fill(dt)
        GridControl1.DataSource = dt
        ' IDPhieuXN stays in the table but is hidden.
        GridView1.Columns("IDPhieuXN").Visible = False
        GridView1.Columns("Quyết toán").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        GridView1.Columns("Quyết toán").DisplayFormat.FormatString = "###,###"
        ' The "###,###" format shows zero as an empty string, so a range with no vouchers leaves
        ' the count blank.
        txtSlPhieu.Text = Format(dt.Rows.Count, "###,###")
        txtTongCong.Text = Format(dt.Compute("sum([Quyết toán])", ""), "###,###")
        Me.Text = "Chi tiết doanh thu: " & _Ma & " (" & Format(_TuNgay, "dd/MM/yyyy") & " - " & Format(_DenNgay, "dd/MM/yyyy") & ")"
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub
End Class
