' Fills a grid with the rows that the stored procedure Pro_ThongkeNHAP_hang_Donvi returns for a
' date range and an optional Don_vi code, then lets the user print or export them. Thongke is the
' single query path. Form load, the Xem button, Ctrl+Shift+V and Enter in either date box or in
' the combo all call it, and it replaces the form-level dt each time. Printing hands that same dt
' to frmShowReport, and the Excel export reads the grid view, so both reflect the latest Thongke
' run. Choosing a Don_vi code looks up its Tendv into lblten, which the print path passes on.
Imports System.globalization
Public Class FRM_TK_NHAPHANG_DONVI

    ''' <summary>
    ''' Holds the last result set, which BtnIN_Click passes to the report. If a date was blank on
    ''' the last run, it is an empty table.
    ''' </summary>
    Dim dt As DataTable
    Private Sub btnthoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnthoat.Click
        Me.Close()
    End Sub

    Private Sub FRM_TK_NHAPHANG_DONVI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GridView1.Columns("Soluong").DisplayFormat.FormatString = GetFormatNumber()
        ' Both dates start at the value from NgaySVr, so the first range is a single day.
        Date1.DateTime = NgaySVr()
        Date2.DateTime = NgaySVr()

        ' The combo is filled before the first Thongke call, because Thongke reads its EditValue
        ' for the @Donvi parameter.
        Load_ComboBox("SELECT Madv,tenvt,Tendv From Don_vi order by Tendv", cmbDon_vi, CnnKetoan, False)
        Thongke()
    End Sub
    Private Sub Thongke()
        ' A new table is bound at once, so the grid is cleared even when a blank date makes the
        ' method exit early.
        dt = New DataTable
        GridControl1.DataSource = dt
        Dim c As New System.Globalization.CultureInfo("en-US")
        ' This sets an en-US culture with an MM/dd/yyyy short date pattern on the current thread.
        ' The change affects all later date formatting and parsing there, not just this form.
        Application.CurrentCulture = c
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        If Date1.Text = "" Then Exit Sub
        If Date2.Text = "" Then Exit Sub
        Dim cmd As New SqlClient.SqlCommand()
        cmd.Connection = CnnKetoan
        cmd.CommandText = "Pro_ThongkeNHAP_hang_Donvi"
        cmd.CommandType = CommandType.StoredProcedure

        Dim param_Ngay1 As New SqlClient.SqlParameter()
        param_Ngay1.ParameterName = "@Ngay1"
        param_Ngay1.DbType = DbType.DateTime
        param_Ngay1.Direction = ParameterDirection.Input
        ' The time of day is dropped from both bounds. How the end bound is treated is decided by
        ' the procedure.
        param_Ngay1.Value = Date1.DateTime.Date
        cmd.Parameters.Add(param_Ngay1)

        Dim param_Ngay2 As New SqlClient.SqlParameter()
        param_Ngay2.ParameterName = "@Ngay2"
        param_Ngay2.DbType = DbType.DateTime
        param_Ngay2.Direction = ParameterDirection.Input
        param_Ngay2.Value = Date2.DateTime.Date
        cmd.Parameters.Add(param_Ngay2)

        Dim param_Madv As New SqlClient.SqlParameter()
        param_Madv.ParameterName = "@Donvi"
        param_Madv.DbType = DbType.String
        param_Madv.Direction = ParameterDirection.Input
        ' With no Don_vi chosen, the procedure receives an empty string, not DBNull.
        If cmbDon_vi.EditValue <> "" Then
            param_Madv.Value = cmbDon_vi.EditValue
        Else
            param_Madv.Value = ""
        End If
        cmd.Parameters.Add(param_Madv)


        Dim param_TenNhom_TenSp As New SqlClient.SqlParameter()
        param_TenNhom_TenSp.ParameterName = "@TenNhom_TenSp"
        param_TenNhom_TenSp.DbType = DbType.Boolean
        param_TenNhom_TenSp.Direction = ParameterDirection.Input
        ' The Boolean _TenNhom_TenSp is passed to the procedure unchanged.
        param_TenNhom_TenSp.Value = _TenNhom_TenSp
        cmd.Parameters.Add(param_TenNhom_TenSp)

        Dim da As New SqlClient.SqlDataAdapter(cmd)
        da.Fill(dt)
        ' STT is added after Fill and numbered from 1 in row order, so three rows get 1, 2 and 3.
        ' It is a string column because no type is given.
        dt.Columns.Add("STT")
        For i As Integer = 0 To dt.Rows.Count - 1
            dt.Rows(i).Item("STT") = i + 1
        Next
        ' Rebinding after the numbering lets the grid show the new STT column.
        GridControl1.DataSource = dt

    End Sub

    Private Sub cmbDONVI_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbDon_vi.KeyUp
        ' Key code 13 is Enter.
        If e.KeyCode = 13 Then Thongke()
    End Sub

    Private Sub ngay1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Date1.KeyUp
        If e.KeyCode = 13 Then Thongke()
    End Sub

    Private Sub ngay2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Date2.KeyUp
        If e.KeyCode = 13 Then Thongke()
    End Sub

   
    Private Sub cmbdonvi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbDon_vi.KeyDown
        ' Clearing EditValue raises EditValueChanged, which empties lblten.
        If e.KeyCode = Windows.Forms.Keys.Delete Then cmbDon_vi.EditValue = ""


    End Sub

    Private Sub btnXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXem.Click
        Thongke()
    End Sub

    Private Sub BtnIN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        Dim f As New frmShowReport
        ' The report gets the TK_BH_THEONHANVIEN kind, the full date-time values and lblten's text
        ' upper-cased as strMadv.
        f.strBC = frmShowReport.TenBc.TK_BH_THEONHANVIEN
        f.Tngay = Date1.DateTime
        f.Dngay = Date2.DateTime
        f.strMadv = lblten.Text.Trim.ToUpper
        f.Title = "TỔNG HỢP DOANH SỐ NHẬP HÀNG THEO ĐƠN VỊ"
        f.dtb = dt
        f.Show()
    End Sub

    Private Sub cmbDon_vi_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDon_vi.EditValueChanged
        ' This local dt shadows the form-level result table, so the name lookup leaves the grid
        ' data alone.
        Dim dt As New DataTable
        ' The label shows the chosen unit's name and is emptied when the unit is cleared.
        If cmbDon_vi.EditValue <> "" Then
            Dim cmdTen As New SqlClient.SqlCommand("SELECT Tendv From don_vi WHERE Madv=@Madv", CnnKetoan)
            cmdTen.Parameters.AddWithValue("@Madv", CStr(cmbDon_vi.EditValue))
            Dim daTen As New SqlClient.SqlDataAdapter(cmdTen)
            daTen.Fill(dt)
            ' If no row or a null Tendv comes back, lblten keeps its previous text.
            If dt.Rows.Count > 0 AndAlso dt.Rows(0)("Tendv") IsNot DBNull.Value Then lblten.Text = dt.Rows(0)("Tendv")
        Else
            lblten.Text = ""
        End If

    End Sub

    Private Sub FRM_TK_NHAPHANG_DONVI_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' And is not short-circuit here, but all its operands are plain Booleans. Each shortcut
        ' runs only while its button is enabled.
        If e.Control And e.KeyCode = Keys.F4 Then
            If btnthoat.Enabled Then
                btnthoat_Click(sender, e)
            End If
        ElseIf e.Control And e.KeyCode = Keys.P Then
            If SimpleButton3.Enabled Then
                BtnIN_Click(sender, e)
            End If
        ElseIf e.Control And e.Shift And e.KeyCode = Keys.V Then
            If btnXem.Enabled Then
                btnXem_Click(sender, e)
            End If
        End If
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Dim saveFileDialog1 As New SaveFileDialog()
        saveFileDialog1.Filter = "(excel)|*.xls"
        If saveFileDialog1.ShowDialog() = DialogResult.OK Then
            Dim link As DevExpress.XtraGrid.Export.BaseExportLink
            Dim EXPORT_TO As DevExpress.XtraExport.IExportProvider
            ' The export and the open below both use the chosen file name, so they refer to the same file.
            EXPORT_TO = New DevExpress.XtraExport.ExportXlsProvider(saveFileDialog1.FileName)
            ' The export link is made from the grid's default view, so the file holds what that
            ' view presents.
            link = GridControl1.DefaultView.CreateExportLink(EXPORT_TO)
            link.ExportTo(True)
            Dim Obj As New System.Windows.Forms.HelpProvider
            ' ShowHelp is given the exported file's path so that the file is opened right after it
            ' is written.
            Help.ShowHelp(Me, saveFileDialog1.FileName)
        End If

    End Sub
End Class
