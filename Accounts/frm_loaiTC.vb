' Runs a small lookup screen for the TB_LoaiTC table, whose rows are a code (Maloai) and a name
' (Tenloai) keyed by ID. The grid is reloaded from the database on load and after every successful
' save or delete, and clicking a row copies its values into the edit boxes. The Flag field carries
' the mode between buttons: btnThem sets it True for a new record and btnSua sets it False for an
' edit, so btnCap_Nhat must run after one of them. ID is the grid row's key, and only updates pass
' it.
Imports Common.MdlCommon
Imports Common.MdlConst
Public Class frm_loaiTC
    Private Flag As Boolean
    Private ID As Short
    Private Sub frmThueVaT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadData()
        Ctrl_QuyenForm(Me)
    End Sub
    Private Sub LoadData()
        Dim Dt As New DataTable
        ' Rebinds the grid to a new table on each call rather than refreshing the old one.
        Dt = Load_DataTable("SELECT Maloai,Tenloai,ID From TB_LoaiTC", CnnKetoan)
        Lsv.DataSource = Dt
    End Sub
    Private Function Kiem_Tra() As Boolean
        ' This local Flag hides the field of the same name, so validating never changes the add or
        ' edit mode.
        Dim Flag As Boolean = True
        ' Both boxes are checked and the result is not returned early, so every bad box gets its
        ' own error icon. For example, a blank code and a blank name give two icons and False.
        If txtMaNhom.Text.Trim = "" Then
            Flag = False
            ErrPro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            ErrPro.SetError(txtMaNhom, "Dữ liệu không hợp lệ.")
            ErrPro.SetIconAlignment(txtMaNhom, ErrorIconAlignment.MiddleRight)
        ElseIf Not Common.MdlCommon.CheckFormatId(txtMaNhom.Text.Trim) Then
            Flag = False
            ErrPro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            ErrPro.SetError(txtMaNhom, "Dữ liệu không hợp lệ.")
            ErrPro.SetIconAlignment(txtMaNhom, ErrorIconAlignment.MiddleRight)
        End If
        If txtTyle.Text.Trim = "" Then
            Flag = False
            ErrPro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            ErrPro.SetError(txtTyle, "Dữ liệu không hợp lệ.")
            ErrPro.SetIconAlignment(txtTyle, ErrorIconAlignment.MiddleRight)
        End If
        Return Flag
    End Function
    Private Sub btnThem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click
        Flag = True
        ' ID goes back to 0 so a value from an earlier grid click is not kept for the new record.
        ID = 0
        Clear_Control(Grb)
        Ctrl_Enable(Me, Common.MdlCommon.Kieu.Them)
        txtMaNhom.Enabled = True
        txtMaNhom.Focus()
    End Sub
    Private Sub btnHuy_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHuy.Click
        Grb.Enabled = False
        Ctrl_Enable(Me, Common.MdlCommon.Kieu.Huy)
        ErrPro.Clear()
    End Sub
    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        Dim Dt As DataTable
        ' Quotes in the code are doubled before it goes into the SQL text. A code still used as
        ' Kieu in DM_Thu_Chi blocks the delete.
        Dt = Load_DataTable("select 1 from DM_Thu_Chi where Kieu=N'" & txtMaNhom.Text.Trim.Replace("'", "''") & "'", CnnKetoan)
        If Dt.Rows.Count > 0 Then
            MessageBox.Show("Không thể xóa bản ghi này.", "Thông báo.", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            Dim Tc As New ClsLoaiTC()
            If MsgBox("Bạn thật sự muốn xoá bản ghi này không?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Tc.Delete(txtMaNhom.Text.Trim, 3)
                LoadData()
            End If
        End If
    End Sub
    Private Sub btnSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click
        Flag = False
        Grb.Enabled = True
        ' The code box is locked while editing, so only the name can change.
        txtMaNhom.Enabled = False
        Ctrl_Enable(Me, Common.MdlCommon.Kieu.Sua)
        txtTyle.Focus()
    End Sub
    Private Sub btnThoat_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub
    Private Sub btnCap_Nhat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCap_nhat.Click
        ErrPro.Clear()
        If Not Kiem_Tra() Then Exit Sub
        Dim Tc As New ClsLoaiTC()
        ' A True result from Adddnew or Update means the code already exists. The method then
        ' exits and stays in add or edit mode so the input can be corrected.
        If Flag Then
            If Tc.Adddnew(txtMaNhom.Text.Trim, txtTyle.Text.Trim, 1) Then
                MsgBox("Chú ý! Mã đã tồn tại", MsgBoxStyle.Critical)
                Exit Sub
            End If
        Else
            If Tc.Update(txtMaNhom.Text.Trim, txtTyle.Text.Trim, 2, ID) Then
                MsgBox("Chú ý! Mã đã tồn tại", MsgBoxStyle.Critical)
                Exit Sub
            End If
        End If
        LoadData()
        Ctrl_Enable(Me, Common.MdlCommon.Kieu.Capnhat)
        ' Clears add mode after a successful save.
        Flag = False
        ErrPro.Clear()
    End Sub
    Private Sub Lsv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lsv.Click
        ' A negative handle means no data row is focused, so nothing is copied. A DBNull column
        ' leaves that box or ID unchanged.
        If GridView1.FocusedRowHandle >= 0 Then
            If Not IsDBNull(GridView1.GetDataRow(GridView1.FocusedRowHandle)("Maloai")) Then _
                txtMaNhom.Text = GridView1.GetDataRow(GridView1.FocusedRowHandle)("Maloai")

            If Not IsDBNull(GridView1.GetDataRow(GridView1.FocusedRowHandle)("Tenloai")) Then _
                txtTyle.Text = GridView1.GetDataRow(GridView1.FocusedRowHandle)("Tenloai")
            If Not IsDBNull(GridView1.GetDataRow(GridView1.FocusedRowHandle)("ID")) Then _
                ID = GridView1.GetDataRow(GridView1.FocusedRowHandle)("ID")
        End If
    End Sub

    Private Sub frm_loaiTC_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Ctrl shortcuts for Cancel, Delete, Edit, New, Save and Exit. Each shortcut runs its
        ' button's handler only while that button is enabled, so it follows the same rules as a
        ' click.
        If e.Control And e.KeyCode = Keys.U Then
            If btnHuy.Enabled Then btnHuy_Click_1(sender, e)
        ElseIf e.Control And e.KeyCode = Keys.D Then
            If btnXoa.Enabled Then btnXoa_Click(sender, e)
        ElseIf e.Control And e.KeyCode = Keys.E Then
            If btnSua.Enabled Then btnSua_Click(sender, e)
        ElseIf e.Control And e.KeyCode = Keys.N Then
            If btnThem.Enabled Then btnThem_Click_1(sender, e)
        ElseIf e.Control And e.KeyCode = Keys.S Then
            If btnCap_nhat.Enabled Then btnCap_Nhat_Click(sender, e)
        ElseIf e.Control And e.KeyCode = Keys.F4 Then
            If btnThoat.Enabled Then btnThoat_Click_1(sender, e)
        End If
    End Sub
End Class
