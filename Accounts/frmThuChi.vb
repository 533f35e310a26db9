''' <summary>
''' A maintenance form for the DM_Thu_Chi catalogue of receipt and payment codes. It lists the rows
''' in a grid and lets the user add, edit or delete an entry after validating it. Clicking a grid
''' row copies its fields and its ID into the editors. Thêm and Sửa set Flag, which later makes the
''' save button choose between insert and update. A successful save sets Key, and on close the form
''' then stores the MaTC of the highest-ID row in IDmoi. Ctrl shortcuts route to the button handlers
''' only while those buttons are enabled.
''' </summary>
Public Class frmThuChi
    ''' <summary>
    ''' True from Thêm until a successful save, meaning insert; False means the save updates the row
    ''' identified by ID.
    ''' </summary>
    Dim Flag As Boolean
    ''' <summary>
    ''' The ID of the grid row last clicked, set to 0 by Thêm.
    ''' </summary>
    Dim ID As Int16
    ''' <summary>
    ''' Filled only when the form closes, and only if at least one save succeeded during this
    ''' session.
    ''' </summary>
    Public IDmoi As String
    ''' <summary>
    ''' Used only by the Closed handler; LoadData declares its own local table with the same name.
    ''' </summary>
    Dim dtb As DataTable
#Region "frm Load"
    Private Sub frmDMThuChi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The combo holds maloai values shown by tenloai, and its EditValue is what gets saved as
        ' kieu.
        Load_ComboBox("SELECT maloai,tenloai From TB_LoaiTC  order by Tenloai", cmbNghiep_vu, CnnKetoan, False)
        LoadData()
        Ctrl_QuyenForm(Me)
        RdbThu.Checked = True
    End Sub
    Private Sub LoadData()
        Dim dtb As New DataTable
        ' The CASE turns loai 1/0 into the text 'Thu'/'Chi'. Lsv_Click compares against "Thu", so
        ' renaming the label would break that check. Any other loai value gives NULL, which
        ' Lsv_Click treats as Chi.
        dtb = Load_DataTable("SELECT MaTC,TenloaiTC,(case loai when 1 then 'Thu' when 0 then 'Chi' end) as loai,kieu,ID,Congno,BH From DM_Thu_Chi", CnnKetoan)
        Lsv.DataSource = dtb
    End Sub
#End Region

#Region "Kiểm tra dữ liệu đầu vào"
    ''' <summary>
    ''' Has no Handles clause, so it runs only through Ctrl+F4 in frmThuChi_KeyDown; the button
    ''' itself is wired to tnbThoat_Click.
    ''' </summary>
    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    ''' <summary>
    ''' Runs every check without stopping at the first failure, so each bad field gets its own error
    ''' icon. Returns True only when all three checks pass.
    ''' </summary>
    Private Function Kiem_Tra() As Boolean
        Kiem_Tra = True
        If cmbNghiep_vu.EditValue = "" Then
            Kiem_Tra = False
            With ErrPro
                .BlinkStyle = ErrorBlinkStyle.AlwaysBlink
                .SetError(cmbNghiep_vu, "Chưa nhập dữ liệu.")
                .SetIconAlignment(cmbNghiep_vu, ErrorIconAlignment.MiddleRight)
            End With
        End If
        If txtMa.Text.Trim = "" Then
            Kiem_Tra = False
            With ErrPro
                .BlinkStyle = ErrorBlinkStyle.AlwaysBlink
                .SetError(txtMa, "Chưa nhập dữ liệu.")
                .SetIconAlignment(txtMa, ErrorIconAlignment.MiddleRight)
            End With
        ElseIf Not CheckFormatId(txtMa.Text.Trim) Then
            Kiem_Tra = False
            With ErrPro
                .BlinkStyle = ErrorBlinkStyle.AlwaysBlink
                .SetError(txtMa, "Chưa nhập dữ liệu.")
                .SetIconAlignment(txtMa, ErrorIconAlignment.MiddleRight)
            End With
        End If
        If txtTen.Text.Trim = "" Then
            Kiem_Tra = False
            With ErrPro
                .BlinkStyle = ErrorBlinkStyle.AlwaysBlink
                .SetError(txtTen, "Chưa nhập dữ liệu.")
                .SetIconAlignment(txtTen, ErrorIconAlignment.MiddleRight)
            End With
        End If
    End Function
#End Region

