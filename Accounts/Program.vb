Imports System.Configuration
Imports System.Data.SqlClient
Imports System.Globalization

' The program's start: dates, the server setting, the connection (the database is created on a
' server without it), the registration check, the login, the options, then the main window.
Public Module Program
    Sub Main()
        Dim culture As New CultureInfo("en-US")
        culture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
        Application.CurrentCulture = culture
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)

        KetNoi(ConfigurationManager.AppSettings("Server"))
        If Not DaDangKy() Then Exit Sub
        Dim login As New frmDangNhap
        If login.ShowDialog() <> DialogResult.OK Then Exit Sub
        Application.Run(New frmMain)
    End Sub

    ''' <summary>
    ''' Opens CnnKetoan on Ketoan1 of the given server and hands the same values to the reports and
    ''' the data classes. A server without Ketoan1 (error 4060) gets it from TaoCSDL first.
    ''' </summary>
    Public Sub KetNoi(ByVal server As String)
        P_Server = server
        P_Database = "Ketoan1"
        P_Username = ConfigurationManager.AppSettings("UserID")
        P_Password = ConfigurationManager.AppSettings("Password")
        CnnKetoan.ConnectionString = "Data Source=" & P_Server & ";Initial Catalog=" & P_Database & ";User ID=" & P_Username & ";Password=" & P_Password
        DataAccess.Data.ConnectionString = CnnKetoan.ConnectionString
        Try
            CnnKetoan.Open()
        Catch ex As SqlException When ex.Number = 4060
            Dim tao As New TaoCSDL
            tao.TaoMoi(server)
            SqlConnection.ClearAllPools()
            CnnKetoan.Open()
        End Try
    End Sub

    ''' <summary>
    ''' Without a saved registration, or when its date check fails, frmTen_menu_Baocao asks for it;
    ''' the program goes on only if the screen reports it registered and did not end the program.
    ''' </summary>
    Public Function DaDangKy() As Boolean
        Dim f As New frmTen_menu_Baocao
        If Load_DataTable("SELECT * FROM Ten_menu_Baocao", CnnKetoan).Rows.Count > 0 Then
            ' Loading the screen fills the abbreviation that its date check reads.
            f.Opacity = 0
            f.Show()
            Dim hopLe As Boolean = f.KiemTraNgay()
            ' Application.Exit (no Ket_chuyen row) has closed and disposed every open form, this one too.
            If f.IsDisposed Then Return False
            f.Close()
            If hopLe Then Return True
            f = New frmTen_menu_Baocao
        End If
        Dim ketThuc As Boolean = False
        AddHandler Application.ApplicationExit, Sub() ketThuc = True
        f._CheckDangKy = True
        f.ShowDialog()
        Return f._DangKy And Not ketThuc
    End Function

    ''' <summary>
    ''' The options of table CaiDat: GiaTri holds True/False, GhiChu the number of decimals of
    ''' XnSoLe and the days of biendo.
    ''' </summary>
    Public Sub DocCaiDat()
        For Each r As DataRow In Load_DataTable("SELECT Ten, GiaTri, GhiChu FROM CaiDat", CnnKetoan).Rows
            Dim giaTri As Boolean = (r("GiaTri") & "").ToString.ToUpper = "TRUE"
            Select Case (r("Ten") & "").ToString.ToUpper
                Case "TONKHODUONG" : _TonKhoDuong = giaTri
                Case "HTHICONGNO" : _HthiCongNo = giaTri
                Case "XNSOLE"
                    _XnSoLe = giaTri
                    If IsNumeric(r("GhiChu")) Then _XnSoLe_SlChuSo = CInt(r("GhiChu"))
                Case "TENNHOM_TENSP" : _TenNhom_TenSp = giaTri
                Case "THUCHI" : _ThuChi = giaTri
                Case "BIENDO" : If IsNumeric(r("GhiChu")) Then _biendo = CDec(r("GhiChu"))
            End Select
        Next
    End Sub
End Module
