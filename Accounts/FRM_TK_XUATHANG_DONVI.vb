' Builds a per-unit summary of goods issued over a date range and shows it in a grid, with
' printing and Excel export. Thongke runs a stored procedure with two dates, a unit code and a
' shared boolean flag, then fills the field dt, adds row numbers and binds the result to
' GridControl1. Enter in either date box or the unit box, the view button, or Ctrl+Shift+V each
' rerun Thongke. Printing and export use the table or grid left by the last run, so changing a
' filter has no effect on them until the query is run again.
Imports System.Data.SqlClient

Public Class FRM_TK_XUATHANG_DONVI

    Private Sub btnthoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnthoat.Click
        Me.Close()
    End Sub

    Private Sub FRM_TK_XUATHANG_DONVI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GridView1.Columns("Soluong").DisplayFormat.FormatString = GetFormatNumber()
        ' Both bounds start at the same date, so the first load covers a single day.
        Date1.DateTime = NgaySVr()
        Date2.DateTime = NgaySVr()
        ' The unit list must be loaded before Thongke, because Thongke reads cmbDon_vi.EditValue.
        Load_ComboBox("SELECT Madv,tenvt,Tendv From Don_vi order by Tendv", cmbDon_vi, CnnKetoan, False)
        Thongke()
    End Sub

    ''' <summary>
    ''' Each Thongke call replaces this table, and the print button passes it on as it stands.
    ''' </summary>
    Dim dt As DataTable
    Private Sub Thongke()
        dt = New DataTable
        ' Binding an empty table first clears the grid, so the grid stays empty when a date check
        ' below exits early.
        GridControl1.DataSource = dt
        '=================================================================
        'Thiết lập format ngày Ngày/tháng /Năm cho giá trị thời gian
        Dim ci As New System.Globalization.CultureInfo("en-US")
        ' This changes the culture for the application thread, not only this form, so other forms
        ' also see en-US with MM/dd/yyyy once this has run.
        System.Windows.Forms.Application.CurrentCulture = ci
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        '==================================================================
        If Date1.Text = "" Then
            Exit Sub
        End If
        If Date2.Text = "" Then
            Exit Sub
        End If
        Dim cmd As New SqlCommand
        cmd.Connection = CnnKetoan
        cmd.CommandText = "Pro_Thongkexuathang_Donvi"
        cmd.CommandType = CommandType.StoredProcedure
        ' khai bao tham so truyen cho PROC
        Dim _Ngay1 As New SqlParameter
        _Ngay1.ParameterName = "@Ngay1"
        _Ngay1.DbType = DbType.DateTime
        _Ngay1.Direction = ParameterDirection.Input
        ' Date drops the time of day, so both bounds are sent as midnight values.
        _Ngay1.Value = Date1.DateTime.Date
        cmd.Parameters.Add(_Ngay1)
        Dim _Ngay2 As New SqlParameter
        _Ngay2.ParameterName = "@Ngay2"
        _Ngay2.DbType = DbType.DateTime
        _Ngay2.Direction = ParameterDirection.Input
        _Ngay2.Value = Date2.DateTime.Date
        cmd.Parameters.Add(_Ngay2)

        Dim _Donvi As New SqlParameter
        _Donvi.ParameterName = "@Donvi"
        _Donvi.DbType = DbType.String
        _Donvi.Direction = ParameterDirection.Input
        ' With no unit selected, an empty string is sent rather than a database null.
        If cmbDon_vi.EditValue <> "" Then
            _Donvi.Value = cmbDon_vi.EditValue
        Else
            _Donvi.Value = ""
        End If
        cmd.Parameters.Add(_Donvi)


        Dim _TenNhom_TenSp As New SqlParameter
        _TenNhom_TenSp.ParameterName = "@TenNhom_TenSp"
        _TenNhom_TenSp.DbType = DbType.Boolean
        _TenNhom_TenSp.Direction = ParameterDirection.Input
        ' This flag comes from a module-level value and is never set by this form.
        _TenNhom_TenSp.Value = MdlCommon._TenNhom_TenSp
        cmd.Parameters.Add(_TenNhom_TenSp)

        '======================================================================
        Dim _DataAdapter As New SqlDataAdapter(cmd)
        _DataAdapter.Fill(dt)

        ' The row number column is added after Fill and numbered in the order the procedure
        ' returns rows, so three rows get 1, 2 and 3.
        dt.Columns.Add("STT")
        For i As Integer = 0 To dt.Rows.Count - 1
            dt.Rows(i).Item("STT") = i + 1
        Next
        ' The table is bound again after the new column is added, so the grid picks up STT.
        GridControl1.DataSource = dt
    End Sub

    Private Sub cmbDONVI_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbDon_vi.KeyUp
        If e.KeyCode = Keys.Enter Then
            Thongke()
        End If
    End Sub

    Private Sub ngay1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Date1.KeyUp
        If e.KeyCode = Keys.Enter Then
            Thongke()
        End If
    End Sub

    Private Sub ngay2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Date2.KeyUp
        If e.KeyCode = Keys.Enter Then
            Thongke()
        End If
    End Sub

    Private Sub cmbdonvi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbDon_vi.KeyDown
        If e.KeyCode = Keys.Delete Then
            ' Clearing the value raises EditValueChanged, which blanks lblten.
            cmbDon_vi.EditValue = ""
            Exit Sub
        End If
    End Sub

    Private Sub btnXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXem.Click
        Thongke()
    End Sub

    Private Sub BtnIN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        Dim objBC As New frmShowReport
        objBC.strBC = frmShowReport.TenBc.TK_BH_THEONHANVIEN
        objBC.Tngay = Date1.DateTime
        objBC.Dngay = Date2.DateTime
        ' strMadv receives the unit name shown in lblten, upper-cased, and not the unit code.
        objBC.strMadv = lblten.Text.Trim.ToUpper
        objBC.Title = "TỔNG HỢP DOANH SỐ XUẤT HÀNG THEO ĐƠN VỊ"
        objBC.dtb = dt
        objBC.Show()
    End Sub

    Private Sub cmbDon_vi_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDon_vi.EditValueChanged
        Dim dt As New DataTable
        ' An empty unit clears lblten, and the print title uses that
        ' text.
        If cmbDon_vi.EditValue <> "" Then
            ' Single quotes in the code are doubled, so the value O'B is sent as 'O''B'.
            dt = Load_DataTable("SELECT Tendv From don_vi WHERE Madv='" & Replace(CStr(cmbDon_vi.EditValue), "'", "''") & "'", CnnKetoan)
            ' When there is no matching row or the name is null, lblten keeps its previous text.
            If dt.Rows.Count > 0 AndAlso dt.Rows(0).Item("Tendv") IsNot DBNull.Value Then
                lblten.Text = dt.Rows(0).Item("Tendv")
            End If
        Else
            lblten.Text = ""
        End If
    End Sub

    Private Sub FRM_TK_XUATHANG_DONVI_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Each shortcut runs only while its button is enabled, and Exit Sub stops any later
        ' shortcut from also running.
        If e.Control = True And e.KeyCode = Keys.F4 Then
            If btnthoat.Enabled = True Then
                btnthoat_Click(sender, e)
                Exit Sub
            End If
        End If
        If e.Control = True And e.KeyCode = Keys.P Then
            If SimpleButton3.Enabled = True Then
                BtnIN_Click(sender, e)
                Exit Sub
            End If
        End If
        If e.Control = True And e.Shift = True And e.KeyCode = Keys.V Then
            If btnXem.Enabled = True Then
                btnXem_Click(sender, e)
                Exit Sub
            End If
        End If
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Dim savedialog As New SaveFileDialog
        savedialog.Filter = "(excel)|*.xls"
        If savedialog.ShowDialog() = DialogResult.OK Then
            ' The chosen name is used here and again in ShowHelp, so the two paths must keep the same
            ' name.
            Dim provider As DevExpress.XtraExport.IExportProvider = New DevExpress.XtraExport.ExportXlsProvider(savedialog.FileName)
            ' The export takes the grid's default view, so it writes the columns and row order as
            ' they are displayed.
            Dim link As DevExpress.XtraGrid.Export.BaseExportLink = GridControl1.DefaultView.CreateExportLink(provider)
            link.ExportTo(True)
            Dim helpProv = New HelpProvider
            Call Help.ShowHelp(Me, savedialog.FileName)
        End If
    End Sub
End Class
