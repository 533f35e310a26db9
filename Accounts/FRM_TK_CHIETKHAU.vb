' Builds a discount summary from Phieu_Xuat_Nhap rows with huy=0, grouped by Tenvt, unit and
' customer, and filtered by date range, customer and unit. Load sets both dates to today, fills
' the two combo boxes and runs ThongKe, which the view button, Enter keys and Ctrl+Shift+V also
' call. ThongKe stores its result in the shared dt field, which feeds both the grid and the print
' form. Printing therefore shows the rows from the last query, not the current filter values.
' Choosing a unit narrows the customer list to that unit, and Delete clears a filter.
Imports CrystalDecisions.CrystalReports.Engine

Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports System.Data.SqlClient
Imports System.Globalization

Public Class FRM_TK_CHIETKHAU
    ''' <summary>
    ''' Written only by ThongKe and read by the grid and BtnIN_Click, so it holds the most recent
    ''' query result.
    ''' </summary>
    Dim dt As DataTable
    Private Sub FRM_TK_CHIETKHAU_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Date1.DateTime = Date.Today
        Date2.DateTime = Date.Today
        Call Load_ComboBox("SELECT Madv,Tenvt,Tendv From Don_vi order by Tendv", Me.cmbDon_vi, MDLCommon.CnnKetoan, False)
        Call Load_ComboBox("SELECT MaKH,TenKH From Khach_Hang order by TenKH", Me.cmbKhach_hang, MDLCommon.CnnKetoan, False)
        Call ThongKe()
    End Sub

    Private Sub ThongKe()
        ' The en-US culture with MM/dd/yyyy makes Format below emit dates like 03/15/2024 with "/"
        ' separators, matching the style 101 conversion in the SQL.
        Dim _nfi As New CultureInfo("en-US")
        Application.CurrentCulture = _nfi
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        dt = New DataTable

        Dim strSQL As String
        ' Each group's Chietkhau is the sum of Trietkhau*Soluong*Dongia/100, with Trietkhau used
        ' as a percentage: 5, 10 and 20000 give 10000.
        strSQL = "SELECT Tenvt,Don_Vi.TenDv [TenDv], Khach_Hang.TenKh, sum(Chi_Tiet_PXN.Trietkhau *Chi_Tiet_PXN.Soluong*Chi_Tiet_PXN.Dongia)/100 as Chietkhau "
        strSQL += " FROM Chi_Tiet_PXN INNER JOIN Phieu_Xuat_Nhap ON Chi_Tiet_PXN.IDSophieu = Phieu_Xuat_Nhap.IDPhieuXn INNER JOIN"
        ' The WHERE clause ends with "and " so that filters can be appended, and the trailing
        ' connector is trimmed afterwards.
        strSQL += " Don_Vi ON Phieu_Xuat_Nhap.Madv = Don_Vi.Madv INNER JOIN Khach_Hang ON Phieu_Xuat_Nhap.Makh = Khach_Hang.MaKh Where Phieu_Xuat_Nhap.huy=0 and Chi_Tiet_PXN.Trietkhau <>0 and "
        If Me.Date1.Text <> "" And Me.Date2.Text <> "" Then
            ' Converting Ngay to a char(10) style 101 date and back drops the time, so BETWEEN
            ' includes the whole last day.
            GenSQL("CAST(CONVERT(char(10),Phieu_Xuat_Nhap.Ngay,101) as datetime)", Kieukitu.Ngaythang, "BETWEEN", "AND", Format(Me.Date1.DateTime, "MM/dd/yyyy"), Format(Me.Date2.DateTime, "MM/dd/yyyy"), strSQL)
        End If
        If Me.cmbKhach_hang.EditValue <> "" Then GenSQL("Phieu_Xuat_Nhap.Makh", Kieukitu.Text, "=", "AND", Replace(Me.cmbKhach_hang.EditValue & "", "'", "''"), "", strSQL)
        If Me.cmbDon_vi.EditValue <> "" Then GenSQL("Phieu_Xuat_Nhap.Madv", Kieukitu.Text, "=", "AND", Replace(Me.cmbDon_vi.EditValue & "", "'", "''"), "", strSQL)
        ' Removes the last four characters: the base "and " when no filter was added, or the
        ' connector left by the last GenSQL call.
        If strSQL <> "" Then strSQL = Mid(strSQL, 1, Len(strSQL) - 4) 'Xóa chuỗi "AND" phía sau
        ' HAVING drops groups whose total discount is zero or negative.
        strSQL += " Group by Tenvt,Don_Vi.TenDv, Khach_Hang.TenKh having sum(Chi_Tiet_PXN.Trietkhau *Chi_Tiet_PXN.Soluong*Chi_Tiet_PXN.Dongia)/100>0 order by tenvt "

        dt = Load_DataTable(strSQL, CnnKetoan)

        ' STT numbers the rows 1..n in the Tenvt order returned by the query.
        dt.Columns.Add("STT")
        For i As Integer = 0 To dt.Rows.Count - 1
            dt.Rows(i)("STT") = i + 1
        Next

        GridControl1.DataSource = dt

    End Sub

    Private Sub btnXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXem.Click
        Call ThongKe()
    End Sub

    Private Sub btnthoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnthoat.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clearing the unit also resets the label and reloads every customer, undoing the narrowing
    ''' done in cmbDon_vi_EditValueChanged.
    ''' </summary>
    Private Sub cmbdonvi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbDon_vi.KeyDown
        If e.KeyCode = Keys.Delete Then
            cmbDon_vi.EditValue = ""
            Me.lblten.Text = ""
            Call Load_ComboBox("SELECT MaKH,TenKH From Khach_Hang order by TenKH", Me.cmbKhach_hang, MDLCommon.CnnKetoan, False)
        End If
    End Sub

    Private Sub cmbkhachhang_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKhach_hang.KeyDown
        If e.KeyCode = Keys.Delete Then cmbKhach_hang.EditValue = ""
    End Sub

    Private Sub ngay1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Date1.KeyDown
        If e.KeyCode = Keys.Delete Then Date1.EditValue = ""
    End Sub

    Private Sub ngay2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Date2.KeyDown
        If e.KeyCode = Keys.Delete Then Date2.EditValue = ""
    End Sub

    ''' <summary>
    ''' Enter moves focus on to the customer box and refreshes the results straight away.
    ''' </summary>
    Private Sub cmbdonvi_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbDon_vi.KeyUp
        If e.KeyCode = Keys.Enter Then
            cmbKhach_hang.Focus()
            Call ThongKe()
        End If
    End Sub

    Private Sub cmbkhachhang_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKhach_hang.KeyUp
        If e.KeyCode = Keys.Enter Then Call ThongKe()
    End Sub

    Private Sub ngay1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Date1.KeyUp
        If e.KeyCode = Keys.Enter Then Call ThongKe()
    End Sub

    Private Sub ngay2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Date2.KeyUp
        If e.KeyCode = Keys.Enter Then Call ThongKe()
    End Sub

    ''' <summary>
    ''' Runs only for a non-empty unit. The label is updated only when a non-null Tendv is found, so
    ''' otherwise it keeps its previous text. The customer list is then limited to that Madv.
    ''' </summary>
    Private Sub cmbDon_vi_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles cmbDon_vi.EditValueChanged
        If Me.cmbDon_vi.EditValue <> "" Then
            Dim dtb As New DataTable
            Dim sSQL As String
            Dim sMadv As String = Replace(Me.cmbDon_vi.EditValue & "", "'", "''")
            sSQL = "SELECT Tendv From don_vi WHERE Madv='" & sMadv & "'"
            dtb = Load_DataTable(sSQL, CnnKetoan)
            If dtb.Rows.Count > 0 And dtb.Rows(0).Item("Tendv") IsNot DBNull.Value Then
                Me.lblten.Text = ((dtb.Rows(0).Item("Tendv")))
            End If
            Call Load_ComboBox("SELECT MaKH,TenKH From Khach_Hang where madv='" & sMadv & "' order by TenKH", Me.cmbKhach_hang, MDLCommon.CnnKetoan, False)
        End If
    End Sub

    ''' <summary>
    ''' Dates and filter texts come from the controls at the moment of printing, but the rows come
    ''' from dt as last filled by ThongKe.
    ''' </summary>
    Private Sub BtnIN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click

        Dim frmbc As New frmShowReport
        With frmbc
            .strBC = frmShowReport.TenBc.TK_CHIETKHAU
            .Tngay = Date1.DateTime
            .Dngay = Date2.DateTime
            .strMadv = Me.lblten.Text.Trim.ToUpper
            .strMakh = Me.cmbKhach_hang.Text
            .dtb = dt
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Ctrl+F4 closes the form, Ctrl+P prints and Ctrl+Shift+V views, each only while its button is
    ''' enabled. Ctrl+Shift+P also matches the print branch.
    ''' </summary>
    Private Sub FRM_TK_CHIETKHAU_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.Control And e.KeyCode = Keys.F4 Then
            If btnthoat.Enabled Then btnthoat_Click(sender, e)
            '= IN BAO CAO
        ElseIf e.Control And e.KeyCode = Keys.P Then
            If SimpleButton3.Enabled Then
                BtnIN_Click(sender, e)
            End If
        ElseIf e.Control And e.Shift And e.KeyCode = Keys.V Then
            If btnXem.Enabled Then btnXem_Click(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' Exports the grid's default view, including its current sorting and grouping, to the chosen
    ''' .xls path, then passes that path to Help.ShowHelp.
    ''' </summary>
    Private Sub btnExport_Click(sender As System.Object, e As System.EventArgs) Handles btnExport.Click
        Dim dlg As New SaveFileDialog
        dlg.Filter = "(excel)|*.xls"
        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            With Me.GridControl1

                Dim exporter As DevExpress.XtraExport.IExportProvider = _
                    New DevExpress.XtraExport.ExportXlsProvider(dlg.FileName)
                Dim link As DevExpress.XtraGrid.Export.BaseExportLink
                link = .DefaultView.CreateExportLink(exporter)

                link.ExportTo(True)
                Dim hp As New HelpProvider
                Help.ShowHelp(Me, dlg.FileName)
            End With
        End If
    End Sub

End Class
