' Installs stored procedures into the Ketoan1 database. Each function concatenates one CREATE
' PROCEDURE statement in T-SQL, opens its own SqlConnection built from the shared ServerNameVar,
' P_Username and P_Password values, runs the statement once and closes the connection. The created
' procedures do the real work later, when they are called. They cover a login log, currency and
' warehouse lists with a duplicate-code flag, cash vouchers that keep the daily fund balances in
' Ton_quy in step, and a day-by-day fixed-capital total. Pro_ThemPhieuTC calls itself by name from
' inside its own body.
Imports System.Data.Sql
Imports System.Data.SqlClient
Partial Public Class TaoCSDL
    Function Pro_ThongKeLogin()
        Dim sqlConnect As New SqlConnection

        Dim ins_Sql As New SqlCommand
        Dim strSQL As String
        strSQL = "CREATE PROCEDURE Pro_ThongKeLogin  @Username  nvarchar(50),@IDGiothoat int=null Output,@CurrDate datetime=null Output,@ComputerName nvarchar(50)= null,@ID int=null,@ComputerIP nvarchar(50)=null,@Kieu tinyint"
        ' The INSERT gives no column list, so the table's columns other than any identity column
        ' must be exactly these five, in this order. The ID returned in @IDGiothoat is what a
        ' later @Kieu=2 call must pass as @ID.
        strSQL = strSQL & " AS IF @Kieu=1 BEGIN INSERT INTO Thong_Ke_Login VALUES(@Username,@ComputerName,@ComputerIP,getdate(),null) SET @IDGiothoat=@@Identity SET @CurrDate=getdate() End ELSE IF @Kieu=2 BEGIN UPDATE Thong_Ke_Login set  Giothoat = getdate()  WHERE ID=@ID"
        strSQL = strSQL & " End Else BEGIN DELETE FROM Thong_Ke_Login WHERE ID=@ID End"
        ins_Sql.CommandText = strSQL
        ' The database name is fixed to Ketoan1, while the server and SQL login come from
        ' class-level values that must be set before any of these functions is called.
        sqlConnect.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1" & ";UID=" & P_Username & ";PWD=" & P_Password
        ' Open sits outside the Try, so a connection failure is not shown in a message box but
        ' propagates to the caller.
        sqlConnect.Open()
        ins_Sql.Connection = sqlConnect
        Try
            ' Running the text only creates the procedure. If it already exists or the text has an
            ' error, SQL Server raises an error that is caught and shown. The function has no
            ' Return, so callers get Nothing either way and cannot tell success from failure.
            ins_Sql.ExecuteNonQuery()
            ins_Sql.Dispose()
        Catch ex As Exception

            MsgBox(ex.Message.ToString)
            ins_Sql.Dispose()
        End Try
        ' Reached after both success and a caught error, so the connection is closed in either
        ' case.
        sqlConnect.Close()
    End Function


    Function Pro_Themtiente()
        Dim sqlConnect As New SqlConnection

        Dim ins_Sql As New SqlCommand
        Dim strSQL As String
        strSQL = "CREATE PROCEDURE Pro_Themtiente  @Matiente nvarchar(10),@Tentiente nvarchar(30)= null,@ID int=null,@Kieu tinyint,@Check bit Output"

        strSQL = strSQL & " AS SET  @Check=0 IF @Kieu=1 BEGIN If Not Exists(SELECT * FROM Tien_Te WHERE Matiente=@Matiente) BEGIN INSERT INTO Tien_te VALUES(@Matiente,@Tentiente)	"
        ' For an update the duplicate test skips row @ID itself. Saving a currency with its own
        ' unchanged code gives @Check=0, while taking another row's code gives 1 and changes
        ' nothing.
        strSQL = strSQL & " End Else BEGIN SET @Check=1	End End ELSE IF @Kieu=2 BEGIN IF NOT EXISTS(SELECT * FROM Tien_Te WHERE Matiente=@Matiente and  ID<>@ID) BEGIN"
        ' Delete goes by @Matiente, not @ID, so @ID may be left null for it.
        strSQL = strSQL & " UPDATE Tien_te SET Matiente= @Matiente, Tentiente=@Tentiente WHERE ID=@ID SET @Check=0 End Else BEGIN SET @Check=1 End End ELSE BEGIN DELETE FROM Tien_te WHERE Matiente=@Matiente End"


        ins_Sql.CommandText = strSQL
        sqlConnect.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1" & ";UID=" & P_Username & ";PWD=" & P_Password
        sqlConnect.Open()
        ins_Sql.Connection = sqlConnect
        Try
            ins_Sql.ExecuteNonQuery()
            ins_Sql.Dispose()
        Catch ex As Exception

            MsgBox(ex.Message.ToString)
            ins_Sql.Dispose()
        End Try
        sqlConnect.Close()
    End Function

    Function Pro_ThemPhieuTC()
        Dim sqlConnect As New SqlConnection

        Dim ins_Sql As New SqlCommand
        Dim strSQL As String
        strSQL = "CREATE PROCEDURE Pro_ThemPhieuTC @ID int =null,@IDSophieu int=null,@SophieuOut bigint Output,@IDSophieuOut bigint Output,"
        strSQL = strSQL & " @Sophieu nvarchar(30)=null,@MaTC nvarchar(30)=null,@Maquy nvarchar(30)=null,@Loaiphieu bit=null,@Tiengui bit =null,@Ngay Datetime=null, "
        strSQL = strSQL & " @Makh nvarchar(50)=null,@Madv nvarchar(50)=null,@Ghichu nvarchar(3000)=null,@SotienUSD float=null,@SotienVND float=null,@Quydoi float=null,"
        strSQL = strSQL & " @Tygia float=null,@Nguoinhap nvarchar(30)=null,@Nvtc nvarchar(30)=null,@Kieu int,@Trung int output AS BEGIN Declare @TC nvarchar(30)"
        ' @TC is derived from two flags. With Tiengui 1, Loaiphieu 1 gives TN and anything else
        ' CN; with Tiengui 0 or null, Loaiphieu 1 gives T and anything else C. Only the mode 0
        ' inserts store it.
        strSQL = strSQL & " if @Tiengui = 1 BEGIN if @Loaiphieu = 1 BEGIN Set @TC='TN' End Else BEGIN Set @TC='CN' End End ELSE BEGIN if @Loaiphieu = 1 BEGIN Set @TC='T'"
        ' Null amounts become 0 so the balance arithmetic never turns a Ton_quy column into null.
        ' @SophieuOut and @Trung start at 0 and change only when a taken number forces
        ' renumbering.
        strSQL = strSQL & " End Else BEGIN Set @TC='C' End End Set @SophieuOut=0 Set @Trung=0 Declare @Sophieumoi bigint If @SotienUSD is null Begin Set @SotienUSD=0"
        ' A voucher number must be unique only within the same Loaiphieu and Tiengui pair.
        strSQL = strSQL & " End If @SotienVND is null Begin Set @SotienVND=0 End if @Kieu=0 BEGIN IF NOT EXISTS(SELECT * FROM Phieu_Thu_Chi  WHERE Sophieu=@Sophieu and Loaiphieu=@Loaiphieu and Tiengui=@Tiengui)"
        strSQL = strSQL & " BEGIN INSERT INTO Phieu_Thu_Chi(Sophieu,Loaiphieu,TC,Tiengui,Ngay,Makh,Madv,SotienVND,SotienUSD,Tygia,Quydoi,Ghichu,Maquy,MaTC ,Nguoinhap,Nvtc)VALUES(@Sophieu,@Loaiphieu,@TC,@Tiengui,@Ngay,@Makh,@Madv,@SotienVND,@SotienUSD,@Tygia,@Quydoi,@Ghichu,@Maquy,@MaTC,@Nguoinhap,@Nvtc)"
        ' If the voucher date equals today (style 101 drops the time), only today's Ton_quy row
        ' for the fund changes. If the fund has no row for that day, nothing is posted.
        strSQL = strSQL & " Set @IDSophieuOut=SCOPE_IDENTITY() if convert(nvarchar(10),@Ngay,101) = Convert(nvarchar(10),getdate(),101) BEGIN If @Loaiphieu=0 Begin Update Ton_quy Set ChiUSD=ChiUSD+@SotienUSD,ToncuoiUSD=ToncuoiUSD-@SotienUSD,ChiVND=ChiVND+@SotienVND,ToncuoiVND=ToncuoiVND-@SotienVND WHERE Maquy=@Maquy And Convert(nvarchar(10),Ngay,101)=Convert(nvarchar(10),getdate(),101)"
        strSQL = strSQL & " End Else Begin Update Ton_quy Set ThuUSD=ThuUSD+@SotienUSD,ToncuoiUSD=ToncuoiUSD+@SotienUSD,ThuVND=ThuVND+@SotienVND,ToncuoiVND=ToncuoiVND+@SotienVND  WHERE Maquy=@Maquy And Convert(nvarchar(10),Ngay,101)=Convert(nvarchar(10),getdate(),101)"
        ' A voucher dated on another day updates that day's row, then shifts both Tondau and
        ' Toncuoi of each fund row dated after @Ngay. Example: a 100 VND payment dated two days
        ' back lowers that day's Toncuoi by 100, and lowers both balances of each later row by
        ' 100.
        strSQL = strSQL & " End End ELSE BEGIN Declare CurID1 Cursor For SELECT ID FROM Ton_quy WHERE  Maquy=@Maquy AND Ngay > @Ngay If @Loaiphieu=0 begin Update Ton_quy Set ChiUSD=ChiUSD+@SotienUSD,ToncuoiUSD=ToncuoiUSD-@SotienUSD,ChiVND=ChiVND+@SotienVND,ToncuoiVND=ToncuoiVND-@SotienVND WHERE Maquy=@Maquy And Convert(nvarchar(10),Ngay,101)=Convert(nvarchar(10),@Ngay,101)"
        strSQL = strSQL & " End Else begin Update Ton_quy Set ThuUSD=ThuUSD+@SotienUSD,ToncuoiUSD=ToncuoiUSD+@SotienUSD,ThuVND=ThuVND+@SotienVND,ToncuoiVND=ToncuoiVND+@SotienVND  WHERE Maquy=@Maquy And Convert(nvarchar(10),Ngay,101)=Convert(nvarchar(10),@Ngay,101) End Open CurID1"

        ' The cursor reuses the @ID parameter as its loop variable; mode 0 has no other use for
        ' it.
        strSQL = strSQL & " Fetch next From CurID1 into @ID While @@FETCH_STATUS = 0 BEGIN If @Loaiphieu=0  Begin Update Ton_quy Set TondauUSD=TondauUSD-@SotienUSD,TondauVND=TondauVND-@SotienVND, ToncuoiUSD=ToncuoiUSD-@SotienUSD,ToncuoiVND=ToncuoiVND-@SotienVND WHERE ID = @ID"
        strSQL = strSQL & " End Else Begin Update Ton_quy Set TondauUSD=TondauUSD+@SotienUSD,TondauVND=TondauVND+@SotienVND,ToncuoiUSD=ToncuoiUSD+@SotienUSD,ToncuoiVND=ToncuoiVND+@SotienVND  WHERE ID = @ID End Fetch next From CurID1 into @ID End Deallocate CurID1 "


        ' Reached when the requested number is taken. The voucher is saved under the largest
        ' existing number for the same Loaiphieu and Tiengui plus one, so 125 becomes 126, and
        ' that number is returned in @SophieuOut. Because a clashing row exists, the maximum is
        ' never null here.
        strSQL = strSQL & " End End ELSE BEGIN SELECT  @Sophieumoi =Max(Sophieu) FROM Phieu_Thu_Chi  WHERE   Loaiphieu= @Loaiphieu and Tiengui=@Tiengui Set  @Sophieumoi =@Sophieumoi+1 Set @SophieuOut=@Sophieumoi"
        strSQL = strSQL & " INSERT INTO Phieu_Thu_Chi(Sophieu,Loaiphieu,TC,Tiengui,Ngay,Makh,Madv,SotienVND,SotienUSD,Tygia,Quydoi,Ghichu,Maquy,MaTC ,Nguoinhap,Nvtc)VALUES(@Sophieumoi,@Loaiphieu,@TC,@Tiengui,@Ngay,@Makh,@Madv,@SotienVND,@SotienUSD,@Tygia,@Quydoi,@Ghichu,@Maquy,@MaTC,@Nguoinhap,@Nvtc) "
        ' @Trung=1 tells the caller its number was replaced. The balance posting that follows
        ' repeats the one in the branch above.
        strSQL = strSQL & " Set @IDSophieuOut=SCOPE_IDENTITY() Set @Trung=1 if convert(nvarchar(10),@Ngay,101) = Convert(nvarchar(10),getdate(),101) BEGIN If @Loaiphieu=0 Begin Update Ton_quy Set ChiUSD=ChiUSD+@SotienUSD,ToncuoiUSD=ToncuoiUSD-@SotienUSD,ChiVND=ChiVND+@SotienVND,ToncuoiVND=ToncuoiVND-@SotienVND WHERE Maquy=@Maquy And Convert(nvarchar(10),Ngay,101)=Convert(nvarchar(10),getdate(),101)"
        strSQL = strSQL & " End Else Begin Update Ton_quy Set ThuUSD=ThuUSD+@SotienUSD,ToncuoiUSD=ToncuoiUSD+@SotienUSD,ThuVND=ThuVND+@SotienVND,ToncuoiVND=ToncuoiVND+@SotienVND  WHERE Maquy=@Maquy And Convert(nvarchar(10),Ngay,101)=Convert(nvarchar(10),getdate(),101) End End ELSE BEGIN Declare CurID1 Cursor For SELECT ID FROM Ton_quy WHERE  Maquy=@Maquy AND Ngay > @Ngay"
        strSQL = strSQL & " If @Loaiphieu=0 begin Update Ton_quy Set ChiUSD=ChiUSD+@SotienUSD,ToncuoiUSD=ToncuoiUSD-@SotienUSD,ChiVND=ChiVND+@SotienVND,ToncuoiVND=ToncuoiVND-@SotienVND WHERE Maquy=@Maquy And Convert(nvarchar(10),Ngay,101)=Convert(nvarchar(10),@Ngay,101) End Else begin Update Ton_quy Set ThuUSD=ThuUSD+@SotienUSD,ToncuoiUSD=ToncuoiUSD+@SotienUSD,ThuVND=ThuVND+@SotienVND,ToncuoiVND=ToncuoiVND+@SotienVND  WHERE Maquy=@Maquy And Convert(nvarchar(10),Ngay,101)=Convert(nvarchar(10),@Ngay,101)"
        strSQL = strSQL & " End Open CurID1 Fetch next From CurID1 into @ID While @@FETCH_STATUS = 0 BEGIN If @Loaiphieu=0 Begin Update Ton_quy Set TondauUSD=TondauUSD-@SotienUSD,TondauVND=TondauVND-@SotienVND, ToncuoiUSD=ToncuoiUSD-@SotienUSD,ToncuoiVND=ToncuoiVND-@SotienVND WHERE ID = @ID End Else Begin Update Ton_quy Set TondauUSD=TondauUSD+@SotienUSD,TondauVND=TondauVND+@SotienVND,ToncuoiUSD=ToncuoiUSD+@SotienUSD,ToncuoiVND=ToncuoiVND+@SotienVND  WHERE ID = @ID"
        ' An edit posts only the difference between the new and stored amounts. For example, 500
        ' stored and 800 sent gives +300. An edit that moves the voucher to another day, fund or
        ' type first takes the stored amounts back where they were posted (as a cancel does), then
        ' posts the whole new amounts.
        strSQL = strSQL & " End Fetch next From CurID1 into @ID End Deallocate CurID1 End End End Else if @Kieu=1 BEGIN Declare @PreNgay Datetime Declare @PreUSD float Declare @PreVND float Declare @ChechUSD float Declare @ChechVND float Declare @PreMaquy nvarchar(30) Declare @PreLoaiphieu bit SELECT @PreNgay=Ngay,@PreUSD=SotienUSD,@PreVND=SotienVND,@PreMaquy=Maquy,@PreLoaiphieu=Loaiphieu FROM Phieu_Thu_Chi WHERE IDSophieu=@IDSophieu"
        ' The cancel must run before the UPDATE below, because mode 2 reads the old amounts and
        ' Loaiphieu from the stored row. The old fund and date are passed in because mode 2 takes
        ' those from its parameters. The inner call deallocates its CurID1 before this call
        ' declares its own.
        strSQL = strSQL & " IF Convert(nvarchar(10),@PreNgay,101)<>Convert(nvarchar(10),@Ngay,101) OR @PreMaquy<>@Maquy OR @PreLoaiphieu<>@Loaiphieu BEGIN EXEC Pro_ThemPhieuTC @IDSophieu=@IDSophieu,@Maquy=@PreMaquy,@Ngay=@PreNgay,@Kieu=2,@SophieuOut=@Sophieumoi OUTPUT,@IDSophieuOut=@Sophieumoi OUTPUT,@Trung=@Trung OUTPUT"
        ' Huy is reset because the voucher stays live under its new values. Zeroing the old
        ' amounts makes the difference below equal to the full new amounts.
        strSQL = strSQL & " Update Phieu_Thu_Chi Set Huy=0 WHERE IDSophieu=@IDSophieu SET @PreUSD=0 SET @PreVND=0 END SET @ChechUSD=@SotienUSD-@PreUSD SET @ChechVND=@SotienVND-@PreVND"
        ' An edit never changes Sophieu. The test below is true unless @Ngay is today and the fund
        ' has some Ton_quy row, so a past or future date takes the cursor path.
        strSQL = strSQL & " Update Phieu_Thu_Chi Set Loaiphieu=@Loaiphieu,Tiengui=@Tiengui,Ngay=@Ngay,Makh=@Makh,MaTC=@MaTC,Madv=@Madv,SotienUSD=@SotienUSD,SotienVND=@SotienVND,Tygia=@Tygia,Quydoi=@Quydoi,Ghichu=@Ghichu,Maquy=@Maquy,Nguoinhap=@Nguoinhap,Nvtc=@Nvtc  WHERE IDSophieu=@IDSophieu If @Loaiphieu=0 Begin If NOT EXISTS (SELECT * FROM Ton_quy WHERE Maquy=@Maquy And Convert(nvarchar(10),@Ngay,101)=Convert(nvarchar(10),getdate(),101))"
        ' A negative difference reverses the direction. Lowering a payment from 800 to 600 gives
        ' -200, so that day's Chi drops by 200, and its Toncuoi and the balances of later rows
        ' rise by 200.
        strSQL = strSQL & " BEGIN Update Ton_quy Set ChiUSD=ChiUSD+@ChechUSD,ChiVND=ChiVND+@ChechVND,ToncuoiUSD=ToncuoiUSD-@ChechUSD,ToncuoiVND=ToncuoiVND-@ChechVND WHERE Maquy=@Maquy And Convert(nvarchar(10),Ngay,101)=Convert(nvarchar(10),@Ngay,101) Declare CurID1 Cursor For SELECT ID FROM Ton_quy WHERE  Maquy=@Maquy AND Ngay > @Ngay Open CurID1"
        ' A voucher dated today changes only today's row; rows dated later are left alone, unlike
        ' on the cursor path.
        strSQL = strSQL & " Fetch next From CurID1 into @ID While @@FETCH_STATUS = 0 BEGIN Update Ton_quy Set TondauUSD=TondauUSD-@ChechUSD,TondauVND=TondauVND-@ChechVND,ToncuoiUSD=ToncuoiUSD-@ChechUSD,ToncuoiVND=ToncuoiVND-@ChechVND WHERE Maquy=@Maquy And ID = @ID Fetch next From CurID1 into @ID End Deallocate CurID1 End ELSE BEGIN Update Ton_quy Set ChiUSD=ChiUSD+@ChechUSD,ChiVND=ChiVND+@ChechVND,ToncuoiUSD=ToncuoiUSD-@ChechUSD,ToncuoiVND=ToncuoiVND-@ChechVND WHERE Maquy=@Maquy And Convert(nvarchar(10),Ngay,101)=Convert(nvarchar(10),getdate(),101)"
        strSQL = strSQL & " End End Else Begin If NOT EXISTS (SELECT * FROM Ton_quy WHERE Maquy=@Maquy And Convert(nvarchar(10),@Ngay,101)=Convert(nvarchar(10),getdate(),101)) BEGIN Update Ton_quy Set ThuUSD=ThuUSD+@ChechUSD,ThuVND=ThuVND+@ChechVND,ToncuoiUSD=ToncuoiUSD+@ChechUSD,ToncuoiVND=ToncuoiVND+@ChechVND WHERE Maquy=@Maquy And Convert(nvarchar(10),Ngay,101)=Convert(nvarchar(10),@Ngay,101)"
        strSQL = strSQL & " Declare CurID1 Cursor For SELECT ID FROM Ton_quy WHERE  Maquy=@Maquy AND Ngay > @Ngay Open CurID1 Fetch next From CurID1 into @ID While @@FETCH_STATUS = 0 BEGIN Update Ton_quy Set TondauUSD=TondauUSD+@ChechUSD,TondauVND=TondauVND+@ChechVND,ToncuoiUSD=ToncuoiUSD+@ChechUSD,ToncuoiVND=ToncuoiVND+@ChechVND WHERE Maquy=@Maquy And ID = @ID "
        strSQL = strSQL & " Fetch next From CurID1 into @ID End Deallocate CurID1 End ELSE BEGIN Update Ton_quy Set ThuUSD=ThuUSD+@ChechUSD,ThuVND=ThuVND+@ChechVND,ToncuoiUSD=ToncuoiUSD+@ChechUSD,ToncuoiVND=ToncuoiVND+@ChechVND  WHERE Maquy=@Maquy And Convert(nvarchar(10),Ngay,101)=Convert(nvarchar(10),getdate(),101) End End End Else if @Kieu=2 BEGIN "
        ' Cancel reads the stored amounts and Loaiphieu and posts their negation. The fund and
        ' date are not read from the row, so the caller must pass the voucher's own @Maquy and
        ' @Ngay, as the edit path does.
        strSQL = strSQL & " SELECT @PreUSD=SotienUSD,@PreVND=SotienVND,@Tygia=Tygia,@Loaiphieu=Loaiphieu FROM Phieu_Thu_Chi WHERE IDSophieu=@IDSophieu SET @ChechUSD=-@PreUSD SET @ChechVND=-@PreVND Update Phieu_Thu_Chi  set Huy = 1 WHERE IDSophieu=@IDSophieu If @Loaiphieu=0 Begin If NOT EXISTS (SELECT * FROM Ton_quy WHERE Maquy=@Maquy And Convert(nvarchar(10),@Ngay,101)=Convert(nvarchar(10),getdate(),101))"
        strSQL = strSQL & " BEGIN Update Ton_quy Set ChiUSD=ChiUSD+@ChechUSD,ChiVND=ChiVND+@ChechVND,ToncuoiUSD=ToncuoiUSD-@ChechUSD,ToncuoiVND=ToncuoiVND-@ChechVND WHERE Maquy=@Maquy And Convert(nvarchar(10),Ngay,101)=Convert(nvarchar(10),@Ngay,101) Declare CurID1 Cursor For SELECT ID FROM Ton_quy WHERE  Maquy=@Maquy AND Ngay > @Ngay Open CurID1 Fetch next From CurID1 into @ID"
        strSQL = strSQL & " While @@FETCH_STATUS = 0 BEGIN Update Ton_quy Set TondauUSD=TondauUSD-@ChechUSD,TondauVND=TondauVND-@ChechVND,ToncuoiUSD=ToncuoiUSD-@ChechUSD,ToncuoiVND=ToncuoiVND-@ChechVND WHERE Maquy=@Maquy And ID = @ID Fetch next From CurID1 into @ID End Deallocate CurID1 End ELSE BEGIN Update Ton_quy Set ChiUSD=ChiUSD+@ChechUSD,ChiVND=ChiVND+@ChechVND,ToncuoiUSD=ToncuoiUSD-@ChechUSD,ToncuoiVND=ToncuoiVND-@ChechVND  WHERE Maquy=@Maquy And Convert(nvarchar(10),Ngay,101)=Convert(nvarchar(10),getdate(),101)"
        ' Example: cancelling a 200 VND receipt dated three days back gives -200. That lowers the
        ' day's Thu and Toncuoi by 200, and lowers both balances of each later row by 200.
        strSQL = strSQL & " End End Else Begin If NOT EXISTS (SELECT * FROM Ton_quy WHERE Maquy=@Maquy And Convert(nvarchar(10),@Ngay,101)=Convert(nvarchar(10),getdate(),101)) BEGIN Update Ton_quy Set ThuUSD=ThuUSD+@ChechUSD,ThuVND=ThuVND+@ChechVND,ToncuoiUSD=ToncuoiUSD+@ChechUSD,ToncuoiVND=ToncuoiVND+@ChechVND WHERE Maquy=@Maquy And Convert(nvarchar(10),Ngay,101)=Convert(nvarchar(10),@Ngay,101)"
        strSQL = strSQL & " Declare CurID1 Cursor For SELECT ID FROM Ton_quy WHERE  Maquy=@Maquy AND Ngay > @Ngay Open CurID1 Fetch next From CurID1 into @ID While @@FETCH_STATUS = 0 BEGIN Update Ton_quy Set TondauUSD=TondauUSD+@ChechUSD,TondauVND=TondauVND+@ChechVND,ToncuoiUSD=ToncuoiUSD+@ChechUSD,ToncuoiVND=ToncuoiVND+@ChechVND  WHERE Maquy=@Maquy And ID = @ID Fetch next From CurID1 into @ID"
        strSQL = strSQL & " End Deallocate CurID1 End ELSE BEGIN Update Ton_quy Set ThuUSD=ThuUSD+@ChechUSD,ThuVND=ThuVND+@ChechVND,ToncuoiUSD=ToncuoiUSD+@ChechUSD,ToncuoiVND=ToncuoiVND+@ChechVND  WHERE Maquy=@Maquy And Convert(nvarchar(10),Ngay,101)=Convert(nvarchar(10),getdate(),101) End End End End"

        ins_Sql.CommandText = strSQL
        sqlConnect.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1" & ";UID=" & P_Username & ";PWD=" & P_Password
        sqlConnect.Open()
        ins_Sql.Connection = sqlConnect
        Try
            ins_Sql.ExecuteNonQuery()
            ins_Sql.Dispose()
        Catch ex As Exception

            MsgBox(ex.Message.ToString)
            ins_Sql.Dispose()
        End Try
        sqlConnect.Close()
    End Function

    Function Pro_ThemKhohang()
        Dim sqlConnect As New SqlConnection

        Dim ins_Sql As New SqlCommand
        Dim strSQL As String
        strSQL = "CREATE PROCEDURE Pro_ThemKhohang @MaKho nvarchar(10),@TenKho nvarchar(30)= null,@DiaChi nvarchar(50)=null,@TenThuKho nvarchar(50)=null,@ID int=null,@Kieu tinyint,@Check bit Output"
        ' With no column list, the table's columns other than any identity column must be exactly
        ' these four, in this order.
        strSQL = strSQL & " AS SET  @Check=0 IF @Kieu=1 BEGIN If Not Exists(SELECT * FROM Kho_Hang WHERE MaKho=@MaKho) BEGIN INSERT INTO Kho_Hang VALUES(@MaKho,@TenKho,@DiaChi,@TenThuKho)	End Else"
        strSQL = strSQL & " BEGIN SET @Check=1 End End ELSE IF @Kieu=2 BEGIN IF NOT EXISTS(SELECT * FROM Kho_Hang WHERE MaKho=@MaKho and  ID<>@ID) BEGIN UPDATE Kho_Hang SET MaKho= @MaKho, TenKho=@TenKho, DiaChi= @DiaChi, TenThuKho=@TenThuKho WHERE ID=@ID 		"
        ' Delete goes by @MaKho, so @ID may be null for it.
        strSQL = strSQL & " SET @Check=0 End Else BEGIN SET @Check=1 End End ELSE BEGIN DELETE FROM Kho_Hang WHERE MaKho=@MaKho End"
        ins_Sql.CommandText = strSQL
        sqlConnect.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1" & ";UID=" & P_Username & ";PWD=" & P_Password
        sqlConnect.Open()
        ins_Sql.Connection = sqlConnect
        Try
            ins_Sql.ExecuteNonQuery()
            ins_Sql.Dispose()
        Catch ex As Exception

            MsgBox(ex.Message.ToString)
            ins_Sql.Dispose()
        End Try
        sqlConnect.Close()
    End Function

    Function Pro_taisancodinh_VDN()
        Dim sqlConnect As New SqlConnection

        Dim ins_Sql As New SqlCommand
        Dim strSQL As String
        ' Fixed capital of each day from @Ngaybatdau to @Ngayketthuc: the remaining value of every asset
        ' bought by then, as frmVonCDDN shows it (cost times quantity less the latest depreciation dated
        ' up to that day, 0 once less than one period's charge is left).
        strSQL = "CREATE PROCEDURE Pro_taisancodinh_VDN @Ngaybatdau Datetime, @Ngayketthuc Datetime as Declare @Voncodinh float While @Ngaybatdau <= @Ngayketthuc BEGIN"
        ' Example: Nguyengia 1000, Soluong 2 and TyleKH 10 give a gross of 2000 and a threshold of
        ' 200. GTkhauhao 1500 adds 500, while 1850 leaves 150 and adds 0. The row used is the
        ' highest ChitietKH ID dated up to the day, and the inner join leaves out assets with no
        ' such row.
        strSQL = strSQL & " SELECT @Voncodinh = SUM(Case When a.Nguyengia*a.Soluong - k.GTkhauhao < a.Nguyengia*a.Soluong*a.TyleKH/100 then 0 else a.Nguyengia*a.Soluong - k.GTkhauhao end) FROM Tai_san_co_dinh a INNER JOIN ChitietKH k ON k.ID = (SELECT MAX(ID) FROM ChitietKH b WHERE b.Mats = a.MaTS AND b.Ngaytrich <= @Ngaybatdau)"
        ' With no matching assets the sum is null, so 0 is written. Only rows whose Ngay falls on
        ' that day (time ignored) are updated, and a day with no row is skipped.
        strSQL = strSQL & " Update Hach_toan_von_DN SET Voncodinh = isnull(@Voncodinh,0) WHERE convert(char(10),Ngay,101) = convert(char(10),@Ngaybatdau,101) SET @Ngaybatdau = dateadd(day,1,@Ngaybatdau) End"
        ins_Sql.CommandText = strSQL
        sqlConnect.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1" & ";UID=" & P_Username & ";PWD=" & P_Password
        sqlConnect.Open()
        ins_Sql.Connection = sqlConnect
        Try
            ins_Sql.ExecuteNonQuery()
            ins_Sql.Dispose()
        Catch ex As Exception

            MsgBox(ex.Message.ToString)
            ins_Sql.Dispose()
        End Try
        sqlConnect.Close()
    End Function

End Class
