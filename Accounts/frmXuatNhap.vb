' Maintains the import/export type list in DM_Xuat_Nhap through a grid and an edit group. LoadData
' fills the grid. Clicking a row copies its fields into the edit controls and keeps its id. Add or
' Edit sets the Flag mode and unlocks the group, and Save validates with Kiem_Tra, then inserts or
' updates through ClsDMXuatNhap, reloads and relocks. Edit and Delete use the values from the last
' row click, so a row must be clicked first.
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports system.IO
Imports System.Resources
Imports System.Windows.Forms

Public Class frmXuatNhap
    Inherits frm_base


    ''' <summary>
    ''' True while adding and False while editing. Save chooses Adddnew or Update from it, and a
    ''' successful save resets it to False.
    ''' </summary>
    Dim Flag As Boolean
    ''' <summary>
    ''' Id of the row last clicked in the grid, which is passed to Update. Add resets it to 0.
    ''' </summary>
    Private ID As Short
    Public IDmoi As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Set to True on each successful save and never set back to False in this form, so it shows
    ''' whether at least one save succeeded.
    ''' </summary>
    Public Key As Boolean
    Private Sub frmDMXuatNhat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Ctrl_QuyenForm(Me)
        Call LoadData()
    End Sub
    Private Sub LoadData()
        Dim dtb As New DataTable
        ' The CASE expressions turn the flags into display text: loai 1 becomes 'Nhap' and 0
        ' becomes 'Xuat', while tinhgiamoi 1 becomes 'Co' and 0 becomes an empty string. Lsv_Click
        ' compares against these same texts, so both places must change together.
        dtb = Load_DataTable("SELECT MaXn,tenloai,ID,(case loai when 1 then 'Nhap' when 0 then 'Xuat' end) as loai,(case tinhgiamoi when 1 then 'Co' when 0 then '' end) as tinhgiamoi From DM_Xuat_Nhap", CnnKetoan)
        Me.Lsv.DataSource = dtb
        ' Ensures one radio button is checked: if the export option is not already checked, the
        ' import one is selected.
        If Me.RdbPhieuXuat.Checked Then
            Me.RdbPhieuXuat.Checked = True
        Else : Me.RdbPhieuNhap.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Checks both fields without stopping at the first failure, so both error icons can show at
    ''' once. CheckFormatId runs only when the code is not empty. Returns False if any check failed.
    ''' </summary>
    Private Function Kiem_Tra() As Boolean
        Dim flags As Boolean = True
        If Me.txtMa.Text.Trim = "" Then
            flags = False
            ErrPro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            ErrPro.SetError(Me.txtMa, "Chưa nhập dữ liệu.")
            ErrPro.SetIconAlignment(Me.txtMa, ErrorIconAlignment.MiddleRight)
        Else
            If Not CheckFormatId(Me.txtMa.Text.Trim) Then
                flags = False
                ErrPro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
                ErrPro.SetError(Me.txtMa, "Dữ liệu không hợp lệ.")
                ErrPro.SetIconAlignment(Me.txtMa, ErrorIconAlignment.MiddleRight)
            End If
        End If
        If Me.txtTen.Text.Trim = "" Then
            flags = False
            ErrPro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            ErrPro.SetError(Me.txtTen, "Chưa nhập dữ liệu.")
            ErrPro.SetIconAlignment(Me.txtTen, ErrorIconAlignment.MiddleRight)
        End If
        Return flags
    End Function


    Private Sub btnSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click

        ' The code box is locked because Update identifies the row by the code and ID from the
        ' last grid click.
        Flag = False
        Me.Grb.Enabled = True
        Call Ctrl_Enable(Me, Kieu.Sua)
        Me.RdbPhieuXuat.Enabled = True
        Me.RdbPhieuNhap.Enabled = True
        Me.Chktinhgiamoi.Enabled = True
        Me.txtMa.Enabled = False
        Me.txtTen.Focus()
    End Sub

    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        Dim dtb As DataTable
        ' Any voucher in Phieu_Xuat_Nhap that uses this code blocks the delete. Single quotes are
        ' doubled so a code such as A'B stays inside the N'...' literal.
        dtb = Load_DataTable("select 1 from Phieu_Xuat_Nhap where MaXN=N'" & Replace(Me.txtMa.Text.Trim(), "'", "''") & "'", CnnKetoan)
        If dtb.Rows.Count > 0 Then
            MessageBox.Show("Không thể xóa bản ghi này.", "Thông báo.", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            Dim xn As New ClsDMXuatNhap
            If MsgBox("Bạn có thật sự muốn xoá bản ghi này không", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                xn.Delete(Me.txtMa.Text.Trim, 3)
                LoadData()
            End If
            ' Runs whether or not the user confirmed, so the edit group is emptied even after
            ' answering No.
            Clear_Control(Me.Grb)
        End If
    End Sub

    Private Sub btnHuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHuy.Click
        Me.Grb.Enabled = False
        Call Ctrl_Enable(Me, Kieu.Huy)
        ErrPro.Clear()
    End Sub

    Private Sub btnThem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click
        Flag = True
        ID = 0
        Me.Chktinhgiamoi.Enabled = True
        Clear_Control(Me.Grb)
        Call Ctrl_Enable(Me, Kieu.Them)
        Me.RdbPhieuXuat.Enabled = True
        Me.RdbPhieuNhap.Enabled = True
        Me.txtMa.Enabled = True
        Me.txtMa.Focus()
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub btnCap_nhat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCap_nhat.Click
        ErrPro.Clear()
        If Kiem_Tra() Then
            Dim xn As New ClsDMXuatNhap
            Dim daTonTai As Boolean
            If Flag Then
                ' Adddnew and Update return True when the code already exists. The sub then exits
                ' early and stays in edit mode with the entered values, so the user can correct
                ' them.
                daTonTai = xn.Adddnew(Me.txtMa.Text.Trim, Me.txtTen.Text.Trim, Me.RdbPhieuXuat.Checked, Me.Chktinhgiamoi.Checked, 1)
                If daTonTai Then
                    MsgBox("Chú ý! Mã xuất nhập đã tồn tại", MsgBoxStyle.Critical)
                    Exit Sub
                End If
            Else
                daTonTai = xn.Update(Me.txtMa.Text.Trim, Me.txtTen.Text.Trim, Me.RdbPhieuXuat.Checked, Me.Chktinhgiamoi.Checked, 2, ID)
                If daTonTai Then
                    MsgBox("Chú ý! Mã xuất nhập đã tồn tại", MsgBoxStyle.Critical)
                    Exit Sub
                End If
            End If
            ' Reached only after a successful save. It reloads the grid, returns the buttons to
            ' their idle state and relocks the edit group.
            LoadData()
            Call Ctrl_Enable(Me, Kieu.Capnhat)
            Me.Grb.Enabled = False
            Flag = False
            ErrPro.Clear()
            ' Tells the caller that a code was saved; IDmoi holds it.
            IDmoi = Me.txtMa.Text.Trim
            Key = True
        End If
    End Sub

    Private Sub Lsv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lsv.Click
        ' A negative handle means no data row is focused, so nothing is copied. Loai and
        ' Tinhgiamoi go through Convert.ToString, which turns DBNull into an empty string, so a
        ' null flag falls to the Else branch.
        If Me.GridView1.FocusedRowHandle >= 0 Then
            If Not IsDBNull(Me.GridView1.GetDataRow(Me.GridView1.FocusedRowHandle)("MaXN")) Then
                Me.txtMa.Text = Me.GridView1.GetDataRow(Me.GridView1.FocusedRowHandle)("MaXN")
            End If
            If Not IsDBNull(Me.GridView1.GetDataRow(Me.GridView1.FocusedRowHandle)("Tenloai")) Then
                Me.txtTen.Text = Me.GridView1.GetDataRow(Me.GridView1.FocusedRowHandle)("Tenloai")
            End If
            If Convert.ToString(Me.GridView1.GetDataRow(Me.GridView1.FocusedRowHandle)("Loai")) = "Nhap" Then
                Me.RdbPhieuXuat.Checked = True
            Else
                Me.RdbPhieuNhap.Checked = True
            End If
            If Convert.ToString(Me.GridView1.GetDataRow(Me.GridView1.FocusedRowHandle)("Tinhgiamoi")) = "Co" Then
                Me.Chktinhgiamoi.Checked = True
            Else
                Me.Chktinhgiamoi.Checked = False
            End If
            If Not IsDBNull(Me.GridView1.GetDataRow(Me.GridView1.FocusedRowHandle)("id")) Then
                ID = Me.GridView1.GetDataRow(Me.GridView1.FocusedRowHandle)("id")
            End If
        End If
    End Sub

    Private Sub frmXuatNhap_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Ctrl+U cancels, Ctrl+D deletes, Ctrl+E edits, Ctrl+N adds, Ctrl+S saves and Ctrl+F4
        ' closes. Each shortcut fires only when its button is enabled, so the keys follow the same
        ' mode rules as the buttons.
        If e.Control And e.KeyCode = Keys.U Then
            If Me.btnHuy.Enabled Then btnHuy_Click(sender, e)
        ElseIf e.Control And e.KeyCode = Keys.D Then
            If Me.btnXoa.Enabled Then btnXoa_Click(sender, e)
        ElseIf e.Control And e.KeyCode = Keys.E Then
            If Me.btnSua.Enabled Then btnSua_Click(sender, e)
        ElseIf e.Control And e.KeyCode = Keys.N Then
            If Me.btnThem.Enabled Then btnThem_Click(sender, e)
        ElseIf e.Control And e.KeyCode = Keys.S Then
            If Me.btnCap_nhat.Enabled Then btnCap_nhat_Click(sender, e)
        ElseIf e.Control And e.KeyCode = Keys.F4 Then
            If Me.btnThoat.Enabled Then btnThoat_Click(sender, e)
        End If
    End Sub

End Class 
