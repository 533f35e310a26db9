''' <summary>
''' Shows a grid of records from the stored procedure sp_ThongKePhieuChamSocKh, filtered by a date
''' range and several lookup combos. On load, the combos and date pickers are filled first and then
''' LoadData runs the query, and btnXem reruns it on demand. Choosing a unit in cmbDonVi reloads the
''' customer combo for that unit. The Delete key clears a filter to an empty string, which LoadData
''' sends unchanged. Printing hands the grid's table to frmShowReport, and double-clicking a row
''' opens that record in PhieuChamSocKh.
''' </summary>
Public Class ThongKePhieuChamSocKh
#Region " khai bao constructor "
    ''' <summary>
    ''' LoadKhoiTao must run before LoadData because it sets the dates and the user that the first
    ''' query reads.
    ''' </summary>
    Private Sub ThongKePhieuChamSocKh_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadKhoiTao()
        LoadData()
    End Sub
    Public Function LoadKhoiTao() As Integer
        ' Load vào combo công việc 
        Load_ComboBox("select Username,Hoten from Nguoi_Su_Dung", cmbNvLap, CnnKetoan, False)
        Load_ComboBox("select Madv,Tenvt,TenDv from Don_Vi", cmbDonVi, CnnKetoan, False)
        Load_ComboBox("select MaCongViec,TieuDe,NgayLap from CongViec where Huy=0", cmbCongViec, CnnKetoan, False)
        Load_ComboBox("SELECT Madv,Tenvt,TenDv From Don_vi", cmbDaiLy, CnnKetoan, False)
        Load_ComboBox("select MaTinhThanh,TenTinhThanh from TinhThanh", cmbTinhThanh, CnnKetoan, False)

        cmbNvLap.EditValue = clsLoginObj.strUsername

        ' Both pickers default to today, so the first query covers a single day.
        dtTuNgay.DateTime = Date.Now
        dtDenNgay.DateTime = dtTuNgay.DateTime
        cmbNvLap.EditValue = clsLoginObj.strUsername

        ' Non-admins cannot change cmbNvLap, so their @NvChamSoc filter stays fixed to their own
        ' login name.
        If clsLoginObj.Quyenadmin Then
            cmbNvLap.Enabled = True
        Else
            cmbNvLap.Enabled = False
        End If
        Return 0
    End Function

    Public Function LoadData() As Integer
        ' Load dữ liệu vào lưới
        Dim cn As New System.Globalization.CultureInfo("en-US")
        ' This replaces the culture of the running UI thread, so the en-US MM/dd/yyyy format stays
        ' in effect for anything formatted after this form loads.
        Application.CurrentCulture = cn
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"

        Dim cmd As SqlClient.SqlCommand
        cmd = New SqlClient.SqlCommand
        cmd.Parameters.Add("@TuNgay", SqlDbType.DateTime)
        ' The start is cut to 00:00:00 and the end set to 23:59:59, so the range covers whole
        ' days. For example, picking the 5th to the 5th queries 00:00:00 to 23:59:59 on the 5th.
        cmd.Parameters("@TuNgay").Value = New Date(dtTuNgay.DateTime.Year, dtTuNgay.DateTime.Month, dtTuNgay.DateTime.Day, 0, 0, 0)

        cmd.Parameters.Add("@DenNgay", SqlDbType.DateTime)
        cmd.Parameters("@DenNgay").Value = New Date(dtDenNgay.DateTime.Year, dtDenNgay.DateTime.Month, dtDenNgay.DateTime.Day, 23, 59, 59)

        cmd.Parameters.Add("@MaDonVi", SqlDbType.NVarChar)
        ' A combo with no selection is sent as an empty string rather than DBNull. This is the
        ' same value the Delete-key handlers set.
        cmd.Parameters("@MaDonVi").Value = IIf(cmbDonVi.EditValue Is Nothing, "", cmbDonVi.EditValue)

        cmd.Parameters.Add("@MaKhachHang", SqlDbType.NVarChar)
        cmd.Parameters("@MaKhachHang").Value = IIf(cmbKhachHang.EditValue Is Nothing, "", cmbKhachHang.EditValue)

        cmd.Parameters.Add("@NvChamSoc", SqlDbType.NVarChar)
        cmd.Parameters("@NvChamSoc").Value = IIf(cmbNvLap.EditValue Is Nothing, "", cmbNvLap.EditValue)

        cmd.Parameters.Add("@MaCongViec", SqlDbType.NVarChar)
        cmd.Parameters("@MaCongViec").Value = IIf(cmbCongViec.EditValue Is Nothing, "", cmbCongViec.EditValue)

        cmd.Parameters.Add("@MaTinhThanh", SqlDbType.NVarChar)
        cmd.Parameters("@MaTinhThanh").Value = IIf(cmbTinhThanh.EditValue Is Nothing, "", cmbTinhThanh.EditValue)

        cmd.Parameters.Add("@MaDaiLy", SqlDbType.NVarChar)
        cmd.Parameters("@MaDaiLy").Value = IIf(cmbDaiLy.EditValue Is Nothing, "", cmbDaiLy.EditValue)

        cmd.Parameters.Add("@SoPhieu", SqlDbType.NVarChar)
        cmd.Parameters("@SoPhieu").Value = IIf(txtSoPhieu.Text Is Nothing, "", txtSoPhieu.Text)

        ' The command is run as the named stored procedure with the parameters above, and the
        ' returned table becomes the grid source.
        GridControl1.DataSource = DataAccessLayer.GetDataTable(CnnKetoan, cmd, "sp_ThongKePhieuChamSocKh")

        ' The total is the grid view's row count, formatted with the shared number format.
        txtTongPhieu.Text = Format(GridView1.RowCount, DungChung.FormatNumber)
        Return 0
    End Function

    Private Sub cmbDonVi_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDonVi.EditValueChanged
        ' In VB, Nothing compares equal to "", so both a cleared and a null unit skip the reload.
        ' In that case the previous customer list and its selection are left as they were.
        If cmbDonVi.EditValue <> "" Then
            ' Single quotes are doubled because the unit code is inserted into the SQL text as a
            ' string literal.
            Load_ComboBox("SELECT MaKh,(TenKh+' - '+isnull(Tel,'')) as TenKh,Tel From Khach_hang where Madv='" _
                          & Replace(cmbDonVi.EditValue.ToString(), "'", "''") & "' order by TenKh", cmbKhachHang, CnnKetoan, False)
        End If
    End Sub

    Private Sub btnXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXem.Click
        LoadData()
    End Sub

    Private Sub btnIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIn.Click
        Dim frm As New frmShowReport
        frm.strBC = frmShowReport.TenBc.ChamsocKh
        frm.Tngay = dtTuNgay.DateTime.Date
        frm.Dngay = dtDenNgay.DateTime.Date
        ' If no user is chosen or the key is not in the combo's source, the report gets an empty
        ' name. Otherwise it gets the Hoten column of the matching row.
        If cmbNvLap.EditValue Is Nothing OrElse cmbNvLap.Properties.GetDataSourceRowByKeyValue(cmbNvLap.EditValue) Is Nothing Then
            frm.Paraval1 = ""
        Else
            frm.Paraval1 = cmbNvLap.Properties.GetDataSourceRowByKeyValue(cmbNvLap.EditValue)("Hoten")
        End If

        ' The report receives the DataView's underlying table, so filtering or sorting applied in
        ' the grid is not carried over.
        Dim dtv As DataView = GridView1.DataSource
        frm.dtb = dtv.Table
        frm.Show()
    End Sub


    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub GridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.DoubleClick
        If GridView1.RowCount > 0 Then
            ' GetDataRow returns Nothing when the focused handle has no data row behind it, so the
            ' method exits instead of opening a form.
            Dim row As DataRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)
            If row Is Nothing Then Exit Sub
            Dim frm As New PhieuChamSocKh
            frm._SoPhieu = row("MaPhieuChamSocKh")
            ' The form opens modally as an existing record. The grid is not reloaded after it
            ' closes.
            frm._PhieuMoi = False
            frm.ShowDialog()
        End If
    End Sub

