Imports Accounts
Imports DevExpress.XtraGrid

''' <summary>
''' Sharing the xUnit collection "CSDL" with the voucher tests keeps these tests from running in
''' parallel with them on the same database.
''' </summary>
<Collection("CSDL")>
Public Class WarrantyTests
    ''' <summary>A serial sold 10 days ago on an issue voucher (product with 12 months of warranty),
    ''' received from the customer and sent to the supplier.</summary>
    Private Shared Function GuiBaoHanh() As String
        Bang("IF NOT EXISTS (SELECT * FROM Don_Vi WHERE Madv = 'DV17') INSERT INTO Don_Vi (Madv, tenvt, TenDv, Diachi, Tel) VALUES ('DV17', 'KH17', N'Khách 17', N'Huế', '0917')")
        Bang("IF NOT EXISTS (SELECT * FROM Khach_Hang WHERE MaKh = 'K17A') INSERT INTO Khach_Hang (MaKh, TenKh, Madv, Tel, Dia_chi) VALUES ('K17A', N'An 17', 'DV17', '0911', N'Huế')")
        Bang("IF NOT EXISTS (SELECT * FROM Bao_hanh WHERE MaBH = 'BH17') INSERT INTO Bao_hanh (MaBH, TenBH, Thoihan) VALUES ('BH17', N'12 tháng', 12)")
        Bang("IF NOT EXISTS (SELECT * FROM San_Pham WHERE MaSP = 'SP17') INSERT INTO San_Pham (MaSP, Manhom, TenSp, DonVT, BH) VALUES ('SP17', 'N17', N'Máy in 17', N'Cái', 'BH17')")
        ' The tick count makes each run's serial unique, so the lookup finds only this run's rows.
        Dim serial As String = "LK17-" & Now.Ticks
        ' The sale is an issue voucher (Loaiphieu 0) numbered 917 and dated 10 days before today.
        ' SCOPE_IDENTITY returns its new id from the same batch.
        Dim id As Long = Bang("INSERT INTO Phieu_Xuat_Nhap (Sophieu, Loaiphieu, Ngay, MaXN, Makho, Madv, Makh, Quydoi, Huy) VALUES (@p0, 0, @p1, 'X', '10', 'DV17', 'K17A', 0, 0) SELECT CAST(SCOPE_IDENTITY() AS bigint)", 917, NgaySVr().Date.AddDays(-10)).Rows(0)(0)
        Bang("INSERT INTO tbserial (idphieuxn, masp, serial, b_loai, b_tt, b_huy) VALUES (@p0, 'SP17', @p1, 0, 0, 0)", id, serial)
        For Each s As String() In {New String() {"IC", "917"}, New String() {"OS", "IC"}}
            Bang("INSERT INTO tbbaohanh (RefNo, C_date, R_date, CustomerID, CustomerName, Ref_type, nhanvien1, huy) VALUES (@p0, @p1, @p1, 'DV17', N'An 17', @p2, 'admin', 0)", serial & s(0), NgaySVr().Date, s(0))
            ' The first document, IC, points back to the sale number 917. The second, OS, points
            ' to serial & "IC". This builds the chain sale, received from customer, sent to
            ' supplier.
            Bang("INSERT INTO tbbaohanhct (RefNo, masp, Serial, RefNo_old, CustomerName) VALUES (@p0, 'SP17', @p1, @p2, N'An 17')", serial & s(0), serial, If(s(1) = "IC", serial & "IC", s(1)))
        Next
        Return serial
    End Function

    <Fact>
    Public Sub LookupShowsTheSaleWithItsWarrantyEndAndWhereTheSerialIsNow()
        Dim serial As String = GuiBaoHanh()
        Dim main As New frmMain
        main.Show()
        Dim m As ToolStripMenuItem = main.MainMenuStrip.Items.Cast(Of ToolStripMenuItem)().First(Function(i) i.Text = "Bảo hành")
        m.DropDownItems.Cast(Of ToolStripItem)().First(Function(i) i.Text = "Thông tin bảo hành").PerformClick()
        Dim f As Form = main.OwnedForms.Last()
        CType(O(f, "txtmavach"), Control).Text = serial
        CType(O(f, "SimpleButton1"), Button).PerformClick()
        Dim dt As DataTable = CType(CType(O(f, "GridControl1"), GridControl).DataSource, DataTable)
        ' The rows with an empty masp are the chain's header rows. They must come in the order
        ' sale, IC, OS, numbered 1 to 3.
        Dim dau As DataRow() = dt.Select("masp = ''")
        Assert.Equal({"917", serial & "IC", serial & "OS"}, dau.Select(Function(r) CStr(r("Sophieu"))).ToArray())
        Assert.Equal({"1", "2", "3"}, dau.Select(Function(r) CStr(r("stt"))).ToArray())
        Assert.StartsWith("Gửi bảo hành nhà cung cấp", CStr(dau.Last()("tensp")))
        Dim ban As DataRow = dt.Select("masp = 'SP17' AND Sophieu = '917'").Single()
        ' The warranty ends 12 months after the sale date: today minus 10 days, plus 12 months.
        Assert.Equal(NgaySVr().Date.AddDays(-10).AddMonths(12), CDate(ban("Ngay2")))
        main.Close()
    End Sub
End Class
