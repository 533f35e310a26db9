' Creates twenty tables in the Ketoan1 database on the server named by ServerNameVar, with one
' public function per table. Each function follows the same path. It concatenates a CREATE TABLE
' statement, builds a connection string from ServerNameVar, P_Username and P_Password, and opens a
' fresh connection. It then runs the statement with ExecuteNonQuery and disposes the command and
' connection. The functions share only those three values and declare no foreign keys, so they can
' be called in any order, but a second call for the same table fails because the table already
' exists.
Imports System.Data.SqlClient
Partial Public Class TaoCSDL
    ''' <summary>
    ''' Declared without As, so it returns Object. No return value is ever assigned, so every call
    ''' returns Nothing whether the table was created or not, and a caller learns of a failure only
    ''' through the message box.
    ''' </summary>
    Public Function tb_rpt_TheKho()
        Dim Conn As New SqlConnection
        Dim MyCm As New SqlCommand
        Dim sSQL As String
        ' The statement is built in two pieces. The first piece ends with a comma and the second
        ' starts directly with SLNhap, so that trailing comma is what separates Makho from SLNhap.
        ' The table has no key, so identical rows are accepted.
        sSQL = "Create table [rpt_TheKho]([Ngay][Datetime] NULL,[Sophieu][bigint] NULL,[MaXN][nvarchar](10) NULL,[TenDV][nvarchar](50) NULL,[TenKh][nvarchar](30) NULL,[Makho][nvarchar](10) NULL,"
        sSQL += "[SLNhap][float]NULL,[SLXuat][float]NULL)"
        MyCm.CommandText = sSQL
        ' Database is fixed to Ketoan1, so the table is created there whatever catalog the login
        ' defaults to. A new connection is built for each call and is not shared between
        ' functions.
        Conn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        ' Open runs before the Try, so if the server can't be reached or refuses the credentials,
        ' the exception is not caught here. It goes straight to the caller, with no message box.
        Conn.Open()
        MyCm.Connection = Conn
        ' Exit Function inside the Try still runs the Finally block, so the connection is disposed
        ' on success as well as after the Catch.
        Try
            MyCm.ExecuteNonQuery()
            MyCm.Dispose()
            Exit Function
        Catch ex As Exception
            ' Any failure of the statement, such as the table already existing, ends here. The
            ' message is shown and the function returns normally, so a caller running several of
            ' these functions in a row carries on past a failed one.
            MsgBox(ex.Message.ToString)
            MyCm.Dispose()
        Finally
            Conn.Dispose()
        End Try
    End Function
    Public Function tb_rpt_TaisanCDDN()
        Dim Conn As New SqlConnection
        Dim MyCm As New SqlCommand
        Dim sSQL As String
        ' ID is IDENTITY(1,1), so inserts leave it out and the server numbers rows 1, 2, 3 and so
        ' on. Soluong is smallint, limited to -32768 through 32767. Noisx and Noisudung are fixed
        ' char(10), so a stored value of three characters comes back padded with seven spaces.
        sSQL = "Create table [rpt_TaisanCDDN]([ID][int] IDENTITY (1,1) NOT NULL Primary Key,[tents][nvarchar](50) NULL,[Ngay][Datetime] NULL,[Nguyengia][float] NULL,[Soluong][smallint] NULL,[Tylekhauhao][float] NULL,[GiatriKH][float] NULL,[Giatriconlai][float] NULL,[Ngaykhhet][Datetime] NULL,"
        sSQL += "[Mats][nvarchar](50) NULL,[Noisx][char](10) NULL,[Noisudung][char](10) NULL,[Sonamsudung][float] NULL)"
        MyCm.CommandText = sSQL
        Conn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        Conn.Open()
        MyCm.Connection = Conn
        Try
            MyCm.ExecuteNonQuery()
            MyCm.Dispose()
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            MyCm.Dispose()
        Finally
            Conn.Dispose()
        End Try
    End Function
    Public Function tb_rpt_HoachToanVDN()
        Dim Conn As New SqlConnection
        Dim MyCm As New SqlCommand
        Dim sSQL As String
        ' All amount columns and Tygia are float, an approximate type. Sums or products of these
        ' values, such as an amount times a rate, can carry small rounding differences.
        sSQL = "Create table [rpt_HoachToanVDN]([ID][int] IDENTITY (1,1) NOT NULL Primary Key,[Vonbangtien][float] NULL,[Vonhangton][float] NULL,[Vonduno][float] NULL,[Voncodinh][float] NULL,[VonUSD][float] NULL,[VonVND][float] NULL,[Tygia][float] NULL,[Ngay1][Datetime] NULL)"
        MyCm.CommandText = sSQL
        Conn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        Conn.Open()
        MyCm.Connection = Conn
        Try
            MyCm.ExecuteNonQuery()
            MyCm.Dispose()
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            MyCm.Dispose()
        Finally
            Conn.Dispose()
        End Try
    End Function
    Public Function tb_rpt_doanhso()
        Dim Conn As New SqlConnection
        Dim MyCm As New SqlCommand
        Dim sSQL As String
        ' ID is bigint IDENTITY, unlike the int IDENTITY of rpt_TaisanCDDN, so its numbering can
        ' run past 2,147,483,647.
        sSQL = "Create table [rpt_doanhso]([ID][bigint] IDENTITY (1,1) NOT NULL Primary Key,[Username][nvarchar](20) NULL,[Hoten][nvarchar](30) NULL,[doanhso][float] NULL,[giavon][float] NULL,[lai][float] NULL,[tyle][float] NULL)"
        MyCm.CommandText = sSQL
        Conn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        Conn.Open()
        MyCm.Connection = Conn
        Try
            MyCm.ExecuteNonQuery()
            MyCm.Dispose()
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            MyCm.Dispose()
        Finally
            Conn.Dispose()
        End Try
    End Function
    Public Function tb_rpt_congno_Sodu()
        Dim Conn As New SqlConnection
        Dim MyCm As New SqlCommand
        Dim sSQL As String
        ' Makh here is nvarchar(20), while rpt_CongNo1 and rpt_CongNo4 use nvarchar(10) for the
        ' same column name. A code of 11 to 20 characters fits this table but not those two.
        sSQL = "Create table [rpt_congno_Sodu]([ID][int] IDENTITY (1,1) NOT NULL Primary Key,[Makh][nvarchar](20) NULL,[Tenkh][nvarchar](50) NULL,[Nobandau1][float] NULL,[Tongno][float] NULL,[Tongtra][float] NULL,[Tonno][float] NULL)"
        MyCm.CommandText = sSQL
        Conn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        Conn.Open()
        MyCm.Connection = Conn
        Try
            MyCm.ExecuteNonQuery()
            MyCm.Dispose()
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            MyCm.Dispose()
        Finally
            Conn.Dispose()
        End Try
    End Function
    Public Function tb_rpt_CongNo5()
        Dim Conn As New SqlConnection
        Dim MyCm As New SqlCommand
        Dim sSQL As String
        ' Madv is the primary key, so it must not be NULL and each code appears once. A second
        ' insert with the same Madv fails with a key violation.
        sSQL = "Create table [rpt_CongNo5]([Madv][nvarchar](10) NOT NULL Primary Key,[TenVT][nvarchar](30) NULL,[Tendv][nvarchar](50) NULL,[Tongno][float] NULL,[Tongtra][float] NULL,[Tonno][float] NULL)"
        MyCm.CommandText = sSQL
        Conn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        Conn.Open()
        MyCm.Connection = Conn
        Try
            MyCm.ExecuteNonQuery()
            MyCm.Dispose()
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            MyCm.Dispose()
        Finally
            Conn.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Same connection, error handling and Nothing result as the functions above. Only the
    ''' statement differs.
    ''' </summary>
    Public Function tb_rpt_CongNo4()
        Dim Conn As New SqlConnection
        Dim MyCm As New SqlCommand
        Dim sSQL As String
        ' Tenkh is NOT NULL, so a NULL name is rejected. The table has no primary key, so one
        ' customer name may appear on several rows.
        sSQL = "Create table [rpt_CongNo4]([Tenkh][nvarchar](50) NOT NULL,[Makh][nvarchar](10) NULL,[Ngay][Datetime] NULL,[maphieu][nvarchar](10) NULL,[lydo][nvarchar](50) NULL,[Loaiphieu][Smallint] NULL,[PSCo][float] NULL,[PSNo][float] NULL)"
        MyCm.CommandText = sSQL
        Conn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        Conn.Open()
        MyCm.Connection = Conn
        Try
            MyCm.ExecuteNonQuery()
            MyCm.Dispose()
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            MyCm.Dispose()
        Finally
            Conn.Dispose()
        End Try
    End Function
    Public Function tb_rpt_CongNo2()
        Dim Conn As New SqlConnection
        Dim MyCm As New SqlCommand
        Dim sSQL As String
        ' ID has no IDENTITY, so whoever inserts must supply a distinct, non-NULL ID for every
        ' row. Sophieu is bigint, as in the voucher tables.
        sSQL = "Create table [rpt_CongNo2]([ID][int] NOT NULL Primary Key,[Ngay][Datetime] NULL,[Sophieu][bigint]NULL,[maphieu][nvarchar](10) NULL,[lydo][nvarchar](50) NULL,[PSCo][float] NULL,[PSNo][float] NULL)"
        MyCm.CommandText = sSQL
        Conn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        Conn.Open()
        MyCm.Connection = Conn
        Try
            MyCm.ExecuteNonQuery()
            MyCm.Dispose()
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            MyCm.Dispose()
        Finally
            Conn.Dispose()
        End Try
    End Function
    Public Function tb_rpt_CongNo1()
        Dim Conn As New SqlConnection
        Dim MyCm As New SqlCommand
        Dim sSQL As String
        ' MaKH is the primary key, so the table holds at most one row per customer code and
        ' rejects a NULL code.
        sSQL = "Create table [rpt_CongNo1]([MaKH][nvarchar](10) NOT NULL Primary Key,[TenKH][nvarchar](50) NULL,[Tongno][float] NULL,[Tongtra][float] NULL,[Tonno][float] NULL)"
        MyCm.CommandText = sSQL
        Conn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        Conn.Open()
        MyCm.Connection = Conn
        Try
            MyCm.ExecuteNonQuery()
            MyCm.Dispose()
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            MyCm.Dispose()
        Finally
            Conn.Dispose()
        End Try
    End Function
    Public Function tb_rpt_CongNo()
        Dim Conn As New SqlConnection
        Dim MyCm As New SqlCommand
        Dim sSQL As String
        ' ID is the key but Madv is not, so unlike rpt_CongNo5 the same Madv may appear on several
        ' rows. Those rows are told apart only by the ID the inserting code supplies, since there
        ' is no IDENTITY.
        sSQL = "Create table [rpt_CongNo]([ID][int] NOT NULL Primary Key,[Madv][nvarchar](10) NULL,[Tendv][nvarchar](50) NULL,[Tongno][float] NULL,[Tongtra][float] NULL,[Tonno][float] NULL)"
        MyCm.CommandText = sSQL
        Conn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        Conn.Open()
        MyCm.Connection = Conn
        Try
            MyCm.ExecuteNonQuery()
            MyCm.Dispose()
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            MyCm.Dispose()
        Finally
            Conn.Dispose()
        End Try
    End Function
    Public Function tb_Quoc_gia()
        Dim Conn As New SqlConnection
        Dim MyCm As New SqlCommand
        Dim sSQL As String
        ' ID has no IDENTITY, so each insert must supply a new ID. MaQg carries no unique
        ' constraint, so duplicate codes are accepted.
        sSQL = "Create table [Quoc_gia]([ID][int] NOT NULL Primary Key,[MaQg][nvarchar](10) NULL,[TenQg][nvarchar](50) NULL)"
        MyCm.CommandText = sSQL
        Conn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        Conn.Open()
        MyCm.Connection = Conn
        Try
            MyCm.ExecuteNonQuery()
            MyCm.Dispose()
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            MyCm.Dispose()
        Finally
            Conn.Dispose()
        End Try
    End Function
    Public Function tb_Phong_Ban()
        Dim Conn As New SqlConnection
        Dim MyCm As New SqlCommand
        Dim sSQL As String
        ' MaPhong is nvarchar(10) here, but Nguoi_Su_Dung.MaPhong is nvarchar(30). A code longer
        ' than ten characters fits a user row but not this table.
        sSQL = "Create table [Phong_Ban]([ID][int] NOT NULL Primary Key,[MaPhong][nvarchar](10) NULL,[TenPhong][nvarchar](50) NULL,[GhiChu][nvarchar](100) NULL)"
        MyCm.CommandText = sSQL
        Conn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        Conn.Open()
        MyCm.Connection = Conn
        Try
            MyCm.ExecuteNonQuery()
            MyCm.Dispose()
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            MyCm.Dispose()
        Finally
            Conn.Dispose()
        End Try
    End Function
    Public Function tb_Phieu_xuat_nhap()
        Dim Conn As New SqlConnection
        Dim MyCm As New SqlCommand
        Dim sSQL As String
        ' Loaiphieu is bit, so it holds only 0, 1 or NULL. rpt_CongNo4 stores a Loaiphieu column
        ' as smallint, so values copied from here fit there, but only 0 and 1 fit back. The
        ' trailing space after MaXN's comma has no effect on the statement.
        sSQL = "Create table [Phieu_xuat_nhap]([IDPhieuXN][bigint] IDENTITY (1,1) NOT NULL Primary Key,[Sophieu][bigint] NULL,[Loaiphieu][bit] NULL,[Ngay][Datetime] NULL,[MaXN][nvarchar](10) NULL, "
        ' Madv and Makh are nvarchar(30), while Makho, TKNo and TKCo are nvarchar(10), so each
        ' column width bounds the codes that can be stored.
        sSQL += "[Makho][nvarchar](10) NULL,[Madv][nvarchar](30) NULL,[Makh][nvarchar](30) NULL,[TKNo][nvarchar](10) NULL,[TKCo][nvarchar](10) NULL,[TienUSD][FLoat] NULL,[Tygia][FLoat] NULL,"
        ' Ghichu is nvarchar(3000), within the 4000-character limit for a sized nvarchar. Huy is
        ' bit, holding 0, 1 or NULL.
        sSQL += "[VAT][FLoat] NULL,[Quydoi][FLoat] NULL,[Giavon][FLoat] NULL,[Nguoinhap][nvarchar](30) NULL,[Ghichu][nvarchar](3000) NULL,[Huy][bit] NULL)"
        MyCm.CommandText = sSQL
        Conn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        Conn.Open()
        MyCm.Connection = Conn
        Try
            MyCm.ExecuteNonQuery()
            MyCm.Dispose()
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            MyCm.Dispose()
        Finally
            Conn.Dispose()
        End Try
    End Function
    Public Function tb_Phieu_Thu_Chi()
        Dim Conn As New SqlConnection
        Dim MyCm As New SqlCommand
        Dim sSQL As String
        ' IDSophieu is int IDENTITY, whereas Phieu_xuat_nhap numbers its rows with bigint. Sophieu
        ' is a separate bigint column with no unique constraint, so one number can appear on
        ' several rows.
        sSQL = "Create table [Phieu_Thu_Chi]([IDSophieu][int] IDENTITY (1,1) NOT NULL Primary Key,[Sophieu][bigint] NULL,[Loaiphieu][bit] NULL,[Tiengui][bit] NULL,[Ngay][Datetime] NULL,[MaTC][nvarchar](30) NULL, "
        sSQL += "[Makh][nvarchar](30) NULL,[Madv][nvarchar](30) NULL,[Maquy][nvarchar](10) NULL,[SotienUSD][FLoat] NULL,[Tygia][FLoat] NULL,[SotienVND][FLoat] NULL,[Quydoi][FLoat] NULL,[NguoiNhap][nvarchar](30) NULL,"
        ' TC and NVTC are free nvarchar(30) columns. Like Huy in the other voucher table, Huy here
        ' is a bit holding 0, 1 or NULL.
        sSQL += "[NVTC][nvarchar](30) NULL,[Ghichu][nvarchar](3000) NULL,[Huy][bit] NULL,[TC][nvarchar](30) NULL)"
        MyCm.CommandText = sSQL
        Conn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        Conn.Open()
        MyCm.Connection = Conn
        Try
            MyCm.ExecuteNonQuery()
            MyCm.Dispose()
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            MyCm.Dispose()
        Finally
            Conn.Dispose()
        End Try
    End Function
    Public Function tb_Phan_Quyen()
        Dim Conn As New SqlConnection
        Dim MyCm As New SqlCommand
        Dim sSQL As String
        ' Ma_Cn is nvarchar(30), the same width as Nhom_Quyen.Ma_Cn, so a code stored here also
        ' fits that table's column.
        sSQL = "Create table [Phan_Quyen]([ID][int] NOT NULL Primary Key,[Ma_Cn][nvarchar](30) NULL,[Ten_Cnang][nvarchar](50) NULL)"
        MyCm.CommandText = sSQL
        Conn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        Conn.Open()
        MyCm.Connection = Conn
        Try
            MyCm.ExecuteNonQuery()
            MyCm.Dispose()
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            MyCm.Dispose()
        Finally
            Conn.Dispose()
        End Try
    End Function
    Public Function tb_No_Ban_Dau()
        Dim Conn As New SqlConnection
        Dim MyCm As New SqlCommand
        Dim sSQL As String
        ' Makh is nvarchar(50), wider than the nvarchar(30) Makh of Phieu_xuat_nhap and
        ' Phieu_Thu_Chi. A code of 31 to 50 characters fits here but not in those tables.
        sSQL = "Create table [No_Ban_Dau]([ID][int] NOT NULL Primary Key,[Ngay][Datetime] NULL,[Madv][nvarchar](30) NULL,[Makh][nvarchar](50) NULL,[NoBanDau][FLoat] NULL)"
        MyCm.CommandText = sSQL
        Conn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        Conn.Open()
        MyCm.Connection = Conn
        Try
            MyCm.ExecuteNonQuery()
            MyCm.Dispose()
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            MyCm.Dispose()
        Finally
            Conn.Dispose()
        End Try
    End Function
    Public Function tb_Nhom_Sp()
        Dim Conn As New SqlConnection
        Dim MyCm As New SqlCommand
        Dim sSQL As String
        ' ID is supplied by the inserting code, as there is no IDENTITY. MaNhom carries no unique
        ' constraint, so duplicate group codes are accepted.
        sSQL = "Create table [Nhom_Sp]([ID][int] NOT NULL Primary Key,[MaNhom][nvarchar](30) NULL,[TenNhom][nvarchar](50) NULL,[Mota][nvarchar](200) NULL)"
        MyCm.CommandText = sSQL
        Conn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        Conn.Open()
        MyCm.Connection = Conn
        Try
            MyCm.ExecuteNonQuery()
            MyCm.Dispose()
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            MyCm.Dispose()
        Finally
            Conn.Dispose()
        End Try
    End Function
    Public Function tb_Nhom_Quyen()
        Dim Conn As New SqlConnection
        Dim MyCm As New SqlCommand
        Dim sSQL As String
        ' Quyen_Form is only nvarchar(10), while Nhom_NSD.Quyen holds up to 2000 characters, so
        ' values move from the wider column to this one only if they are ten characters or fewer.
        sSQL = "Create table [Nhom_Quyen]([ID][int] NOT NULL Primary Key,[Ma_nhom][nvarchar](30) NULL,[Ma_Cn][nvarchar](30) NULL,[Quyen_Form][nvarchar](10) NULL)"
        MyCm.CommandText = sSQL
        Conn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        Conn.Open()
        MyCm.Connection = Conn
        Try
            MyCm.ExecuteNonQuery()
            MyCm.Dispose()
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            MyCm.Dispose()
        Finally
            Conn.Dispose()
        End Try
    End Function
    Public Function tb_Nhom_NSD()
        Dim Conn As New SqlConnection
        Dim MyCm As New SqlCommand
        Dim sSQL As String
        ' Ma_nhom is nvarchar(30), the same width as Nhom_Quyen.Ma_nhom and Nguoi_Su_Dung.MaNhom,
        ' so a code fits all three columns.
        sSQL = "Create table [Nhom_NSD]([ID][int] NOT NULL Primary Key,[Ma_nhom][nvarchar](30) NULL,[Ten_nhom][nvarchar](50) NULL,[Quyen][nvarchar](2000) NULL)"
        MyCm.CommandText = sSQL
        Conn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        Conn.Open()
        MyCm.Connection = Conn
        Try
            MyCm.ExecuteNonQuery()
            MyCm.Dispose()
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            MyCm.Dispose()
        Finally
            Conn.Dispose()
        End Try
    End Function
    Public Function tb_Nguoi_Su_Dung()
        Dim Conn As New SqlConnection
        Dim MyCm As New SqlCommand
        Dim sSQL As String
        ' Username carries no unique constraint, so the table accepts two rows with the same name.
        ' Any uniqueness has to be kept by the code that inserts rows.
        sSQL = "Create table [Nguoi_Su_Dung]([ID][int] NOT NULL Primary Key,[Hoten][nvarchar](50) NULL,[Username][nvarchar](30) NULL,[Password][nvarchar](100) NULL,[MaPhong][nvarchar](30) NULL,[MaNhom][nvarchar](30) NULL,[GhiChu][nvarchar](50) NULL)"
        MyCm.CommandText = sSQL
        Conn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        Conn.Open()
        MyCm.Connection = Conn
        Try
            MyCm.ExecuteNonQuery()
            MyCm.Dispose()
            Exit Function
        Catch ex As Exception
            ' As in every function here, an error such as an existing Nguoi_Su_Dung table is
            ' reported only by message box. Nothing is returned, just as on success.
            MsgBox(ex.Message.ToString)
            MyCm.Dispose()
        Finally
            ' Runs on both the success and error paths, so the connection opened above is released
            ' once per call.
            Conn.Dispose()
        End Try
    End Function
End Class
