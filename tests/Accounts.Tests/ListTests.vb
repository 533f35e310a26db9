Imports Accounts
Imports DevExpress.XtraEditors

''' <summary>
''' The CSDL collection groups this class with the other database test classes, so xUnit runs their
''' tests one after another instead of in parallel on the shared database.
''' </summary>
<Collection("CSDL")>
Public Class ListTests
    <Fact>
    Public Sub ProductsGetGroupCodesAndStockRowsAndAGroupInUseIsKept()
        ' K11 is inserted only when absent, so a rerun on the same database does not add it twice;
        ' the stock-row count below expects one row per N11 product in it.
        Chay("IF NOT EXISTS (SELECT * FROM Kho_hang WHERE Makho = @p0) INSERT INTO Kho_hang (Makho, TenKho) VALUES (@p0, @p0)", "K11")
        Dim main As New frmMain
        main.Show()
        ' Yes answers the delete confirmations, and the kept texts let the refusal of the group
        ' delete be checked.
        Using h As New HopThoai(DialogResult.Yes)
            Dim g As Form = MoMenu(main, "Danh mục", "Nhóm sản phẩm")
            Bam(g, "btnThem")
            O(g, "txtMaNhom").Text = "N11"
            O(g, "txtTenNhom").Text = "Nhóm 11"
            Bam(g, "btnCap_nhat")
            Dim f As Form = MoMenu(main, "Danh mục", "Sản phẩm")
            For Each ten As String In {"Chuột", "Bàn phím"}
                Bam(f, "btnThem")
                O(f, "CmbManhom").EditValue = "N11"
                O(f, "TxtTensp").Text = ten
                O(f, "TxtDonVT").Text = "Cái"
                Bam(f, "btnCap_nhat")
            Next
            ' The expected codes show the screen numbering products within the group as N11-1,
            ' N11-2, and filling an empty item code with the product code.
            Assert.Equal(2, Dem("SELECT * FROM San_pham WHERE Masp IN ('N11-1', 'N11-2') AND Manhom = 'N11' AND Mahanghoa = Masp"))
            Assert.Equal(2, Dem("SELECT * FROM Ton_kho WHERE Masp LIKE 'N11-%' AND Makho = 'K11'"))
            ' The item code of another product is refused; the product is not written.
            Bam(f, "btnThem")
            O(f, "CmbManhom").EditValue = "N11"
            O(f, "TxtTensp").Text = "Loa"
            O(f, "txtMahanghoa").Text = "N11-1"
            Bam(f, "btnCap_nhat")
            Assert.Equal(0, Dem("SELECT * FROM San_pham WHERE TenSp = N'Loa'"))
            Bam(f, "btnHuy")
            ' Putting N11 back in the code box selects that group for the delete; the group still
            ' has products, so the delete is refused.
            O(g, "txtMaNhom").Text = "N11"
            Bam(g, "btnXoa")
            Assert.Equal("Không thể xóa bản ghi này.", h.ThongBao.Last())
            Assert.Equal(1, Dem("SELECT * FROM Nhom_SP WHERE Manhom = 'N11'"))
            ' Deleting a product removes its stock rows.
            O(f, "TxtMasp").Text = "N11-2"
            Bam(f, "btnXoa")
            Assert.Equal(0, Dem("SELECT * FROM San_pham WHERE Masp = 'N11-2'"))
            Assert.Equal(0, Dem("SELECT * FROM Ton_khoBackUp WHERE Masp = 'N11-2'"))
        End Using
        main.Close()
    End Sub
End Class
