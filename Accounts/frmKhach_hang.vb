Public Class frmKhach_hang
    Private Flag As Boolean
    Private ID As Long
    Public Madv As String
    Public IDmoi As String
    Public makh As Boolean

    Dim foundClick As Boolean = True

    Public Key As Boolean

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub frmKhach_hang_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadData()
        Ctrl_QuyenForm(Me)
        ' When a unit code was preset, the combo is filled with that single unit and it is
        ' selected, so the user starts inside that unit.
        If Madv <> "" Then
            Load_ComboBox("Select MaDV,tenvt,Tendv from Don_Vi where madv='" & Madv.Replace("'", "''") & "' order by tenvt,Tendv", CmbMaDV, CnnKetoan, False)
            CmbMaDV.EditValue = Madv
        Else
            Load_ComboBox("Select MaDV,tenvt,Tendv from Don_Vi order by tenvt,Tendv", CmbMaDV, CnnKetoan, False)
        End If
        ' These three controls are enabled after Ctrl_QuyenForm has run, so they stay usable
        ' whatever state that call leaves them in.
        CmbMaDV.Enabled = True
        chkXemKh.Enabled = True
        btnExport.Enabled = True
    End Sub

    ''' <summary>
    ''' Fills the grid with the same nine-column join used elsewhere in this form, limited to the
    ''' preset unit when Madv is set. Ngaysinh must stay the ninth column because Lsv_Click reads it
    ''' by position (index 8).
    ''' </summary>
    Private Sub LoadData()
        Dim dtb As New DataTable
        Dim cls As New clskhachhang

        If Madv <> "" Then
            ' Single quotes in the unit code are doubled so the value stays one SQL string
            ' literal; for example O'Ha becomes O''Ha.
            dtb = Load_DataTable("SELECT khach_hang.MaKh,khach_hang.TenKh,don_vi.Tendv,khach_hang.Dia_Chi,khach_hang.Tel,khach_hang.ID,don_vi.madv,don_vi.tenvt,Khach_hang.Ngaysinh From Khach_hang inner join don_vi on don_vi.madv=khach_hang.madv where don_vi.madv='" & Madv.Replace("'", "''") & "' order by don_vi.Tendv", CnnKetoan)
            Lsv.DataSource = dtb
        Else
            dtb = Load_DataTable("SELECT khach_hang.MaKh,khach_hang.TenKh,don_vi.Tendv,khach_hang.Dia_Chi,khach_hang.Tel,khach_hang.ID,don_vi.madv,don_vi.tenvt,Khach_hang.Ngaysinh From Khach_hang inner join don_vi on don_vi.madv=khach_hang.madv order by don_vi.Tendv", CnnKetoan)
            Lsv.DataSource = dtb
        End If
    End Sub

    ''' <summary>
    ''' Checks the customer name and the unit together rather than stopping at the first failure, so
    ''' both blinking error icons can appear at once. The address, phone and birth date are not
    ''' checked.
    ''' </summary>
    Private Function Kiem_Tra() As Boolean
        Dim mark As Boolean = True
        If txtTen.Text.Trim = "" Then
            mark = False
            ErrPro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            ErrPro.SetError(txtTen, "Chưa nhập dữ liệu.")
            ErrPro.SetIconAlignment(txtTen, ErrorIconAlignment.MiddleRight)
        End If
        If CmbMaDV.Text.Trim = "" Then
            mark = False
            ErrPro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            ErrPro.SetError(CmbMaDV, "Chưa nhập dữ liệu.")
            ErrPro.SetIconAlignment(CmbMaDV, ErrorIconAlignment.MiddleRight)
        End If
        Return mark
    End Function

    ''' <summary>
    ''' Switches the form to add mode. Flag=True routes the next save to Adddnew, and ID=0 drops any
    ''' row picked earlier. The code comes from Lay_ma_khach and txtMa is disabled, so the user
    ''' cannot edit it.
    ''' </summary>
    Private Sub btnThem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click
        Flag = True
        Dim cls As New clskhachhang
        ID = 0
        TxtDiaChi.Text = ""
        TxtTel.Text = ""
        txtTen.Text = ""
        CmbMaDV.EditValue = ""
        txtMa.Enabled = False
        CmbMaDV.Enabled = True
        TxtDiaChi.Enabled = True
        TxtTel.Enabled = True
        txtTen.Enabled = True
        DtpNgay.Enabled = True
        ' Setting EditValue to Nothing leaves the birth date empty instead of showing a default
        ' date.
        DtpNgay.EditValue = Nothing
        txtMa.Text = cls.Lay_ma_khach()
        Ctrl_Enable(Me, Kieu.Them)
        chkXemKh.Enabled = True
        CmbMaDV.Focus()
    End Sub

    ''' <summary>
    ''' Saves through Adddnew when Flag is True and through Update otherwise. A True return from
    ''' either call is shown as a duplicate customer code, and the form stays in edit mode. On
    ''' success the form returns to the updated state, Flag is cleared, and Key and IDmoi record the
    ''' saved code. LoadData runs on every path, including failed validation.
    ''' </summary>
    Private Sub btnCap_nhat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCap_nhat.Click
        ErrPro.Clear()
        Dim cls As clskhachhang
        If Kiem_Tra() Then
            cls = New clskhachhang()
            If Flag Then
                If cls.Adddnew(txtMa.Text.Trim, txtTen.Text.Trim, TxtDiaChi.Text.Trim, CmbMaDV.EditValue, TxtTel.Text.Trim, DtpNgay.EditValue, 1) Then
                    MsgBox("Chú ý! Mã khách hàng đã tồn tại", MsgBoxStyle.Critical)
                Else
                    Ctrl_Enable(Me, Kieu.Capnhat)
                    chkXemKh.Enabled = True
                    btnExport.Enabled = True
                    Flag = False
                    ErrPro.Clear()
                    Key = True
                    IDmoi = txtMa.Text.Trim
                End If
            Else
                ' The ID taken from the last grid click identifies the row to change, so Sua must
                ' follow a row selection.
                If cls.Update(txtMa.Text.Trim, txtTen.Text.Trim, TxtDiaChi.Text.Trim, CmbMaDV.EditValue, TxtTel.Text.Trim, 2, ID, DtpNgay.EditValue) Then
                    MsgBox("Chú ý! Mã khách hàng đã tồn tại", MsgBoxStyle.Critical)
                Else
                    Ctrl_Enable(Me, Kieu.Capnhat)
                    chkXemKh.Enabled = True
                    btnExport.Enabled = True
                    Flag = False
                    ErrPro.Clear()
                    Key = True
                    IDmoi = txtMa.Text.Trim
                End If
            End If
        End If
        LoadData()
    End Sub

    ''' <summary>
    ''' Writes DtpNgay's value as the birth date of the row whose makh equals txtMa, with quotes in
    ''' the code doubled.
    ''' </summary>
    Private Sub update_ns()
        Dim s As String = ""
        s = "update Khach_hang set Ngaysinh='" & DtpNgay.EditValue & "'  where makh='" & txtMa.Text.Replace("'", "''") & "'"
        Command_Exc(s, CnnKetoan)
    End Sub

    ''' <summary>
    ''' Clears the validation icons and hands button states back to Ctrl_Enable for the cancel mode.
    ''' Field contents are left as they are.
    ''' </summary>
    Private Sub btnHuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHuy.Click
        ErrPro.Clear()
        Ctrl_Enable(Me, Kieu.Huy)
        chkXemKh.Enabled = True
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Switches to edit mode. Flag=False sends the next save to Update, and the unit combo is
    ''' locked so the customer's unit cannot change here.
    ''' </summary>
    Private Sub btnSua_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click
        Flag = False
        CmbMaDV.Enabled = False
        TxtDiaChi.Enabled = True
        TxtTel.Enabled = True
        txtTen.Enabled = True
        DtpNgay.Enabled = True
        Ctrl_Enable(Me, Kieu.Sua)
        chkXemKh.Enabled = True
        txtTen.Focus()
    End Sub

    ''' <summary>
    ''' Deletion goes through three checks in order: an opening balance (kiemtrakh_bd), then live
    ''' vouchers (kiemtrakh), then the user's confirmation. After that the fields are cleared and
    ''' LoadData reloads the grid, which replaces the unit-filtered reload done just before.
    ''' </summary>
    Private Sub btnXoa_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        Dim cls As New clskhachhang
        Dim dtb As New DataTable

        If kiemtrakh_bd() = True Then
            Exit Sub
        End If

        If Not kiemtrakh() Then
            If MsgBox("Bạn có thật sự muốn xoá bản ghi này không", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' Code "10" is protected; its message calls it the walk-in customer unit, and it
                ' is never passed to Delete.
                If txtMa.Text.Trim = "10" Then
                    MsgBox("Đơn vị khách lẻ không được xóa", MsgBoxStyle.Information)
                Else
                    cls.Delete(txtMa.Text, 3)
                End If
            End If

            If CmbMaDV.EditValue <> "" Then
                dtb = Load_DataTable("SELECT khach_hang.MaKh,khach_hang.TenKh,don_vi.Tendv,khach_hang.Dia_Chi,khach_hang.Tel,khach_hang.ID,don_vi.madv,don_vi.tenvt,Khach_hang.Ngaysinh From Khach_hang inner join don_vi on don_vi.madv=khach_hang.madv where don_vi.madv='" & Replace(CStr(CmbMaDV.EditValue), "'", "''") & "' order by don_vi.Tendv", CnnKetoan)
                Lsv.DataSource = dtb
            End If
        End If

        CmbMaDV.Text = ""
        TxtDiaChi.Text = ""
        txtMa.Text = ""
        txtTen.Text = ""
        TxtTel.Text = ""
        DtpNgay.EditValue = Nothing
        LoadData()
    End Sub

    ''' <summary>
    ''' Returns True, after a warning, when txtMa is among the codes used by non-cancelled
    ''' phieu_xuat_nhap rows or by non-cancelled phieu_thu_chi rows not already in that set. The
    ''' comparison is exact and untrimmed. For example, with codes {A, B} and txtMa "B", it returns
    ''' True at i=1. When nothing matches, the loop ends and the function returns Boolean's default,
    ''' False.
    ''' </summary>
    Private Function kiemtrakh() As Boolean
        Dim kh As String

        Dim dtb As New DataTable
        dtb = Load_DataTable("select makh from phieu_xuat_nhap where huy=0 group by makh union all select makh from phieu_thu_chi where huy=0 and makh not in (select makh from phieu_xuat_nhap where huy=0 and makh is not null group by makh )group by makh order by makh", CnnKetoan)
        For i = 0 To dtb.Rows.Count - 1
            If dtb.Rows.Count > 0 Then
                kh = dtb.Rows(i).Item("makh") & ""
            End If
            If txtMa.Text = kh Then
                MsgBox("Không thể xóa khách hàng này!", MsgBoxStyle.Critical, "Cảnh báo!")
                Return True
            End If
        Next
    End Function

    ''' <summary>
    ''' Uses the same scan against the codes in No_ban_dau, so a customer with an opening balance is
    ''' reported before any voucher check runs.
    ''' </summary>
    Private Function kiemtrakh_bd() As Boolean
        Dim kh As String

        Dim dtb As New DataTable
        dtb = Load_DataTable("select makh from No_ban_dau group by makh", CnnKetoan)
        For i = 0 To dtb.Rows.Count - 1
            If dtb.Rows.Count > 0 Then
                kh = dtb.Rows(i).Item("makh") & ""
            End If
            If txtMa.Text = kh Then
                MsgBox("Bạn cần xóa nợ ban đầu của KH này!", MsgBoxStyle.Critical, "Cảnh báo!")
                Return True
            End If
        Next
    End Function

    ''' <summary>
    ''' Copies the focused grid row into the edit fields. A negative handle (no data row) does
    ''' nothing. A null column leaves the field's earlier value in place, except the birth date,
    ''' which is cleared. ID is kept for a later Update.
    ''' </summary>
    Private Sub Lsv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lsv.Click
        Dim drw As DataRow
        drw = GridView1.GetDataRow(GridView1.FocusedRowHandle)

        If GridView1.FocusedRowHandle >= 0 Then
            If Not IsDBNull(GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("MaKh")) Then
                txtMa.Text = GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("MaKh")
            End If
            If Not IsDBNull(GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("TenKh")) Then
                txtTen.Text = GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("TenKh")
            End If

            If Not IsDBNull(GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("Madv")) Then
                CmbMaDV.EditValue = GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("Madv")
            End If

            If Not IsDBNull(GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("Dia_Chi")) Then
                TxtDiaChi.Text = GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("Dia_Chi")
            End If

            If Not IsDBNull(GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("Tel")) Then
                TxtTel.Text = GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("Tel")
            End If

            If Not IsDBNull(GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("ID")) Then
                ID = GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("ID")
            End If
            ' Index 8 is Ngaysinh in the query used by LoadData and chkXemKh_CheckedChanged.
            If Not IsDBNull(drw(8)) Then
                DtpNgay.DateTime = drw(8)
            Else : DtpNgay.EditValue = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' With the filter box ticked, picking another unit re-runs the filter so the grid follows the
    ''' combo.
    ''' </summary>
    Private Sub CmbMaDV_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbMaDV.EditValueChanged
        If chkXemKh.Checked = True Then
            chkXemKh_CheckedChanged(sender, e)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' F3 opens the unit entry form and then reloads the list under the same Madv rule as Load. The
    ''' Delete key clears the selected unit.
    ''' </summary>
    Private Sub CmbMaDV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbMaDV.KeyDown
        If e.KeyCode = Keys.F3 Then
            Dim frm As New frmThemDonVi
            frm.ShowDialog()
            If Madv <> "" Then
                Load_ComboBox("Select MaDV,tenvt,Tendv from Don_Vi where madv='" & Madv.Replace("'", "''") & "' order by tenvt,Tendv", CmbMaDV, CnnKetoan, False)
            Else
                Load_ComboBox("Select MaDV,tenvt,Tendv from Don_Vi order by tenvt,Tendv", CmbMaDV, CnnKetoan, False)
            End If
            ' The unit code returned by frmThemDonVi is selected after the list reloads, unless a
            ' unit was preset or no code was returned.
            If Madv = "" AndAlso frm.IDmoi <> "" Then CmbMaDV.EditValue = frm.IDmoi
        ElseIf e.KeyCode = Keys.Delete Then
            CmbMaDV.EditValue = ""
        End If
    End Sub

    Private Sub CmbMaDV_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbMaDV.Click

    End Sub

    Private Sub CmbMaDV_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbMaDV.GotFocus

    End Sub

    ''' <summary>
    ''' The Ctrl shortcuts only fire while the matching button is enabled, so keyboard use follows
    ''' the same mode rules as the buttons. Keys typed in child controls reach this handler only
    ''' when the form's KeyPreview is on.
    ''' </summary>
    Private Sub frmKhach_hang_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control And (e.KeyCode = Keys.C) Then
            If btnHuy.Enabled = True Then btnHuy_Click(sender, e)
        ElseIf e.Control And (e.KeyCode = Keys.D) Then

            If btnXoa.Enabled = True Then btnXoa_Click_1(sender, e)

        ElseIf e.Control And (e.KeyCode = Keys.E) Then
            If btnSua.Enabled = True Then btnSua_Click_1(sender, e)
        ElseIf e.Control And (e.KeyCode = Keys.N) Then
            If btnThem.Enabled = True Then btnThem_Click(sender, e)
        ElseIf e.Control And (e.KeyCode = Keys.S) Then
            If btnCap_nhat.Enabled = True Then btnCap_nhat_Click(sender, e)
        ElseIf e.Control And (e.KeyCode = Keys.F4) Then
            If btnThoat.Enabled = True Then btnThoat_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' When ticked, the grid shows customers of the combo's unit, or all customers if the combo is
    ''' empty. When unticked, it always shows all customers, even when Madv was preset.
    ''' </summary>
    Private Sub chkXemKh_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkXemKh.CheckedChanged
        If chkXemKh.Checked = True Then
            Dim dtb As New DataTable
            Dim cls As New clskhachhang
            If CmbMaDV.EditValue <> "" Then
                dtb = Load_DataTable("SELECT khach_hang.MaKh,khach_hang.TenKh,don_vi.Tendv,khach_hang.Dia_Chi,khach_hang.Tel,khach_hang.ID,don_vi.madv,don_vi.tenvt,Khach_hang.Ngaysinh From Khach_hang inner join don_vi on don_vi.madv=khach_hang.madv where don_vi.madv='" & Replace(CStr(CmbMaDV.EditValue), "'", "''") & "' order by don_vi.Tendv", CnnKetoan)
                Lsv.DataSource = dtb
            Else
                dtb = Load_DataTable("SELECT khach_hang.MaKh,khach_hang.TenKh,don_vi.Tendv,khach_hang.Dia_Chi,khach_hang.Tel,khach_hang.ID,don_vi.madv,don_vi.tenvt,Khach_hang.Ngaysinh From Khach_hang inner join don_vi on don_vi.madv=khach_hang.madv order by don_vi.Tendv", CnnKetoan)
                Lsv.DataSource = dtb
            End If

        Else
            Dim dtb As New DataTable
            Dim cls As New clskhachhang
            dtb = Load_DataTable("SELECT khach_hang.MaKh,khach_hang.TenKh,don_vi.Tendv,khach_hang.Dia_Chi,khach_hang.Tel,khach_hang.ID,don_vi.madv,don_vi.tenvt,Khach_hang.Ngaysinh From Khach_hang inner join don_vi on don_vi.madv=khach_hang.madv order by don_vi.Tendv", CnnKetoan)
            Lsv.DataSource = dtb
        End If

    End Sub

    ''' <summary>
    ''' The Plus button opens quick unit entry. When a code comes back, the whole unit list is
    ''' reloaded without the Madv filter and the new unit is selected.
    ''' </summary>
    Private Sub CmbMaDV_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles CmbMaDV.ButtonClick
        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Plus Then
            Dim frm As New frmDonVi_ThemNhanh()
            frm.ShowDialog()
            If frm._MaDonVi.Trim <> "" Then
                Load_ComboBox("Select MaDV,tenvt,Tendv from Don_Vi order by tenvt,Tendv", CmbMaDV, CnnKetoan, False)
                CmbMaDV.EditValue = frm._MaDonVi
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the grid's default view to the chosen .xls file through a DevExpress export link. The
    ''' saved path is then passed to Help.ShowHelp to open it.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Dim sfd As New SaveFileDialog
        sfd.Filter = "(excel)|*.xls"
        If sfd.ShowDialog = DialogResult.OK Then
            With Lsv
                Dim d As DevExpress.XtraExport.IExportProvider = New DevExpress.XtraExport.ExportXlsProvider(sfd.FileName)
                Dim ss As DevExpress.XtraGrid.Export.BaseExportLink = .DefaultView.CreateExportLink(d)
                ss.ExportTo(True)
                Dim p As New HelpProvider
                Help.ShowHelp(Me, sfd.FileName)

            End With

        End If

    End Sub
End Class
