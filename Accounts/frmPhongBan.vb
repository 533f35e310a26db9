''' <summary>
''' Maintains the Phong_Ban department table through a grid and an edit panel. Clicking a grid row
''' copies that row's code, name, note and ID into the boxes. Add or Edit sets Flag, and Save
''' validates with Kiem_Tra, then inserts or updates through ClsPhongBan according to Flag before
''' reloading the grid. Delete is refused while any Nguoi_Su_Dung row uses the code. On close, IDmoi
''' receives the code of the highest-ID department for the caller to read.
''' </summary>
Public Class frmPhongBan
    Inherits frm_base
    ''' <summary>
    ''' True after Add, so the next Save inserts. False after Edit or a finished Save, so Save
    ''' updates the row picked by ID.
    ''' </summary>
    Dim Flag As Boolean
    Dim ID As Short ' Biến ID dùng khi khóa và update dữ liệu
    Public IDmoi As String
    Private Sub frmPhongBan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call LoadData()
        Call Ctrl_QuyenForm(Me)
    End Sub

    ''' <summary>
    ''' Reloads every department row into the grid and locks the code box again, so a loaded code
    ''' stays read-only until Add unlocks it.
    ''' </summary>
    Private Sub LoadData()
        Dim dt As New DataTable
        dt = Load_DataTable("SELECT MaPhong,TenPhong,GhiChu,ID From Phong_Ban", CnnKetoan)
        Lsv.DataSource = dt
        txtMaPhong.Enabled = False
    End Sub

    ''' <summary>
    ''' Runs every check without stopping at the first failure, so each bad box gets its own
    ''' blinking icon. Returns False if any check failed.
    ''' </summary>
    Private Function Kiem_Tra() As Boolean
        Kiem_Tra = True

        If txtMaPhong.Text.Trim = "" Then
            Kiem_Tra = False
            ErrPro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            ErrPro.SetError(txtMaPhong, "Chưa nhập dữ liệu.")
            ErrPro.SetIconAlignment(txtMaPhong, ErrorIconAlignment.MiddleRight)
        ElseIf Not CheckFormatId(txtMaPhong.Text.Trim) Then
            Kiem_Tra = False
            ErrPro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            ErrPro.SetError(txtMaPhong, "Dữ liệu không hợp lệ.")
            ErrPro.SetIconAlignment(txtMaPhong, ErrorIconAlignment.MiddleRight)
        End If

        If txtTenPhong.Text.Trim = "" Then
            Kiem_Tra = False
            ErrPro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            ErrPro.SetError(txtTenPhong, "Chưa nhập dữ liệu.")
            ErrPro.SetIconAlignment(txtTenPhong, ErrorIconAlignment.MiddleRight)
        End If

    End Function

    Private Sub btnThoat_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub btnThem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click
        Flag = True
        ID = 0
        Clear_Control(Grb)
        Ctrl_Enable(Me, Kieu.Them)
        txtMaPhong.Enabled = True
        txtMaPhong.Focus()
    End Sub

    Private Sub btnCap_Nhat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCap_nhat.Click
        ' Removes icons left from an earlier failed attempt before checking again.
        ErrPro.Clear()
        If Not Kiem_Tra() Then Exit Sub
        Dim obj As New ClsPhongBan
        Dim bln As Boolean
        If Flag Then
            bln = obj.Adddnew(txtMaPhong.Text.Trim, txtTenPhong.Text.Trim, TxtGhiChu.Text.Trim, 1)
            ' A True result from the insert call shows the duplicate-code warning. The grid is
            ' reloaded either way.
            If bln <> False Then
                MsgBox("Chú ý! Mã phòng đã tồn tại", MsgBoxStyle.Critical)
            End If
        Else
            bln = obj.Update(txtMaPhong.Text.Trim, txtTenPhong.Text.Trim, TxtGhiChu.Text.Trim, 2, ID)
            If bln <> False Then
                MsgBox("Chú ý! Mã phòng đã tồn tại", MsgBoxStyle.Critical)
            End If
        End If
        Call LoadData()
        Call Ctrl_Enable(Me, Kieu.Capnhat)
        ' Resetting Flag sends a further Save without pressing Add down the update path.
        Flag = False
        ErrPro.Clear()
    End Sub

    Private Sub btnHuy_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHuy.Click
        Grb.Enabled = False
        Call Ctrl_Enable(Me, Kieu.Huy)
        ErrPro.Clear()
    End Sub

    Private Sub btnSua_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click
        Flag = False
        Grb.Enabled = True
        Call Ctrl_Enable(Me, Kieu.Sua)
        txtMaPhong.Enabled = False
        txtTenPhong.Focus()
    End Sub


    Private Sub btnXoa_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        ' Any user row that still references this code blocks deletion. Single quotes are doubled
        ' so the code fits inside the N'...' literal.
        Dim tb As DataTable = Load_DataTable("select 1 from Nguoi_Su_Dung where MaPhong=N'" & txtMaPhong.Text.Replace("'", "''") & "'", CnnKetoan)
        If tb.Rows.Count > 0 Then
            MessageBox.Show("Không thể xóa bản ghi này.", "Thông báo.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim obj As New ClsPhongBan
        If MsgBox("Bạn có thật sự muốn xoá bản ghi này không", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            obj.Delete(txtMaPhong.Text, 3)
            Call LoadData()
        End If
        ' The panel is cleared whether or not the user confirmed.
        Call Clear_Control(Grb)
    End Sub

    Private Sub Lsv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lsv.Click
        With GridView1
            ' A negative handle means no data row is focused, so nothing is copied.
            If .FocusedRowHandle >= 0 Then
                ' Null columns are skipped, which leaves that box's previous text in place.
                If Not IsDBNull(.GetDataRow(.FocusedRowHandle).Item("maphong")) Then txtMaPhong.Text = .GetDataRow(.FocusedRowHandle).Item("maphong")
                If Not IsDBNull(.GetDataRow(.FocusedRowHandle).Item("tenphong")) Then txtTenPhong.Text = .GetDataRow(.FocusedRowHandle).Item("tenphong")
                If Not IsDBNull(.GetDataRow(.FocusedRowHandle).Item("Ghichu")) Then TxtGhiChu.Text = .GetDataRow(.FocusedRowHandle).Item("Ghichu")
                ' ID is kept so a later Update targets this row.
                If Not IsDBNull(.GetDataRow(.FocusedRowHandle).Item("ID")) Then ID = .GetDataRow(.FocusedRowHandle).Item("ID")
            End If
        End With
    End Sub

    Private Sub frmPhongBan_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        Dim dt As New DataTable
        ' Takes the code of the row with the largest ID. On an empty table, IDmoi keeps its
        ' previous value.
        dt = Load_DataTable("Select Maphong from Phong_Ban where ID=(select Max(ID) from Phong_Ban)", CnnKetoan)
        If dt.Rows.Count > 0 Then IDmoi = dt.Rows(0).Item("Maphong")
    End Sub

    Private Sub frmPhongBan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Each Ctrl shortcut calls its handler only while the matching button is enabled, so the
        ' keys follow the same state Ctrl_Enable sets.
        If e.Control = True And e.KeyCode = Keys.U Then
            If btnHuy.Enabled = True Then btnHuy_Click_1(sender, e)
        ElseIf e.Control = True And e.KeyCode = Keys.D Then
            If btnXoa.Enabled = True Then btnXoa_Click_1(sender, e)
        ElseIf e.Control = True And e.KeyCode = Keys.E Then
            If btnSua.Enabled = True Then btnSua_Click_1(sender, e)
        ElseIf e.Control = True And e.KeyCode = Keys.N Then
            If btnThem.Enabled = True Then btnThem_Click_1(sender, e)
        ElseIf e.Control = True And e.KeyCode = Keys.S Then
            If btnCap_nhat.Enabled = True Then btnCap_Nhat_Click(sender, e)
        ElseIf e.Control = True And e.KeyCode = Keys.F4 Then
            If btnThoat.Enabled = True Then btnThoat_Click_1(sender, e)
        End If
    End Sub
End Class
