' Builds EAN-13 barcode labels for products listed in a grid, previews them on a picture box and
' sends them to the printer. loaddata fills the grid from the database, optionally limited to one
' order number and one product group. Laythongtin reads the ticked rows into two stacks of
' Barcode_Info. Create_Barcode empties the first stack onto the preview, while Button2_Click
' expands the second by each item's quantity into stack_new, which pd_PrintPage drains three
' labels per page. The shared ean13_plus object carries width, height and scale from the combo
' boxes into every drawing call.
Imports Accounts.Common
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports BarcodeLib.Barcode
Public Class FRM_MAVACH_plus224
    ''' <summary>
    ''' Recreated by Create_Ean13 for every label, so any Scale set before that call is lost unless
    ''' it is set again afterwards.
    ''' </summary>
    Private ean13_plus As Ean13_plus = Nothing
    Dim soluong As Int16 = 1
    Dim Giasp As String = ""
    Dim sp As String = ""
    Dim TenDN As String = ""
    Private Const l As Int16 = 3
    Private Const h As Int16 = 3
    Private Const m As Int16 = 1
    ''' <summary>
    ''' Holds one ticked grid row, already split into the four EAN-13 parts plus the text and count
    ''' needed to draw its labels.
    ''' </summary>
    Public Structure Barcode_Info
        Public CountryCode As String
        Public ManufacturerCode As String
        Public ProductCode As String
        Public ChecksumDigit As String
        Public Giasp As String
        Public Productname As String
        ''' <summary>
        ''' Filled from the Soluong column, so a quantity outside the Int16 range makes the
        ''' assignment throw.
        ''' </summary>
        Public Productnumber As Int16
    End Structure
    ''' <summary>
    ''' myStack feeds the preview and myStack2 feeds printing. Both are filled with the same rows,
    ''' so each consumer can empty its own copy.
    ''' </summary>
    Dim myStack As System.Collections.Stack
    Dim myStack2 As System.Collections.Stack
    ''' <summary>
    ''' One entry per label to print, so an item with quantity 3 appears three times; it is shared
    ''' across successive PrintPage calls.
    ''' </summary>
    Dim stack_new As System.Collections.Stack
    Dim s As Int16
    Dim j As Int16 = 0
    Dim k As Int16 = 0
    Dim n As Int16 = 0
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim FM As New Encryption64
        Dim Dt As DataTable = Load_DataTable("SELECT VT From Ten_menu_Baocao", CnnKetoan)
        If Dt.Rows.Count > 0 Then
            ' The first row of the query supplies the text drawn under each barcode when
            ' CheckBoxDN is ticked.
            txttenDN.Text = FM.DecryptFromBase64String(Dt.Rows(0)(0), "DECRYPTION_KEY_PLACEHOLDER")
        Else
            txttenDN.Text = ""
        End If
        ' Values are parsed later with the invariant culture, so the dot stays the decimal
        ' separator in any locale.
        Cobtyle.Items.AddRange(New Object() {"0.6", "0.7", "0.8", "0.9", "1.0", "1.1", "1.2", "1.3", "1.4", "1.5", "1.6", "1.7", "1.8", "1.9", "2.0"})
        Cmbcao.Items.AddRange(New Object() {"10.93", "12.93", "15.93", "18.93", "20.93", "22.93", "23.93", "25.93"})
        Cmbrong.Items.AddRange(New Object() {"26.29", "29.29", "31.29", "33.29", "35.29", "37.29", "39.29", "45.29"})
        ' Defaults to scale "1.0", height "15.93" and width "31.29".
        Cobtyle.SelectedItem = Cobtyle.Items(4)
        Cmbcao.SelectedItem = Cmbcao.Items(2)
        Cmbrong.SelectedItem = Cmbrong.Items(2)
        Load_ComboBox("SELECT Manhom,Tennhom From Nhom_Sp", Me.cmbnhomsp2, MdlCommon.CnnKetoan, False)
        loaddata()
    End Sub
    Private Sub loaddata()
        Dim sqlds As String
        ' There are four query shapes. Without an order number, every product gets a quantity of
        ' 1. With one, quantities come from the lines of non-cancelled slips with loaiphieu=1.
        ' Both shapes can be narrowed by group, and both take the highest Giabankhachle across the
        ' stock rows of a product.
        If Me.Txtdonhang.Text.Trim = "" Then
            ' A Nothing value compares equal to "" here, so clearing the group by either the
            ' Delete key or the delete button gives the unfiltered list.
            If cmbnhomsp2.EditValue = "" Then
                sqlds = "select Tensp,Mavach,Soluong=1,TT=cast(0 as bit),Max(t.Giabankhachle)[Dongia] from San_pham as s inner join ton_kho as t on s.masp=t.masp group by Tensp,Mavach"
            Else
                sqlds = "select Tensp,Mavach,Soluong=1,TT=cast(0 as bit),Max(t.Giabankhachle)[Dongia] from San_pham as s inner join ton_kho as t on s.masp=t.masp where Manhom='" & Replace(Convert.ToString(cmbnhomsp2.EditValue), "'", "''") & "' group by Tensp,Mavach"
            End If

        Else
            If cmbnhomsp2.EditValue = "" Then
                sqlds = "select Tensp,Mavach,c.Soluong,TT=cast(0 as bit),Max(t.Giabankhachle)[Dongia] from San_pham as s inner join ton_kho as t on s.masp=t.masp inner join chi_tiet_pxn as c on s.masp=c.masp inner join phieu_xuat_nhap as p on c.IDsophieu=p.IDphieuxn where p.loaiphieu=1 and huy=0 and p.sophieu='" & Replace(Me.Txtdonhang.Text, "'", "''") & "' group by Tensp,Mavach,c.soluong"
            Else
                sqlds = "select Tensp,Mavach,c.Soluong,TT=cast(0 as bit),Max(t.Giabankhachle)[Dongia] from San_pham as s inner join ton_kho as t on s.masp=t.masp inner join chi_tiet_pxn as c on s.masp=c.masp inner join phieu_xuat_nhap as p on c.IDsophieu=p.IDphieuxn where p.loaiphieu=1 and huy=0 and p.sophieu='" & Replace(Me.Txtdonhang.Text, "'", "''") & "' and Manhom='" & Replace(Convert.ToString(cmbnhomsp2.EditValue), "'", "''") & "' group by Tensp,Mavach,c.soluong"
            End If
        End If

        Dim dt As New DataTable
        dt = Load_DataTable(sqlds, CnnKetoan)
        ' Row numbers are added after loading, starting at 1, in the order the query returned.
        dt.Columns.Add("STT")
        Dim i As Integer
        For i = 0 To dt.Rows.Count - 1
            dt.Rows(i).Item("STT") = i + 1
        Next
        GridControl1.DataSource = dt
        ' Clearing the master box keeps it consistent with the freshly loaded rows, whose TT
        ' values all start as false.
        CheckBox1.Checked = False
    End Sub

    Private Sub cmbnhomsp2_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbnhomsp2.EditValueChanged
        loaddata()
    End Sub
    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' RowCount covers the rows the view currently shows, so rows hidden by a grid filter keep
        ' their tick.
        For i As Integer = 0 To GridView1.RowCount - 1
            Dim drow As DataRow = GridView1.GetDataRow(i)
            If CheckBox1.Checked = True Then
                drow("TT") = True
            Else
                drow("TT") = False
            End If
        Next
    End Sub
