' A Windows Forms screen for listing and editing work entries. On load it fills the user combo
' boxes and sets every date picker to today. It then queries entries by creator, date range and
' finished status into a DataTable that feeds the grid. The detail editors are bound one-way to
' that same table, so the focused grid row fills them. The toolbar runs a new/edit/save/cancel
' cycle: XuLyButton switches which controls are enabled, and _PhieuMoi tells the save handler
' whether to insert or update. Every successful write reloads the table, which rebuilds the
' bindings.
Imports System.Windows.Forms
Imports Accounts.DungChung

Public Class DanhMucCongViec
    ''' <summary>
    ''' Replaced on every LoadData call, so any reference to an earlier table stops reflecting the
    ''' grid.
    ''' </summary>
    Dim _dtThongKe As New DataTable
    ''' <summary>
    ''' Set to True only by btnNhapMoi and cleared by a successful insert, btnSua or btnBoQua;
    ''' btnLuu reads it to choose between Insert and Update.
    ''' </summary>
    Dim _PhieuMoi As Boolean = False
    Dim _Quyen As String = ""
    ''' <summary>
    ''' Obtained in BindingData, so it stays Nothing until the first LoadData; the new, save and
    ''' cancel handlers all depend on Load having run.
    ''' </summary>
    Dim _bmg As BindingManagerBase

#Region "Form Event"
    ''' <summary>
    ''' LoadKhoiTao must run first, because it sets the creator and date filter values that LoadData
    ''' reads.
    ''' </summary>
    Private Sub DanhMucCongViec_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadKhoiTao()
        LoadData()
        TrangThai()
    End Sub

#End Region

