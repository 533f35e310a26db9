Imports Accounts
Imports DevExpress.XtraEditors

''' <summary>
''' xUnit runs the tests of one collection one after another. This matters because they share the
''' database.
''' </summary>
<Collection("CSDL")>
Public Class AssetTests
    <Fact>
    Public Sub TwoAssetsDepreciateByRateAndByMonthsOnTheReportDate()
        ' The insert is guarded, so the department row is created only once across runs.
        Chay("IF NOT EXISTS (SELECT * FROM Phong_Ban WHERE MaPhong = @p0) INSERT INTO Phong_Ban (MaPhong, TenPhong) VALUES (@p0, @p1)", "P18", "Phòng tài sản")
        Dim homNay As Date = NgaySVr().Date
        Dim main As New frmMain
        main.Show()
        Dim f As Form = MoMenu(main, "Tài sản cố định", "Cập nhật tài sản cố định")
        Assert.IsType(Of frmCapNhatTSCD)(f)
        ' HopThoai gathers the messages shown inside its scope. The assertion at the end expects
        ' one success text per save.
        Using h As New HopThoai
            ' By rate: 2% a month of 12,000,000, bought five months ago.
            Bam(f, "btnThem")
            O(f, "txtTents").EditValue = "TS18 máy in"
            O(f, "txtNguyengia").EditValue = "12000000"
            O(f, "txtSoluong").EditValue = "1"
            O(f, "txtKhauhao").EditValue = "2"
            O(f, "cmbPhongban").EditValue = "P18"
            CType(O(f, "dtpNgaymua"), DateEdit).DateTime = homNay.AddMonths(-5)
            Bam(f, "btnCap_nhat")
            ' By months: two at 6,000,000 over 24 months (4.167% a month), bought three months ago.
            O(f, "txtTents").EditValue = "TS18 máy tính"
            O(f, "txtNguyengia").EditValue = "6000000"
            O(f, "txtSoluong").EditValue = "2"
            O(f, "txtsothang").EditValue = "24"
            O(f, "cmbPhongban").EditValue = "P18"
            CType(O(f, "dtpNgaymua"), DateEdit).DateTime = homNay.AddMonths(-3)
            Bam(f, "btnCap_nhat")
            Assert.Equal({"Đã nhập thành công.", "Đã nhập thành công."}, h.ThongBao)
        End Using
        f.Close()

        Dim r As Form = MoMenu(main, "Tài sản cố định", "Vốn cố định doanh nghiệp")
        Dim dt As DataTable = CType(CType(O(r, "grdData"), DevExpress.XtraGrid.GridControl).DataSource, DataTable)
        Dim inMay As DataRow = dt.Select("Tents = 'TS18 máy in'").Single()
        Dim mayTinh As DataRow = dt.Select("Tents = 'TS18 máy tính'").Single()
        ' 12,000,000 × 2% × 5 months = 1,200,000, which leaves 12,000,000 − 1,200,000 =
        ' 10,800,000.
        Assert.Equal(1200000, Math.Round(CDbl(inMay("GiatriKh"))))
        Assert.Equal(10800000, Math.Round(CDbl(inMay("giatriconlai"))))
        ' The cost is 2 × 6,000,000 = 12,000,000. At the rounded 4.167% a month it loses 500,040 a
        ' month, so 1,500,120 over 3 months, which leaves 10,499,880. An exact 100/24 rate would
        ' give 1,500,000.
        Assert.Equal(1500120, Math.Round(CDbl(mayTinh("GiatriKh"))))
        Assert.Equal(10499880, Math.Round(CDbl(mayTinh("giatriconlai"))))

        ' Double-click opens the asset as it was entered.
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = O(r, "GridView1")
        view.FocusedRowHandle = dt.Rows.IndexOf(mayTinh)
        Dim grid As Control = O(r, "grdData")
        HaiLan(grid)
        Dim moLai As Form = Application.OpenForms.OfType(Of frmCapNhatTSCD)().Single()
        Assert.Equal(mayTinh("Mats"), O(moLai, "txtMats").EditValue)
        Assert.Equal("24", O(moLai, "txtsothang").EditValue.ToString())
        Assert.Equal("P18", O(moLai, "cmbPhongban").EditValue)
        ' Editing it (Sửa) saves it again under its code.
        O(moLai, "txtTents").EditValue = "TS18 máy tính xách tay"
        ' The edit goes through btnSua with HopThoai given DialogResult.Yes. The last message must
        ' be the success text.
        Using h As New HopThoai(DialogResult.Yes)
            Bam(moLai, "btnSua")
            Assert.Equal("Đã nhập thành công.", h.ThongBao.Last())
        End Using
        Bam(r, "btnxem")
        dt = CType(CType(O(r, "grdData"), DevExpress.XtraGrid.GridControl).DataSource, DataTable)
        ' Renaming the asset leaves its remaining value of 10,499,880 unchanged.
        Assert.Equal(10499880, Math.Round(CDbl(dt.Select("Mats = '" & mayTinh("Mats") & "'").Single()("giatriconlai"))))
        Assert.Equal("TS18 máy tính xách tay", dt.Select("Mats = '" & mayTinh("Mats") & "'").Single()("Tents"))

        ' Printed through the fixed-asset report.
        Using h As New HopThoai
            Bam(r, "btnIn")
            ' Printing must raise no message box.
            Assert.Empty(h.ThongBao)
        End Using
        Dim bc As frmShowReport = Application.OpenForms.OfType(Of frmShowReport)().Single()
        Assert.Equal(frmShowReport.TenBc.TaisanCD, bc.strBC)
        Assert.NotNull(O(bc, "crvViewer").ReportSource)
        bc.Close()
        main.Close()
    End Sub

    ''' <summary>The VND column of the capital screen opened from the menu: cash, stock, receivables, fixed, -, total.</summary>
    Private Shared Function Von(ByVal main As frmMain) As Double()
        ' Six rows, indexes 0 to 5. A row with no second column or with empty text stays 0, as the
        ' "-" row at index 4 does.
        Dim kq(5) As Double
        Using h As New HopThoai
            Dim f As Form = MoMenu(main, "Tài sản cố định", "Hoạch toán vốn doanh nghiệp")
            Assert.IsType(Of frmHTVonDN)(f)
            Dim lsv As ListView = O(f, "lsvKetqua")
            For i As Integer = 0 To 5
                If lsv.Items(i).SubItems.Count > 1 AndAlso lsv.Items(i).SubItems(1).Text <> "" Then
                    ' NumberStyles.Any with en-US accepts comma thousand separators, as in
                    ' "1,500,000".
                    kq(i) = Double.Parse(lsv.Items(i).SubItems(1).Text, Globalization.NumberStyles.Any, Globalization.CultureInfo.GetCultureInfo("en-US"))
                End If
            Next
            f.Close()
            Assert.Empty(h.ThongBao)
        End Using
        Return kq
    End Function

    <Fact>
    Public Sub TheCapitalScreenAddsTheCashStockReceivablesAndFixedCapitalOfTheDaysVouchers()
        Dim homNay As Date = NgaySVr().Date
        ' The day's capital row with its rate, as the first voucher of the day makes it.
        Chay("IF NOT EXISTS (SELECT * FROM Hach_toan_von_DN WHERE DATEDIFF(day, Ngay, @p0) = 0) " &
             "INSERT INTO Hach_toan_von_DN (Ngay, Vonbangtien, Vonhangton, Vonduno, Voncodinh, Tygia) VALUES (@p0, 0, 0, 0, 0, 1) " &
             "ELSE UPDATE Hach_toan_von_DN SET Tygia = 1 WHERE DATEDIFF(day, Ngay, @p0) = 0 AND ISNULL(Tygia, 0) = 0", homNay)
        Dim tyGia As Double = Load_DataTable("SELECT Tygia FROM Hach_toan_von_DN WHERE DATEDIFF(day, Ngay, GETDATE()) = 0", CnnKetoan).Rows(0)(0)
        Dim main As New frmMain
        main.Show()
        ' Only differences from this snapshot are checked, so data already in the database does
        ' not affect the result.
        Dim truoc As Double() = Von(main)

        ' Cash: a receipt of 3,000,000 from customer DV18 into fund Q18, saved as the cash voucher screen saves it.
        Chay("INSERT INTO Ton_quy (Maquy, Ngay, TondauUSD, ThuUSD, ChiUSD, ToncuoiUSD, TondauVND, ThuVND, ChiVND, ToncuoiVND) VALUES (@p0, @p1, 0, 0, 0, 0, 0, 0, 0, 0)", "Q18", homNay)
        Dim id, so, trung As Integer
        ' ThemPhieuTC reports success as True. The asset Addnew below reports success as False, as
        ' the product Addnew in the import screen does.
        Assert.True(New clsThuchi().ThemPhieuTC("1800001", True, False, "T18", homNay, "Q18", Nothing, "DV18", 0, 1, 3000000, 3000000, "", 0, 0,
                                                 "admin", "admin", Nothing, Nothing, id, so, trung, CnnKetoan))
        ' Stock: 10 of SP18 at 200,000 in warehouse K18.
        Chay("INSERT INTO Ton_kho (Makho, Masp, Tondau, Nhap, Xuat, Toncuoi, Dongia, Ngay) VALUES (@p0, @p1, 0, 10, 0, 10, 200000, @p2)", "K18", "SP18", homNay)
        ' Receivables: a sale of 5,000,000 to DV18 on credit.
        Chay("INSERT INTO Phieu_Xuat_Nhap (Sophieu, Loaiphieu, Ngay, Makho, Madv, Tygia, Quydoi, Huy) VALUES (@p0, 0, @p1, @p2, @p3, 1, 5000000, 0)", 1800001, homNay, "K18", "DV18")
        ' Fixed capital: a 4,000,000 asset bought today, as the asset screen saves it.
        Dim tscd As New Clstaisancodinh
        Assert.False(tscd.Addnew(tscd.Layma_TSCD(), "TS18 bàn ghế", homNay, 1, 4000000, 2, 0, 0, 0, "P18", "VN", "", 1))

        Dim sau As Double() = Von(main)
        ' The cash change is the receipt divided by the day's rate. With rate 1 that is 3,000,000.
        Assert.Equal(3000000 / tyGia, sau(0) - truoc(0), 0)
        ' 10 units × 200,000 = 2,000,000 of stock.
        Assert.Equal(2000000, sau(1) - truoc(1), 0)
        ' The 5,000,000 credit sale minus the 3,000,000 received from the same customer leaves
        ' 2,000,000.
        Assert.Equal(5000000 - 3000000, sau(2) - truoc(2), 0)
        Assert.Equal(4000000, sau(3) - truoc(3), 0)
        ' The total is the four capital rows. Index 4 is not part of the sum.
        Assert.Equal(sau(0) + sau(1) + sau(2) + sau(3), sau(5), 0)
        main.Close()
    End Sub
End Class
