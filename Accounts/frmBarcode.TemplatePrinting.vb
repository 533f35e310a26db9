' Builds and prints weighed-goods EAN-13 labels for frmBarcode. The user picks a product in
' GridView1 and types a weight. Pressing Enter packs the product's short code and the weight into
' a 13-digit code and adds a row to GridView2. The PrintPage handlers pop Barcode_Info entries
' from the shared stacks _myStack2 or _stack_new and draw them through ean13 or ean13_plus, at
' positions set by the Cobtyle scale and the spacing fields _m, _l and _h, which SetKichThuoc
' fills. Entries that a page does not draw stay on their stack, and Create_Barcode2 draws a small
' preview of _myStack onto picBarcode.
Imports Accounts.MdlGeneralFunctions
Imports Accounts.MdlCommon
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports System.Data.SqlClient
Imports System.Drawing.Imaging
Imports DevExpress.XtraEditors


Imports DevExpress.XtraPrinting.BarCode
Imports BarcodeLib

Partial Public Class frmBarcode
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lays labels out five per row and at most 13 rows per page. When the page is full, the
    ''' undrawn remainder of the current entry goes back onto _myStack2 and the handler exits.
    ''' </summary>
    Private Sub pd_PrintPage_145(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        ' Fixes the spacing for this layout, so whatever SetKichThuoc chose for _m, _l and _h is
        ' replaced here.
        _m = 4
        _l = 7
        _h = 4

        Dim _tempBarcode = New Barcode_Info

        Dim _myBarcode = New Barcode_Info
        Dim _Row As Short = 0
        Dim _Col As Short = 0
        Dim _OldRow As Short = 0
        Dim i, j, k As Integer
        Dim _tempPoint As Point
        Dim _flag As Short
        ' _TenDN is a shared field that every draw call reads, so it is refreshed from the
        ' checkbox on each page.
        If CheckBoxDN.Checked = True Then
            _TenDN = txttenDN.Text
        Else
            _TenDN = ""
        End If

        i = 0
        ' Each popped entry carries its own price, name and copy count. Labels from consecutive
        ' entries continue in the same row because _Row and _Col are not reset between entries.
        While _myStack2.Count <> 0
            _myBarcode = CType(_myStack2.Pop, Barcode_Info)
            Call Create_Ean13(_myBarcode)
            If Cobtyle.Text = "" Then
                ean13.Scale = 1
            Else
                ' An empty scale box means scale 1. Otherwise the selected item is read as a
                ' Decimal multiplier on the symbol's width and height.
                ean13.Scale = CType(Cobtyle.Items(Cobtyle.SelectedIndex), Decimal)
            End If
            _Giasp = _myBarcode.Giasp
            _sp = _myBarcode.Productname
            For j = 0 To 0 + _myBarcode.Productnumber - 1
                If _Col < 5 Then
                    ' Position from column and row, for example _Col 2 with scaled width 40 and _m
                    ' 4 gives x = 2*(40+8)+3+4 = 103. Row 0 with _h 4 gives y = 16.
                    ean13.DrawEan13Barcode(ev.Graphics, New Point(_Col * (CInt(ean13.Width * ean13.Scale) + 8) + 3 + _m, _Row * (CInt(ean13.Height * ean13.Scale) + _l) + _h + 12), _Giasp, _sp, _TenDN, 1, _LeTrai, _LeTren, (j Mod 5) * _LeGiuaHaiTemp)
                    _Col += 1
                Else
                    ' A full row of five starts a new row, and the label for this j is drawn in
                    ' that new row's first column further down.
                    _Row += 1
                    _Col = 0

                    ' Row r starts at j = 5r, so row 13 is reached at j = 65 after 65 labels. An
                    ' entry of 80 copies is pushed back with 80 - 65 = 15 left, since label j
                    ' itself has not been drawn.
                    If _Row = 13 Then
                        If _myBarcode.Productnumber > j Then
                            _myBarcode.Productnumber = CType(_myBarcode.Productnumber - j, Short)
                            _myStack2.Push(_myBarcode)
                            Set_L_H_M()
                        End If
                        _Row = 0
                        _Col = 0
                        GoTo Thoat
                    End If
                    ' The vertical offset grows with the row index, adding a little extra drop to
                    ' each lower row on top of the regular row pitch.
                    Select Case _Row
                        Case 1
                            _h = 5
                        Case 2
                            _h = 7
                        Case 3
                            _h = 7
                        Case 4
                            _h = 9
                        Case 5
                            _h = 10
                        Case 6
                            _h = 10
                        Case 7
                            _h = 11
                        Case 8
                            _h = 12
                        Case 9
                            _h = 13
                        Case 10
                            _h = 14
                        Case 11
                            _h = 15
                        Case 12
                            _h = 16
                        Case Else
                            _h = 12
                    End Select

                    ean13.DrawEan13Barcode(ev.Graphics, New Point(_Col * (CInt(ean13.Width * ean13.Scale) + 8) + 3 + _m, _Row * (CInt(ean13.Height * ean13.Scale) + _l) + _h + 12), _Giasp, _sp, _TenDN, 1, _LeTrai, _LeTren, (j Mod 5) * _LeGiuaHaiTemp)
                    _Col += 1
                    _OldRow = _Row
                End If
            Next
        End While
Thoat:
    End Sub
    ''' <summary>
    ''' Draws up to two labels side by side in a single row from _stack_new, using the combined
    ''' EAN-13 drawer.
    ''' </summary>
    Private Sub pd_PrintPage_2Temp(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)


        Dim _tempBarcode As Barcode_Info
        Dim _myBarcode = New Barcode_Info
        Dim _Row As Short = 0
        Dim _Col As Short = 0
        Dim _OldRow As Short = 0
        Dim _flag As Short

        Dim _tempPoint As Point
        If CheckBoxDN.Checked = True Then
            _TenDN = txttenDN.Text
        Else
            _TenDN = ""
        End If

        ' Stops after two labels even if the stack still holds entries, so each PrintPage event
        ' consumes at most two entries.
        While _stack_new.Count <> 0 AndAlso _Col < 2

            _myBarcode = CType(_stack_new.Pop, Barcode_Info)

            _Giasp = _myBarcode.Giasp
            _sp = _myBarcode.Productname

            Call Create_Ean13_TichHop(_myBarcode)
            If Cobtyle.Text = "" Then
                ean13_plus.Scale = 1
            Else
                ean13_plus.Scale = CType(Cobtyle.Items(Cobtyle.SelectedIndex), Decimal)
            End If


            ' _Row stays 0, so y is _h + 5.5 rounded by CInt. The extra horizontal shift is
            ' _LeGiuaHaiTemp for the second column and 0 for the first.
            ean13_plus.DrawEan13Barcode(ev.Graphics, New Point(_Col * (CInt(ean13_plus.Width * ean13_plus.Scale) + 8) + _m, CInt(_Row * (CInt(ean13_plus.Height * ean13_plus.Scale) + _l) + _h + 5.5)), _Giasp, _sp, _TenDN, _LeTrai, _LeTren, (_Col Mod 2) * _LeGiuaHaiTemp)
            _Col += 1

        End While
    End Sub
    ''' <summary>
    ''' Same two-across layout as pd_PrintPage_2Temp, but it prepares and draws each label through
    ''' the 2temkl routines.
    ''' </summary>
    Private Sub pd_PrintPage_2Tempkl(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)


        Dim _tempBarcode As Barcode_Info
        Dim _myBarcode = New Barcode_Info
        Dim _Row As Short = 0
        Dim _Col As Short = 0
        Dim _OldRow As Short = 0
        Dim _flag As Short

        Dim _tempPoint As Point
        If CheckBoxDN.Checked = True Then
            _TenDN = txttenDN.Text
        Else
            _TenDN = ""
        End If

        While _stack_new.Count <> 0 AndAlso _Col < 2

            _myBarcode = CType(_stack_new.Pop, Barcode_Info)

            _Giasp = _myBarcode.Giasp
            _sp = _myBarcode.Productname

            Call Create_Ean13_2temkl(_myBarcode)
            If Cobtyle.Text = "" Then
                ean13_plus.Scale = 1
            Else
                ean13_plus.Scale = CType(Cobtyle.Items(Cobtyle.SelectedIndex), Decimal)
            End If


            ean13_plus.DrawEan13_2temkl(ev.Graphics, New Point(_Col * (CInt(ean13_plus.Width * ean13_plus.Scale) + 8) + _m, CInt(_Row * (CInt(ean13_plus.Height * ean13_plus.Scale) + _l) + _h + 5.5)), _Giasp, _sp, _TenDN, _LeTrai, _LeTren, (_Col Mod 2) * _LeGiuaHaiTemp)
            _Col += 1

        End While
    End Sub
    ''' <summary>
    ''' Three-across variant: up to three labels per event, with a 4-unit gap between columns
    ''' instead of 8.
    ''' </summary>
    Private Sub pd_PrintPage_3Temp(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)


        Dim _tempBarcode As Barcode_Info
        Dim _myBarcode = New Barcode_Info
        Dim _Row As Short = 0
        Dim _Col As Short = 0
        Dim _OldRow As Short = 0
        Dim _flag As Short

        Dim _tempPoint As Point
        If CheckBoxDN.Checked = True Then
            _TenDN = txttenDN.Text
        Else
            _TenDN = ""
        End If

        While _stack_new.Count <> 0 AndAlso _Col < 3

            _myBarcode = CType(_stack_new.Pop, Barcode_Info)

            _Giasp = _myBarcode.Giasp
            _sp = _myBarcode.Productname

            Call Create_Ean13_TichHop(_myBarcode)
            If Cobtyle.Text = "" Then
                ean13_plus.Scale = 1
            Else
                ean13_plus.Scale = CType(Cobtyle.Items(Cobtyle.SelectedIndex), Decimal)
            End If


            ean13_plus.DrawEan13Barcode(ev.Graphics, New Point(_Col * (CInt(ean13_plus.Width * ean13_plus.Scale) + 4) + _m, CInt(_Row * (CInt(ean13_plus.Height * ean13_plus.Scale) + _l) + _h + 5.5)), _Giasp, _sp, _TenDN, _LeTrai, _LeTren, (_Col Mod 3) * _LeGiuaHaiTemp)
            _Col += 1

        End While
    End Sub
    ''' <summary>
    ''' Two-across layout whose labels also carry the phone and address text.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)


        Dim _tempBarcode As Barcode_Info
        Dim _myBarcode = New Barcode_Info
        Dim _Row As Short = 0
        Dim _Col As Short = 0
        Dim _OldRow As Short = 0
        Dim _flag As Short
        Dim _Loai As String = ""

        Dim _tempPoint As Point
        If CheckBoxDN.Checked = True Then
            _TenDN = txttenDN.Text.Trim
        Else
            _TenDN = ""
        End If


        While _stack_new.Count <> 0 AndAlso _Col < 2

            _myBarcode = CType(_stack_new.Pop, Barcode_Info)

            _Giasp = _myBarcode.Giasp
            _sp = _myBarcode.Productname

            Call Create_Ean13_TichHop(_myBarcode)
            ' Here the scale is taken straight from the selected Cobtyle item, with no fallback to
            ' 1 for an empty box.
            ean13_plus.Scale = CType(Cobtyle.Items(Cobtyle.SelectedIndex), Decimal)


            ' Phone and address are joined with a blank line between them into one text block. The
            ' x pitch uses 8.5 and an extra 6, rounded as a whole by CInt.
            ean13_plus.DrawEan13Barcode_TempT(ev.Graphics, New Point(CInt(_Col * (CInt(ean13_plus.Width * ean13_plus.Scale) + 8.5) + _m + 6), _Row * (CInt(ean13_plus.Height * ean13_plus.Scale) + _l) + _h + 3), _Giasp, _sp, _TenDN, txtDienThoai.Text.Trim & ControlChars.NewLine & ControlChars.NewLine & txtDiaChi.Text.Trim, 1)
            _Col += 1

        End While
    End Sub
    ''' <summary>
    ''' Fills txtBarcode with the code of the GridView1 row whose Masp matches txtMaSp. It takes the
    ''' Barcode column when rdoBarcode is checked and the Mavach column otherwise, and clears
    ''' txtBarcode when nothing matches.
    ''' </summary>
    Public Function GetBarcode() As Integer
        Dim _Rowt As Integer
        If txtMaSp.Text.Trim <> "" And GridView1.RowCount > 0 Then
            _Rowt = GridView1.LocateByValue("Masp", txtMaSp.Text)
            ' LocateByValue returns Integer.MinValue when no row holds that value.
            If _Rowt <> Integer.MinValue Then
                If rdoBarcode.Checked = True Then
                    txtBarcode.Text = CType(GridView1.GetDataRow(_Rowt)("Barcode"), String)
                Else
                    txtBarcode.Text = CType(GridView1.GetDataRow(_Rowt)("Mavach"), String)
                End If
            Else
                txtBarcode.Text = ""
            End If
        Else
            txtBarcode.Text = ""
        End If
        ' The result is always 0. The useful output is the side effect on txtBarcode.
        Return 0
    End Function
    Public Function ClearInfo() As Integer
        txtMaSp.Text = ""
        txtTenSp.Text = ""
        txtDonGia.Text = ""
        txtThanhTien.Text = ""
        txtSlTempIn.Text = "1"
        txtKhoiLuong.Text = ""
        txtBarcode.Text = ""
        txtBarcode13.Text = ""
        CType(GridControl2.DataSource, DataTable).Clear()
        picBarcode.Invalidate()
        Return 0
    End Function
    ''' <summary>
    ''' EAN-13 style check digit: counting from the right, the last digit and every second one
    ''' before it weigh 3, and the others weigh 1. For 000012301500 the weighted digits sum to 7,
    ''' times 3 is 21, the rest sum to 5, the total is 26, and the check digit is 10 - 6 = 4.
    ''' </summary>
    Public Function GetCheckBarcode(ByVal str As String) As Integer
        Dim chuoi() As Char = str.ToCharArray

        Dim _sotk As Integer
        Dim _sott As Integer
        Dim _s As Integer
        _sotk = 0
        ' Weight-1 digits: indices length-2, length-4 and so on, down to 0 for a 12-character
        ' input.
        For _sott = str.Length - 2 To 0 Step -2
            _sotk += StringToDouble(CStr(chuoi(_sott)))
        Next
        _sott = str.Length - 1
        ' Weight-3 digits: indices length-1, length-3 and so on. An empty string runs neither
        ' loop, so the sum is 0 and the result is 0.
        While _sott >= 0
            _s += StringToDouble(CStr(chuoi(_sott)))
            _sott -= 2
        End While

        GetCheckBarcode = CInt((_s * 3) + _sotk)

        ' A total that is already a multiple of 10 gives 10 here, which is mapped back to 0.
        GetCheckBarcode = 10 - (GetCheckBarcode Mod 10)
        If GetCheckBarcode = 10 Then
            GetCheckBarcode = 0
        End If

    End Function
    ''' <summary>
    ''' Marks each bad field with a blinking ErrPro icon. Every check runs, so all bad fields are
    ''' flagged at once rather than only the first.
    ''' </summary>
    Public Function CheckValidate(ByVal chkIn As Boolean) As Integer

        Dim b As Boolean
        Dim _number As Double
        ErrPro.Clear()


        b = True
        If txtMaSp.Text.Trim = "" Then
            b = False
            ErrPro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            ErrPro.SetError(txtMaSp, "Chưa nhập dữ liệu")
            ErrPro.SetIconAlignment(txtMaSp, ErrorIconAlignment.MiddleRight)
        Else
            ' With chkIn True, as for printing, only GridView2 having rows is checked. Otherwise
            ' every field that goes into a new label is checked.
            If chkIn = True Then
                If GridView2.RowCount = 0 Then
                    b = False
                    ErrPro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
                    ErrPro.SetError(GridControl2, "Chưa nhập dữ liệu")
                    ErrPro.SetIconAlignment(GridControl2, ErrorIconAlignment.MiddleRight)
                End If
            Else

                ' Quantity must be numeric and at least 1.
                If Not IsNumeric(Chuanhoa(txtSlTempIn.Text)) Then
                    b = False
                    ErrPro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
                    ErrPro.SetError(txtSlTempIn, "Dữ liệu không hợp lệ")
                    ErrPro.SetIconAlignment(txtSlTempIn, ErrorIconAlignment.MiddleRight)
                Else
                    If StringToDouble(txtSlTempIn.Text) < 1 Then
                        b = False
                        ErrPro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
                        ErrPro.SetError(txtSlTempIn, "Dữ liệu không hợp lệ")
                        ErrPro.SetIconAlignment(txtSlTempIn, ErrorIconAlignment.MiddleRight)
                    End If
                End If
                If Not IsNumeric(Chuanhoa(txtKhoiLuong.Text)) Then
                    b = False
                    ErrPro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
                    ErrPro.SetError(txtKhoiLuong, "Dữ liệu không hợp lệ")
                    ErrPro.SetIconAlignment(txtKhoiLuong, ErrorIconAlignment.MiddleRight)
                Else
                    If StringToDouble(txtKhoiLuong.Text) <= 0 Then
                        b = False
                        ErrPro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
                        ErrPro.SetError(txtKhoiLuong, "Dữ liệu không hợp lệ")
                        ErrPro.SetIconAlignment(txtKhoiLuong, ErrorIconAlignment.MiddleRight)
                    Else
                        _number = StringToDouble(txtKhoiLuong.Text)
                        ' The code holds the weight in thousandths, in five digits, so the weight
                        ' in thousandths must be whole and at most five digits long. Example:
                        ' 12.345 gives 12345 and passes, while 123.45 gives 123450 and 1.2345
                        ' gives 1234.5, and both fail.
                        If Len((_number * 1000).ToString) > 5 Or (_number * 1000).ToString.Contains(".") Then
                            b = False
                            ErrPro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
                            ErrPro.SetError(txtKhoiLuong, "Dữ liệu không hợp lệ. Số lượng chữ số tối đa là 5")
                            ErrPro.SetIconAlignment(txtKhoiLuong, ErrorIconAlignment.MiddleRight)
                        End If
                    End If
                End If


                ' Unit price must be numeric and may be 0, but not negative.
                If Not IsNumeric(Chuanhoa(txtDonGia.Text)) Then
                    b = False
                    ErrPro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
                    ErrPro.SetError(txtDonGia, "Dữ liệu không hợp lệ")
                    ErrPro.SetIconAlignment(txtDonGia, ErrorIconAlignment.MiddleRight)
                Else
                    If StringToDouble(txtDonGia.Text) < 0 Then
                        b = False
                        ErrPro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
                        ErrPro.SetError(txtDonGia, "Dữ liệu không hợp lệ")
                        ErrPro.SetIconAlignment(txtDonGia, ErrorIconAlignment.MiddleRight)
                    End If
                End If


                If txtBarcode.Text.Trim = "" Then
                    b = False
                    ErrPro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
                    ErrPro.SetError(txtBarcode, "Dữ liệu không hợp lệ")
                    ErrPro.SetIconAlignment(txtBarcode, ErrorIconAlignment.MiddleRight)
                Else
                    ' The product part of the built code has room for five digits only. A longer
                    ' code is rejected here, and a warning box explains why.
                    If Len(txtBarcode.Text.Trim) > 5 Then
                        b = False
                        ErrPro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
                        ErrPro.SetError(txtBarcode, "Dữ liệu không hợp lệ")
                        ErrPro.SetIconAlignment(txtBarcode, ErrorIconAlignment.MiddleRight)
                        MessageBox.Show("Barcode trước khi chuyển đổi quá dài, một phần barcode có thể bị lược bỏ." & ControlChars.NewLine & "Chiều dài tối đa của barcode sử dụng kết hợp với cân điện tử là 5 ký tự", _
                           "Cảnh báo", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                End If
            End If
        End If

        ' b is Boolean but the function returns Integer, so True arrives as -1 and False as 0.
        ' Callers test for a nonzero result.
        Return b

    End Function
    ''' <summary>
    ''' Draws a preview of at most two labels from _myStack straight onto picBarcode. The Graphics
    ''' object is disposed at the exit label.
    ''' </summary>
    Private Sub Create_Barcode2()
        Dim _tempBarcode As Barcode_Info
        Dim _myBarcode = New Barcode_Info
        Dim _Row As Short = 0
        Dim _Col As Short = 0
        Dim _OldRow As Short = 0
        Dim i As Integer

        Dim _tempPoint As Point
        Dim p2 As Short

        If CheckBoxDN.Checked = True Then
            _TenDN = txttenDN.Text
        Else
            _TenDN = ""
        End If
        Dim g2 As Graphics = picBarcode.CreateGraphics()


        ' Paints over the whole box first, so an earlier preview does not show through.
        g2.FillRectangle(SystemBrushes.Control, New Rectangle(0, 0, picBarcode.Width, picBarcode.Height))

        i = 0
        While _myStack.Count <> 0
            _myBarcode = CType(_myStack.Pop, Barcode_Info)
            Call Create_Ean13(_myBarcode)

            If Cobtyle.Text = "" Then
                ean13.Scale = 1
            Else
                ean13.Scale = CType(Cobtyle.Items(Cobtyle.SelectedIndex), Decimal)
            End If
            _Giasp = _myBarcode.Giasp
            _sp = _myBarcode.Productname
            For p2 = 0 To _myBarcode.Productnumber - 1
                i += 1

                ' The column fits while (_Col+1) times (scaled width + 5) stays within the box
                ' width divided by 3.8. For example, width 380 gives 100, and a scaled width of 45
                ' gives a pitch of 50, so two columns fit.
                If CInt(picBarcode.Width / 3.8) >= ((_Col + 1) * (CInt(ean13.Width * ean13.Scale) + 5)) Then


                    ' The argument 0 here, where the print handlers pass 1, is the one call
                    ' difference for preview drawing. Lower rows are pushed down a little more by
                    ' _Row + Floor(_Row/4) + 2.
                    ean13.DrawEan13Barcode(g2, New Point(_Col * (CInt(ean13.Width * ean13.Scale) + 8) + 3 + _m, CInt(_Row * (CInt(ean13.Height * ean13.Scale) + _l) + _h + _Row + Math.Floor(_Row / 4) + 2)), _Giasp, _sp, _TenDN, 0, _LeTrai, _LeTren, (p2 Mod 5) * _LeGiuaHaiTemp)
                    _Col += 1
                Else

                    _Row += 1
                    _Col = 0
                    ean13.DrawEan13Barcode(g2,
                                           New Point(_Col *
                                                     (CInt(ean13.Width *
                                                     ean13.Scale) + 8) + 3 + _m, CInt(_Row * (CInt(ean13.Height * ean13.Scale) + _l) + _h + _Row + Math.Floor(_Row / 4) + 2)), _
                                                    _Giasp, _sp, _TenDN, 0, _LeTrai, _LeTren, (p2 Mod 5) * _LeGiuaHaiTemp)
                    _Col += 1
                    _OldRow = _Row
                End If
                ' i counts labels across all entries. After the second label the sub exits,
                ' leaving any unpopped entries on _myStack.
                If i = 2 Then
                    GoTo Thoat
                End If
            Next
        End While

Thoat:
        g2.Dispose()
    End Sub
    ''' <summary>
    ''' Chooses the spacing fields from the label type. Index 0 or 1 gives (_l, _h, _m) = (7, 4, 4),
    ''' index 3 gives (3, 3, 3), and index 2 or any other index, including -1, gives (1, 3, 3).
    ''' </summary>
    Public Function SetKichThuoc() As Integer
        If cmbLoaiMaVach.SelectedIndex = 0 Then
            _l = 7
            _h = 4
            _m = 4

        ElseIf cmbLoaiMaVach.SelectedIndex = 1 Then
            _l = 7
            _h = 4
            _m = 4

        ElseIf cmbLoaiMaVach.SelectedIndex = 2 Then
            _l = 1
            _h = 3
            _m = 3
        ElseIf cmbLoaiMaVach.SelectedIndex = 3 Then
            _l = 3
            _h = 3
            _m = 3
        Else

            _l = 1
            _h = 3
            _m = 3
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Reloads the product list, then clears the entry fields and the GridView2 table.
    ''' </summary>
    Private Sub btnxem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnxem.Click
        Call loaddata()
        ClearInfo()
    End Sub
    ''' <summary>
    ''' Delete empties the group filter box.
    ''' </summary>
    Private Sub cmbnhomsp2_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbnhomsp2.KeyUp
        If e.KeyCode = Keys.Delete Then cmbnhomsp2.EditValue = ""
    End Sub
    ''' <summary>
    ''' Ctrl+Shift+V runs the view button and Ctrl+P the print button, each only while that button
    ''' is enabled. V is tested first, so Ctrl+Shift+P still prints.
    ''' </summary>
    Private Sub frmBarcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control And e.Shift And (e.KeyCode = Keys.V) Then
            If btnxem.Enabled Then btnxem_Click(sender, e)

        ElseIf e.Control And e.KeyCode = Keys.P Then
            If btnIn.Enabled = True Then btnIn_Click(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Copies the focused product into the entry fields and moves focus to the weight box, ready
    ''' for the Enter key.
    ''' </summary>
    Private Sub GridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.DoubleClick
        ' With chkThemNhieuMaSp checked, nothing is cleared, so rows for several products can
        ' build up in GridView2.
        If chkThemNhieuMaSp.Checked = False Then ClearInfo()
        If GridView1.FocusedRowHandle >= 0 Then
            txtMaSp.Text = CType(GridView1.GetDataRow(GridView1.FocusedRowHandle)("Masp"), String)
            txtTenSp.Text = CType(GridView1.GetDataRow(GridView1.FocusedRowHandle)("TenSp"), String)
            ' The "###,###" format prints a price of 0 as an empty string.
            txtDonGia.Text = Format(GridView1.GetDataRow(GridView1.FocusedRowHandle)("Dongia"), "###,###")


            ' GetBarcode fills txtBarcode itself, and txtBarcode13 receives its return value, "0".
            txtBarcode13.Text = CType(GetBarcode, String)

        End If
        txtKhoiLuong.SelectAll()
        txtKhoiLuong.Focus()

    End Sub
    ''' <summary>
    ''' Both radio handlers re-read the code from the other column of the same row.
    ''' </summary>
    Private Sub rdoMaVach_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GetBarcode()
    End Sub
    Private Sub rdoBarcode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GetBarcode()
    End Sub
    ''' <summary>
    ''' A label count below 1 typed into GridView2 is raised back to 1 before the row is committed.
    ''' </summary>
    Private Sub GridView2_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView2.CellValueChanged
        Dim row As DataRow
        row = GridView2.GetDataRow(e.RowHandle)
        If e.Column.FieldName = "SlTemp" Then
            If row("SlTemp") < 1 Then
                row("SlTemp") = 1
            End If
        End If
        GridView2.UpdateCurrentRow()
    End Sub
    ''' <summary>
    ''' Enter validates the entry and, when it passes, builds the 13-digit code: "00", then the
    ''' product code padded to 5 digits, then the weight in thousandths padded to 5 digits, then the
    ''' check digit.
    ''' </summary>
    Private Sub txtKhoiLuong_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKhoiLuong.KeyUp
        Dim row As DataRow
        Dim _str2temp As String
        Dim str13 As String
        If e.KeyCode = Keys.Enter Then
            If CheckValidate(False) <> 0 Then
                ' Pads with zeros and keeps the last five characters, so "123" becomes "00123".
                _str2temp = "00000" & txtBarcode.Text.Trim
                _str2temp = _str2temp.Substring(Len(_str2temp) - 5, 5)
                ' Weight 1.5 gives 1500, which is padded to "01500". Validation has already made
                ' sure there is no decimal part.
                str13 = "00000" & (StringToDouble(txtKhoiLuong.Text) * 1000).ToString.Replace(".", "")
                str13 = str13.Substring(Len(str13) - 5, 5)
                ' With "00123" and "01500" the first twelve digits are 000012301500, and
                ' GetCheckBarcode adds 4, giving 0000123015004.
                txtBarcode13.Text = "00" & _str2temp & str13 & GetCheckBarcode("00" & _str2temp & str13).ToString
                txtThanhTien.Text = Format(StringToDouble(txtKhoiLuong.Text) * StringToDouble(txtDonGia.Text), "###,###")
                ' UpdateCurrentRow commits the added row. The focused row's DataRow is then filled
                ' field by field, with ThanhTien as weight times unit price.
                GridView2.AddNewRow()
                GridView2.UpdateCurrentRow()
                row = GridView2.GetDataRow(GridView2.FocusedRowHandle)
                row("SlTemp") = StringToDouble(txtSlTempIn.Text)
                row("KhoiLuong") = StringToDouble(txtKhoiLuong.Text)
                row("ThanhTien") = StringToDouble(txtKhoiLuong.Text) * StringToDouble(txtDonGia.Text)
                row("Barcode") = txtBarcode13.Text.Trim
                row("TenSp") = txtTenSp.Text.Trim
                row("DonGia") = StringToDouble(txtDonGia.Text)
            End If
            ' Selects the weight text so the next weight can be typed straight over it.
            txtKhoiLuong.SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' Delete removes the focused GridView2 row. Negative handles, which are not data rows, are
    ''' skipped.
    ''' </summary>
    Private Sub GridView2_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView2.KeyUp
        If e.KeyCode = Keys.Delete Then
            If GridView2.FocusedRowHandle < 0 Then Return
            GridView2.DeleteRow(GridView2.FocusedRowHandle)
        End If
    End Sub
End Class
