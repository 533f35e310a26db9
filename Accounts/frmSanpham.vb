' Lists the San_pham rows, joined to Nhom_Sp and Bao_hanh, in a grid, and adds, edits and deletes
' them; on each add it also creates and seeds the matching stock rows. The flag field marks add
' mode (True) against edit mode (False). While adding, picking a group in CmbManhom builds the
' next free Masp through CmbManhom_EditValueChanged and lay_ma_SP, and btnCap_nhat_Click builds it
' again just before saving. Clicking a grid row copies that row into the edit fields and into ID,
' which Update then uses. The grid can be filtered by group and exported to an Excel workbook.
Imports Common
Imports Microsoft.Office.Interop
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Data
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Public Class frmSanpham
    Inherits frm_base
    ''' <summary>
    ''' True in add mode (set by btnThem, cleared by btnSua and after each save); only then does
    ''' choosing a group generate a new Masp.
    ''' </summary>
    Dim flag As Boolean
    ''' <summary>
    ''' True while the form loads and while btnThem resets fields, so that setting
    ''' CmbManhom.EditValue then does not start code generation.
    ''' </summary>
    Dim BlnState As Boolean
    ''' <summary>
    ''' id column of the row last clicked in the grid; passed to Update in edit mode and reset to 0
    ''' on add.
    ''' </summary>
    Dim ID As Short
    ''' <summary>
    ''' Set on close to the Masp of the row with the highest ID, but only if a save happened (Key).
    ''' </summary>
    Public IDmoi As String
    Public Key As Boolean
    ''' <summary>
    ''' Numeric part of the highest existing code in the chosen group, as text; empty when the group
    ''' has none.
    ''' </summary>
    Dim Strmasp_ As String
    ''' <summary>
    ''' Chosen group code plus a dash, the prefix of every generated Masp.
    ''' </summary>
    Dim Strmanhom_ As String
    ''' <summary>
    ''' InitFilter runs before loaddata so the grid opens already filtered on the finish column.
    ''' </summary>
    Private Sub frmSanpham_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BlnState = True
        InitFilter()
        Call loaddata()
        Ctrl_QuyenForm(Me)
        BlnState = False
        ' These four controls are enabled after Ctrl_QuyenForm has run, so they end up enabled
        ' whatever that call set for them.
        CmbManhom.Enabled = True
        chkXemSP.Enabled = True
        btnImports.Enabled = True
        btnExports.Enabled = True
    End Sub
    ''' <summary>
    ''' Rebinds the grid to every San_pham row and reloads the group, warranty and warehouse lists;
    ''' called after each save, delete, cancel and import.
    ''' </summary>
    Private Sub loaddata()
        Dim tbsp As New DataTable
        tbsp = Load_DataTable("select San_pham.Masp,San_pham.Manhom,San_pham.tensp,San_pham.DonVT,San_pham.SL_Toithieu,San_pham.Mota,Bao_hanh.Mabh,Bao_hanh.tenbh as BH,San_pham.id,nhom_sp.Tennhom,San_pham.Mahanghoa,San_pham.Barcode,san_pham.finish  from San_pham inner join Nhom_Sp on san_pham.manhom = nhom_sp.manhom left join Bao_hanh on san_pham.bh=Bao_hanh.mabh", cnnKetoan)
        Lsv.DataSource = tbsp
        Call Load_ComboBox("Select Manhom,Tennhom from nhom_sp ", CmbManhom, cnnKetoan, False)
        Call Load_ComboBox("Select MaBH,TenBH from Bao_hanh", cmbBaohanh, cnnKetoan, False)
        Call Load_ComboBox("Select Makho,Tenkho from Kho_hang", cmbkho, cnnKetoan, False)
        Dim Dt_Makho As New DataTable
        ' The warehouse list defaults to the first row this query returns; on an empty Kho_hang
        ' the list keeps no value.
        Dt_Makho = Load_DataTable("select top 1 Makho from kho_hang", cnnKetoan)
        If Dt_Makho.Rows.Count > 0 Then cmbkho.EditValue = Dt_Makho.Rows(0)("Makho")
        CmbManhom.Enabled = True
        TxtDonVT.Enabled = True
        Txtmota.Enabled = True
        TxtTensp.Enabled = True
        btnCap_nhat.Enabled = False
        btnHuy.Enabled = False
    End Sub

    ''' <summary>
    ''' Runs every check rather than stopping at the first, so each failing field gets its own error
    ''' icon; returns False if any check failed.
    ''' </summary>
    Private Function Kiem_Tra() As Boolean
        Kiem_Tra = True
        If TxtTensp.Text.Trim = "" Then
            Kiem_Tra = False
            Errpro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            Errpro.SetError(TxtTensp, "Chưa nhập dữ liệu.")
            Errpro.SetIconAlignment(TxtTensp, ErrorIconAlignment.MiddleRight)
        End If
        If CmbManhom.EditValue = "" Then
            Kiem_Tra = False
            Errpro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            Errpro.SetError(CmbManhom, "Chưa nhập dữ liệu.")
            Errpro.SetIconAlignment(CmbManhom, ErrorIconAlignment.MiddleRight)
        End If
        If txtMahanghoa.Text.Trim = "" Then
            Kiem_Tra = False
            Errpro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            Errpro.SetError(txtMahanghoa, "Chưa nhập dữ liệu.")
            Errpro.SetIconAlignment(txtMahanghoa, ErrorIconAlignment.MiddleRight)
        Else
            Dim Strcheck As String
            Dim i As Long
            Dim tblcheck As New DataTable
            ' Reads the Mahanghoa of every other row, with nulls turned into "", and compares each
            ' with the entered text; in add mode TxtMasp holds an unsaved code, so all rows are
            ' compared. Example: entering "AB-5" when another row already has "AB-5" fails with
            ' the duplicate message.
            Strcheck = "Select isnull(Mahanghoa,'')Mahanghoa from San_pham Where Masp <> '" & SqlText(TxtMasp.Text.Trim) & "'"
            tblcheck = Load_DataTable(Strcheck, cnnKetoan)
            If tblcheck.Rows.Count > 0 Then
                For i = 0 To tblcheck.Rows.Count - 1
                    If tblcheck.Rows(i)("Mahanghoa") = txtMahanghoa.Text.Trim Then
                        Kiem_Tra = False
                        Errpro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
                        Errpro.SetError(txtMahanghoa, "Mã hàng hoá đã có")
                        Errpro.SetIconAlignment(txtMahanghoa, ErrorIconAlignment.MiddleRight)
                    End If
                Next
            End If

        End If

    End Function

    Private Sub btnThem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click
        ' BlnState stays True while the fields are cleared, so blanking CmbManhom does not
        ' generate a code.
        BlnState = True
        flag = True
        ID = 0
        CmbManhom.EditValue = ""
        cmbBaohanh.EditValue = "0"
        TxtDonVT.Text = ""
        TxtMasp.Text = ""
        Txtmota.Text = ""
        TxtTensp.Text = ""
        txttoithieu.Text = ""
        Txtmavach.Text = ""
        txtMahanghoa.Text = ""
        spton.Value = 0
        spban.Value = 0
        spnhap.Value = 0
        GroupBox1.Enabled = True
        TxtMasp.Enabled = False
        Ctrl_Enable(Me, Kieu.Them)
        chkXemSP.Enabled = True
        BlnState = False
        btnImports.Enabled = False
        btnExports.Enabled = False
        CmbManhom.Focus()
    End Sub

    Private Sub btnxoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        Dim sano As New clssanpham
        Dim sanoTk As New ClsThem_moi_Ton_Kho
        ' Deletes only when kiemtrasp finds no chi_tiet_pxn use of this Masp; the San_pham row and
        ' its stock rows are removed together.
        If kiemtrasp() = False Then
            If MsgBox(" Bạn có muốn xoá thật không?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Call sano.Delete(TxtMasp.Text, 3)
                sanoTk.Delete(TxtMasp.Text, 2)
                Call loaddata()
            End If
        End If
        ' The fields are cleared whether or not the delete went ahead.
        CmbManhom.EditValue = ""
        cmbBaohanh.EditValue = "0"
        TxtDonVT.Text = ""
        TxtMasp.Text = ""
        Txtmota.Text = ""
        TxtTensp.Text = ""
        txtMahanghoa.Text = ""
        txttoithieu.Text = ""
        spton.Value = 0
        spban.Value = 0
        spnhap.Value = 0
    End Sub

    Private Sub btnSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click
        flag = False
        Ctrl_Enable(Me, Kieu.Sua)
        btnImports.Enabled = False
        btnExports.Enabled = False
        chkXemSP.Enabled = True
        GroupBox1.Enabled = True
        TxtMasp.Enabled = False
        CmbManhom.Focus()
    End Sub

    Private Sub btnHuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHuy.Click
        Call Ctrl_Enable(Me, Kieu.Huy)
        btnImports.Enabled = True
        btnExports.Enabled = True
        chkXemSP.Enabled = True
        CmbManhom.EditValue = ""
        cmbBaohanh.EditValue = "0"
        TxtDonVT.Text = ""
        TxtMasp.Text = ""
        Txtmota.Text = ""
        TxtTensp.Text = ""
        txttoithieu.Text = ""
        txtMahanghoa.Text = ""
        ' Reloading also disables the save and cancel buttons again.
        Call loaddata()
        Errpro.Clear()
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves the fields as a new row (flag True) or as an update of the clicked row, then returns
    ''' the form to browse mode.
    ''' </summary>
    Private Sub btnCap_nhat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCap_nhat.Click
        Errpro.Clear()
        If Kiem_Tra() = False Then Exit Sub
        Dim sano As New clssanpham
        If flag Then
            ' Builds the code again from the stored prefix and number; because lay_ma_SP probes
            ' forward, a code taken since the group was picked is skipped.
            TxtMasp.Text = lay_ma_SP(Strmasp_, Strmanhom_)
            ' A True result from Addnew is treated as the code already existing; False is success.
            If sano.Addnew(TxtMasp.Text.Trim, CmbManhom.EditValue, TxtTensp.Text.Trim, TxtDonVT.Text.Trim, Txtmota.Text.Trim, cmbBaohanh.EditValue, txtMahanghoa.Text.Trim, IIf(Txtmavach.Text.Trim = "", "0", Txtmavach.Text), txttoithieu.Text.Trim, 1) Then
                MsgBox("Chú ý! Mã sản phẩm đã tồn tại ", MsgBoxStyle.Critical)
            Else
                Dim Tk_TonKho As New ClsThem_moi_Ton_Kho
                ' Stock rows are seeded only when AddNew returns False, the success result used
                ' for Addnew as well.
                If Not Tk_TonKho.AddNew(TxtMasp.Text.Trim, 0, 0, 1) Then
                    If cmbkho.EditValue <> "" Then
                        Dim st As String = "update ton_khobackup set toncuoi='" & spton.Value & "',Dongia='" & spnhap.Value & "' where masp='" & SqlText(TxtMasp.Text) & "' and makho='" & SqlText(cmbkho.EditValue) & "' "
                        ' ton_kho is written, with opening and closing quantity and prices from
                        ' the spin editors, only when Command_Exc returns 0 for the ton_khobackup
                        ' update.
                        If Command_Exc(st, cnnKetoan) = 0 Then
                            Dim Strr As String = "update ton_kho set tondau='" & spton.Value & "',toncuoi='" & spton.Value & "',Dongia='" & spnhap.Value & "',Giabankhachle='" & spban.Value & "' where masp='" & SqlText(TxtMasp.Text) & "' and makho='" & SqlText(cmbkho.EditValue) & "' "
                            Command_Exc(Strr, cnnKetoan)
                        End If
                    End If


                End If
                Call update_tinhtrang()
            End If
        Else
            If sano.Update(TxtMasp.Text.Trim, CmbManhom.EditValue, TxtTensp.Text.Trim, TxtDonVT.Text.Trim, Txtmota.Text.Trim, cmbBaohanh.EditValue, txtMahanghoa.Text.Trim, IIf(Txtmavach.Text.Trim = "", "0", Txtmavach.Text), txttoithieu.Text.Trim, 2, ID) Then
                MsgBox("Chú ý! Mã sản phẩm đã tồn tại", MsgBoxStyle.Critical)
            Else
                Call update_tinhtrang()
            End If
        End If
        Call loaddata()
        Call Ctrl_Enable(Me, Kieu.Capnhat)
        btnImports.Enabled = True
        btnExports.Enabled = True
        chkXemSP.Enabled = True
        flag = False
        Errpro.Clear()
        ' Key tells the Closed handler to publish the newest Masp in IDmoi.
        Key = True
        CmbManhom.Enabled = True

    End Sub

    Private Sub Lsv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lsv.Click
        ' A negative handle means no data row is focused, such as a group row or an empty grid.
        If GridView1.FocusedRowHandle < 0 Then Exit Sub
        ' Each column is copied only when it is not DBNull; most editors are blanked otherwise,
        ' but Masp and Manhom keep their old value.
        If Not IsDBNull(GridView1.GetDataRow(GridView1.FocusedRowHandle)("Masp")) Then TxtMasp.Text = GridView1.GetDataRow(GridView1.FocusedRowHandle)("Masp")
        If Not IsDBNull(GridView1.GetDataRow(GridView1.FocusedRowHandle)("Manhom")) Then CmbManhom.EditValue = GridView1.GetDataRow(GridView1.FocusedRowHandle)("Manhom")
        If Not IsDBNull(GridView1.GetDataRow(GridView1.FocusedRowHandle)("Mahanghoa")) Then txtMahanghoa.Text = GridView1.GetDataRow(GridView1.FocusedRowHandle)("Mahanghoa") Else txtMahanghoa.Text = ""
        If Not IsDBNull(GridView1.GetDataRow(GridView1.FocusedRowHandle)("Tensp")) Then TxtTensp.Text = GridView1.GetDataRow(GridView1.FocusedRowHandle)("Tensp") Else TxtTensp.Text = ""
        If Not IsDBNull(GridView1.GetDataRow(GridView1.FocusedRowHandle)("DonVT")) Then TxtDonVT.Text = GridView1.GetDataRow(GridView1.FocusedRowHandle)("DonVT") Else TxtDonVT.Text = ""
        If Not IsDBNull(GridView1.GetDataRow(GridView1.FocusedRowHandle)("Mabh")) Then cmbBaohanh.EditValue = GridView1.GetDataRow(GridView1.FocusedRowHandle)("Mabh") Else cmbBaohanh.EditValue = "0"
        cmbBaohanh.CancelPopup()
        If Not IsDBNull(GridView1.GetDataRow(GridView1.FocusedRowHandle)("mota")) Then Txtmota.Text = GridView1.GetDataRow(GridView1.FocusedRowHandle)("mota") Else Txtmota.Text = ""
        If Not IsDBNull(GridView1.GetDataRow(GridView1.FocusedRowHandle)("ID")) Then ID = GridView1.GetDataRow(GridView1.FocusedRowHandle)("ID")
        If Not IsDBNull(GridView1.GetDataRow(GridView1.FocusedRowHandle)("Barcode")) Then Txtmavach.Text = GridView1.GetDataRow(GridView1.FocusedRowHandle)("Barcode") Else Txtmavach.Text = ""
        If Not IsDBNull(GridView1.GetDataRow(GridView1.FocusedRowHandle)("SL_Toithieu")) Then txttoithieu.Text = GridView1.GetDataRow(GridView1.FocusedRowHandle)("SL_Toithieu") Else txttoithieu.Text = ""
        If Not IsDBNull(GridView1.GetDataRow(GridView1.FocusedRowHandle)("finish")) Then Chk_nkd.Checked = GridView1.GetDataRow(GridView1.FocusedRowHandle)("finish") Else Chk_nkd.Checked = False
        ' The stock spin editors are used only when adding, so they are zeroed on every row click.
        spton.Value = 0
        spban.Value = 0
        spnhap.Value = 0
    End Sub

    Private Sub CmbManhom_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CmbManhom.Text = ""
    End Sub

    ''' <summary>
    ''' Stores Chk_nkd as finish 1 or 0 on the current Masp; runs after each successful add or
    ''' update.
    ''' </summary>
    Private Sub update_tinhtrang()
        Dim Strfinish As String = ""
        Strfinish = "update san_pham set finish=" & IIf(Chk_nkd.Checked = True, 1, 0) & "  where masp='" & SqlText(TxtMasp.Text) & "'"
        Command_Exc(Strfinish, cnnKetoan)
    End Sub

    ''' <summary>
    ''' Doubles single quotes so the value stays inside its quoted SQL literal; Nothing and DBNull
    ''' become "".
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Return CStr(value).Replace("'", "''")
    End Function

    ''' <summary>
    ''' Returns strManhom plus one more than the digits in strMasp, moving up until no San_pham row
    ''' has that code. Example: strMasp "12" and strManhom "AB-" give 13; if "AB-13" exists, "AB-14"
    ''' is returned. With no digits the numbering starts at 1.
    ''' </summary>
    Private Function lay_ma_SP(ByVal strMasp As String, ByVal strManhom As String) As String
        Dim tbl As New DataTable
        Dim i As Integer
        Dim Kiemtra As Boolean
        If Len(strMasp) > 0 Then
            For i = 1 To Len(strMasp)
                ' Non-digit characters are dropped, so only the digits of strMasp count.
                If IsNumeric(Mid(strMasp, i, 1)) = True Then lay_ma_SP = lay_ma_SP & Mid(strMasp, i, 1)
            Next
        End If

        If IsNumeric(lay_ma_SP) = True Then
            ' The return variable is a String, so Val's sum is stored back as text.
            lay_ma_SP = Val(lay_ma_SP) + 1
        Else
            lay_ma_SP = 1
        End If

        Do While Kiemtra = False

            ' Each pass runs one query until a free code is found.
            Dim _strSQL As String = "select masp from san_pham WHERE masp='" & SqlText(strManhom & lay_ma_SP) & "'"
            tbl = Load_DataTable(_strSQL, cnnKetoan)
            If tbl.Rows.Count > 0 Then
                lay_ma_SP = Val(lay_ma_SP) + 1
            Else
                Kiemtra = True
            End If
        Loop

        Return strManhom & lay_ma_SP
    End Function

    Private Sub CmbManhom_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbManhom.EditValueChanged
        Dim tbl As New DataTable
        Dim tblsoTT As New DataTable
        Dim S As String
        If flag And Not BlnState Then
            ' Asks for the highest number after the group code and its dash; lay_ma_SP adds one
            ' and probes forward to a free code. A group with no such code starts at 1.
            Strmasp_ = ""
            ' Example: for group "AB" and masp "AB-7", len(masp) minus 3 leaves 1, so right()
            ' yields "7".
            S = "select max(cast(right(masp,len(masp)-" & Len(Trim(CmbManhom.EditValue)) + 1 & ") as int)) as Masp from san_pham where Manhom='" & SqlText(CmbManhom.EditValue) & "' and masp like '" & SqlText(CmbManhom.EditValue) & "-%'"
            tbl = Load_DataTable(S, cnnKetoan)
            If tbl.Rows.Count > 0 Then
                If Not IsDBNull(tbl.Rows(0)("Masp")) Then
                    Strmasp_ = tbl.Rows(0)("Masp")
                End If
            End If
            ' The prefix is kept in fields so btnCap_nhat_Click can build the code again at save
            ' time.
            Strmanhom_ = CmbManhom.EditValue + "-"
            TxtMasp.Text = lay_ma_SP(Strmasp_, Strmanhom_)

            ' The new Masp is also offered as the default Mahanghoa.
            txtMahanghoa.Text = TxtMasp.Text
            Label8.Text = Strmanhom_
        End If
        ' Keeps the grid filter in step with the chosen group while chkXemSP is ticked.
        If chkXemSP.Checked = True Then
            Call chkXemSP_CheckedChanged(sender, e)
        End If
    End Sub

    Private Sub CmbManhom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbManhom.KeyDown
        ' F3 opens frmNhomSP, reloads the group list and selects f.IDmoi; in add mode that
        ' selection starts code generation.
        If e.KeyCode = Keys.F3 Then
            Dim f As New frmNhomSP
            f.ShowDialog()
            Call Load_ComboBox("Select Manhom,Tennhom from nhom_sp order by tennhom", CmbManhom, cnnKetoan, False)
            CmbManhom.EditValue = f.IDmoi
        End If
    End Sub

    Private Sub frmSanpham_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        If Key = True Then
            Dim tbl As New DataTable
            ' The row with the highest ID is taken as the one saved last.
            tbl = Load_DataTable("Select Masp from San_pham where ID=(select Max(ID) from San_pham)", cnnKetoan)
            If tbl.Rows.Count > 0 Then
                IDmoi = tbl.Rows(0)("Masp")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True, after showing a warning, when TxtMasp matches any masp in chi_tiet_pxn joined
    ''' to phieu_xuat_nhap; with no match it returns the default False, which lets the delete go
    ''' ahead.
    ''' </summary>
    Private Function kiemtrasp() As Boolean
        Dim Masp As String
        Dim ds As New DataTable
        ds = Load_DataTable("select masp from chi_tiet_pxn  inner join phieu_xuat_nhap  on idsophieu=idphieuxn group by masp", cnnKetoan)
        For I As Integer = 0 To ds.Rows.Count - 1
            If ds.Rows.Count > 0 Then
                Masp = ds.Rows(I)("masp")
            End If
            If TxtMasp.Text = Masp Then
                MsgBox("Không thể xóa sản phẩm này!", MsgBoxStyle.Critical, "Cảnh báo!")
                Return True
            End If
        Next
    End Function

    Private Sub cmbBaohanh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbBaohanh.KeyDown
        ' Delete clears the warranty selection to "".
        If e.KeyCode = Keys.Delete Then
            cmbBaohanh.EditValue = ""
        End If
    End Sub

    Private Sub frmSanpham_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Ctrl+U, D, E, N, S and F4 run cancel, delete, edit, add, save and exit, each only while
        ' its button is enabled, so a shortcut follows the same state as the buttons.
        If e.Control And e.KeyCode = Keys.U Then
            If btnHuy.Enabled = True Then
                btnHuy_Click(sender, e)
            End If
        ElseIf e.Control And e.KeyCode = Keys.D Then
            If btnXoa.Enabled = True Then
                btnxoa_Click(sender, e)
            End If
        ElseIf e.Control And e.KeyCode = Keys.E Then
            If btnSua.Enabled = True Then
                btnSua_Click(sender, e)
            End If
        ElseIf e.Control And e.KeyCode = Keys.N Then
            If btnThem.Enabled = True Then
                btnThem_Click(sender, e)
            End If
        ElseIf e.Control And e.KeyCode = Keys.S Then
            If btnCap_nhat.Enabled = True Then
                btnCap_nhat_Click(sender, e)
            End If
        ElseIf e.Control And e.KeyCode = Keys.F4 Then
            If btnThoat.Enabled = True Then
                btnThoat_Click(sender, e)
            End If
        End If
    End Sub

    Private Sub CmbManhom_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles CmbManhom.ButtonClick
        ' Only the Glyph button opens the quick-add dialog; the list is reloaded and the new group
        ' selected only when the dialog returns a code that is not blank.
        If e.Button.Kind = ButtonPredefines.Glyph Then
            Dim NhomNhanh As New frmNhomSP_ThemNhanh
            NhomNhanh.ShowDialog()
            If NhomNhanh._MaNhomSanPham.Trim <> "" Then
                Call Load_ComboBox("Select Manhom,Tennhom from nhom_sp order by tennhom ", CmbManhom, cnnKetoan, False)
                CmbManhom.EditValue = NhomNhanh._MaNhomSanPham
            End If
        End If
    End Sub

    '-------------------------------------------------test xem sn_pham theo nhom_sp---------------------------------------------------

    Private Sub chkXemSP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkXemSP.CheckedChanged
        Dim tbsp As New DataTable
        ' When ticked with no group selected, the grid is left as it is; when unticked, it shows
        ' every row ordered by group name and then product name.
        If chkXemSP.Checked = True Then
            If CmbManhom.EditValue <> "" Then
                tbsp = Load_DataTable("select San_pham.Masp,San_pham.Manhom,San_pham.tensp,San_pham.DonVT,San_pham.SL_Toithieu,San_pham.Mota,Bao_hanh.Mabh,Bao_hanh.tenbh as BH,San_pham.id,nhom_sp.Tennhom,San_pham.Mahanghoa,San_pham.Barcode,san_pham.finish from San_pham inner join Nhom_Sp on san_pham.manhom = nhom_sp.manhom left join Bao_hanh on san_pham.bh=Bao_hanh.mabh where san_pham.manhom= '" & SqlText(CmbManhom.EditValue) & "' order by nhom_sp.Tennhom,San_pham.tensp", cnnKetoan)
                Lsv.DataSource = tbsp
            End If
        Else
            tbsp = Load_DataTable("select San_pham.Masp,San_pham.Manhom,San_pham.tensp,San_pham.DonVT,San_pham.SL_Toithieu,San_pham.Mota,Bao_hanh.Mabh,Bao_hanh.tenbh as BH,San_pham.id,nhom_sp.Tennhom,San_pham.Mahanghoa,San_pham.Barcode,san_pham.finish from San_pham inner join Nhom_Sp on san_pham.manhom = nhom_sp.manhom left join Bao_hanh on san_pham.bh=Bao_hanh.mabh order by nhom_sp.Tennhom,San_pham.tensp", cnnKetoan)
            Lsv.DataSource = tbsp
        End If
    End Sub


    ''' <summary>
    ''' Writes the rows the grid currently holds, filtered or not, to an .xls file: a merged title
    ''' in row 1, the date in row 2, headers in row 4 and data from row 5.
    ''' </summary>
    Private Sub btnExports_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExports.Click
        Dim Kq As Boolean = False
        Dim saved As New SaveFileDialog
        saved.Filter = "Excel Files|*.xls"
        If saved.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim strfilename As String = saved.FileName
            Dim Dt As DataTable
            Dt = Lsv.DataSource

            Dim iRow As Integer
            Dim jRow As Integer
            Dim exApp As New Microsoft.Office.Interop.Excel.ApplicationClass
            Dim exBook As Excel.Workbook
            exBook = exApp.Workbooks.Add
            Dim exSheet As Excel.Worksheet
            exSheet = exBook.ActiveSheet
            Try
                ' The empty workbook is saved first so a path that cannot be written closes Excel
                ' before anything else is written.
                exBook.SaveAs(strfilename)
            Catch ex As Exception
                exBook.Close(False)
                exApp.Quit()
                Exit Sub
            End Try

            Dim iRowBegin As Short
            iRowBegin = 4
            iRow = 0

            iRow = iRowBegin
            exSheet.Cells(1, 1) = "DANH SÁCH SẢN PHẨM"

            exSheet.Range("A1", "I1").Font.Bold = True
            exSheet.Range("A1", "I1").Font.Size = 18
            exSheet.Range("A1", "I1").HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
            exSheet.Range("A1", "I1").MergeCells = True

            exSheet.Cells(2, 1) = "Ngày: " & DateTime.Now.ToString("dd/MM/yyyy")
            exSheet.Range("A2", "I2").MergeCells = True

            exApp.Cells(iRowBegin, 1) = "Mã SP"
            exApp.Cells(iRowBegin, 2) = "Mã hàng hoá" 'Mahanghoa
            exApp.Cells(iRowBegin, 3) = "Mã vạch"
            exApp.Cells(iRowBegin, 4) = "Tên nhóm" 'tennhom
            exApp.Cells(iRowBegin, 5) = "Tên sản phẩm" 'tensp
            exApp.Cells(iRowBegin, 6) = "ĐVT"
            exApp.Cells(iRowBegin, 7) = "Bảo hành"
            exApp.Cells(iRowBegin, 8) = "Mô tả"
            exApp.Cells(iRowBegin, 9) = "SL tối thiểu"

            exSheet.Range("A4", "I4").Font.Bold = True
            exSheet.Range("A4", "I4").Font.Size = 14
            exSheet.Range("A" & iRowBegin, "I" & iRowBegin).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
            ' Formats column A as text from the header down to the last data row, so codes are not
            ' turned into numbers.
            exSheet.Range("A4", "A" & 4 + Dt.Rows.Count).NumberFormat = "@" 'Ky tu
            exSheet.Range("A" & iRowBegin.ToString, "I" & iRowBegin.ToString).Borders.Weight = Excel.XlBorderWeight.xlThin


            Me.ProgressBar1.Visible = True
            For iRow = iRowBegin + 1 To Dt.Rows.Count + iRowBegin
                ' Example: with 100 rows, iRow 54 gives (54 - 4) * 100 / 100 = 50 percent.
                ProgressBar1.Value = ((iRow - iRowBegin) * 100) / Dt.Rows.Count
                ' jRow is the zero-based DataTable index: row 5 of the sheet holds Dt row 0.
                jRow = iRow - iRowBegin - 1
                exApp.Cells(iRow, 1) = Dt.Rows(jRow).Item("Masp").ToString
                exApp.Cells(iRow, 2) = Dt.Rows(jRow).Item("Mahanghoa").ToString
                exApp.Cells(iRow, 3) = Dt.Rows(jRow).Item("Barcode").ToString
                exApp.Cells(iRow, 4) = Dt.Rows(jRow).Item("Tennhom").ToString
                exApp.Cells(iRow, 5) = Dt.Rows(jRow).Item("tensp").ToString
                exApp.Cells(iRow, 6) = Dt.Rows(jRow).Item("DonVT").ToString
                exApp.Cells(iRow, 7) = Dt.Rows(jRow).Item("BH").ToString
                exApp.Cells(iRow, 8) = Dt.Rows(jRow).Item("Mota").ToString
                exApp.Cells(iRow, 9) = Dt.Rows(jRow).Item("SL_Toithieu")
                exSheet.Range("A" & iRow.ToString, "I" & iRow.ToString).Borders.Weight = Excel.XlBorderWeight.xlThin

            Next
            exSheet.Columns.AutoFit()
            exSheet.Rows.AutoFit()
            ' Column E is widened after AutoFit so the fixed width wins.
            exSheet.Columns("E:E").ColumnWidth = 80

            Try
                exBook.Save()
                ' After saving, the file is reopened in the visible Excel; on failure the message
                ' is shown and Excel is closed without saving.
                exApp.Workbooks.Open(strfilename)
                exApp.Visible = True

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical)
                exBook.Close(False)
                exApp.Quit()
            Finally
                ProgressBar1.Visible = False
            End Try
        Else
            Exit Sub
        End If
    End Sub

    Private Sub btnImports_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImports.Click
        Dim Dlg As New frmSanPham_Import
        Dlg.ShowDialog()
        ' The grid is reloaded only when the import dialog reports an import.
        If Dlg._Import = True Then
            Call loaddata()
        End If
    End Sub

    Private Sub InitFilter()
        ' Shows only rows whose finish is false; the user can still clear this filter from the
        ' grid.
        GridView1.Columns("finish").FilterInfo = New ColumnFilterInfo(ColumnFilterType.Value, Nothing, "[finish] =false")
    End Sub
End Class
