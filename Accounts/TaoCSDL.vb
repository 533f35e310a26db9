' Creates a SQL Server database named Ketoan1 and then builds its tables, one CREATE TABLE
' statement per method. Each method opens its own SqlConnection with SQL login credentials from
' P_Username and P_Password, runs a single command through ExecuteNonQuery, shows any execution
' error in a message box and closes the connection. The only state the methods share is
' ServerNameVar, which Tao_Database fills in when it is empty. Tao_Database has to come before the
' table methods, because they need both that server name and an existing Ketoan1 database. No
' table gets a constraint beyond its IDENTITY primary key ID, so code columns may repeat or stay
' NULL.
Imports System.Data.SqlClient
Partial Public Class TaoCSDL
    ''' <summary>
    ''' Declared without a type, so it is an Object field private to each TaoCSDL instance. Before
    ''' any assignment it holds Nothing, which VB's loose comparison treats as equal to "", so the
    ''' first Tao_Database call prompts. Once set, it stays for the instance's lifetime and every
    ''' later connection string reuses it.
    ''' </summary>
    Dim ServerNameVar
    Public Function Tao_Database()
        ' InputBox returns an empty string both for a blank entry and for Cancel, so either one
        ' falls back to the local default instance. It asks only when no server is set yet
        ' (TaoMoi sets it).
        If ServerNameVar = "" Then ServerNameVar = InputBox("Nhập vào tên máy chủ chứa cơ sở dữ liệu:")
        If ServerNameVar = "" Then
            ServerNameVar = "(local)"
        End If
        Dim Connection_db As New SqlConnection
        Dim Sqlcmd As New SqlCommand
        ' The name Ketoan1 is fixed here and repeated in the Database= part of every table
        ' method's connection string, so renaming the database means changing all of them
        ' together.
        Sqlcmd.CommandText = "Create database Ketoan1"
        ' Database= is left blank so the login opens in its default database, since Ketoan1 cannot
        ' exist yet. With ServerNameVar "(local)" the string reads "Server =(local);
        ' Database=;UID=<user>;PWD=<password>", a SQL Server login rather than Windows
        ' authentication.
        Connection_db.ConnectionString = "Server =" & ServerNameVar & "; Database=;UID=" & P_Username & ";PWD=" & P_Password
        ' Open sits outside the Try, so an unreachable server or a rejected login raises its
        ' exception to the caller instead of showing a message box, and execution leaves before
        ' Close.
        Connection_db.Open()
        Sqlcmd.Connection = Connection_db
        ' Only the command runs inside the Try. If it fails, for example because Ketoan1 already
        ' exists on a second run, the server's message is shown and the method carries on. Dispose
        ' appears in both branches, so the command is released either way.
        Try
            Sqlcmd.ExecuteNonQuery()
            Sqlcmd.Dispose()
        Catch e As System.Exception
            MsgBox(e.Message.ToString)
            Sqlcmd.Dispose()
        End Try
        ' Close is reached after both the success path and the caught-error path once Open has
        ' succeeded.
        Connection_db.Close()
    End Function
    ''' <summary>
    ''' Both this table and Ton_quy number ID through IDENTITY, so copying rows between them leaves
    ''' ID out of the column lists and lets each table assign its own values.
    ''' </summary>
    Public Function tb_Ton_quyBackup()
        Dim Connection_db As New SqlConnection
        Dim Sqlcmd As New SqlCommand
        Dim st As String
        st = "Create table [Ton_quyBackup]([ID][int] IDENTITY (1,1) NOT NULL Primary Key,[Maquy][nvarchar](30) NULL,[Ngay][Datetime] NULL,[TondauUSD][Float] NULL, "
        st = st & "[ThuUSD][Float] NULL,[ChiUSD][Float] NULL,[ToncuoiUSD][Float] NULL,[TondauVND][Float] NULL,[ThuVND][Float] NULL,[ChiVND][Float] NULL,[ToncuoiVND][FLoat] NULL,"
        ' TygiaTT is the only column Ton_quy lacks, so copying between the two tables needs
        ' explicit column lists. The rate is float like the other amounts, so fractions are kept.
        st = st & "[TygiaTT][Float] NULL)"
        Sqlcmd.CommandText = st
        ' Unlike Tao_Database, this connection names Ketoan1, so it opens only after the database
        ' exists. Otherwise Open throws outside the Try and the error reaches the caller.
        Connection_db.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        Connection_db.Open()
        Sqlcmd.Connection = Connection_db
        Try
            Sqlcmd.ExecuteNonQuery()
            Sqlcmd.Dispose()
        Catch e As System.Exception
            MsgBox(e.Message.ToString)
            Sqlcmd.Dispose()
        End Try
        Connection_db.Close()
    End Function
    Public Function tb_Ton_quy()
        Dim Connection_db As New SqlConnection
        Dim Sqlcmd As New SqlCommand
        Dim st As String
        ' Each currency has four float columns in the same order, Tondau, Thu, Chi, Toncuoi, with
        ' USD first and VND second. Nothing in the schema ties Toncuoi to the other three, so the
        ' table itself does not keep them consistent.
        st = "Create table [Ton_quy]([ID][int] IDENTITY (1,1) NOT NULL Primary Key,[Maquy][nvarchar](30) NULL,[Ngay][Datetime] NULL,[TondauUSD][Float] NULL, "
        st = st & "[ThuUSD][Float] NULL,[ChiUSD][Float] NULL,[ToncuoiUSD][Float] NULL,[TondauVND][Float] NULL,[ThuVND][Float] NULL,[ChiVND][Float] NULL,[ToncuoiVND][FLoat] NULL)"
        Sqlcmd.CommandText = st
        Connection_db.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        Connection_db.Open()
        Sqlcmd.Connection = Connection_db
        Try
            Sqlcmd.ExecuteNonQuery()
            Sqlcmd.Dispose()
        Catch e As System.Exception
            MsgBox(e.Message.ToString)
            Sqlcmd.Dispose()
        End Try
        Connection_db.Close()
    End Function
    Public Function tb_Ton_KhoBackUp()
        Dim Connection_db As New SqlConnection
        Dim Sqlcmd As New SqlCommand
        Dim st As String
        st = "Create table [Ton_KhoBackUp]([ID][bigint] IDENTITY (1,1) NOT NULL Primary Key,[Makho][nvarchar](30) NULL,[Masp][nvarchar](30) NULL,[Tondau][Float] NULL, "
        ' Nhap and Xuat are int while Tondau and Toncuoi are float. SQL Server converts the int to
        ' float when they meet in one expression, so Tondau + Nhap - Xuat yields a float. Toncuoi
        ' is written without NULL or NOT NULL, so its nullability follows the session's ANSI null
        ' default rather than this statement.
        st = st & "[Nhap][int] NULL,[Xuat][int] NULL,[Toncuoi][Float],[Dongia][Float] NULL,[VAT][Float] NULL,[Tonvon][FLoat] NULL)"

        Sqlcmd.CommandText = st
        Connection_db.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        Connection_db.Open()
        Sqlcmd.Connection = Connection_db
        Try
            Sqlcmd.ExecuteNonQuery()
            Sqlcmd.Dispose()
        Catch e As System.Exception
            MsgBox(e.Message.ToString)
            Sqlcmd.Dispose()
        End Try
        Connection_db.Close()
    End Function
    Public Function tb_Ton_Kho()
        Dim Connection_db As New SqlConnection
        Dim Sqlcmd As New SqlCommand
        Dim st As String
        st = "Create table [Ton_Kho]([ID][bigint] IDENTITY (1,1) NOT NULL Primary Key,[Makho][nvarchar](30) NULL,[Masp][nvarchar](30) NULL,[Tondau][Float] NULL, "
        ' The first ten columns are the same as in Ton_KhoBackUp, followed by Dongia1 and Ngay, so
        ' rows copied between the two tables need explicit column lists. Here too Toncuoi carries
        ' no NULL or NOT NULL.
        st = st & "[Nhap][int] NULL,[Xuat][int] NULL,[Toncuoi][Float],[Dongia][Float] NULL,[VAT][Float] NULL,[Tonvon][FLoat] NULL,[Dongia1][Float] NULL,[Ngay][Datetime] NULL)"
        Sqlcmd.CommandText = st
        Connection_db.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        Connection_db.Open()
        Sqlcmd.Connection = Connection_db
        Try
            Sqlcmd.ExecuteNonQuery()
            Sqlcmd.Dispose()
        Catch e As System.Exception
            MsgBox(e.Message.ToString)
            Sqlcmd.Dispose()
        End Try
        Connection_db.Close()
    End Function
    Public Function tb_Tien_Te()
        Dim Connection_db As New SqlConnection
        Dim Sqlcmd As New SqlCommand
        Dim st As String
        ' Only ID is a key, so the same Matiente can be inserted twice or left NULL, and a lookup
        ' by code may then return more than one row.
        st = "Create table [Tien_Te]([ID][int] IDENTITY (1,1) NOT NULL Primary Key,[Matiente][nvarchar](30) NULL,[Tentiente][nvarchar](50) NULL)"
        Sqlcmd.CommandText = st
        Connection_db.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        Connection_db.Open()
        Sqlcmd.Connection = Connection_db
        Try
            Sqlcmd.ExecuteNonQuery()
            Sqlcmd.Dispose()
        Catch e As System.Exception
            MsgBox(e.Message.ToString)
            Sqlcmd.Dispose()
        End Try
        Connection_db.Close()
    End Function
    Public Function tb_Thue_VAT()
        Dim Connection_db As New SqlConnection
        Dim Sqlcmd As New SqlCommand
        Dim st As String
        ' Manhom is nvarchar(10) here but nvarchar(30) in San_Pham. A group code of 11 to 30
        ' characters therefore fits a product row, but inserting it here fails with a truncation
        ' error.
        st = "Create table [Thue_VAT]([ID][int] IDENTITY (1,1) NOT NULL Primary Key,[Manhom][nvarchar](10) NULL,[Tylethue][Float] NULL)"
        Sqlcmd.CommandText = st
        Connection_db.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        Connection_db.Open()
        Sqlcmd.Connection = Connection_db
        Try
            Sqlcmd.ExecuteNonQuery()
            Sqlcmd.Dispose()
        Catch e As System.Exception
            MsgBox(e.Message.ToString)
            Sqlcmd.Dispose()
        End Try
        Connection_db.Close()
    End Function
    Public Function tb_Thong_Ke_Login()
        Dim Connection_db As New SqlConnection
        Dim Sqlcmd As New SqlCommand
        Dim st As String
        ' The columns are spelled CoputerName and CoputerIP, while rpt_TKtruycap uses ComputerIP,
        ' so statements moving data between the two must name each column exactly as written.
        st = "Create table [Thong_Ke_Login]([ID][int] IDENTITY (1,1) NOT NULL Primary Key,[Username][nvarchar](50) NULL,[CoputerName][nvarchar](50) NULL,[CoputerIP][nvarchar](50) NULL,[Ngay][Datetime] NULL,[Giothoat][Datetime] NULL)"
        Sqlcmd.CommandText = st
        Connection_db.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        Connection_db.Open()
        Sqlcmd.Connection = Connection_db
        Try
            Sqlcmd.ExecuteNonQuery()
            Sqlcmd.Dispose()
        Catch e As System.Exception
            MsgBox(e.Message.ToString)
            Sqlcmd.Dispose()
        End Try
        Connection_db.Close()
    End Function
    Public Function tb_Ten_Menu_Baocao()
        Dim Connection_db As New SqlConnection
        Dim Sqlcmd As New SqlCommand
        Dim st As String
        ' Tel and Fax are char(10), a fixed width. A 7-character number is stored padded with
        ' three trailing spaces, and a value longer than 10 characters is rejected.
        st = "Create table [Ten_Menu_Baocao]([ID][int] IDENTITY (1,1) NOT NULL Primary Key,[Tenct][nvarchar](200) NULL,[diachi][nvarchar](200) NULL,[Tel][char](10) NULL,[Fax][char](10) NULL)"
        Sqlcmd.CommandText = st
        Connection_db.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        Connection_db.Open()
        Sqlcmd.Connection = Connection_db
        Try
            Sqlcmd.ExecuteNonQuery()
            Sqlcmd.Dispose()
        Catch e As System.Exception
            MsgBox(e.Message.ToString)
            Sqlcmd.Dispose()
        End Try
        Connection_db.Close()
    End Function
    Public Function tb_Tai_San_Co_dinh()
        Dim Connection_db As New SqlConnection
        Dim Sqlcmd As New SqlCommand
        Dim st As String
        ' Soluong and Sonamsd are smallint, limited to -32768 through 32767. NguyenGia, TyleKH,
        ' GiatriKh and Giatriconlai are float, and nothing in the schema derives one from another.
        st = "Create table [Tai_San_Co_dinh]([ID][int] IDENTITY (1,1) NOT NULL Primary Key,[MaTS][nvarchar](30) NULL,[TenTS][nvarchar](50) NULL,[Ngay][Datetime] NULL,[Soluong][Smallint] NULL,"
        st = st & " [Noisudung][nvarchar](30) NULL,[Sonamsd][Smallint] NULL,[NoiSX][nvarchar](30) NULL,[NguyenGia][FLoat] NULL,[TyleKH][FLoat] NULL,[GiatriKh][FLoat] NULL,[Giatriconlai][FLoat] NULL,[Diengiai][nvarchar](30) NULL,[Ngaykhhet][Datetime] NULL)"
        Sqlcmd.CommandText = st
        Connection_db.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        Connection_db.Open()
        Sqlcmd.Connection = Connection_db
        Try
            Sqlcmd.ExecuteNonQuery()
            Sqlcmd.Dispose()
        Catch e As System.Exception
            MsgBox(e.Message.ToString)
            Sqlcmd.Dispose()
        End Try
        Connection_db.Close()
    End Function
    Public Function tb_Tai_Khoan()
        Dim Connection_db As New SqlConnection
        Dim Sqlcmd As New SqlCommand
        Dim st As String
        ' CapTk is bit, so it accepts only 0, 1 or NULL, and any nonzero number stored there
        ' becomes 1.
        st = "Create table [Tai_Khoan]([ID][bigint] IDENTITY (1,1) NOT NULL Primary Key,[MaTk][nvarchar](50) NULL,[TenTk][nvarchar](50) NULL,[CapTk][bit] NULL)"
        Sqlcmd.CommandText = st
        Connection_db.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        Connection_db.Open()
        Sqlcmd.Connection = Connection_db
        Try
            Sqlcmd.ExecuteNonQuery()
            Sqlcmd.Dispose()
        Catch e As System.Exception
            MsgBox(e.Message.ToString)
            Sqlcmd.Dispose()
        End Try
        Connection_db.Close()
    End Function
    Public Function tb_San_Pham()
        Dim Connection_db As New SqlConnection
        Dim Sqlcmd As New SqlCommand
        Dim st As String
        st = "Create table [San_Pham]([ID][bigint] IDENTITY (1,1) NOT NULL Primary Key,[MaSP][nvarchar](30) NULL,[Manhom][nvarchar](30) NULL,[TenSp][nvarchar](50) NULL,"
        ' Toncuoi, Dongia and VAT are nvarchar(50) here, unlike the float columns of the same
        ' names in Ton_Kho. Arithmetic on them therefore needs CAST or CONVERT, and ORDER BY
        ' compares text, so '10' sorts before '9' because '1' comes before '9'.
        st = st & "[DonVT][nvarchar](30) NULL,[Mota][nvarchar](100) NULL,[Toncuoi][nvarchar](50) NULL,[Dongia][nvarchar](50) NULL,[VAT][nvarchar](50) NULL)"
        Sqlcmd.CommandText = st
        Connection_db.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        Connection_db.Open()
        Sqlcmd.Connection = Connection_db
        Try
            Sqlcmd.ExecuteNonQuery()
            Sqlcmd.Dispose()
        Catch e As System.Exception
            MsgBox(e.Message.ToString)
            Sqlcmd.Dispose()
        End Try
        Connection_db.Close()
    End Function
    Public Function tb_rpt_TonKho()
        Dim Connection_db As New SqlConnection
        Dim Sqlcmd As New SqlCommand
        Dim st As String
        ' Ton_Kho keeps Tondau and Toncuoi as float, so inserting a value of 2.5 from there into
        ' these bigint columns stores 2, because float-to-integer conversion drops the fraction.
        st = "Create table [rpt_TonKho]([ID][bigint] IDENTITY (1,1) NOT NULL Primary Key,[MaSP][nvarchar](50) NULL,[TenSP][nvarchar](50) NULL,[Tondau][bigint] NULL,"
        ' Quantities are whole bigint numbers, while Dongia and Tonvon keep fractions as float.
        st = st & "[SLNhap][bigint]NULL,[SLXuat][bigint]NULL,[Toncuoi][bigint]NULL,[Dongia][float] NULL,[Tonvon][float] NULL)"
        Sqlcmd.CommandText = st
        Connection_db.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        Connection_db.Open()
        Sqlcmd.Connection = Connection_db
        Try
            Sqlcmd.ExecuteNonQuery()
            Sqlcmd.Dispose()
        Catch e As System.Exception
            MsgBox(e.Message.ToString)
            Sqlcmd.Dispose()
        End Try
        Connection_db.Close()
    End Function
    Public Function tb_rpt_TKtruycap()
        Dim Connection_db As New SqlConnection
        Dim Sqlcmd As New SqlCommand
        Dim st As String
        ' ComputerIP is nvarchar(30) here against nvarchar(50) in Thong_Ke_Login, so an address
        ' string of 31 to 50 characters there does not fit here.
        st = "Create table [rpt_TKtruycap]([ID][bigint] IDENTITY (1,1) NOT NULL Primary Key,[Username][nvarchar](50) NULL,[ComputerIP][nvarchar](30) NULL,[NgayTruyCap][datetime] NULL,"
        st = st & "[Ngaythoat][Datetime]NULL)"
        Sqlcmd.CommandText = st
        Connection_db.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        Connection_db.Open()
        Sqlcmd.Connection = Connection_db
        Try
            Sqlcmd.ExecuteNonQuery()
            Sqlcmd.Dispose()
        Catch e As System.Exception
            MsgBox(e.Message.ToString)
            Sqlcmd.Dispose()
        End Try
        Connection_db.Close()
    End Function
    Public Function tb_rpt_TKTon_Quy()
        Dim Connection_db As New SqlConnection
        Dim Sqlcmd As New SqlCommand
        Dim st As String
        st = "Create table [rpt_TKTon_Quy]([ID][bigint] IDENTITY (1,1) NOT NULL Primary Key,[Tenquy][nvarchar](50) NULL,[TondauVND][float] NULL,[ThuVND][float] NULL,"
        ' The same eight balance columns as Ton_quy appear, but with VND first and USD second.
        ' Maquy comes last and is nvarchar(50), so filling this table from Ton_quy must match
        ' columns by name, not by position.
        st = st & "[ChiVND][float]NULL,[ToncuoiVND][float]NULL,[TondauUSD][float] NULL,[ThuUSD][float]NULL,[ChiUSD][float]NULL,[ToncuoiUSD][float]NULL,[Maquy][nvarchar](50) NULL)"
        Sqlcmd.CommandText = st
        Connection_db.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        Connection_db.Open()
        Sqlcmd.Connection = Connection_db
        Try
            Sqlcmd.ExecuteNonQuery()
            Sqlcmd.Dispose()
        Catch e As System.Exception
            MsgBox(e.Message.ToString)
            Sqlcmd.Dispose()
        End Try
        Connection_db.Close()
    End Function
    Public Function tb_rpt_TK_Congno_DV()
        Dim Connection_db As New SqlConnection
        Dim Sqlcmd As New SqlCommand
        Dim st As String
        ' Sophieu is nvarchar(20) here, whereas rpt_ThongkeXN and rpt_ThongkeTC store Sophieu as
        ' bigint. Comparing them converts the text to bigint, and a non-numeric value makes that
        ' comparison fail.
        st = "Create table [rpt_TK_Congno_DV]([ID][bigint] IDENTITY (1,1) NOT NULL Primary Key,[Ngay][Datetime] NULL,[Sophieu][nvarchar](20)NULL,[Maphieu][nvarchar](20) NULL,"
        st = st & "[Tenkh][nvarchar](50) NULL,[PSNo][float]NULL,[PSCo][float] NULL,[Tonno][float]NULL)"
        Sqlcmd.CommandText = st
        Connection_db.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        Connection_db.Open()
        Sqlcmd.Connection = Connection_db
        Try
            Sqlcmd.ExecuteNonQuery()
            Sqlcmd.Dispose()
        Catch e As System.Exception
            MsgBox(e.Message.ToString)
            Sqlcmd.Dispose()
        End Try
        Connection_db.Close()
    End Function
    Public Function tb_rpt_ThongkeXN()
        Dim Connection_db As New SqlConnection
        Dim Sqlcmd As New SqlCommand
        Dim st As String
        st = "Create table [rpt_ThongkeXN]([ID][int] IDENTITY (1,1) NOT NULL Primary Key,[Sophieu][bigint]NULL,[Ngay][Datetime] NULL,[MaXN][nvarchar](10) NULL,"
        ' Huy is bit, so it holds 0, 1 or NULL. Makh is char(10) and is padded to ten characters,
        ' while rpt_ThongKeLai stores Makh as nvarchar(50).
        st = st & "[VAT][float]NULL,[Quydoi][float]NULL,[Tienhang][float] NULL,[Hoten][nvarchar](50)NULL,Huy [bit] Null,[Tendv][nvarchar](100)NULL,[Tenkho][nvarchar](50)NULL,[Makh][char](10)NULL)"
        Sqlcmd.CommandText = st
        Connection_db.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        Connection_db.Open()
        Sqlcmd.Connection = Connection_db
        Try
            Sqlcmd.ExecuteNonQuery()
            Sqlcmd.Dispose()
        Catch e As System.Exception
            MsgBox(e.Message.ToString)
            Sqlcmd.Dispose()
        End Try
        Connection_db.Close()
    End Function
    Public Function tb_rpt_ThongkeTC()
        Dim Connection_db As New SqlConnection
        Dim Sqlcmd As New SqlCommand
        Dim st As String
        st = "Create table [rpt_ThongkeTC]([ID][int] IDENTITY (1,1) NOT NULL Primary Key,[Sophieu][bigint]NULL,[Ngay][Datetime] NULL,[MaTC][nvarchar](30) NULL,"
        ' Amounts are split into SotienVND and SotienUSD with Tygia beside them, all float.
        ' IDsophieu is a separate int column next to the bigint Sophieu.
        st = st & "[Tendv][nvarchar](50)NULL,[Tenkh][nvarchar](50)NULL,[SotienVND][float]NULL,[SotienUSD][float]NULL,[Tygia][float] NULL,[Quyettoan][float] NULL,[Quydoi][float] NULL,[Maquy][nvarchar](30)NULL,[IDsophieu][int] Null)"
        Sqlcmd.CommandText = st
        Connection_db.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        Connection_db.Open()
        Sqlcmd.Connection = Connection_db
        Try
            Sqlcmd.ExecuteNonQuery()
            Sqlcmd.Dispose()
        Catch e As System.Exception
            MsgBox(e.Message.ToString)
            Sqlcmd.Dispose()
        End Try
        Connection_db.Close()
    End Function
    Public Function tb_rpt_ThongKeLai()
        Dim Connection_db As New SqlConnection
        Dim Sqlcmd As New SqlCommand
        Dim st As String
        ' Sophieu is nvarchar(50) here, unlike the bigint Sophieu of rpt_ThongkeXN and
        ' rpt_ThongkeTC. Every code column in this table is nvarchar(50), and the seven amount
        ' columns from Tienhang to VonNhapLai are float.
        st = "Create table [rpt_ThongKeLai]([ID][int] IDENTITY (1,1) NOT NULL Primary Key,[Sophieu][nvarchar](50)NULL,[Ngay][Datetime] NULL,[Tendv][nvarchar](50) NULL,[MaXN][nvarchar](50) NULL,[Username][nvarchar](50) NULL,[Makh][nvarchar](50) NULL,[Makho][nvarchar](50) NULL,"
        st = st & "[Tienhang][float]NULL,[VAT][float]NULL,[Doanh_So][float] NULL,[Nhaplai][float] NULL,[Giavon][float] NULL,[Lai][float] NULL,[VonNhapLai][float] NULL)"
        Sqlcmd.CommandText = st
        Connection_db.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        Connection_db.Open()
        Sqlcmd.Connection = Connection_db
        Try
            Sqlcmd.ExecuteNonQuery()
            Sqlcmd.Dispose()
        Catch e As System.Exception
            MsgBox(e.Message.ToString)
            Sqlcmd.Dispose()
        End Try
        Connection_db.Close()
    End Function
End Class
