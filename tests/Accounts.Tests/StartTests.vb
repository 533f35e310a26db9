Imports Accounts

<Collection("CSDL")>
Public Class StartTests
    <Fact>
    Public Sub LoginFillsTheUserAndRefusesAWrongPassword()
        Dim login As New frmDangNhap
        ' A refused attempt must return False and still let the right password log in afterwards.
        Assert.False(login.DangNhap("admin", "sai"))
        Assert.True(login.DangNhap("admin", "admin"))
        ' A successful login fills the shared clsLoginObj fields with the user, the group "Admin"
        ' and the admin right.
        Assert.Equal("admin", clsLoginObj.strUsername)
        Assert.Equal("Admin", clsLoginObj.strGroup)
        Assert.True(clsLoginObj.Quyenadmin)
    End Sub

    <Fact>
    Public Sub WithoutRegistrationTheCompanyScreenHoldsTheProgram()
        ' The timer ticks on the UI thread, so its handler runs while DaDangKy waits with the
        ' company screen open; closing every such screen lets the call return, and without a
        ' registration it returns False.
        Dim dong As New Timer With {.Interval = 200}
        AddHandler dong.Tick, Sub()
                                  For Each f As Form In Application.OpenForms.OfType(Of frmTen_menu_Baocao)().ToArray()
                                      f.Close()
                                  Next
                              End Sub
        dong.Start()
        Assert.False(Program.DaDangKy())
        ' Disposing stops the timer, so it cannot close company screens in later tests.
        dong.Dispose()
    End Sub

    <Fact>
    Public Sub ASavedRegistrationWithoutACarryForwardDateEndsTheStart()
        ' The carry-forward rows are copied first because the next statement deletes all of them;
        ' the Finally block reinserts them with their IDs.
        Dim ketChuyen As DataTable = Bang("SELECT ID, Ngayketchuyen FROM Ket_chuyen")
        ' A registration row with a logo read from noimage.jpg is saved while no carry-forward
        ' date exists, and DaDangKy then refuses with a single message.
        Chay("DELETE FROM Ket_chuyen INSERT INTO Ten_menu_Baocao (Tenct, Logo) VALUES (N'A24', @p0)", IO.File.ReadAllBytes(IO.Path.Combine(Application.StartupPath, "noimage.jpg")))
        Try
            Using h As New HopThoai
                Assert.False(Program.DaDangKy())
                Assert.StartsWith("Không tìm thấy thông tin đăng ký", h.ThongBao.Single())
            End Using
        Finally
            ' The quit message that Application.Exit posted is taken off the queue.
            Application.DoEvents()
            Chay("DELETE FROM Ten_menu_Baocao WHERE Tenct = N'A24'")
            For Each r As DataRow In ketChuyen.Rows
                Chay("INSERT INTO Ket_chuyen (ID, Ngayketchuyen) VALUES (@p0, @p1)", r(0), r(1))
            Next
        End Try
    End Sub

    <Fact>
    Public Sub AMenuItemOfTheMainWindowOpensItsScreen()
        Dim main As New frmMain
        main.Show()
        ' First throws if the menu text is absent, so a renamed menu fails here rather than at the
        ' assertion.
        Dim danhMuc As ToolStripMenuItem = main.MainMenuStrip.Items.Cast(Of ToolStripMenuItem)().First(Function(m) m.Text = "Danh mục")
        danhMuc.DropDownItems.Cast(Of ToolStripItem)().First(Function(i) i.Text = "Dịch vụ").PerformClick()
        ' Single also checks that the click opened exactly one owned screen.
        Assert.IsType(Of frm_Dichvu)(main.OwnedForms.Single())
        Assert.True(main.OwnedForms.Single().Visible)
        main.Close()
    End Sub
End Class
