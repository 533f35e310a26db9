Imports System.Data.SqlClient

Partial Public Class TaoCSDL

    ''' <summary>
    ''' Sends one CREATE PROCEDURE batch for Pro_TaiKhoan over its own connection. Like every
    ''' function in this class, it has no Return, so the caller gets Nothing and learns of a failure
    ''' only through the message box.
    ''' </summary>
    Function Pro_TaiKhoan()
        Dim Conn As New SqlConnection
        Dim Comm As New SqlCommand
        Dim Str_CreateProc As String
        ' @Kieu=1 inserts only when MaTK is unused. @Kieu=2 updates the row with @ID unless
        ' another row already holds that MaTK. Any other @Kieu deletes by MaTK rather than by @ID.
        ' @Check comes back 1 only when such a code clash blocks the insert or update. The INSERT
        ' has no column list, so it relies on the column order of Tai_Khoan.
        Str_CreateProc = "CREATE PROCEDURE Pro_TaiKhoan  @MaTK nvarchar(50),@TenTK nvarchar(50)= null,@ID int=null,@CapTK bit=null,@Kieu tinyint,@Check bit Output" & _
                                " AS SET  @Check=0 IF @Kieu=1 BEGIN If Not Exists(SELECT * FROM Tai_Khoan WHERE MaTK=@MaTK) BEGIN INSERT INTO Tai_Khoan VALUES(@MaTK,@TenTK,@CapTK)" & vbTab & _
                                " End Else BEGIN SET @Check=1 End End ELSE IF @Kieu=2 BEGIN IF NOT EXISTS(SELECT * FROM Tai_Khoan WHERE MaTK=@MaTK and  ID<>@ID) " & _
                                " BEGIN UPDATE Tai_Khoan SET MaTK= @MaTK, TenTK=@TenTK, CapTK = @CapTK WHERE ID=@ID SET @Check=0 End Else BEGIN SET @Check=1 End End ELSE" & _
                                " BEGIN DELETE FROM Tai_Khoan WHERE MaTK=@MaTK End"

        Comm.CommandText = Str_CreateProc
        ' The server and login come from class-level values, but the database name is fixed, so
        ' the procedure is always created in Ketoan1.
        Conn.ConnectionString = "Server =" & ServerNameVar & "; Database=" & "Ketoan1" & ";" & "UID=" & P_Username & ";PWD=" & P_Password
        Conn.Open()
        Comm.Connection = Conn
        Try
            ' CREATE PROCEDURE fails if Pro_TaiKhoan already exists in Ketoan1, so a second run
            ' only shows the server's error text.
            Comm.ExecuteNonQuery()
            Comm.Dispose()
        Catch ex As Exception
            ' The exception is shown and then swallowed, so the caller cannot tell whether the
            ' procedure was created.
            MsgBox(ex.Message.ToString)
            Comm.Dispose()
        End Try
        ' Reached on both paths of the Try, since each path disposes the command and neither
        ' rethrows.
        Conn.Close()
    End Function
    ''' <summary>
    ''' Creates Pro_Tai_san_so_dinh, which keeps a fixed asset and its monthly depreciation rows in
    ''' ChitietKH together.
    ''' </summary>
    Function Pro_Tai_san_so_dinh()
        Dim Conn As New SqlConnection
        Dim Comm As New SqlCommand
        ' @Kieu=2 acts only when @Ngaymua falls on today's calendar day. It then deletes the asset
        ' and its ChitietKH rows and inserts both afresh. On any other day it writes nothing and
        ' @check stays 0. Any @kieu other than 1 or 2 deletes the asset and its schedule by MaTS.
        ' Only a MaTS clash on @Kieu=1 sets @check to 1.
        Dim StrCreateProce As String
        ' Before any branch, the schedule length is 100/@TyleKH truncated to int months.
        ' @Ngaykhhet lies that many months after @Ngaymua. For example, TyleKH 20 gives 5, and the
        ' loop writes six rows for i = 0 to 5, each dated i months after purchase. GTkhauhao =
        ' i*Soluong*NguyenGia*TyleKH/100, so 2 units at 1000 give 0, 400, 800, 1200, 1600, 2000. A
        ' @TyleKH of 0 makes the division raise an error.
        StrCreateProce = "CREATE PROCEDURE Pro_Tai_san_so_dinh @MaTS nvarchar(10)=null,@TenTs nvarchar(30)=null,@Ngaymua Datetime=null,@Soluong int =null,@Noisudung nvarchar(50)=null," & _
                            " @SonamSd smallint=null,@Noisx  nvarchar(30)=null,@NguyenGia float=null,@TyleKH float=null,@GiatriKh float=null,@Giatriconlai float=null," & _
                            " @Diengiai  nvarchar(100)=null,@ID int=null,@kieu tinyint,@check bit Output AS set @check=0 Declare @i as int SET @i = 0 Declare @sothang as int" & _
                            " Declare @Ngaykhhet datetime SET @Sothang = Convert(int,100/@TyleKH) SET @Ngaykhhet = dateAdd(m,@sothang,@Ngaymua) if @Kieu=1 BEGIN" & _
                            " if not exists(SELECT * from  Tai_san_co_dinh where Mats=@Mats) Begin" & _
                            " insert into Tai_san_co_dinh(MaTS,TenTs,Ngay,Soluong,Noisudung,SonamSd,Noisx,NguyenGia,TyleKH,GiatriKh,Giatriconlai,Diengiai,Ngaykhhet) values(@MaTS,@TenTs,@Ngaymua,@Soluong,@Noisudung,@SonamSd,@Noisx,@NguyenGia,@TyleKH,@GiatriKh,@Giatriconlai,@Diengiai,@Ngaykhhet)" & _
                            " While @i<=@Sothang BEGIN insert into chitietKH(Mats,GTkhauhao,Ngaytrich) values (@MaTS,@i*@Soluong*@NguyenGia*@TyleKH/100,dateAdd(m,@i,@Ngaymua))" & _
                            " set @i=@i+1 End End Else Begin SEt @check=1 End End Else If @kieu=2 Begin if convert(char(10),@Ngaymua,101) = convert(char(10),Getdate(),101) " & _
                            " BEGIN Delete from Tai_san_co_dinh Where Mats=@Mats Delete ChitietKH Where Mats = @Mats" & _
                            " insert into Tai_san_co_dinh(MaTS,TenTs,Ngay,Soluong,Noisudung,SonamSd,Noisx,NguyenGia,TyleKH,GiatriKh,Giatriconlai,Diengiai,Ngaykhhet) values(@MaTS,@TenTs,@Ngaymua,@Soluong,@Noisudung,@SonamSd,@Noisx,@NguyenGia,@TyleKH,@GiatriKh,@Giatriconlai,@Diengiai,@Ngaykhhet)" & _
                            " While @i<=@Sothang BEGIN insert into chitietKH(Mats,GTkhauhao,Ngaytrich) values (@MaTS,@i*@Soluong*@NguyenGia*@TyleKH/100,dateAdd(m,@i,@Ngaymua))" & _
                            " set @i=@i+1 End End End Else Begin Delete from Tai_san_co_dinh Where Mats=@Mats Delete ChitietKH Where Mats = @Mats End"
        Comm.CommandText = StrCreateProce
        Conn.ConnectionString = "Server =" & ServerNameVar & "; Database=" & "Ketoan1" & ";" & "UID=" & P_Username & ";PWD=" & P_Password
        Conn.Open()
        Comm.Connection = Conn
        Try
            ' Any failure here, including an existing Pro_Tai_san_so_dinh, goes to the message box
            ' below.
            Comm.ExecuteNonQuery()
            Comm.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            Comm.Dispose()
        End Try
        Conn.Close()
    End Function

    ''' <summary>
    ''' Creates Pro_sanpham, the add/edit/delete procedure for products.
    ''' </summary>
    Function Pro_sanpham()
        Dim Conn As New SqlConnection
        Dim Comm As New SqlCommand
        Dim StrCreateProce As String
        ' @Mavach is stored in the Barcode column. Uniqueness is checked on Masp alone, with the
        ' row's own ID excluded on update so an edit can keep its code. Any @kieu other than 1 or
        ' 2 deletes by Masp.
        StrCreateProce = "CREATE PROCEDURE Pro_sanpham @Masp nvarchar(30)=null, @Manhom nvarchar(30)=null,@Tensp nvarchar(50)=null,@DonVT nvarchar(30)=null,@Mota  nvarchar(100)=null,@BH nvarchar(20)=null,@Mahanghoa nvarchar(50)=null,@Mavach nvarchar(50)=null,@SL_Toithieu float=null," & _
                             " @ID int=null,@kieu tinyint,@check bit Output AS set @check=0 if @Kieu=1 BEGIN if not exists(SELECT * from  San_pham where Masp=@Masp) Begin" & _
                             " insert into san_pham(Masp,Manhom,tensp,DonVT,Mota,BH,Mahanghoa,Barcode,SL_Toithieu)  values(@Masp,@Manhom,@tensp,@DonVT,@Mota,@BH,@Mahanghoa,@Mavach,@SL_Toithieu)End Else Begin SEt @check=1 End End Else  If @kieu=2 " & _
                             " Begin if not exists(Select * from san_pham  Where Masp=@Masp and ID<>@ID) Begin Update san_pham set Masp=@Masp,Manhom=@Manhom,Tensp=@Tensp,DonVT=@DonVT,Mota=@Mota,BH=@BH,Mahanghoa=@Mahanghoa,Barcode=@Mavach,SL_Toithieu=@SL_Toithieu where ID=@ID" & _
                             " Set @check=0 End Else Begin Set @check=1 End End Else Begin Delete from san_pham Where Masp=@Masp End"

        Comm.CommandText = StrCreateProce
        Conn.ConnectionString = "Server =" & ServerNameVar & "; Database=" & "Ketoan1" & ";" & "UID=" & P_Username & ";PWD=" & P_Password
        Conn.Open()
        Comm.Connection = Conn
        Try
            Comm.ExecuteNonQuery()
            Comm.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            Comm.Dispose()
        End Try
        Conn.Close()
    End Function
    Function Pro_Phongban()
        ' Tao Function trả về giá trị cho thủ tục lưu trữ proc
        'Ta tạo kết nối từ chương trình đến CSDL
        Dim Conn As New SqlConnection
        'Đối tượng này sẽ tạo và thực thi thủ tục lưu trữ
        Dim Comm As New SqlCommand
        'Tạo một chuỗi chứa nội dung câu lệnh Create PROC
        Dim Str_CreateProc As String
        ' @kieu:=1 là các tham số nằm trong chế độ thêm
        ' @kieu:=2 là các tham số nằm trong chế độ sửa
        ' @kieu:=3 là các tham số nằm trong chế độ xóa
        Str_CreateProc = "CREATE PROCEDURE Pro_Phongban  @Maphong nvarchar(10),@Tenphong nvarchar(30)= null,@ID int=null,@GhiChu nvarchar(100)=null," & _
                                " @Kieu tinyint,@Check bit Output AS SET  @Check=0 IF @Kieu=1 BEGIN If Not Exists(SELECT * FROM Phong_Ban WHERE MaPhong=@MaPhong)" & _
                                " BEGIN INSERT INTO Phong_Ban VALUES(@MaPhong,@TenPhong,@GhiChu) End Else BEGIN SET @Check=1 End End ELSE IF @Kieu=2" & _
                                " BEGIN IF NOT EXISTS(SELECT * FROM Phong_Ban WHERE MaPhong=@MaPhong and  ID<>@ID) BEGIN UPDATE Phong_Ban SET MaPhong= @MaPhong, TenPhong=@TenPhong, GhiChu = @GhiChu WHERE ID=@ID " & vbTab & vbTab & _
                                " SET @Check=0 End Else BEGIN SET @Check=1 End End ELSE BEGIN DELETE FROM Phong_Ban WHERE MaPhong=@MaPhong End"

        ' The vbTab characters joined into the text above are only whitespace to the SQL parser.
        Comm.CommandText = Str_CreateProc
        Conn.ConnectionString = "Server =" & ServerNameVar & "; Database=" & "Ketoan1" & ";" & "UID=" & P_Username & ";PWD=" & P_Password
        Conn.Open()
        Comm.Connection = Conn
        Try
            Comm.ExecuteNonQuery()
            Comm.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            Comm.Dispose()
        End Try
        Conn.Close()
    End Function
    ''' <summary>
    ''' Creates Pro_Nobandau, which keeps a customer's opening debt per calendar day in No_Ban_Dau.
    ''' </summary>
    Function Pro_Nobandau()
        'Ta tạo kết nối từ chương trình đến CSDL
        Dim Conn As New SqlConnection
        'Đối tượng này sẽ tạo và thực thi thủ tục lưu trữ
        Dim Comm As New SqlCommand
        'Tạo một chuỗi chứa nội dung câu lệnh Create PROC
        Dim Str_CreateProc As String
        ' A row is identified by customer plus day. Style 101 compares dates as mm/dd/yyyy text,
        ' so the time of day is ignored and a customer can have one row per day. On update, a null
        ' @Ngay keeps the stored date through ISNULL. With a null @Ngay, the clash test compares
        ' each row's day with itself, so any other row for the customer sets @Check=1. A delete
        ' with a null @Ngay removes all of that customer's rows. The INSERT order is date, unit,
        ' customer, amount, following the table's column order.
        Str_CreateProc = "CREATE PROCEDURE Pro_Nobandau @MaKh nvarchar(30),@ID int=null,@Ngay Datetime=null,@Madv nvarchar(30)=null,@Nobandau float=null,@Kieu tinyint,@Check bit Output" & _
                                " AS SET  @Check=0 IF @Kieu=1 BEGIN If Not Exists(SELECT * FROM No_Ban_Dau  WHERE MaKh=@MaKh  AND Convert(nvarchar(10),Ngay,101)=Convert(nvarchar(10),@Ngay,101))" & _
                                " BEGIN INSERT INTO No_Ban_Dau VALUES(@Ngay,@Madv,@Makh,@NoBanDau) End Else BEGIN SET @Check=1 End End ELSE IF  @Kieu=2 BEGIN" & _
                                " IF NOT EXISTS(SELECT * FROM No_Ban_Dau WHERE     MaKh=@MaKh and  ID<>@ID AND Convert(nvarchar(10),Ngay,101)=Convert(nvarchar(10),ISNULL(@Ngay,Ngay),101)) BEGIN" & _
                                " UPDATE No_Ban_Dau SET MaKh= @MaKh, Ngay=ISNULL(@Ngay,Ngay), Madv=@Madv, NoBanDau =@NoBanDau  WHERE ID=@ID AND Convert(nvarchar(10),Ngay,101)=Convert(nvarchar(10),ISNULL(@Ngay,Ngay),101)" & vbTab & "SET @Check=0" & vbTab & vbTab & _
                                " End Else BEGIN SET @Check=1" & vbTab & "End End ELSE BEGIN DELETE FROM No_Ban_Dau WHERE MaKh=@MaKh AND Convert(nvarchar(10),Ngay,101)=Convert(nvarchar(10),ISNULL(@Ngay,Ngay),101) End"
        Comm.CommandText = Str_CreateProc
        Conn.ConnectionString = "Server =" & ServerNameVar & "; Database=" & "Ketoan1" & ";" & "UID=" & P_Username & ";PWD=" & P_Password
        Conn.Open()
        Comm.Connection = Conn
        Try
            ' Sent as its own batch, because CREATE PROCEDURE cannot share a batch with other
            ' statements.
            Comm.ExecuteNonQuery()
            Comm.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            Comm.Dispose()
        End Try
        Conn.Close()
    End Function
    ''' <summary>
    ''' Creates Pro_NhomSP for product groups, keyed by Manhom.
    ''' </summary>
    Function Pro_NhomSP()
        Dim Conn As New SqlConnection
        Dim Comm As New SqlCommand
        Dim Str_CreateProc As String
        ' This follows the same add/edit/delete scheme as Pro_TaiKhoan. @Mota fills the third
        ' column, and deletion matches Manhom.
        Str_CreateProc = "CREATE PROCEDURE Pro_NhomSP  @Manhom nvarchar(30),@Tennhom nvarchar(30)= null,@ID int=null,@Mota nvarchar(200)=null,@Kieu tinyint,@Check bit Output" & _
                                " AS SET  @Check=0 IF @Kieu=1 BEGIN If Not Exists(SELECT * FROM Nhom_SP WHERE Manhom=@Manhom) BEGIN INSERT INTO Nhom_SP VALUES(@Manhom,@Tennhom,@Mota)" & _
                                " End Else BEGIN SET @Check=1" & vbTab & "End End ELSE IF @Kieu=2 BEGIN IF NOT EXISTS(SELECT * FROM Nhom_SP WHERE Manhom=@Manhom and  ID<>@ID) BEGIN" & _
                                " UPDATE Nhom_SP SET Manhom= @Manhom, Tennhom=@Tennhom, Mota = @Mota WHERE ID=@ID SET @Check=0 End Else BEGIN SET @Check=1 End End ELSE" & _
                                " BEGIN DELETE FROM Nhom_SP WHERE Manhom=@Manhom End"
        Comm.CommandText = Str_CreateProc
        Conn.ConnectionString = "Server =" & ServerNameVar & "; Database=" & "Ketoan1" & ";" & "UID=" & P_Username & ";PWD=" & P_Password
        Conn.Open()
        Comm.Connection = Conn
        Try
            Comm.ExecuteNonQuery()
            Comm.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            Comm.Dispose()
        End Try
        Conn.Close()
    End Function
    ''' <summary>
    ''' Creates Pro_NhomQuyen for rows that pair a group code with a function code and a
    ''' form-permission string.
    ''' </summary>
    Function Pro_NhomQuyen()
        Dim Conn As New SqlConnection
        Dim Comm As New SqlCommand
        Dim Str_CreateProc As String
        ' @Kieu=1 inserts without any existence check, so @Check always stays 0 there. @Kieu=2
        ' changes only Ma_nhom and Ma_Cn and leaves Quyen_Form as stored. Any other @Kieu deletes
        ' every row with that Ma_nhom.
        Str_CreateProc = "CREATE PROCEDURE Pro_NhomQuyen  @Ma_nhom nvarchar(30),@Ma_Cn nvarchar(30)= null,@ID int=null,@Quyen_Form  nvarchar(300)=null,@Kieu tinyint,@Check bit Output" & _
                                " AS SET  @Check=0 IF @Kieu=1 BEGIN BEGIN INSERT INTO Nhom_Quyen VALUES(@Ma_nhom,@Ma_Cn,@Quyen_Form) End End ELSE IF @Kieu=2 BEGIN" & _
                                " IF NOT EXISTS(SELECT * FROM Nhom_Quyen WHERE Ma_nhom=@Ma_nhom and  ID<>@ID) BEGIN UPDATE Nhom_Quyen SET Ma_nhom= @Ma_nhom, Ma_Cn=@Ma_Cn WHERE ID=@ID" & _
                                " SET @Check=0 End Else BEGIN SET @Check=1 End End ELSE BEGIN DELETE FROM Nhom_Quyen WHERE Ma_nhom=@Ma_nhom End"
        Comm.CommandText = Str_CreateProc
        Conn.ConnectionString = "Server =" & ServerNameVar & "; Database=" & "Ketoan1" & ";" & "UID=" & P_Username & ";PWD=" & P_Password
        Conn.Open()
        Comm.Connection = Conn
        Try
            Comm.ExecuteNonQuery()
            Comm.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            Comm.Dispose()
        End Try
        Conn.Close()
    End Function
    ''' <summary>
    ''' Creates Pro_NhomNSD for user groups and their permission string.
    ''' </summary>
    Function Pro_NhomNSD()
        Dim Conn As New SqlConnection
        Dim Comm As New SqlCommand
        Dim Str_CreateProc As String
        ' @Kieu=2 edits only the group code and name. @Kieu=3 writes only the Quyen string, up to
        ' 2000 characters. Both sit behind the same code-clash test, which excludes the row's own
        ' ID. Any @Kieu above 3 deletes by Ma_nhom.
        Str_CreateProc = "CREATE PROCEDURE Pro_NhomNSD  @Ma_nhom nvarchar(30),@Ten_nhom nvarchar(30)= null,@ID int=null,@Quyen nvarchar(2000)=null,@Kieu tinyint,@Check bit Output" & _
                                " AS SET  @Check=0 IF @Kieu=1 BEGIN If Not Exists(SELECT * FROM Nhom_NSD WHERE Ma_nhom=@Ma_nhom) BEGIN INSERT INTO Nhom_NSD VALUES(@Ma_nhom,@Ten_nhom,@Quyen)" & _
                                " End Else BEGIN SET @Check=1 End End ELSE IF @Kieu=2 BEGIN IF NOT EXISTS(SELECT * FROM Nhom_NSD WHERE Ma_nhom=@Ma_nhom and  ID<>@ID)" & _
                                " BEGIN UPDATE Nhom_NSD SET Ma_nhom= @Ma_nhom, Ten_nhom=@Ten_nhom WHERE ID=@ID SET @Check=0 End Else BEGIN SET @Check=1 End End ELSE IF @Kieu=3" & _
                                " BEGIN IF NOT EXISTS(SELECT * FROM Nhom_NSD WHERE Ma_nhom=@Ma_nhom and  ID<>@ID) BEGIN UPDATE Nhom_NSD SET Quyen=@Quyen WHERE ID=@ID" & _
                                " SET @Check=0 End Else BEGIN SET @Check=1 End End ELSE  BEGIN DELETE FROM Nhom_NSD WHERE Ma_nhom=@Ma_nhom End"
        Comm.CommandText = Str_CreateProc
        Conn.ConnectionString = "Server =" & ServerNameVar & "; Database=" & "Ketoan1" & ";" & "UID=" & P_Username & ";PWD=" & P_Password
        Conn.Open()
        Comm.Connection = Conn
        Try
            Comm.ExecuteNonQuery()
            Comm.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            Comm.Dispose()
        End Try
        Conn.Close()
    End Function
    ''' <summary>
    ''' Creates Pro_NguoiSD for user accounts, which are kept unique by Username.
    ''' </summary>
    Function Pro_NguoiSD()
        Dim Conn As New SqlConnection
        Dim Comm As New SqlCommand
        Dim Str_CreateProc As String
        ' @Kieu=2 overwrites every column, Password included, so a caller editing other details
        ' must resend the current password. @Kieu=3 sets only Password for @ID, with no clash
        ' test, and returns @check 0. Any other value deletes by Username. The INSERT has no
        ' column list and relies on Nguoi_su_dung's column order.
        Str_CreateProc = "CREATE PROCEDURE Pro_NguoiSD @Hoten nvarchar(50)=null,@Username nvarchar(30)=null,@Password  nvarchar(100)=null," & _
                             " @Maphong nvarchar(30)=null,@Manhom  nvarchar(30)=null,@Ghichu nvarchar(50)=null,@ID int=null,@kieu tinyint,@check bit Output" & _
                             " AS set @check=0 if @Kieu=1 BEGIN if not exists(SELECT * from  Nguoi_su_dung where Username=@Username) Begin" & _
                             " insert into Nguoi_su_dung values(@Hoten,@Username,@Password,@Maphong,@Manhom,@Ghichu) End Else Begin  SEt @check=1 end" & _
                             " End Else  If @kieu=2 Begin if not exists(Select * from Nguoi_su_dung  Where Username=@Username and ID<>@ID)" & _
                             " Begin Update Nguoi_su_dung set Hoten=@Hoten,Username=@Username,Password=@Password,Maphong=@Maphong,Manhom=@Manhom,Ghichu=@Ghichu where ID=@ID" & _
                             " Set @check=0 End Else Begin Set @check=1 End End Else if @Kieu=3 Begin Update Nguoi_su_dung set  Password=@Password  where ID=@ID" & _
                             " Set @check=0 End Else Begin Delete from Nguoi_su_dung Where Username=@Username End"
        Comm.CommandText = Str_CreateProc
        Conn.ConnectionString = "Server =" & ServerNameVar & "; Database=" & "Ketoan1" & ";" & "UID=" & P_Username & ";PWD=" & P_Password
        Conn.Open()
        Comm.Connection = Conn
        Try
            Comm.ExecuteNonQuery()
            Comm.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            Comm.Dispose()
        End Try
        Conn.Close()
    End Function
    Function Pro_Khachhang()
        'Ta tạo kết nối từ chương trình đến CSDL
        Dim Conn As New SqlConnection
        'Đối tượng này sẽ tạo và thực thi thủ tục lưu trữ
        Dim Comm As New SqlCommand
        'Tạo một chuỗi chứa nội dung câu lệnh Create PROC
        Dim Str_CreateProc As String
        ' @kieu:=1 là các tham số nằm trong chế độ thêm
        ' @kieu:=2 là các tham số nằm trong chế độ sửa
        ' @kieu:=3 là các tham số nằm trong chế độ xóa
        Str_CreateProc = "CREATE PROCEDURE Pro_Khachhang  @MaKh nvarchar(30),@TenKh nvarchar(50)= null,@ID bigint=null,@Dia_Chi nvarchar(100)=null,@Madv nvarchar(30)=null," & _
                            " @Tel nvarchar(20)=null,@Ngaysinh datetime=null, @Kieu tinyint,@Check bit Output AS SET  @Check=0 IF @Kieu=1 BEGIN If Not Exists(SELECT * FROM Khach_hang  WHERE MaKh=@MaKh)" & _
                            " BEGIN INSERT INTO Khach_hang(MaKh,TenKh,Dia_Chi,Madv,Tel,Ngaysinh) VALUES(@MaKh,@TenKh,@Dia_Chi,@Madv,@Tel,@Ngaysinh) End Else BEGIN SET @Check=1 End End ELSE IF @Kieu=2 BEGIN" & _
                            " IF NOT EXISTS(SELECT * FROM Khach_hang WHERE     MaKh=@MaKh and  ID<>@ID) BEGIN" & _
                            " UPDATE Khach_hang SET MaKh= @MaKh, TenKh=@TenKh, Dia_Chi=@Dia_Chi, Madv=@Madv, Tel =@Tel, Ngaysinh=@Ngaysinh  WHERE ID=@ID SET @Check=0" & _
                            " End Else BEGIN SET @Check=1 End End ELSE BEGIN DELETE FROM Khach_hang WHERE MaKh=@MaKh End"
        ' The UPDATE in this text sets every listed column from its parameter. A parameter left at
        ' its null default therefore clears that column, for example Ngaysinh when no birth date
        ' is sent.
        Comm.CommandText = Str_CreateProc
        Conn.ConnectionString = "Server =" & ServerNameVar & "; Database=" & "Ketoan1" & ";" & "UID=" & P_Username & ";PWD=" & P_Password
        Conn.Open()
        Comm.Connection = Conn
        Try
            Comm.ExecuteNonQuery()
            Comm.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            Comm.Dispose()
        End Try
        Conn.Close()
    End Function
    ''' <summary>
    ''' Creates Pro_DonVi for units, with contact data, a debt flag, a level and a debt limit.
    ''' </summary>
    Function Pro_DonVi()
        Dim Conn As New SqlConnection
        Dim Comm As New SqlCommand
        Dim Str_CreateProc As String
        ' A clash is a match on either MaDV or Tenvt. For example, adding a new MaDV whose Tenvt
        ' already belongs to another unit returns @Check=1 and inserts nothing. Deletion still
        ' matches MaDV only.
        Str_CreateProc = "CREATE PROCEDURE Pro_DonVi  @MaDV nvarchar(30),@Tenvt nvarchar(30)=null,@TenDV nvarchar(50)= null," & _
                              " @ID int=null,@DiaChi nvarchar(100)=null,@Tel nvarchar(20)=null,@Fax nvarchar(50)=null," & _
                              " @Email nvarchar(30)=null,@Khoano bit=null,@Capkh int=null,@Hanmucno float=null,@Kieu tinyint,@Check bit Output AS SET  @Check=0 IF @Kieu=1" & _
                              " BEGIN If Not Exists(SELECT * FROM Don_Vi  WHERE MaDV=@MaDV OR Tenvt=@Tenvt) BEGIN" & _
                              " INSERT INTO Don_Vi(MaDV,Tenvt,TenDV,DiaChi,Tel,Fax,Email,Khoano,Capkh,Hanmucno) VALUES(@MaDV,@Tenvt,@TenDV,@DiaChi,@Tel,@Fax,@Email,@Khoano,@Capkh,@Hanmucno) End Else BEGIN SET @Check=1" & _
                              " End End ELSE IF @Kieu=2 BEGIN IF NOT EXISTS(SELECT * FROM Don_Vi WHERE  (MaDV=@MaDV OR Tenvt=@Tenvt) and  ID<>@ID)" & _
                              " BEGIN UPDATE Don_Vi SET MaDV= @MaDV, Tenvt=@Tenvt,TenDV=@TenDV, DiaChi=@DiaChi, Tel = @Tel, Fax = @Fax, Email = @Email, Khoano=@Khoano, Capkh=@Capkh, Hanmucno=@Hanmucno  WHERE ID=@ID" & _
                              " SET @Check=0 End Else BEGIN SET @Check=1 End End ELSE BEGIN DELETE FROM Don_Vi WHERE MaDV=@MaDV End"
        Comm.CommandText = Str_CreateProc
        Conn.ConnectionString = "Server =" & ServerNameVar & "; Database=" & "Ketoan1" & ";" & "UID=" & P_Username & ";PWD=" & P_Password
        Conn.Open()
        Comm.Connection = Conn
        Try
            ' Failure goes to the message box below, like every other function in this class.
            Comm.ExecuteNonQuery()
            Comm.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            Comm.Dispose()
        End Try
        Conn.Close()
    End Function
    ''' <summary>
    ''' Creates Pro_DMXuatNhap for import/export categories, keyed by MaXn.
    ''' </summary>
    Function Pro_DMXuatNhap()
        Dim Conn As New SqlConnection
        Dim Comm As New SqlCommand
        Dim Str_CreateProc As String
        ' @loai and @tinhgiamoi are bit flags stored as given. The insert relies on DM_Xuat_Nhap's
        ' column order. Any @Kieu other than 1 or 2 deletes by MaXn.
        Str_CreateProc = "CREATE PROCEDURE Pro_DMXuatNhap  @MaXn nvarchar(10),@Tenloai nvarchar(50)= null,@ID int=null,@loai bit=null,@tinhgiamoi bit=null,@Kieu tinyint,@Check bit Output" & _
                             " AS SET  @Check=0 IF @Kieu=1 BEGIN If Not Exists(SELECT * FROM DM_Xuat_Nhap WHERE MaXn=@MaXn) BEGIN INSERT INTO DM_Xuat_Nhap VALUES(@MaXn,@Tenloai,@loai,@tinhgiamoi)" & _
                             " End Else BEGIN SET @Check=1 End End ELSE IF @Kieu=2 BEGIN IF NOT EXISTS(SELECT * FROM DM_Xuat_Nhap WHERE MaXn=@MaXn and  ID<>@ID) BEGIN " & _
                             " UPDATE DM_Xuat_Nhap SET MaXn= @MaXn, Tenloai=@Tenloai, Loai=@loai, Tinhgiamoi=@tinhgiamoi WHERE ID=@ID SET @Check=0 End Else BEGIN SET @Check=1 End End ELSE BEGIN DELETE FROM DM_Xuat_Nhap WHERE MaXn=@MaXn End"
        Comm.CommandText = Str_CreateProc
        Conn.ConnectionString = "Server =" & ServerNameVar & "; Database=" & "Ketoan1" & ";" & "UID=" & P_Username & ";PWD=" & P_Password
        Conn.Open()
        Comm.Connection = Conn
        Try
            Comm.ExecuteNonQuery()
            Comm.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            Comm.Dispose()
        End Try
        ' The connection is closed after the Try whether the CREATE succeeded or not.
        Conn.Close()
    End Function
End Class
