' Builds a barcode label form: product rows are loaded into a grid, optionally filtered by product
' group and by an order number, and the user ticks the rows to label. Laythongtin turns each
' ticked row into a Barcode_Info and pushes it onto two stacks. Create_Barcode empties myStack to
' draw a preview on picBarcode. Button2 empties myStack2 into stack_new, with one entry per copy,
' and prints one document per three labels. Button1 must therefore run before Button2, and every
' label rebuilds the shared ean13 field.
Imports BarcodeLib

Public Class FRM_MAVACH
    ''' <summary>
    ''' Replaced for every label by Create_Ean13; Create_Barcode and pd_PrintPage read its Width,
    ''' Height and Scale for layout.
    ''' </summary>
    Private ean13 As Ean13 = Nothing  'bộ tạo mã vạch
    Private soluong As Int16 = 1  'so luong mã vạch
    Private Giasp As String = ""  'gia san pham
    Private sp As String = ""  'tien to
    Private TenDN As String = ""
    Private Const l As Int16 = 3, h As Int16 = 3, m As Int16 = 1
    ''' <summary>
    ''' myStack and myStack2 receive the same items from Laythongtin; the preview empties the first
    ''' and printing empties the second, so each list can be used once.
    ''' </summary>
    Private myStack As Stack 'Stack chứa đối tượng tạo Barecode(2 1D)
    Private myStack2 As Stack
    ''' <summary>
    ''' Holds one entry per printed copy; each pd_PrintPage call pops up to three of them.
    ''' </summary>
    Private stack_new As Stack
    ''' <summary>
    ''' The 13-digit barcode split into 3, 4, 5 and 1 characters, plus the display price, the
    ''' wrapped product name and the number of copies to produce.
    ''' </summary>
    Public Structure Barcode_Info
        Public CountryCode As String
        Public ManufacturerCode As String
        Public ProductCode As String
        Public ChecksumDigit As String
        Public Giasp As String
        Public Productname As String
        Public Productnumber As Int16
    End Structure

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Ma As New Encryption64
        Dim dtLoadten As DataTable
        ' The business name comes from the first row only, decrypted from Base64; with no rows the
        ' name box stays empty.
        dtLoadten = Load_DataTable("SELECT VT From Ten_menu_Baocao", CnnKetoan)
        If dtLoadten.Rows.Count > 0 Then
            txttenDN.Text = Ma.DecryptFromBase64String(dtLoadten.Rows(0)(0), "YOUR_ENCRYPTION_KEY")
        Else
            txttenDN.Text = ""
        End If
        Cobtyle.Items.AddRange(New Object() {"0.6", "0.7", "0.8", "0.9", "1.0", "1.1", "1.2", "1.3", "1.4", "1.5", "1.6", "1.7", "1.8", "1.9", "2.0"})

        Cmbcao.Items.AddRange(New Object() {"10.93", "12.93", "15.93", "18.93", "20.93", "22.93", "23.93", "25.93"})

        Cmbrong.Items.AddRange(New Object() {"26.29", "29.29", "31.29", "33.29", "35.29", "37.29", "39.29", "45.29"})

        ' Defaults are scale "1.0", height "15.93" and width "31.29"; Create_Ean13 reads
        ' SelectedIndex, so a selection must exist.
        Cobtyle.SelectedItem = Cobtyle.Items(4)
        Cmbcao.SelectedItem = Cmbcao.Items(2)
        Cmbrong.SelectedItem = Cmbrong.Items(2)

        Load_ComboBox("SELECT Manhom,Tennhom From Nhom_Sp", cmbnhomsp2, CnnKetoan, False) ' Load ma nhóm

        loaddata()
    End Sub
    ''' <summary>
    ''' Chooses one of four queries from two tests: whether an order number is given and whether a
    ''' group is selected. Without an order each product gets one copy; with an order, Soluong is
    ''' the quantity on lines of non-cancelled slips with loaiphieu=1. Dongia is the highest retail
    ''' price across the product's stock rows. Quotes are doubled before concatenation.
    ''' </summary>
    Private Sub loaddata()
        Dim dtsp As DataTable
        Dim str As String
        If Txtdonhang.Text.Trim = "" Then 'Bỏ trống đơn hàng
            If cmbnhomsp2.EditValue = "" Then
                str = "select Tensp,Mavach,Soluong=1,TT=cast(0 as bit),Max(t.Giabankhachle)[Dongia] from San_pham as s inner join ton_kho as t on s.masp=t.masp group by Tensp,Mavach"
            Else
                str = "select Tensp,Mavach,Soluong=1,TT=cast(0 as bit),Max(t.Giabankhachle)[Dongia] from San_pham as s inner join ton_kho as t on s.masp=t.masp where Manhom='" & cmbnhomsp2.EditValue.ToString.Replace("'", "''") & "' group by Tensp,Mavach"
            End If
        Else 'đơn hàng tồn tại
            If cmbnhomsp2.EditValue = "" Then
                str = "select Tensp,Mavach,c.Soluong,TT=cast(0 as bit),Max(t.Giabankhachle)[Dongia] from San_pham as s inner join ton_kho as t on s.masp=t.masp inner join chi_tiet_pxn as c on s.masp=c.masp inner join phieu_xuat_nhap as p on c.IDsophieu=p.IDphieuxn where p.loaiphieu=1 and huy=0 and p.sophieu='" & Txtdonhang.Text.Replace("'", "''") & "' group by Tensp,Mavach,c.soluong"
            Else
                str = "select Tensp,Mavach,c.Soluong,TT=cast(0 as bit),Max(t.Giabankhachle)[Dongia] from San_pham as s inner join ton_kho as t on s.masp=t.masp inner join chi_tiet_pxn as c on s.masp=c.masp inner join phieu_xuat_nhap as p on c.IDsophieu=p.IDphieuxn where p.loaiphieu=1 and huy=0 and p.sophieu='" & Txtdonhang.Text.Replace("'", "''") & "' and Manhom='" & cmbnhomsp2.EditValue.ToString.Replace("'", "''") & "' group by Tensp,Mavach,c.soluong"
            End If
        End If
        dtsp = New DataTable
        dtsp = Load_DataTable(str, CnnKetoan)

        ' STT is numbered on the client after loading, so it follows the order in which the query
        ' returned rows.
        dtsp.Columns.Add("STT")
        For i As Integer = 0 To dtsp.Rows.Count - 1
            dtsp.Rows(i)("STT") = i + 1
        Next
        GridControl1.DataSource = dtsp
        ' Clearing the select-all box also clears every tick through CheckBox1_CheckedChanged, but
        ' only when the box was checked.
        CheckBox1.Checked = False
    End Sub
    Private Sub cmbnhomsp2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbnhomsp2.EditValueChanged
        loaddata()
    End Sub
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Dim Row As DataRow
        ' Sets TT on each row that GridView1 shows, so filtered-out rows keep their state.
        For i As Integer = 0 To GridView1.RowCount - 1
            Row = GridView1.GetDataRow(i)
            If CheckBox1.Checked = True Then
                Row("TT") = True
            Else
                Row("TT") = False
            End If
        Next
    End Sub
    ''' <summary>
    ''' Creates a new generator per label, so the caller must set Scale after this call.
    ''' </summary>
    Private Sub Create_Ean13(ByVal bc As Barcode_Info)

        ean13 = New Ean13
        ean13.CountryCode = bc.CountryCode
        ean13.ManufacturerCode = bc.ManufacturerCode
        ean13.ProductCode = bc.ProductCode
        ean13.ChecksumDigit = bc.ChecksumDigit

        ean13.Width = Convert.ToSingle(Convert.ToDecimal(Cmbrong.Items(Cmbrong.SelectedIndex)))
        ean13.Height = Convert.ToSingle(Convert.ToDecimal(Cmbcao.Items(Cmbcao.SelectedIndex)))

    End Sub
    ''' <summary>
    ''' Reads only rows with TT ticked. Because both stacks are LIFO, the last ticked row comes off
    ''' first.
    ''' </summary>
    Private Sub Laythongtin()
        Dim bc As Barcode_Info

        myStack = New Stack
        myStack2 = New Stack
        Dim myRow As DataRow
        Dim Ma As String
        For i As Integer = 0 To GridView1.RowCount - 1
            myRow = GridView1.GetDataRow(i)
            If myRow("TT") = True Then
                Ma = myRow("Mavach").ToString
                ' Pads short codes with leading zeros; "12345" becomes "0000000012345", giving
                ' country "000", manufacturer "0000", product "01234" and checksum "5". A code
                ' longer than 13 characters is not trimmed, so Substring(12) takes all of its
                ' tail.
                Do While Ma.Length < 13
                    Ma = "0" & Ma
                Loop
                bc.CountryCode = Ma.Substring(0, 3)
                bc.ManufacturerCode = Ma.Substring(3, 4)
                bc.ProductCode = Ma.Substring(7, 5)
                bc.ChecksumDigit = Ma.Substring(12)
                bc.Productname = myRow("Tensp")
                ' Adds at most one line break, after the 20th character; any longer remainder
                ' stays on the second line.
                If bc.Productname.Length > 20 Then
                    bc.Productname = bc.Productname.Substring(0, 20) + vbCrLf + bc.Productname.Substring(20)
                End If
                bc.Productnumber = myRow("Soluong")
                If Not myRow("Dongia") Is System.DBNull.Value Then
                    ' Groups thousands, so 15000 gives "15,000VNĐ" under a comma culture, while a
                    ' price of 0 formats as an empty number before "VNĐ".
                    bc.Giasp = String.Format("{0:###,###}", Convert.ToSingle(Decimal.Parse(myRow("Dongia")))) & "VNĐ"
                Else
                    bc.Giasp = "0 VNĐ"
                End If

                ' Barcode_Info is a Structure, so each Push stores its own copy of bc.
                myStack.Push(bc)
                myStack2.Push(bc)
            End If
        Next
    End Sub
    Private Sub Create_Barcode()
        Dim bc As Barcode_Info
        Dim g As Graphics
        Dim ROW As Int16 = 0
        Dim COLUMN As Int16 = 0
        Dim oldROW As Int16 = 0
        Dim j As Int16

        If CheckBoxDN.Checked = True Then
            TenDN = txttenDN.Text
        Else
            TenDN = ""
        End If

        ' Draws straight onto the control's surface after clearing it to the control colour, so a
        ' repaint of picBarcode can erase the preview.
        g = picBarcode.CreateGraphics
        g.FillRectangle(SystemBrushes.Control, New Rectangle(0, 0, picBarcode.Width, picBarcode.Height))

        ' Empties myStack, so calling this again without Laythongtin draws nothing.
        Do While myStack.Count <> 0
            bc = DirectCast(myStack.Pop(), Barcode_Info) 'ép kiểu pop
            Create_Ean13(bc)

            If Cobtyle.Text = "" Then
                ean13.Scale = 1.0!
            Else
                ean13.Scale = Convert.ToSingle(Convert.ToDecimal(Cobtyle.Items(Cobtyle.SelectedIndex)))
            End If
            If CheckBoxgia.Checked = True Then
                Giasp = bc.Giasp
            Else
                Giasp = ""
            End If

            ' Draws each copy in a grid. A column fits while (COLUMN+1)*(scaled width+5) is at
            ' most the picture width divided by 3.2; at width 31.29 and scale 1.0 that step is 36,
            ' so a 640-pixel box allows 200\36 = 5 labels per row. Otherwise the code wraps to the
            ' next row. Because oldROW follows ROW after each wrap, a copy is drawn only while
            ' ROW*(scaled height+6) fits within the height divided by 3.5; copies beyond that are
            ' skipped.
            For j = 0 To bc.Productnumber - 1
                If CInt(picBarcode.Height / 3.5) >= (ROW + 1) * (CInt(ean13.Height * ean13.Scale) + 6) OrElse CInt(picBarcode.Height / 3.5) >= oldROW * (CInt(ean13.Height * ean13.Scale) + 6) Then
                    If CInt(picBarcode.Width / 3.2) >= (COLUMN + 1) * (CInt(ean13.Width * ean13.Scale) + 5) Then
                        ean13.DrawEan13Barcode(g, _
                                        New Point(COLUMN * CInt(ean13.Width * ean13.Scale) + 1, _
                                                  ROW * (CInt(ean13.Height * ean13.Scale) + 3) + 3), _
                                                  Giasp, sp, TenDN, 1)
                        COLUMN += 1

                    Else
                        ROW += 1
                        COLUMN = 0
                        ean13.DrawEan13Barcode(g, _
                                      New Point(COLUMN * CInt(ean13.Width * ean13.Scale) + 1, _
                                                ROW * (CInt(ean13.Height * ean13.Scale) + 3) + 3), _
                                                Giasp, sp, TenDN, 1)
                        COLUMN += 1
                        oldROW = ROW

                    End If
                End If
            Next

        Loop

        g.Dispose()
    End Sub

    Private Sub pd_PrintPage(ByVal sender As System.Object, _
           ByVal ev As System.Drawing.Printing.PrintPageEventArgs)

        Dim bc As Barcode_Info
        Dim ROW As Int16 = 0
        Dim COLUMN As Int16 = 0
        Dim oldROW As Int16 = 0


        If CheckBoxDN.Checked = True Then
            TenDN = txttenDN.Text
        Else
            TenDN = ""
        End If

        If Cobtyle.Text = "" Then
            ean13.Scale = 1.0!
        Else
            ean13.Scale = Convert.ToSingle(Convert.ToDecimal(Cobtyle.Items(Cobtyle.SelectedIndex)))
        End If


        ' Each page draws at most three labels in one row, 4 units apart. HasMorePages is never
        ' set, so one PrintDocument yields one page.
        Do While stack_new.Count <> 0 AndAlso COLUMN < 3
            bc = DirectCast(stack_new.Pop(), Barcode_Info) 'ép kiểu pop
            If CheckBoxgia.Checked = True Then
                Giasp = bc.Giasp
            Else
                Giasp = ""
            End If
            Create_Ean13(bc)
            ean13.DrawEan13Barcode(ev.Graphics, _
                                New Point(COLUMN * (CInt(ean13.Width * ean13.Scale) + 4) + 1, _
                                          ROW * (CInt(ean13.Height * ean13.Scale) + 3) + 3), _
                                          Giasp, sp, TenDN, 1)
            COLUMN += 1
        Loop


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Call Laythongtin()
        Call Create_Barcode()


    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Dim bc As Barcode_Info
        Dim j As Int16
        Dim pd As Printing.PrintDocument
        Dim i As Int16

        ' Needs a prior Laythongtin; myStack2 is emptied below, so printing again requires a new
        ' preview.
        If myStack2 IsNot Nothing AndAlso Not myStack2.Count = 0 Then
            stack_new = New Stack
            Do While myStack2.Count <> 0
                bc = DirectCast(myStack2.Pop(), Barcode_Info) 'ép kiểu pop
                ' Adds Productnumber copies, and none when it is 0. Popping myStack2 reverses the
                ' order again, so printing follows grid order while the preview starts from the
                ' last row.
                For j = 0 To bc.Productnumber - 1
                    stack_new.Push(bc)
                Next

            Loop

            ' (count+2)\3 rounds count/3 up; 7 copies give 9\3 = 3 documents of 3, 3 and 1 labels,
            ' all taken from the shared stack_new.
            For i = 1 To (stack_new.Count + 2) \ 3
                pd = New Printing.PrintDocument()
                AddHandler pd.PrintPage, AddressOf pd_PrintPage

                pd.Print()
            Next
        Else : MsgBox("Bạn phải tạo mã vạch trước!")
        End If

    End Sub

    Private Sub btnxem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnxem.Click
        loaddata()
    End Sub

    Private Sub cmbnhomsp2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbnhomsp2.KeyUp
        ' Clearing the group raises EditValueChanged, which reloads every product.
        If e.KeyCode = Keys.Delete Then
            cmbnhomsp2.EditValue = ""
        End If
    End Sub

    Private Sub btnthoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnthoat.Click
        Me.Close()
    End Sub
    Private Sub FRM_MAVACH_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Ctrl+Shift+V views, Ctrl+P prints and Ctrl+F4 closes, each only while its button is
        ' enabled; Ctrl+Shift+V is tested before Ctrl+P.
        If e.Control And e.Shift And e.KeyCode = Keys.V Then
            If btnxem.Enabled Then
                btnxem_Click(sender, e)
            End If
        ElseIf e.Control And e.KeyCode = Keys.P Then
            If Button2.Enabled Then
                Button2_Click(sender, e)
            End If
        ElseIf e.Control And e.KeyCode = Keys.F4 Then
            If btnthoat.Enabled Then
                btnthoat_Click(sender, e)
            End If

        End If
    End Sub
End Class
