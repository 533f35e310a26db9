' Installs SQL Server stored procedures in the Ketoan1 database that rebuild derived accounting
' data: daily fund balances, stock on hand, stock value, cash value, the running Vonduno figure,
' voucher costs and a per-Khach_hang debt summary. Every method follows one pattern. It holds a
' single CREATE PROCEDURE batch as text, opens its own connection, runs the batch with
' ExecuteNonQuery and closes. Nothing here executes the procedures; callers run them later by
' name. TinhLaiVonhangton and TinhLaiVonbangtien read Ton_kho and Ton_quy, which Tonkhocuoiky and
' Tonquycuoiky write, so those tables must be current for the Hach_toan_von_DN figures to match
' the vouchers.
Imports System.Security.Cryptography
Imports System.Data.SqlClient
Partial Public Class TaoCSDL
    Function Tonquycuoiky()
        'Xoa thang truoc xay lai
        Dim objcn As New SqlClient.SqlConnection
        ' In the procedure text below, each fund's day opens with the prior closing balance. On
        ' the first day it comes from Ton_quyBackup at the carry-forward date; later days use the
        ' Ton_quy row just written for the day before. A missing or null value becomes 0.
        ' Loaiphieu 1 sums go to Thu and Loaiphieu 0 sums to Chi, from Phieu_thu_chi rows of that
        ' day with Huy 0, separately in USD and VND. Opening 100 plus Thu 30 minus Chi 20 gives
        ' closing 110.
        Dim objcmd As New SqlClient.SqlCommand
        ' The start is Ngayketchuyen of the Ket_chuyen row with the highest ID, and Ton_quy is
        ' emptied before the loop. @Songay sets the day count: start 1 Jan and end 4 Jan give 3,
        ' so rows are written for 2, 3 and 4 Jan for every fund in CTQuy. At 0 or less the loop
        ' never runs and Ton_quy stays empty. Dates match as style 103 strings, so time of day is
        ' ignored. The cursor is reopened each day to walk the funds again.
        objcmd.CommandText = "CREATE PROCEDURE Tonquycuoiky " + _
        " @Ngayketthuc Datetime as" + _
        " Declare @Ngayketchuyen Datetime" + _
        " Declare @Ngaybatdau Datetime" + _
        " Declare @Songay int" + _
        " Declare @i int Declare @Maquy Nvarchar(30) Declare @ToncuoiUSD float" + _
        " Declare @TondauUSD float Declare @ChiUSD float Declare @ThuUSD float Declare @ToncuoiVND float Declare @TondauVND float Declare @ChiVND float Declare @ThuVND float	" + _
        "Declare  recCTQuy Cursor For SELECT Maquy FROM CTQuy Set @i=1" + _
        " SET @Ngayketchuyen=(SELECT Ngayketchuyen FROM Ket_chuyen WHERE ID=(SELECT Max(ID)FROM Ket_chuyen)) SET @Ngaybatdau=@Ngayketchuyen Set @Songay= datediff(day,@Ngaybatdau,@Ngayketthuc) DELETE Ton_Quy" + _
        " While @i<=@Songay BEGIN Open recCTQuy fetch next from recCTQuy into @Maquy While @@fetch_status=0 BEGIN Set @ToncuoiUSD=0 Set @ThuUSD=0 Set @ChiUSD=0 Set @ToncuoiVND=0 Set @ThuVND=0 Set @ChiVND=0 Set @TondauUSD=0 Set @TondauVND=0  " + _
        " If @i=1 Begin SELECT @TondauUSD=ToncuoiUSD,@TondauVND=ToncuoiVND FROM Ton_quyBackup WHERE  Maquy=@Maquy and convert(nvarchar(10),Ngay,103)=convert(nvarchar(10),@Ngayketchuyen,103)	End Else" + _
        " BEGIN SELECT @TondauUSD=ToncuoiUSD,@TondauVND=ToncuoiVND FROM Ton_quy WHERE Maquy=@Maquy and  convert(nvarchar(10),Ngay,103)=convert(nvarchar(10),@Ngaybatdau,103) End IF @TondauUSD is null Begin" + _
        " Set @TondauUSD=0 End IF @TondauVND is null Begin Set @TondauVND=0 End SET @ThuUSD=(SELECT Sum(SotienUSD)FROM Phieu_thu_chi WHERE Maquy=@Maquy and Loaiphieu=1 and convert(nvarchar(10),Ngay,103)=convert(nvarchar(10),dateadd(day,1,@Ngaybatdau),103)and Huy=0 )" + _
        " if  @ThuUSD is null Begin set @ThuUSD = 0 End SET @ChiUSD=(SELECT Sum(SotienUSD)FROM Phieu_thu_chi WHERE Maquy=@Maquy and Loaiphieu=0 and convert(nvarchar(10),Ngay,103)=convert(nvarchar(10),dateadd(day,1,@Ngaybatdau),103)and Huy=0) 	 	    " + _
        " if @ChiUSD is null Begin set @ChiUSD = 0 End Set @ToncuoiUSD=@TondauUSD+@ThuUSD-@ChiUSD SET @ThuVND=(SELECT Sum(SotienVND)FROM Phieu_thu_chi WHERE Maquy=@Maquy and Loaiphieu=1 and convert(nvarchar(10),Ngay,103)=convert(nvarchar(10),dateadd(day,1,@Ngaybatdau),103)and Huy=0) 	 	   " + _
        " if @ThuVND is null Begin set @ThuVND = 0 End SET @ChiVND=(SELECT Sum(SotienVND)FROM Phieu_thu_chi WHERE Maquy=@Maquy and Loaiphieu=0 and convert(nvarchar(10),Ngay,103)=convert(nvarchar(10),dateadd(day,1,@Ngaybatdau),103)and Huy=0)if @ChiVND is null" + _
        " Begin set @ChiVND =0 End Set @ToncuoiVND=@TondauVND+@ThuVND-@ChiVND INSERT INTO Ton_quy(Maquy,TondauUSD,ThuUSD,ChiUSD,ToncuoiUSD,TondauVND,ThuVND,ChiVND,ToncuoiVND,Ngay)" + _
        "Values(@Maquy,@TondauUSD,@ThuUSD,@ChiUSD,@ToncuoiUSD,@TondauVND,@ThuVND,@ChiVND,@ToncuoiVND,dateadd(day,1,@Ngaybatdau))  " + _
        " fetch next from recCTQuy into @Maquy End SET @Ngaybatdau= dateadd(day,1,@Ngaybatdau) close recCTQuy Set @i=@i+1  End Deallocate recCTQuy"


        ' The connection string is built on every call from ServerNameVar, P_Username and
        ' P_Password against Ketoan1; each method below repeats this.
        objcn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        ' Open sits outside the Try, so a connection failure propagates to the caller instead of
        ' reaching the message box.
        objcn.Open()
        objcmd.Connection = objcn
        Try
            objcmd.ExecuteNonQuery()
            objcmd.Dispose()
        Catch ex As Exception
            ' Any server error, including an existing procedure of the same name, is shown to the
            ' user, and execution continues to close the connection.
            MsgBox(ex.Message.ToString)
            objcmd.Dispose()
        End Try
        objcn.Close()
    End Function
    Public Function Tonkhocuoiky()
        Dim objnewcn As New SqlClient.SqlConnection
        ' In the batch below, @ToncuoiBackup is reset to 0 before its lookup, because a SELECT
        ' matching no row leaves the variable unchanged and would carry over the previous
        ' product's value. The null checks on @Nhap and @Xuat cover SUM returning NULL when there
        ' are no lines. The inner cursor is declared, closed and deallocated once per warehouse so
        ' the same name can be declared again.
        Dim objnewcmd As New SqlClient.SqlCommand
        ' Creates parameterless procedure Tonkhocuoiky. If the top Phieu_Xuat_Nhap row yields a
        ' null Quydoi, including on an empty table, Ton_kho is first refilled from Ton_khoBackup
        ' with zero movement. Then, for each Kho_hang warehouse and each product with lines there,
        ' Toncuoi becomes backup Toncuoi + Nhap (Loaiphieu 1) - Xuat (Loaiphieu 0), counting only
        ' Huy 0 vouchers: 5 + 10 - 4 gives 11. Only existing Ton_kho rows are updated; none are
        ' inserted.
        objnewcmd.CommandText = "CREATE PROCEDURE Tonkhocuoiky " + _
 " as Declare @Masp Nvarchar(30) Declare @Quydoi float Declare @Tondau float Declare @Nhap float " + _
 " Declare @Xuat float Declare @Makho Nvarchar(30) Declare @ToncuoiBackup float " + _
 "select top 1 @Quydoi = Quydoi FROM Phieu_Xuat_Nhap if @Quydoi is null" + _
 " BEGIN DELETE Ton_kho INSERT Ton_kho (Makho,Masp,Tondau,Nhap,Xuat,Toncuoi,Dongia,VAT,Tonvon) SELECT Makho,Masp,Toncuoi as Tondau,0,0,Toncuoi,Dongia,VAT,Tonvon FROM Ton_khoBackup " + _
