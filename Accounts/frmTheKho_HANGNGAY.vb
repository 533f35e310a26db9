' Shows a stock card for one product: its vouchers over a date range with the receipt total, issue
' total and resulting balance. On load, a product is looked up from strMasp and LoadData fills the
' grid. The view button and the Enter key on either date run Xetngay to clamp the dates, then
' loaddata1 to recompute the opening balance and reload the grid. The print button runs loaddata1
' again and hands the same DataTable and totals to frmShowReport. Double-clicking a row opens that
' voucher's own form. Every query builder switches the application culture to en-US with a
' month-first date pattern and sets a day-first pattern at the end.
Imports System.Globalization

Public Class frmTheKho_HANGNGAY
                ''' <summary>
                ''' Shared across methods: dtb ends up holding whichever query ran last, and
                ''' btninthekho_Click relies on it holding loaddata1's voucher rows.
                ''' </summary>
                Private strSQL As String
                Private dtb As DataTable
                ''' <summary>
                ''' Set by the caller before the form is shown; Load copies them into the date
                ''' pickers and the warehouse combo, and the queries use strMasp as the product
                ''' filter.
                ''' </summary>
                Public TuNgay As DateTime
                Public DenNgay As DateTime
                Public strMakho As String
                Public strMasp As String
    Dim i As Int16
    ''' <summary>
    ''' Kept at class level. loaddata1 zeroes the two totals before summing them, while LoadData
    ''' adds onto whatever values they already hold.
    ''' </summary>
    Dim Tongnhap, Tongxuat, SLdau As Double
    ''' <summary>
    ''' The value is concatenated into every voucher query as "Phieu_Xuat_Nhap.Loaiphieu =" followed
    ''' by this number.
    ''' </summary>
    Public Loaiphieu As Int16   '0 :Xuất ,1: Nhập ,2: Kho nhận điều chuyển  ,3 Kho chuyển điều chuyển
#Region "Form_Load"
        ''' <summary>
        ''' The product lookup reads Rows(0) without a row check, so strMasp must name an existing
        ''' San_pham row joined to nhom_SP.
        ''' </summary>
        Private Sub frmTheKho_HANGNGAY_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Load_ComboBox("SELECT MaKho,TenKho From Kho_hang", Me.cmbKhohang, CnnKetoan, False)
        Me.cmbKhohang.EditValue = strMakho
        strSQL = "SELECT Masp,Nhom_SP.TenNhom + ' ' + San_pham.Tensp as Tensp  From San_pham inner join nhom_SP on nhom_SP.manhom=san_pham.manhom  Where Masp =N'" & Replace(strMasp, "'", "''") & "'"
        dtb = Load_DataTable(strSQL, CnnKetoan)
            LblMasp.Text = dtb.Rows(0)("Masp")
            LblTensp.Text = dtb.Rows(0)("Tensp")


        ' The closing date from Ket_chuyen seeds the From picker, but TuNgay is assigned to it a
        ' few lines later and takes precedence.
        dtb = Load_DataTable("Select * FROM Ket_chuyen", CnnKetoan)
        If dtb.Rows.Count > 0 Then
            dtpTungay.DateTime = dtb.Rows(0)("Ngayketchuyen")
        End If
        dtpDenngay.EditValue = DenNgay
        dtpTungay.EditValue = TuNgay
        Me.Left = 225
        Me.Top = 110
        LoadData()
        ' The quantity columns get the shared number format only after LoadData has bound the
        ' grid, so the columns already exist.
        GridView1.Columns("SLnhap").DisplayFormat.FormatString = GetFormatNumber()
        GridView1.Columns("SLxuat").DisplayFormat.FormatString = GetFormatNumber()
        Exit Sub

    End Sub
#End Region
#Region "LoadData"
    ''' <summary>
    ''' Lists non-cancelled vouchers of the Loaiphieu type for strMasp between the picker dates,
    ''' then shows the totals with SLdau as the opening balance.
    ''' </summary>
    Private Sub LoadData()
        Dim ndsource As DataView
        ' The month-first pattern is in effect while dates are turned into SQL text, so a date
        ' such as 5 March reaches the server as 03/05 and not as 05/03.
        Dim cul1 As New System.Globalization.CultureInfo("en-US")
        System.Windows.Forms.Application.CurrentCulture = cul1
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"

        Me.Txttondau.Text = 0
        ' The voucher number is padded to six digits and given a letter for the type: Loaiphieu 1
        ' with number 42 gives "N000042", and Loaiphieu 0 gives "X000042". The double-click
        ' handler reads this first letter.
        strSQL = "SELECT  Phieu_Xuat_Nhap.IDPhieuXN,Phieu_Xuat_Nhap.Ngay,Sophieu= Case Loaiphieu WHEN 1 then 'N'+Right('000000'+ cast(Phieu_Xuat_Nhap.Sophieu as nvarchar),6) WHEN  0 then"
        strSQL &= " 'X'+Right('000000'+ cast(Phieu_Xuat_Nhap.Sophieu as nvarchar),6) End,"
        strSQL &= " Phieu_Xuat_Nhap.MaXN, Don_Vi.TenDv,Khach_Hang.TenKh,Phieu_Xuat_Nhap.Makho,"
        ' Each detail row puts its quantity in exactly one column: receipts (1) go to SLnhap with
        ' 0 in SLxuat, and issues (0) the other way round.
        strSQL &= " SLnhap= case Phieu_Xuat_Nhap.Loaiphieu when 0 then 0 when 1 then Chi_Tiet_PXN.soluong end,"
        strSQL &= " SLxuat= case Phieu_Xuat_Nhap.Loaiphieu when 0 then Chi_Tiet_PXN.soluong when 1 then 0 end"
        strSQL &= " FROM Phieu_Xuat_Nhap INNER JOIN"
        strSQL &= " Chi_Tiet_PXN ON Phieu_Xuat_Nhap.IDPhieuXn = Chi_Tiet_PXN.IDSophieu INNER JOIN"
        strSQL &= " Khach_Hang ON Phieu_Xuat_Nhap.Makh = Khach_Hang.MaKh INNER JOIN"
        ' The WHERE text deliberately ends with a trailing connector. The conditions that follow
        ' are added after it, and the tail is trimmed before running.
        strSQL &= " Don_Vi ON Khach_Hang.Madv = Don_Vi.Madv Where Phieu_Xuat_Nhap.Huy = 0 AND Phieu_Xuat_Nhap.Loaiphieu =" & Loaiphieu & " AND  "
        If Not strMasp = "" Then
            GenSQL("Chi_Tiet_PXN.Masp", Kieukitu.Text, "=", "AND", strMasp, "", strSQL)
        End If

        If Not dtpTungay.Text = "" And Not dtpDenngay.Text = "" Then

            ' Style 101 turns Ngay into mm/dd/yyyy text, and casting it back drops the time. A
            ' voucher at 15:30 on the To date therefore still falls inside BETWEEN.
            GenSQL(" cast(convert(char(10),Phieu_Xuat_Nhap.Ngay,101)as datetime)", 3, "BETWEEN", "AND", dtpTungay.DateTime.Date, dtpDenngay.DateTime.Date, strSQL)
        End If


        If Not strSQL = "" Then
            ' Drops the last four characters so the WHERE clause does not end with a dangling
            ' connector.
            strSQL = Mid(strSQL, 1, Len(strSQL) - 4)
        End If

        dtb = Load_DataTable(strSQL & " order by ngay desc  ", CnnKetoan)

        ndsource = dtb.DefaultView
        GrdTheKho.DataSource = ndsource

        For i = 0 To dtb.Rows.Count - 1
            Tongnhap += dtb.Rows(i).Item("SLNhap")

            Tongxuat += dtb.Rows(i).Item("SLXuat")
        Next
        TxtTongnhap.Text = Tongnhap
        TxtTongxuat.Text = Tongxuat

        ' Closing balance = opening + receipts − issues; e.g. 100 + 40 − 15 = 125.
        TxtTongton.Text = SLdau + Tongnhap - Tongxuat
        ' Only the date pattern changes here; the en-US culture set above stays in place.
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
        Exit Sub

    End Sub
#End Region
#Region "Kich dup chuot vao ban ghi"
    ''' <summary>
    ''' Opens the voucher behind the focused row. A negative row handle, such as a group row or no
    ''' selection, does nothing.
    ''' </summary>
    Private Sub GrdTheKho_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdTheKho.DoubleClick
        Dim cul1 As New System.Globalization.CultureInfo("en-US")
        System.Windows.Forms.Application.CurrentCulture = cul1
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        If Not GridView1.FocusedRowHandle < 0 Then
        Dim frm As System.Windows.Forms.Form
        Dim IDPhieu As String
        If Not IsDBNull(GridView1.GetDataRow(GridView1.FocusedRowHandle)("IDPhieuXN")) Then
            ' Only the first character of the formatted number is kept: "X" opens an issue voucher
            ' and "N" a receipt voucher, both in frmPhieuXN.
            IDPhieu = GridView1.GetDataRow(GridView1.FocusedRowHandle)("Sophieu")
            IDPhieu = Mid(IDPhieu, 1, 1)

            If IDPhieu = "X" Or IDPhieu = "N" Then
                Dim frmPX As New frmPhieuXN
                If IDPhieu = "X" Then
                    frmPX.blnLoaiphieu = False
                Else
                    frmPX.blnLoaiphieu = True
                End If
                frmPX.IDPhieuxuat = GridView1.GetDataRow(GridView1.FocusedRowHandle)("IDPhieuXN")
                frmPX.StartPosition = FormStartPosition.CenterScreen
                ' Owned forms are matched by form name and voucher ID. An already open window
                ' with the same voucher is brought forward instead of opening a second one.
                For Each frm In Me.OwnedForms
                    If frm.Name = frmPX.Name AndAlso TypeOf frm Is frmPhieuXN AndAlso CType(frm, frmPhieuXN).IDPhieuxuat = frmPX.IDPhieuxuat Then
                        frm.Activate()
                        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
                        Exit Sub
                    End If
                Next
                Me.AddOwnedForm(frmPX)
                frmPX.Show()
            Else
                ' Any other prefix opens frmPhieuTC with the same ID. It uses the same owned-form
                ' lookup, so an existing window is activated and not duplicated.
                Dim frmTC As New frmPhieuTC
                    frmTC.IDPhieuTC = GridView1.GetDataRow(GridView1.FocusedRowHandle)("IDPhieuXN")
                    frmTC.StartPosition = FormStartPosition.CenterScreen
                    For Each frm In Me.OwnedForms
                        If frm.Name = frmTC.Name AndAlso TypeOf frm Is frmPhieuTC AndAlso CType(frm, frmPhieuTC).IDPhieuTC = frmTC.IDPhieuTC Then
                            frm.Activate()
                            System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
                            Exit Sub
                        End If
                    Next
                    Me.AddOwnedForm(frmTC)
                    frmTC.Show()
            End If
        End If
        End If

        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
    End Sub
#End Region
#Region "Button.Click"
        Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
            Me.Close()
        End Sub


        ''' <summary>
        ''' The Delete key clears whichever LookUpEdit inside Group1 has focus by setting its
        ''' EditValue to an empty string. Other controls are left alone.
        ''' </summary>
        Private Sub frmTheKho_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
            If e.KeyCode = Keys.Delete Then
                For Each objs As Object In Group1.Controls
                    If objs.Focused = True Then
                        If TypeOf objs Is DevExpress.XtraEditors.LookUpEdit Then objs.EditValue = ""
                    End If
                Next
            End If
        End Sub
#End Region
#Region "loaddata1 Button1.Click"
        ''' <summary>
        ''' Recomputes the opening balance and reloads the grid. It reads Ket_chuyen's first row
        ''' unconditionally, so that table must have one.
        ''' </summary>
        Private Sub loaddata1()
            Dim cul1 As New System.Globalization.CultureInfo("en-US")
            System.Windows.Forms.Application.CurrentCulture = cul1
            System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
            Dim dt As DataTable
            Dim SLcuoithangmay As Double
            Dim ndsource, ndsource1, ndsource2 As DataView
            Dim T1, G1 As Double

            dt = Load_DataTable("Select * FROM Ket_chuyen", CnnKetoan)

            ' Case one: the From date is the closing date itself. The backed-up closing stock then
            ' serves directly as the opening balance.
            If dtpTungay.DateTime = CDate(Format(dt.Rows(0)("Ngayketchuyen"), "")) Then

                ' With a warehouse chosen, that warehouse's toncuoi is used. With none chosen,
                ' toncuoi is summed across all warehouses. A missing or NULL result leaves SLdau
                ' at 0.
                If cmbKhohang.EditValue <> "" Then
                    strSQL = "Select toncuoi FROM Ton_khobackup WHERE Makho ='" & Replace(CStr(cmbKhohang.EditValue), "'", "''") & "' AND Masp='" & Replace(strMasp, "'", "''") & "'"
                Else
                    strSQL = "Select SUM(toncuoi) FROM Ton_khobackup WHERE  Masp='" & Replace(strMasp, "'", "''") & "'"
                End If
                SLdau = 0
                dtb = Load_DataTable(strSQL, CnnKetoan)
                If dtb.Rows.Count > 0 AndAlso Not IsDBNull(dtb.Rows(0)(0)) Then
                    SLdau = dtb.Rows(0)(0)
                End If

                Txttondau.Text = SLdau
                strSQL = "SELECT  Phieu_Xuat_Nhap.IDPhieuXN,Phieu_Xuat_Nhap.Ngay,Sophieu= Case Loaiphieu WHEN 1 then 'N'+Right('000000'+ cast(Phieu_Xuat_Nhap.Sophieu as nvarchar),6) WHEN  0 then"
                strSQL &= " 'X'+Right('000000'+ cast(Phieu_Xuat_Nhap.Sophieu as nvarchar),6) End,"
                strSQL &= " Phieu_Xuat_Nhap.MaXN, Don_Vi.TenDv,Khach_Hang.TenKh,Phieu_Xuat_Nhap.Makho,"
                strSQL &= " SLnhap= case Phieu_Xuat_Nhap.Loaiphieu when 0 then 0 when 1 then Chi_Tiet_PXN.soluong end,"
                strSQL &= " SLxuat= case Phieu_Xuat_Nhap.Loaiphieu when 0 then Chi_Tiet_PXN.soluong when 1 then 0 end"
                strSQL &= " FROM Phieu_Xuat_Nhap INNER JOIN"
                strSQL &= " Chi_Tiet_PXN ON Phieu_Xuat_Nhap.IDPhieuXn = Chi_Tiet_PXN.IDSophieu INNER JOIN"
                strSQL &= " Khach_Hang ON Phieu_Xuat_Nhap.Makh = Khach_Hang.MaKh INNER JOIN"
                strSQL &= " Don_Vi ON Khach_Hang.Madv = Don_Vi.Madv Where Phieu_Xuat_Nhap.Huy = 0  AND Phieu_Xuat_Nhap.Loaiphieu =" & Loaiphieu & " AND "
                If Not strMasp = "" Then
                    GenSQL("Chi_Tiet_PXN.Masp", Kieukitu.Text, "=", "AND", strMasp, "", strSQL)
                End If

                ' The date filter is added only when Ket_chuyen supplies a closing date.
                If dt.Rows.Count > 0 Then


                    If Not System.Convert.ToString(Me.dtpDenngay.EditValue) = "" Then
                        ' In this case the range starts at the Ket_chuyen closing date and ends at
                        ' the To picker date.
                        GenSQL(" cast(convert(char(10),Phieu_Xuat_Nhap.Ngay,101)as datetime)", 3, "BETWEEN", "AND", dt.Rows(0)("Ngayketchuyen"), dtpDenngay.DateTime.Date, strSQL)
                    End If

                End If
                If Not strSQL = "" Then
                    strSQL = Mid(strSQL, 1, Len(strSQL) - 4)
                End If

                dtb = Load_DataTable(strSQL & " order by ngay desc ", CnnKetoan)


                ndsource = dtb.DefaultView
                GrdTheKho.DataSource = ndsource
                Tongnhap = 0
                Tongxuat = 0
                ' Txttondau is blanked and then reset to SLdau after summing, so it shows the
                ' backup balance unchanged.
                Txttondau.Text = 0
                For i = 0 To dtb.Rows.Count - 1
                    Tongnhap += dtb.Rows(i).Item("SLNhap")
                    Tongxuat += dtb.Rows(i).Item("SLXuat")
                Next
                Txttondau.Text = SLdau
                TxtTongnhap.Text = Tongnhap
                TxtTongxuat.Text = Tongxuat

                TxtTongton.Text = SLdau + Tongnhap - Tongxuat
            Else

                ' Case two: the From date differs from the closing date. The opening balance is
                ' rolled forward from the backup through every voucher dated before the From date.
                If cmbKhohang.EditValue <> "" Then
                    strSQL = "Select toncuoi FROM Ton_khobackup WHERE Makho ='" & Replace(CStr(cmbKhohang.EditValue), "'", "''") & "' AND Masp='" & Replace(strMasp, "'", "''") & "'"
                Else
                    strSQL = "Select SUM(toncuoi) FROM Ton_khobackup WHERE  Masp='" & Replace(strMasp, "'", "''") & "'"
                End If
                SLdau = 0
                dtb = Load_DataTable(strSQL, CnnKetoan)
                If dtb.Rows.Count > 0 AndAlso Not IsDBNull(dtb.Rows(0)(0)) Then
                    SLdau = dtb.Rows(0)(0)
                End If
                strSQL = "SELECT  Phieu_Xuat_Nhap.IDPhieuXN,Phieu_Xuat_Nhap.Ngay,Sophieu= Case Loaiphieu WHEN 1 then 'N'+Right('000000'+ cast(Phieu_Xuat_Nhap.Sophieu as nvarchar),6) WHEN  0 then"
                strSQL &= " 'X'+Right('000000'+ cast(Phieu_Xuat_Nhap.Sophieu as nvarchar),6) End,"
                strSQL &= " Phieu_Xuat_Nhap.MaXN, Don_Vi.TenDv,Khach_Hang.TenKh,Phieu_Xuat_Nhap.Makho,"
                strSQL &= " SLnhap= case Phieu_Xuat_Nhap.Loaiphieu when 0 then 0 when 1 then Chi_Tiet_PXN.soluong end,"
                strSQL &= " SLxuat= case Phieu_Xuat_Nhap.Loaiphieu when 0 then Chi_Tiet_PXN.soluong when 1 then 0 end"
                strSQL &= " FROM Phieu_Xuat_Nhap INNER JOIN"
                strSQL &= " Chi_Tiet_PXN ON Phieu_Xuat_Nhap.IDPhieuXn = Chi_Tiet_PXN.IDSophieu INNER JOIN"
                strSQL &= " Khach_Hang ON Phieu_Xuat_Nhap.Makh = Khach_Hang.MaKh INNER JOIN"
                strSQL &= " Don_Vi ON Khach_Hang.Madv = Don_Vi.Madv Where Phieu_Xuat_Nhap.Huy = 0 AND Phieu_Xuat_Nhap.Loaiphieu =" & Loaiphieu & " AND "
                If Not strMasp = "" Then
                    GenSQL("Chi_Tiet_PXN.Masp", Kieukitu.Text, "=", "AND", strMasp, "", strSQL)
                End If

                If dt.Rows.Count > 0 Then
                    If Not System.Convert.ToString(Me.dtpTungay.EditValue) = "" Then
                        ' The "<" condition takes vouchers strictly before the From date. Those
                        ' rows only feed the roll-forward sum; the grid is rebound again below.
                        GenSQL(" cast(convert(char(10),Phieu_Xuat_Nhap.Ngay,101)as datetime)", 3, "<", "AND", dtpTungay.DateTime.Date, "", strSQL)

                    End If
                End If
                If Not strSQL = "" Then
                    strSQL = Mid(strSQL, 1, Len(strSQL) - 4)
                End If
                dtb = Load_DataTable(strSQL & " order by ngay desc ", CnnKetoan)

                ndsource1 = dtb.DefaultView
                GrdTheKho.DataSource = ndsource1
                Tongnhap = 0
                Tongxuat = 0
                SLcuoithangmay = 0
                'loop for results.
                For i = 0 To dtb.Rows.Count - 1
                    Tongnhap += dtb.Rows(i).Item("SLNhap")

                    Tongxuat += dtb.Rows(i).Item("SLXuat")

                Next
                ' Opening balance at the From date; e.g. backup 100, earlier receipts 30 and
                ' issues 10 give 120.
                SLcuoithangmay = SLdau + Tongnhap - Tongxuat
                strSQL = "SELECT  Phieu_Xuat_Nhap.IDPhieuXN,Phieu_Xuat_Nhap.Ngay,Sophieu= Case Loaiphieu WHEN 1 then 'N'+Right('000000'+ cast(Phieu_Xuat_Nhap.Sophieu as nvarchar),6) WHEN  0 then"
                strSQL &= " 'X'+Right('000000'+ cast(Phieu_Xuat_Nhap.Sophieu as nvarchar),6) End,"
                strSQL &= " Phieu_Xuat_Nhap.MaXN, Don_Vi.TenDv,Khach_Hang.TenKh,Phieu_Xuat_Nhap.Makho,"
                strSQL &= " SLnhap= case Phieu_Xuat_Nhap.Loaiphieu when 0 then 0 when 1 then Chi_Tiet_PXN.soluong end,"
                strSQL &= " SLxuat= case Phieu_Xuat_Nhap.Loaiphieu when 0 then Chi_Tiet_PXN.soluong when 1 then 0 end"
                strSQL &= " FROM Phieu_Xuat_Nhap INNER JOIN"
                strSQL &= " Chi_Tiet_PXN ON Phieu_Xuat_Nhap.IDPhieuXn = Chi_Tiet_PXN.IDSophieu INNER JOIN"
                strSQL &= " Khach_Hang ON Phieu_Xuat_Nhap.Makh = Khach_Hang.MaKh INNER JOIN"
                strSQL &= " Don_Vi ON Khach_Hang.Madv = Don_Vi.Madv Where Phieu_Xuat_Nhap.Huy = 0 AND Phieu_Xuat_Nhap.Loaiphieu =" & Loaiphieu & " AND "
                If Not strMasp = "" Then
                    GenSQL("Chi_Tiet_PXN.Masp", Kieukitu.Text, "=", "AND", strMasp, "", strSQL)
                End If

                ' The final query lists the From–To vouchers, and it is this DataTable that stays
                ' in dtb for printing.
                If Not dtpTungay.Text = "" And Not dtpDenngay.Text = "" Then

                    GenSQL(" cast(convert(char(10),Phieu_Xuat_Nhap.Ngay,101)as datetime)", 3, "BETWEEN", "AND", dtpTungay.DateTime.Date, dtpDenngay.DateTime.Date, strSQL)
                End If

                If Not strSQL = "" Then
                    strSQL = Mid(strSQL, 1, Len(strSQL) - 4)
                End If
                dtb = Load_DataTable(strSQL & " order by Ngay desc ", CnnKetoan)

                ndsource2 = dtb.DefaultView
                GrdTheKho.DataSource = ndsource2
                T1 = 0
                G1 = 0
                'loop for results.
                For i = 0 To dtb.Rows.Count - 1
                    T1 += dtb.Rows(i).Item("SLNhap")
                    G1 += dtb.Rows(i).Item("SLXuat")

                Next

                ' Continuing the example: opening 120 with period receipts 50 and issues 20 shows
                ' a balance of 150.
                Txttondau.Text = SLcuoithangmay

                ' With the "###,###" pattern, zero formats as an empty string. That is why the
                ' print handler substitutes 0 for empty text boxes.
                TxtTongnhap.Text = Format(T1, "###,###")
                TxtTongxuat.Text = Format(G1, "###,###")

                TxtTongton.Text = Format(SLcuoithangmay + T1 - G1, "###,###")

            End If

            System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
        End Sub
#End Region
#Region "Mo bao cao Btninthekho_click"
        ''' <summary>
        ''' Rebuilds the data first so the report receives fresh rows in dtb and totals in the text
        ''' boxes.
        ''' </summary>
        Private Sub btninthekho_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btninthekho.Click
        loaddata1()

        Dim frm As New frmShowReport

        frm.strBC = frmShowReport.TenBc.TheKho

            ' The report gets the same DataTable the grid is bound to, not a copy made here.
            frm.dtb = dtb
            strSQL = "SELECT Masp,Nhom_SP.TenNhom + '   ' + San_pham.Tensp as Tensp  From San_pham inner join nhom_SP on nhom_SP.manhom=san_pham.manhom  Where Masp =N'" & Replace(strMasp, "'", "''") & "'"
            Dim dt1 As DataTable
            dt1 = Load_DataTable(strSQL, CnnKetoan)
        LblMasp.Text = dt1.Rows(0)("Masp")
            LblTensp.Text = dt1.Rows(0)("Tensp")

            ' Each total falls back to 0 when its text box is empty. The remaining text is passed
            ' as shown, group separators included.
            If Not Txttondau.Text = "" Then
                frm.fNobandau = Txttondau.Text
            Else
                frm.fNobandau = 0
            End If

            If Not TxtTongnhap.Text = "" Then
                frm.Paraval3 = TxtTongnhap.Text
            Else
                frm.Paraval3 = 0
            End If

            If Not TxtTongxuat.Text = "" Then
                frm.Paraval4 = TxtTongxuat.Text
            Else
                frm.Paraval4 = 0
            End If

            If Not TxtTongton.Text = "" Then
                frm.paraval5 = TxtTongton.Text
            Else
                frm.paraval5 = 0
            End If

            ' The warehouse display name travels in the BangchuVND field, and the product code and
            ' name go in Paraval1 and Paraval2.
            frm.BangchuVND = cmbKhohang.Text
        frm.Paraval1 = LblMasp.Text
        frm.Paraval2 = LblTensp.Text
            frm.Show()
            System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
        End Sub
#End Region
#Region "Button5.Click"
        Private Sub btnXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXem.Click
        Load_ComboBox("SELECT MaKho,TenKho From Kho_hang", Me.cmbKhohang, CnnKetoan, False)
        ' The combo is reloaded and reset to strMakho each time, so a warehouse picked in the
        ' combo is replaced before loaddata1 reads it.
        Me.cmbKhohang.EditValue = strMakho
        strSQL = "SELECT Masp,Nhom_SP.TenNhom + '   ' + San_pham.Tensp as Tensp  From San_pham inner join nhom_SP on nhom_SP.manhom=san_pham.manhom  Where Masp =N'" & Replace(strMasp, "'", "''") & "'"
        dtb = Load_DataTable(strSQL, CnnKetoan)
        LblMasp.Text = dtb.Rows(0)("Masp")
        LblTensp.Text = dtb.Rows(0)("Tensp")
        Call Xetngay()
            loaddata1()
            Exit Sub
    End Sub
#End Region
#Region "dtpTungay_KeyUp dtpDenngay_KeyUp Xetngay"
    ''' <summary>
    ''' Enter moves focus to the To picker, normalises the dates and reloads. The To picker does the
    ''' same and sends focus to the view button.
    ''' </summary>
    Private Sub dtpTungay_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpTungay.KeyUp
        If e.KeyCode = Keys.Enter Then
            Me.dtpDenngay.Focus()
            Call Xetngay()
            Call loaddata1()
        End If
        Exit Sub
    End Sub
    Private Sub dtpDenngay_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpDenngay.KeyUp
        If e.KeyCode = Keys.Enter Then
            Me.btnXem.Focus()
            Call Xetngay()
            Call loaddata1()
        End If
        Exit Sub
    End Sub
    ''' <summary>
    ''' Keeps the range inside the allowed window. The From date cannot precede the Ket_chuyen
    ''' closing date, and the To date cannot pass the value NgaySVr returns.
    ''' </summary>
    Private Sub Xetngay()
        Dim dt As DataTable
        Dim ngayketchuyen As Date
        dt = Load_DataTable("select * from ket_chuyen", CnnKetoan)
        ngayketchuyen = dt.Rows(0)("ngayketchuyen")
        ' An empty From date, or one before the closing date, becomes the closing date; e.g. a
        ' From date in January with a closing date in March is moved to March.
        If Me.dtpTungay.Text = "" Or Me.dtpTungay.DateTime.Date < ngayketchuyen.Date Then
            Me.dtpTungay.DateTime = ngayketchuyen.Date
        End If

        If Me.dtpDenngay.Text = "" Or Me.dtpDenngay.DateTime.Date > NgaySVr() Then Me.dtpDenngay.DateTime = NgaySVr()
        ' Only a message is shown. Callers still go on to run loaddata1 with the inverted range.
        If Me.dtpTungay.DateTime.Date > Me.dtpDenngay.DateTime.Date Then MsgBox("Từ ngày không thể lớn hơn đến ngày!")
    End Sub
#End Region

End Class
