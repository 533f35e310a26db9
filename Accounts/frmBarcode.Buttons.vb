' Builds barcode labels, prints them, clears and closes the form, and saves settings, all steered
' by the index chosen in cmbLoaiMaVach. btnXemTruoc sets the layout values and regenerates
' barcodes into the shared _myStack2, and btnIn reruns it before printing. For most multi-label
' layouts, printing expands _myStack2 into _stack_new, with each Barcode_Info repeated
' Productnumber times, then prints one PrintDocument per page. The page count comes from how many
' labels fit on a page. Changing the label type resets size selections and field visibility, and
' closing the form writes address, phone and label type back to SettingApplication.xml.
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports Accounts.Common
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Collections
Imports BarcodeLib.Barcode


Partial Public Class frmBarcode
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets _l, _h and _m from the label-type index (0, 1 and 3 share one set, 2 and every other
    ''' index each have their own). Index 2 assigns only _m and _h, so _l keeps whatever value it
    ''' held before. The function body never assigns a return value, so callers get the Integer
    ''' default 0.
    ''' </summary>
    Public Function Set_L_H_M() As Integer
        If cmbLoaiMaVach.SelectedIndex = 0 Or cmbLoaiMaVach.SelectedIndex = 1 Or cmbLoaiMaVach.SelectedIndex = 3 Then
            _l = 3 : _h = 4 : _m = 1
        ElseIf cmbLoaiMaVach.SelectedIndex = 2 Then
            _m = 6 : _h = 1
        Else
            _m = 1 : _l = 3 : _h = 3
        End If
    End Function

    Private Sub btnXemTruoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXemTruoc.Click

        ' Layout values and SetLeTempIn run before any generator, so the generators below see the
        ' values for the currently selected type.
        Set_L_H_M()
        SetLeTempIn()
        ' Index 0 and 1 use Create_Barcode2, index 2 to 4 use Create_Barcode_TichHop, and 6 uses
        ' Create_Barcode_2temkl. Every other index, including 5 and -1 (no selection), falls to
        ' the validated branch.
        If cmbLoaiMaVach.SelectedIndex = 0 Then
            Laythongtin()
            Call Create_Barcode2()
        ElseIf cmbLoaiMaVach.SelectedIndex = 1 Then
            Laythongtin()
            Call Create_Barcode2()
        ElseIf cmbLoaiMaVach.SelectedIndex = 2 Then
            Laythongtin()
            Create_Barcode_TichHop()
        ElseIf cmbLoaiMaVach.SelectedIndex = 3 Then
            Laythongtin()
            Create_Barcode_TichHop()
        ElseIf cmbLoaiMaVach.SelectedIndex = 4 Then
            Laythongtin()
            Create_Barcode_TichHop()
        ElseIf cmbLoaiMaVach.SelectedIndex = 6 Then
            Laythongtin()
            Call Create_Barcode_2temkl()
        Else
            ' Only the fallback type is gated by CheckValidate. If validation fails, neither
            ' Laythongtin nor a generator runs.
            If CheckValidate(True) Then
                Laythongtin()
                Create_Barcode_TichHop()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Sends labels to the printer for the selected type. Every branch requires a non-empty
    ''' _myStack2 before it prints anything.
    ''' </summary>
    Private Sub btnIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIn.Click
        ' Regenerates the barcodes first, so what is printed reflects the current inputs rather
        ' than an earlier build.
        btnXemTruoc_Click(Nothing, Nothing)
        If cmbLoaiMaVach.SelectedIndex = 0 Then
            ' For index 0 and 1, an empty _myStack2 prints nothing and shows no message, unlike
            ' the other branches.
            If _myStack2.Count() > 0 Then
                Dim printDialog As New PrintDialog
                Dim _prn_name As String = ""
                ' When the default-printer box is ticked, no dialog is shown. The name read from
                ' the new dialog's PrinterSettings is then the system default printer. Cancelling
                ' the dialog leaves the whole handler before anything prints.
                If chkMayInMacDinh.Checked = False Then
                    If printDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        _prn_name = printDialog.PrinterSettings.PrinterName
                    Else
                        Exit Sub
                    End If
                Else
                    _prn_name = printDialog.PrinterSettings.PrinterName
                End If

                ' The loop body removes nothing from _myStack2, so the loop ends only as items are
                ' taken off it during pd_PrintPage_108. Each pass prints a separate job.
                Do While _myStack2.Count() <> 0
                    Dim pd As New PrintDocument
                    printDialog.Document = pd
                    pd.PrinterSettings.PrinterName = _prn_name
                    ' A fresh PrintDocument is created on every pass, so the handler is attached
                    ' once per document and never stacks up.
                    AddHandler pd.PrintPage, AddressOf pd_PrintPage_108
                    pd.Print()
                Loop
            End If
        ElseIf cmbLoaiMaVach.SelectedIndex = 1 Then
            If _myStack2.Count() > 0 Then
                Dim printDialog As New PrintDialog
                Dim _prn_name As String = ""
                If chkMayInMacDinh.Checked = False Then
                    If printDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        _prn_name = printDialog.PrinterSettings.PrinterName
                    Else
                        Exit Sub
                    End If
                Else
                    _prn_name = printDialog.PrinterSettings.PrinterName
                End If

                Do While _myStack2.Count() <> 0
                    Dim pd As New PrintDocument
                    printDialog.Document = pd
                    pd.PrinterSettings.PrinterName = _prn_name
                    AddHandler pd.PrintPage, AddressOf pd_PrintPage_145
                    pd.Print()
                Loop
            End If
        ElseIf cmbLoaiMaVach.SelectedIndex = 2 Then
            If _myStack2.Count() > 0 Then
                Dim printDialog As New PrintDialog
                Dim _prn_name As String = ""
                If chkMayInMacDinh.Checked = False Then
                    If printDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        _prn_name = printDialog.PrinterSettings.PrinterName
                    Else
                        Exit Sub
                    End If
                Else
                    _prn_name = printDialog.PrinterSettings.PrinterName
                End If

                Dim _CountPad As Short
                Dim i, k As Short
                ' _stack_new is rebuilt from scratch on each print, which discards anything left
                ' from a previous run.
                _stack_new = New Stack
                Dim col As Barcode_Info
                Do While _myStack2.Count() <> 0
                    ' Popping reverses the order of _myStack2. Each item is then pushed
                    ' Productnumber times, so an item with Productnumber 0 is printed not at all.
                    ' For example, items with quantities 2 and 1 give three entries.
                    col = _myStack2.Pop()
                    'Kiểm tra có bao nhiêu số lượng in thì đẩy vào hàng đó bấy nhiêu call back trả lại đầy đủ các giá trị 
                    For i = 0 To col.Productnumber - 1
                        _stack_new.Push(col)
                    Next
                Loop

                k = 1
                'hàm thêm hàng rỗng
                _CountPad = (_stack_new.Count \ 2) + IIf(_stack_new.Count Mod 2 = 0, 0, 1)

                ' _CountPad is the number of pages at two labels per page, rounded up. Five labels
                ' give 5 \ 2 = 2 plus 1 for the remainder, so three print jobs.
                For k = 1 To _CountPad

                    Dim pd As New PrintDocument
                    printDialog.Document = pd
                    pd.PrinterSettings.PrinterName = _prn_name
                    AddHandler pd.PrintPage, AddressOf pd_PrintPage_2Temp
                    pd.Print()

                Next
            Else
                MsgBox("Bạn phải tạo mã vạch trước!")
            End If
        ElseIf cmbLoaiMaVach.SelectedIndex = 3 Then
            If _myStack2.Count() > 0 Then
                Dim printDialog As New PrintDialog
                Dim _prn_name As String = ""
                If chkMayInMacDinh.Checked = False Then
                    If printDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        _prn_name = printDialog.PrinterSettings.PrinterName
                    Else
                        Exit Sub
                    End If
                Else
                    _prn_name = printDialog.PrinterSettings.PrinterName
                End If
                Dim _CountPad As Short
                Dim i, k As Short
                _stack_new = New Stack
                Dim col As Barcode_Info
                Do While _myStack2.Count() <> 0
                    col = _myStack2.Pop()
                    For i = 0 To col.Productnumber - 1
                        _stack_new.Push(col)
                    Next
                Loop

                k = 1
                'hàm thêm hàng rỗng
                _CountPad = (_stack_new.Count \ 3) + IIf(_stack_new.Count Mod 3 = 0, 0, 1)

                ' Three labels per page, rounded up. Seven labels give 7 \ 3 = 2 plus 1, so three
                ' jobs, and six labels give exactly two.
                For k = 1 To _CountPad

                    Dim pd As New PrintDocument
                    printDialog.Document = pd
                    pd.PrinterSettings.PrinterName = _prn_name
                    AddHandler pd.PrintPage, AddressOf pd_PrintPage_3Temp
                    pd.Print()

                Next

            Else
                MsgBox("Bạn phải tạo mã vạch trước!")
            End If
        ElseIf cmbLoaiMaVach.SelectedIndex = 4 Then
            ' Index 4 asks for no printer and offers no default-printer option. Each PrintDocument
            ' goes to whatever printer a new PrinterSettings holds by default.
            If _myStack2.Count() <> 0 Then
                Dim _CountPad As Short
                Dim i, k As Short
                _stack_new = New Stack
                Dim col As Barcode_Info
                Do While _myStack2.Count() <> 0
                    col = _myStack2.Pop()
                    For i = 0 To col.Productnumber - 1
                        _stack_new.Push(col)
                    Next

                Loop

                k = 1
                'hàm thêm hàng rỗng
                _CountPad = (_stack_new.Count \ 2) + (_stack_new.Count Mod 2)

                ' count \ 2 + count Mod 2 equals the rounded-up half for non-negative counts. For
                ' example, 5 gives 2 + 1 = 3 pages.
                For k = 1 To _CountPad
                    Dim pd As New PrintDocument
                    ' Unlike the other branches, no printer name is set here, so every page job
                    ' uses the document's initial printer.
                    AddHandler pd.PrintPage, AddressOf pd_PrintPage
                    pd.Print()
                Next

            Else
                MsgBox("Bạn phải tạo mã vạch trước!")
            End If
        ElseIf cmbLoaiMaVach.SelectedIndex = 6 Then
            If _myStack2.Count() > 0 Then
                Dim printDialog As New PrintDialog
                Dim _prn_name As String = ""
                If chkMayInMacDinh.Checked = False Then
                    If printDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        _prn_name = printDialog.PrinterSettings.PrinterName
                    Else
                        Exit Sub
                    End If
                Else
                    _prn_name = printDialog.PrinterSettings.PrinterName
                End If
                ' Index 6 pairs labels like index 2, with the same rounding up to whole pages, but
                ' pages are drawn by pd_PrintPage_2Tempkl.
                Dim _CountPad As Short
                Dim i, k As Short
                _stack_new = New Stack
                Dim col As Barcode_Info
                Do While _myStack2.Count() <> 0
                    col = _myStack2.Pop()
                    'Kiểm tra có bao nhiêu số lượng in thì đẩy vào hàng đó bấy nhiêu call back trả lại đầy đủ các giá trị 
                    For i = 0 To col.Productnumber - 1
                        _stack_new.Push(col)
                    Next
                Loop

                k = 1
                'hàm thêm hàng rỗng
                _CountPad = (_stack_new.Count \ 2) + IIf(_stack_new.Count Mod 2 = 0, 0, 1)

                For k = 1 To _CountPad

                    Dim pd As New PrintDocument
                    printDialog.Document = pd
                    pd.PrinterSettings.PrinterName = _prn_name
                    AddHandler pd.PrintPage, AddressOf pd_PrintPage_2Tempkl
                    pd.Print()

                Next
            Else
                MsgBox("Bạn phải tạo mã vạch trước!")
            End If
        Else
            ' For the fallback type, validation runs again here even though the rebuild above
            ' already checked it. A failed check skips printing and the optional clear.
            If CheckValidate(True) Then
                If Not _myStack2.Count() = 0 Then

                    Dim _CountPad As Short
                    Dim i, k As Short
                    _stack_new = New Stack
                    Dim col As Barcode_Info

                    ' The printer is chosen before the stack is expanded. Cancelling therefore
                    ' leaves _myStack2 untouched and also skips ClearInfo.
                    Dim printDialog As New PrintDialog
                    Dim _prn_name As String = ""
                    If chkMayInMacDinh.Checked = False Then
                        If printDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                            _prn_name = printDialog.PrinterSettings.PrinterName
                        Else
                            Exit Sub
                        End If
                    Else
                        _prn_name = printDialog.PrinterSettings.PrinterName
                    End If

                    Do While _myStack2.Count() <> 0
                        col = _myStack2.Pop()
                        For i = 0 To col.Productnumber - 1
                            _stack_new.Push(col)
                        Next
                    Loop

                    k = 1
                    'hàm thêm hàng rỗng
                    _CountPad = (_stack_new.Count \ 2) + (_stack_new.Count Mod 2)

                    ' Each page job uses pd_PrintPage_TichHop, with the page count from the same
                    ' rounded-up halving as index 4.
                    For k = 1 To _CountPad
                        Dim pd As New PrintDocument
                        printDialog.Document = pd
                        pd.PrinterSettings.PrinterName = _prn_name
                        AddHandler pd.PrintPage, AddressOf pd_PrintPage_TichHop
                        pd.Print()

                    Next
                Else
                    MsgBox("Bạn phải tạo mã vạch trước!")
                End If

                ' Clearing happens after printing, and also after the empty-stack message, as long
                ' as validation passed and the dialog was not cancelled.
                If chkClearSauKhiIn.Checked = True Then ClearInfo()
            End If
        End If
    End Sub

    ''' <summary>
    ''' If a CloseForm delegate has been supplied, closing is handed to it instead of closing this
    ''' form directly.
    ''' </summary>
    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        If CloseForm Is Nothing Then
            Me.Close()
        Else
            CloseForm.Invoke()
        End If
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ClearInfo()
    End Sub

    ''' <summary>
    ''' Quantity key presses reuse the weight box's KeyUp logic, so both boxes react the same way.
    ''' </summary>
    Private Sub txtSlTempIn_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSlTempIn.KeyUp
        txtKhoiLuong_KeyUp(sender, e)
    End Sub

    ''' <summary>
    ''' Applies per-type defaults: the option tab, fixed item positions in the style, height and
    ''' width combos, grid column visibility and field placement. Cobtyle needs at least 5 items,
    ''' Cmbcao at least 7 and Cmbrong at least 8, or the Items lookups throw.
    ''' </summary>
    Private Sub cmbLoaiMaVach_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLoaiMaVach.SelectedIndexChanged
        If cmbLoaiMaVach.SelectedIndex = 0 Then
            tabTuyChon.SelectedTabPageIndex = 0
            ' Every type selects item 4 of Cobtyle. Only the height and width positions differ
            ' between types.
            Cobtyle.SelectedItem = Cobtyle.Items(4)
            Cmbcao.SelectedItem = Cmbcao.Items(5)
            Cmbrong.SelectedItem = Cmbrong.Items(7)
            GridView1.Columns("Chon").Visible = True
            GridView1.Columns("SoLuong").Visible = True
            lblDiaChi.Visible = False : lblDienThoai.Visible = False : txtDiaChi.Visible = False : txtDienThoai.Visible = False
            chkVietHoa.Location = New System.Drawing.Point(txttenDN.Location.X, 82)
        ElseIf cmbLoaiMaVach.SelectedIndex = 1 Then
            tabTuyChon.SelectedTabPageIndex = 0
            Cobtyle.SelectedItem = Cobtyle.Items(4)
            Cmbcao.SelectedItem = Cmbcao.Items(5)
            Cmbrong.SelectedItem = Cmbrong.Items(7)
            GridView1.Columns("Chon").Visible = True
            GridView1.Columns("SoLuong").Visible = True
            lblDiaChi.Visible = False : lblDienThoai.Visible = False : txtDiaChi.Visible = False : txtDienThoai.Visible = False
        ElseIf cmbLoaiMaVach.SelectedIndex = 2 Then
            tabTuyChon.SelectedTabPageIndex = 0
            Cobtyle.SelectedItem = Cobtyle.Items(4)
            Cmbcao.SelectedItem = Cmbcao.Items(6)
            Cmbrong.SelectedItem = Cmbrong.Items(7)
            GridView1.Columns("Chon").Visible = True
            GridView1.Columns("SoLuong").Visible = True
            lblDiaChi.Visible = False : lblDienThoai.Visible = False : txtDiaChi.Visible = False : txtDienThoai.Visible = False
            chkVietHoa.Location = New System.Drawing.Point(txttenDN.Location.X, 82)
        ElseIf cmbLoaiMaVach.SelectedIndex = 3 Then
            tabTuyChon.SelectedTabPageIndex = 0
            Cobtyle.SelectedItem = Cobtyle.Items(4)
            Cmbcao.SelectedItem = Cmbcao.Items(6)
            Cmbrong.SelectedItem = Cmbrong.Items(7)
            GridView1.Columns("Chon").Visible = True
            GridView1.Columns("SoLuong").Visible = True
            lblDiaChi.Visible = False : lblDienThoai.Visible = False : txtDiaChi.Visible = False : txtDienThoai.Visible = False
            chkVietHoa.Location = New System.Drawing.Point(txttenDN.Location.X, 82)
        ElseIf cmbLoaiMaVach.SelectedIndex = 4 Then
            ' Index 4 is the only type that shows the address and phone fields, alongside a
            ' smaller height (item 2) and width (item 6).
            tabTuyChon.SelectedTabPageIndex = 0
            Cobtyle.SelectedItem = Cobtyle.Items(4)
            Cmbcao.SelectedItem = Cmbcao.Items(2)
            Cmbrong.SelectedItem = Cmbrong.Items(6)
            GridView1.Columns("Chon").Visible = True
            GridView1.Columns("SoLuong").Visible = True
            lblDiaChi.Visible = True : lblDienThoai.Visible = True : txtDiaChi.Visible = True : txtDienThoai.Visible = True
            chkVietHoa.Location = New System.Drawing.Point(txttenDN.Location.X, 82)
        ElseIf cmbLoaiMaVach.SelectedIndex = 6 Then
            tabTuyChon.SelectedTabPageIndex = 0
            Cobtyle.SelectedItem = Cobtyle.Items(4)
            Cmbcao.SelectedItem = Cmbcao.Items(6)
            Cmbrong.SelectedItem = Cmbrong.Items(7)
            GridView1.Columns("Chon").Visible = True
            GridView1.Columns("SoLuong").Visible = True
            lblDiaChi.Visible = False : lblDienThoai.Visible = False : txtDiaChi.Visible = False : txtDienThoai.Visible = False
            chkVietHoa.Location = New System.Drawing.Point(txttenDN.Location.X, 82)
        Else
            ' The fallback type moves to the second tab, hides the Chon and SoLuong grid columns
            ' and shifts chkVietHoa 76 pixels right. The address and phone fields keep their
            ' previous visibility.
            tabTuyChon.SelectedTabPageIndex = 1
            Cobtyle.SelectedItem = Cobtyle.Items(4)
            Cmbcao.SelectedItem = Cmbcao.Items(3)
            Cmbrong.SelectedItem = Cmbrong.Items(6)
            GridView1.Columns("Chon").Visible = False
            GridView1.Columns("SoLuong").Visible = False
            chkVietHoa.Location = New System.Drawing.Point(txttenDN.Location.X + 76, 82)
        End If
    End Sub

    ''' <summary>
    ''' Shows the supported paper sizes in inches as a plain message box.
    ''' </summary>
    Private Sub lnkHuongDan_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkHuongDan.LinkClicked
        Dim _noi_dung As String = "Khổ in temp chuyên dụng: 4.13 x 0.83 (đơn vị: inch)" + vbCrLf
        _noi_dung += "Khổ in temp chữ T: 3.3 x 2.52 (đơn vị: inch)" + vbCrLf
        _noi_dung += "Khổ in 2 temp: 3.2 x 0.87 (đơn vị: inch)" + vbCrLf
        _noi_dung += vbCrLf
        MessageBox.Show(_noi_dung)
    End Sub

    ''' <summary>
    ''' Saves the current address, phone and label-type index to the settings file every time the
    ''' form closes.
    ''' </summary>
    Private Sub frmBarcode_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim doc As New Xml.XmlDocument
        Dim baseNode As Xml.XmlNodeList
        Dim dulieuNode As Xml.XmlNode
        Dim taomavachNode As Xml.XmlNode
        Dim itemNode As Xml.XmlNode
        Dim sPath As String

        ' The Debug folder path is stripped first, then any "\bin". A startup path ending in
        ' App\bin\x86\Debug therefore resolves to App. Replace acts anywhere in the path, not only
        ' at its end. The literal "\\" leaves a doubled separator, which Windows path handling
        ' tolerates.
        sPath = Application.StartupPath.Replace("\bin\x86\Debug", "").Replace("\bin", "") + "\\SettingApplication.xml"
        ' A missing settings file means nothing is saved. Nodes are only updated, never created.
        If System.IO.File.Exists(sPath) Then
            doc.Load(sPath)

            baseNode = doc.DocumentElement.ChildNodes

            For Each dulieuNode In baseNode
                ' Only items under a root child named clsOption.DuLieu, inside its
                ' clsOption.TaoMaVach child, are touched. Other matching names elsewhere in the
                ' file are ignored.
                If dulieuNode.Name = clsOption.DuLieu Then
                    For Each taomavachNode In dulieuNode.ChildNodes
                        If taomavachNode.Name = clsOption.TaoMaVach Then
                            For Each itemNode In taomavachNode.ChildNodes
                                If itemNode.Name = clsOption.DiaChi Then
                                    itemNode.InnerText = txtDiaChi.Text.Trim

                                ElseIf itemNode.Name = clsOption.DienThoai Then
                                    itemNode.InnerText = txtDienThoai.Text.Trim

                                ElseIf itemNode.Name = clsOption.LoaiTemp Then
                                    ' The integer index is converted implicitly to its text form.
                                    ' No selection stores "-1".
                                    itemNode.InnerText = cmbLoaiMaVach.SelectedIndex
                                End If
                            Next
                        End If
                    Next
                End If
            Next

            ' The whole document is written back, so unrelated settings in the file are preserved
            ' as they were loaded.
            doc.Save(sPath)
        End If
    End Sub
End Class
