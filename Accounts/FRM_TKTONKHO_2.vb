' Shows a stock summary for a date range, warehouse and product group in a DevExpress grid, with
' the item count and total stock value beside it. On load the form formats the numeric columns,
' switches to en-US culture, fills the period and the two lookups, then runs Thongke. Thongke
' calls proc_tonghopTonkho and replaces the shared table dt, which printing later hands to the
' report form. Printing first runs Xetngay, which can move the end date, and then reruns Thongke.
' Double-clicking a row opens frmTheKho for that product, and the export button writes the grid to
' an xls file.
Imports DataAccess
Public Class FRM_TKTONKHO_2
    Inherits frm_base
    ''' <summary>
    ''' Holds the latest result. Each Thongke or StockLoad call replaces it, and btnin_Click passes
    ''' this same table to the report.
    ''' </summary>
    Private dt As DataTable
    Dim dtv As DataView

    Private Sub btnthoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnthoat.Click
        Me.Close()
    End Sub

    Private Sub FRM_TKTONKHO_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Every numeric column takes its format string from GetFormatNumber, so they all display
        ' numbers the same way.
        GridView1.Columns("TONDAUKY").DisplayFormat.FormatString = GetFormatNumber()
        GridView1.Columns("SoluongN").DisplayFormat.FormatString = GetFormatNumber()
        GridView1.Columns("SoluongX").DisplayFormat.FormatString = GetFormatNumber()
        GridView1.Columns("TONCUOI").DisplayFormat.FormatString = GetFormatNumber()
        GridView1.Columns("Dongia").DisplayFormat.FormatString = GetFormatNumber()
        GridView1.Columns("TIENCUOI").DisplayFormat.FormatString = GetFormatNumber()

        'Start Date
        Dim oDate As New System.Globalization.CultureInfo("en-US")
        ' The culture is switched before the date editors get their values, so dates appear as
        ' month/day/year.
        Application.CurrentCulture = oDate
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        ' End Date
        Date_tungay.DateTime = Startdate(NgaySVr)
        Date_denngay.DateTime = Enddate(NgaySVr)
        ' The value member here is makho, which Thongke later sends as @makho.
        Load_ComboBox("Select makho,Tenkho from kho_hang order by tenkho", cmbkho, CnnKetoan, False)
        Load_ComboBox("Select manhom,Tennhom from nhom_SP order by Tennhom", cmbnhom, CnnKetoan, False)
        ' Thongke sends SelectedIndex as @loai, so the first summary uses index 1.
        cmbloai.SelectedIndex = 1
        ' This runs last because Thongke reads the dates and combos set above.
        Thongke()
    End Sub
    Private Sub Thongke()
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = CnnKetoan
        cmd.CommandText = "proc_tonghopTonkho"
        cmd.CommandType = CommandType.StoredProcedure
        ' The timeout is in seconds.
        cmd.CommandTimeout = 10000

        ' A fresh table keeps Fill from appending rows to an earlier result.
        dt = New DataTable


        Dim tungay As New SqlClient.SqlParameter
        tungay.ParameterName = "@tungay"
        tungay.DbType = DbType.DateTime
        tungay.Direction = ParameterDirection.Input
        tungay.Value = Date_tungay.DateTime
        cmd.Parameters.Add(tungay)

        Dim denngay As New SqlClient.SqlParameter
        denngay.ParameterName = "@denngay"
        denngay.DbType = DbType.DateTime
        denngay.Direction = ParameterDirection.Input
        denngay.Value = Date_denngay.DateTime
        cmd.Parameters.Add(denngay)

        Dim makho As New SqlClient.SqlParameter
        makho.ParameterName = "@makho"
        makho.DbType = DbType.String
        makho.Direction = ParameterDirection.Input
        ' Under VB comparison, an EditValue of Nothing also equals "". A cleared selection,
        ' including one cleared by the Delete key handler, is therefore sent as an empty string.
        If cmbkho.EditValue = "" Then
            makho.Value = ""
        Else
            makho.Value = cmbkho.EditValue
        End If
        cmd.Parameters.Add(makho)

        Dim manhom As New SqlClient.SqlParameter
        manhom.ParameterName = "@manhom"
        manhom.DbType = DbType.String
        manhom.Direction = ParameterDirection.Input
        If cmbnhom.EditValue = "" Then
            manhom.Value = ""
        Else
            manhom.Value = cmbnhom.EditValue
        End If
        cmd.Parameters.Add(manhom)

        Dim select_NhomSp_TenSp As New SqlClient.SqlParameter
        select_NhomSp_TenSp.ParameterName = "@TenNhom_TenSp"
        select_NhomSp_TenSp.DbType = DbType.Boolean
        select_NhomSp_TenSp.Direction = ParameterDirection.Input
        select_NhomSp_TenSp.Value = _TenNhom_TenSp
        cmd.Parameters.Add(select_NhomSp_TenSp)

        Dim loai As New SqlClient.SqlParameter
        loai.ParameterName = "@loai"
        loai.DbType = DbType.Int16
        loai.Direction = ParameterDirection.Input
        ' SelectedIndex is zero-based and is -1 when nothing is selected.
        loai.Value = cmbloai.SelectedIndex
        cmd.Parameters.Add(loai)

        Dim dta As New SqlClient.SqlDataAdapter(cmd)
        dta.Fill(dt)
        DataGrid1.DataSource = dt
        Dim tongtien As Double = 0.0
        Dim j As Integer
        Dim i As Integer = 0
        For j = 0 To dt.Rows.Count - 1
            tongtien += Convert.ToDouble(dt.Rows(j).Item("toncuoi")) * Convert.ToDouble(dt.Rows(j).Item("dongia"))
            i += 1
        Next
        txtSomathang.Text = i
        ' The "###,###" format gives 1234567 → "1,234,567" and shows an empty string for a total
        ' of zero.
        TxtVonton.Text = Format(tongtien, "###,###")
    End Sub
    Private Sub StockLoad()
        Dim i As Int16
        'Start Date
        Dim oDate As New System.Globalization.CultureInfo("en-US")
        Application.CurrentCulture = oDate
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        ' End Date
        dt = New DataTable
        ' Totals ton_kho per product across all warehouses, with no date filter. The unit price
        ' comes from dbo.fn_Dongia, and TIENCUOI is TONCUOI times that price.
        Dim sql As String = "select ton_kho.Masp,Nhom_SP.TenNhom + ' ' + San_pham.Tensp as Tensp,Nhom_SP.manhom,Nhom_SP.tennhom,sum(ton_kho.tondau)as TONDAUKY, Mavach,san_pham.Mahanghoa,"
        sql += "sum(ton_kho.nhap)as SoluongN,sum(ton_kho.xuat)as SoluongX,sum(ton_kho.toncuoi)as TONCUOI,dbo.fn_Dongia(Ton_kho.Masp)as Dongia,"
        sql += "sum(ton_kho.toncuoi)*dbo.fn_Dongia(Ton_kho.Masp) as TIENCUOI FROM "
        sql += "ton_kho INNER JOIN San_pham INNER JOIN Nhom_SP ON San_pham.Manhom = Nhom_SP.manhom ON Ton_kho.Masp = San_pham.Masp "
        sql += "group by ton_kho.masp,San_pham.Tensp,Nhom_SP.TenNhom,san_pham.Mahanghoa,Mavach,Nhom_SP.manhom order by Tennhom,Nhom_SP.manhom,dbo.fn_Dongia(Ton_kho.Masp)"
        dt = Load_DataTable(sql, CnnKetoan)
        dtv = dt.DefaultView
        DataGrid1.DataSource = dt
        Dim tongtien As Double = 0
        Dim j As Int16
        Dim i2 As Int16 = 0
        ' The counters are Int16, so this loop can only handle up to 32767 rows.
        For j = 0 To dt.Rows.Count - 1
            tongtien += dt.Rows(j).Item("TIENCUOI")
            i2 += 1
        Next
        txtSomathang.Text = i2
        TxtVonton.Text = Format(tongtien, "###,###")
        ' Sets the date pattern to day/month/year after loading, unlike Load, which leaves it as
        ' month/day/year.
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
    End Sub
    Private Sub btnXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXem.Click
        Thongke()
    End Sub

    Private Sub cmbkho_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbkho.KeyDown
        ' Clears the warehouse filter, so the next Thongke sends an empty @makho.
        If e.KeyCode = Keys.Delete Then
            cmbkho.EditValue = ""
        End If
    End Sub

    Private Sub cmbnhom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbnhom.KeyDown
        If e.KeyCode = Keys.Delete Then
            cmbnhom.EditValue = ""
        End If
    End Sub

    Private Sub rad1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub DataGrid1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGrid1.DoubleClick
        Dim Fm As New frmTheKho
        Fm.StartPosition = FormStartPosition.CenterScreen
        ' If Masp is DBNull, strMasp keeps whatever value frmTheKho gives it by default.
        If Not IsDBNull(GridView1.GetRowCellValue(Me.GridView1.FocusedRowHandle, "Masp")) Then
            Fm.strMasp = GridView1.GetRowCellValue(Me.GridView1.FocusedRowHandle, "Masp")
        End If
        Fm.DenNgay = Date_denngay.DateTime.Date
        Fm.TuNgay = Date_tungay.DateTime.Date
        Fm.strMakho = cmbkho.EditValue
        ' If an owned form already has the new form's Name, that form is activated instead and the
        ' new one is never shown. It keeps its earlier product and dates.
        For Each Win As Form In Me.OwnedForms
            If Win.Name = Fm.Name Then
                Win.Activate() : Exit Sub
            End If
        Next
        Me.AddOwnedForm(Fm)
        Fm.Show()
    End Sub

    Private Sub btnin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnin.Click
        ' Xetngay runs first so the end date is not earlier than the carry-forward date. Thongke
        ' then rebuilds dt for that range before the report receives it.
        Xetngay()
        Thongke()
        Dim frm As New frmShowReport
        frm.strBC = frmShowReport.TenBc.tonkhongay
        frm.Tngay = Date_tungay.DateTime.Date
        frm.Dngay = Date_denngay.DateTime.Date
        ' Passes the displayed text of the combos, not their codes.
        frm.strMadv = cmbkho.Text
        frm.strMakh = cmbnhom.Text
        frm.dtb = dt
        frm.Show()
    End Sub
    Private Sub Xetngay()
        Dim tb_cuoikydulieu As DataTable = Load_DataTable("select * from ket_chuyen", CnnKetoan)
        ' Reads only the first row of ket_chuyen. An empty table makes Rows(0) throw, and a DBNull
        ' date fails the conversion.
        Dim new_dauky As Date = tb_cuoikydulieu.Rows(0).Item("ngayketchuyen")
        ' Or evaluates both sides, so the DateTime comparison runs even when the text is empty.
        If Date_denngay.Text = "" Or Date_denngay.DateTime.Date < new_dauky.Date Then
            Date_denngay.DateTime = new_dauky.Date
        End If
    End Sub
    Private Sub FRM_TKTONKHO_2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Ctrl+P prints, Ctrl+F4 closes and Ctrl+Shift+V refreshes, each only while its button is
        ' enabled. Shift is not checked for the first two shortcuts.
        If (e.Control = True And e.KeyCode = Keys.P) Then
            If btnin.Enabled Then
                btnin_Click(sender, e)
            End If
        Else
            If (e.Control = True And e.KeyCode = Keys.F4) Then
                If btnthoat.Enabled Then
                    btnthoat_Click(sender, e)
                End If
            Else
                If (e.Control = True And e.Shift = True And e.KeyCode = Keys.V) Then
                    If btnXem.Enabled Then
                        btnXem_Click(sender, e)
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Dim dlg As New SaveFileDialog
        dlg.Filter = "(excel)|*.xls"
        If dlg.ShowDialog() = DialogResult.OK Then
            Dim grid As DevExpress.XtraGrid.GridControl = DataGrid1
            Dim expLink As DevExpress.XtraExport.IExportProvider = New DevExpress.XtraExport.ExportXlsProvider(dlg.FileName)
            ' Exports the grid's default view, so the file follows the view's current columns and
            ' formatting.
            Dim link As DevExpress.XtraGrid.Export.BaseExportLink = grid.DefaultView.CreateExportLink(expLink)
            link.ExportTo(True)
            Dim h As New HelpProvider
            ' Opens the saved file through Help.ShowHelp right after the export.
            Help.ShowHelp(Me, dlg.FileName)
        End If
    End Sub
End Class
