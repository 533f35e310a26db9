' Shows a stock card for one product: its opening quantity, every non-cancelled receipt and issue
' voucher in a date range, and the running totals, for one warehouse or for all of them. The
' caller sets the public product, warehouse and date fields before the form loads. Load, the view
' button and Enter in either date box all go through loaddata1, which fills the grid and the four
' total boxes. The print button reuses the table loaded last and those box texts. Double-clicking
' a grid row opens the voucher behind it as an owned form.
Imports Accounts.frmShowReport
Imports System.Globalization
Public Class frmTheKho
    Dim strSQL As String
    Dim dtb As DataTable
    ''' <summary>
    ''' Set by the caller before showing the form; Load copies them into the two date editors once,
    ''' and they are not read again.
    ''' </summary>
    Public TuNgay As Date
    Public DenNgay As Date
    ''' <summary>
    ''' strMasp selects the product in every query, so it must match an existing San_pham row, or
    ''' Rows(0) on the product lookup throws. strMakho filters the voucher list, while the
    ''' opening-stock query reads the warehouse combo instead.
    ''' </summary>
    Public strMakho, strMasp As String
    ''' <summary>
    ''' Loop counter shared by the row-summing loops; Tongnhap and Tongxuat hold the sums of
    ''' receipts and issues from the last pass.
    ''' </summary>
    Dim i As Short
    Dim Tongnhap As Double
    Dim Tongxuat As Double
    Dim Tongcandoi As Double

    Private Sub frmTheKho_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fills the warehouse lookup and then selects the caller's warehouse code in it.
        Load_ComboBox("SELECT MaKho,TenKho From Kho_hang", cmbKhohang, CnnKetoan, False)
        cmbKhohang.EditValue = strMakho
        ' Product code and "group name + three spaces + product name" for the header labels;
        ' quotes in the code are doubled so it stays one SQL literal.
        strSQL = "SELECT Masp,Nhom_SP.TenNhom + '   ' + San_pham.Tensp as Tensp " & _
                 " From San_pham inner join nhom_SP on nhom_SP.manhom=san_pham.manhom  Where Masp =N'" & Replace(strMasp, "'", "''") & "'"
        dtb = Load_DataTable(strSQL, CnnKetoan)
        LblMasp.Text = dtb.Rows(0).Item("Masp")
        LblTensp.Text = dtb.Rows(0).Item("Tensp")
        dtb = Load_DataTable("Select * FROM Ket_chuyen", CnnKetoan)
        ' The dates go into the editors before loaddata1, because loaddata1 reads them from the
        ' controls and not from TuNgay and DenNgay.
        dtpTungay.DateTime = TuNgay
        dtpDenngay.EditValue = DenNgay
        loaddata1()

        ' Both quantity columns use the shared number format from GetFormatNumber.
        GridView1.Columns("SLnhap").DisplayFormat.FormatString = GetFormatNumber()
        GridView1.Columns("SLxuat").DisplayFormat.FormatString = GetFormatNumber()
    End Sub
    Dim SLdau As Double
    Private Sub LoadData()
        Dim _dataView As DataView
        'Nhập vô Tồn đầu
        Dim Ci As New CultureInfo("en-US")
        Application.CurrentCulture = Ci
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        If cmbKhohang.EditValue <> "" Then
            strSQL = "Select toncuoi FROM Ton_khobackup WHERE Makho ='" & Replace(Convert.ToString(cmbKhohang.EditValue), "'", "''") & "' AND Masp='" & Replace(strMasp, "'", "''") & "'"
        Else
            strSQL = "Select SUM(toncuoi) FROM Ton_khobackup WHERE  Masp='" & Replace(strMasp, "'", "''") & "'"
        End If
        SLdau = 0
        dtb = Load_DataTable(strSQL, CnnKetoan)
        ' SLdau is a field. When no row or a null comes back it stays 0.
        If dtb.Rows.Count > 0 AndAlso Not IsDBNull(dtb.Rows(0).Item(0)) Then SLdau = dtb.Rows(0).Item(0)
        Txttondau.Text = SLdau
        strSQL = "SELECT  Phieu_Xuat_Nhap.IDPhieuXN,Phieu_Xuat_Nhap.Ngay,Sophieu= Case Loaiphieu WHEN 1 then 'N'+Right('000000'+ cast(Phieu_Xuat_Nhap.Sophieu as nvarchar),6) WHEN  0 then"
        strSQL += " 'X'+Right('000000'+ cast(Phieu_Xuat_Nhap.Sophieu as nvarchar),6) End,"
        strSQL += " Phieu_Xuat_Nhap.MaXN, Don_Vi.TenDv,Khach_Hang.TenKh,Phieu_Xuat_Nhap.Makho,"
        strSQL += " SLnhap= case Phieu_Xuat_Nhap.Loaiphieu when 0 then 0 when 1 then Chi_Tiet_PXN.soluong end,"
        strSQL += " SLxuat= case Phieu_Xuat_Nhap.Loaiphieu when 0 then Chi_Tiet_PXN.soluong when 1 then 0 end"
        strSQL += " FROM Phieu_Xuat_Nhap INNER JOIN"
        strSQL += " Chi_Tiet_PXN ON Phieu_Xuat_Nhap.IDPhieuXn = Chi_Tiet_PXN.IDSophieu INNER JOIN"
        strSQL += " Khach_Hang ON Phieu_Xuat_Nhap.Makh = Khach_Hang.MaKh INNER JOIN"
        strSQL += " Don_Vi ON Khach_Hang.Madv = Don_Vi.Madv Where Phieu_Xuat_Nhap.Huy = 0 AND "
        If strMasp <> "" Then GenSQL("Chi_Tiet_PXN.Masp", Kieukitu.Text, "=", "AND", strMasp, "", strSQL)
        If strMakho <> "" Then GenSQL("Phieu_Xuat_Nhap.Makho", Kieukitu.Text, "=", "AND", strMakho, "", strSQL)
        If dtpTungay.Text <> "" And dtpDenngay.Text <> "" Then GenSQL("Phieu_Xuat_Nhap.Ngay", Kieukitu.Ngay, "BETWEEN", "AND", dtpTungay.DateTime.Date, dtpDenngay.DateTime.Date, strSQL)
        If strSQL <> "" Then strSQL = Mid(strSQL, 1, Len(strSQL) - 4)
        dtb = Load_DataTable(strSQL & " order by ngay desc  ", CnnKetoan)
        _dataView = dtb.DefaultView
        GrdTheKho.DataSource = _dataView
        For i = 0 To dtb.Rows.Count - 1
            Tongnhap = Tongnhap + dtb.Rows(i).Item("SLNhap")
            Tongxuat = Tongxuat + dtb.Rows(i).Item("SLXuat")
        Next
        TxtTongnhap.Text = Tongnhap
        TxtTongxuat.Text = Tongxuat
        TxtTongton.Text = SLdau + Tongnhap - Tongxuat
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
    End Sub
    ''' <summary>
    ''' Opens the voucher behind the focused row. The first character of the built voucher number
    ''' picks the form: X means issue and N means receipt.
    ''' </summary>
    Private Sub GrdTheKho_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrdTheKho.DoubleClick
        ' en-US with a MM/dd/yyyy pattern is set while the voucher form is created; every exit
        ' path switches the pattern back to dd/MM/yyyy.
        Dim Ci As New CultureInfo("en-US")
        Application.CurrentCulture = Ci
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        If Not IsDBNull(GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("Sophieu")) Then
            Dim StrSoPhieu As String
            StrSoPhieu = GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("Sophieu")
            ' Keeps only the prefix letter, e.g. "X000042" gives "X".
            StrSoPhieu = Mid(StrSoPhieu, 1, 1)
            If StrSoPhieu = "X" Or StrSoPhieu = "N" Then
                Dim frm As New frmPhieuXN
                frm.frmState = True
                ' blnLoaiphieu is False for an issue (X) and True for a receipt (N), matching
                ' Loaiphieu 0 and 1 in the query.
                If StrSoPhieu = "X" Then frm.blnLoaiphieu = False Else frm.blnLoaiphieu = True
                frm.IDPhieuxuat = GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("IDPhieuXN")
                frm.StartPosition = FormStartPosition.CenterScreen
                ' An owned form with the same Name and the same voucher ID is activated instead,
                ' and the new one is dropped.
                For Each frm1 As Form In Me.OwnedForms
                    If frm1.Name = frm.Name AndAlso TypeOf frm1 Is frmPhieuXN AndAlso CType(frm1, frmPhieuXN).IDPhieuxuat = frm.IDPhieuxuat Then
                        frm1.Activate()
                        ' The date pattern is switched back before returning.
                        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
                        Exit Sub
                    End If
                Next
                Me.AddOwnedForm(frm)
                frm.Show()

            Else
                ' Any other prefix opens the row's ID in frmPhieuTC, with the same rule for
                ' reusing an owned form that is already open.
                Dim frm As New frmPhieuTC
                frm.IDPhieuTC = GridView1.GetDataRow(GridView1.FocusedRowHandle).Item("IDPhieuXN")
                frm.StartPosition = FormStartPosition.CenterScreen
                For Each frm1 As Form In Me.OwnedForms
                    If frm1.Name = frm.Name AndAlso TypeOf frm1 Is frmPhieuTC AndAlso CType(frm1, frmPhieuTC).IDPhieuTC = frm.IDPhieuTC Then
                        frm1.Activate()
                        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
                        Exit Sub
                    End If
                Next
                Me.AddOwnedForm(frm)
                frm.Show()
            End If
        End If
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
    End Sub
    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub
    Private Sub frmTheKho_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Delete clears only a LookUpEdit inside Group1 that has focus; other focused controls
        ' keep their value.
        If e.KeyCode = Keys.Delete Then
            For Each ctr As Object In Me.Group1.Controls
                If ctr.Focused = True Then
                    If TypeOf ctr Is DevExpress.XtraEditors.LookUpEdit Then
                        ctr.EditValue = ""
                    End If
                End If
            Next
        ElseIf e.Control And e.KeyCode = Keys.P Then
            If btninthekho.Enabled = True Then btninthekho_Click(sender, e)
        ElseIf e.Control And e.KeyCode = Keys.F4 Then
            If btnThoat.Enabled = True Then btnThoat_Click(sender, e)
        ElseIf e.Control And e.Shift And e.KeyCode = Keys.V Then
            If btnXem.Enabled = True Then btnXem_Click(sender, e)
        ElseIf e.Control Then
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the grid and totals. The first Ket_chuyen row supplies the closing date and must
    ''' exist. Opening stock starts from toncuoi in Ton_khobackup, for the chosen warehouse or
    ''' summed over all warehouses when the combo is empty.
    ''' </summary>
    Private Sub loaddata1()
        Dim dtbKC As DataTable
        'Nhập vô Tồn đầu
        Dim Ci As New CultureInfo("en-US")
        ' Dates passed into the SQL text are built while the pattern is MM/dd/yyyy; the pattern
        ' goes back to dd/MM/yyyy at the end, but the culture stays en-US.
        Application.CurrentCulture = Ci
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"

        dtbKC = Load_DataTable("Select * FROM Ket_chuyen", CnnKetoan)
        Dim dataPhiXuatKho As DataView
        Dim viewTheKho As DataView
        Dim sluong As Double
        Dim Slnhap As Double
        Dim SlXuat As Double
        'So sanh voi ngay ket chuyen
        If dtpTungay.DateTime = Format(dtbKC.Rows(0).Item("Ngayketchuyen"), "") Then
            'Neu ket chuyen
            If cmbKhohang.EditValue <> "" Then
                ' When the from-date is the closing date, the backed-up closing balance is already
                ' the opening quantity and needs no adjustment.
                strSQL = "Select toncuoi FROM Ton_khobackup WHERE Makho ='" & Replace(Convert.ToString(cmbKhohang.EditValue), "'", "''") & "' AND Masp='" & Replace(strMasp, "'", "''") & "'"
            Else
                strSQL = "Select SUM(toncuoi) FROM Ton_khobackup WHERE  Masp='" & Replace(strMasp, "'", "''") & "'"
            End If
            SLdau = 0
            dtb = Load_DataTable(strSQL, CnnKetoan)
            If dtb.Rows.Count > 0 AndAlso Not IsDBNull(dtb.Rows(0).Item(0)) Then SLdau = dtb.Rows(0).Item(0)
            Txttondau.Text = SLdau
            ' Voucher number is a prefix plus a six-digit zero-padded number: Loaiphieu 1 with
            ' Sophieu 42 gives "N000042", Loaiphieu 0 gives "X000042". The quantity goes to SLnhap
            ' for 1 and to SLxuat for 0, and the other column gets 0.
            strSQL = "SELECT  Phieu_Xuat_Nhap.IDPhieuXN,Phieu_Xuat_Nhap.Ngay,Sophieu= Case Loaiphieu WHEN 1 then 'N'+Right('000000'+ cast(Phieu_Xuat_Nhap.Sophieu as nvarchar),6) WHEN  0 then"
            strSQL += " 'X'+Right('000000'+ cast(Phieu_Xuat_Nhap.Sophieu as nvarchar),6) End,"
            strSQL += " Phieu_Xuat_Nhap.MaXN,Don_Vi.TenDv,Khach_Hang.TenKh,Phieu_Xuat_Nhap.Makho,"
            strSQL += " SLnhap= case Phieu_Xuat_Nhap.Loaiphieu when 0 then 0 when 1 then Chi_Tiet_PXN.soluong end,"
            strSQL += " SLxuat= case Phieu_Xuat_Nhap.Loaiphieu when 0 then Chi_Tiet_PXN.soluong when 1 then 0 end"
            strSQL += " FROM Phieu_Xuat_Nhap INNER JOIN"
            ' Left joins keep vouchers whose customer or unit row is missing; their TenKh or TenDv
            ' comes back null.
            strSQL += " Chi_Tiet_PXN ON Phieu_Xuat_Nhap.IDPhieuXn = Chi_Tiet_PXN.IDSophieu left JOIN"
            strSQL += " Khach_Hang ON Phieu_Xuat_Nhap.Makh = Khach_Hang.MaKh left JOIN"
            strSQL += " Don_Vi ON Khach_Hang.Madv = Don_Vi.Madv Where Phieu_Xuat_Nhap.Huy = 0 AND "
            If strMasp <> "" Then GenSQL("Chi_Tiet_PXN.Masp", Kieukitu.Text, "=", "AND", strMasp, "", strSQL)
            If strMakho <> "" Then GenSQL("Phieu_Xuat_Nhap.Makho", Kieukitu.Text, "=", "AND", strMakho, "", strSQL)
            If dtbKC.Rows.Count > 0 Then
                ' This date filter is added only when Ket_chuyen supplies a closing date.
                If Convert.ToString(dtpDenngay.EditValue) <> "" Then GenSQL("cast(convert(char(10),Phieu_Xuat_Nhap.Ngay,101) as datetime)", Kieukitu.Ngay, "BETWEEN", "AND", dtbKC.Rows(0).Item("Ngayketchuyen"), dtpDenngay.DateTime.Date, strSQL)
            End If
            ' The base WHERE ends with "AND ", so cutting the last four characters removes the
            ' trailing connector; with no filter added this leaves just "Huy = 0".
            If strSQL <> "" Then strSQL = Mid(strSQL, 1, Len(strSQL) - 4)

            dtb = Load_DataTable(strSQL & " order by ngay desc ", CnnKetoan)
            viewTheKho = dtb.DefaultView
            GrdTheKho.DataSource = viewTheKho
            ' The totals are reset here, so repeated calls do not add to the previous pass.
            Tongnhap = 0
            Tongxuat = 0

            Txttondau.Text = 0
            For i = 0 To dtb.Rows.Count - 1
                Tongnhap = Tongnhap + dtb.Rows(i).Item("SLNhap")
                Tongxuat = Tongxuat + dtb.Rows(i).Item("SLXuat")
            Next
            Txttondau.Text = SLdau
            TxtTongnhap.Text = Tongnhap
            TxtTongxuat.Text = Tongxuat
            ' Closing = opening + receipts − issues, e.g. 100 + 50 − 20 = 130.
            TxtTongton.Text = SLdau + Tongnhap - Tongxuat

        Else

            ' Otherwise the backup balance is rolled forward first: vouchers dated before the
            ' from-date give the opening quantity, and a second query lists the range itself.
            If cmbKhohang.EditValue <> "" Then
                strSQL = "Select toncuoi FROM Ton_khobackup WHERE Makho ='" & Replace(Convert.ToString(cmbKhohang.EditValue), "'", "''") & "' AND Masp='" & Replace(strMasp, "'", "''") & "'"
            Else
                strSQL = "Select SUM(toncuoi) FROM Ton_khobackup WHERE  Masp='" & Replace(strMasp, "'", "''") & "'"
            End If
            SLdau = 0
            dtb = Load_DataTable(strSQL, CnnKetoan)
            If dtb.Rows.Count > 0 AndAlso Not IsDBNull(dtb.Rows(0).Item(0)) Then SLdau = dtb.Rows(0).Item(0)
            strSQL = "SELECT  Phieu_Xuat_Nhap.IDPhieuXN,Phieu_Xuat_Nhap.Ngay,Sophieu= Case Loaiphieu WHEN 1 then 'N'+Right('000000'+ cast(Phieu_Xuat_Nhap.Sophieu as nvarchar),6) WHEN  0 then"
            strSQL += " 'X'+Right('000000'+ cast(Phieu_Xuat_Nhap.Sophieu as nvarchar),6) End,"
            strSQL += " Phieu_Xuat_Nhap.MaXN,Don_Vi.TenDv,Khach_Hang.TenKh,Phieu_Xuat_Nhap.Makho,"
            strSQL += " SLnhap= case Phieu_Xuat_Nhap.Loaiphieu when 0 then 0 when 1 then Chi_Tiet_PXN.soluong end,"
            strSQL += " SLxuat= case Phieu_Xuat_Nhap.Loaiphieu when 0 then Chi_Tiet_PXN.soluong when 1 then 0 end"
            strSQL += " FROM Phieu_Xuat_Nhap INNER JOIN"
            strSQL += " Chi_Tiet_PXN ON Phieu_Xuat_Nhap.IDPhieuXn = Chi_Tiet_PXN.IDSophieu left JOIN"
            strSQL += " Khach_Hang ON Phieu_Xuat_Nhap.Makh = Khach_Hang.MaKh left JOIN"
            strSQL += " Don_Vi ON Khach_Hang.Madv = Don_Vi.Madv Where Phieu_Xuat_Nhap.Huy = 0 AND "
            If strMasp <> "" Then GenSQL("Chi_Tiet_PXN.Masp", Kieukitu.Text, "=", "AND", strMasp, "", strSQL)
            If strMakho <> "" Then GenSQL("Phieu_Xuat_Nhap.Makho", Kieukitu.Text, "=", "AND", strMakho, "", strSQL)
            If dtbKC.Rows.Count > 0 Then
                ' Only a "<" bound is passed, so every non-cancelled voucher before the from-date
                ' counts toward the opening quantity.
                If Convert.ToString(dtpTungay.EditValue) <> "" Then GenSQL("cast(convert(char(10),Phieu_Xuat_Nhap.Ngay,101) as datetime)", Kieukitu.Ngay, "<", "AND", dtpTungay.DateTime.Date, "", strSQL)
            End If
            If strSQL <> "" Then strSQL = Mid(strSQL, 1, Len(strSQL) - 4)
            dtb = Load_DataTable(strSQL & " order by ngay desc ", CnnKetoan)
            dataPhiXuatKho = dtb.DefaultView
            GrdTheKho.DataSource = dataPhiXuatKho
            Tongnhap = 0
            Tongxuat = 0

            sluong = 0

            Tongcandoi = 0

            For i = 0 To dtb.Rows.Count - 1
                Tongnhap = Tongnhap + dtb.Rows(i).Item("SLNhap")
                Tongxuat = Tongxuat + dtb.Rows(i).Item("SLXuat")
            Next
            ' Opening quantity at the from-date, e.g. backup 100 + earlier receipts 30 − earlier
            ' issues 10 = 120.
            sluong = SLdau + Tongnhap - Tongxuat
            strSQL = "SELECT  Phieu_Xuat_Nhap.IDPhieuXN,Phieu_Xuat_Nhap.Ngay,Sophieu= Case Loaiphieu WHEN 1 then 'N'+Right('000000'+ cast(Phieu_Xuat_Nhap.Sophieu as nvarchar),6) WHEN  0 then"
            strSQL += " 'X'+Right('000000'+ cast(Phieu_Xuat_Nhap.Sophieu as nvarchar),6) End,"
            strSQL += " Phieu_Xuat_Nhap.MaXN, Don_Vi.TenDv,Khach_Hang.TenKh,Phieu_Xuat_Nhap.Makho,"
            strSQL += " SLnhap= case Phieu_Xuat_Nhap.Loaiphieu when 0 then 0 when 1 then Chi_Tiet_PXN.soluong end,"
            strSQL += " SLxuat= case Phieu_Xuat_Nhap.Loaiphieu when 0 then Chi_Tiet_PXN.soluong when 1 then 0 end"
            strSQL += " FROM Phieu_Xuat_Nhap INNER JOIN"
            strSQL += " Chi_Tiet_PXN ON Phieu_Xuat_Nhap.IDPhieuXn = Chi_Tiet_PXN.IDSophieu left JOIN"
            strSQL += " Khach_Hang ON Phieu_Xuat_Nhap.Makh = Khach_Hang.MaKh left JOIN"
            strSQL += " Don_Vi ON Khach_Hang.Madv = Don_Vi.Madv Where Phieu_Xuat_Nhap.Huy = 0 AND "
            If strMasp <> "" Then GenSQL("Chi_Tiet_PXN.Masp", Kieukitu.Text, "=", "AND", strMasp, "", strSQL)
            If strMakho <> "" Then GenSQL("Phieu_Xuat_Nhap.Makho", Kieukitu.Text, "=", "AND", strMakho, "", strSQL)
            ' Ngay is cut to its date part, so a voucher timed late on the to-date still falls
            ' inside BETWEEN.
            If dtpTungay.Text <> "" And dtpDenngay.Text <> "" Then GenSQL("cast(convert(char(10),Phieu_Xuat_Nhap.Ngay,101) as datetime)", Kieukitu.Ngay, "BETWEEN", "AND", dtpTungay.DateTime.Date, dtpDenngay.DateTime.Date, strSQL)
            If strSQL <> "" Then strSQL = Mid(strSQL, 1, Len(strSQL) - 4)
            ' This second table replaces the first in dtb and in the grid, so printing gets only
            ' the in-range vouchers.
            dtb = Load_DataTable(strSQL & " order by Ngay desc ", CnnKetoan)
            viewTheKho = dtb.DefaultView
            GrdTheKho.DataSource = viewTheKho
            Slnhap = 0
            SlXuat = 0
            For i = 0 To dtb.Rows.Count - 1
                Slnhap = Slnhap + dtb.Rows(i).Item("SLNhap")
                SlXuat = SlXuat + dtb.Rows(i).Item("SLXuat")
            Next
            ' With "###,###.##", 1234.5 shows as "1,234.5" and zero shows as an empty string,
            ' which the print handler turns back into 0.
            Txttondau.Text = Format(sluong, "###,###.##")
            TxtTongnhap.Text = Format(Slnhap, "###,###.##")
            TxtTongxuat.Text = Format(SlXuat, "###,###.##")
            TxtTongton.Text = Format((sluong + Slnhap - SlXuat), "###,###.##")
        End If
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
    End Sub


    Private Sub btninthekho_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btninthekho.Click
        ' Reloads first, so the report uses the current dates and the table from the last query
        ' loaddata1 ran.
        loaddata1()
        Dim frm As New frmShowReport
        frm.strBC = TenBc.TheKho
        frm.dtb = dtb
        strSQL = "SELECT Masp,Nhom_SP.TenNhom + '   ' + San_pham.Tensp as Tensp " & _
             " From San_pham inner join nhom_SP on nhom_SP.manhom=san_pham.manhom  Where Masp =N'" & Replace(strMasp, "'", "''") & "'"
        Dim dtbMasp As DataTable
        dtbMasp = Load_DataTable(strSQL, CnnKetoan)
        LblMasp.Text = dtbMasp.Rows(0).Item("Masp")
        LblTensp.Text = dtbMasp.Rows(0).Item("Tensp")

        ' An empty box becomes 0; otherwise the box text is assigned as it stands, thousands
        ' separators included.
        If Txttondau.Text <> "" Then frm.fNobandau = Me.Txttondau.Text Else frm.fNobandau = 0
        If TxtTongnhap.Text <> "" Then frm.Paraval3 = Me.TxtTongnhap.Text Else frm.Paraval3 = 0
        If Me.TxtTongxuat.Text <> "" Then frm.Paraval4 = Me.TxtTongxuat.Text Else frm.Paraval4 = 0
        If Me.TxtTongton.Text <> "" Then frm.paraval5 = Me.TxtTongton.Text Else frm.paraval5 = 0
        ' The report gets the warehouse's display name, not its code; it is empty when no
        ' warehouse is chosen.
        frm.BangchuVND = cmbKhohang.Text
        frm.Paraval1 = LblMasp.Text
        frm.Paraval2 = LblTensp.Text
        frm.Show()
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"

    End Sub

    Private Sub btnXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXem.Click
        ' Reloads the warehouse list and puts strMakho back in the combo, so a warehouse picked by
        ' hand is replaced before the data is reloaded.
        Load_ComboBox("SELECT MaKho,TenKho From Kho_hang", cmbKhohang, CnnKetoan, False)
        cmbKhohang.EditValue = strMakho
        strSQL = "SELECT Masp,Nhom_SP.TenNhom + '   ' + San_pham.Tensp as Tensp " & _
             " From San_pham inner join nhom_SP on nhom_SP.manhom=san_pham.manhom  Where Masp =N'" & Replace(strMasp, "'", "''") & "'"
        dtb = Load_DataTable(strSQL, CnnKetoan)
        LblMasp.Text = dtb.Rows(0).Item("Masp")
        LblTensp.Text = dtb.Rows(0).Item("Tensp")
        ' Dates are clamped before loading so the query never starts before the closing date.
        Call Xetngay()
        loaddata1()
    End Sub
    Private Sub dtpTungay_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpTungay.KeyUp
        ' Enter moves focus to the next control, clamps the dates and reloads.
        If e.KeyCode = Keys.Enter Then
            dtpDenngay.Focus()
            Call Xetngay()
            loaddata1()
        End If
    End Sub
    Private Sub dtpDenngay_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpDenngay.KeyUp
        If e.KeyCode = Keys.Enter Then
            btnXem.Focus()
            Call Xetngay()
            loaddata1()
        End If
    End Sub
    ''' <summary>
    ''' Keeps the range inside what the data covers: the from-date is raised to the first Ket_chuyen
    ''' closing date, and the to-date is lowered to NgaySVr(), or set to them when the box is empty.
    ''' </summary>
    Private Sub Xetngay()
        Dim dtb As DataTable = Load_DataTable("select * from ket_chuyen", CnnKetoan)
        Dim ngayKCC As Date = dtb.Rows(0).Item("ngayketchuyen")
        If dtpTungay.Text = "" Or dtpTungay.DateTime.Date < ngayKCC.Date Then dtpTungay.DateTime = ngayKCC.Date
        If dtpDenngay.Text = "" Or dtpDenngay.DateTime.Date > NgaySVr() Then dtpDenngay.DateTime = NgaySVr()
        ' Only warns; callers still run loaddata1, which then returns no rows for the range.
        If dtpTungay.DateTime.Date > dtpDenngay.DateTime.Date Then MsgBox("Từ ngày không thể lớn hơn đến ngày!")
    End Sub

End Class