#Region "Code btn"
    Private Sub tnbThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub btnThem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click
        Flag = True
        ID = 0
        Clear_Control(Grb)
        GroupBox1.Enabled = True
        CheckBox1.Enabled = True
        Ctrl_Enable(Me, Kieu.Them)
        txtMa.Enabled = True
        cmbNghiep_vu.Focus()
    End Sub

    Private Sub btnCap_Nhat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCap_nhat.Click
        ErrPro.Clear()
        If Kiem_Tra() Then
            Dim thuchi As New ClsDMThuChi
            If Flag Then
                ' A True result is treated as a duplicate code. The handler then exits, so the
                ' form stays in edit mode and the grid is not reloaded. Congno is passed as 1/0,
                ' while BH is passed as a Boolean.
                If thuchi.Adddnew(txtMa.Text.Trim, txtTen.Text.Trim, RdbThu.Checked, cmbNghiep_vu.EditValue, IIf(CheckBox1.Checked, 1, 0), chkThuChiBh.Checked, 1) Then
                    MsgBox("Chú ý! Mã thu chi đã tồn tại", MsgBoxStyle.Critical)
                    Exit Sub
                End If
            Else
                ' Updates the row whose ID was set by the last grid click, or 0 if Thêm was
                ' pressed before.
                If thuchi.Update(txtMa.Text.Trim, txtTen.Text.Trim, RdbThu.Checked, cmbNghiep_vu.EditValue, IIf(CheckBox1.Checked, 1, 0), chkThuChiBh.Checked, 2, ID) Then
                    MsgBox("Chú ý! Mã thu chi đã tồn tại", MsgBoxStyle.Critical)
                    Exit Sub
                End If
            End If
            LoadData()
            Ctrl_Enable(Me, Kieu.Capnhat)
            Flag = False
            ErrPro.Clear()
            ' Tells the Closed handler that at least one save succeeded.
            Key = True
        End If
    End Sub

    Private Sub btnHuy_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHuy.Click
        ' Only disables editing; the field values are not restored to the selected row.
        Grb.Enabled = False
        CheckBox1.Enabled = False
        Ctrl_Enable(Me, Kieu.Huy)
        ErrPro.Clear()
    End Sub

    Private Sub btnSua_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click
        Flag = False
        Grb.Enabled = True
        GroupBox1.Enabled = True
        CheckBox1.Enabled = True
        Ctrl_Enable(Me, Kieu.Sua)
        ' The code cannot be changed while editing an existing entry.
        txtMa.Enabled = False
        cmbNghiep_vu.Focus()
    End Sub

    Private Sub btnXoa_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        ' Deletion is refused if any voucher in Phieu_Thu_Chi uses this code. Apostrophes are
        ' doubled, so A'B is sent as N'A''B'.
        Dim dtbTC As DataTable = Load_DataTable("select 1 from Phieu_Thu_Chi where MaTC=N'" & Replace(txtMa.Text.Trim, "'", "''") & "'", CnnKetoan)
        If dtbTC.Rows.Count > 0 Then
            MessageBox.Show("Không thể xóa bản ghi này.", "Thông báo.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Else
            Dim ThuChi As New ClsDMThuChi
            If MsgBox("Bạn có thật sự muốn xoá bản ghi này không?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ThuChi.Delete(txtMa.Text.Trim, 3)
                LoadData()
            End If
            ' Clears the fields whether or not the user confirmed the delete.
            Clear_Control(Grb)
        End If
    End Sub

    Private Sub frmThuChi_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        If Key = True Then
            ' Takes the row with the largest ID. After an edit-only session, that may be a row
            ' saved earlier rather than one saved now.
            dtb = Load_DataTable("Select MaTC from DM_Thu_Chi where ID = (select Max(ID) from DM_Thu_Chi)", CnnKetoan)
            If dtb.Rows.Count > 0 Then
                IDmoi = dtb.Rows(0).Item("MaTC")
            End If
        End If
    End Sub

    Private Sub Lsv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lsv.Click
        Dim Chuoi As Boolean
        ' A negative handle means no data row is focused, and then nothing is copied.
        If GridView1.FocusedRowHandle >= 0 Then
            If Not IsDBNull(GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("MaTC")) Then
                txtMa.Text = GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("MaTC")
            End If
            If Not IsDBNull(GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("TenloaiTC")) Then
                txtTen.Text = GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("TenloaiTC")
            End If
            If Not IsDBNull(GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("Kieu")) Then
                Me.cmbNghiep_vu.EditValue = GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("Kieu")
            End If
            ' Convert.ToString turns DBNull into "", so a NULL loai selects Chi.
            If Convert.ToString(GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("Loai")) = "Thu" Then
                RdbThu.Checked = True
            Else : RdbChi.Checked = True
            End If
            ' A NULL Congno or BH leaves the checkbox as it was for the previously clicked row.
            If Not IsDBNull(GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("Congno")) Then
                Chuoi = Convert.ToBoolean(GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("Congno"))
                If Chuoi = True Then
                    CheckBox1.Checked = True
                Else : CheckBox1.Checked = False
                End If
            End If
            If Not IsDBNull(GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("BH")) Then
                Chuoi = Convert.ToBoolean(GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("BH"))
                If Chuoi = True Then
                    chkThuChiBh.Checked = True
                Else : chkThuChiBh.Checked = False
                End If
            End If
            If Not IsDBNull(GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("ID")) Then
                ID = GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("ID")
            End If
        End If
    End Sub
    Public Key As Boolean
    Private Sub frmThuChi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' In VB the = binds before And, so this reads as e.Control And (e.KeyCode = Keys.U).
        ' Checking Enabled makes each shortcut obey the mode set by Ctrl_Enable.
        If e.Control And e.KeyCode = Keys.U Then
            If btnHuy.Enabled Then
                btnHuy_Click_1(sender, e)
            End If
        ElseIf e.Control And e.KeyCode = Keys.D Then
            If btnXoa.Enabled Then
                btnXoa_Click_1(sender, e)
            End If
        ElseIf e.Control And e.KeyCode = Keys.E Then
            If btnSua.Enabled Then
                btnSua_Click_1(sender, e)
            End If
        ElseIf e.Control And e.KeyCode = Keys.N Then
            If btnThem.Enabled Then
                btnThem_Click_1(sender, e)
            End If
        ElseIf e.Control And e.KeyCode = Keys.S Then
            If btnCap_nhat.Enabled Then
                btnCap_Nhat_Click(sender, e)
            End If
        ElseIf (e.Control And e.KeyCode = Keys.F4) Then
            If btnThoat.Enabled Then
                btnThoat_Click(sender, e)
            End If
        End If
    End Sub
#End Region

End Class
