''' <summary>
''' Lays out and prints barcode labels through the Ean13 class, either many copies of one product
''' typed into the fields or the rows ticked in a product grid. Form1_Load fills the size, scale and
''' style lists and loads the product groups and the grid; picking a product fills the code parts
''' and the price from the database. The single-product path uses Create_Barcode for the on-screen
''' preview and pd_PrintPage for paper, and each rebuilds the shared objEan13 through CreateEan13.
''' The grid path fills myStack in Laythongtin, and Create_Barcode2 or pd_PrintPage2 then pop it, so
''' Laythongtin must run before each drawing pass. The layout fields l, h and m are set by the style
''' choice and the buttons, and they shift every label drawn.
''' </summary>
Public Class FRM_MAVACH2
    ''' <summary>
    ''' Shared by every drawing routine and rebuilt by CreateEan13 or Create_Ean13 before each pass;
    ''' the single-product routines copy its check digit into txtmaKT afterwards.
    ''' </summary>
    Dim objEan13 As Ean13 = Nothing
    Dim soluong As Short = 1
    ''' <summary>
    ''' The price, product name and store name printed on the current label; each drawing routine
    ''' rewrites them from the checkboxes before it draws.
    ''' </summary>
    Dim Giasp As String = ""
    Dim sp As String = ""
    Dim TenDN As String = ""
    ''' <summary>
    ''' l is added to the scaled height to give the row step, h is added to every row's y, and m is
    ''' added to every x, but only when printing; style changes and the buttons overwrite all three.
    ''' </summary>
    Dim l As Short = 5
    Dim h As Short = 0
    Dim m As Short = 0
    ''' <summary>
    ''' Queue of Barcode_Info values; Laythongtin fills it, and Create_Barcode2 and pd_PrintPage2
    ''' empty it.
    ''' </summary>
    Dim myStack As Stack
    ''' <summary>
    ''' One ticked grid row: the 13 digits split into parts, the formatted price, the name (possibly
    ''' with a line break) and Productnumber, the number of copies to draw.
    ''' </summary>
    Public Structure Barcode_Info
        Dim CountryCode As String
        Dim ManufacturerCode As String
        Dim ProductCode As String
        Dim ChecksumDigit As String
        Dim Giasp As String
        Dim Productname As String
        Dim Productnumber As Short
    End Structure

    ''' <summary>
    ''' Doubles single quotes so the value can sit inside a SQL string literal, e.g. a'b becomes
    ''' a''b; Convert.ToString turns Nothing into an empty string.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function

    ''' <summary>
    ''' Builds objEan13 from the code text fields and the size combos; the check digit is set only
    ''' when txtmaKT has text.
    ''' </summary>
    Private Sub CreateEan13()
        objEan13 = New Ean13
        objEan13.CountryCode = Txtmaquocgia.Text
        objEan13.ManufacturerCode = Txtmanhamay.Text
        objEan13.ProductCode = Txtmavach.Text
        objEan13.Width = CDec(Cmbrong.Items(Cmbrong.SelectedIndex))
        objEan13.Height = CDec(Cmbcao.Items(Cmbcao.SelectedIndex))
        If txtmaKT.Text.Length > 0 Then objEan13.ChecksumDigit = txtmaKT.Text
    End Sub
    
    ''' <summary>
    ''' Previews copies of one product on the picture box: it reads the label texts, clears the box,
    ''' builds objEan13, sets the scale, then fills cells left to right and top to bottom.
    ''' </summary>
    Private Sub Create_Barcode()
        soluong = Convert.ToInt16(Txtsoluong.Text)
        If CheckBoxgia.Checked = True Then
            ' The "###,###" format prints nothing for zero, so a price of 0 leaves only the "đ"
            ' suffix.
            Giasp = String.Format("{0:###,###}", CSng(Decimal.Parse(Txtgia.Text))) & "đ"
        Else
            Giasp = ""
        End If
        If CheckBoxsp.Checked = True Then
            sp = cmbsanpham.Text
            ' Names over 25 characters break after character 20, e.g. a 30-character name becomes
            ' 20 characters, a CrLf, then the last 10 characters.
            If sp.Length > 25 Then sp = sp.Substring(0, 20) + vbCrLf + sp.Substring(20)
        Else
            sp = ""
        End If
        If CheckBoxDN.Checked = True Then
            TenDN = txttenDN.Text
        Else
            TenDN = ""
        End If

        Dim gr As Graphics = picBarcode.CreateGraphics()
        gr.FillRectangle(SystemBrushes.Control, New Rectangle(0, 0, picBarcode.Width, picBarcode.Height))

        CreateEan13()

        ' The scale multiplies the width and height in every fit test and position formula below;
        ' an empty combo means 1.0.
        If Cobtyle.Text = "" Then
            objEan13.Scale = 1.0
        Else
            objEan13.Scale = CDec(Cobtyle.Items(Cobtyle.SelectedIndex))
        End If
        ' Vẽ mã vạch
        Dim a As Short = 0
        Dim b As Short = 0
        Dim d As Short = 0
        For x As Short = 0 To soluong - 1
            ' A copy is drawn only while picture height / 3.8 can hold one more row of (scaled
            ' height + 6), or can hold d such rows, where d is the row last wrapped to; once both
            ' tests fail, the remaining copies are skipped.
            If CInt(picBarcode.Height / 3.8) >= (a + 1) * (CInt(objEan13.Height * objEan13.Scale) + 6) OrElse CInt(picBarcode.Height / 3.8) >= d * (CInt(objEan13.Height * objEan13.Scale) + 6) Then
                ' The column test uses scaled width + 5: with a picture 760 wide, 760 / 3.8 = 200
                ' holds five 36-wide cells at width 31.29 and scale 1.0, so the sixth copy wraps.
                If CInt(picBarcode.Width / 3.8) >= (b + 1) * (CInt(objEan13.Width * objEan13.Scale) + 5) Then
                    ' Cells step by scaled width + 8 across and by scaled height + l down, with h
                    ' added to y; width 31.29 rounds to 31, so column 2 starts at x = 2 * 39 + 3 =
                    ' 81.
                    objEan13.DrawEan13Barcode(gr, New Point(b * (CInt(objEan13.Width * objEan13.Scale) + 8) + 3, a * (CInt(objEan13.Height * objEan13.Scale) + l) + h), Giasp, sp, TenDN, Cmb_Kieuin.SelectedIndex) ' Vẽ mã vạch
                    b = b + 1
                Else
                    ' Wrap: move down one row, draw in column 0, and record the row in d for the
                    ' height test above.
                    a = a + 1
                    b = 0
                    objEan13.DrawEan13Barcode(gr, New Point(b * (CInt(objEan13.Width * objEan13.Scale) + 8) + 3, a * (CInt(objEan13.Height * objEan13.Scale) + l) + h), Giasp, sp, TenDN, Cmb_Kieuin.SelectedIndex) ' Vẽ mã vạch
                    b = b + 1
                    d = a
                End If
            End If
        Next
        txtmaKT.Text = objEan13.ChecksumDigit
        gr.Dispose()
    End Sub
    ''' <summary>
    ''' PrintPage handler for the single-product path. It rebuilds the texts the same way
    ''' Create_Barcode does but draws on the printer page, adds m to x and passes Cmb_Kieuin's index
    ''' as the style. Only the width is tested, so rows keep going down with no height limit.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As System.Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        soluong = Convert.ToInt16(Txtsoluong.Text)
        If CheckBoxgia.Checked = True Then
            ' Same price format as the preview but with the VNĐ suffix, so the printed and
            ' previewed labels differ in this text.
            Giasp = String.Format("{0:###,###}", CSng(Decimal.Parse(Txtgia.Text))) & "VNĐ"
        Else
            Giasp = ""
        End If
        If CheckBoxsp.Checked = True Then
            sp = cmbsanpham.Text
            If sp.Length > 25 Then sp = sp.Substring(0, 20) + vbCrLf + sp.Substring(20)
        Else
            sp = ""
        End If
        If CheckBoxDN.Checked = True Then
            TenDN = txttenDN.Text
        Else
            TenDN = ""
        End If

        CreateEan13()

        If Cobtyle.Text = "" Then
            objEan13.Scale = 1.0
        Else
            objEan13.Scale = CDec(Cobtyle.Items(Cobtyle.SelectedIndex))
        End If
        Dim a As Short = 0 ' Hang
        Dim b As Short = 0 ' Cot
        Dim c As Short = 0
        For x As Short = 0 To soluong - 1
            If CInt(picBarcode.Width / 3.8) >= (b + 1) * (CInt(objEan13.Width * objEan13.Scale) + 5) Then
                objEan13.DrawEan13Barcode(ev.Graphics, New Point(b * (CInt(objEan13.Width * objEan13.Scale) + 8) + 3 + m, a * (CInt(objEan13.Height * objEan13.Scale) + l) + h), Giasp, sp, TenDN, Cmb_Kieuin.SelectedIndex) ' Vẽ mã vạch
                b = b + 1
            Else
                a = a + 1
                b = 0
                objEan13.DrawEan13Barcode(ev.Graphics, New Point(b * (CInt(objEan13.Width * objEan13.Scale) + 8) + 3 + m, a * (CInt(objEan13.Height * objEan13.Scale) + l) + h), Giasp, sp, TenDN, Cmb_Kieuin.SelectedIndex) ' Vẽ mã vạch
                b = b + 1
                c = a
            End If
        Next
        txtmaKT.Text = objEan13.ChecksumDigit
    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cry64 As New Encryption64
        Dim tb As DataTable
        ' The store name for labels comes from the first row of Ten_menu_Baocao, decrypted; with
        ' no row it stays empty.
        tb = Load_DataTable("SELECT VT From Ten_menu_Baocao", CnnKetoan)
        If tb.Rows.Count > 0 Then
            Me.txttenDN.Text = cry64.DecryptFromBase64String(tb.Rows(0)(0), "YOUR_ENCRYPTION_KEY")
        Else
            Me.txttenDN.Text = ""
        End If
        ' The items are strings, and the drawing code turns the selected one into a Decimal with
        ' CDec, so every entry must parse as a number.
        Cobtyle.Items.AddRange(New Object() {"0.6", "0.7", "0.8", "0.9", "1.0", "1.1", "1.2", "1.3", "1.4", "1.5", "1.6", "1.7", "1.8", "1.9", "2.0"})
        Cmbcao.Items.AddRange(New Object() {"8.63", "12.93", "15.93", "18.93", "20.93", "22.93", "23.93", "25.93"})
        Cmbrong.Items.AddRange(New Object() {"26.29", "29.29", "31.29", "33.29", "35.29", "37.29", "39.29", "45.29"})
        Cmb_Kieuin.Items.AddRange(New Object() {"In mẫu 109", "In mẫu 108"})


        ' Defaults: scale 1.0, height 8.63, width 31.29.
        Cobtyle.SelectedItem = Cobtyle.Items(4)
        Cmbcao.SelectedItem = Cmbcao.Items(0)
        Cmbrong.SelectedItem = Cmbrong.Items(2)

        ' Selecting style index 1 fires Cmb_Kieuin_SelectedIndexChanged, which then moves the
        ' height to 12.93, ticks CheckBoxDN and sets l = 7, h = 7, m = 2, overriding the choices
        ' above.
        Cmb_Kieuin.SelectedItem = Cmb_Kieuin.Items(1)

        ' 40 copies, the same count SoTrangIn treats as one page.
        Txtsoluong.Text = 40
        CheckBoxsp.Checked = True

        Loadcombobox()
        loaddata()
    End Sub

    Private Sub ButCreate_Barcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButCreate_Barcode.Click
        Create_Barcode()
    End Sub

    ''' <summary>
    ''' Prints the single-product sheet the entered number of times, using one PrintDocument per
    ''' copy and each calling pd_PrintPage; non-numeric input or "0" prints nothing.
    ''' </summary>
    Private Sub BtnIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnIn.Click
        Dim a As String = 0
        a = InputBox("Nhập số trang in:", "Số lượng", "")
        If IsNumeric(a) And a <> "0" Then
            For c As Short = 1 To CShort(a)
                Dim pd As New System.Drawing.Printing.PrintDocument()
                AddHandler pd.PrintPage, AddressOf pd_PrintPage
                pd.Print()
            Next
        End If
    End Sub

    ''' <summary>
    ''' Style presets. Index 0 uses height 8.63, no store name and offsets l = 4, h = 2, m = 4; any
    ''' other index uses height 12.93, shows the store name and sets l = 7, h = 7, m = 2. Both reset
    ''' the scale to 1.0, the width to 31.29 and the count to 40 copies.
    ''' </summary>
    Private Sub Cmb_Kieuin_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Kieuin.SelectedIndexChanged
        If Cmb_Kieuin.SelectedItem = Cmb_Kieuin.Items(0) Then
            Cobtyle.SelectedItem = Cobtyle.Items(4)
            Cmbcao.SelectedItem = Cmbcao.Items(0)
            Cmbrong.SelectedItem = Cmbrong.Items(2)
            Txtsoluong.Text = 40
            CheckBoxDN.Checked = False
            l = 4
            h = 2
            m = 4

        Else
            Cobtyle.SelectedItem = Cobtyle.Items(4)
            Cmbcao.SelectedItem = Cmbcao.Items(1)
            Cmbrong.SelectedItem = Cmbrong.Items(2)
            Txtsoluong.Text = 40
            CheckBoxDN.Checked = True
            l = 7
            h = 7
            m = 2
        End If
    End Sub
    Private Sub Loadcombobox()
        Dim sql As String
        sql = "SELECT MaNhom as MANHOM,TenNhom as TENNHOM From Nhom_Sp"
        Load_ComboBox(sql, Cmbnhomsp, CnnKetoan, False)

    End Sub

    ''' <summary>
    ''' Refills the product list with the selected group's products, with the group code escaped by
    ''' SqlText; any exception from the load is caught and dropped.
    ''' </summary>
    Private Sub Cmbnhomsp_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmbnhomsp.EditValueChanged
        If Cmbnhomsp.EditValue <> "" Then
            Try
                Load_ComboBox("select masp,tensp from San_pham Where manhom='" & SqlText(Cmbnhomsp.EditValue) & "'", cmbsanpham, CnnKetoan, False)
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Fills the code fields and the price from the chosen product. A stored 6-digit code sets only
    ''' the product part and the check digit, e.g. "123456" gives "12345" and "6", leaving country
    ''' and manufacturer as typed; a 13-digit code splits 3/4/5/1.
    ''' </summary>
    Private Sub cmbsanpham_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbsanpham.EditValueChanged
        Dim tb As New DataTable
        Dim str As String = "select masp,mavach from san_pham where masp='" & SqlText(cmbsanpham.EditValue) & "'"
        tb = Load_DataTable(str, CnnKetoan)
        If tb.Rows.Count > 0 Then
            If tb.Rows(0)("masp") IsNot DBNull.Value Then
                Txtsp.Text = CStr(tb.Rows(0)("masp"))
            End If
            If tb.Rows(0)("mavach") IsNot DBNull.Value Then
                If tb.Rows(0)("mavach").ToString.Length = 6 Then
                    Txtmavach.Text = (Convert.ToString(tb.Rows(0).Item("mavach")).Substring(0, 5))
                    txtmaKT.Text = (Convert.ToString(tb.Rows(0).Item("mavach")).Substring(5))
                ElseIf tb.Rows(0)("mavach").ToString.Length = 13 Then
                    Txtmaquocgia.Text = (Convert.ToString(tb.Rows(0).Item("mavach")).Substring(0, 3))
                    Txtmanhamay.Text = (Convert.ToString(tb.Rows(0).Item("mavach")).Substring(3, 4))
                    Txtmavach.Text = (Convert.ToString(tb.Rows(0).Item("mavach")).Substring(7, 5))
                    txtmaKT.Text = (Convert.ToString(tb.Rows(0).Item("mavach")).Substring(12))
                Else
                    ' Any other length shows a message and changes no code field.
                    MessageBox.Show("Mã vạch bạn nhập không đúng")
                End If
                
            End If
        End If

        Dim tb2 As New DataTable
        ' The price is Giabankhachle from the first ton_kho row for the product; with no row or a
        ' null value, the previous price stays.
        Dim str2 As String = "select Giabankhachle [Dongia] from ton_kho where masp='" & SqlText(cmbsanpham.EditValue) & "'"
        tb2 = Load_DataTable(str2, CnnKetoan)
        If tb2.Rows.Count > 0 Then
            If tb2.Rows(0)("Dongia") IsNot DBNull.Value Then
                Txtgia.Text = CStr(tb2.Rows(0)("Dongia"))
            End If
        End If

    End Sub

    ''' <summary>
    ''' Reloads the group filter list, then fills the grid with one row per grouped product, taking
    ''' the highest ton_kho price. TT is a bit column set to 0, so every row starts unticked.
    ''' </summary>
    Private Sub loaddata()
        Load_ComboBox("SELECT Manhom,Tennhom From Nhom_Sp order by tennhom", cmbnhomsp2, CnnKetoan, False)
        Dim tb As DataTable
        Dim str As String
        ' Without an order number each product gets Soluong 1. With one, the products come from
        ' the chi_tiet_pxn lines of the slip with that number, loaiphieu 1 and huy = 0, and
        ' Soluong is the line quantity.
        If Txtdonhang.Text.Trim = "" Then
            ' A cleared group value compares equal to "" under VB's late-bound comparison, so no
            ' group filter is applied.
            If cmbnhomsp2.EditValue = "" Then
                str = "select Tennhom, Tennhom+char(32)+Tensp as Tensp,Mavach,Soluong=1,TT=cast(0 as bit),Max(Giabankhachle)[Dongia],Barcode,s.Masp from San_pham as s inner join nhom_sp as n on s.manhom=n.manhom inner join ton_kho as t on s.masp=t.masp group by Tensp,Mavach,Tennhom,Barcode,s.Masp"
            Else
                str = "select Tennhom,Tennhom+char(32)+Tensp as Tensp,Mavach,Soluong=1,TT=cast(0 as bit),Max(Giabankhachle)[Dongia],Barcode,s.Masp from San_pham as s inner join nhom_sp as n on s.manhom=n.manhom inner join ton_kho as t on s.masp=t.masp where s.Manhom='" & SqlText(cmbnhomsp2.EditValue) & "' group by Tensp,Mavach,Tennhom,Barcode,s.Masp"
            End If
        Else
            If cmbnhomsp2.EditValue = "" Then
                str = "select Tennhom,Tennhom+char(32)+Tensp as Tensp,Mavach,c.Soluong,TT=cast(0 as bit),Max(Giabankhachle)[Dongia],Barcode,s.Masp from San_pham as s inner join nhom_sp as n on s.manhom=n.manhom inner join ton_kho as t on s.masp=t.masp inner join chi_tiet_pxn as c on s.masp=c.masp inner join phieu_xuat_nhap as p on c.IDsophieu=p.IDphieuxn where p.loaiphieu=1 and huy=0 and p.sophieu='" & SqlText(Me.Txtdonhang.Text) & "' group by Tensp,Mavach,c.soluong,Tennhom,Barcode,s.Masp"
            Else
                str = "select Tennhom,Tennhom+char(32)+Tensp as Tensp,Mavach,c.Soluong,TT=cast(0 as bit),Max(Giabankhachle)[Dongia],Barcode,s.Masp from San_pham as s inner join nhom_sp as n on s.manhom=n.manhom inner join ton_kho as t on s.masp=t.masp inner join chi_tiet_pxn as c on s.masp=c.masp inner join phieu_xuat_nhap as p on c.IDsophieu=p.IDphieuxn where p.loaiphieu=1 and huy=0 and p.sophieu='" & SqlText(Me.Txtdonhang.Text) & "' and s.Manhom='" & SqlText(cmbnhomsp2.EditValue) & "' group by Tensp,Mavach,c.soluong,Tennhom,Barcode,s.Masp"
            End If
        End If
        tb = New DataTable
        tb = Load_DataTable(str, CnnKetoan)
        ' STT numbers the rows 1, 2, 3… in query order.
        tb.Columns.Add("STT")
        For i As Integer = 0 To tb.Rows.Count - 1
            tb.Rows(i)("STT") = i + 1
        Next
        GridControl1.DataSource = tb
        ' If CheckBox1 was ticked, unticking it fires its handler, which clears TT on every row
        ' shown.
        CheckBox1.Checked = False
    End Sub

    Private Sub cmbnhomsp2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbnhomsp2.EditValueChanged
        loaddata()
    End Sub

    ''' <summary>
    ''' Sets TT on every row the view currently shows, so the view's filtering, not the whole table,
    ''' decides which rows change.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        For i As Integer = 0 To GridView1.RowCount - 1
            Dim dr As DataRow = GridView1.GetDataRow(i)
            If CheckBox1.Checked = True Then
                dr.Item("TT") = True
            Else
                dr.Item("TT") = False
            End If
        Next
    End Sub
    ''' <summary>
    ''' Like CreateEan13 but built from a queued Barcode_Info, always setting its check digit; width
    ''' and height still come from the combo boxes.
    ''' </summary>
    Private Sub Create_Ean13(ByVal bc As Barcode_Info)
        objEan13 = New Ean13
        objEan13.CountryCode = bc.CountryCode
        objEan13.ManufacturerCode = bc.ManufacturerCode
        objEan13.ProductCode = bc.ProductCode
        objEan13.ChecksumDigit = bc.ChecksumDigit
        objEan13.Width = CDec(Cmbrong.Items(Cmbrong.SelectedIndex))
        objEan13.Height = CDec(Cmbcao.Items(Cmbcao.SelectedIndex))
    End Sub
    ''' <summary>
    ''' Rebuilds myStack from the ticked grid rows; because it is a stack, the last ticked row is
    ''' popped and drawn first.
    ''' </summary>
    Private Sub Laythongtin()
        myStack = New Stack
        For x As Integer = 0 To GridView1.RowCount - 1
            Dim dr As DataRow = GridView1.GetDataRow(x)
            Dim bc As Barcode_Info
            If dr.Item("TT") = True Then
                Dim str As String = dr.Item("Mavach").ToString
                ' Left-pads with zeros to 13 characters before the 3/4/5/1 split, e.g. "123456"
                ' becomes "0000000123456": country "000", manufacturer "0000", product "12345",
                ' check "6". A longer code keeps its tail in the check digit.
                Do While (str.Length < 13)
                    str = "0" + str
                Loop
                bc.CountryCode = str.Substring(0, 3)
                bc.ManufacturerCode = str.Substring(3, 4)
                bc.ProductCode = str.Substring(7, 5)
                bc.ChecksumDigit = str.Substring(12)
                bc.Productname = dr.Item("Tensp")
                Dim str1() As Char = bc.Productname.ToCharArray
                ' Names over 25 characters get a line feed before the first space past index 20;
                ' with no such space, the name stays on one line.
                If bc.Productname.Length > 25 Then
                    For i As Integer = 0 To str1.Length - 1
                        If i > 20 And CStr(str1(i)) = " " Then
                            bc.Productname = bc.Productname.Substring(0, i) + vbLf + bc.Productname.Substring(i)
                            GoTo thoatvonglap2
                        End If
                    Next
                End If
thoatvonglap2:
                bc.Productnumber = dr.Item("Soluong")
                If Not dr.Item("Dongia") Is DBNull.Value Then
                    ' A null price becomes "0 đ"; otherwise 15000 formats as 15,000đ under a
                    ' comma-grouping culture.
                    bc.Giasp = String.Format("{0:###,###}", CSng(Decimal.Parse(dr.Item("Dongia")))) & "đ"
                Else : bc.Giasp = "0 đ"
                End If
                myStack.Push(bc)
            End If

        Next
    End Sub
    ''' <summary>
    ''' Previews the queued labels on the picture box, popping myStack until it is empty, so
    ''' Laythongtin must refill it before another call. Dong and Cot carry over between products, so
    ''' each product continues in the next free cell.
    ''' </summary>
    Private Sub Create_Barcode2()
        Dim bc As New Barcode_Info
        Dim bc1 As New Barcode_Info
        Dim Dong As Short = 0
        Dim Cot As Short = 0
        Dim DongKT As Short = 0
        If CheckBoxDN.Checked = True Then
            TenDN = txttenDN.Text
        Else
            TenDN = ""
        End If
        Dim gr As Graphics = picBarcode.CreateGraphics()
        gr.FillRectangle(SystemBrushes.Control, New Rectangle(0, 0, picBarcode.Width, picBarcode.Height))
        Dim anh As Integer = 0
        'cập nhật thông tin áp dụng
        Do While myStack.Count <> 0
            bc1 = myStack.Pop
            bc = bc1
            Create_Ean13(bc)
            If Cobtyle.Text = "" Then
                objEan13.Scale = 1.0
            Else
                objEan13.Scale = CDec(Cobtyle.Items(Cobtyle.SelectedIndex))
            End If
            If CheckBoxgia.Checked = True Then
                Giasp = bc.Giasp
            Else
                Giasp = ""
            End If
            If CheckBoxsp.Checked = True Then
                sp = bc.Productname
            Else
                sp = ""
            End If
            anh = Math.Floor(myStack.Count / 5)
            'In mã vạch
            For x As Short = 0 To bc.Productnumber - 1
                ' Same fit rule as in Create_Barcode, with DongKT as the last wrapped row.
                If CInt(picBarcode.Height / 3.8) >= (Dong + 1) * (CInt(objEan13.Height * objEan13.Scale) + 6) OrElse CInt(picBarcode.Height / 3.8) >= DongKT * (CInt(objEan13.Height * objEan13.Scale) + 6) Then
                    'Cell nho nhất bằng 6
                    If CInt(picBarcode.Width / 3.8) >= (Cot + 1) * (CInt(objEan13.Width * objEan13.Scale) + 5) Then
                        ' y adds one extra pixel per row plus one more every fourth row: with
                        ' height 12.93 (13), l = 7 and h = 7, row 5 sits at 5 * 20 + 7 + 5 + 1 + 2
                        ' = 115.
                        objEan13.DrawEan13Barcode(gr, New Point(Cot * (CInt(objEan13.Width * objEan13.Scale) + 8) + 3, Dong * (CInt(objEan13.Height * objEan13.Scale) + l) + h + Dong + Math.Floor(Dong / 4) + 2), Giasp, sp, TenDN, Cmb_Kieuin.SelectedIndex) ' Vẽ mã vạch
                        Cot = Cot + 1
                    Else
                        Dong = Dong + 1
                        Cot = 0
                        objEan13.DrawEan13Barcode(gr, New Point(Cot * (CInt(objEan13.Width * objEan13.Scale) + 8) + 3, Dong * (CInt(objEan13.Height * objEan13.Scale) + l) + h + Dong + Math.Floor(Dong / 4) + 2), Giasp, sp, TenDN, Cmb_Kieuin.SelectedIndex) ' Vẽ mã vạch
                        Cot = Cot + 1
                        DongKT = Dong
                    End If
                End If
            Next
        Loop

        gr.Dispose()
    End Sub
    ''' <summary>
    ''' Prints one page of queued labels. It pops products until eight rows are used, then pushes
    ''' the unprinted remainder back and leaves, so Button2_Click keeps printing pages while the
    ''' stack is non-empty.
    ''' </summary>
    Private Sub pd_PrintPage2(ByVal sender As System.Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        Dim bc As New Barcode_Info
        Dim bc1 As New Barcode_Info
        Dim Dong As Short = 0
        Dim Cot As Short = 0
        Dim DongKT As Short = 0
        If CheckBoxDN.Checked = True Then
            TenDN = txttenDN.Text
        Else
            TenDN = ""
        End If
        Dim anh As Integer = 0
        'cập nhật thông tin áp dụng
        Do While myStack.Count <> 0
            bc1 = myStack.Pop
            bc = bc1
            Create_Ean13(bc)
            If Cobtyle.Text = "" Then
                objEan13.Scale = 1.0
            Else
                objEan13.Scale = CDec(Cobtyle.Items(Cobtyle.SelectedIndex))
            End If
            If CheckBoxgia.Checked = True Then
                Giasp = bc.Giasp
            Else
                Giasp = ""
            End If
            If CheckBoxsp.Checked = True Then
                sp = bc.Productname
            Else
                sp = ""
            End If
            anh = Math.Floor(myStack.Count / 5)
            'In mã vạch
            Dim d As Integer = 0
            For d = 0 To bc.Productnumber - 1
                ' Only the width is tested here; the page ends through the Dong = 8 check instead.
                If CInt(picBarcode.Width / 3.8) >= (Cot + 1) * (CInt(objEan13.Width * objEan13.Scale) + 5) Then
                    objEan13.DrawEan13Barcode(ev.Graphics, New Point(Cot * (CInt(objEan13.Width * objEan13.Scale) + 8) + 3 + m, Dong * (CInt(objEan13.Height * objEan13.Scale) + l) + h + Dong + Math.Floor(Dong / 4) + 2), Giasp, sp, TenDN, Cmb_Kieuin.SelectedIndex) ' Vẽ mã vạch
                    Cot = Cot + 1
                Else
                    Dong = Dong + 1
                    Cot = 0
                    If Dong = 8 Then
                        If bc.Productnumber > d Then
                            ' Copies d through Productnumber - 1 were not drawn, so Productnumber
                            ' - d remain; e.g. 40 copies cut at d = 35 push 5 back for the next
                            ' page.
                            bc.Productnumber = bc.Productnumber - d
                            myStack.Push(bc)
                        End If
                        Dong = 0
                        Cot = 0
                        GoTo thoatvonglap
                    End If
                    ' Per-row nudges to h by style. h is a field, so the value left by the last
                    ' row stays until Button2_Click resets it before the next page.
                    If Cmb_Kieuin.SelectedIndex = 0 Then
                        Select Case Dong
                            Case 1
                                h = 1
                            Case 2, 3
                                h = 1
                            Case 4, 5
                                h = 0
                            Case 6, 7
                                h = -2
                            Case 8, 9
                                h = -1
                            Case Else
                                h = -2
                        End Select
                    Else
                        Select Case Dong
                            Case 1
                                h = 3
                            Case 2
                                h = 3
                            Case 3
                                h = 2
                            Case 4
                                h = 0
                            Case 5
                                h = -1
                            Case 6
                                h = -2
                            Case 7
                                h = -3 'Điều chỉnh vị trí in số
                            Case Else
                                h = -3
                        End Select
                    End If
                    ' Draws the wrapped copy in column 0 of the new row, using the adjusted h.
                    objEan13.DrawEan13Barcode(ev.Graphics, New Point(Cot * (CInt(objEan13.Width * objEan13.Scale) + 8) + 3 + m, Dong * (CInt(objEan13.Height * objEan13.Scale) + l) + h + Dong + Math.Floor(Dong / 4) + 2), Giasp, sp, TenDN, Cmb_Kieuin.SelectedIndex) ' Vẽ mã vạch
                    Cot = Cot + 1
                    DongKT = Dong
                End If
            Next
        Loop
thoatvonglap:
    End Sub

    ''' <summary>
    ''' Grid preview: sets the preview offsets for the chosen style, queues the ticked rows and
    ''' draws them.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Cmb_Kieuin.SelectedItem = Cmb_Kieuin.Items(0) Then
            l = 5
            h = 3
            m = 4

        Else
            l = 7
            h = 7
            m = 4

        End If
        Laythongtin()
        Create_Barcode2()
    End Sub
   

    
    ''' <summary>
    ''' For each requested copy set, queues the ticked rows again and prints pages until
    ''' pd_PrintPage2 has drained the queue. l, h and m are reset before every page because
    ''' pd_PrintPage2 rewrites h row by row.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim a As String = 0
        a = InputBox("Nhập số trang in:", "Số lượng", "1")
        If IsNumeric(a) And a <> "0" Then
            For c As Short = 1 To CShort(a)
                Laythongtin()
                Do While myStack.Count <> 0
                    If Cmb_Kieuin.SelectedItem = Cmb_Kieuin.Items(0) Then
                        l = 2
                        h = 3
                        m = 4

                    Else
                        l = 7
                        h = 4
                        m = 4

                    End If
                    Dim pd As New System.Drawing.Printing.PrintDocument()
                    AddHandler pd.PrintPage, AddressOf pd_PrintPage2
                    pd.Print()
                Loop
            Next
        End If
    End Sub

    Private Sub btnxem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnxem.Click
        loaddata()
    End Sub

   
    ''' <summary>
    ''' Delete clears the group filter; the cleared EditValue fires EditValueChanged, which reloads
    ''' the grid without a filter.
    ''' </summary>
    Private Sub cmbnhomsp2_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbnhomsp2.KeyUp
       
        If e.KeyCode = Keys.Delete Then
            cmbnhomsp2.EditValue = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Sums Soluong over the ticked rows and rounds up to pages of 40 labels, e.g. 85 labels gives
    ''' Floor(85 / 40) + 1 = 3; with nothing ticked it returns 0.
    ''' </summary>
    Function SoTrangIn() As Integer
        Dim dr As DataRow
        SoTrangIn = 0
        For i As Integer = 0 To GridView1.RowCount - 1
            dr = GridView1.GetDataRow(i)
            Dim daChon As Boolean = CBool(dr("TT"))
            If daChon = True Then SoTrangIn = SoTrangIn + dr("Soluong")

        Next
        If SoTrangIn <> 0 Then SoTrangIn = Math.Floor(SoTrangIn / 40) + IIf(SoTrangIn Mod 40 = 0, 0, 1)
    End Function
    ''' <summary>
    ''' Clears the picture box and calls DrawLine at (10, 10) on a new Ean13, which replaces
    ''' objEan13.
    ''' </summary>
    Private Sub DrawLine()
        Dim Dong As Short = 0
        Dim Cot As Short = 0
        Dim DongKT As Short = 0
        Dim gr As Graphics
        objEan13 = New Ean13
        gr = picBarcode.CreateGraphics()
        gr.FillRectangle(SystemBrushes.Control, New Rectangle(0, 0, picBarcode.Width, picBarcode.Height))
        objEan13.DrawLine(gr, New Point(10, 10))
        gr.Dispose()
    End Sub

    Private Sub GridView1_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GridView1.RowStyle

    End Sub

    ''' <summary>
    ''' Ctrl+Shift+V reloads the grid and Ctrl+P prints the ticked labels, each only while its
    ''' button is enabled; Ctrl+Shift+P fails the first test and reaches the print branch.
    ''' </summary>
    Private Sub FRM_MAVACH2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.Control And e.Shift And e.KeyCode = Keys.V Then
            If btnxem.Enabled Then
                btnxem_Click(sender, e)
            End If
        ElseIf e.Control And e.KeyCode = Keys.P Then
            If Button2.Enabled Then Button2_Click(sender, e)
        End If
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The editor's Close button clears the group filter the same way Delete does.
    ''' </summary>
    Private Sub cmbnhomsp2_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbnhomsp2.ButtonClick
        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Close Then
            cmbnhomsp2.EditValue = Nothing
        End If
    End Sub

End Class
