Imports System.Data.SqlClient
''' <summary>
''' Quick add of a contact person (Khach_hang) under a trading partner, on the pattern of
''' frmDonVi_ThemNhanh: the opener may preset _MaDonVi; after a save _MaKhachHang holds the new code
''' (empty when nothing was saved).
''' </summary>
Public Class frmKhachHang_ThemNhanh
    Inherits frm_base

    ''' <summary>
    ''' The opener sets this before showing the form; Load puts it into the partner combo as the
    ''' preselected partner.
    ''' </summary>
    Public _MaDonVi As String = ""
    ''' <summary>
    ''' Set only after the insert succeeds, so it stays "" when the user closes with Thoát or the
    ''' insert fails.
    ''' </summary>
    Public _MaKhachHang As String = ""

    ''' <summary>
    ''' The layout is built in code with fixed pixel positions sized for the 430x210 client area set
    ''' in New.
    ''' </summary>
    Friend WithEvents Grb As New GroupBox With {.Dock = DockStyle.Top, .Height = 165}
    Friend WithEvents cmbDonvi As New DevExpress.XtraEditors.LookUpEdit With {.Left = 110, .Top = 20, .Width = 300}
    Friend WithEvents txtTen As New DevExpress.XtraEditors.TextEdit With {.Left = 110, .Top = 50, .Width = 300}
    Friend WithEvents TxtDiaChi As New DevExpress.XtraEditors.TextEdit With {.Left = 110, .Top = 80, .Width = 300}
    Friend WithEvents TxtTel As New DevExpress.XtraEditors.TextEdit With {.Left = 110, .Top = 110, .Width = 150}
    Friend WithEvents btnCap_nhat As New DevExpress.XtraEditors.SimpleButton With {.Text = "Cập nhật", .Left = 250, .Top = 175, .Width = 80}
    Friend WithEvents btnThoat As New DevExpress.XtraEditors.SimpleButton With {.Text = "Thoát", .Left = 335, .Top = 175, .Width = 80}
    Friend WithEvents ErrPro As New ErrorProvider

    Public Sub New()
        MyBase.New()
        Me.Text = "Thêm nhanh người giao dịch"
        Me.ClientSize = New Size(430, 210)
        Me.StartPosition = FormStartPosition.CenterScreen
        Dim nhan() As String = {"Đơn vị", "Tên", "Địa chỉ", "Điện thoại"}
        ' Label i sits at Top 23+30*i, three pixels below its editor; for example, i=2 gives 83,
        ' next to TxtDiaChi at 80.
        For i As Integer = 0 To nhan.Length - 1
            Grb.Controls.Add(New Label With {.Text = nhan(i), .Left = 10, .Top = 23 + 30 * i, .Width = 95})
        Next
        Grb.Controls.AddRange(New Control() {cmbDonvi, txtTen, TxtDiaChi, TxtTel})
        Me.Controls.Add(Grb)
        Me.Controls.AddRange(New Control() {btnCap_nhat, btnThoat})
    End Sub

    Private Sub frmKhachHang_ThemNhanh_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Partners are sorted by name; the preset _MaDonVi is applied right after the list is
        ' filled.
        Load_ComboBox("SELECT Madv,Tendv From Don_vi order by Tendv", cmbDonvi, CnnKetoan, False)
        cmbDonvi.EditValue = _MaDonVi
        ' The rights are those of the contact list.
        Me.Name = "frmKhach_hang"
        ' Ctrl_QuyenForm runs after Name is changed, so it sees "frmKhach_hang".
        Ctrl_QuyenForm(Me)
    End Sub

    Private Sub btnCap_nhat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCap_nhat.Click
        ErrPro.Clear()
        ' Appending "" makes an EditValue of Nothing or DBNull compare as "". Each check exits at
        ' the first missing field, so only one error icon shows at a time.
        If cmbDonvi.EditValue & "" = "" Then
            ErrPro.SetError(cmbDonvi, "Chưa nhập dữ liệu.")
            Exit Sub
        End If
        If txtTen.Text.Trim = "" Then
            ErrPro.SetError(txtTen, "Chưa nhập dữ liệu.")
            Exit Sub
        End If
        ' The new contact code is fetched just before the insert and is the value reported back
        ' through _MaKhachHang.
        Dim ma As String = New clskhachhang().Lay_ma_khach().ToString
        Dim cmd As New SqlCommand("INSERT INTO Khach_hang (Makh, Tenkh, Dia_chi, Tel, Madv) VALUES (@Makh, @Tenkh, @Diachi, @Tel, @Madv)", CnnKetoan)
        cmd.Parameters.AddWithValue("@Makh", ma)
        cmd.Parameters.AddWithValue("@Tenkh", txtTen.Text.Trim)
        cmd.Parameters.AddWithValue("@Diachi", TxtDiaChi.Text)
        cmd.Parameters.AddWithValue("@Tel", TxtTel.Text)
        cmd.Parameters.AddWithValue("@Madv", cmbDonvi.EditValue & "")
        ' On failure the message is shown and the form stays open with the typed values, so the
        ' user can correct them and save again.
        Try
            cmd.ExecuteNonQuery()
            _MaKhachHang = ma
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnThoat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub
End Class
