''' <summary>
''' Imports products from a spreadsheet laid out as frmSanpham's export: from row 5, columns Mã SP,
''' Mã hàng hoá, Mã vạch, Tên nhóm, Tên sản phẩm, ĐVT, Bảo hành, Mô tả, SL tối thiểu. A row whose
''' product code exists updates that product; any other row adds a product (code from the file, or
''' the next "GROUP-n" code) with its stock rows. Rows without a name or a known group (name or
''' code), or whose item code belongs to another product, are skipped. _Import is True when a
''' product was written.
''' </summary>
Public Class frmSanPham_Import
    Inherits frm_base
    Public _Import As Boolean = False

    Private Sub btnChon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChon.Click
        Dim dlg As New OpenFileDialog
        dlg.Filter = "Excel Files|*.xls;*.xlsx"
        If dlg.ShowDialog = DialogResult.OK Then txtFile.Text = dlg.FileName
    End Sub

    Private Sub btnNhap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNhap.Click
        If Not IO.File.Exists(txtFile.Text) Then
            MsgBox("Chưa chọn tệp Excel!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim exApp As New Microsoft.Office.Interop.Excel.ApplicationClass
        Dim exSheet As Microsoft.Office.Interop.Excel.Worksheet
        Try
            exSheet = exApp.Workbooks.Open(txtFile.Text).ActiveSheet
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            exApp.Quit()
            Exit Sub
        End Try
        Dim sp As New clssanpham
        Dim soNhap As Integer = 0, boQua As Integer = 0
        Dim iRow As Integer = 5
        Do While O(exSheet, iRow, 1) & O(exSheet, iRow, 5) <> ""
            Dim masp As String = O(exSheet, iRow, 1)
            Dim mahanghoa As String = O(exSheet, iRow, 2)
            Dim manhom As String = TimNhom(O(exSheet, iRow, 4))
            Dim tensp As String = O(exSheet, iRow, 5)
            Dim mabh As String = TimBH(O(exSheet, iRow, 7))
            Dim mavach As String = IIf(O(exSheet, iRow, 3) = "", "0", O(exSheet, iRow, 3))
            Dim dt As DataTable = Load_DataTable("select ID from San_pham where Masp=N'" & masp.Replace("'", "''") & "'", CnnKetoan)
            If masp = "" And manhom <> "" Then masp = Lay_ma_SP(manhom)
            If mahanghoa = "" Then mahanghoa = masp
            If tensp = "" Or manhom = "" Or Load_DataTable("select 1 from San_pham where Mahanghoa=N'" & mahanghoa.Replace("'", "''") & "' and Masp<>N'" & masp.Replace("'", "''") & "'", CnnKetoan).Rows.Count > 0 Then
                boQua += 1
            ElseIf dt.Rows.Count > 0 Then
                sp.Update(masp, manhom, tensp, O(exSheet, iRow, 6), O(exSheet, iRow, 8), mabh, mahanghoa, mavach, O(exSheet, iRow, 9), 2, dt.Rows(0)("ID"))
                soNhap += 1
            ElseIf Not sp.Addnew(masp, manhom, tensp, O(exSheet, iRow, 6), O(exSheet, iRow, 8), mabh, mahanghoa, mavach, O(exSheet, iRow, 9), 1) Then
                Dim tk As New ClsThem_moi_Ton_Kho
                tk.AddNew(masp, 0, 0, 1)
                Command_Exc("update san_pham set finish=0 where masp=N'" & masp.Replace("'", "''") & "'", CnnKetoan)
                soNhap += 1
            Else
                boQua += 1
            End If
            iRow += 1
        Loop
        exApp.Quit()
        _Import = soNhap > 0
        MsgBox("Đã nhập " & soNhap & " sản phẩm, bỏ qua " & boQua & " dòng.")
    End Sub

    ''' <summary>
    ''' The text of a cell, trimmed; "" for an empty cell.
    ''' </summary>
    Private Function O(ByVal sheet As Microsoft.Office.Interop.Excel.Worksheet, ByVal r As Integer, ByVal c As Integer) As String
        Return (sheet.Cells(r, c).Value & "").ToString.Trim
    End Function

    Private Function TimNhom(ByVal ten As String) As String
        Dim dt As DataTable = Load_DataTable("select Manhom from Nhom_SP where Tennhom=N'" & ten.Replace("'", "''") & "' or Manhom=N'" & ten.Replace("'", "''") & "'", CnnKetoan)
        If dt.Rows.Count > 0 Then Return dt.Rows(0)("Manhom")
        Return ""
    End Function

    Private Function TimBH(ByVal ten As String) As String
        Dim dt As DataTable = Load_DataTable("select MaBH from Bao_hanh where TenBH=N'" & ten.Replace("'", "''") & "' or MaBH=N'" & ten.Replace("'", "''") & "'", CnnKetoan)
        If dt.Rows.Count > 0 Then Return dt.Rows(0)("MaBH")
        Return ""
    End Function

    ''' <summary>
    ''' The first free code "GROUP-n" of the group.
    ''' </summary>
    Private Function Lay_ma_SP(ByVal manhom As String) As String
        Dim n As Integer = 1
        Do While Load_DataTable("select 1 from San_pham where Masp=N'" & (manhom & "-" & n).Replace("'", "''") & "'", CnnKetoan).Rows.Count > 0
            n += 1
        Loop
        Return manhom & "-" & n
    End Function

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub
End Class
