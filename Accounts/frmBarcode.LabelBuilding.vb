' Builds EAN-13 product labels for on-screen preview and for printing. The load handler fills the
' size and scale choices and the product grid, then restores saved settings. Laythongtin turns the
' checked grid rows, or every row of the weight grid in type 5, into Barcode_Info entries and
' pushes each entry onto two stacks. The preview routines empty the first stack onto picBarcode.
' The PrintPage handlers empty the second stack (in the 108 layout) or _stack_new (in the TichHop
' layout). Each drawing step first calls a Create_* method, which replaces the shared Ean13 or
' Ean13_plus object with one sized from the width and height combos.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports System.Drawing
Imports System.Drawing.Printing
Imports CALVARA.Tem.Print
Imports Braterel.Baohanh.Ke_toan
Imports System.Math
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid
Partial Public Class frmBarcode
    Inherits System.Windows.Forms.Form

#Region ""
    ''' <summary>
    ''' Shared by Create_Ean13_TichHop, Create_Ean13_2temkl and the drawing routines. Each Create_*
    ''' call replaces the instance, so Scale must be set after it and not before.
    ''' </summary>
    Dim ean13_plus As Ean13_plus
    Dim ean13 As Ean13

#End Region
#Region ""

    ''' <summary>
    ''' Copies the saved left margin, top margin and gap between labels into their text boxes. The
    ''' result is always 0.
    ''' </summary>
    Public Function LoadCaiDat() As Integer
        Dim CaiDat As New clsOption
        Me.txtLeTrai.Text = CaiDat.GetValue(clsOption.InAn, clsOption.In23, clsOption.LeTrai)
        Me.txtLeTren.Text = CaiDat.GetValue(clsOption.InAn, clsOption.In23, clsOption.LeTren)
        Me.txtGiua2Temp.Text = CaiDat.GetValue(clsOption.InAn, clsOption.In23, clsOption.Giua2Temp)
        Return 0
    End Function
    Private Sub frmBarcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim en64 As New Encryption64
        ' The business name is read from the first row of Ten_menu_Baocao and decrypted with a
        ' fixed key. When the table is empty the text box is left blank.
        Dim dtten As DataTable = Load_DataTable("SELECT VT From Ten_menu_Baocao", CnnKetoan)
        If dtten.Rows.Count > 0 Then
            txttenDN.Text = en64.DecryptFromBase64String(dtten.Rows(0)(0), "ENCRYPTION_KEY_PLACEHOLDER")
        Else : txttenDN.Text = ""
        End If
        ' The scale, height and width choices are strings. The Create_* methods and the draw
        ' routines convert the selected item with Convert.ToDecimal, so a selection must exist
        ' before a label is built.
        Cobtyle.Items.AddRange(New Object() {"0.6", "0.7", "0.8", "0.9", "1.0", "1.1", "1.2", "1.3", "1.4", "1.5", "1.6", "1.7", "1.8", "1.9", "2.0"})
        Cmbcao.Items.AddRange(New Object() {"6.93", "7.93", "8.93", "9.93", "10.93", "12.93", "15.93", "18.93", "20.93", "22.93", "23.93", "25.93"})
        Cmbrong.Items.AddRange(New Object() {"16.29", "18.29", "19.29", "20.29", "21.29", "26.29", "29.29", "31.29", "33.29", "35.29", "37.29", "39.29", "45.29"})
        Load_ComboBox("SELECT Manhom,Tennhom From Nhom_Sp", Me.cmbnhomsp2, CnnKetoan, False)

        ' This table is the manual entry grid used only by label type 5. Laythongtin reads its
        ' SlTemp, KhoiLuong, DonGia, ThanhTien, TenSp and Barcode columns by name.
        Dim dtb As New DataTable
        dtb.Columns.Add("SlTemp", Type.GetType("System.Int32"))
        dtb.Columns.Add("KhoiLuong", Type.GetType("System.Double"))
        dtb.Columns.Add("DonGia", Type.GetType("System.Double"))
        dtb.Columns.Add("ThanhTien", Type.GetType("System.Double"))
        dtb.Columns.Add("TenSp", Type.GetType("System.String"))
        dtb.Columns.Add("Barcode", Type.GetType("System.String"))
        GridControl2.DataSource = dtb
        Me.txtSlTempIn.Text = "1"
        ' The voucher number is set before loaddata, so the first query is already limited to that
        ' voucher.
        txtSoPhieu.Text = _SoPhieu
        loaddata()
        'Load gợi ý địa chỉ dien thoại
        Dim Opt As New clsOption
        Dim Kq = Opt.GetValue(clsOption.DuLieu, clsOption.TaoMaVach, clsOption.DiaChi)
        If Not Kq Is Nothing Then txtDiaChi.Text = Kq.ToString
        Kq = Opt.GetValue(clsOption.DuLieu, clsOption.TaoMaVach, clsOption.DienThoai)
        If Not Kq Is Nothing Then txtDienThoai.Text = Kq.ToString
        Kq = Opt.GetValue(clsOption.DuLieu, clsOption.TaoMaVach, clsOption.LoaiTemp)
        If Not Kq Is Nothing Then
            Try
                ' A stored label type that is not an integer or is out of range is ignored, and
                ' the combo keeps its current selection.
                cmbLoaiMaVach.SelectedIndex = Integer.Parse(Kq.ToString)
            Catch ex As Exception
            End Try
        End If
        ''''''''''''''''''''''LOAD CÀI ĐẶT CANH CHỈNH LD
        LoadCaiDat()
    End Sub

    Private Sub loaddata()
        'Load dữ liệu
        Dim dtTable As New DataTable
        Dim sql As String
        ' Picks one of four queries from two tests: whether a voucher number is entered and
        ' whether a group is selected. Without a voucher, each product appears once with SoLuong
        ' 1. With a voucher, the rows come from the detail lines of a non-cancelled voucher of
        ' loaiphieu 1, and the quantity comes from those lines. chk_nhom puts the group name in
        ' place of the product name. Dongia is the highest Giabankhachle across the product's
        ' ton_kho rows. Quotes in user text are doubled.
        If Me.txtSoPhieu.Text.Trim = "" Then
            If Me.cmbnhomsp2.EditValue = "" Then
                sql = "select s.Masp," & IIf(Me.chk_nhom.Checked = True, "Tennhom", "Tensp") & " as Tensp,Mavach,Barcode,SoLuong=1,Chon=cast(0 as bit),Max(t.Giabankhachle)[Dongia] from San_pham as s inner join ton_kho as t on s.masp=t.masp inner join nhom_sp n on s.manhom=n.manhom group by s.Masp,Tensp,Mavach,Barcode,Tennhom"
            Else : sql = "select s.Masp," & IIf(Me.chk_nhom.Checked = True, "Tennhom", "Tensp") & " as Tensp,Mavach,Barcode,SoLuong=1,Chon=cast(0 as bit),Max(t.Giabankhachle)[Dongia] from San_pham as s inner join ton_kho as t on s.masp=t.masp inner join nhom_sp n on s.manhom=n.manhom where n.Manhom='" & Me.cmbnhomsp2.EditValue.ToString.Replace("'", "''") & "' group by s.Masp,Tensp,Mavach,Barcode,Tennhom"
            End If
        Else
            If Me.cmbnhomsp2.EditValue = "" Then
                sql = "select s.Masp," & IIf(Me.chk_nhom.Checked = True, "Tennhom", "Tensp") & " as Tensp,Mavach,Barcode,c.SoLuong,Chon=cast(0 as bit),Max(t.Giabankhachle)[Dongia] from San_pham as s inner join ton_kho as t on s.masp=t.masp inner join nhom_sp n on s.manhom=n.manhom inner join chi_tiet_pxn as c on s.masp=c.masp inner join phieu_xuat_nhap as p on c.IDsophieu=p.IDphieuxn where p.loaiphieu=1 and huy=0 and p.sophieu='" & Me.txtSoPhieu.Text.Replace("'", "''") & "' group by s.Masp,Tensp,Mavach,c.soluong,Barcode,Tennhom"
            Else
                sql = "select s.Masp," & IIf(Me.chk_nhom.Checked = True, "Tennhom", "Tensp") & " as Tensp,Mavach,Barcode,c.SoLuong,Chon=cast(0 as bit),Max(t.Giabankhachle)[Dongia] from San_pham as s inner join ton_kho as t on s.masp=t.masp inner join nhom_sp n on s.manhom=n.manhom inner join chi_tiet_pxn as c on s.masp=c.masp inner join phieu_xuat_nhap as p on c.IDsophieu=p.IDphieuxn where p.loaiphieu=1 and huy=0 and p.sophieu='" & Me.txtSoPhieu.Text.Replace("'", "''") & "' and n.Manhom='" & Me.cmbnhomsp2.EditValue.ToString.Replace("'", "''") & "' group by s.Masp,Tensp,Mavach,c.soluong,Barcode,Tennhom"
            End If
        End If
        dtTable = New DataTable
        dtTable = Load_DataTable(sql, CnnKetoan)
        GridControl1.DataSource = dtTable
    End Sub

    Private Sub Create_Ean13_TichHop(ByVal bc As Barcode_Info)

        ean13_plus = New Ean13_plus
        ean13_plus.CountryCode = bc.CountryCode
        ean13_plus.ManufacturerCode = bc.ManufacturerCode
        ean13_plus.ProductCode = bc.ProductCode
        ean13_plus.ChecksumDigit = bc.ChecksumDigit
        ' A Width or Height combo with no selection gives index -1, and reading that item throws.
        ean13_plus.Width = Convert.ToDecimal(Cmbrong.Items(Cmbrong.SelectedIndex))
        ean13_plus.Height = Convert.ToDecimal(Cmbcao.Items(Cmbcao.SelectedIndex))

    End Sub
    Private Sub Create_Ean13_2temkl(ByVal bc As Barcode_Info)

        ean13_plus = New Ean13_plus
        ean13_plus.CountryCode = bc.CountryCode
        ean13_plus.ManufacturerCode = bc.ManufacturerCode
        ean13_plus.ProductCode = bc.ProductCode
        ean13_plus.ChecksumDigit = bc.ChecksumDigit
        ' Adds 10 to each selected size for the two-label weight layout. For example, width 35.29
        ' becomes 45.29 and height 20.93 becomes 30.93.
        ean13_plus.Width = 10 + CSng(Convert.ToDecimal(Cmbrong.Items(Cmbrong.SelectedIndex)))
        ean13_plus.Height = 10 + CSng(Convert.ToDecimal(Cmbcao.Items(Cmbcao.SelectedIndex)))

    End Sub
    Private Sub Create_Ean13(ByVal bc As Barcode_Info)

        ean13 = New Ean13
        ean13.CountryCode = bc.CountryCode
        ean13.ManufacturerCode = bc.ManufacturerCode
        ean13.ProductCode = bc.ProductCode
        ean13.ChecksumDigit = bc.ChecksumDigit
        ean13.Width = Convert.ToDecimal(Cmbrong.Items(Cmbrong.SelectedIndex))
        ean13.Height = Convert.ToDecimal(Cmbcao.Items(Cmbcao.SelectedIndex))


    End Sub

    Private Sub Laythongtin()

        ' Both stacks get the same entries: _myStack is used by the preview, and _myStack2 by
        ' pd_PrintPage_108. Because a stack returns the last item first, the last selected row is
        ' drawn first.
        _myStack = New Stack()
        _myStack2 = New Stack()

        Dim bc As Barcode_Info
        Dim s1 As String
        Dim row As DataRow
        Dim sl As Integer
        ' Type 5 takes every row of the weight grid. The other types take only GridView1 rows
        ' whose Chon box is checked.
        If cmbLoaiMaVach.SelectedIndex = 5 Then
            sl = GridView2.RowCount - 1
        Else : sl = GridView1.RowCount - 1
        End If
        For i As Integer = 0 To sl

            If cmbLoaiMaVach.SelectedIndex = 5 Then
                row = GridView2.GetDataRow(i)
            Else
                row = GridView1.GetDataRow(i)
                If Not row("Chon") Then Continue For
            End If

            If cmbLoaiMaVach.SelectedIndex = 5 Then
                s1 = row("Barcode")
            Else : s1 = row("Mavach")
            End If

            ' Left-pads the code with zeros to 13 digits and then splits it 3/4/5/1. For example,
            ' "12345" becomes "0000000012345", which splits into country "000", manufacturer
            ' "0000", product "01234" and check digit "5".
            While s1.Length < 13
                s1 = "0" & s1
            End While

            bc.CountryCode = s1.Substring(0, 3)
            bc.ManufacturerCode = s1.Substring(3, 4)
            bc.ProductCode = s1.Substring(7, 5)
            bc.ChecksumDigit = s1.Substring(12)

            ' In type 5 the price text comes from txtDonGia and has no space before VNĐ. In the
            ' other types it comes from the row's DonGia. The "###,###" format prints a zero price
            ' as an empty string, so only the currency text remains.
            bc.Productname = IIf(chkVietHoa.Checked, row("TenSp").Trim.ToUpper, row("TenSp").Trim)

            If cmbLoaiMaVach.SelectedIndex = 5 Then
                bc.Weight = row("KhoiLuong")
                bc.Price = StringToDouble(row("DonGia"))
                bc.Total = row("ThanhTien")
                bc.Productnumber = row("SlTemp")
                bc.Giasp = String.Format("{0:###,###}", CSng(StringToDouble(txtDonGia.Text))) & "VNĐ"


            Else
                bc.Weight = 0
                bc.Price = StringToDouble(row("DonGia"))
                bc.Total = 0
                bc.Productnumber = row("SoLuong")
                bc.Giasp = String.Format("{0:###,###}", CSng(StringToDouble(row("DonGia")))) & " VNĐ"

            End If
            ' A name longer than 25 characters gets a line feed inserted before its first space
            ' past index 20. The space stays at the start of the second line. A name with no such
            ' space is left unbroken.
            Dim arr() As Char = bc.Productname.ToCharArray
            If bc.Productname.Length > 25 Then
                For m As Integer = 0 To arr.Length - 1
                    If m > 20 And arr(m) = " " Then
                        bc.Productname = bc.Productname.Substring(0, m) & "" & vbLf & "" & bc.Productname.Substring(m)
                        Exit For
                    End If
                Next
            End If


            _myStack.Push(bc)
            _myStack2.Push(bc)

        Next


    End Sub

    ''' <summary>
    ''' Preview of the integrated label types on picBarcode. It clears the picture, then draws
    ''' copies of each popped entry left to right in a single row, because row is never changed.
    ''' Drawing stops after 3 labels in type 3 and after 2 in every other type. col is not reset
    ''' between products, so the next product continues in the same row.
    ''' </summary>
    Private Sub Create_Barcode_TichHop()
        Dim row As Short = 0
        Dim col As Short = 0
        _TenDN = IIf(Me.CheckBoxDN.Checked, txttenDN.Text, "")
        Dim bc As Barcode_Info
        Dim pStart As Point
        Dim g As Graphics = Me.picBarcode.CreateGraphics()
        g.FillRectangle(SystemBrushes.Control, New Rectangle(0, 0, Me.picBarcode.Width, Me.picBarcode.Height))

        Dim i As Integer = 0
        While _myStack.Count <> 0

            bc = CType(_myStack.Pop(), Barcode_Info)
            Create_Ean13_TichHop(bc)
            If Me.Cobtyle.Text = "" Then
                ean13_plus.Scale = 1
            Else : ean13_plus.Scale = Convert.ToDecimal(Cobtyle.Items(Cobtyle.SelectedIndex))
            End If
            _sp = bc.Productname
            For j As Short = 0 To bc.Productnumber - 1
                i += 1
                If cmbLoaiMaVach.SelectedIndex = 2 Then
                    ' Types 2 and 3 move each copy sideways by the gap times (j Mod 2) or (j Mod
                    ' 3). For example, the second copy in type 2 is shifted by one _LeGiuaHaiTemp.
                    pStart = New Point(col * CInt(ean13_plus.Width * ean13_plus.Scale) + _m, row * (CInt(ean13_plus.Height * ean13_plus.Scale) + _l) + _h + 5.5)
                    ean13_plus.DrawEan13Barcode(g, pStart, bc.Giasp, _sp, _TenDN, _LeTrai, _LeTren, (j Mod 2) * _LeGiuaHaiTemp)
                ElseIf cmbLoaiMaVach.SelectedIndex = 3 Then

                    pStart = New Point(col * CInt(ean13_plus.Width * ean13_plus.Scale) + _m, row * (CInt(ean13_plus.Height * ean13_plus.Scale) + _l) + _h + 5.5)
                    ean13_plus.DrawEan13Barcode(g, pStart, bc.Giasp, _sp, _TenDN, _LeTrai, _LeTren, (j Mod 3) * _LeGiuaHaiTemp)
                ElseIf cmbLoaiMaVach.SelectedIndex = 4 Then

                    ' Type 4 and the default type step the columns by CInt(Width*Scale+8.5). For
                    ' example, 35.29 at scale 1 gives 44 per column. Type 4 passes the phone
                    ' number and the address separated by a blank line, while the default passes
                    ' the weight, unit price and total.
                    pStart = New Point(col * CInt(ean13_plus.Width * ean13_plus.Scale + 8.5) + _m + 6, row * (CInt(ean13_plus.Height * ean13_plus.Scale) + _l + 15) + _h + 3)
                    ean13_plus.DrawEan13Barcode_TempT(g, pStart, bc.Giasp, _sp, _TenDN, Me.txtDienThoai.Text.Trim + vbCrLf + vbCrLf + Me.txtDiaChi.Text.Trim, row + 1)
                Else

                    pStart = New Point(col * CInt(ean13_plus.Width * ean13_plus.Scale + 8.5) + _m + 6, row * (CInt(ean13_plus.Height * ean13_plus.Scale) + _l + 15) + _h + 3)
                    ean13_plus.DrawEan13Barcode_TichHop(g, pStart, bc.Giasp, _sp, _TenDN, "", bc.Weight, bc.Price, bc.Total, row + 1, col)

                End If

                col += 1
                If cmbLoaiMaVach.SelectedIndex = 3 Then
                    If i = 3 Then Exit While
                Else
                    If i = 2 Then Exit While
                End If


            Next

        End While


        g.Dispose()


    End Sub

    ''' <summary>
    ''' Preview of the two-label weight layout. It uses the enlarged sizes from Create_Ean13_2temkl
    ''' and stops after two labels.
    ''' </summary>
    Private Sub Create_Barcode_2temkl()
        Dim row As Short = 0
        Dim col As Short = 0
        _TenDN = IIf(Me.CheckBoxDN.Checked, txttenDN.Text, "")
        Dim bc As Barcode_Info
        Dim g As Graphics = Me.picBarcode.CreateGraphics()
        g.FillRectangle(SystemBrushes.Control, New Rectangle(0, 0, Me.picBarcode.Width, Me.picBarcode.Height))

        Dim i As Integer = 0
        While _myStack.Count <> 0

            bc = CType(_myStack.Pop(), Barcode_Info)
            Create_Ean13_2temkl(bc)
            If Me.Cobtyle.Text = "" Then
                ean13_plus.Scale = 1
            Else : ean13_plus.Scale = Convert.ToDecimal(Cobtyle.Items(Cobtyle.SelectedIndex))
            End If
            _sp = bc.Productname
            For j As Short = 0 To bc.Productnumber - 1
                i += 1
                Dim pStart As New Point(col * CInt(ean13_plus.Width * ean13_plus.Scale) + _m, row * (CInt(ean13_plus.Height * ean13_plus.Scale) + _l) + _h + 5.5)
                ean13_plus.DrawEan13_2temkl(g, pStart, bc.Giasp, _sp, _TenDN, _LeTrai, _LeTren, (j Mod 2) * _LeGiuaHaiTemp)

                col += 1
                If i = 2 Then Exit While
            Next

        End While


        g.Dispose()


    End Sub
    ''' <summary>
    ''' Prints at most two labels on one page, in columns 0 and 1. Each pop gives exactly one label,
    ''' whatever its Productnumber is. The row passed to the draw call is fixed at 1.
    ''' </summary>
    Private Sub pd_PrintPage_TichHop(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        Dim row As Short = 0
        Dim col As Short = 0

        _TenDN = IIf(Me.CheckBoxDN.Checked, txttenDN.Text, "")

        Dim bc As Barcode_Info

        While _stack_new.Count <> 0 AndAlso col < 2

            bc = CType(_stack_new.Pop(), Barcode_Info)
            _sp = bc.Productname
            Create_Ean13_TichHop(bc)
            If Me.Cobtyle.Text = "" Then
                ean13_plus.Scale = 1
            Else : ean13_plus.Scale = Convert.ToDecimal(Cobtyle.Items(Cobtyle.SelectedIndex))
            End If
            ean13_plus.DrawEan13Barcode_TichHop(ev.Graphics, New Point(col * (CInt(ean13_plus.Width * ean13_plus.Scale) + 8.5) + _m + 6, row * (CInt(ean13_plus.Height * ean13_plus.Scale) + _l) + _h + 3), bc.Giasp, _sp, _TenDN, "", bc.Weight, bc.Price, bc.Total, 1, col)
            col += 1
        End While



    End Sub
    '''''''''''''''''''''''
    Private Sub pd_PrintPage_108(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        Dim bc As Barcode_Info
        Dim row As Short = 0
        Dim col As Short = 0
        Dim k As Short = 0
        _TenDN = IIf(Me.CheckBoxDN.Checked, txttenDN.Text, "")
        Dim j As Integer
        Dim tam As Object
        j = 0
        tam = 0
        ' Each copy either fills the next column or, when the row is full, starts a new row at
        ' column 0 and draws there. This way, no copy is skipped at a row break.
        While _myStack2.Count <> 0

            ' Pop the next Barcode_Info block off of the stack and draw it.
            bc = CType(_myStack2.Pop(), Barcode_Info)
            Create_Ean13(bc)

            If Me.Cobtyle.Text = "" Then
                ean13.Scale = 1
            Else : ean13.Scale = Convert.ToDecimal(Cobtyle.Items(Cobtyle.SelectedIndex))
            End If
            _Giasp = bc.Giasp
            _sp = bc.Productname


            Dim i As Integer = 0

            For i = 0 To bc.Productnumber - 1

                If col < 5 Then
                    ' The vertical position adds _h, plus one pixel per row, plus one more for
                    ' every fourth row. For example, row 4 at height 20.93 and scale 1 gives
                    ' 4*(21+_l)+17+4+1+2.
                    Dim pStart As New Point(col * (CInt(ean13.Width * ean13.Scale) + 8) + 3 + _m, row * (CInt(ean13.Height * ean13.Scale) + _l) + _h + row + Math.Floor(row / 4) + 2)
                    ' The gap offset comes from the copy index i Mod 5 of the current product.
                    ean13.DrawEan13Barcode(ev.Graphics, pStart, _Giasp, _sp, _TenDN, 1, _LeTrai, _LeTren, (i Mod 5) * _LeGiuaHaiTemp)
                    col += 1
                Else
                    row += 1
                    col = 0

                    ' When the page is full, copies 0 to i-1 have been drawn, so the entry is
                    ' pushed back with Productnumber reduced by i. The copy being handled is then
                    ' drawn on the next pass. Set_L_H_M is called before leaving the page.
                    If row = 8 Then
                        If bc.Productnumber > i Then
                            bc.Productnumber -= i
                            _myStack2.Push(bc)
                            Set_L_H_M()
                        End If

                        row = 0
                        col = 0

                        Exit While
                    End If

                    ' Per-row vertical corrections. These overwrite the shared _h, and its value
                    ' stays changed after the page is finished.
                    Select Case row
                        Case 1
                            _h = 7
                        Case 2
                            _h = 12
                        Case 3
                            _h = 15
                        Case 4
                            _h = 17
                        Case 5
                            _h = 21
                        Case 6
                            _h = 24
                        Case 7
                            _h = 26
                        Case Else
                            _h = 30
                    End Select

                    Dim pStart As New Point(col * (CInt(ean13.Width * ean13.Scale) + 8) + 3 + _m, row * (CInt(ean13.Height * ean13.Scale) + _l) + _h + row + Math.Floor(row / 4) + 2)
                    ean13.DrawEan13Barcode(ev.Graphics, pStart, _Giasp, _sp, _TenDN, 1, _LeTrai, _LeTren, (i Mod 5) * _LeGiuaHaiTemp)
                    col += 1
                    k = row
                End If
            Next

        End While

    End Sub
#End Region
#Region ""
#End Region

End Class