" End" + _
" Declare CurKho Cursor For SELECT Makho FROM Kho_hang Open CurKho Fetch next From Curkho into @Makho While @@FETCH_STATUS = 0" + _
" Begin" + _
" Declare  recTonkho Cursor For SELECT Masp FROM San_pham WHERE Masp IN (SELECT Chi_tiet_PXN.Masp FROM Chi_tiet_PXN INNER JOIN Phieu_Xuat_Nhap ON Chi_tiet_PXN.IDSoPhieu =Phieu_Xuat_Nhap.IDPhieuXN WHERE Makho =@Makho)" + _
" Open recTonkho Fetch next from recTonkho into @Masp	While @@FETCH_STATUS = 0 BEGIN SET @ToncuoiBackup = 0 SELECT @ToncuoiBackup = Toncuoi FROM Ton_khoBackup WHERE Makho = @Makho AND Masp = @Masp" + _
" SELECT @Nhap =SUM(Soluong) FROM Chi_tiet_PXN INNER JOIN Phieu_Xuat_Nhap ON Chi_tiet_PXN.IDSoPhieu =Phieu_Xuat_Nhap.IDPhieuXN WHERE Masp = @Masp AND Loaiphieu=1 AND Huy =0 AND Makho=@Makho " + _
" if @Nhap is null BEGIN set @Nhap=0 End SELECT @Xuat =SUM(Soluong) FROM Chi_tiet_PXN INNER JOIN Phieu_Xuat_Nhap ON Chi_tiet_PXN.IDSoPhieu =Phieu_Xuat_Nhap.IDPhieuXN WHERE Masp = @Masp  AND Loaiphieu=0 AND Huy=0 AND Makho=@Makho " + _
" if @Xuat is null BEGIN set @Xuat=0 End UPdate Ton_kho set Nhap = @Nhap,Xuat = @Xuat,Toncuoi=@ToncuoiBackup+@Nhap- @Xuat,Dongia1=3000000 WHERE  Makho=@Makho AND Masp = @Masp fetch next from recTonkho into @Masp" + _
" End close recTonkho Deallocate recTonkho" + _
" Fetch next From Curkho into @Makho End close Curkho Deallocate Curkho"
        objnewcn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        objnewcn.Open()
        objnewcmd.Connection = objnewcn
        Try
            objnewcmd.ExecuteNonQuery()
            objnewcmd.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            objnewcmd.Dispose()
        End Try
        objnewcn.Close()
    End Function
    Function TinhLaiVonhangton()
        Dim objnewcn As New SqlClient.SqlConnection
        Dim objnewcmd As New SqlClient.SqlCommand
        ' Each day's value is Sum(Toncuoi * Dongia) over that day's Ton_kho rows, excluding Masp
        ' starting '00'. Rows 3 x 10 and 2 x 5 give 40. Days match as style 101 strings, so time
        ' is ignored. A day with no Ton_kho rows sums to NULL and keeps its old Vonhangton.
        objnewcmd.CommandText = "CREATE PROCEDURE TinhLaiVonhangton " + _
        "@Ngaybatdau DateTime, @Ngayketthuc Datetime AS " + _
        "Declare @Vonhangton as float " + _
        "BEGIN" + _
        " While @Ngaybatdau<= @Ngayketthuc" + _
        " BEGIN" + _
        " SELECT @Vonhangton = Sum(Toncuoi * Dongia)  FROM Ton_kho WHERE left (Masp,2)<>'00' AND convert(char(10), Ngay,101)  = convert(char(10),@Ngaybatdau,101)" + _
        " if not @Vonhangton is null" + _
        " BEGIN" + _
        " Update Hach_toan_von_DN SET Vonhangton = @Vonhangton WHERE convert(char(10),Ngay,101) = convert(char(10),@Ngaybatdau,101)" + _
        " End" + _
        " set @Ngaybatdau=dateadd(day,1,@Ngaybatdau)" + _
        " End" + _
        " End"
        objnewcn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        objnewcn.Open()
        objnewcmd.Connection = objnewcn
        Try
            objnewcmd.ExecuteNonQuery()
            objnewcmd.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            objnewcmd.Dispose()
        End Try
        objnewcn.Close()
    End Function
    Function TinhLaiVonDuNo()
        Dim objnewcn As New SqlClient.SqlConnection
        Dim objnewcmd As New SqlClient.SqlCommand
        ' The value is Phieu_xuat_nhap Loaiphieu 0 plus Phieu_thu_chi Loaiphieu 0, minus
        ' Phieu_thu_chi Loaiphieu 1 and Phieu_xuat_nhap Loaiphieu 1. All sums use Quydoi with Huy
        ' 0, and Phieu_thu_chi rows with Madv '253 ' are excluded. For example, 100 + 20 - 30 - 50
        ' gives 40. Each sum sits in isnull, so an empty category counts as 0 instead of turning
        ' the whole value NULL.
        objnewcmd.CommandText = "CREATE PROCEDURE TinhLaiVonDuNo " + _
        "@Ngayketthuc Datetime AS" + _
        " Declare @Ngaybatdau Datetime " + _
        "BEGIN" + _
        " Select @Ngaybatdau = Ngayketchuyen FROM Ket_chuyen" + _
        " While @Ngaybatdau<= @Ngayketthuc" + _
        " BEGIN" + _
        " Update Hach_toan_von_DN SET Vonduno = (SELECT  +" + _
        " isnull((SELECT Sum(Quydoi)FROM Phieu_xuat_nhap WHERE   Loaiphieu=0 AND Huy =0 AND Ngay < = @Ngaybatdau),0) +" + _
        " isnull((SELECT Sum(Quydoi)FROM Phieu_thu_chi WHERE  phieu_thu_chi.Madv <> '253 ' AND Loaiphieu=0  AND Huy=0 AND Ngay <= @Ngaybatdau),0)-" + _
        " isnull((SELECT Sum(Quydoi)FROM Phieu_thu_chi WHERE   phieu_thu_chi.Madv <> '253 ' AND  Loaiphieu=1  AND Huy=0 AND Ngay <= @Ngaybatdau),0)-" + _
        " isnull((SELECT Sum(Quydoi)FROM Phieu_xuat_nhap  WHERE   Loaiphieu=1  AND  Huy=0 AND Ngay <= @Ngaybatdau),0))" + _
        " WHERE convert(char(10),Ngay,101) = convert(char(10),@Ngaybatdau,101)" + _
        " set @Ngaybatdau=dateadd(day,1,@Ngaybatdau)" + _
        " End" + _
        " End"
        objnewcn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        objnewcn.Open()
        objnewcmd.Connection = objnewcn
        Try
            objnewcmd.ExecuteNonQuery()
            objnewcmd.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            objnewcmd.Dispose()
        End Try
        objnewcn.Close()
    End Function
    Function TinhLaiVonBangtien()
        Dim objnewcn As New SqlClient.SqlConnection
        Dim objnewcmd As New SqlClient.SqlCommand
        ' Creates procedure TinhLaiVonbangtien. Tygia is read from that day's Hach_toan_von_DN row
        ' before the sum, because each ToncuoiVND is divided by it. USD closings 100 and VND
        ' closings 2,000,000 at Tygia 20,000 give 100 + 100 = 200. Days without Ton_quy rows yield
        ' NULL and keep their old Vonbangtien.
        objnewcmd.CommandText = "CREATE PROCEDURE TinhLaiVonbangtien " + _
                                        "@Ngaybatdau DateTime, @Ngayketthuc Datetime AS " + _
                                        "Declare @Vonbangtien as float " + _
                                        "Declare @Tygia as float " + _
                                        "BEGIN" + _
                                        " While @Ngaybatdau <= @Ngayketthuc" + _
                                        " BEGIN" + _
                                        " select @Tygia = Tygia FROM Hach_toan_von_DN WHERE convert(char(10),Ngay,101) = convert(char(10),@Ngaybatdau,101)" + _
                                        " SELECT @Vonbangtien=Sum(ToncuoiUSD) + Sum(ToncuoiVND/@Tygia) FROM Ton_quy WHERE convert(char(10), Ngay,101)  = convert(char(10),@Ngaybatdau,101)" + _
                                        " if  not  @Vonbangtien is null" + _
                                        " BEGIN" + _
                                        " Update Hach_toan_von_DN SET Vonbangtien = @Vonbangtien WHERE convert(char(10),Ngay,101) = convert(char(10),@Ngaybatdau,101)" + _
                                        " End" + _
                                        " set @Ngaybatdau=dateadd(day,1,@Ngaybatdau) " + _
                                        " End " + _
                                        " End"
        objnewcn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        objnewcn.Open()
        objnewcmd.Connection = objnewcn
        Try
            objnewcmd.ExecuteNonQuery()
            objnewcmd.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            objnewcmd.Dispose()
        End Try
        objnewcn.Close()
    End Function
    Function TinhlaicongnoTC1()
        Dim objnewcn As New SqlClient.SqlConnection
        Dim objnewcmd As New SqlClient.SqlCommand
        ' Creates procedure TinhlaicongnoTC1. It applies one Phieu_thu_chi voucher incrementally,
        ' shifting Vonduno on every Hach_toan_von_DN row dated on or after the voucher. For other
        ' Madv values, Loaiphieu 1 subtracts and Loaiphieu 0 adds, as in TinhLaiVonDuNo; for Madv
        ' '253' both signs reverse, so a Loaiphieu 1 voucher of 50 raises each later Vonduno by
        ' 50. Running it twice for one voucher applies it twice.
        objnewcmd.CommandText = "CREATE PROCEDURE TinhlaicongnoTC1 @int_IDSophieu int AS" + _
        " Declare @Madv nvarchar(30)" + _
        " Declare @Quydoi float	" + _
        "Declare @Ngay datetime" + _
        " Declare @Loaiphieu as bit" + _
        " SELECT @Loaiphieu=Loaiphieu,@Ngay=ngay,@Quydoi = Quydoi,@Madv=Madv FROM Phieu_thu_chi WHERE IDSophieu=@int_IDSophieu" + _
        " if @Loaiphieu =1 " + _
        " BEGIN" + _
        " if  @Madv = '253'" + _
        " BEGIN	" + _
        "Update Hach_toan_von_DN SET Vonduno = Vonduno + @Quydoi WHERE Ngay >= @Ngay " + _
        " End" + _
        " ELSE" + _
        " BEGIN	" + _
        "Update Hach_toan_von_DN SET Vonduno = Vonduno - @Quydoi WHERE Ngay >= @Ngay" + _
        " End" + _
        " End" + _
        " ELSE" + _
        " BEGIN" + _
        " if  @Madv = '253'" + _
        " BEGIN" + _
        " Update Hach_toan_von_DN SET Vonduno = Vonduno - @Quydoi WHERE Ngay >= @Ngay" + _
        " End" + _
        " ELSE" + _
        " BEGIN	" + _
        "Update Hach_toan_von_DN SET Vonduno = Vonduno + @Quydoi WHERE Ngay >= @Ngay " + _
        " End" + _
        " End"

        objnewcn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        objnewcn.Open()
        objnewcmd.Connection = objnewcn
        Try
            objnewcmd.ExecuteNonQuery()
            objnewcmd.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            objnewcmd.Dispose()
        End Try
        objnewcn.Close()
    End Function
    Function TinhlaicongnoNX()
        Dim objnewcn As New SqlClient.SqlConnection
        Dim objnewcmd As New SqlClient.SqlCommand
        ' Creates procedure TinhlaicongnoNX, the Phieu_xuat_nhap counterpart, looking the voucher
        ' up by IDPhieuXN. A Loaiphieu 0 voucher of 80 adds 80 to every Vonduno from its date on,
        ' and Loaiphieu 1 subtracts; Madv '253' reverses both.
        objnewcmd.CommandText = "CREATE PROCEDURE TinhlaicongnoNX @int_IDSophieu int AS" + _
        " Declare @Madv nvarchar(30)" + _
        " Declare @Quydoi float	" + _
        " Declare @Ngay datetime" + _
        " Declare @Loaiphieu as bit" + _
        " SELECT @Loaiphieu=Loaiphieu,@Ngay=ngay,@Quydoi = Quydoi,@Madv=Madv FROM Phieu_xuat_nhap WHERE IDPhieuXN=@int_IDSophieu" + _
        " if @Loaiphieu =1" + _
        " BEGIN" + _
        " if  @Madv = '253'" + _
        " BEGIN" + _
        " Update Hach_toan_von_DN SET Vonduno = Vonduno + @Quydoi WHERE Ngay >= @Ngay" + _
        " End" + _
        " ELSE" + _
        " BEGIN" + _
        " Update Hach_toan_von_DN  SET Vonduno = Vonduno - @Quydoi WHERE Ngay >= @Ngay" + _
        " End" + _
        " End" + _
        " ELSE" + _
        " BEGIN" + _
        " if  @Madv = '253'" + _
        " BEGIN" + _
        " Update Hach_toan_von_DN  SET Vonduno = Vonduno - @Quydoi WHERE Ngay >= @Ngay " + _
        " End" + _
        " ELSE" + _
        " BEGIN" + _
        " Update Hach_toan_von_DN SET Vonduno = Vonduno + @Quydoi WHERE Ngay >= @Ngay" + _
        " End" + _
        " End"

        objnewcn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        objnewcn.Open()
        objnewcmd.Connection = objnewcn
        Try
            objnewcmd.ExecuteNonQuery()
            objnewcmd.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            objnewcmd.Dispose()
        End Try
        objnewcn.Close()
    End Function
    ''' <summary>
    ''' Creates procedure Tinh_lai_lai, which rewrites line costs and total cost for a range of
    ''' voucher numbers.
    ''' </summary>
    Function Tinh_lai_lai()
        Dim objnewcn As New SqlClient.SqlConnection
        Dim objnewcmd As New SqlClient.SqlCommand
        ' Re-costs vouchers numbered from int_tuSophieu to int_denSophieu inclusive. Only
        ' stock-out vouchers (Loaiphieu 0) are processed. Each line's cost is the highest Ton_kho
        ' Dongia for the product across warehouses. It falls back to the sale price when there is
        ' none or when Masp starts '00'. VAT is taken from Ton_kho, or from the line when Ton_kho has none. Cost 10,
        ' quantity 3 and VAT 10 add 30 + 3 = 33 to Giavon.
        objnewcmd.CommandText = "CREATE PROCEDURE Tinh_lai_lai @int_tuSophieu int,@int_denSophieu int AS Declare @Masp nvarchar(30) Declare @Dongia float	 Declare @Loaiphieu bit Declare @Soluong int " + _
                                "Declare @Dongiaban float Declare @Tonggiathanh float " + _
                                "Declare @VAT float " + _
                                "Declare @Khuyenmai bit " + _
                                "Declare @Sophieu int " + _
                                "Declare @int_IDSophieu int " + _
                                "set @Sophieu = @int_tuSophieu " + _
                                "While @Sophieu <= @int_denSophieu Begin " + _
                                "SELECT @int_IDSophieu= IDPhieuXN,@Loaiphieu = Loaiphieu FROM Phieu_xuat_nhap WHERE Sophieu=@Sophieu  AND Loaiphieu = 0 if @Loaiphieu = 0  Begin Declare CurSP Cursor For SELECT Masp,Dongia,Soluong,khuyenmai,VAT FROM Chi_Tiet_PXN WHERE IDSophieu=@int_IDSophieu Open CurSP Set @Tonggiathanh=0 Fetch next FROM CurSP into @Masp,@Dongiaban,@Soluong,@Khuyenmai,@VAT BEGIN WHILE  @@FETCH_STATUS = 0 BEGIN " + _
                                "SELECT @Dongia=MAX(Dongia),@VAT=isnull(MAX(VAT),@VAT) FROM Ton_kho WHERE Masp=@Masp  " + _
                                "If @Dongia is null Set @Dongia=@Dongiaban " + _
                                "if left(@Masp,2)='00' Set @Dongia=@Dongiaban Set @Tonggiathanh=@Tonggiathanh+(@Dongia*@Soluong)+((@Dongia*@Soluong*@VAT)/100) " + _
                                "Update Chi_Tiet_PXN SET Giathanh=@Dongia WHERE Masp=@Masp and IDSophieu=@int_IDSophieu" + _
                                " Fetch next FROM CurSP into @Masp,@Dongiaban,@Soluong,@Khuyenmai,@VAT	End " + _
                                "UPDATE Phieu_Xuat_Nhap SET Giavon=@Tonggiathanh WHERE IDPhieuXN=@int_IDSophieu End close CurSP deallocate CurSP" + _
                                " End set @Sophieu = @Sophieu + 1 End"
        objnewcn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        objnewcn.Open()
        objnewcmd.Connection = objnewcn
        Try
            objnewcmd.ExecuteNonQuery()
            objnewcmd.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            objnewcmd.Dispose()
        End Try
        objnewcn.Close()
    End Function
    Function Tinh_Gia_Thanh()
        Dim objnewcn As New SqlClient.SqlConnection
        Dim objnewcmd As New SqlClient.SqlCommand
        ' Creates procedure Tinh_Gia_Thanh. For Loaiphieu 1 with @MaXN other than 'NL', no cost is
        ' computed. When DM_Xuat_Nhap gives Tinhgiamoi 1, Khuyenmai 0 lines store price, date and
        ' VAT in Gia_moi, updating only if the voucher is not older than the stored date;
        ' Khuyenmai lines add a zero row only when none exists. Other vouchers are costed as in
        ' Tinh_lai_lai. @MaXN defaults to NULL, and NULL <> 'NL' is not true, so omitting it
        ' always selects costing.
        objnewcmd.CommandText = "CREATE PROCEDURE Tinh_Gia_Thanh @int_IDSophieu int,@MaXN Char(10) =Null AS Declare @Masp nvarchar(30) Declare @Dongia float Declare @Loaiphieu bit " + _
                                "Declare @Soluong int Declare @Dongiaban float Declare @Tonggiathanh float Declare @Tinhgiamoi bit Declare @Khuyenmai bit" + _
                                " Declare @Ngay datetime Declare @Ngay1 datetime Declare @VAT float " + _
                                "SELECT @Tinhgiamoi =Tinhgiamoi FROM DM_Xuat_Nhap WHERE MaXN=@MaXN" + _
                                " SELECT @Loaiphieu=Loaiphieu,@Ngay=ngay FROM Phieu_xuat_nhap WHERE IDPhieuXN=@int_IDSophieu Declare CurSP Cursor For SELECT Masp,Dongia,Soluong,khuyenmai,VAT FROM Chi_Tiet_PXN WHERE IDSoPhieu=@int_IDSophieu " + _
                                " Open CurSP Set @Tonggiathanh=0 Fetch next FROM CurSP into @Masp,@Dongiaban,@Soluong,@Khuyenmai,@VAT " + _
                                "If @Loaiphieu=1 AND @MaXN <>'NL' BEGIN " + _
                                "WHILE  @@FETCH_STATUS = 0 BEGIN if  @Tinhgiamoi = 1 BEGIN if @Khuyenmai =0 " + _
                                " BEGIN if  exists(SELECT *  FROM   Gia_moi WHERE Masp=@Masp) BEGIN SELECT @Ngay1=Ngay  FROM   Gia_moi WHERE Masp=@Masp if @Ngay >= @Ngay1 BEGIN UPDATE Gia_moi Set Gianhap=@Dongiaban,Ngay = @ngay,VAT=@VAT WHERE Masp=@Masp" + _
                                " End End ELSE BEGIN" + _
                                " INSERT INTO Gia_moi (Masp,Gianhap,Ngay,VAT)Values(@Masp,@Dongiaban,@ngay,@VAT) End End" + _
                                " ELSE BEGIN if not exists(SELECT *  FROM   Gia_moi WHERE Masp=@Masp)" + _
                                " BEGIN" + _
                                " INSERT INTO Gia_moi (Masp,Gianhap,Ngay,VAT)Values(@Masp,0,@ngay,0)" + _
                                " End End End Fetch next FROM CurSP into @Masp,@Dongiaban,@Soluong,@Khuyenmai,@VAT End End Else BEGIN" + _
                                " WHILE  @@FETCH_STATUS = 0" + _
                                " BEGIN	SELECT @Dongia=MAX(Dongia),@VAT=isnull(MAX(VAT),@VAT) FROM Ton_kho WHERE Masp=@Masp" + _
                                " If @Dongia is null Set @Dongia=@Dongiaban if left(@Masp,2)='00'" + _
                                " Set @Dongia=@Dongiaban Set @Tonggiathanh=@Tonggiathanh+(@Dongia*@Soluong)+((@Dongia*@Soluong*@VAT)/100) Update Chi_Tiet_PXN SET Giathanh=@Dongia WHERE Masp=@Masp and IDSophieu=@int_IDSophieu" + _
                                " Fetch next FROM CurSP into @Masp,@Dongiaban,@Soluong,@Khuyenmai,@VAT					" + _
                                " End UPDATE Phieu_Xuat_Nhap SET Giavon=@Tonggiathanh WHERE IDPhieuXN=@int_IDSophieu End close CurSP deallocate CurSP"

        objnewcn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        objnewcn.Open()
        objnewcmd.Connection = objnewcn
        Try
            objnewcmd.ExecuteNonQuery()
            objnewcmd.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            objnewcmd.Dispose()
        End Try
        objnewcn.Close()
    End Function
    Function ProCongno()
        Dim objcn As New SqlClient.SqlConnection
        Dim objcmd As New SqlClient.SqlCommand
        ' Creates procedure ProCongno, which returns one row per Khach_hang row. Tongno sums
        ' Phieu_xuat_nhap Loaiphieu 0 Quydoi and Tongtra sums Phieu_thu_chi Loaiphieu 1 Quydoi,
        ' both Huy 0 and matched on Makh. Tonno is their difference, so 500 and 200 give 300.
        ' isnull makes rows without vouchers show 0, and TenDv takes the first Don_vi row with the
        ' same Madv.
        objcmd.CommandText = "CREATE PROCEDURE ProCongno " + _
                            " AS" + _
                            " Select Madv,Makh,Tenkh,(select Top 1 Tendv from Don_vi c Where a.madv=c.madv)as TenDv,isnull((SELECT Sum(Quydoi)FROM Phieu_xuat_nhap b WHERE a.makh=b.makh and Loaiphieu=0 and Huy=0),0) as " + _
                            " Tongno,isnull((SELECT Sum(Quydoi)FROM Phieu_thu_chi b WHERE a.makh=b.makh and Loaiphieu=1 and Huy=0),0) as Tongtra,(isnull((SELECT Sum(Quydoi)FROM Phieu_xuat_nhap b WHERE a.makh=b.makh and Loaiphieu=0 and Huy=0),0)-" + _
                            " isnull((SELECT Sum(Quydoi)FROM Phieu_thu_chi b WHERE a.makh=b.makh and Loaiphieu=1 and Huy=0),0)) as Tonno from khach_hang a"
        objcn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        objcn.Open()
        objcmd.Connection = objcn
        Try
            objcmd.ExecuteNonQuery()
            objcmd.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message.ToString)
            objcmd.Dispose()
        End Try
        objcn.Close()
    End Function

End Class
