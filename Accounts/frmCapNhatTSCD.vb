' A data-entry form for one record in tai_san_co_dinh: add, edit (delete then re-add under the
' same code) and delete, all through Clstaisancodinh. After each insert or delete it recomputes a
' total over every row of tai_san_co_dinh as of a chosen date, compares it with the latest
' Voncodinh in Hach_toan_von_DN up to that date, and adds the difference to the Voncodinh of each
' daily row from that date through the server date. Those SQL statements are built as strings with
' dates concatenated in, so each of those two routines first switches the application culture to
' en-US with a month-first short date pattern. The dangSua flag lets an edit reuse the delete
' routine without closing the form.
Imports System.Data.SqlClient
Imports DataAccess
Imports Common.Commonfunction
Imports System.Drawing.Printing
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports Accounts.MdlCommon
Imports Connection
Imports DevExpress.XtraEditors.Controls

Public Class frmCapNhatTSCD
    Inherits Accounts.frm_base
    '---------------------------
    Dim flag As Boolean
    ''' <summary>
    ''' Set by the caller before the form loads; any nonzero value opens the form on an existing
    ''' record, with the group box enabled and Add disabled.
    ''' </summary>
    Public id1 As Short
    ''' <summary>
    ''' Set by the caller; Deletedata uses this date, not the purchase-date picker, as the point
    ''' from which it recomputes and adjusts Hach_toan_von_DN.
    ''' </summary>
    Public Ngay As Date
    ''' <summary>
    ''' Scratch table reused by each query in insertdata and Deletedata; each load replaces the
    ''' previous result.
    ''' </summary>
    Dim dtb As DataTable
    Dim foundClick As Boolean = False
    Dim stype As Boolean
    ''' <summary>
    ''' True only while btnSua_Click_1 runs Deletedata, so the delete step leaves the form open for
    ''' the insert that follows.
    ''' </summary>
    Dim dangSua As Boolean = False
    '---------------------------
    Private Sub frmTaisanCD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' LoadData runs before Ctrl_QuyenForm, and the id1 check runs after it, so the Grb and
        ' btnThem settings below override whatever Ctrl_QuyenForm set.
        LoadData()
        Call Ctrl_QuyenForm(Me)
        If id1 <> 0 Then
            Grb.Enabled = True
            btnThem.Enabled = False
        End If
        stype = True
        txtMats.Enabled = False
    End Sub
    Private Sub LoadData()
        ' Only a new record (id1 = 0) gets the server date as its purchase date; an existing
        ' record keeps the date already in the picker.
        If id1 = 0 Then
            dtpNgaymua.DateTime = NgaySVr()
        End If
        ' Fills the department combo from Phong_ban; Kiem_Tra rejects a blank department value.
        Load_ComboBox("Select MaPhong,TenPhong from Phong_ban", cmbPhongban, CnnKetoan, False)
    End Sub
    Private Function Kiem_Tra() As Boolean
        ' Checks every field instead of stopping at the first failure, so all problems are flagged
        ' at once; the result is False if any check failed.
        Dim kt As Boolean = True
        If txtMats.EditValue = "" Then
            kt = False
            ErrPro.BlinkStyle = ErrorBlinkStyle.NeverBlink
            ErrPro.SetError(txtMats, "Trường mã tài sản không để rỗng")
            ErrPro.SetIconAlignment(txtMats, ErrorIconAlignment.TopRight)
        End If
        If txtTents.Text = "" Then
            kt = False
            ErrorPro.BlinkStyle = ErrorBlinkStyle.NeverBlink
            ErrorPro.SetError(txtTents, "Trường tên tài sản không để rỗng")
            ErrorPro.SetIconAlignment(txtTents, ErrorIconAlignment.TopRight)
        End If
        If cmbPhongban.EditValue = "" Then
            kt = False
            ErrorPro.BlinkStyle = ErrorBlinkStyle.NeverBlink
            ErrorPro.SetError(cmbPhongban, "Chưa chọn phòng ban nào")
            ErrorPro.SetIconAlignment(cmbPhongban, ErrorIconAlignment.MiddleRight)
        End If
        If txtSoluong.Text = "" Then
            kt = False
            ErrPro.BlinkStyle = ErrorBlinkStyle.NeverBlink
            ErrPro.SetError(txtSoluong, "Trường số lượng không để rỗng")
            ErrPro.SetIconAlignment(txtSoluong, ErrorIconAlignment.MiddleRight)
        Else
            If Not IsNumeric(txtSoluong.EditValue) Then
                kt = False
                ErrPro.BlinkStyle = ErrorBlinkStyle.NeverBlink
                ErrPro.SetError(txtSoluong, "Trường số lượng phải nhập bằng số, không phải bằng chữ")
                ErrPro.SetIconAlignment(txtSoluong, ErrorIconAlignment.MiddleRight)
            End If
        End If
        ' Appending "" turns a Nothing EditValue into an empty string, so an unset editor counts
        ' as blank instead of failing the comparison.
        If txtNguyengia.EditValue & "" = "" Then
            kt = False
            ErrPro.BlinkStyle = ErrorBlinkStyle.NeverBlink
            ErrPro.SetError(txtNguyengia, "Trường nguyên giá không để rỗng")
            ErrPro.SetIconAlignment(txtNguyengia, ErrorIconAlignment.MiddleRight)
        Else
            If Not IsNumeric(txtNguyengia.EditValue) Then
                kt = False
                ErrPro.BlinkStyle = ErrorBlinkStyle.NeverBlink
                ErrPro.SetError(txtNguyengia, "Trường nguyên giá phải nhập bằng số, không phải bằng chữ")
                ErrPro.SetIconAlignment(txtNguyengia, ErrorIconAlignment.MiddleRight)
            End If
        End If
        ' The rate, month count, depreciation value and remaining value are optional here; each is
        ' checked only when not blank, and then it must be numeric. insertdata decides which of
        ' rate or months is required.
        If txtKhauhao.EditValue & "" = "" Then
        Else
            If Not IsNumeric(txtKhauhao.Text) Then
                kt = False
                ErrPro.BlinkStyle = ErrorBlinkStyle.NeverBlink
                ErrPro.SetError(txtKhauhao, "Trường tỷ lệ khấu hao phải nhập bằng số, không phải bằng chữ")
                ErrPro.SetIconAlignment(txtKhauhao, ErrorIconAlignment.MiddleRight)
            End If
        End If
        If txtsothang.EditValue & "" <> "" Then
            If Not IsNumeric(txtsothang.Text) Then
                kt = False
                ErrPro.BlinkStyle = ErrorBlinkStyle.NeverBlink
                ErrPro.SetError(txtsothang, "Trường tính khấu hao theo tháng phải nhập bằng số, không phải bằng chữ")
                ErrPro.SetIconAlignment(txtsothang, ErrorIconAlignment.MiddleRight)
            End If
        End If
        If txtGiatriKh.EditValue & "" <> "" Then
            If Not IsNumeric(txtGiatriKh.Text) Then
                kt = False
                ErrPro.BlinkStyle = ErrorBlinkStyle.NeverBlink
                ErrPro.SetError(txtGiatriKh, "Trường Giá trị khấu hao phải nhập bằng số, không phải bằng chữ")
                ErrPro.SetIconAlignment(txtGiatriKh, ErrorIconAlignment.MiddleRight)
            End If
        End If
        If txtGiatriCL.EditValue & "" <> "" Then
            If Not IsNumeric(txtGiatriCL.Text) Then
                kt = False
                ErrPro.BlinkStyle = ErrorBlinkStyle.NeverBlink
                ErrPro.SetError(txtGiatriCL, "Trường Giá trị còn lại phải nhập bằng số, không phải bằng chữ")
                ErrPro.SetIconAlignment(txtGiatriCL, ErrorIconAlignment.MiddleRight)
            End If
        End If
        Return kt
    End Function
    Private Sub btnThem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click
        flag = True
        Call Ctrl_Enable(Me, Kieu.Them)
        Dim a As New Clstaisancodinh
        txtGhichu.EditValue = ""
        txtGiatriCL.EditValue = ""
        txtGiatriKh.EditValue = ""
        txtKhauhao.EditValue = ""
        txtNguyengia.EditValue = ""
        ' Quantity defaults to 1, and the asset code comes from Layma_TSCD with its box kept
        ' disabled, so the user never types a code.
        txtSoluong.EditValue = 1
        txtsothang.EditValue = ""
        txtTents.EditValue = ""
        cmbPhongban.EditValue = ""
        txtGiatriCL.Enabled = False
        txtGiatriKh.Enabled = False
        btnCap_nhat.Enabled = True
        btnHuy.Enabled = True
        txtMats.Text = a.Layma_TSCD
        txtMats.Enabled = False
    End Sub
    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub
    Private Sub btnCap_nhat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCap_nhat.Click
        ' Nothing is written unless every validation check passes.
        If Kiem_Tra() Then insertdata()
    End Sub
    Private Sub btnSua_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click
        ' An edit is a delete of the current code followed by a fresh insert of the form's values.
        ' Each step runs its own Hach_toan_von_DN adjustment, first dated from Ngay and then from
        ' the purchase date.
        If Kiem_Tra() AndAlso MsgBox("Bạn có thật sự muốn sửa tài sản cố định này không", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            dangSua = True
            Deletedata()
            ' Cleared before insertdata so a later plain delete closes the form again.
            dangSua = False
            insertdata()
        End If
    End Sub
    Private Sub btnHuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHuy.Click
        Grb.Enabled = False
        ' Cancel clears and locks the input group, then Ctrl_Enable with Kieu.Huy resets the
        ' toolbar state.
        Call Clear_Control(Grb)
        Call Ctrl_Enable(Me, Kieu.Huy)
    End Sub
    Private Sub btnXoa_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        If MsgBox("Bạn có thật sự muốn xoá tài sản cố định này không", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Deletedata()
        End If
    End Sub
    Private Sub insertdata()
        ' Dates are concatenated into the SQL below, so the culture is forced to en-US with
        ' MM/dd/yyyy to produce month-first literals.
        Dim cult As New System.Globalization.CultureInfo("en-US")
        System.Windows.Forms.Application.CurrentCulture = cult
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        Dim h As Short
        Dim sqlstring As String
        Dim a As New Clstaisancodinh
        Dim Giatri, Vonkhau, Vonbandau As Double
        Giatri = 0
        Vonkhau = 0
        Vonbandau = 0
        Dim i As Short
        ' Exactly one depreciation input must be given. Months only derives the rate. Rate only is
        ' used as entered. Both gives a message. Neither gives a different message.
        If txtsothang.Text <> "" Then
            If txtKhauhao.EditValue = "" Then
                ' The rate is derived as 100 divided by the month count. For example, 36 months
                ' gives 2.7777…, formatted as "2.778"; 12 months gives "8.333".
                txtKhauhao.EditValue = Format(100 / Val(txtsothang.EditValue), "###.###")
                ' Addnew returning True is treated as "code already exists". This branch passes ""
                ' as the eleventh argument, while the rate-only branch passes "VN".
                If a.Addnew(txtMats.EditValue, txtTents.EditValue, dtpNgaymua.DateTime.Date, txtSoluong.EditValue, txtNguyengia.EditValue, txtKhauhao.EditValue, IIf(txtGiatriKh.Text = "", 0, txtGiatriKh.EditValue), IIf(txtGiatriCL.Text = "", 0, txtGiatriCL.EditValue), IIf(txtsothang.Text = "", 0, txtsothang.EditValue), cmbPhongban.EditValue, "", txtGhichu.EditValue, 1) Then
                    MsgBox("Mã tài sản này đã có")
                    ' The derived rate is cleared so the next save still sees a blank rate and
                    ' derives it again instead of hitting the "only one method" message.
                    txtKhauhao.EditValue = ""
                Else
                    ' For every asset, remaining value is Nguyengia*Soluong minus the GTkhauhao of
                    ' its latest ChitietKH row (highest ID) dated on or before the purchase date.
                    ' It becomes 0 when it falls below one period's amount,
                    ' Nguyengia*Soluong*TyleKH/100. An asset with no such ChitietKH row yields
                    ' NULL and is skipped below.
                    dtb = Load_DataTable("SELECT Case When a.Nguyengia*a.Soluong - (SELECT GTkhauhao FROM ChitietKH WHERE ID =(SELECT MAX(ID) FROM ChitietKH b WHERE b.Mats = a.MaTS AND b.Ngaytrich <='" & Me.dtpNgaymua.DateTime.Date & "')) < a.Nguyengia*a.Soluong*a.TyleKH/100 then 0 else a.Nguyengia*a.Soluong - (SELECT GTkhauhao FROM ChitietKH WHERE ID =(SELECT MAX(ID) FROM ChitietKH b WHERE b.Mats = a.MaTS AND b.Ngaytrich <='" & Me.dtpNgaymua.DateTime.Date & "')) end as giatriconlai FROM tai_san_co_dinh a", CnnKetoan)
                    If dtb.Rows.Count > 0 Then
                        For j As Short = 0 To dtb.Rows.Count - 1
                            If Not IsDBNull(dtb.Rows(j)("giatriconlai")) Then
                                Giatri = Giatri + dtb.Rows(j)("giatriconlai")
                            End If
                        Next
                    End If
                    ' Selecting Ngay earlier than the day after the purchase date takes the
                    ' latest-ID row dated on or before that day. With no row, the starting value
                    ' is 0.
                    sqlstring = "SElect Voncodinh FROM Hach_toan_von_DN WHERE ID =(SELECT MAX(ID )FROM Hach_toan_von_DN WHERE Ngay < '" & Me.dtpNgaymua.DateTime.AddDays(1) & "')"
                    dtb = Load_DataTable(sqlstring, CnnKetoan)
                    If dtb.Rows.Count > 0 Then
                        Vonbandau = dtb.Rows(0)("Voncodinh")
                    Else
                        Vonbandau = 0
                    End If
                    ' The gap between the recomputed total and the recorded value. For example, a
                    ' total of 500 against a recorded 450 gives 50, which is then added to each
                    ' day's row.
                    Vonkhau = Giatri - Vonbandau
                    ' h starts at 0, so the loop covers the purchase date through the server date
                    ' inclusive. A purchase three days ago gives four updates. A future purchase
                    ' date gives none.
                    While dtpNgaymua.DateTime.AddDays(h).Date <= NgaySVr()
                        ' SQL Server style 101 renders Ngay as mm/dd/yyyy, matching the Format
                        ' string, so each statement hits only the rows for one calendar day.
                        sqlstring = "Update Hach_toan_von_DN set Voncodinh = Voncodinh  + " & Vonkhau & " WHERE Convert(Char(10),Ngay,101)='" & Format(dtpNgaymua.DateTime.AddDays(h), "MM/dd/yyyy") & "'"
                        Command_Exc(sqlstring, CnnKetoan)
                        h = h + 1
                    End While
                    MsgBox("Đã nhập thành công.")
                    ' After a successful save the form is reset and a new code is fetched, ready
                    ' for the next asset.
                    txtGhichu.EditValue = ""
                    txtGiatriCL.EditValue = ""
                    txtGiatriKh.EditValue = ""
                    txtKhauhao.EditValue = ""
                    txtMats.Text = a.Layma_TSCD
                    txtMats.Enabled = False
                    txtNguyengia.EditValue = ""
                    txtSoluong.EditValue = ""
                    txtsothang.EditValue = ""
                    txtTents.EditValue = ""
                    cmbPhongban.EditValue = ""
                End If
            Else
                MsgBox("Chỉ chọn 1 trong 2 cách tính: Hoặc theo tỷ lệ khấu hao, hoặc theo số tháng khấu hao")
            End If
        Else
            ' Without months, a rate is required. When the rate is present, the stored month count
            ' is 0.
            If txtKhauhao.Text = "" Then
                MsgBox("Chưa nhập tỷ lệ khấu hao hoặc số tháng khấu hao")
            Else
                If a.Addnew(txtMats.EditValue, txtTents.EditValue, dtpNgaymua.DateTime.Date, txtSoluong.EditValue, txtNguyengia.EditValue, txtKhauhao.EditValue, IIf(txtGiatriKh.Text = "", 0, txtGiatriKh.EditValue), IIf(txtGiatriCL.Text = "", 0, txtGiatriCL.EditValue), IIf(txtsothang.Text = "", 0, txtsothang.EditValue), cmbPhongban.EditValue, "VN", txtGhichu.EditValue, 1) Then
                    MsgBox("Mã tài sản này đã có")
                Else
                    ' Same remaining-value total, Voncodinh lookup and day-by-day adjustment as
                    ' the months branch, dated from the purchase date.
                    dtb = Load_DataTable("SELECT Case When a.Nguyengia*a.Soluong - (SELECT GTkhauhao FROM ChitietKH WHERE ID =(SELECT MAX(ID) FROM ChitietKH b WHERE b.Mats = a.MaTS AND b.Ngaytrich <='" & Me.dtpNgaymua.DateTime.Date & "')) < a.Nguyengia*a.Soluong*a.TyleKH/100 then 0 else a.Nguyengia*a.Soluong - (SELECT GTkhauhao FROM ChitietKH WHERE ID =(SELECT MAX(ID) FROM ChitietKH b WHERE b.Mats = a.MaTS AND b.Ngaytrich <='" & Me.dtpNgaymua.DateTime.Date & "')) end as giatriconlai FROM tai_san_co_dinh a", CnnKetoan)
                    If dtb.Rows.Count > 0 Then
                        For j As Short = 0 To dtb.Rows.Count - 1
                            If Not IsDBNull(dtb.Rows(j)("giatriconlai")) Then
                                Giatri = Giatri + dtb.Rows(j)("giatriconlai")
                            End If
                        Next
                    End If
                    sqlstring = "SElect Voncodinh FROM Hach_toan_von_DN WHERE ID =(SELECT MAX(ID )FROM Hach_toan_von_DN WHERE Ngay < '" & Me.dtpNgaymua.DateTime.AddDays(1) & "')"
                    dtb = Load_DataTable(sqlstring, CnnKetoan)
                    If dtb.Rows.Count > 0 Then
                        Vonbandau = dtb.Rows(0)("Voncodinh")
                    Else
                        Vonbandau = 0
                    End If
                    Vonkhau = Giatri - Vonbandau
                    ' i starts at 0 and advances one day per update, as with h above.
                    While dtpNgaymua.DateTime.AddDays(i).Date <= NgaySVr()
                        sqlstring = "Update Hach_toan_von_DN set Voncodinh = Voncodinh + " & Vonkhau & " WHERE Convert(Char(10),Ngay,101)='" & Format(dtpNgaymua.DateTime.AddDays(i), "MM/dd/yyyy") & "'"
                        Command_Exc(sqlstring, CnnKetoan)
                        i = i + 1
                    End While
                    MsgBox("Đã nhập thành công.")
                    txtGhichu.EditValue = ""
                    txtGiatriCL.EditValue = ""
                    txtGiatriKh.EditValue = ""
                    txtKhauhao.EditValue = ""
                    txtMats.Text = a.Layma_TSCD
                    txtMats.Enabled = False
                    txtNguyengia.EditValue = ""
                    txtSoluong.EditValue = ""
                    txtsothang.EditValue = ""
                    txtTents.EditValue = ""
                    cmbPhongban.EditValue = ""
                End If
            End If
        End If
        ' Only the short date pattern returns to day-first; the application culture remains the
        ' en-US object set at the start.
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
    End Sub
    ''' <summary>
    ''' Removes the record whose code is in txtMats and then applies the same revaluation as
    ''' insertdata, dated from the Ngay field. The total now excludes the removed asset, so the
    ''' difference is usually negative.
    ''' </summary>
    Private Sub Deletedata()
        Dim k As Short
        Dim cult As New System.Globalization.CultureInfo("en-US")
        System.Windows.Forms.Application.CurrentCulture = cult
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        ' A blank code skips both the delete and the adjustment and shows an error instead.
        If txtMats.Text <> "" Then
            Dim teps As New Clstaisancodinh
            Dim Giatri, Vonkhau, Vonbandau As Double
            Dim sqlstring As String
            Giatri = 0
            Vonkhau = 0
            Vonbandau = 0
            Dim j As Short
            ' The record is deleted before the total is recomputed, so the query below no longer
            ' sees it.
            teps.Delete(txtMats.Text, 3)
            ' Remaining value per asset is computed as in insertdata, but against Ngay rather than
            ' the purchase-date picker.
            dtb = Load_DataTable("SELECT Case When a.Nguyengia*a.Soluong - (SELECT GTkhauhao FROM ChitietKH WHERE ID =(SELECT MAX(ID) FROM ChitietKH b WHERE b.Mats = a.MaTS AND b.Ngaytrich <='" & Ngay.Date & "')) < a.Nguyengia*a.Soluong*a.TyleKH/100 then 0 else a.Nguyengia*a.Soluong - (SELECT GTkhauhao FROM ChitietKH WHERE ID =(SELECT MAX(ID) FROM ChitietKH b WHERE b.Mats = a.MaTS AND b.Ngaytrich <='" & Ngay.Date & "')) end as giatriconlai FROM tai_san_co_dinh a", CnnKetoan)
            If dtb.Rows.Count > 0 Then
                For j = 0 To dtb.Rows.Count - 1
                    If Not IsDBNull(dtb.Rows(j)("giatriconlai")) Then
                        Giatri = Giatri + dtb.Rows(j)("giatriconlai")
                    End If
                Next j
            End If
            ' Latest recorded Voncodinh on or before Ngay, or 0 when none exists.
            sqlstring = "SElect Voncodinh FROM Hach_toan_von_DN WHERE ID =(SELECT MAX(ID )FROM Hach_toan_von_DN WHERE Ngay < '" & Ngay.AddDays(1).Date & "')"
            dtb = Load_DataTable(sqlstring, CnnKetoan)
            If dtb.Rows.Count > 0 Then
                Vonbandau = dtb.Rows(0)("Voncodinh")
            Else
                Vonbandau = 0
            End If
            Vonkhau = Giatri - Vonbandau
            ' k starts at 0, so every day from Ngay through the server date inclusive receives the
            ' difference.
            While Ngay.AddDays(k).Date <= NgaySVr()
                sqlstring = "Update Hach_toan_von_DN set Voncodinh = Voncodinh + " & Vonkhau & " WHERE Convert(Char(10),Ngay,101)='" & Format(Ngay.AddDays(k), "MM/dd/yyyy") & "'"
                Command_Exc(sqlstring, CnnKetoan)
                k = k + 1
            End While
            ' The form closes after the adjustment whenever a code was present, except during an edit.
            If Not dangSua Then Me.Close()
        Else
            ' No delete and no adjustment happen here; the culture change above still takes
            ' effect.
            MsgBox("Mã tài sản không để trống", MsgBoxStyle.Critical)
        End If
        ' Restores the day-first pattern, as at the end of insertdata.
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
    End Sub
    Private Sub frmCapNhatTSCD_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Each Ctrl shortcut (U, D, E, N, S, F4) fires its button's handler only while that button
        ' is enabled, so shortcuts follow the same permission and mode state as the toolbar.
        If e.Control And e.KeyCode = Keys.U Then If btnHuy.Enabled Then btnHuy_Click(sender, e)
        If e.Control And e.KeyCode = Keys.D Then If btnXoa.Enabled Then btnXoa_Click_1(sender, e)
        If e.Control And e.KeyCode = Keys.E Then If btnSua.Enabled Then btnSua_Click_1(sender, e)
        If e.Control And e.KeyCode = Keys.N Then If btnThem.Enabled Then btnThem_Click_1(sender, e)
        If e.Control And e.KeyCode = Keys.S Then If btnCap_nhat.Enabled Then btnCap_nhat_Click(sender, e)
        If e.Control And e.KeyCode = Keys.F4 Then If btnThoat.Enabled Then btnThoat_Click(sender, e)
    End Sub
End Class
