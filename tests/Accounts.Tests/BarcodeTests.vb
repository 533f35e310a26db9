Imports System.Drawing
Imports System.Reflection
Imports Accounts
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' Tests in one xUnit collection never run in parallel. These tests write shared rows and open the
''' main window, so they cannot interleave with other tests in the collection.
''' </summary>
<Collection("CSDL")>
Public Class BarcodeTests
    ''' <summary>
    ''' Finds an instance method by name, public or not, and invokes it with the arguments exactly
    ''' as passed. GetMethod gives Nothing for an unknown name, which ends in a
    ''' NullReferenceException here, and an overloaded name throws AmbiguousMatchException.
    ''' </summary>
    Private Shared Sub Goi(ByVal f As Object, ByVal ten As String, ParamArray ByVal thamSo() As Object)
        f.GetType().GetMethod(ten, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(f, thamSo)
    End Sub

    ''' <summary>The barcode screen, opened from the main window's menu.</summary>
    Private Shared Function MoManHinh(ByVal main As frmMain) As frmBarcode
        ' The cast throws InvalidCastException if the menu item opens a screen of any other type.
        Return CType(MoMenu(main, "Mã vạch", "In mã vạch"), frmBarcode)
    End Function

    ''' <summary>Products of group N16 (code, name, EAN-13 code, short barcode, retail price).</summary>
    Private Shared Sub SanPham()
        ' Every insert is guarded by IF NOT EXISTS, so a rerun adds nothing. Rows left by an
        ' earlier run keep their earlier values rather than these.
        Chay("IF NOT EXISTS (SELECT * FROM Nhom_Sp WHERE MaNhom = 'N16') INSERT INTO Nhom_Sp (MaNhom, TenNhom) VALUES ('N16', N'Nhóm 16')")
        ' Each entry holds code, name, EAN-13, short barcode and retail price. SP16C's short code
        ' 163 is the one the weighed-label test expects padded to five digits.
        For Each sp As Object() In {New Object() {"SP16A", "Sữa 16", "8936041000018", "16001", 18000}, New Object() {"SP16B", "Bánh 16", "8936041000025", "16002", 25000},
                                    New Object() {"SP16C", "Thịt 16", "8936041000032", "163", 250000}, New Object() {"SP16D", "Kẹo 16", "8936041000049", "16004", 5000}}
            Chay("IF NOT EXISTS (SELECT * FROM San_Pham WHERE MaSP = @p0) INSERT INTO San_Pham (MaSP, Manhom, TenSp, DonVT, Mavach, Barcode) VALUES (@p0, 'N16', @p1, N'Cái', @p2, @p3)", sp(0), sp(1), sp(2), sp(3))
            ' The retail price is stored in stock of warehouse K16. The labels are expected to
            ' show this price, not a voucher's unit price.
            Chay("IF NOT EXISTS (SELECT * FROM Ton_Kho WHERE MaSP = @p0) INSERT INTO Ton_Kho (Makho, Masp, Giabankhachle) VALUES ('K16', @p0, @p1)", sp(0), sp(4))
        Next
    End Sub

    <Fact>
    Public Sub Ean13CheckDigitWeighsEverySecondDigitByThree()
        ' For 400638133393, the digits at odd places give 4+0+3+1+3+9 = 20 and those at even
        ' places give 3 x (0+6+8+3+3+3) = 69. The total 89 needs 1 to reach the next ten.
        Dim code As New Ean13_plus("400", "6381", "33393")
        Assert.Equal("1", code.ChecksumDigit)
    End Sub

    <Fact>
    Public Sub Ean13DrawsTheModulesOfItsCodeWithTheComputedCheckDigit()
        ' The check digit given here is 0, while the assertion below expects 8. So drawing must
        ' replace it with the digit computed from 893604100001: 12 + 3 x 20 = 72, and 8 more makes
        ' 80.
        Dim code As New Ean13 With {.CountryCode = "893", .ManufacturerCode = "6041", .ProductCode = "00001", .ChecksumDigit = "0"}
        Using bmp As New Bitmap(400, 300)
            bmp.SetResolution(254, 254)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.White)
                ' The code is drawn from x 0, y 5, so the sampled row at y 80 must fall inside the
                ' bar height for the module reading to work.
                code.DrawEan13Barcode(g, New Point(0, 5), "", "", "", 1)
            End Using
            ' One row across the bars: first to last dark pixel spans the 95 modules of guard to guard.
            Dim den = Function(x As Integer) bmp.GetPixel(x, 80).GetBrightness() < 0.5
            ' First and Last throw InvalidOperationException when nothing dark lies on that row,
            ' so an empty drawing fails here rather than at the comparison.
            Dim x0 As Integer = Enumerable.Range(0, 400).First(den)
            Dim x1 As Integer = Enumerable.Range(0, 400).Last(den)
            ' This is the width of one module in pixels; for example, a 190-pixel span gives 2.
            ' Each module is then read at its centre, (i + 0.5) x w, so blur at a bar's edge
            ' cannot flip the bit.
            Dim w As Double = (x1 - x0 + 1) / 95
            Dim bars As String = String.Concat(Enumerable.Range(0, 95).Select(Function(i) If(den(CInt(x0 + (i + 0.5) * w)), "1", "0")))
            Assert.Equal("8", code.ChecksumDigit)
            ' 8936041000018: first digit 8 sets the parity L G L G G L of 9 3 6 0 4 1, then R codes of 0 0 0 0 1 8.
            Assert.Equal("101" & "0001011" & "0100001" & "0101111" & "0100111" & "0011101" & "0011001" & "01010" &
                         "1110010" & "1110010" & "1110010" & "1110010" & "1100110" & "1001000" & "101", bars)
        End Using
    End Sub

    <Fact>
    Public Sub AReceiptVoucherYieldsItsProductsWithTheReceivedQuantities()
        SanPham()
        ' Receipt 1616 (a cancelled one and an issue voucher share the number) with two lines.
        Chay("IF NOT EXISTS (SELECT * FROM Phieu_Xuat_Nhap WHERE Sophieu = 1616) INSERT INTO Phieu_Xuat_Nhap (Sophieu, Loaiphieu, Ngay, Makho, Quydoi, Huy) VALUES (1616, 1, GETDATE(), 'K16', 0, 0), (1616, 0, GETDATE(), 'K16', 0, 0), (1616, 1, GETDATE(), 'K16', 0, 1)")
        ' The lines are deleted and written again on every run, because the vouchers themselves
        ' are only inserted once.
        Chay("DELETE FROM Chi_tiet_PXN WHERE Masp LIKE 'SP16%'")
        For Each p As DataRow In Load_DataTable("SELECT IDPhieuXN, Loaiphieu, Huy FROM Phieu_Xuat_Nhap WHERE Sophieu = 1616", CnnKetoan).Rows
            ' Only the live receipt gets the lines under test. The issue voucher and the cancelled
            ' receipt with the same number get SP16D, which the screen must not list.
            If CBool(p("Loaiphieu")) AndAlso Not CBool(p("Huy")) Then
                Chay("INSERT INTO Chi_tiet_PXN (IDSophieu, Masp, Soluong, Dongia) VALUES (@p0, 'SP16A', 3, 15000), (@p0, 'SP16B', 1, 20000)", p("IDPhieuXN"))
            Else
                Chay("INSERT INTO Chi_tiet_PXN (IDSophieu, Masp, Soluong, Dongia) VALUES (@p0, 'SP16D', 7, 4000)", p("IDPhieuXN"))
            End If
        Next
        Dim main As New frmMain
        main.Show()
        Dim f As frmBarcode = MoManHinh(main)
        Try
            CType(O(f, "txtSoPhieu"), TextBox).Text = "1616"
            CType(O(f, "btnxem"), DevExpress.XtraEditors.SimpleButton).PerformClick()
            Dim dt As DataTable = CType(CType(O(f, "GridControl1"), GridControl).DataSource, DataTable)
            ' The rows are sorted first, so the order the screen lists them in does not matter.
            ' The absence of SP16D's 7 units shows that both the issue voucher and the cancelled
            ' receipt are left out.
            Assert.Equal({"SP16A:3", "SP16B:1"}, dt.Rows.Cast(Of DataRow)().Select(Function(r) r("Masp") & ":" & r("SoLuong")).OrderBy(Function(s) s).ToArray())
            For Each r As DataRow In dt.Rows
                r("Chon") = True
            Next
            ' Tomy 108 with the default margins (0) previews and queues one label per received unit.
            CType(O(f, "cmbLoaiMaVach"), ComboBox).SelectedIndex = 0
            CType(O(f, "btnXemTruoc"), DevExpress.XtraEditors.SimpleButton).PerformClick()
            ' The queued labels are read back from the screen's stack: one Barcode_Info per
            ' product line, with the received quantity in Productnumber.
            Dim nhan = CType(O(f, "_myStack2"), Stack).Cast(Of frmBarcode.Barcode_Info)().ToList()
            ' The prices 18,000 and 25,000 are the retail prices seeded in stock, not the 15,000
            ' and 20,000 on the voucher lines.
            Assert.Equal({"8936041000018:3:18,000 VNĐ", "8936041000025:1:25,000 VNĐ"},
                         nhan.Select(Function(b) b.CountryCode & b.ManufacturerCode & b.ProductCode & b.ChecksumDigit & ":" & b.Productnumber & ":" & b.Giasp).OrderBy(Function(s) s).ToArray())
        Finally
            ' Closing in Finally keeps a failed assertion from leaving forms open for the next
            ' test in the collection.
            f.Close()
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub AWeighedGoodsLabelCarriesCodeAndWeightInItsEan13AndTheTotal()
        SanPham()
        Dim main As New frmMain
        main.Show()
        Dim f As frmBarcode = MoManHinh(main)
        Try
            CType(O(f, "cmbLoaiMaVach"), ComboBox).SelectedIndex = 5
            ' With no voucher number, the grid is expected to list the chosen group N16, which is
            ' why SP16C is looked up in it below.
            CType(O(f, "txtSoPhieu"), TextBox).Text = ""
            Dim nhom = CType(O(f, "cmbnhomsp2"), DevExpress.XtraEditors.LookUpEdit)
            nhom.EditValue = "N16"
            CType(O(f, "btnxem"), DevExpress.XtraEditors.SimpleButton).PerformClick()
            Dim gv = CType(O(f, "GridView1"), GridView)
            ' First throws if SP16C is not listed. The focused row is what the double-click
            ' handler then takes.
            gv.FocusedRowHandle = Enumerable.Range(0, gv.RowCount).First(Function(i) gv.GetDataRow(i)("Masp").ToString() = "SP16C")
            Goi(f, "GridView1_DoubleClick", gv, EventArgs.Empty)
            CType(O(f, "txtKhoiLuong"), TextBox).Text = "1.25"
            ' The handler is invoked directly with the text box as sender, and the Enter key-up is
            ' what runs the weight computation.
            Goi(f, "txtKhoiLuong_KeyUp", O(f, "txtKhoiLuong"), New KeyEventArgs(Keys.Enter))
            ' "00", code 163 in five digits, 1.25 kg in grams, check digit: 000016301250 → 6.
            Assert.Equal("0000163012506", CType(O(f, "txtBarcode13"), TextBox).Text)
            ' Worked: 1.25 x 250,000 = 312,500.
            Assert.Equal("312,500", CType(O(f, "txtThanhTien"), TextBox).Text)
            ' A weight that five digits of grams cannot hold is refused.
            CType(O(f, "txtKhoiLuong"), TextBox).Text = "123.45"
            Goi(f, "txtKhoiLuong_KeyUp", O(f, "txtKhoiLuong"), New KeyEventArgs(Keys.Enter))
            ' 123.45 kg is 123450 grams, which is six digits, so the code computed earlier stays.
            Assert.Equal("0000163012506", CType(O(f, "txtBarcode13"), TextBox).Text)
            CType(O(f, "btnXemTruoc"), DevExpress.XtraEditors.SimpleButton).PerformClick()
            ' Single requires exactly one queued label for the weighed product.
            Dim nhan As frmBarcode.Barcode_Info = CType(O(f, "_myStack2"), Stack).Cast(Of frmBarcode.Barcode_Info)().Single()
            ' The label keeps the accepted 1.25 kg, not the refused 123.45.
            Assert.Equal({1.25, 250000, 312500}, {nhan.Weight, nhan.Price, nhan.Total})
        Finally
            f.Close()
            main.Close()
        End Try
    End Sub
End Class
