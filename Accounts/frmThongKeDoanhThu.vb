' Shows revenue statistics for a date range in a grid, grouped by unit, customer group or
' employee, depending on the radio buttons. On load it fills the customer-level combo, sets the
' range to the current month and runs the query. btnXem_Click clears any drill-down state and
' calls ThongKe, which picks a stored procedure, binds its result and formats the trailing
' columns. Double-clicking a row either opens frmThongKeDoanhThu_Ct for that row's first-column
' code or, in customer-group mode, drills into that group and re-queries.
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Public Class frmThongKeDoanhThu

    ''' <summary>
    ''' When True, double-click opens the detail form. It is False only in customer-group mode
    ''' before a group is drilled into.
    ''' </summary>
    Private _showDetail As Boolean
    ''' <summary>
    ''' Group code picked by drill-down. An empty string means no group filter.
    ''' </summary>
    Private _capKhachHang As String

    Private Sub frmThongKeDoanhThu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Load_ComboBox("SELECT Macap,Tencap From Tb_cap_khachhang ", Me.cmbCapKh, CnnKetoan, False)
        Me.dtTuNgay.DateTime = New Date(DateTime.Now.Year, DateTime.Now.Month, 1)
        ' The first of next month minus one day gives the last day of this month, e.g. 1 March → 1
        ' April → 31 March.
        Me.dtDenNgay.DateTime = DateAdd(DateInterval.Day, -1, DateAdd(DateInterval.Month, 1, Me.dtTuNgay.DateTime))
        Me.btnXem_Click(Nothing, Nothing)
    End Sub
    Public Function ThongKe() As Integer

        ' Columns are cleared so the grid rebuilds them from whichever procedure's result shape
        ' comes back.
        Me.GridView1.Columns.Clear()
        Me.GridControl1.DataSource = Nothing

        Dim cmd As New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Connection = CnnKetoan

        If rdoDonVi.Checked Then
            cmd.CommandText = "sp_TkDoanhThu_Dvi"
            cmd.Parameters.Add("@CapKhachHang", SqlDbType.NVarChar)
            cmd.Parameters("@CapKhachHang").Value = _capKhachHang

        ElseIf rdoNhomKhachHang.Checked Then
            cmd.CommandText = "sp_TkDoanhThu_CapKh"
            ' After drilling into a group, switch to the per-unit procedure filtered by that
            ' group.
            If _capKhachHang <> "" Then
                cmd.CommandText = "sp_TkDoanhThu_Dvi"
                cmd.Parameters.Add("@CapKhachHang", SqlDbType.NVarChar)
                cmd.Parameters("@CapKhachHang").Value = _capKhachHang
            End If

        Else
            cmd.CommandText = "sp_TkDoanhThu_NhanVien"
        End If

        cmd.Parameters.Add("@TuNgay", SqlDbType.DateTime)
        cmd.Parameters("@TuNgay").Value = dtTuNgay.DateTime
        cmd.Parameters.Add("@DenNgay", SqlDbType.DateTime)
        cmd.Parameters("@DenNgay").Value = dtDenNgay.DateTime

        cmd.Parameters.Add("@LoaiPhieu", SqlDbType.Bit)
        ' True only when the rdoPhieuNhap option is checked.
        cmd.Parameters("@LoaiPhieu").Value = IIf(rdoPhieuNhap.Checked, True, False)
        Dim da As New SqlDataAdapter(cmd)
        Dim dt As New DataTable
        da.Fill(dt)
        Me.GridControl1.DataSource = dt
        Me.GridView1.Columns(0).Width = 80
        If Me.rdoDonVi.Checked Then
            ' Formatting is positional from the end, so results need at least two columns (three
            ' in unit mode). The second-last column gets thousands separators and the last gets
            ' two decimals.
            Me.GridView1.Columns(Me.GridView1.Columns.Count - 3).Width = 80
        End If
        Me.GridView1.Columns(Me.GridView1.Columns.Count - 2).Width = 80
        Me.GridView1.Columns(Me.GridView1.Columns.Count - 2).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridView1.Columns(Me.GridView1.Columns.Count - 2).DisplayFormat.FormatString = "###,###"
        Me.GridView1.Columns(Me.GridView1.Columns.Count - 1).Width = 40
        Me.GridView1.Columns(Me.GridView1.Columns.Count - 1).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridView1.Columns(Me.GridView1.Columns.Count - 1).DisplayFormat.FormatString = "0.00"

        Me.GridControl1.EndUpdate()
        Me.txtSlPhieu.Text = Format(dt.Rows.Count, "###,###")
        Me.txtTongCong.Text = ""
        If dt.Rows.Count > 0 Then
            ' Requires a column named "Quyết toán". On an empty table the total is left blank.
            Me.txtTongCong.Text = Format(dt.Compute("sum([Quyết toán])", ""), "###,###")
        End If

        Return 0
    End Function

    Private Sub btnXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXem.Click
        ' A fresh query always starts unfiltered, discarding any earlier drill-down.
        Me.cmbCapKh.EditValue = Nothing
        _capKhachHang = ""
        If rdoNhomKhachHang.Checked Then
            _showDetail = False
        Else
            _showDetail = True
        End If
        ThongKe()
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub GridView1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridView1.DoubleClick
        ' Negative handles, such as group rows, are ignored.
        If GridView1.FocusedRowHandle >= 0 Then
            If _showDetail Then
                Dim frm As New frmThongKeDoanhThu_Ct()
                frm._TuNgay = dtTuNgay.DateTime
                frm._DenNgay = dtDenNgay.DateTime
                frm._Ma = GridView1.GetDataRow(GridView1.FocusedRowHandle)(0).ToString()
                If rdoPhieuNhap.Checked Then
                    frm._LoaiPhieu = True
                Else
                    frm._LoaiPhieu = False
                End If
                If rdoNvBanHang.Checked Then
                    ' 2 for employee mode, 1 for the other two modes.
                    frm._Loai = 2
                Else
                    frm._Loai = 1
                End If
                frm.ShowDialog()
                frm.Dispose()

            Else
                ' The row's first column becomes the group filter. _showDetail turns True, so the
                ' next double-click opens detail.
                _capKhachHang = GridView1.GetDataRow(GridView1.FocusedRowHandle)(0)
                Me.cmbCapKh.EditValue = GridView1.GetDataRow(GridView1.FocusedRowHandle)(0)
                _showDetail = True
                ThongKe()
            End If
        End If
    End Sub
End Class
