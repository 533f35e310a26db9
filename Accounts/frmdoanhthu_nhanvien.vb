''' <summary>
''' Shows each user's net sales, cost, profit and margin for a date range, optionally narrowed to
''' one department or one user, with grand totals and a printable report. The view button, Enter in
''' any filter field and printing all run Xetngay, which clamps the dates, and then loaddata.
''' Loading the form runs loaddata alone over the past month. loaddata builds one SQL query of
''' correlated subqueries, binds its rows to the grid and fills the total boxes. Delete clears a
''' field so its filter is dropped, and the shared foundClick flag decides whether a combo opens its
''' list on focus.
''' </summary>
Public Class frmdoanhthu_nhanvien

    ''' <summary>
    ''' doanhso and giavon receive the grid totals in loaddata; lai and tyle are only reset to zero
    ''' there, because the profit and margin boxes are computed straight from the first two.
    ''' </summary>
    Private doanhso As Double, giavon As Double, lai As Double, tyle As Double
    ''' <summary>
    ''' Starts True, so the first combo to get focus does not open its list; a click on either date
    ''' picker sets it again, and whichever combo next gains focus consumes it.
    ''' </summary>
    Private foundClick As Boolean = True

    ''' <summary>
    ''' Holds the rows of the last loaddata run; btnIn passes this same table to the report after
    ''' reloading.
    ''' </summary>
    Dim dtbdoanhso As DataTable

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub frmdoanhthu_nhanvien_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Defaults to the month up to the server date, without the carry-forward clamp that
        ' Xetngay applies on later refreshes.
        Me.dtp_tungay.DateTime = NgaySVr.AddMonths(-1).Date
        Me.dtp_denngay.DateTime = NgaySVr()
        Me.txttyle.Text = "0"
        Load_ComboBox("select username,hoten  from Nguoi_su_dung order by hoten", Me.cmbnhanvien, CnnKetoan, False)
        Load_ComboBox("select maphong,tenphong from Phong_ban order by tenphong", Me.cmbphong, CnnKetoan, False)
        Call loaddata()
    End Sub
    Private Sub loaddata()
        Dim strSql As String, i As Int16, j As Int16
        Dim cul As New System.Globalization.CultureInfo("en-US")
        ' The culture is switched to en-US with a month-first short date while the query text is
        ' built, and the pattern is set back to day-first at the end of the method.
        System.Windows.Forms.Application.CurrentCulture = cul
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        Dim sqlkythuat As String
        ' Each of the four subqueries is correlated to the outer user row through b.username and
        ' skips rows with Huy set; this one sums Quydoi minus Vat over TTC and TTN entries.
        sqlkythuat = "select sum(Quydoi-Vat) from phieu_xuat_nhap a where a.nguoinhap=b.username and (maxn='TTC'or maxn='TTN' ) and Huy=0 AND "
        If Me.dtp_denngay.Text <> "" And Me.dtp_tungay.Text <> "" Then
            GenSQL("a.Ngay", 3, "BETWEEN", "AND", CDate(dtp_tungay.DateTime).Date, CDate(dtp_denngay.DateTime).Date, sqlkythuat)
        End If
        ' Drops the last four characters, so the text must end in a four-character connector such
        ' as a trailing AND for the subquery to stay valid.
        sqlkythuat = Mid(sqlkythuat, 1, Len(sqlkythuat) - 4)
        Dim sqlgiavontt As String
        sqlgiavontt = "select sum(giavon) from phieu_xuat_nhap a where a.nguoinhap=b.username and (maxn='TTC'or maxn='TTN' ) and Huy=0 AND  "
        If Me.dtp_denngay.Text <> "" And Me.dtp_tungay.Text <> "" Then
            GenSQL("a.Ngay", Kieukitu.Ngaythang, "BETWEEN", "AND", Format(Me.dtp_tungay.DateTime, "MM/dd/yyyy"), Format(Me.dtp_denngay.DateTime, "MM/dd/yyyy"), sqlgiavontt)
        End If
        sqlgiavontt = Mid(sqlgiavontt, 1, Len(sqlgiavontt) - 4)
        Dim sqlkythuatnl As String
        ' NL entries are summed separately so the outer query can subtract them from the TTC and
        ' TTN totals.
        sqlkythuatnl = "select sum(Quydoi-Vat) from phieu_xuat_nhap a where a.nguoinhap=b.username and maxn='NL' and Huy=0 AND "
        If Me.dtp_denngay.Text <> "" And Me.dtp_tungay.Text <> "" Then
            GenSQL("a.Ngay", Kieukitu.Ngaythang, "BETWEEN", "AND", Format(Me.dtp_tungay.DateTime, "MM/dd/yyyy"), Format(Me.dtp_denngay.DateTime, "MM/dd/yyyy"), sqlkythuatnl)
        End If
        sqlkythuatnl = Mid(sqlkythuatnl, 1, Len(sqlkythuatnl) - 4)
        Dim sqlgiavonnl As String
        sqlgiavonnl = "select sum(giavon) from phieu_xuat_nhap a where a.nguoinhap=b.username and maxn='NL' and Huy=0 AND "
        If Me.dtp_denngay.Text <> "" And Me.dtp_tungay.Text <> "" Then
            GenSQL("a.Ngay", Kieukitu.Ngaythang, "BETWEEN", "AND", Format(Me.dtp_tungay.DateTime, "MM/dd/yyyy"), Format(Me.dtp_denngay.DateTime, "MM/dd/yyyy"), sqlgiavonnl)
        End If
        sqlgiavonnl = Mid(sqlgiavonnl, 1, Len(sqlgiavonnl) - 4)
        ' Per user, doanhso is TTC/TTN value less NL value, giavon is the same for cost, lai is
        ' their difference and tyle is lai as a percentage of doanhso; isnull turns a user with no
        ' entries into zeros, and nullif makes tyle NULL instead of failing when doanhso is zero.
        ' For example, 1,000 sold with 200 of NL, and cost of 600 less 100, gives doanhso 800,
        ' giavon 500, lai 300 and tyle 37.5.
        strSql = "select b.username,b.hoten,Phong_ban.maphong, isnull((" + sqlkythuat + "),0)-isnull((" + sqlkythuatnl + "),0) as doanhso,isnull((" + sqlgiavontt + "),0)-isnull((" + sqlgiavonnl + "),0)as giavon,((isnull((" + sqlkythuat + "),0)-isnull((" + sqlkythuatnl + "),0))-(isnull((" + sqlgiavontt + "),0)-isnull((" + sqlgiavonnl + "),0))) as lai,((isnull((" + sqlkythuat + "),0)-isnull((" + sqlkythuatnl + "),0))-(isnull((" + sqlgiavontt + "),0)-isnull((" + sqlgiavonnl + "),0)))*100/nullif(isnull((" + sqlkythuat + "),1)-isnull((" + sqlkythuatnl + "),0),0) as tyle from nguoi_su_dung b INNER JOIN Phong_ban ON Phong_ban.Maphong = b.Maphong "
        ' An empty department or user value means no filter; only the first active filter adds
        ' Where, so both filters share one clause.
        If Me.cmbphong.EditValue <> "" Then
            strSql = strSql + " Where "
            GenSQL("Phong_ban.Maphong", Kieukitu.Text, "=", "AND", Me.cmbphong.EditValue, "", strSql)

        End If
        If Me.cmbnhanvien.EditValue <> "" Then
            If Me.cmbphong.EditValue = "" Then strSql = strSql + " Where "
            GenSQL("b.username", Kieukitu.Text, "=", "AND", Me.cmbnhanvien.EditValue, "", strSql)
        End If
        ' Trims the trailing four-character connector after the last filter condition.
        If Me.cmbphong.EditValue <> "" Or Me.cmbnhanvien.EditValue <> "" Then strSql = Mid(strSql, 1, Len(strSql) - 4)
        dtbdoanhso = Load_DataTable(strSql + " order by doanhso desc ", CnnKetoan)
        Me.Data_doanhso.DataSource = dtbdoanhso
        doanhso = 0
        giavon = 0
        lai = 0
        tyle = 0
        ' Only sales and cost are summed; the profit total is their difference, which equals the
        ' sum of the per-row lai values.
        For i = 0 To dtbdoanhso.Rows.Count - 1
            doanhso = doanhso + dtbdoanhso.Rows(i)("doanhso")
            giavon = giavon + dtbdoanhso.Rows(i)("giavon")
            j = j + 1
        Next
        ' The ###,### format rounds to whole numbers and turns a zero total, as with no rows, into
        ' an empty string.
        Me.TxtDoanhso.Text = Format(doanhso, "###,###")
        Me.txtvon.Text = Format(giavon, "###,###")
        Me.Txtlai.Text = Format(doanhso - giavon, "###,###")
        ' The total margin is profit over sales, as the grid's tyle: 800 sales and 450 cost show 44.
        Me.txttyle.Text = Format(IIf(doanhso = 0, 0, (doanhso - giavon) / doanhso * 100), "###,###")
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
    End Sub

    Private Sub btnXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXem.Click
        Call Xetngay()
        Call loaddata()
    End Sub
    Private Sub Xetngay()
        Dim ngayket As Date, tb As DataTable
        ' Reads the first row of ket_chuyen, so the table must hold at least one row or Rows(0)
        ' throws.
        tb = Load_DataTable("select * from ket_chuyen", CnnKetoan)
        ngayket = tb.Rows(0)("ngayketchuyen")
        ' An empty or earlier from-date is raised to the carry-forward date, and an empty or
        ' future to-date is capped at the server date.
        If dtp_tungay.Text = "" Or dtp_tungay.DateTime.Date < ngayket.Date Then dtp_tungay.DateTime = ngayket.Date
        If dtp_denngay.Text = "" Or dtp_denngay.DateTime.Date > NgaySVr() Then dtp_denngay.DateTime = NgaySVr()
        ' The message only warns; the callers still run loaddata with the reversed range.
        If dtp_tungay.DateTime.Date > dtp_denngay.DateTime.Date Then MsgBox("Từ ngày không thể lớn hơn đến ngày!")
    End Sub

    Private Sub cmbphong_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbphong.KeyUp
        ' Enter refreshes the report and moves focus onward in the order from-date, to-date,
        ' department, user, view button.
        If e.KeyCode = Keys.Enter Then
            Me.cmbnhanvien.Focus()
            Call Xetngay()
            Call loaddata()
        End If
    End Sub

    Private Sub cmbnhanvien_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbnhanvien.KeyUp
        If e.KeyCode = Keys.Enter Then
            Me.btnXem.Focus()
            Call Xetngay()
            Call loaddata()
        End If
    End Sub

    Private Sub dtp_denngay_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtp_denngay.KeyUp
        If e.KeyCode = Keys.Enter Then
            Me.cmbphong.Focus()
            Call Xetngay()
            Call loaddata()
        End If
    End Sub

    Private Sub dtp_tungay_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtp_tungay.KeyUp
        If e.KeyCode = Keys.Enter Then
            Me.dtp_denngay.Focus()
            Call Xetngay()
            Call loaddata()
        End If
    End Sub

    Private Sub cmbnhanvien_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbnhanvien.KeyDown
        ' Clearing the value to an empty string makes loaddata drop this filter on the next
        ' refresh.
        If e.KeyCode = Keys.Delete Then
            Me.cmbnhanvien.EditValue = ""
        End If
    End Sub

    Private Sub cmbphong_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbphong.KeyDown
        If e.KeyCode = Keys.Delete Then
            Me.cmbphong.EditValue = ""
        End If
    End Sub

    Private Sub dtp_tungay_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtp_tungay.KeyDown
        If e.KeyCode = Keys.Delete Then
            ' A cleared date is reset by Xetngay on the next refresh: the from-date to the
            ' carry-forward date, the to-date to the server date.
            Me.dtp_tungay.EditValue = ""
        End If
    End Sub

    Private Sub dtp_denngay_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtp_denngay.KeyDown
        If e.KeyCode = Keys.Delete Then
            Me.dtp_denngay.EditValue = ""
        End If
    End Sub

    Private Sub cmbnhanvien_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbnhanvien.GotFocus
        ' Opens the list only when focus arrives without a pending date-picker click; otherwise
        ' the flag is cleared so the next focus does open it.
        If foundClick = False Then
            Me.cmbnhanvien.ShowPopup()
        Else
            foundClick = False
        End If
    End Sub

    Private Sub cmbphong_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbphong.GotFocus
        If foundClick = False Then
            Me.cmbphong.ShowPopup()
        Else
            foundClick = False
        End If
    End Sub

    Private Sub dtp_tungay_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtp_tungay.Click
        ' Marks the click so the next combo focus skips its popup.
        foundClick = True
    End Sub

    Private Sub dtp_denngay_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtp_denngay.Click
        foundClick = True
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        Me.Close()
    End Sub

    Private Sub btnIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIn.Click
        ' Reloads first so the report's table and total texts match the current filters.
        Call Xetngay()
        Call loaddata()
        Dim tbct As DataTable
        Dim frm As New frmShowReport
        ' Company header details come from the first row of Ten_menu_baocao.
        tbct = Load_DataTable("Select * from Ten_menu_baocao", CnnKetoan)
        frm.strMadv = tbct.Rows(0)("Tenct")
        frm.strMakh = tbct.Rows(0)("Diachi")
        frm.Paraval1 = tbct.Rows(0)("Tel")
        frm.Paraval2 = tbct.Rows(0)("Web")
        frm.strBC = frmShowReport.TenBc.doanhsoNV
        frm.dtb = dtbdoanhso
        frm.Tongds = TxtDoanhso.Text
        frm.Tongvon = txtvon.Text
        frm.Tonglai = Txtlai.Text
        ' An empty margin text, which a zero margin formats to, is sent as 1.
        frm.Tyle = IIf(txttyle.Text.Trim = "", "1", txttyle.Text.Trim)
        frm.Phong = cmbphong.Text
        frm.Nhanvien = cmbnhanvien.Text
        frm.Tngay = dtp_tungay.EditValue
        frm.Dngay = dtp_denngay.EditValue
        frm.Show()
    End Sub
End Class