#Region "Procedure and Function"
    Function LoadKhoiTao() As Integer
        Load_ComboBox("select Username,Hoten from Nguoi_Su_Dung order by Username", cmbNguoiLap, CnnKetoan, False)
        Load_ComboBox("select Username,Hoten from Nguoi_Su_Dung order by Username", cmbNvLap, CnnKetoan, False)
        dtNgayLap.DateTime = Date.Now
        dtTuNgay.DateTime = dtNgayLap.DateTime
        dtDenNgay.DateTime = dtNgayLap.DateTime
        dtTkDenNgay.DateTime = dtNgayLap.DateTime
        dtTkTuNgay.DateTime = dtNgayLap.DateTime

        cmbNguoiLap.EditValue = clsLoginObj.strUsername

        ' Only admins may change the creator filter; other users stay on their own username as the
        ' filter value.
        If clsLoginObj.Quyenadmin = True Then
            cmbNguoiLap.Enabled = True
        Else
            cmbNguoiLap.Enabled = False
        End If
        Return 0
    End Function

    Function LoadData() As Integer
        ' This replaces the culture for the whole application on every load, with an en-US
        ' month-first short date pattern, so other forms are affected too.
        Dim Culture As New System.Globalization.CultureInfo("en-US")
        System.Windows.Forms.Application.CurrentCulture = Culture
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        Dim Ql As New DanhMucCongViecBll
        ' The status code is 2 when rdoAll is checked, 1 when rdoKetThuc is checked, and 0
        ' otherwise. For example, with rdoKetThuc checked and an empty creator, the call passes ""
        ' and 1.
        _dtThongKe = Ql.LoadData(IIf(cmbNguoiLap.EditValue Is Nothing, "", cmbNguoiLap.EditValue), dtTkTuNgay.DateTime, dtTkDenNgay.DateTime, IIf(rdoAll.Checked = True, 2, IIf(rdoKetThuc.Checked = True, 1, 0)))
        GridControl1.DataSource = _dtThongKe
        BindingData()
        ' The total is the grid view's row count, so it counts what the view shows rather than
        ' reading the table directly.
        txtTongPhieu.Text = Format(GridView1.RowCount, DungChung.FormatNumber)
    End Function

    ''' <summary>
    ''' Each binding is cleared before it is added because this runs after every reload, and binding
    ''' the same property twice raises an error. With DataSourceUpdateMode.Never, typing in an
    ''' editor never writes back to the table.
    ''' </summary>
    Function BindingData() As Integer
        txtId.DataBindings.Clear()
        txtId.DataBindings.Add("text", GridControl1.DataSource, "IdCongViec", False, DataSourceUpdateMode.Never)

        txtMaCv.DataBindings.Clear()
        txtMaCv.DataBindings.Add("text", GridControl1.DataSource, "MaCongViec", False, DataSourceUpdateMode.Never)

        cmbNvLap.DataBindings.Clear()
        cmbNvLap.DataBindings.Add("EditValue", GridControl1.DataSource, "NguoiLap", False, DataSourceUpdateMode.Never)

        dtNgayLap.DataBindings.Clear()
        dtNgayLap.DataBindings.Add("DateTime", GridControl1.DataSource, "NgayLap", False, DataSourceUpdateMode.Never)

        dtTuNgay.DataBindings.Clear()
        dtTuNgay.DataBindings.Add("DateTime", GridControl1.DataSource, "TuNgay", False, DataSourceUpdateMode.Never)

        dtDenNgay.DataBindings.Clear()
        dtDenNgay.DataBindings.Add("DateTime", GridControl1.DataSource, "Denngay", False, DataSourceUpdateMode.Never)

        txtTieuDe.DataBindings.Clear()
        txtTieuDe.DataBindings.Add("text", GridControl1.DataSource, "TieuDe", False, DataSourceUpdateMode.Never)

        ricNoiDung.DataBindings.Clear()
        ricNoiDung.DataBindings.Add("text", GridControl1.DataSource, "NoiDung", False, DataSourceUpdateMode.Never)

        chkKetThuc.DataBindings.Clear()
        chkKetThuc.DataBindings.Add("Checked", GridControl1.DataSource, "KetThuc", False, DataSourceUpdateMode.Never)

        _bmg = Me.BindingContext.Item(GridView1.DataSource)
        Return 0
    End Function

    Function TrangThai() As Integer
        Return 0
    End Function

    ''' <summary>
    ''' NhapMoi and Sua lock the grid and open the editor group; Luu and BoQua do the reverse; any
    ''' other value disables every button, the editor group and the grid.
    ''' </summary>
    Function XuLyButton(ByVal trangthai As KieuCapNhat) As Integer
        If trangthai = KieuCapNhat.NhapMoi Or trangthai = KieuCapNhat.Sua Then
            btnIn.Enabled = False
            btnXem.Enabled = False
            btnNhapMoi.Enabled = False
            btnLuu.Enabled = True
            btnSua.Enabled = False
            btnXoa.Enabled = False
            btnBoQua.Enabled = True
            btnKetThuc.Enabled = False
            GrbCongViec.Enabled = True
            GridControl1.Enabled = False
        ElseIf trangthai = KieuCapNhat.Luu Or trangthai = KieuCapNhat.BoQua Then
            btnIn.Enabled = True
            btnXem.Enabled = True
            btnNhapMoi.Enabled = True
            btnLuu.Enabled = False
            btnSua.Enabled = True
            btnXoa.Enabled = True
            btnBoQua.Enabled = False
            btnKetThuc.Enabled = True
            GrbCongViec.Enabled = False
            GridControl1.Enabled = True
        Else
            btnIn.Enabled = False
            btnXem.Enabled = False
            btnNhapMoi.Enabled = False
            btnLuu.Enabled = False
            btnSua.Enabled = False
            btnXoa.Enabled = False
            btnBoQua.Enabled = False
            btnKetThuc.Enabled = False
            GrbCongViec.Enabled = False
            GridControl1.Enabled = False
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Both checks always run, so both error icons can show at once. Under VB string comparison, an
    ''' unset (Nothing) EditValue also counts as "".
    ''' </summary>
    Function KiemTra() As Boolean
        Dim CheckFlat As Boolean = True
        If cmbNvLap.EditValue = "" Then
            CheckFlat = False
            ErrPro.SetError(Me.cmbNvLap, MsNullComboBox)
            ErrPro.SetIconAlignment(Me.cmbNvLap, ErrorIconAlignment.BottomRight)
            ErrPro.BlinkStyle = ErrorBlinkStyle.NeverBlink
        End If
        If txtTieuDe.Text = "" Then
            CheckFlat = False
            ErrPro.SetError(Me.txtTieuDe, MsNullComboBox)
            ErrPro.SetIconAlignment(Me.txtTieuDe, ErrorIconAlignment.BottomRight)
            ErrPro.BlinkStyle = ErrorBlinkStyle.NeverBlink
        End If
        Return CheckFlat
    End Function
#End Region


    Private Sub btnNhapMoi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNhapMoi.Click
        ' AddNew appends a blank row and moves the binding position to it, so the editors show
        ' that row before the defaults below are typed in.
        _bmg.AddNew()
        ' The code shown here is not saved: the insert passes id 0 and an empty code in the DTO.
        txtMaCv.Text = DanhMucCongViecBll.LaySoPhieu().ToString
        cmbNvLap.EditValue = clsLoginObj.strUsername
        dtNgayLap.DateTime = Date.Now
        dtTuNgay.DateTime = Date.Now
        dtDenNgay.DateTime = Date.Now
        txtTieuDe.Text = ""
        ricNoiDung.Text = ""
        _PhieuMoi = True
        ErrPro.Clear()
        XuLyButton(KieuCapNhat.NhapMoi)
    End Sub

    Private Sub btnLuu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLuu.Click
        ErrPro.Clear()
        If KiemTra() Then
            Dim Ql As New DanhMucCongViecBll
            If _PhieuMoi Then
                Dim pId As String = ""
                pId = Ql.Insert(New DanhMucCongViecDto(0, "", cmbNvLap.EditValue, dtNgayLap.DateTime, dtTuNgay.DateTime, dtDenNgay.DateTime, txtTieuDe.Text, IIf(ricNoiDung.Text Is Nothing, "", ricNoiDung.Text), False, False))
                ' Insert returns a string id, and "-1" signals failure; on failure the form stays
                ' in edit mode so the user can retry or cancel.
                If pId <> "-1" Then
                    ThongBao.CapNhatThanhCong("")
                    _PhieuMoi = False
                    ' This commits the pending blank row, although the LoadData that follows
                    ' replaces the whole table anyway.
                    _bmg.EndCurrentEdit()
                    XuLyButton(KieuCapNhat.Luu)
                    LoadData()
                Else
                    ThongBao.CapNhatThatBai("")
                End If
            Else
                Dim pId As Integer = 0
                ' The editors are bound with Never, so the edits are read from them, not from the
                ' grid row.
                pId = Ql.Update(New DanhMucCongViecDto(CInt(txtId.Text), txtMaCv.Text, cmbNvLap.EditValue, dtNgayLap.DateTime, dtTuNgay.DateTime, dtDenNgay.DateTime, txtTieuDe.Text, ricNoiDung.Text, False, chkKetThuc.Checked))
                ' Update returns an affected-row count, so any value above zero means success.
                If pId > 0 Then
                    ThongBao.CapNhatThanhCong("")
                    _bmg.EndCurrentEdit()
                    XuLyButton(KieuCapNhat.Luu)
                    LoadData()
                Else
                    ThongBao.CapNhatThatBai("")
                End If
            End If
        End If
    End Sub

    Private Sub btnSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click
        If GridView1.RowCount > 0 Then
            _PhieuMoi = False
            ' Only opens the editors; nothing is written until btnLuu.
            XuLyButton(KieuCapNhat.Sua)
        Else
            ThongBao.ThaoTacThatBai("(Dữ liệu trống.)")
        End If
    End Sub

    Private Sub btnXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXem.Click
        LoadData()
    End Sub

    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        If GridView1.RowCount > 0 Then
            If ThongBao.XoaPhieu("") = DialogResult.Yes Then
                Dim Ql As New DanhMucCongViecBll
                Dim tmp As Integer
                ' The DTO is built from the focused grid row, not from the editors.
                tmp = Ql.Delete(New DanhMucCongViecDto(GridView1.GetDataRow(GridView1.FocusedRowHandle)))
                ' A positive count means deleted, 0 means the record could not be deleted, and a
                ' negative value is reported as a general failure.
                If tmp > 0 Then
                    LoadData()
                    ThongBao.CapNhatThanhCong("")
                ElseIf tmp = 0 Then
                    ThongBao.CapNhatThatBai("(Không thể xóa bản ghi này.)")
                Else
                    ThongBao.ThaoTacThatBai("")
                End If
            End If
        Else
            ThongBao.ThaoTacThatBai("(Dữ liệu trống.)")
        End If
    End Sub

    Private Sub btnBoQua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBoQua.Click
        _PhieuMoi = False
        ' When a new entry was in progress, this discards the blank row that AddNew added.
        _bmg.CancelCurrentEdit()
        XuLyButton(KieuCapNhat.BoQua)
    End Sub

    Private Sub btnKetThuc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKetThuc.Click
        If GridView1.RowCount > 0 Then
            If ThongBao.ThongBaoYesNo("") = Windows.Forms.DialogResult.Yes Then
                Dim Ql As New DanhMucCongViecBll
                ' The check box is set before the call and the KetThuc result is not checked;
                ' LoadData then rebinds every editor from the fresh table.
                chkKetThuc.Checked = True
                Ql.KetThuc(New DanhMucCongViecDto(GridView1.GetDataRow(GridView1.FocusedRowHandle)), True)
                LoadData()
            End If
        Else
            ThongBao.ThaoTacThatBai("(Dữ liệu trống.)")
        End If
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Close()
    End Sub

    Private Sub cmbNguoiLap_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbNguoiLap.KeyDown
        If e.KeyCode = Keys.Delete Then
            ' Clearing the filter makes the next LoadData pass "" as the creator.
            cmbNguoiLap.EditValue = ""
        End If
    End Sub
End Class