#Region "Tạo mã vạch 1 dòng"
    Private Sub Create_Ean13(ByVal bc As Barcode_Info)
        ean13_plus = New Ean13_plus
        ean13_plus.CountryCode = bc.CountryCode
        ean13_plus.ManufacturerCode = bc.ManufacturerCode
        ean13_plus.ProductCode = bc.ProductCode
        ean13_plus.ChecksumDigit = bc.ChecksumDigit
        ' Width and height come from the selected combo items, not the typed text.
        ean13_plus.Width = Convert.ToSingle(Convert.ToDecimal(Cmbrong.Items(Cmbrong.SelectedIndex), System.Globalization.CultureInfo.InvariantCulture))
        ean13_plus.Height = Convert.ToSingle(Convert.ToDecimal(Cmbcao.Items(Cmbcao.SelectedIndex), System.Globalization.CultureInfo.InvariantCulture))
    End Sub
#End Region
#Region "Hàm lấy thông tin"
    Private Sub Laythongtin()
        Dim bc As Barcode_Info
        myStack = New System.Collections.Stack
        myStack2 = New System.Collections.Stack

        For i As Integer = 0 To GridView1.RowCount - 1
            'lay thong tin tu datatable tren gridview chuyen xuong tạm vanh bien kieu du lieu Barcode_Info
            Dim drow As DataRow = GridView1.GetDataRow(i) 'Lay thong tin tu datatable tren gridview dua thong tin vao drow
            If drow("TT") = True Then
                'Tách dịch mã vào mã nước, mã hãng,mã sản phẩm, số kiểm tra
                Dim barcode As String = drow("Mavach").ToString
                ' Short codes are left-padded to 13 digits. For example, "12345678" becomes
                ' "0000012345678" and splits into "000", "0012", "34567" and "8".
                Do While barcode.Length < 13
                    barcode = "0" + barcode
                Loop
                '---------- tách mã vạch trên gridview 
                bc.CountryCode = barcode.Substring(0, 3)
                bc.ManufacturerCode = barcode.Substring(3, 4)
                bc.ProductCode = barcode.Substring(7, 5)
                bc.ChecksumDigit = barcode.Substring(12)
                bc.Productname = drow("Tensp")

                '---------- Tách tên sản phẩm đưa vào biến bc.Productname
                Dim Ten As Char() = bc.Productname.ToCharArray()
                ' Names over 25 characters get a line feed before the first space past position
                ' 20. A 30-character name with a space at index 22 splits into 22 characters plus
                ' a second line that begins with that space. A long name with no such space stays
                ' on one line.
                If bc.Productname.Length > 25 Then
                    For index = 0 To Ten.Length - 1
                        If index > 20 And Ten(index) = " " Then
                            bc.Productname = bc.Productname.Substring(0, index) + vbLf + bc.Productname.Substring(index)
                            Exit For
                        End If
                    Next
                End If
                bc.Productnumber = drow("Soluong")
                If Not drow("Dongia") Is DBNull.Value Then
                    ' Grouping follows the current culture. A price of zero produces no digits,
                    ' leaving only the suffix, whereas a DBNull price gives "0 VNĐ".
                    bc.Giasp = String.Format("{0:###,###}", Convert.ToSingle(Decimal.Parse(drow("Dongia")))) & "VNĐ"
                Else : bc.Giasp = "0 VNĐ"
                End If
                ' Pushing to both stacks in grid order means popping yields the last ticked row
                ' first.
                myStack.Push(bc)
                myStack2.Push(bc)
            End If
        Next

    End Sub
