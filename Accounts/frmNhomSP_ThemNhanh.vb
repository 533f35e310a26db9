''' <summary>
''' Quick add of a product group from frmSanpham; _MaNhomSanPham holds the new code after a save,
''' "" otherwise. It takes the rights of frmNhomSP.
''' </summary>
Public Class frmNhomSP_ThemNhanh
    Public _MaNhomSanPham As String = ""
    Private Sub frmNhomSP_ThemNhanh_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Name = "frmNhomSP"
        Ctrl_QuyenForm(Me)
        btnCap_nhat.Enabled = btnThem.Enabled
    End Sub

    Private Sub btnCap_nhat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCap_nhat.Click
        ErrPro.Clear()
        If Not frmNhomSP.Kiem_Tra(txtMaNhom, txtTenNhom, ErrPro) Then Exit Sub
        Dim obj As New ClsNhomSP
        If obj.Adddnew(txtMaNhom.Text.Trim, txtTenNhom.Text.Trim, TxtMota.Text.Trim, 1) Then
            MsgBox("Chú ý! Mã nhóm đã tồn tại", MsgBoxStyle.Critical)
            Exit Sub
        End If
        _MaNhomSanPham = txtMaNhom.Text.Trim
        Me.Close()
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub
End Class
