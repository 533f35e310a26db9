''' <summary>
''' Product-group list (Nhom_SP): add, edit, delete. A group used by a product cannot be deleted.
''' IDmoi holds on close the code of the newest group, for the caller (frmSanpham, F3).
''' </summary>
Public Class frmNhomSP
    Inherits frm_base
    ''' <summary>
    ''' Flag is True after Thêm and False after Sửa or a successful save, and btnCap_nhat uses it to
    ''' choose between Adddnew and Update.
    ''' </summary>
    Dim Flag As Boolean
    ''' <summary>
    ''' Holds the ID of the grid row last clicked, and 0 after Thêm. Update receives it, so an edit
    ''' is applied to that row.
    ''' </summary>
    Dim ID As Integer
    ''' <summary>
    ''' Set only when the form closes, to the Manhom of the row with the highest ID. It stays
    ''' Nothing if Nhom_SP is empty.
    ''' </summary>
    Public IDmoi As String
    Private Sub frmNhomSP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadData()
        Ctrl_QuyenForm(Me)
    End Sub

    Private Sub LoadData()
        Lsv.DataSource = Load_DataTable("SELECT Manhom,Tennhom,Mota,ID From Nhom_SP", CnnKetoan)
        ' The code box is disabled after every reload and only Thêm enables it, so editing an
        ' existing group cannot change its code.
        txtMaNhom.Enabled = False
    End Sub

    ''' <summary>A group needs a valid code and a name; each fault is marked on its box. frmNhomSP_ThemNhanh checks with it too.</summary>
    Friend Shared Function Kiem_Tra(ByVal txtMaNhom As Control, ByVal txtTenNhom As Control, ByVal ErrPro As ErrorProvider) As Boolean
        ' Starts True and each failed check sets it False. Both checks always run, so the code box
        ' and the name box can be marked in the same pass.
        Kiem_Tra = True
        ' The empty test comes first so the message says which fault it is: "" gets "Chưa nhập dữ
        ' liệu.", while non-empty text that CheckFormatId rejects gets "Dữ liệu không hợp lệ.".
        If txtMaNhom.Text.Trim = "" OrElse Not CheckFormatId(txtMaNhom.Text.Trim) Then
            Kiem_Tra = False
            ErrPro.SetError(txtMaNhom, IIf(txtMaNhom.Text.Trim = "", "Chưa nhập dữ liệu.", "Dữ liệu không hợp lệ."))
        End If
        If txtTenNhom.Text.Trim = "" Then
            Kiem_Tra = False
            ErrPro.SetError(txtTenNhom, "Chưa nhập dữ liệu.")
        End If
    End Function

    Private Sub btnThem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click
        Flag = True
        ID = 0
        Clear_Control(Grb)
        Ctrl_Enable(Me, Kieu.Them)
        txtMaNhom.Enabled = True
        txtMaNhom.Focus()
    End Sub

    Private Sub btnSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click
        Flag = False
        Ctrl_Enable(Me, Kieu.Sua)
        txtMaNhom.Enabled = False
        txtTenNhom.Focus()
    End Sub

    Private Sub btnCap_nhat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCap_nhat.Click
        ErrPro.Clear()
        ' Marks left by an earlier attempt are cleared before validating again.
        If Not Kiem_Tra(txtMaNhom, txtTenNhom, ErrPro) Then Exit Sub
        Dim obj As New ClsNhomSP
        Dim trung As Boolean
        If Flag Then
            trung = obj.Adddnew(txtMaNhom.Text.Trim, txtTenNhom.Text.Trim, TxtMota.Text.Trim, 1)
        Else
            trung = obj.Update(txtMaNhom.Text.Trim, txtTenNhom.Text.Trim, TxtMota.Text.Trim, 2, ID)
        End If
        ' A True result means the code already exists. The form stays in add or edit mode so the
        ' user can correct it.
        If trung Then
            MsgBox("Chú ý! Mã nhóm đã tồn tại", MsgBoxStyle.Critical)
            Exit Sub
        End If
        LoadData()
        Ctrl_Enable(Me, Kieu.Capnhat)
        Flag = False
    End Sub

    Private Sub btnHuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHuy.Click
        Ctrl_Enable(Me, Kieu.Huy)
        ErrPro.Clear()
    End Sub

    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        ' A group that any San_pham row still refers to cannot be deleted. Single quotes in the
        ' code are doubled before it goes into the SQL text.
        If Load_DataTable("select 1 from San_pham where Manhom=N'" & txtMaNhom.Text.Replace("'", "''") & "'", CnnKetoan).Rows.Count > 0 Then
            MessageBox.Show("Không thể xóa bản ghi này.", "Thông báo.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If MsgBox("Bạn có thật sự muốn xoá bản ghi này không", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Dim obj As New ClsNhomSP
            obj.Delete(txtMaNhom.Text, 3)
            LoadData()
        End If
        ' The boxes are cleared whether the user confirmed the delete or not.
        Clear_Control(Grb)
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub Lsv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lsv.Click
        ' A negative handle means no data row has focus, so the boxes keep their values.
        If GridView1.FocusedRowHandle < 0 Then Exit Sub
        Dim r As DataRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)
        txtMaNhom.Text = r("Manhom") & ""
        txtTenNhom.Text = r("Tennhom") & ""
        TxtMota.Text = r("Mota") & ""
        ID = r("ID")
    End Sub

    Private Sub frmNhomSP_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        ' Picks the group with the largest ID, which may be a group from before this session if
        ' nothing was added here.
        Dim dt As DataTable = Load_DataTable("Select Manhom from Nhom_SP where ID=(select Max(ID) from Nhom_SP)", CnnKetoan)
        If dt.Rows.Count > 0 Then IDmoi = dt.Rows(0)("Manhom")
    End Sub
End Class
