' Installs the database's stored procedures for cash-fund balances (Ton_quy), stock balances
' (Ton_kho), the debt ledger tables and VAT rates by sending CREATE PROCEDURE text to Ketoan1.
' Each method builds one batch, opens its own connection, runs it once, reports any error in a
' message box and closes the connection. The methods share no state apart from the connection
' settings, and none calls another. Most procedures they create take a @kieu switch: 1 inserts, 2
' updates the row identified by @ID, and any other value deletes. An output @check returns 1 when
' an insert or update is refused as a duplicate.
Imports System.Data.SqlClient
Partial Public Class TaoCSDL
    Public Function pro_ton_quy()
        Dim conn As New SqlConnection()
        Dim cmdInsert As New SqlCommand()
        Dim objReturn
        Dim StrSQL As String
        StrSQL = "CREATE  PROCEDURE  pro_ton_quy @Maquy nvarchar(30)=null,@Ngay datetime=null,@ToncuoiUSD float=null,@ToncuoiVND float=null,@kieu tinyint,"
        StrSQL = StrSQL & " @id int=null,@check bit output AS set @check=0 if @kieu=1 begin if not exists(select * from Ton_quyBackup where Maquy=@Maquy)"
        StrSQL = StrSQL & " begin insert into Ton_quyBackup(Maquy,ngay,toncuoiUSD,toncuoiVND) values(@Maquy,@ngay,@toncuoiUSD,@toncuoiVND)"
        StrSQL = StrSQL & "insert into Ton_quy(Maquy,ngay,toncuoiUSD,toncuoiVND) values(@Maquy,@ngay,@toncuoiUSD,@toncuoiVND) End Else begin set @check=1 end"
        StrSQL = StrSQL & " End else if  @kieu=2 begin Update Ton_quyBackup set Maquy=@Maquy,ngay=@ngay,toncuoiUSD=@toncuoiUSD,toncuoiVND=@toncuoiVND where ID=@ID "
        StrSQL = StrSQL & " Update Ton_quy set Maquy=@Maquy,ngay=@ngay,toncuoiUSD=@toncuoiUSD,toncuoiVND=@toncuoiVND where ID=@ID set @check=0 End Else"
        StrSQL = StrSQL & " begin delete Ton_quyBackup where Maquy=@Maquy delete Ton_quy where Maquy=@Maquy End"
        ' The text is one batch beginning with CREATE PROCEDURE, so SQL Server rejects it when a
        ' procedure of that name already exists, and that error ends up in the message box below.
        cmdInsert.CommandText = StrSQL
        ' Points at database Ketoan1 on the server in ServerNameVar, logging in as P_Username with
        ' P_Password, so the procedure is created in that database.
        conn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        ' Open is outside the Try, so a failure to connect propagates to the caller instead of
        ' being shown in a message box.
        conn.Open()
        cmdInsert.Connection = conn
        Try
            cmdInsert.ExecuteNonQuery()
            cmdInsert.Dispose()
        Catch ex As System.Exception
            ' The error is only shown to the user and not rethrown. The function returns
            ' objReturn, which is never assigned, so callers get Nothing whether the batch
            ' succeeded or not.
            MsgBox(ex.Message.ToString)
            cmdInsert.Dispose()
        End Try
        conn.Close()
        Return objReturn
    End Function
    Public Function Pro_ton_kho_dau_ky()
        Dim conn As New SqlConnection()
        Dim cmdInsert As New SqlCommand()
        Dim objReturn
        Dim StrSQL As String
        StrSQL = "CREATE PROCEDURE Pro_ton_kho_dau_ky @Makho nvarchar(30)=null,@Masp nvarchar(30)=null, @ngay datetime=null,@toncuoi float=null,@dongia float=null,"
        ' The duplicate test reads Ton_kho only. For example, if Makho 'K1' with Masp 'SP1' is
        ' already in Ton_kho, nothing is inserted and @check=1. A pair present only in
        ' Ton_khobackup still passes the test and is inserted into both tables.
        StrSQL = StrSQL & " @VAT float=null,@ID bigint =null,@kieu tinyint,@check bit Output AS" & vbTab & "set @check=0 if @Kieu=1 BEGIN if not exists(SELECT * from  Ton_kho  where Makho=@Makho  and Masp=@masp )"
        StrSQL = StrSQL & " Begin insert into Ton_kho(makho,masp,toncuoi,dongia,vat) values(@Makho,@Masp ,@toncuoi,@dongia,@VAT) insert into Ton_khobackup(makho,masp,toncuoi,dongia,vat) values(@Makho,@Masp ,@toncuoi,@dongia,@VAT)"
        StrSQL = StrSQL & " End else begin  set @check=1 end End ELSE If @kieu=2 begin update Ton_kho  set  Toncuoi=@Toncuoi,dongia=@dongia,VAT=@VAT  where ID=@ID update Ton_khobackup  set  Toncuoi=@Toncuoi,dongia=@dongia,VAT=@VAT  where ID=@ID"
        StrSQL = StrSQL & " set @check=0 End Else begin Delete from Ton_kho Where Makho=@Makho and masp=@masp Delete from Ton_khobackup Where Makho=@Makho and masp=@masp End"
        cmdInsert.CommandText = StrSQL
        conn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        conn.Open()
        cmdInsert.Connection = conn
        Try
            cmdInsert.ExecuteNonQuery()
            cmdInsert.Dispose()
        Catch ex As System.Exception
            MsgBox(ex.Message.ToString)
            cmdInsert.Dispose()
        End Try
        conn.Close()
        Return objReturn
    End Function
    Public Function Pro_ton_kho()
        Dim conn As New SqlConnection()
        Dim cmdInsert As New SqlCommand()
        Dim objReturn
        Dim StrSQL As String
        StrSQL = "CREATE PROCEDURE Pro_ton_kho @Makho nvarchar(30),@Masp nvarchar(30)=null,@ngay datetime,@tondau bigint=null,"
        StrSQL = StrSQL & " @nhap bigint=null, @xuat bigint=null,@toncuoi bigint=null,@ID int,@kieu tinyint,@check bit Output AS" & vbTab
        StrSQL = StrSQL & " set @check=0 if @Kieu=1  BEGIN if not exists(SELECT * from  Ton_kho  where Makho=@Makho) Begin"
        ' The duplicate test here looks at Makho only.
        StrSQL = StrSQL & " insert into Ton_kho(Makho,Masp,Ngay,Tondau,Nhap,Xuat,Toncuoi) values(@Makho,@Masp , @ngay,@tondau,@nhap,@xuat,@toncuoi) End else begin  set @check=1 end"
        StrSQL = StrSQL & " End ELSE If @kieu=2 Begin if exists(select * from Ton_kho Where Makho=@Makho and ID=@ID) begin"
        StrSQL = StrSQL & " update Ton_kho set Makho=@Makho,Masp=@Masp,Ngay=@Ngay,Tondau=@Tondau,Nhap=@Nhap ,Xuat=@Xuat,Toncuoi=@Toncuoi  where ID=@ID set @check=0"
        StrSQL = StrSQL & " End End Else begin Delete from Ton_kho Where Makho=@Makho End"
        cmdInsert.CommandText = StrSQL
        conn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        conn.Open()
        cmdInsert.Connection = conn
        Try
            cmdInsert.ExecuteNonQuery()
            cmdInsert.Dispose()
        Catch ex As System.Exception
            MsgBox(ex.Message.ToString)
            cmdInsert.Dispose()
        End Try
        conn.Close()
        Return objReturn
    End Function
    ''' <summary>
    ''' Installs Pro_TinhTonquy, which fills day gaps in Ton_quy for every fund. For each Maquy it
    ''' reads the row with the highest ID and turns its closing USD and VND balances into opening
    ''' balances, with null becoming 0. It then adds one row per day after that row's Ngay, with
    ''' receipts and payments of 0 and closing equal to opening.
    ''' </summary>
    Public Function Pro_TinhTonquy()
        Dim conn As New SqlConnection()
        Dim cmdInsert As New SqlCommand()
        Dim objReturn
        Dim StrSQL As String
        StrSQL = "CREATE Procedure Pro_TinhTonquy AS BEGIN Declare @Maquy  nvarchar(30) Declare @Ngay smalldatetime Declare @ToncuoiUSD float"
        StrSQL = StrSQL & " Declare @TondauUSD float Declare @ChiUSD float Declare @ThuUSD float Declare @ToncuoiVND float Declare @TondauVND float"
        StrSQL = StrSQL & " Declare @ChiVND float Declare @ThuVND float" & vbTab & "Set @Ngay=getdate() Declare CurQuy Cursor For SELECT MaQuy FROM Ton_quy Open CurQuy"
        StrSQL = StrSQL & " Fetch next From CurQuy into @Maquy While @@FETCH_STATUS = 0 Begin"
        ' The row used is the one with the highest ID, not the latest Ngay, so balances carry
        ' forward from whichever row was inserted last.
        StrSQL = StrSQL & " SELECT @TondauUSD=ToncuoiUSD,@TondauVND=ToncuoiVND,@Ngay = Ngay  FROM  Ton_quy WHERE ID=(SELECT MAX(ID) FROM Ton_quy WHERE Maquy=@Maquy)"
        StrSQL = StrSQL & " IF @TondauUSD is null BEGIN SET @TondauUSD=0 End IF @TondauVND is null BEGIN  SET @TondauVND=0 End Set  @ThuUSD=0 Set  @ChiUSD=0"
        ' Each pass adds a day before inserting. Example: the newest row is at 00:00 on the 3rd
        ' and the run happens at 12:00 on the 6th. Rows dated the 4th, 5th and 6th are added. If
        ' the newest row were at 15:00 instead, the 6th would be skipped, because 15:00 on the 6th
        ' is not before noon.
        StrSQL = StrSQL & " Set @ToncuoiUSD=@TondauUSD Set  @ThuVND=0 Set  @ChiVND=0 Set @ToncuoiVND=@TondauVND" & vbTab & "While dateadd(day,1,@Ngay) < getdate()"
        StrSQL = StrSQL & " BEGIN set @Ngay = dateadd(day,1,@Ngay) INSERT INTO Ton_quy(Maquy,TondauUSD,ThuUSD,ChiUSD,ToncuoiUSD,TondauVND,ThuVND,ChiVND,ToncuoiVND,Ngay)Values(@Maquy,@TondauUSD,@ThuUSD,@ChiUSD,@ToncuoiUSD,@TondauVND,@ThuVND,@ChiVND,@ToncuoiVND,@Ngay) End"
        StrSQL = StrSQL & " Fetch next From CurQuy into @Maquy End Deallocate Curquy End"
        cmdInsert.CommandText = StrSQL
        conn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        conn.Open()
        cmdInsert.Connection = conn
        Try
            cmdInsert.ExecuteNonQuery()
            cmdInsert.Dispose()
        Catch ex As System.Exception
            MsgBox(ex.Message.ToString)
            cmdInsert.Dispose()
        End Try
        conn.Close()
        Return objReturn
    End Function
    Public Function Pro_TinhTonkho3()
        Dim conn As New SqlConnection()
        Dim cmdInsert As New SqlCommand()
        Dim objReturn
        Dim StrSQL As String
        StrSQL = "CREATE PROCEDURE  Pro_TinhTonkho3 @makho nvarchar(30)=null,@Kieu tinyint=null,@Check bit output AS "
        StrSQL = StrSQL & " set @check=0 if @Kieu=1 begin insert  into Ton_kho(makho,masp,tondau,toncuoi)   select @makho,masp,0,0 from san_pham"
        StrSQL = StrSQL & " insert  into Ton_khobackup(makho,masp,tondau,toncuoi)   select @makho,masp,0,0 from san_pham End"
        StrSQL = StrSQL & " Else begin delete from Ton_kho where makho=@makho End"
        cmdInsert.CommandText = StrSQL
        conn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        conn.Open()
        cmdInsert.Connection = conn
        Try
            cmdInsert.ExecuteNonQuery()
            cmdInsert.Dispose()
        Catch ex As System.Exception
            MsgBox(ex.Message.ToString)
            cmdInsert.Dispose()
        End Try
        conn.Close()
        Return objReturn
    End Function
    Public Function Pro_TinhTonkho2()
        Dim conn As New SqlConnection()
        Dim cmdInsert As New SqlCommand()
        Dim objReturn
        Dim StrSQL As String
        StrSQL = "CREATE Procedure Pro_TinhTonkho2 @Masp nvarchar(30)=null, @Toncuoi float=null, @Tondau float=null, @kieu tinyint=null, @check bit output AS"
        StrSQL = StrSQL & " Declare @Makho nvarchar(30) set @check=0 Declare CurKho Cursor For SELECT Makho FROM Kho_hang Open CurKho Fetch next From Curkho into @Makho"
        StrSQL = StrSQL & " While @@FETCH_STATUS = 0 BEGIN if  @kieu=1 Begin insert into ton_kho(makho,masp,tondau,toncuoi) values(@makho,@masp,0,0) "
        StrSQL = StrSQL & " insert into ton_khoBackup(makho,masp,tondau,toncuoi) values(@makho,@masp,0,0) End Else Begin"
        StrSQL = StrSQL & " delete from ton_kho where ID=(select max( id)  from ton_kho where (masp=@masp) and (makho=@makho)) delete from ton_khoBackup where ID=(select max( id)  from ton_khoBackup where (masp=@masp) and (makho=@makho))"
        StrSQL = StrSQL & " End Fetch next From Curkho into @Makho End Deallocate CurKho"
        cmdInsert.CommandText = StrSQL
        conn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        conn.Open()
        cmdInsert.Connection = conn
        Try
            cmdInsert.ExecuteNonQuery()
            cmdInsert.Dispose()
        Catch ex As System.Exception
            MsgBox(ex.Message.ToString)
            cmdInsert.Dispose()
        End Try
        conn.Close()
        Return objReturn
    End Function
    Public Function Pro_TinhTonkho1()
        Dim conn As New SqlConnection()
        Dim cmdInsert As New SqlCommand()
        Dim objReturn
        Dim StrSQL As String
        StrSQL = "CREATE Procedure Pro_TinhTonkho1 AS Declare @Ngay datetime BEGIN SELECT @Ngay =  max(Ngay) FROM ton_kho if convert(char(10),@Ngay,101) <> convert(char(10),getdate(),101)"
        StrSQL = StrSQL & " BEGIN insert into ton_kho(makho,masp,ngay,tondau,toncuoi,dongia) select makho,masp,getdate(),toncuoi as tondau,toncuoi,dongia from ton_kho where convert(nvarchar(10),ngay,101)=convert(nvarchar(10),@Ngay,101) End End"
        cmdInsert.CommandText = StrSQL
        conn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        conn.Open()
        cmdInsert.Connection = conn
        Try
            cmdInsert.ExecuteNonQuery()
            cmdInsert.Dispose()
        Catch ex As System.Exception
            MsgBox(ex.Message.ToString)
            cmdInsert.Dispose()
        End Try
        conn.Close()
        Return objReturn
    End Function
    ''' <summary>
    ''' Installs Pro_TinhTonkho, which checks every warehouse in Kho_hang against every product in
    ''' San_pham. The date test compares mm/dd/yyyy text, so a second run on the same day adds no
    ''' rows.
    ''' </summary>
    Public Function Pro_TinhTonkho()
        Dim conn As New SqlConnection()
        Dim cmdInsert As New SqlCommand()
        Dim objReturn
        Dim StrSQL As String
        StrSQL = "CREATE Procedure Pro_TinhTonkho AS Declare @Makho nvarchar(30) Declare @Masp nvarchar(30) Declare @Ngay smalldatetime"
        StrSQL = StrSQL & " Declare @Toncuoi float Declare @Tondau float Declare @Xuat float Declare @Nhap float Declare @Dongia float" & vbTab & vbTab
        StrSQL = StrSQL & " Declare CurSP Cursor For SELECT Masp FROM San_pham Declare CurKho Cursor For SELECT Makho FROM Kho_hang Set @Ngay=getdate()"
        StrSQL = StrSQL & " Open CurKho Fetch next From Curkho into @Makho While @@FETCH_STATUS = 0 Begin Open CurSP Fetch next From CurSP into @Masp" & vbTab
        ' For each warehouse and product pair without a row dated today, this adds one row. Its
        ' opening and closing balances equal the newest row's Toncuoi (highest ID), with Dongia
        ' carried over and zero in and out; a pair without any row starts at 0, not at the previous
        ' pair's values.
        StrSQL = StrSQL & " While @@FETCH_STATUS = 0 Begin If Not Exists(SELECT * FROM Ton_kho Where Masp=@Masp and Makho=@Makho and Convert(nvarchar(10),Ngay,101)=Convert(nvarchar(10),getdate(),101))"
        ' The two variables are reset to null first because a SELECT that matches no row leaves
        ' its variables unchanged. Without the reset, the values would leak from one pair to the
        ' next.
        StrSQL = StrSQL & " Begin Set @Tondau=null Set @Dongia=null SELECT @Tondau=Toncuoi,@Dongia=Dongia  FROM  Ton_kho WHERE ID=(SELECT MAX(ID) FROM Ton_kho WHERE Makho=@Makho and  Masp=@Masp) IF @Tondau is null BEGIN  SET @Tondau=0 End"
        StrSQL = StrSQL & " IF @Dongia is null BEGIN SET @Dongia=0 End Set  @Nhap=0 Set  @Xuat=0 INSERT INTO Ton_Kho(Makho,Masp,Tondau,Nhap,Xuat,Toncuoi,Ngay,Dongia)Values(@Makho,@Masp,@Tondau,@Nhap,@Xuat,@Tondau,getdate(),@Dongia)"
        ' CurSP is closed after each warehouse so the next Open starts again at the first product.
        ' Both cursors are deallocated only after the outer loop ends.
        StrSQL = StrSQL & " End Fetch next From CurSP into @Masp End Close CurSP Fetch next From Curkho into @Makho End Deallocate CurSP Deallocate CurKho"
        cmdInsert.CommandText = StrSQL
        conn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        conn.Open()
        cmdInsert.Connection = conn
        Try
            cmdInsert.ExecuteNonQuery()
            cmdInsert.Dispose()
        Catch ex As System.Exception
            MsgBox(ex.Message.ToString)
            cmdInsert.Dispose()
        End Try
        conn.Close()
        Return objReturn
    End Function
    Public Function Pro_TinhCongNo5()
        Dim conn As New SqlConnection()
        Dim cmdinsert As New SqlCommand()
        Dim objReturn
        Dim StrSQL As String
        ' Writes one ledger line. @IDINPut is stored as ParentID, and @IDOutPut returns the ID this
        ' insert generated in Bangtam_Congno1 (SCOPE_IDENTITY).
        StrSQL = "CREATE Procedure Pro_TinhCongNo5 @IDOutPut int output,@IDPhieu int,@Chitiet nvarchar(30),@PSNo float,@PSCo float,@IDINPut int,@Ngay nvarchar(100)=null,"
        StrSQL = StrSQL & " @Ngay1 datetime=null,@Makh nvarchar(30)=null,@Loaiphieu bit=Null,@lydo nvarchar(30)=Null AS BEGIN if @Ngay1 = null BEGIN set @Ngay1 = '' End"
        StrSQL = StrSQL & " INSERT INTO Bangtam_Congno1(IDPhieu,Loaiphieu,ParentID,Chitiet,PSNo,PSCo,Ngay,Makh,Ngay1,lydo) Values (@IDPhieu,@Loaiphieu,@IDINPut,@Chitiet,@PSNo,@PSCo,@Ngay,@Makh,@Ngay1,@lydo)"
        ' SCOPE_IDENTITY returns only an identity generated in this procedure's scope, so an
        ' identity created by a trigger on Bangtam_Congno1 would not be returned here.
        StrSQL = StrSQL & " Set  @IDOutPut = SCOPE_IDENTITY() End "
        cmdinsert.CommandText = StrSQL
        conn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        conn.Open()
        cmdinsert.Connection = conn
        Try
            cmdinsert.ExecuteNonQuery()
            cmdinsert.Dispose()
        Catch ex As System.Exception
            MsgBox(ex.Message.ToString)
            cmdinsert.Dispose()
        End Try
        conn.Close()
        Return objReturn
    End Function
    Public Function Pro_TinhCongNo4()
        Dim conn As New SqlConnection()
        Dim cmdInsert As New SqlCommand()
        Dim objReturn
        Dim StrSQL As String
        ' Rebuilds Bangtam_congno for unit @madv. The table is emptied first, then filled one day
        ' at a time from Ngayketchuyen in Ket_chuyen through @ngay. The loop compares days as
        ' style-112 text (yyyymmdd), which keeps its order across years; vouchers are matched on
        ' their style-101 text (mm/dd/yyyy). Either way the time of day is ignored.
        StrSQL = "CREATE proc Pro_TinhCongNo4 @ngay datetime, @madv nvarchar(10) as declare @makh nvarchar(10) declare @parentID int declare @psCo1 float declare @psCo2 float"
        ' If Ket_chuyen has several rows, @ngaytinh keeps the value from whichever row the SELECT
        ' assigns last. If it has none, @ngaytinh stays null, the loop condition is unknown, and
        ' Bangtam_congno is left empty after the delete.
        StrSQL = StrSQL & " declare @psCo float declare @psNo float declare @psNo1 float declare @psNo2  float declare @ngaytinh datetime Delete Bangtam_congno select @ngaytinh = Ngayketchuyen FROM Ket_chuyen"
        StrSQL = StrSQL & " While convert(char(8),@ngaytinh,112) <= convert(char(8),@ngay,112) begin If  Exists( select Quydoi  from phieu_xuat_nhap   WHERE Huy = 0  and Loaiphieu=1 AND madv =@madv  AND Convert(Char(10),Ngay,101) =convert(char(10),@ngaytinh,101) )"
        ' Each total is summed only after IF EXISTS finds rows, so a day without vouchers yields 0
        ' instead of a null SUM. A null would make @psCo or @psNo null as well.
        StrSQL = StrSQL & " BEGIN select  @psCo2=sum(Quydoi) from phieu_xuat_nhap   WHERE Huy = 0  and Loaiphieu=1  AND madv =@madv  AND Convert(Char(10),Ngay,101) =convert(char(10),@ngaytinh,101) End ELSE BEGIN set @psCo2=0 End"
        StrSQL = StrSQL & " IF EXISTS( select Quydoi  from phieu_thu_chi  WHERE Huy = 0  and  Loaiphieu=1  AND madv =@madv  AND Convert(Char(10),Ngay,101) =convert(char(10),@ngaytinh,101))BEGIN select @psCo1= sum(Quydoi) from phieu_thu_chi WHERE Huy = 0  and  Loaiphieu=1  AND madv =@madv  AND Convert(Char(10),Ngay,101) =convert(char(10),@ngaytinh,101)       "
        ' Credits add the Loaiphieu=1 amounts from phieu_xuat_nhap and phieu_thu_chi, and debits
        ' add the Loaiphieu=0 amounts from the same two tables. Example: a receipt of 500 and a
        ' goods voucher of 300, both with Loaiphieu=1, plus a payment of 200 with Loaiphieu=0,
        ' give @psCo=800 and @psNo=200.
        StrSQL = StrSQL & " End ELSE BEGIN set @psCo1=0 End set @psCo=@PsCo2+@PsCo1 if EXISTS(select  phieu_thu_chi.Quydoi  from phieu_thu_chi  WHERE phieu_thu_chi.Huy = 0   and phieu_thu_chi.Loaiphieu=0 AND phieu_thu_chi.madv =@madv  AND Convert(Char(10),Ngay,101) =convert(char(10),@ngaytinh,101) )"
        StrSQL = StrSQL & " BEGIN select  @psNo1=sum(phieu_thu_chi.Quydoi) from phieu_thu_chi  WHERE phieu_thu_chi.Huy = 0   and phieu_thu_chi.Loaiphieu=0 AND phieu_thu_chi.madv =@madv  AND Convert(Char(10),Ngay,101) =convert(char(10),@ngaytinh,101) End ELSE BEGIN set @psNo1=0 End"
        StrSQL = StrSQL & " if EXISTS(select phieu_xuat_nhap.Quydoi  from phieu_xuat_nhap   WHERE phieu_xuat_nhap.Huy = 0   and phieu_xuat_nhap.Loaiphieu=0 AND phieu_xuat_nhap.madv =@madv  AND Convert(Char(10),Ngay,101) =convert(char(10),@ngaytinh,101) ) BEGIN select  @psNo2=sum(phieu_xuat_nhap.Quydoi) from phieu_xuat_nhap   WHERE phieu_xuat_nhap.Huy = 0   and phieu_xuat_nhap.Loaiphieu=0 AND phieu_xuat_nhap.madv =@madv  AND Convert(Char(10),Ngay,101) =convert(char(10),@ngaytinh,101) "
        ' A day gets a header row (parentID 0, the date as text, and both totals) only when one of
        ' the totals is nonzero. The header's identity then becomes the parentID of that day's
        ' detail rows.
        StrSQL = StrSQL & " End ELSE BEGIN set  @psNo2=0 End set @psNo=@PsNo2+@PsNo1 if @psNo <> 0 or @psCo <> 0 BEGIN insert into Bangtam_congno(parentID,Ngay,Psco,Psno)  Values ( 0,Convert(Char(10),@Ngaytinh,101), @psCo , @psNo)"
        ' The detail insert has no column list, so it depends on the column order of
        ' Bangtam_congno. The four selects join Khach_hang, so a voucher whose Makh has no
        ' customer row still counts in the totals but gets no detail line. The prefix letter shows
        ' the source table and Loaiphieu, and the number is padded to six digits: Sophieu 42
        ' becomes 'T000042'. UNION drops detail rows that are identical in every column.
        StrSQL = StrSQL & " select @parentid=@@Identity insert into Bangtam_congno   select @parentID,'T'+Right('000000'+ cast(a.Sophieu as nvarchar),6)as Sophieu,a.IDSophieu as ID,a.makh,Convert(char(10),a.Ngay,101) as ngay,a.Matc as Maphieu,(SELECT Top 1 TenloaiTC FROM DM_Thu_Chi b WHERE b.Matc=a.Matc)as Lydo,a.Loaiphieu,a.Quydoi as PSCo, '' as PSNo from phieu_thu_chi a  INNER JOIN Khach_hang ON a.Makh = Khach_hang.Makh WHERE a.Huy = 0 AND a.Loaiphieu=1 AND a.madv =@madv AND Convert(Char(10),Ngay,101) =Convert(Char(10),@Ngaytinh,101)  union "
        StrSQL = StrSQL & " select @parentID,'C'+Right('000000'+ cast(a.Sophieu as nvarchar),6)as Sophieu,a.IDSophieu as ID,a.makh,Convert(char(10),a.Ngay,101) as ngay,a.Matc as Maphieu,(SELECT Top 1 TenloaiTC FROM DM_Thu_Chi b WHERE b.Matc=a.Matc)as Lydo,a.Loaiphieu,0 as PSCo,cast(a.Quydoi as nvarchar) as PSNo from phieu_thu_chi a INNER JOIN Khach_hang ON a.Makh = Khach_hang.Makh WHERE a.Huy = 0 AND a.Loaiphieu=0 AND a.madv =@madv AND Convert(Char(10),Ngay,101) = Convert(Char(10),@Ngaytinh,101)  union "
        StrSQL = StrSQL & " select @parentID,'N'+Right('000000'+ cast(a.Sophieu as nvarchar),6)as Sophieu,a.IDPhieuXN as ID,a.makh,Convert(char(10),a.Ngay,101) as ngay,a.Maxn as Maphieu,(SELECT Top 1 Tenloai FROM DM_xuat_nhap b WHERE b.Maxn=a.Maxn)as Lydo,a.Loaiphieu,a.Quydoi as PSCo, '' as PSNo from phieu_xuat_nhap a INNER JOIN Khach_hang ON a.Makh = Khach_hang.Makh WHERE a.Huy = 0 AND a.Loaiphieu=1 AND a.madv =@madv AND Convert(Char(10),Ngay,101) = Convert(Char(10),@Ngaytinh,101)  union "
        StrSQL = StrSQL & " select @parentID,'X'+Right('000000'+ cast(a.Sophieu as nvarchar),6)as Sophieu,a.IDPhieuXN as ID,a.makh,Convert(char(10),a.Ngay,101) as ngay,a.Maxn as Maphieu,(SELECT Top 1 Tenloai FROM DM_xuat_nhap b WHERE b.Maxn=a.Maxn)as Lydo,a.Loaiphieu, '' as PSCo,a.Quydoi as PSNo from phieu_xuat_nhap a INNER JOIN Khach_hang ON a.Makh = Khach_hang.Makh WHERE a.Huy = 0 AND a.Loaiphieu=0 AND a.madv =@madv AND Convert(Char(10),Ngay,101) = Convert(Char(10),@Ngaytinh,101) "
        ' The day advances by one after each pass, whether or not anything was written for it.
        StrSQL = StrSQL & " End set @ngaytinh = dateadd(day,1,@ngaytinh) End"
        cmdInsert.CommandText = StrSQL
        conn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        conn.Open()
        cmdInsert.Connection = conn
        Try
            cmdInsert.ExecuteNonQuery()
            cmdInsert.Dispose()
        Catch ex As System.Exception
            MsgBox(ex.Message.ToString)
            cmdInsert.Dispose()
        End Try
        conn.Close()
        Return objReturn
    End Function
    Public Function Pro_ThueVaT()
        Dim conn As New SqlConnection()
        Dim cmd As New SqlCommand()
        Dim ob
        Dim strsql As String
        strsql = "CREATE PROCEDURE Pro_ThueVaT @Manhom nvarchar(10), @Tylethue float= null, @ID int=null, @Kieu tinyint, @Check bit Output AS"
        strsql = strsql & " SET  @Check=0 IF @Kieu=1 BEGIN If Not Exists(SELECT * FROM Thue_VaT WHERE Manhom=@Manhom) BEGIN INSERT INTO Thue_VaT VALUES(@Manhom,@Tylethue)" & vbTab
        ' On update, the duplicate test excludes the row being edited. Example: rows ID 1 'A' and
        ' ID 2 'B'. Renaming ID 2 to 'A' finds ID 1 and returns @Check=1 without changing
        ' anything. Changing only the rate of ID 2 while keeping 'B' passes the test.
        strsql = strsql & " End Else BEGIN SET @Check=1 End End ELSE IF @Kieu=2 BEGIN IF NOT EXISTS(SELECT * FROM Thue_VaT WHERE Manhom=@Manhom and  ID<>@ID) "
        strsql = strsql & " BEGIN UPDATE Thue_VaT SET Manhom= @Manhom, Tylethue=@Tylethue WHERE ID=@ID SET @Check=0" & vbTab & "End Else BEGIN SET @Check=1" & vbTab & "End End ELSE"
        strsql = strsql & " BEGIN DELETE FROM Thue_VaT WHERE Manhom=@Manhom End"
        cmd.CommandText = strsql
        conn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        conn.Open()
        cmd.Connection = conn
        Try
            cmd.ExecuteNonQuery()
            cmd.Dispose()
        Catch ex As System.Exception
            MsgBox(ex.Message.ToString)
            cmd.Dispose()
        End Try
        conn.Close()
        Return ob
    End Function
End Class
