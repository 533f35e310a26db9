' Maintains the Don_vi table of units. Every row is loaded into the grid Lsv, and the clicked row
' is copied into the edit controls. Adds, edits and deletes go through ClsThemDonVi, and the grid
' is reloaded afterwards. The Flag field, set by the Them and Sua buttons, decides whether
' btnCap_Nhat_Click inserts or updates, and ID carries the row key picked in the grid into the
' update. Load, Lsv_Click and the SQL builders switch the application culture to en-US with an
' MM/dd/yyyy short date pattern, and most set the pattern back to dd/MM/yyyy. After a save, the
' public Key and IDmoi fields expose the saved code to whoever opened the form.
Imports System
Imports Microsoft.Office.Interop
Imports Excel = Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop.Excel.Constants
Imports System.data.oledb
Public Class frmThemDonVi
    Inherits Accounts.frm_base
    ''' <summary>
    ''' True from btnThem until a successful save, when btnCap_Nhat_Click inserts; False (set by
    ''' btnSua and by a save) makes the next save an update.
    ''' </summary>
    Private Flag As Boolean
    ''' <summary>
    ''' Key of the row last clicked in the grid, passed to Update; btnThem sets it to 0. As a Short
    ''' it holds at most 32767, so a larger ID column value would overflow when assigned in
    ''' Lsv_Click.
    ''' </summary>
    Private ID As Short
    Public IDmoi As String
    ''' <summary>
    ''' Rows from the last LoadData, bound to the grid and also handed unfiltered to the report in
    ''' btnInTK_Click.
    ''' </summary>
    Dim dtb As DataTable
    Dim DtvDV As DataView
    ''' <summary>
    ''' Set after any successful save, when IDmoi takes the saved unit's code.
    ''' </summary>
    Public Key As Boolean = False
    Dim STR As String
    ''' <summary>
    ''' Checks the three required text boxes, and checks all of them, so every failing box gets its
    ''' blinking ErrPro icon at once. txtTenvt must also pass CheckFormatId, tested only when it is
    ''' non-blank. It returns False if any check failed. It never clears marks on boxes that now
    ''' pass, so the caller clears ErrPro first.
    ''' </summary>
    Private Function Kiem_Tra() As Boolean
        Dim bHopLe As Boolean = True
        If txtMa.Text.Trim = "" Then
            bHopLe = False
            ErrPro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            ErrPro.SetError(txtMa, "Chưa nhập dữ liệu.")
            ErrPro.SetIconAlignment(txtMa, ErrorIconAlignment.MiddleRight)
        End If
        If txtTenvt.Text.Trim = "" Then
            bHopLe = False
            ErrPro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            ErrPro.SetError(txtTenvt, "Chưa nhập dữ liệu.")
            ErrPro.SetIconAlignment(txtTenvt, ErrorIconAlignment.MiddleRight)
        Else
            If Not CheckFormatId(txtTenvt.Text.Trim) Then
                bHopLe = False
                ErrPro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
                ErrPro.SetError(txtTenvt, "Dữ liệu không hợp lệ.")
                ErrPro.SetIconAlignment(txtTenvt, ErrorIconAlignment.MiddleRight)
            End If
        End If
        If txtTen.Text.Trim = "" Then
            bHopLe = False
            ErrPro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            ErrPro.SetError(txtTen, "Chưa nhập dữ liệu.")
            ErrPro.SetIconAlignment(txtTen, ErrorIconAlignment.MiddleRight)

        End If
        Return bHopLe
    End Function
    ''' <summary>
    ''' The combos and grid load under en-US with MM/dd/yyyy, and the short date pattern is left at
    ''' dd/MM/yyyy on exit. The three button enables run after Ctrl_QuyenForm, so those buttons end
    ''' up enabled whatever it set.
    ''' </summary>
    Private Sub frmThemDonVi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cul As New System.Globalization.CultureInfo("en-US")
        System.Windows.Forms.Application.CurrentCulture = cul
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        Call Ctrl_QuyenForm(Me)
        Load_ComboBox("SELECT Madv,tenvt,Tendv From Don_vi", CmbTimkiem, CnnKetoan, False)
        Load_ComboBox("SELECT Macap,Tencap From Tb_cap_khachhang ", cmbCapkh, CnnKetoan, False)
        ' Puts a custom filter [finish] = false on the finish column, so units whose finish flag
        ' is set are hidden from the grid until the user clears the filter.
        InitFilter()
        LoadData()
        btnInTK.Enabled = True
        btnExport.Enabled = True
        SimpleButton1.Enabled = True
        DtpNgay.EditValue = Nothing
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
    End Sub


    ''' <summary>
    ''' Re-queries every Don_Vi row and rebinds the grid. The case expression turns Khoano 1 into
    ''' the text 'Khoano' and 0 into ''; other values give NULL. Lsv_Click compares against that
    ''' text. txtMa is locked because codes come from Lay_ma_Donvi.
    ''' </summary>
    Private Sub LoadData()
        Dim C As New ClsThemDonVi
        dtb = Load_DataTable("SELECT Nganhang,MaDV,tenvt,TenDV,DiaChi,Tel,Fax,Email,ID,(case Khoano when 1 then 'Khoano' when 0 then '' end) as Khoano,Capkh,Hanmucno,loaikh,finish,Ngaysinh  From Don_Vi", CnnKetoan)
        Lsv.DataSource = dtb
        DtvDV = dtb.DefaultView
        txtMa.Enabled = False
        CmbTimkiem.Enabled = True
    End Sub
  
    ''' <summary>
    ''' Starts an add: sets Flag, clears the edit group, resets the limit to 0 and shows a code from
    ''' Lay_ma_Donvi. btnCap_Nhat_Click fetches the code again before inserting, and the insert uses
    ''' that second value.
    ''' </summary>
    Private Sub btnThem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click
        Flag = True
        ID = 0
        Clear_Control(Grb)
        txthanmuc.Text = 0
        Dim Ma As New ClsThemDonVi
        txtMa.Text = Ma.Lay_ma_Donvi
        txtMa.Enabled = False
        DtpNgay.EditValue = Nothing
        Ctrl_Enable(Me, Kieu.Them)
        CmbTimkiem.Enabled = True
        btnInTK.Enabled = False
        txtTenvt.Focus()

    End Sub

    ''' <summary>
    ''' Saves the edit group, using Adddnew when Flag is set and Update keyed by ID otherwise. A
    ''' True result from either call is treated as a rejection and only shows the message. On False,
    ''' update_tinhtrang writes loaikh, finish, Nganhang and Ngaysinh in a second statement, since
    ''' neither call is passed those values. LoadData and the button enables run even when Kiem_Tra
    ''' fails.
    ''' </summary>
    Private Sub btnCap_Nhat_Click(ByVal sender As System.Object, ByVal e2 As System.EventArgs) Handles btnCap_nhat.Click
        ErrPro.Clear()
        If Kiem_Tra() Then
            Dim Them As New ClsThemDonVi
            If Flag Then
                txtMa.Text = Them.Lay_ma_Donvi()
                Dim ck1 As Boolean
                ' txthanmuc may hold text with thousands separators added by txthanmuc_Leave, so
                ' it goes through Chuanhoa before saving. An empty tier combo (EditValue Nothing)
                ' becomes 0 under CShort.
                ck1 = Them.Adddnew(txtMa.Text.Trim, txtTenvt.Text.Trim, txtTen.Text.Trim, TxtDiaChi.Text.Trim, TxtTel.Text, TxtFax.Text.Trim, TxtEmail.Text.Trim, CheckBox_khoano.Checked, CShort(cmbCapkh.EditValue), Chuanhoa(txthanmuc.Text), 1)

                If ck1 Then
                    MsgBox("Chú ý! Mã đơn vị đã tồn tại", MsgBoxStyle.Critical)
                Else
                    Ctrl_Enable(Me, Kieu.Capnhat)
                    Flag = False
                    ErrPro.Clear()
                    ' Tells the caller that a unit was saved; IDmoi holds its code.
                    IDmoi = txtMa.Text.Trim
                    Key = True
                    ' Runs after IDmoi and Key are set, and finds the row by txtMa, which by now
                    ' holds the code passed to Adddnew.
                    Call update_tinhtrang()
                    ' Only an add can copy the unit into khach_hang; the update branch never does.
                    If chkcopy.Checked Then
                        Call My_insertKH()
                    End If


                End If

               
            Else
                Dim ck As Boolean
                ck = Them.Update(txtMa.Text.Trim, txtTenvt.Text.Trim, txtTen.Text.Trim, TxtDiaChi.Text.Trim, TxtTel.Text.Trim, TxtFax.Text, TxtEmail.Text.Trim, CheckBox_khoano.Checked, CShort(cmbCapkh.EditValue), Chuanhoa(txthanmuc.Text), 2, ID)

                If ck Then
                    MsgBox("Chú ý! Mã đơn vị đã tồn tại", MsgBoxStyle.Critical)
                Else
                    Call update_tinhtrang()
                    Ctrl_Enable(Me, Kieu.Capnhat)
                    Flag = False
                    ErrPro.Clear()
                    IDmoi = txtMa.Text.Trim
                    Key = True

                End If

            End If
        End If
        LoadData()
        btnInTK.Enabled = True
        btnExport.Enabled = True
    End Sub

    ''' <summary>
    ''' Writes the extra columns for the unit whose madv is in txtMa: both check boxes as 1 or 0,
    ''' and the bank name as an N'' literal with single quotes doubled. Example: chk_ncc ticked,
    ''' chk_finish clear, bank text A'B gives loaikh=1,finish= 0,Nganhang=N'A''B'. Ngaysinh is set
    ''' only when a date is chosen, so clearing the date never clears a stored value.
    ''' </summary>
    Private Sub update_tinhtrang()
        Dim cul As New System.Globalization.CultureInfo("en-US")
        System.Windows.Forms.Application.CurrentCulture = cul
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        Dim sl As String = ""
        If DtpNgay.EditValue = Nothing Then

            sl = "update don_vi set loaikh=" & IIf(chk_ncc.Checked = True, 1, 0) & ",finish= " & IIf(chk_finish.Checked = True, 1, 0) & ",Nganhang=N'" & Replace(txtnganhang.Text, "'", "''") & "'" & " where madv='" & Replace(txtMa.Text, "'", "''") & "'"

        Else
            ' The date is formatted explicitly as MM/dd/yyyy: day 5 of month 3 becomes 03/05/
            ' followed by the year.
            sl = "update don_vi set Ngaysinh='" & Format(DtpNgay.EditValue, "MM/dd/yyyy") & "',loaikh=" & IIf(chk_ncc.Checked = True, 1, 0) & ",finish= " & IIf(chk_finish.Checked = True, 1, 0) & ",Nganhang=N'" & Replace(txtnganhang.Text, "'", "''") & "'" & " where madv='" & Replace(txtMa.Text, "'", "''") & "'"
        End If
        Command_Exc(sl, CnnKetoan)

        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
    End Sub

    ''' <summary>
    ''' Inserts a khach_hang row for the unit. Its Makh comes from clskhachhang.Lay_ma_khach, it
    ''' gets the unit's name, address and phone as quote-doubled N'' literals and the unit code in
    ''' madv, and Ngaysinh is added only when a date is set. It returns 0 when Command_Exc returns
    ''' 0, and the caller ignores the result. The short date pattern goes back to dd/MM/yyyy only on
    ''' a nonzero result.
    ''' </summary>
    Private Function My_insertKH() As Short
        Dim cul As New System.Globalization.CultureInfo("en-US")
        System.Windows.Forms.Application.CurrentCulture = cul
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        Dim bk As New clskhachhang
        Dim sl As String = ""
        If DtpNgay.EditValue = Nothing Then

            sl = "Insert into khach_hang(Makh,Tenkh,dia_chi,tel,madv) values('" & bk.Lay_ma_khach() & "',N'" & Replace(txtTen.Text, "'", "''") & "',N'" & Replace(TxtDiaChi.Text, "'", "''") & "',N'" & Replace(TxtTel.Text, "'", "''") & "','" & Replace(txtMa.Text, "'", "''") & "')"

        Else
            sl = "Insert into khach_hang(Makh,Tenkh,dia_chi,tel,madv,Ngaysinh) values('" & bk.Lay_ma_khach() & "',N'" & Replace(txtTen.Text, "'", "''") & "',N'" & Replace(TxtDiaChi.Text, "'", "''") & "',N'" & Replace(TxtTel.Text, "'", "''") & "','" & Replace(txtMa.Text, "'", "''") & "','" & Format(DtpNgay.EditValue, "MM/dd/yyyy") & "')"
        End If
        If Command_Exc(sl, CnnKetoan) = 0 Then

            My_insertKH = 0
        Else
            Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
        End If
    End Function
    ''' <summary>
    ''' Leaves the database and grid untouched; only the error marks and the edit mode are reset.
    ''' </summary>
    Private Sub btnHuy_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHuy.Click
        ErrPro.Clear()
        Grb.Enabled = False
        Ctrl_Enable(Me, Kieu.Huy)
        btnInTK.Enabled = True
        CmbTimkiem.Enabled = True
    End Sub

    ''' <summary>
    ''' Edits the row last loaded by Lsv_Click. Flag False routes the next save to Update with the
    ''' current ID.
    ''' </summary>
    Private Sub btnsua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click
        Flag = False
        Grb.Enabled = True
        Ctrl_Enable(Me, Kieu.Sua)
        CmbTimkiem.Enabled = True
        txtTenvt.Focus()
    End Sub

    ''' <summary>
    ''' Deletes the unit in txtMa only if kiemtrakh finds the code unused, the user answers Yes, and
    ''' the code is not "10", which is refused with a message. The edit group is cleared on every
    ''' path, refusals included.
    ''' </summary>
    Private Sub btnXoa_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        Dim C As New ClsThemDonVi
        If kiemtrakh() Then
        Else
            Dim Ketqua As Boolean
            Ketqua = MsgBox("Bạn có thật sự muốn xoá bản ghi này không", MsgBoxStyle.YesNo) = MsgBoxResult.Yes
            If Ketqua Then
                If txtMa.Text.Trim() = "10" Then
                    MsgBox("Đơn vị khách lẻ không được xóa", MsgBoxStyle.Information)
                Else
                    C.Delete(txtMa.Text, 3)
                    Call LoadData()
                End If
            End If
        End If
        Clear_Control(Grb)
        CmbTimkiem.Enabled = True
    End Sub
    ''' <summary>
    ''' Gathers every madv used by phieu_xuat_nhap, phieu_thu_chi or khach_hang. The NOT IN
    ''' subqueries only keep a code from repeating across the three parts. txtMa is compared exactly
    ''' against each code, untrimmed. It returns True with a warning on the first match; with no
    ''' match the function ends without Return and yields False. The local dtb shadows the form's
    ''' field, which stays untouched.
    ''' </summary>
    Private Function kiemtrakh() As Boolean
        Dim dtb As New DataTable
        dtb = Load_DataTable("select madv from phieu_xuat_nhap group by madv union all select madv from phieu_thu_chi where Madv not in (select Madv from phieu_xuat_nhap where Madv is not null group by Madv )group by madv union all select Madv from khach_hang where madv not in (select madv from phieu_thu_chi where Madv is not null group by Madv union all select Madv from phieu_xuat_nhap where Madv is not null group by Madv ) group by madv order by Madv", CnnKetoan)
        Dim Ma As String
        Dim i As Integer
        For i = 0 To dtb.Rows.Count - 1
            If dtb.Rows.Count > 0 Then
                ' Appending "" turns a DBNull madv into an empty string, so the comparison never
                ' sees DBNull.
                Ma = dtb.Rows(i).Item("madv") & ""
            End If
            If txtMa.Text = Ma Then
                MsgBox("Không thể xóa đơn vị này!", MsgBoxStyle.Critical, "Cảnh báo!")

                Return True
            End If
        Next
    End Function

    Private Sub frmThemDonVi_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        If Key Then
            CmbTimkiem.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Copies the focused grid row into the edit controls. A negative handle, such as no row or a
    ''' group row, leaves them unchanged. The en-US culture gives the limit below comma separators,
    ''' which the Replace strips.
    ''' </summary>
    Private Sub Lsv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lsv.Click
        Dim cul As New System.Globalization.CultureInfo("en-US")
        System.Windows.Forms.Application.CurrentCulture = cul
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        If GridView1.FocusedRowHandle >= 0 Then
            ' Every field is reset when its column is null, except Capkh, which keeps the previous
            ' tier.
            If Not IsDBNull(GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("MaDV")) Then
                txtMa.Text = GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("MaDV")
            Else
                txtMa.Text = ""
            End If
            If Not IsDBNull(GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("tenvt")) Then
                txtTenvt.Text = GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("tenvt")
            Else
                txtTenvt.Text = ""
            End If
            If Not IsDBNull(GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("TenDV")) Then
                txtTen.Text = GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("TenDV")
            Else
                txtTen.Text = ""
            End If
            If Not IsDBNull(GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("DiaChi")) Then
                TxtDiaChi.Text = GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("DiaChi")
            Else
                TxtDiaChi.Text = ""
            End If
            If Not IsDBNull(GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("Tel")) Then
                TxtTel.Text = GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("Tel")
            Else
                TxtTel.Text = ""
            End If
            If Not IsDBNull(GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("Fax")) Then
                TxtFax.Text = GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("Fax")
            Else
                TxtFax.Text = ""
            End If
            If Not IsDBNull(GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("Email")) Then
                TxtEmail.Text = GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("Email")
            Else
                TxtEmail.Text = ""
            End If
            If Not IsDBNull(GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("Nganhang")) Then
                txtnganhang.Text = GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("Nganhang")
            Else
                txtnganhang.Text = ""
            End If
            ' Convert.ToString turns DBNull into an empty string, so only the exact text 'Khoano'
            ' from LoadData ticks the box.
            If Convert.ToString(GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("khoano")) = "Khoano" Then
                CheckBox_khoano.Checked = True
            Else
                CheckBox_khoano.Checked = 0
            End If
            If Not IsDBNull(GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("Capkh")) Then
                cmbCapkh.EditValue = GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("Capkh")
            End If
            If Not IsDBNull(GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("ID")) Then
                ID = GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("ID")
            End If
            If Not IsDBNull(GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("Hanmucno")) Then
                txthanmuc.Text = GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("Hanmucno")
                ' Worked example: a stored 1500000 shows as 1,500,000. A stored 0 formats as empty
                ' text under ###,###, while a NULL shows "0".
                If IsNumeric(txthanmuc.Text) Then
                    txthanmuc.Text = Replace(txthanmuc.Text, ",", "")
                    txthanmuc.Text = Format(Val(txthanmuc.Text), "###,###")
                End If

            Else
                txthanmuc.Text = "0"
            End If
            If Not IsDBNull(GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("loaikh")) Then
                ' loaikh and finish are assigned straight to Checked, so their values must convert
                ' to Boolean.
                chk_ncc.Checked = GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("loaikh")
            Else
                chk_ncc.Checked = False
            End If
            If Not IsDBNull(GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("finish")) Then
                chk_finish.Checked = GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("finish")
            Else
                chk_finish.Checked = False
            End If
            If Not IsDBNull(GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("Ngaysinh")) Then
                DtpNgay.DateTime = GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("Ngaysinh")
            Else
                DtpNgay.EditValue = Nothing
            End If

        End If
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub CmbTimkiem_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbTimkiem.EditValueChanged

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim k As New frmBackupCSDL
        k.Show()
    End Sub

    ''' <summary>
    ''' Passes the whole loaded table, so units hidden by the finish filter still appear in the
    ''' report.
    ''' </summary>
    Private Sub btnInTK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInTK.Click
        Dim frmInTK As New frmShowReport
        frmInTK.strBC = frmShowReport.TenBc.Danhsachkh
        frmInTK.dtb = dtb

        frmInTK.Show()
    End Sub


    ''' <summary>
    ''' Strips commas from a numeric entry and reformats it with thousands separators; typing
    ''' 2500000 leaves 2,500,000. Non-numeric text is left as typed.
    ''' </summary>
    Private Sub txthanmuc_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txthanmuc.Leave
        If IsNumeric(txthanmuc.Text) Then
            txthanmuc.Text = Replace(txthanmuc.Text, ",", "")
            txthanmuc.Text = Format(Val(txthanmuc.Text), "###,###")
        End If
    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click

    End Sub
    ''' <summary>
    ''' Ctrl+U, D, E, N, S and F4 call the same handlers as the buttons, and only while the matching
    ''' button is enabled, so shortcuts follow the same mode rules as clicks.
    ''' </summary>
    Private Sub frmThemDonVi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.Control And e.KeyCode = Keys.U Then
            If Me.btnHuy.Enabled = True Then
                btnHuy_Click_1(sender, e)
            End If
        ElseIf e.Control And e.KeyCode = Keys.D Then


            If Me.btnXoa.Enabled = True Then
                btnXoa_Click_1(sender, e)
            End If
        ElseIf e.Control And e.KeyCode = Keys.E Then
            If btnSua.Enabled = True Then
                btnsua_Click(sender, e)
            End If
        ElseIf e.Control And e.KeyCode = Keys.N Then
            If btnThem.Enabled = True Then
                btnThem_Click_1(sender, e)
            End If

        ElseIf e.Control And e.KeyCode = Keys.S Then

            If btnCap_nhat.Enabled = True Then
                btnCap_Nhat_Click(sender, e)
            End If
        ElseIf e.Control And e.KeyCode = Keys.F4 Then

            If Me.btnThoat.Enabled = True Then

                btnThoat_Click(sender, e)
            End If

        End If

    End Sub


    ''' <summary>
    ''' Previews the grid as displayed, so the finish filter applies, unlike btnInTK. The page is A4
    ''' landscape with a centred title from Link_CreateMarginalHeaderArea.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Dim link As New DevExpress.XtraPrinting.PrintableComponentLink(New DevExpress.XtraPrinting.PrintingSystem())
        link.Component = Lsv
        AddHandler link.CreateMarginalHeaderArea, AddressOf Link_CreateMarginalHeaderArea
        link.PaperKind = Drawing.Printing.PaperKind.A4
        link.Landscape = True
        link.CreateDocument()
        link.ShowPreview()
    End Sub
    Sub Link_CreateMarginalHeaderArea(ByVal sender As Object, ByVal e As DevExpress.XtraPrinting.CreateAreaEventArgs)
        ' PageInfo.None draws the text as a plain title in a 500 by 35 area rather than a page
        ' number; AutoWidth lets it grow past that width.
        Dim textBricks() As DevExpress.XtraPrinting.PageInfoBrick = {e.Graph.DrawPageInfo(DevExpress.XtraPrinting.PageInfo.None, "DANH SÁCH KHÁCH HÀNG", Color.Black, New RectangleF(0, 0, 500, 35), DevExpress.XtraPrinting.BorderSide.None)}
        With textBricks(0)
            .LineAlignment = DevExpress.XtraPrinting.BrickAlignment.Center
            .Alignment = DevExpress.XtraPrinting.BrickAlignment.Center
            .AutoWidth = True
            .Font = New Font("Arial", 17)
        End With
    End Sub
    Private Sub InitFilter()
        GridView1.Columns.Item("finish").FilterInfo = New DevExpress.XtraGrid.Columns.ColumnFilterInfo(DevExpress.XtraGrid.Columns.ColumnFilterType.Custom, Nothing, "[finish] =false")
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        LoadData()
    End Sub
End Class
