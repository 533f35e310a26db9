Imports System.Data.SqlClient
''' <summary>
''' Warehouses (Kho_hang): add, edit, delete through Pro_ThemKhohang. As the other catalog screens,
''' Key is True and IDmoi holds the code once a warehouse was added.
''' </summary>
Public Class frmThemKhoHang
    Inherits frm_base

    ''' <summary>
    ''' Set to True only by a successful add in btnCap_nhat_Click and never reset, so once an add
    ''' succeeds it stays True for the rest of the form's life.
    ''' </summary>
    Public Key As Boolean = False
    ''' <summary>
    ''' The trimmed code of the last warehouse added, written together with Key.
    ''' </summary>
    Public IDmoi As String = ""
    ''' <summary>
    ''' Set by btnThem and btnSua. btnCap_nhat turns it into kind 1 (add) or 2 (edit) for Luu.
    ''' </summary>
    Private blnThem As Boolean
    Private idSua As Integer

    Friend WithEvents GridControl1 As New DevExpress.XtraGrid.GridControl With {.Dock = DockStyle.Fill}
    Friend WithEvents GridView1 As New DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' The group is 140 high so it fits the four label rows at 23, 53, 83 and 113 and the edits at
    ''' 20 to 110.
    ''' </summary>
    Friend WithEvents Grb As New GroupBox With {.Name = "Grb", .Dock = DockStyle.Top, .Height = 140}
    Friend WithEvents txtMa As New DevExpress.XtraEditors.TextEdit With {.Left = 110, .Top = 20, .Width = 120}
    Friend WithEvents txtTen As New DevExpress.XtraEditors.TextEdit With {.Left = 110, .Top = 50, .Width = 300}
    Friend WithEvents txtDiachi As New DevExpress.XtraEditors.TextEdit With {.Left = 110, .Top = 80, .Width = 300}
    Friend WithEvents txtThukho As New DevExpress.XtraEditors.TextEdit With {.Left = 110, .Top = 110, .Width = 300}
    Friend WithEvents pnl As New Panel With {.Dock = DockStyle.Bottom, .Height = 36}
    Friend WithEvents btnThem As New DevExpress.XtraEditors.SimpleButton With {.Text = "Thêm", .Left = 10, .Top = 6, .Width = 75}
    Friend WithEvents btnSua As New DevExpress.XtraEditors.SimpleButton With {.Text = "Sửa", .Left = 90, .Top = 6, .Width = 75}
    Friend WithEvents btnXoa As New DevExpress.XtraEditors.SimpleButton With {.Text = "Xóa", .Left = 170, .Top = 6, .Width = 75}
    Friend WithEvents btnCap_nhat As New DevExpress.XtraEditors.SimpleButton With {.Text = "Cập nhật", .Left = 250, .Top = 6, .Width = 75}
    Friend WithEvents btnHuy As New DevExpress.XtraEditors.SimpleButton With {.Text = "Hủy bỏ", .Left = 330, .Top = 6, .Width = 75}
    Friend WithEvents btnThoat As New DevExpress.XtraEditors.SimpleButton With {.Text = "Thoát", .Left = 410, .Top = 6, .Width = 75}

    ''' <summary>
    ''' The layout is built in code. The Fill grid is added before the Top group and the Bottom
    ''' panel, so docking gives those two their edges first and the grid takes the space left.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.Text = "Kho hàng"
        Me.ClientSize = New Size(500, 400)
        Dim nhan() As String = {"Mã kho", "Tên kho", "Địa chỉ", "Thủ kho"}
        For i As Integer = 0 To nhan.Length - 1
            ' Each label sits 3 pixels below its edit. For example, i = 2 gives Top 83, beside
            ' txtDiachi at 80.
            Grb.Controls.Add(New Label With {.Text = nhan(i), .Left = 10, .Top = 23 + 30 * i, .Width = 95})
        Next
        Grb.Controls.AddRange(New Control() {txtMa, txtTen, txtDiachi, txtThukho})
        pnl.Controls.AddRange(New Control() {btnThem, btnSua, btnXoa, btnCap_nhat, btnHuy, btnThoat})
        GridControl1.MainView = GridView1
        GridView1.OptionsBehavior.Editable = False
        Me.Controls.Add(GridControl1)
        Me.Controls.Add(Grb)
        Me.Controls.Add(pnl)
    End Sub

    Private Sub frmThemKhoHang_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadKho()
        ' The screen starts in the same state it returns to after a save.
        Ctrl_Enable(Me, Kieu.Capnhat)
    End Sub

    Private Sub LoadKho()
        ' ID is loaded with the visible columns so that a row click can fill idSua.
        GridControl1.DataSource = Load_DataTable("SELECT ID, MaKho, TenKho, DiaChi, TenThuKho FROM Kho_hang ORDER BY MaKho", CnnKetoan)
    End Sub

    Private Sub GridView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.Click
        Dim r As DataRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)
        ' Clicks are ignored while the edit group is enabled, so a click during an add or edit
        ' does not overwrite what was typed.
        If r Is Nothing OrElse Grb.Enabled Then Exit Sub
        idSua = r("ID")
        ' Appending "" turns a DBNull cell into an empty string.
        txtMa.Text = r("MaKho") & ""
        txtTen.Text = r("TenKho") & ""
        txtDiachi.Text = r("DiaChi") & ""
        txtThukho.Text = r("TenThuKho") & ""
    End Sub

    Private Function Luu(ByVal kieu As Byte) As Boolean
        Dim cmd As New SqlCommand("Pro_ThemKhohang", CnnKetoan)
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.AddWithValue("@MaKho", txtMa.Text.Trim)
        cmd.Parameters.AddWithValue("@TenKho", txtTen.Text.Trim)
        cmd.Parameters.AddWithValue("@DiaChi", txtDiachi.Text)
        cmd.Parameters.AddWithValue("@TenThuKho", txtThukho.Text)
        cmd.Parameters.AddWithValue("@ID", idSua)
        cmd.Parameters.AddWithValue("@Kieu", kieu)
        ' The bit parameter is output only. Its value can be read only after ExecuteNonQuery
        ' returns.
        cmd.Parameters.Add("@Check", SqlDbType.Bit).Direction = ParameterDirection.Output
        Try
            cmd.ExecuteNonQuery()
            Return CBool(cmd.Parameters("@Check").Value)
        Catch ex As Exception
            MsgBox(ex.Message)
            ' Any error counts as not saved, so btnCap_nhat stops and keeps the form in edit mode.
            Return True
        End Try
    End Function

    Private Sub btnThem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnThem.Click
        Ctrl_Enable(Me, Kieu.Them)
        blnThem = True
        Clear_Control(Grb)
        txtMa.Focus()
    End Sub

    Private Sub btnSua_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSua.Click
        ' Editing needs a focused row. The values edited and idSua come from the last
        ' GridView1_Click.
        If GridView1.GetDataRow(GridView1.FocusedRowHandle) Is Nothing Then Exit Sub
        Ctrl_Enable(Me, Kieu.Sua)
        blnThem = False
    End Sub

    Private Sub btnHuy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHuy.Click
        Ctrl_Enable(Me, Kieu.Huy)
    End Sub

    Private Sub btnCap_nhat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCap_nhat.Click
        If txtMa.Text.Trim = "" Or txtTen.Text.Trim = "" Then
            MsgBox("Bạn chưa nhập mã và tên kho.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' A True result from Luu is shown as a duplicate code, whatever the cause.
        If Luu(IIf(blnThem, 1, 2)) Then
            MsgBox("Chú ý! Mã kho đã tồn tại", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Only adds publish Key and IDmoi. Edits leave them as they were.
        If blnThem Then
            Key = True
            IDmoi = txtMa.Text.Trim
        End If
        Ctrl_Enable(Me, Kieu.Capnhat)
        LoadKho()
    End Sub

    Private Sub btnXoa_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        ' The code to delete is taken from txtMa, not from the focused grid row.
        If txtMa.Text.Trim = "" Then Exit Sub
        ' Any voucher on this warehouse code blocks the delete.
        Dim cmd As New SqlCommand("SELECT COUNT(*) FROM Phieu_Xuat_Nhap WHERE Makho = @Makho", CnnKetoan)
        cmd.Parameters.AddWithValue("@Makho", txtMa.Text.Trim)
        If CInt(cmd.ExecuteScalar()) > 0 Then
            MsgBox("Kho hàng đã có phiếu xuất nhập, bạn không thể xóa.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If MsgBox("Bạn có thật sự muốn xoá kho này không", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' The grid is reloaded whatever Luu returns.
            Luu(3)
            LoadKho()
        End If
    End Sub

    Private Sub btnThoat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub
End Class