#End Region

#Region "Hàm tạo mã vạch tes"
    Private Sub Create_Barcode()
        Dim bc As Barcode_Info
        Dim i As Int16 = 0 'row
        Dim j As Int16 = 0 'col
        Dim k As Int16 = 0
        If CheckBoxDN.Checked = True Then
            TenDN = txttenDN.Text
        Else
            TenDN = ""
        End If
        ' Clears the preview area, then draws straight onto the control surface.
        Dim g As Graphics = picBarcode.CreateGraphics
        g.FillRectangle(SystemBrushes.Control, New Rectangle(0, 0, picBarcode.Width, picBarcode.Height))

        ' Rows come off the stack in reverse grid order. Each row is drawn as many times as its
        ' Productnumber.
        While Not myStack.Count = 0
            Dim bar As Barcode_Info = myStack.Pop()
            Create_Ean13(bar)
            If Cobtyle.Text = "" Then
                ean13_plus.Scale = 1
            Else : ean13_plus.Scale = Convert.ToSingle(Convert.ToDecimal(Cobtyle.Items(Cobtyle.SelectedIndex), System.Globalization.CultureInfo.InvariantCulture))
            End If
            If CheckBoxgia.Checked = True Then
                Giasp = bar.Giasp
            Else
                Giasp = ""
            End If
            sp = bar.Productname
            For index As Int16 = 0 To bar.Productnumber - 1
                ' A label is drawn only while a row fits into one 3.5th of the box height;
                ' otherwise it is skipped and the loop carries on. k remembers the last row that
                ' was started.
                If CInt(picBarcode.Height / 3.5) >= (i + 1) * ((CInt(ean13_plus.Height * ean13_plus.Scale)) + 6) OrElse CInt(picBarcode.Height / 3.5) >= k * ((CInt((ean13_plus.Height * ean13_plus.Scale)) + 6)) Then
                    ' Cells are scaled width plus 5 pixels, tested against one 3.2th of the box
                    ' width. For a 480-pixel box at scale 1.0 and width 31.29, 480/3.2=150 and
                    ' each cell is 31+5=36 pixels, so four labels fit in a row. The fifth starts
                    ' the next row.
                    If CInt(picBarcode.Width / 3.2) >= (j + 1) * ((CInt(ean13_plus.Width * ean13_plus.Scale)) + 5) Then
                        ean13_plus.DrawEan13Barcode(g, New Point((j * CInt(ean13_plus.Width * ean13_plus.Scale)) + 1, i * ((CInt((ean13_plus.Height * ean13_plus.Scale)) + 3)) + 3 + 5.5), Giasp, sp, TenDN)
                        j += 1
                    Else
                        i += 1
                        j = 0
                        ean13_plus.DrawEan13Barcode(g, New Point((j * CInt(ean13_plus.Width * ean13_plus.Scale)) + 1, i * ((CInt((ean13_plus.Height * ean13_plus.Scale)) + 3)) + 3 + 5.5), Giasp, sp, TenDN)
                        j += 1
                        k = i
                    End If
                End If
            Next
        End While
        g.Dispose()
    End Sub
