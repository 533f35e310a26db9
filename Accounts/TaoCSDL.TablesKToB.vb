' Creates part of an accounting database schema on SQL Server. Each method sends one CREATE TABLE
' or CREATE PROCEDURE statement to the Ketoan1 database and shows any server error in a message
' box. Every method follows the same steps: build the statement, build a connection string from
' ServerNameVar, P_Username and P_Password, open the connection, execute, and close the connection
' in Finally. The methods share no state and each opens its own connection, so they can run in any
' order. The tables that the two procedures read and write must exist before those procedures are
' executed. No method has a Return statement, so callers always receive Nothing.
Imports System.Data.SqlClient
Imports _db
Imports System.Windows.Forms
Partial Public Class TaoCSDL
    ''' <summary>
    ''' Creates kho_Hang. ID has no IDENTITY, so every insert must supply its own unique ID. A
    ''' second call fails because the table already exists; the server's error text is shown in a
    ''' message box instead of being thrown.
    ''' </summary>
    Function tb_kho_Hang()
        Dim Cnn As New SqlConnection
        Dim Cmd As New SqlCommand
        ' Square brackets delimit each name and type, so SQL Server accepts them without a space
        ' between them, as in [ID][int]. All columns except ID are nullable, so a row needs only
        ' its key.
        Dim Str As String = "Create table [kho_Hang](" & _
                         "[ID][int] NOT NULL" & _
                         " Primary Key," & _
                         "[Makho][nvarchar](30) NULL," & _
                         "[TenKho][nvarchar](50) NULL," & _
                         "[DiaChi][nvarchar](50) NULL," & _
                         "[TenThuKho][nvarchar](50) NULL)"
        cmd.CommandText = Str
        ' The server and login are read each time the method is called, so they must be set before
        ' any of these methods runs. Because UID and PWD are given, SQL Server authentication is
        ' used. The database name Ketoan1 is fixed in every method.
        cnn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;" & "UID=" & P_Username & ";PWD=" & P_Password
        ' Open is called before Try. A connection failure, such as a bad server name or login, is
        ' not handled by the Catch below: it goes to the caller and no message box appears.
        cnn.Open()
        cmd.Connection = cnn
        Try

            ' A single CREATE statement either completes or fails as a whole, so there is nothing
            ' partial to undo. The usual error on a repeat run is that the object already exists.
            cmd.ExecuteNonQuery()
            cmd.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            ' Disposing the command here and after a successful run releases it in both paths. The
            ' connection is closed when the method returns.
            cmd.Dispose()
        Finally
            cnn.Close()
        End Try
    End Function
    ''' <summary>
    ''' Khach_Hang uses a bigint ID, unlike the int in kho_Hang, so keys above 2,147,483,647 fit
    ''' here. The caller must still supply the key.
    ''' </summary>
    Function tb_Khach_Hang()
        Dim Cnn As New SqlConnection
        Dim Cmd As New SqlCommand
        Dim Str As String = "Create table [Khach_Hang](" & _
                         "[ID][bigint] NOT NULL" & _
                         " Primary Key," & _
                         "[MaKh][nvarchar](30) NULL," & _
                         "[TenKh][nvarchar](50) NULL," & _
                         "[Dia_chi][nvarchar](200) NULL," & _
                         "[Madv][nvarchar](50) NULL," & _
                         "[Tel][nvarchar](30) NULL)"
        cmd.CommandText = Str
        cnn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;" & "UID=" & P_Username & ";PWD=" & P_Password
        cnn.Open()
        cmd.Connection = cnn
        Try

            cmd.ExecuteNonQuery()
            cmd.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            cmd.Dispose()
        Finally
            cnn.Close()
        End Try
    End Function
    ''' <summary>
    ''' Each Ket_chuyen row holds only a key and one nullable date.
    ''' </summary>
    Function tb_Ket_chuyen()
        Dim Cnn As New SqlConnection
        Dim Cmd As New SqlCommand
        Dim Str As String = "Create table [Ket_chuyen](" & _
                         "[ID][bigint] NOT NULL" & _
                         " Primary Key," & _
                         "[Ngayketchuyen][Datetime]NULL)"
        cmd.CommandText = Str
        cnn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;" & "UID=" & P_Username & ";PWD=" & P_Password
        cnn.Open()
        cmd.Connection = cnn
        Try

            cmd.ExecuteNonQuery()
            cmd.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            cmd.Dispose()
        Finally
            cnn.Close()
        End Try
    End Function
    ''' <summary>
    ''' The five amount columns are float, which is approximate binary floating point. Sums such as
    ''' 0.1 + 0.2 may not compare exactly equal to 0.3, so equality tests on these columns can miss.
    ''' </summary>
    Function tb_Hach_toan_von_DN()
        Dim Cnn As New SqlConnection
        Dim Cmd As New SqlCommand
        Dim Str As String = "Create table [Hach_toan_von_DN](" & _
                         "[ID][int] NOT NULL" & _
                         " Primary Key," & _
                         "[Ngay][Datetime]NULL," & _
                         "[Vonbangtien][FLoat] NULL," & _
                         "[Vonhangton][FLoat] NULL," & _
                         "[Vonduno][FLoat] NULL," & _
                         "[Voncodinh][FLoat] NULL," & _
                         "[Tygia][FLoat] NULL)"
        cmd.CommandText = Str
        cnn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;" & "UID=" & P_Username & ";PWD=" & P_Password
        cnn.Open()
        cmd.Connection = cnn
        Try

            cmd.ExecuteNonQuery()
            cmd.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            cmd.Dispose()
        Finally
            cnn.Close()
        End Try
    End Function
    ''' <summary>
    ''' UpdateGiaMoiIntonkho reads Masp and Gianhap from Gia_moi. Only ID is unique, so Gia_moi can
    ''' hold several price rows for the same Masp.
    ''' </summary>
    Function tb_Gia_moi()
        Dim Cnn As New SqlConnection
        Dim Cmd As New SqlCommand
        Dim Str As String = "Create table [Gia_moi](" & _
                         "[ID][int] NOT NULL" & _
                         " Primary Key," & _
                         "[Masp][nvarchar](30) NULL," & _
                         "[Gianhap][FLoat] NULL," & _
                         "[Ngay][Datetime]NULL," & _
                         "[VAT][FLoat] NULL)"
        cmd.CommandText = Str
        cnn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;" & "UID=" & P_Username & ";PWD=" & P_Password
        cnn.Open()
        cmd.Connection = cnn
        Try

            cmd.ExecuteNonQuery()
            cmd.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            cmd.Dispose()
        Finally
            cnn.Close()
        End Try
    End Function
    ''' <summary>
    ''' Don_Vi allows 100 characters for an address, while Khach_Hang allows 200 for Dia_chi. A
    ''' 150-character address fits a Khach_Hang row, but inserting it into Don_Vi fails with a
    ''' truncation error.
    ''' </summary>
    Function tb_Don_Vi()
        Dim Cnn As New SqlConnection
        Dim Cmd As New SqlCommand
        Dim Str As String = "Create table [Don_Vi](" & _
                         "[ID][int] NOT NULL" & _
                         " Primary Key," & _
                         "[Madv][nvarchar](30) NULL," & _
                         "[tenvt][nvarchar](30) NULL," & _
                         "[TenDv][nvarchar](50) NULL," & _
                         "[Diachi][nvarchar](100) NULL," & _
                         "[Tel][nvarchar](20) NULL," & _
                         "[Fax][nvarchar](20) NULL," & _
                         "[Email][nvarchar](50) NULL)"
        cmd.CommandText = Str
        cnn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;" & "UID=" & P_Username & ";PWD=" & P_Password
        cnn.Open()
        cmd.Connection = cnn
        Try

            cmd.ExecuteNonQuery()
            cmd.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            cmd.Dispose()
        Finally
            cnn.Close()
        End Try
    End Function
    ''' <summary>
    ''' Maquy here allows 30 characters, but MaQuy in TCQuy allows only 10. A 12-character fund code
    ''' fits DMQuy, but inserting it into TCQuy fails with a truncation error.
    ''' </summary>
    Function tb_DMQuy()
        Dim Cnn As New SqlConnection
        Dim Cmd As New SqlCommand
        Dim Str As String = "Create table [DMQuy](" & _
                         "[ID][int] NOT NULL" & _
                         " Primary Key," & _
                         "[Maquy][nvarchar](30) NULL," & _
                         "[Tenquy][nvarchar](50) NULL)"
        cmd.CommandText = Str
        cnn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;" & "UID=" & P_Username & ";PWD=" & P_Password
        cnn.Open()
        cmd.Connection = cnn
        Try

            cmd.ExecuteNonQuery()
            cmd.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            cmd.Dispose()
        Finally
            cnn.Close()
        End Try
    End Function
    Function tb_DM_Xuat_Nhap()
        Dim Cnn As New SqlConnection
        Dim Cmd As New SqlCommand
        Dim Str As String = "Create table [DM_Xuat_Nhap](" & _
                         "[ID][int] NOT NULL" & _
                         " Primary Key," & _
                         "[MaXN][nvarchar](10) NULL," & _
                         "[TenLoai][nvarchar](50) NULL," & _
                         "[Loai][bit]NULL," & _
                         "[Tinhgiamoi][bit]NULL)"
        cmd.CommandText = Str
        cnn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;" & "UID=" & P_Username & ";PWD=" & P_Password
        cnn.Open()
        cmd.Connection = cnn
        Try

            cmd.ExecuteNonQuery()
            cmd.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            cmd.Dispose()
        Finally
            cnn.Close()
        End Try
    End Function
    ''' <summary>
    ''' The Loai bit column accepts 0, 1 or NULL. MaTC allows 30 characters.
    ''' </summary>
    Function tb_DM_Thu_Chi()
        Dim Cnn As New SqlConnection
        Dim Cmd As New SqlCommand
        Dim Str As String = "Create table [DM_Thu_Chi](" & _
                         "[ID][int] NOT NULL" & _
                         " Primary Key," & _
                         "[MaTC][nvarchar](30) NULL," & _
                         "[TenLoaiTC][nvarchar](50) NULL," & _
                         "[Loai][bit]NULL)"
        cmd.CommandText = Str
        cnn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;" & "UID=" & P_Username & ";PWD=" & P_Password
        cnn.Open()
        cmd.Connection = cnn
        Try

            cmd.ExecuteNonQuery()
            cmd.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            cmd.Dispose()
        Finally
            cnn.Close()
        End Try
    End Function
    ''' <summary>
    ''' Dinh_ky_khau_hao is a small code-and-name table keyed by a caller-supplied int.
    ''' </summary>
    Function tb_Dinh_ky_khau_hao()
        Dim Cnn As New SqlConnection
        Dim Cmd As New SqlCommand
        Dim Str As String = "Create table [Dinh_ky_khau_hao](" & _
                         "[ID][int] NOT NULL" & _
                         " Primary Key," & _
                         "[MaDky][nvarchar](10) NULL," & _
                         "[TenDky][nvarchar](30) NULL)"
        cmd.CommandText = Str
        cnn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;" & "UID=" & P_Username & ";PWD=" & P_Password
        cnn.Open()
        cmd.Connection = cnn
        Try

            cmd.ExecuteNonQuery()
            cmd.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            cmd.Dispose()
        Finally
            cnn.Close()
        End Try
    End Function
    ''' <summary>
    ''' NH is a bit column, so each TCQuy row stores 0, 1 or NULL for it.
    ''' </summary>
    Function tb_TCQuy()
        Dim Cnn As New SqlConnection
        Dim Cmd As New SqlCommand
        Dim Str As String = "Create table [TCQuy](" & _
                         "[ID][int] NOT NULL" & _
                         " Primary Key," & _
                         "[MaQuy][nvarchar](10) NULL," & _
                         "[TenQuy][nvarchar](50) NULL," & _
                         "[NH][bit]NULL)"
        cmd.CommandText = Str
        cnn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;" & "UID=" & P_Username & ";PWD=" & P_Password
        cnn.Open()
        cmd.Connection = cnn
        Try

            cmd.ExecuteNonQuery()
            cmd.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            cmd.Dispose()
        Finally
            cnn.Close()
        End Try
    End Function
    ''' <summary>
    ''' Numeric with no precision defaults to numeric(18,0) in SQL Server, so GTkhauhao stores whole
    ''' numbers only. For example, 1234.56 is stored as 1235, and values of 19 or more digits are
    ''' rejected.
    ''' </summary>
    Function tb_ChitietKH()
        Dim Cnn As New SqlConnection
        Dim Cmd As New SqlCommand
        Dim Str As String = "Create table [ChitietKH](" & _
                         "[ID][int] NOT NULL" & _
                         " Primary Key," & _
                         "[Mats][nvarchar](30) NULL," & _
                         "[GTkhauhao][Numeric] NULL," & _
                         "[Ngaytrich][Datetime]NULL)"
        cmd.CommandText = Str
        cnn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;" & "UID=" & P_Username & ";PWD=" & P_Password
        cnn.Open()
        cmd.Connection = cnn
        Try

            cmd.ExecuteNonQuery()
            cmd.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            cmd.Dispose()
        Finally
            cnn.Close()
        End Try
    End Function
    ''' <summary>
    ''' GiatriKH and GiatriCN are numeric(18,0) by default, so any fractional part is rounded away
    ''' on insert. Mats here allows 50 characters against 30 in ChitietKH.
    ''' </summary>
    Function tb_Chi_tietTSCD()
        Dim Cnn As New SqlConnection
        Dim Cmd As New SqlCommand
        Dim Str As String = "Create table [Chi_tietTSCD](" & _
                         "[ID][int] NOT NULL" & _
                         " Primary Key," & _
                         "[Mats][nvarchar](50) NULL," & _
                         "[GiatriKH][Numeric] NULL," & _
                         "[GiatriCN][Numeric] NULL," & _
                         "[Ngay][Datetime]NULL)"
        cmd.CommandText = Str
        cnn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;" & "UID=" & P_Username & ";PWD=" & P_Password
        cnn.Open()
        cmd.Connection = cnn
        Try

            cmd.ExecuteNonQuery()
            cmd.Dispose()

        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            cmd.Dispose()
        Finally
            cnn.Close()
        End Try
    End Function
    Function tb_Chi_tiet_PXN()
        Dim Cnn As New SqlConnection
        Dim Cmd As New SqlCommand
        Dim Str As String = "Create table [Chi_tiet_PXN](" & _
                         "[ID][bigint] NOT NULL" & _
                         " Primary Key," & _
                         "[IDSophieu][bigint]NULL," & _
                         "[Masp][nvarchar](30) NULL," & _
                         "[Soluong][bigint] NULL," & _
                         "[Dongia][Float] NULL," & _
                         "[VAT][Float] NULL," & _
                         "[KhuyenMai][bit]NULL," & _
                         "[Thanhtien][float]NULL," & _
                         "[Giathanh][float]NULL," & _
                         "[STT][int]NULL)"
        cmd.CommandText = Str
        cnn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;" & "UID=" & P_Username & ";PWD=" & P_Password
        cnn.Open()
        cmd.Connection = cnn
        Try

            cmd.ExecuteNonQuery()
            cmd.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            cmd.Dispose()
        Finally
            cnn.Close()
        End Try
    End Function
    ''' <summary>
    ''' Ngay is stored as text, so sorting or comparing it goes character by character. For example,
    ''' '10/01' sorts before '9/01'. Ngay1 is a real datetime and compares by date. Loaiphieu here
    ''' is a bit column.
    ''' </summary>
    Function tb_Bangtam_Congno1()
        Dim Cnn As New SqlConnection
        Dim Cmd As New SqlCommand
        Dim Str As String = "Create table [Bangtam_Congno1](" & _
                         "[ID][int] NOT NULL" & _
                         " Primary Key," & _
                         "[IDphieu][int]NULL," & _
                         "[ParentID][int]NULL," & _
                         "[Ngay][nvarchar](50) NULL," & _
                         "[Chitiet][nvarchar](50) NULL," & _
                         "[SL][int] NULL," & _
                         "[Dongia][Float] NULL," & _
                         "[VAT][Float] NULL," & _
                         "[PSNo][Float]NULL," & _
                         "[PSCo][float]NULL," & _
                         "[Loaiphieu][bit]NULL," & _
                         "[Ngay1][Datetime]NULL," & _
                         "[Makh][nvarchar](50)NULL," & _
                         "[Lydo][nvarchar](50)NULL)"
        cmd.CommandText = Str
        cnn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;" & "UID=" & P_Username & ";PWD=" & P_Password
        cnn.Open()
        cmd.Connection = cnn
        Try

            cmd.ExecuteNonQuery()
            cmd.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            cmd.Dispose()
        Finally
            cnn.Close()
        End Try
    End Function
    ''' <summary>
    ''' Here Loaiphieu is an int rather than the bit used in Bangtam_Congno1, so it can hold values
    ''' other than 0 and 1. Makh allows only 10 characters, against 30 for MaKh in Khach_Hang. ID1
    ''' is char(10), so shorter values are padded with spaces to 10 characters.
    ''' </summary>
    Function tb_Bangtam_Congno()
        Dim Cnn As New SqlConnection
        Dim Cmd As New SqlCommand
        Dim Str As String = "Create table [Bangtam_Congno](" & _
                         "[ID][int] NOT NULL" & _
                         " Primary Key," & _
                         "[ParentID][int]NULL," & _
                         "[TenKH][nvarchar](50) NULL," & _
                         "[ID1][char](10) NULL," & _
                         "[Makh][nvarchar](10) NULL," & _
                         "[Ngay][Datetime]NULL," & _
                         "[Maphieu][nvarchar](10)NULL," & _
                         "[lydo][nvarchar](10)NULL," & _
                         "[Loaiphieu][int]NULL," & _
                         "[PSCo][Float]NULL," & _
                         "[PSNo][Float]NULL)"
        cmd.CommandText = Str
        cnn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;" & "UID=" & P_Username & ";PWD=" & P_Password
        cnn.Open()
        cmd.Connection = cnn
        Try

            cmd.ExecuteNonQuery()
            cmd.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            cmd.Dispose()
        Finally
            cnn.Close()
        End Try
    End Function
    Function Pro_ThemPXN()
        Dim Cnn As New SqlConnection
        Dim Cmd As New SqlCommand
        ' With @Kieu 0, if no row has the same Sophieu and Loaiphieu, the row is inserted with
        ' @Sophieu as given. Otherwise the maximum Sophieu for that Loaiphieu plus one is used
        ' instead, that number is returned in @SophieuOut, and @Trung is set to 1. For example, if
        ' 15 is taken and the maximum is 20, the row gets 21. With @Kieu 1 or 2, @Sophieu carries
        ' the IDPhieuXn value. The update leaves Sophieu, Tkno, Tkco and Huy unchanged.
        Dim Str As String = "CREATE PROCEDURE Pro_ThemPXN @ID int =null,@Sophieu bigint,@SophieuOut bigint Output,@IDSophieu bigint Output,@Loaiphieu bit=null,@Ngay Datetime=null," _
                                  & "@Maloaixn nvarchar(10)=null,@Makho nvarchar(10)=null,@makh nvarchar(50)=null,@Madv nvarchar(50)=null,@Ghichu nvarchar(3000)=null,@Sotien float=null," _
                                  & "@Tygia float=null,@SotienUSD float=null,@Quydoi float=null,@TkNo nvarchar(10)=null,@TkCo nvarchar(10)=null,@VAT  float=null,@Huy bit=0,@Nguoinhap nvarchar(30)=null," _
                                  & "@Kieu int,@Trung int output AS BEGIN Set @SophieuOut=0 Set @Trung=0 Declare @Sophieumoi bigint if @Kieu=0 BEGIN IF NOT EXISTS(SELECT * FROM Phieu_Xuat_Nhap WHERE Sophieu=@Sophieu and Loaiphieu= @Loaiphieu )" _
                                  & " BEGIN INSERT INTO Phieu_Xuat_Nhap(Sophieu,Loaiphieu,MaXN,Ngay,Makh,Madv,TienUSD,Tygia,VAT,Makho,Ghichu ,Tkno,Tkco,Quydoi,Nguoinhap,Huy)VALUES(@Sophieu,@Loaiphieu,@maloaixn,@Ngay,@Makh,@Madv,@SotienUSD,@tygia,@VAT,@Makho,@Ghichu,@TkNo,@TkCo,@Quydoi,@Nguoinhap,@Huy)" _
                                  & " set @IDSophieu = SCOPE_IDENTITY() End Else BEGIN SELECT  @Sophieumoi =Max(Sophieu) FROM Phieu_Xuat_Nhap  WHERE   Loaiphieu= @Loaiphieu Set  @Sophieumoi =@Sophieumoi+1 Set @SophieuOut=@Sophieumoi " _
                                  & "INSERT INTO Phieu_Xuat_Nhap(Sophieu,Loaiphieu,MaXN,Ngay,Makh,Madv,TienUSD,Tygia,VAT,Makho,Ghichu ,Tkno,Tkco,Quydoi,Nguoinhap,Huy)VALUES(@Sophieumoi,@Loaiphieu,@maloaixn,@Ngay,@Makh,@Madv,@SotienUSD,@tygia,@VAT,@Makho,@Ghichu,@TkNo,@TkCo,@Quydoi,@Nguoinhap,@Huy)" _
                                  & " set @IDSophieu = SCOPE_IDENTITY() Set @Trung=1 End End Else if @Kieu=1 BEGIN Update Phieu_Xuat_Nhap Set Loaiphieu=@Loaiphieu,Ngay=@Ngay,Makh=@Makh,Madv=@Madv,TienUSD=@SotienUSD,Tygia=@Tygia,Quydoi=@Quydoi,VAT=@VAT,Ghichu=@Ghichu, Maxn=@Maloaixn , makho=@Makho,Nguoinhap=@Nguoinhap  WHERE IDPhieuXn=@Sophieu " _
                                  & "Set @IDSophieu=@Sophieu End Else if @Kieu=2 BEGIN DELETE FROM Phieu_Xuat_Nhap WHERE IDPhieuXn=@Sophieu Set @IDSophieu=@Sophieu End End "
        ' After an insert, @IDSophieu receives SCOPE_IDENTITY(), the identity value generated by
        ' that insert in this procedure. For an update or delete, @IDSophieu simply echoes the
        ' @Sophieu value that was passed in.
        cmd.CommandText = Str
        cnn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;" & "UID=" & P_Username & ";PWD=" & P_Password
        cnn.Open()
        cmd.Connection = cnn
        Try

            ' Running the creation a second time fails because the procedure already exists. It
            ' does not replace it, so changing this text has no effect on a database that already
            ' has the procedure.
            cmd.ExecuteNonQuery()
            cmd.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            cmd.Dispose()
        Finally
            cnn.Close()
        End Try
    End Function
    ''' <summary>
    ''' Creates the stored procedure UpdateGiaMoiIntonkho. It walks every Gia_moi row with a cursor
    ''' and copies that row's Gianhap into Dongia of each Ton_kho row with the same Masp. Ton_kho
    ''' rows with no Gia_moi match are left untouched.
    ''' </summary>
    Function UpdateGiaMoiIntonkho()
        Dim Cnn As New SqlConnection
        Dim Cmd As New SqlCommand
        ' The loop fetches before it starts and again at the end of each pass, and stops when
        ' @@FETCH_STATUS becomes nonzero after the last row. If Gia_moi holds two prices for one
        ' Masp, the later-fetched row wins. The cursor has no ORDER BY, so which row that is
        ' cannot be known in advance. Dongia1 is set to the same constant for every matched row.
        Dim Str As String = "CREATE PROCEDURE UpdateGiaMoiIntonkho AS Declare @Masp nvarchar(30) Declare @Gianhap float Declare CurKho Cursor For SELECT Masp,Gianhap FROM Gia_moi Open CurKho" _
                             & " Fetch next From Curkho into @Masp,@Gianhap While @@FETCH_STATUS = 0 BEGIN Update Ton_kho Set Dongia=@Gianhap,Dongia1=1000000 Where Masp=@Masp" _
                             & " Fetch next From Curkho into @Masp,@Gianhap End Deallocate CurKho"
        cmd.CommandText = Str
        cnn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;" & "UID=" & P_Username & ";PWD=" & P_Password
        cnn.Open()
        cmd.Connection = cnn
        Try

            ' An existing procedure with this name makes the statement fail. The error is shown in
            ' a message box and the existing procedure stays as it is.
            cmd.ExecuteNonQuery()
            cmd.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            cmd.Dispose()
        Finally
            cnn.Close()
        End Try
    End Function

End Class
