Imports System.Data.SqlClient

''' <summary>
''' Login against Nguoi_Su_Dung: fills clsLoginObj, logs the login with Pro_ThongKeLogin and loads
''' the options of CaiDat.
''' </summary>
Public Class frmDangNhap
    ''' <summary>
    ''' The ID of the Thong_Ke_Login row of this session, for the logout.
    ''' </summary>
    Public Shared IDLogin As Integer

    ''' <summary>
    ''' Returns True only when a user has both the given username and password. Before returning, it
    ''' fills clsLoginObj, logs the login and loads the settings, so callers can rely on all of
    ''' these once it returns True.
    ''' </summary>
    Public Function DangNhap(ByVal username As String, ByVal password As String) As Boolean
        ' The caller trims the username but passes the password exactly as typed.
        Dim cmd As New SqlCommand("SELECT Username, MaNhom, Khohang FROM Nguoi_Su_Dung WHERE Username=@Username AND Password=@Password", CnnKetoan)
        cmd.Parameters.AddWithValue("@Username", username)
        cmd.Parameters.AddWithValue("@Password", password)
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter(cmd)
        da.Fill(dt)
        ' With no matching row, nothing in clsLoginObj is set and no login is logged.
        If dt.Rows.Count = 0 Then Return False
        clsLoginObj.strUsername = dt.Rows(0)("Username")
        ' Appending "" turns a DBNull group or warehouse into an empty string, so the ToUpper
        ' below never meets DBNull.
        clsLoginObj.strGroup = dt.Rows(0)("MaNhom") & ""
        clsLoginObj.strKhoMacDinh = dt.Rows(0)("Khohang") & ""
        ' Admin comes only from the group code, compared upper-cased, so "admin" and "Admin" both
        ' count. The date-edit right follows the admin right.
        clsLoginObj.Quyenadmin = clsLoginObj.strGroup.ToUpper = "ADMIN"
        clsLoginObj.Quyensuangay = clsLoginObj.Quyenadmin

        ' Kieu 1 records a login. The new row's ID comes back through @IDGiothoat, and DangXuat
        ' later sends it with Kieu 2.
        Dim log As New SqlCommand("Pro_ThongKeLogin", CnnKetoan)
        log.CommandType = CommandType.StoredProcedure
        log.Parameters.AddWithValue("@Username", username)
        log.Parameters.AddWithValue("@ComputerName", Environment.MachineName)
        log.Parameters.AddWithValue("@Kieu", 1)
        log.Parameters.Add("@IDGiothoat", SqlDbType.Int).Direction = ParameterDirection.Output
        log.Parameters.Add("@CurrDate", SqlDbType.DateTime).Direction = ParameterDirection.Output
        log.ExecuteNonQuery()
        ' Output parameters are filled only by the ExecuteNonQuery call above, so this read must
        ' come after it.
        IDLogin = log.Parameters("@IDGiothoat").Value
        DocCaiDat()
        ' The same session for the C# warranty screens.
        Global.Common.CommonLib.manv = clsLoginObj.strUsername
        Global.Common.CommonLib.currentdate = NgaySVr().Date
        Global.Common.CommonLib._TenNhom_TenSp = _TenNhom_TenSp
        Return True
    End Function

    ''' <summary>
    ''' Logs the logout time of this session's login.
    ''' </summary>
    Public Shared Sub DangXuat()
        ' Uses the Shared IDLogin from the last successful DangNhap to mark that session's row
        ' with Kieu 2; frmMain calls this when it closes.
        Dim log As New SqlCommand("Pro_ThongKeLogin", CnnKetoan)
        log.CommandType = CommandType.StoredProcedure
        log.Parameters.AddWithValue("@Username", clsLoginObj.strUsername)
        log.Parameters.AddWithValue("@ID", IDLogin)
        log.Parameters.AddWithValue("@Kieu", 2)
        log.ExecuteNonQuery()
    End Sub

    Private Sub btnDangNhap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDangNhap.Click
        If DangNhap(txtUsername.Text.Trim, txtPassword.Text) Then
            DialogResult = DialogResult.OK
        Else
            ' The username stays in its box; focus goes to the password so the user can try again.
            MsgBox("Tên đăng nhập hoặc mật khẩu không đúng!", MsgBoxStyle.Critical, "Đăng nhập")
            txtPassword.Focus()
        End If
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        DialogResult = DialogResult.Cancel
    End Sub
End Class
