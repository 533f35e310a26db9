' The form edits one customer-care record, held as row 0 of a DataTable, with each input control
' bound both ways to a column so that edits go straight into the row. On load, the lookup lists
' are filled. A new record then gets a blank, numbered row, while an existing one is read by its
' number and bound. Saving validates the controls, wraps row 0 in a DTO, and inserts or updates it
' depending on _PhieuMoi. XuLyButton switches the buttons and input groups between the entry,
' saved, edit and deleted states, then narrows them by the user's permission digits.
Imports DevExpress.XtraGrid.Columns
Public Class PhieuChamSocKh
    Inherits frm_base
    ''' <summary>
    ''' True while the record has not been inserted. It chooses between a blank row and a database
    ''' read on load, and between insert and update on save.
    ''' </summary>
    Public _PhieuMoi As Boolean = True
    ''' <summary>
    ''' Number of the record to open when _PhieuMoi is False; the add button replaces it with a
    ''' fresh number.
    ''' </summary>
    Public _SoPhieu As String = ""
    Dim _dtPhieuChamSocKh As New DataTable
    ''' <summary>
    ''' Permission digits fetched for this form's name on load and read only by XuLyButton.
    ''' </summary>
    Dim _Quyen As String = ""
    Private Sub PhieuChamSocKh_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        _Quyen = DungChung.GetPhanQuyen(Me.Name)
        ' Order matters: the defaults LoadKhoiTao writes for an existing record land on unbound
        ' controls, so the binding in LoadData then shows the stored values instead.
        LoadKhoiTao()
        LoadData()
        If _PhieuMoi Then
            XuLyButton(DungChung.KieuCapNhat.NhapMoi)
        Else
            XuLyButton(DungChung.KieuCapNhat.Luu)
        End If
    End Sub
    Function LoadKhoiTao() As Integer
        Load_ComboBox("select Username,Hoten from Nguoi_Su_Dung order by Username", cmbNvLap, CnnKetoan, False)
        Load_ComboBox("select Madv,Tenvt,TenDv from Don_Vi order by Tenvt", cmbDonVi, CnnKetoan, False)
        ' Only jobs with Huy=0 and KetThuc=0 are offered.
        Load_ComboBox("select MaCongViec,TieuDe,NgayLap from CongViec where Huy=0 and KetThuc=0", cmbCongViec, CnnKetoan, False)
        If _PhieuMoi Then
            Dim p As New PhieuChamSocKhBll
            ' Doubling single quotes keeps the number inside the SQL string literal; the result
            ' also supplies the column layout for the row added next.
            _dtPhieuChamSocKh = Load_DataTable("select*from PhieuChamSocKh where MaPhieuChamSocKh='" & Replace(_SoPhieu, "'", "''") & "'", CnnKetoan)
            ' The fourteen values must match the column count and order of PhieuChamSocKh or
            ' adding the row throws. Save reads Rows(0), so this row is what gets inserted.
            _dtPhieuChamSocKh.Rows.Add(0, "", 0, "", "", "", "", Date.Now, Date.Now, "", "", "", 0, "")
            BindingData()
            ' Assigned after BindingData so that the bound Text writes the new number into the
            ' row's MaPhieuChamSocKh.
            txtSoPhieu.Text = PhieuChamSocKhBll.LaySoPhieu
        End If

        ' For a new record these defaults flow into the bound row; the care date starts equal to
        ' the creation date.
        cmbNvLap.EditValue = clsLoginObj.strUsername
        dtNgayLap.DateTime = Date.Now
        dtNgayCsoc.DateTime = dtNgayLap.DateTime
        Return 0
    End Function
    Function LoadData() As Integer
        If Not _PhieuMoi Then
            Dim p As New PhieuChamSocKhBll
            _dtPhieuChamSocKh = Load_DataTable("select*from PhieuChamSocKh where MaPhieuChamSocKh='" & Replace(_SoPhieu, "'", "''") & "'", CnnKetoan)
            BindingData()
        End If
        Return 0
    End Function
    ' "Text" is spelled as the property is: Mono finds the TextChanged event that writes each change
    ' into the row only by that exact name.
    Function BindingData() As Integer
        ' Each Clear is needed because this runs again for every table loaded, and adding a second
        ' binding to the same control property throws.
        cmbNvLap.DataBindings.Clear()
        ' OnPropertyChanged pushes every edit into the row immediately, so row 0 is current when
        ' the save button builds its DTO.
        cmbNvLap.DataBindings.Add("EditValue", _dtPhieuChamSocKh, "NvChamSoc", False, DataSourceUpdateMode.OnPropertyChanged)
        cmbDonVi.DataBindings.Clear()
        cmbDonVi.DataBindings.Add("EditValue", _dtPhieuChamSocKh, "MaDonVi", False, DataSourceUpdateMode.OnPropertyChanged)
        cmbKhachHang.DataBindings.Clear()
        cmbKhachHang.DataBindings.Add("EditValue", _dtPhieuChamSocKh, "MaKhachHang", False, DataSourceUpdateMode.OnPropertyChanged)
        cmbCongViec.DataBindings.Clear()
        cmbCongViec.DataBindings.Add("EditValue", _dtPhieuChamSocKh, "MaCongViec", False, DataSourceUpdateMode.OnPropertyChanged)
        txtSoPhieu.DataBindings.Clear()
        txtSoPhieu.DataBindings.Add("Text", _dtPhieuChamSocKh, "MaPhieuChamSocKh", False, DataSourceUpdateMode.OnPropertyChanged)
        dtNgayLap.DataBindings.Clear()
        dtNgayLap.DataBindings.Add("DateTime", _dtPhieuChamSocKh, "NgayLap", False, DataSourceUpdateMode.OnPropertyChanged)
        dtNgayCsoc.DataBindings.Clear()
        dtNgayCsoc.DataBindings.Add("DateTime", _dtPhieuChamSocKh, "NgayChamSoc", False, DataSourceUpdateMode.OnPropertyChanged)
        txtHoanThanh.DataBindings.Clear()
        txtHoanThanh.DataBindings.Add("Text", _dtPhieuChamSocKh, "HoanThanh", False, DataSourceUpdateMode.OnPropertyChanged)
        ricNoiDung.DataBindings.Clear()
        ricNoiDung.DataBindings.Add("Text", _dtPhieuChamSocKh, "NoiDung", False, DataSourceUpdateMode.OnPropertyChanged)
        ricKetQua.DataBindings.Clear()
        ricKetQua.DataBindings.Add("Text", _dtPhieuChamSocKh, "KetQua", False, DataSourceUpdateMode.OnPropertyChanged)
        Return 0
    End Function
    Function KiemTra() As Integer
        ' Every check runs with no early exit, so all faulty fields are flagged at once rather
        ' than one per save attempt.
        Dim kt As Boolean = True
        If cmbNvLap.EditValue = "" Then
            kt = False
            ErrPro.SetError(cmbNvLap, DungChung.MsNullComboBox)
            ErrPro.SetIconAlignment(cmbNvLap, ErrorIconAlignment.BottomRight)
            ErrPro.BlinkStyle = ErrorBlinkStyle.NeverBlink
        End If
        If cmbDonVi.EditValue = "" Then
            kt = False
            ErrPro.SetError(cmbDonVi, DungChung.MsNullComboBox)
            ErrPro.SetIconAlignment(cmbDonVi, ErrorIconAlignment.BottomRight)
            ErrPro.BlinkStyle = ErrorBlinkStyle.NeverBlink
        End If
        If cmbKhachHang.EditValue = "" Then
            kt = False
            ErrPro.SetError(cmbKhachHang, DungChung.MsNullComboBox)
            ErrPro.SetIconAlignment(cmbKhachHang, ErrorIconAlignment.BottomRight)
            ErrPro.BlinkStyle = ErrorBlinkStyle.NeverBlink
        End If
        If cmbCongViec.EditValue = "" Then
            kt = False
            ErrPro.SetError(cmbCongViec, DungChung.MsNullComboBox)
            ErrPro.SetIconAlignment(cmbCongViec, ErrorIconAlignment.BottomRight)
            ErrPro.BlinkStyle = ErrorBlinkStyle.NeverBlink
        End If
        If ricNoiDung.Text = "" Then
            kt = False
            ErrPro.SetError(ricNoiDung, DungChung.MsNullTextBox)
            ErrPro.SetIconAlignment(ricNoiDung, ErrorIconAlignment.BottomRight)
            ErrPro.BlinkStyle = ErrorBlinkStyle.NeverBlink
        End If
        If ricKetQua.Text.Trim = "" Then
            kt = False
            ErrPro.SetError(ricKetQua, DungChung.MsNullTextBox)
            ErrPro.SetIconAlignment(ricKetQua, ErrorIconAlignment.BottomRight)
            ErrPro.BlinkStyle = ErrorBlinkStyle.NeverBlink
        End If
        If txtHoanThanh.Text.Trim = "" Then
            kt = False
            ErrPro.SetError(txtHoanThanh, DungChung.MsNullTextBox)
            ErrPro.SetIconAlignment(txtHoanThanh, ErrorIconAlignment.BottomRight)
            ErrPro.BlinkStyle = ErrorBlinkStyle.NeverBlink
        Else
            ' KeyPress only filters typed keys, so pasted text can still reach this point and
            ' needs the numeric check.
            If Not IsNumeric(txtHoanThanh.Text.Trim) Then
                kt = False
                ErrPro.SetError(txtHoanThanh, DungChung.MsInvalidNumber)
                ErrPro.SetIconAlignment(txtHoanThanh, ErrorIconAlignment.BottomRight)
                ErrPro.BlinkStyle = ErrorBlinkStyle.NeverBlink
            Else
                If Val(txtHoanThanh.Text.Trim) <= 0 Or Val(txtHoanThanh.Text.Trim > 100) Then
                    kt = False
                    ErrPro.SetError(txtHoanThanh, DungChung.MsOutofdata)
                    ErrPro.SetIconAlignment(txtHoanThanh, ErrorIconAlignment.BottomRight)
                    ErrPro.BlinkStyle = ErrorBlinkStyle.NeverBlink
                End If

            End If

        End If
        ' Returning a Boolean as Integer yields -1 for True and 0 for False; the caller's If
        ' treats any nonzero value as passing.
        Return kt
    End Function
    Function XuLyButton(ByVal trangthai As DungChung.KieuCapNhat) As Integer
        ' Luu is the saved, read-only state with add, edit and delete open. NhapMoi and Sua unlock
        ' the inputs for saving, and only Sua offers cancel. Xoa locks everything except add.
        If trangthai = DungChung.KieuCapNhat.Luu Then
            btnThem.Enabled = True
            btnCap_nhat.Enabled = False
            btnHuy.Enabled = False
            btnSua.Enabled = True
            btnXoa.Enabled = True
            grbNoiDungKetQua.Enabled = False
            grbThongTinPhieu.Enabled = False
        ElseIf trangthai = DungChung.KieuCapNhat.NhapMoi Then
            btnThem.Enabled = False
            btnCap_nhat.Enabled = True
            btnHuy.Enabled = False
            btnSua.Enabled = False
            btnXoa.Enabled = False
            grbNoiDungKetQua.Enabled = True
            grbThongTinPhieu.Enabled = True
        ElseIf trangthai = DungChung.KieuCapNhat.Sua Then
            btnThem.Enabled = False
            btnCap_nhat.Enabled = True
            btnHuy.Enabled = True
            btnSua.Enabled = False
            btnXoa.Enabled = False
            grbNoiDungKetQua.Enabled = True
            grbThongTinPhieu.Enabled = True
        ElseIf trangthai = DungChung.KieuCapNhat.Xoa Then
            btnThem.Enabled = True
            btnCap_nhat.Enabled = False
            btnHuy.Enabled = False
            btnSua.Enabled = False
            btnXoa.Enabled = False
            grbNoiDungKetQua.Enabled = False
            grbThongTinPhieu.Enabled = False
        End If

        ' A "4" anywhere in the permission string skips all limits. Otherwise "1" governs add and
        ' saving a new record, "2" edit and "3" delete. For example, "12" disables only delete and
        ' leaves the other buttons as the state set them.
        If _Quyen.IndexOf("4") < 0 Then
            If _Quyen.IndexOf("1") < 0 Then
                If _PhieuMoi Then btnCap_nhat.Enabled = False
                btnThem.Enabled = False
            End If
            If _Quyen.IndexOf("2") < 0 Then btnSua.Enabled = False
            If _Quyen.IndexOf("3") < 0 Then btnXoa.Enabled = False
        End If
        Return 0
    End Function
    Private Sub cmbDonVi_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDonVi.EditValueChanged
        ' Reloads the customer list for the chosen unit; when the unit is cleared the previous
        ' list stays.
        If cmbDonVi.EditValue <> "" Then
            Load_ComboBox("SELECT MaKh,(TenKh+' - '+isnull(Tel,'')) as TenKh,Tel From Khach_hang where Madv='" & Replace(cmbDonVi.EditValue.ToString(), "'", "''") & "' order by TenKh", cmbKhachHang, CnnKetoan, False)
        End If
    End Sub

    Private Sub btnThem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click
        _PhieuMoi = True
        ' No row is added. The new number and dates overwrite the row already bound as Rows(0),
        ' and because _PhieuMoi is now True the next save inserts it as a new record.
        _SoPhieu = PhieuChamSocKhBll.LaySoPhieu
        txtSoPhieu.Text = _SoPhieu
        dtNgayLap.DateTime = Date.Now
        dtNgayCsoc.DateTime = dtNgayLap.DateTime
        ' Clearing the completion value makes KiemTra demand a fresh one before saving; content
        ' and result text are kept.
        txtHoanThanh.Text = ""
        ErrPro.Clear()
        XuLyButton(DungChung.KieuCapNhat.NhapMoi)
    End Sub

    Private Sub btnCap_nhat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCap_nhat.Click
        ErrPro.Clear()
        If KiemTra() Then
            Dim bll As New PhieuChamSocKhBll
            ' Row 0 has been kept in step with the controls by the bindings, so the DTO carries
            ' the on-screen values.
            Dim objdto As New PhieuChamSocKhDto(_dtPhieuChamSocKh.Rows(0))
            If _PhieuMoi Then
                If bll.Insert(objdto) > 0 Then
                    ThongBao.CapNhatThanhCong("")
                    ' Further saves of this record now go through Update.
                    _PhieuMoi = False
                    XuLyButton(DungChung.KieuCapNhat.Luu)
                Else
                    ThongBao.CapNhatThatBai("")
                End If
            Else
                If bll.Update(objdto) > 0 Then
                    ThongBao.CapNhatThanhCong("")
                    XuLyButton(DungChung.KieuCapNhat.Luu)
                Else
                    ThongBao.CapNhatThatBai("")
                End If
            End If
        End If
    End Sub
    Private Sub btnHuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHuy.Click
        Ctrl_Enable(Me, Kieu.Huy)
    End Sub

    Private Sub btnSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click
        XuLyButton(DungChung.KieuCapNhat.Sua)
    End Sub

    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        ' A record never inserted has nothing to delete, so the button does nothing then.
        If Not _PhieuMoi Then
            If ThongBao.XoaPhieu("") = DialogResult.Yes Then
                Dim bll As New PhieuChamSocKhBll
                ' Deletes by the number in the text box, which the binding keeps equal to the
                ' row's MaPhieuChamSocKh.
                If bll.Delete(txtSoPhieu.Text) > 0 Then
                    ThongBao.CapNhatThanhCong("(Dữ liệu đã được xóa.)")
                    XuLyButton(DungChung.KieuCapNhat.Xoa)
                Else
                    ThongBao.CapNhatThatBai("")
                End If
            End If
        End If
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub txtHoanThanh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHoanThanh.KeyPress
        ' Only digits and control keys such as Backspace get through, so decimal points and minus
        ' signs are swallowed and typed input stays a whole number.
        If Char.IsDigit(e.KeyChar) = False And Char.IsControl(e.KeyChar) = False Then
            e.Handled = True
        End If
    End Sub
End Class