#End Region

#Region "In mã vạch"
    ''' <summary>
    ''' Runs once per PrintDocument and prints up to three labels side by side in one row. It needs
    ''' ean13_plus to exist already, which the preview call in Button2_Click provides.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        Dim bc As Barcode_Info
        Dim i As Int16 = 0
        Dim j As Int16 = 0
        Dim k As Int16 = 0

        If CheckBoxDN.Checked = True Then
            TenDN = txttenDN.Text
        Else
            TenDN = ""
        End If

        If Cobtyle.Text = "" Then
            ean13_plus.Scale = 1
        Else : ean13_plus.Scale = Convert.ToSingle(Convert.ToDecimal(Cobtyle.Items(Cobtyle.SelectedIndex), System.Globalization.CultureInfo.InvariantCulture))
        End If
        While ((Not stack_new.Count = 0) AndAlso j < 3)
            Dim bar As Barcode_Info = stack_new.Pop()
            If CheckBoxgia.Checked = True Then
                Giasp = bar.Giasp
            Else
                Giasp = ""
            End If

            sp = bar.Productname
            ' The scale is saved before Create_Ean13 replaces the object, then restored so printed
            ' labels keep the chosen scale.
            Dim tyle As Single = ean13_plus.Scale
            Create_Ean13(bar)
            ean13_plus.Scale = tyle
            ' Adds a 4-pixel gap between the three columns.
            ean13_plus.DrawEan13Barcode(ev.Graphics, New Point(j * ((CInt(ean13_plus.Width * ean13_plus.Scale)) + 4) + 1, i * ((CInt((ean13_plus.Height * ean13_plus.Scale)) + 3)) + 3 + 5.5), Giasp, sp, TenDN)
            j += 1
        End While
    End Sub
#End Region

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Laythongtin()
        Create_Barcode()
    End Sub
    Private Sub Create_128(ByVal g As Graphics, barcode As String, dn As String, sp As String, dg As String, sl As Int16)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Preview runs first, which also creates ean13_plus for pd_PrintPage to read.
        Dim bc, bar As Barcode_Info()
        Laythongtin()
        Create_Barcode()
        Dim index As Int16
        Dim k As Int16
        If Not myStack2.Count = 0 Then
            stack_new = New System.Collections.Stack
            ' Popping myStack2 reverses the grid order, and popping stack_new reverses it again,
            ' so labels print in grid order.
            While Not myStack2.Count = 0
                Dim ba As Barcode_Info = myStack2.Pop()
                For index = 0 To ba.Productnumber - 1
                    stack_new.Push(ba)
                Next
            End While
            ' Uses one document per three labels, rounded up. Seven labels give (7+2)\3 = 3
            ' documents with 3, 3 and 1 labels. Each Print call raises PrintPage once because
            ' HasMorePages is never set.
            For index = 1 To CInt((stack_new.Count + 2) \ 3)
                Dim pd As PrintDocument = New PrintDocument()
                AddHandler pd.PrintPage, AddressOf Me.pd_PrintPage
                pd.Print()
            Next
        Else
            ' This is reached when no grid row is ticked.
            MsgBox("Bạn phải tạo mã vạch trước!")
        End If
    End Sub

    Private Sub btnxem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnxem.Click
        loaddata()
    End Sub
    Private Sub cmbnhomsp2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbnhomsp2.KeyUp
        If e.KeyCode = Keys.Delete Then
            cmbnhomsp2.EditValue = ""
        End If
    End Sub
    Private Sub GridView1_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GridView1.RowStyle

    End Sub
    Private Sub FRM_MAVACH_plus224_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Ctrl+Shift+V reloads the grid and Ctrl+P prints, each only while its button is enabled.
        If e.Control And e.Shift And e.KeyCode = Keys.V Then
            If btnxem.Enabled Then
                btnxem_Click(sender, e)
            End If
        ElseIf e.Control And e.KeyCode = Keys.P Then
            If Button2.Enabled Then
                Button2_Click(sender, e)
            End If
        End If
    End Sub

    Private Sub cmbnhomsp2_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbnhomsp2.ButtonClick
        ' Setting Nothing triggers EditValueChanged, which reloads the grid without a group
        ' filter.
        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Delete Then cmbnhomsp2.EditValue = Nothing
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub
End Class