#End Region

#Region "Key Down"
    ''' <summary>
    ''' Delete sets the filter to "", which the next LoadData sends as an empty parameter.
    ''' </summary>
    Private Sub cmbNvLap_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbNvLap.KeyDown
        If e.KeyCode = Keys.Delete Then
            cmbNvLap.EditValue = ""
        End If
    End Sub
    Private Sub cmbDonVi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbDonVi.KeyDown
        If e.KeyCode = Keys.Delete Then
            cmbDonVi.EditValue = ""
        End If
    End Sub
    Private Sub cmbKhachHang_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKhachHang.KeyDown
        If e.KeyCode = Keys.Delete Then
            cmbKhachHang.EditValue = ""
        End If
    End Sub
    Private Sub cmbCongViec_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbCongViec.KeyDown
        If e.KeyCode = Keys.Delete Then
            cmbCongViec.EditValue = ""
        End If
    End Sub
#End Region

    Private Sub chkAutoWidth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutoWidth.CheckedChanged
        ' This toggles between fitting the columns to the grid's width and letting them keep their
        ' own widths.
        GridView1.OptionsView.ColumnAutoWidth = chkAutoWidth.Checked
    End Sub

    Private Sub cmbDaiLy_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbDaiLy.KeyDown
        If e.KeyCode = Keys.Delete Then
            cmbDaiLy.EditValue = ""
        End If
    End Sub
    Private Sub cmbTinhThanh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbTinhThanh.KeyDown
        If e.KeyCode = Keys.Delete Then
            cmbTinhThanh.EditValue = ""
        End If
    End Sub
End Class
