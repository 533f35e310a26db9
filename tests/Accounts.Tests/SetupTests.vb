Imports Accounts
Imports DevExpress.XtraEditors

<Collection("CSDL")>
Public Class SetupTests
    <Fact>
    Public Sub SettingsSurviveARestart()
        ' The file's text is kept so the Finally block can write the same text back, and the
        ' current _ThuChi is kept so the test can set its opposite and later restore it.
        Dim tep As String = IO.Path.Combine(Application.StartupPath, "SettingApplication.xml")
        Dim tepCu As String = IO.File.ReadAllText(tep)
        Dim thuChi As Boolean = _ThuChi
        Try
            Dim main As New frmMain
            main.Show()
            Dim f As Form = MoMenu(main, "Hệ thống", "Cài đặt")
            Assert.IsType(Of frmOption)(f)
            ' Setting the negation guarantees a change whatever the starting value, so the checks
            ' after login can tell a saved value from an untouched one.
            CType(O(f, "chkthuchi"), CheckEdit).Checked = Not thuChi
            CType(O(f, "spngay"), SpinEdit).Value = 45
            CType(O(f, "cmbKhoInPxn"), ComboBoxEdit).SelectedItem = clsOption.A5
            CType(O(f, "txtnhap"), TextEdit).Text = "PHIẾU NHẬP 18"
            Bam(f, "btnLuu")
            ' Saving hides the settings screen rather than leaving it open.
            Assert.False(f.Visible)
            ' The average-price window is taken at once: the reopened screen shows it.
            Dim f1 As Form = MoMenu(main, "Hệ thống", "Cài đặt")
            Assert.Equal(45D, CType(O(f1, "spngay"), SpinEdit).Value)
            f1.Close()

            ' The program again: the login reads CaiDat, the screens read the settings file.
            _ThuChi = thuChi
            ' Both globals are cleared first, so the values seen after login can only come from
            ' the stored settings and not from what the screen left in memory.
            _biendo = 0
            Assert.True(New frmDangNhap().DangNhap("admin", "admin"))
            Assert.Equal(Not thuChi, _ThuChi)
            Assert.Equal(45D, _biendo)
            Dim tuyChon As New clsOption
            ' A fresh clsOption reads the print-size choice back, showing that it reached the
            ' settings file.
            Assert.Equal(clsOption.A5, tuyChon.GetValue(clsOption.InAn, clsOption.PhieuXuatNhap, clsOption.KhoIn))
            Dim f2 As Form = MoMenu(main, "Hệ thống", "Cài đặt")
            Assert.Equal("PHIẾU NHẬP 18", CType(O(f2, "txtnhap"), TextEdit).Text)
            Assert.Equal(clsOption.A5, CType(O(f2, "cmbKhoInPxn"), ComboBoxEdit).SelectedItem)
            f2.Close()
            main.Close()
        Finally
            ' The restore runs even when an assertion fails, so later tests in the CSDL collection
            ' see the original file and rows.
            IO.File.WriteAllText(tep, tepCu)
            ' The batch holds two UPDATEs, and only the first uses @p0: ThuChi gets its original
            ' value as text, for example "False", and biendo's GhiChu is set to '90' rather than
            ' to a value read beforehand.
            Chay("UPDATE CaiDat SET GiaTri = @p0 WHERE Ten = 'ThuChi' UPDATE CaiDat SET GhiChu = '90' WHERE Ten = 'biendo'", thuChi.ToString())
            ' DocCaiDat runs after the rows are restored, so the globals match the database again.
            DocCaiDat()
        End Try
    End Sub

    <Fact>
    Public Sub RegistrationRefusesAWrongConfirmationCodeAndAnEmptyCompanyName()
        Dim main As New frmMain
        main.Show()
        Dim f As Form = MoMenu(main, "Hệ thống", "Thông tin công ty")
        Assert.IsType(Of frmTen_menu_Baocao)(f)
        ' Nothing registered: the logo is noimage.jpg beside the program.
        Assert.NotNull(CType(O(f, "Picture_anh"), PictureEdit).Image)
        Dim ten As TextBox = O(f, "txtTenct")
        Dim ma As TextBox = O(f, "txtmaxacnhan")
        Dim loi As ErrorProvider = O(f, "ErrPro")
        ten.Text = "Công ty 18"
        ' The name is filled but the code is wrong, so the refusal must come from the code check:
        ' there is exactly one message and no error on the name box.
        ma.Text = "SAI-18"
        Using h As New HopThoai
            Bam(f, "btnCap_nhat")
            Assert.Equal({"Mã xác nhận không đúng!"}, h.ThongBao)
        End Using
        Assert.Equal("", loi.GetError(ten))
        ten.Text = ""
        Using h As New HopThoai
            Bam(f, "btnCap_nhat")
        End Using
        ' The error provider now flags the empty name, and the table is still empty, so neither
        ' attempt saved a row.
        Assert.NotEqual("", loi.GetError(ten))
        Assert.Empty(Load_DataTable("SELECT * FROM Ten_menu_Baocao", CnnKetoan).Rows)
        f.Close()
        main.Close()
    End Sub

    <Fact>
    Public Sub TheStockProcedureAddsAWarehouseRowAndEditsIt()
        ' ghi runs Pro_ton_kho for warehouse A39K and product A39 with today's date and returns
        ' the @check output bit; kieu selects the action and dong is the row ID it targets.
        Dim ghi = Function(kieu As Integer, dong As Object, ton As Integer) As Boolean
                      Dim c As New SqlClient.SqlCommand("Pro_ton_kho", CnnKetoan) With {.CommandType = CommandType.StoredProcedure}
                      c.Parameters.AddWithValue("@Makho", "A39K")
                      c.Parameters.AddWithValue("@Masp", "A39")
                      c.Parameters.AddWithValue("@ngay", Date.Today)
                      c.Parameters.AddWithValue("@toncuoi", ton)
                      c.Parameters.AddWithValue("@ID", dong)
                      c.Parameters.AddWithValue("@kieu", kieu)
                      c.Parameters.Add("@check", SqlDbType.Bit).Direction = ParameterDirection.Output
                      c.ExecuteNonQuery()
                      Return CBool(c.Parameters("@check").Value)
                  End Function
        ' kieu 1 with ID 0 adds the row, and @check comes back False.
        Assert.False(ghi(1, 0, 5))
        ' Single fails unless exactly one row exists for A39K, so a double insert is caught here.
        Dim id As Object = Bang("SELECT ID FROM Ton_kho WHERE Makho = 'A39K'").Rows.Cast(Of DataRow).Single()(0)
        ' kieu 2 with the new ID edits that row, changing the closing stock from 5 to 8.
        Assert.False(ghi(2, id, 8))
        Dim r As DataRow = Bang("SELECT Masp, Toncuoi FROM Ton_kho WHERE ID = @p0", id).Rows(0)
        ' Both values are compared as strings, so the numeric column's type does not matter.
        Assert.Equal({"A39", "8"}, {CStr(r("Masp")), CStr(r("Toncuoi"))})
    End Sub

    <Fact>
    Public Sub ASecondDatabaseCreationReportsWhatAlreadyExists()
        Using h As New HopThoai
            Dim tao As New TaoCSDL
            ' Creation runs against the server named by ACCOUNTS_SERVER; at least one message must
            ' appear, and every message must contain "already".
            tao.TaoMoi(Environment.GetEnvironmentVariable("ACCOUNTS_SERVER"))
            Assert.NotEmpty(h.ThongBao)
            Assert.All(h.ThongBao, Sub(t) Assert.Contains("already", t))
        End Using
    End Sub
End Class
