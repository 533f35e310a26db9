Imports System.Data.SqlClient
Partial Public Class TaoCSDL
    ''' <summary>
    ''' Creates stored procedure Pro_DMThuChi, which adds, edits and deletes rows of DM_Thu_Chi.
    ''' Each method creates one object, so a second run fails because the object exists, and that
    ''' error only shows in a message box.
    ''' </summary>
    Public Function Pro_DMThuChi()
        ' The connection gets its string only just before Open. Close further down is what
        ' releases it, and that line is reached on success and after a caught error, but not when
        ' Open itself throws.
        Dim conn As New SqlConnection
        ' The command carries no ADO.NET parameters. The whole CREATE PROCEDURE is one literal
        ' text, and every @ name in it belongs to the procedure being created, not to this call.
        Dim myCmd As New SqlCommand
        ' @Kieu 1 inserts the category and sets @Check = 1 if the MaTC already exists. @Kieu 2
        ' edits by ID, sets @Check = 1 if another ID already holds the new MaTC, and never changes
        ' loai. Any other @Kieu deletes by MaTC. The positional INSERT needs DM_Thu_Chi to accept
        ' exactly MaTC, TenloaiTC and Loai in that order.
        Dim Sqlstr As String = "CREATE PROCEDURE Pro_DMThuChi  " & _
                        "@MaTC nvarchar(30)," & _
                         "@TenloaiTC nvarchar(50)= null," & _
                        "@loai bit=null,@Maloai nvarchar(30)=null,@Congno bit=null,@BH bit=null," & _
                        "@ID int=null," & _
                        "@Kieu tinyint," & _
                        "@Check bit Output" & _
                        " AS SET  @Check=0" & _
                        " IF @Kieu=1 " & _
                        "BEGIN " & _
                        "If Not Exists(SELECT * FROM DM_Thu_Chi WHERE MaTC=@MaTC)" & _
                        " BEGIN " & _
                        "INSERT INTO DM_Thu_Chi(MaTC,TenloaiTC,Loai,Kieu,Congno,BH) VALUES(@MaTC,@TenloaiTC,@Loai,@Maloai,@Congno,@BH)" & _
                         " End Else BEGIN SET @Check=1 End End" & _
                        " ELSE IF @Kieu=2 " & _
                        "BEGIN IF NOT EXISTS(SELECT * FROM DM_Thu_Chi WHERE MaTC=@MaTC and  ID<>@ID)" & _
                         " BEGIN " & _
                        "UPDATE DM_Thu_Chi SET MaTC= @MaTC, TenloaiTC=@TenloaiTC, Loai=@Loai, Kieu=@Maloai, Congno=@Congno, BH=@BH WHERE ID=@ID" & _
                        " SET @Check=0 " & _
                        "End" & _
                        " Else BEGIN SET @Check=1 End End" & _
                        " ELSE BEGIN " & _
                        "DELETE FROM DM_Thu_Chi WHERE MaTC=@MaTC" & _
                            " End"
        ' In the procedure, @Kieu only picks the action, while @Maloai is what lands in the column
        ' named Kieu, on both insert and edit. @ID is read only by the edit branch. Because @Check
        ' starts at 0, a delete always returns 0. For example, editing ID 5 to MaTC 'A' while ID 7
        ' already holds 'A' returns 1 and changes nothing. If ID 5 itself holds 'A', its own row
        ' is excluded from the check and the update runs.
        myCmd.CommandText = Sqlstr
        ' CREATE TRIGGER fails unless the table it is attached to already exists in Ketoan1.
        conn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        ' Open sits outside the Try, so a failed connection throws to the caller instead of
        ' showing a message box.
        conn.Open()
        ' The command only needs its connection before ExecuteNonQuery, so attaching it after Open
        ' is enough.
        myCmd.Connection = conn
        ' The Function has no As clause and never assigns a result, so it returns Nothing on every
        ' path. The caller cannot tell a created object from a failure that was shown in the box.
        Try
            ' CREATE PROCEDURE and CREATE TRIGGER must each be the only statement in their batch,
            ' which is why every object is sent as a separate command.
            myCmd.ExecuteNonQuery()
            ' Dispose is repeated in both branches rather than placed in a Finally. On either path
            ' the command is released before the connection is closed.
            myCmd.Dispose()
        Catch ex As Exception
            ' MsgBox is modal, so the connection opened above stays open until the user dismisses
            ' the message. ex.Message is already a string, and ToString returns it unchanged.
            MsgBox(ex.Message.ToString())
            myCmd.Dispose()
        End Try
        
        ' Runs after both the success path and the caught-error path, so an execution error does
        ' not leave the server connection open.
        conn.Close()
    End Function
    ''' <summary>
    ''' Repeats the connect, execute, message-box, close sequence of Pro_DMThuChi against the same
    ''' Ketoan1 database. The command text is only what the two concatenations below leave in
    ''' Sqlstr.
    ''' </summary>
    Public Function Pro_DMQuy()
        Dim conn As New SqlConnection
        Dim myCmd As New SqlCommand
        Dim Sqlstr As String = ""
        Sqlstr = Sqlstr & ""
        Sqlstr = Sqlstr & ""
        ' SqlCommand accepts its text before or after the connection is attached. Both only have
        ' to be in place when ExecuteNonQuery runs.
        myCmd.CommandText = Sqlstr
        ' The server name and login are read from ServerNameVar, P_Username and P_Password when
        ' this line runs. They must already hold the target server's values before any creator
        ' here is called.
        conn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        conn.Open()
        myCmd.Connection = conn
        Try
            ' Whatever the server reports for this text reaches the user only as a message box,
            ' and the method still returns normally.
            myCmd.ExecuteNonQuery()
            myCmd.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message.ToString())
            myCmd.Dispose()
        End Try
       
        ' Closed on both paths of the Try, as in the other creators.
        conn.Close()
    End Function
    ''' <summary>
    ''' Same shape as Pro_DMQuy: it builds Sqlstr by appending, sends it as a single batch over a
    ''' new connection to Ketoan1, and reports any server error in a message box.
    ''' </summary>
    Public Function Pro_DMdoi_ung()
        Dim conn As New SqlConnection
        Dim myCmd As New SqlCommand
        Dim Sqlstr As String = ""
        Sqlstr = Sqlstr & ""
        Sqlstr = Sqlstr & ""
        myCmd.CommandText = Sqlstr
        ' Database is fixed to Ketoan1 in the connection string, so the object is created in that
        ' database whatever default database the login has.
        conn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        conn.Open()
        myCmd.Connection = conn
        Try
            myCmd.ExecuteNonQuery()
            myCmd.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message.ToString())
            myCmd.Dispose()
        End Try
       
        ' Each creator opens and closes its own connection, and no command or connection is shared
        ' between the methods of this class.
        conn.Close()
    End Function
    ''' <summary>
    ''' Creates trigger Tinhgia1, which copies the latest purchase price and VAT of a product from
    ''' Gia_moi into Ton_kho.
    ''' </summary>
    Public Function Trigger_Tinhgia1()
        Dim conn As New SqlConnection
        Dim myCmd As New SqlCommand
        ' Only the TOP 1 Masp of INSERTED is handled, so one product per statement. The price and
        ' VAT come from the highest-ID Gia_moi row of that product, not from the row just written.
        ' Dongia1 is set to 1000000, which VonTonKho excludes, so carrying a price into Ton_kho
        ' leaves Vonhangton unchanged. A null Masp does nothing.
        Dim Sqlstr As String = "CREATE TRIGGER Tinhgia1 ON [dbo].[Gia_moi] FOR INSERT,UPDATE" & _
                                " AS Declare @Masp nvarchar(30) Declare @Dongia nvarchar(30)" & _
                                " Declare @VAT float " & _
                                        "Declare @ID int " & _
                                        "SET @Masp=(SELECT Top 1 Masp FROM INSERTED) " & _
                                        "If Not @Masp is null BEGIN " & _
                                        "SELECT @Dongia = Gianhap,@VAT=VAT FROM Gia_moi WHERE ID=(SELECT Max(ID) FROM Gia_moi WHERE Masp=@Masp) " & _
                                        "UPDATE Ton_kho SET Dongia=@Dongia,VAT=@VAT,Dongia1=1000000  WHERE Masp=@Masp " & _
                                        "End"
        ' For example, if Gia_moi holds ID 3 with Gianhap 10 and ID 8 with Gianhap 12 for one
        ' Masp, an update to ID 3 still writes 12 into Ton_kho. Every Ton_kho row with that Masp
        ' gets the same Dongia and VAT. @Dongia is declared nvarchar(30), so Gianhap passes
        ' through text before it is stored in Ton_kho.Dongia. Once VonTonKho exists, this UPDATE
        ' on Ton_kho fires it in turn.
        myCmd.CommandText = Sqlstr
        ' Each creator builds its own copy of this connection string from the same three values,
        ' so pointing them at another server or database means changing it in every method.
        conn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        conn.Open()
        myCmd.Connection = conn
        Try
            myCmd.ExecuteNonQuery()
            myCmd.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message.ToString())
            myCmd.Dispose()
        End Try
       
        conn.Close()
    End Function
    ''' <summary>
    ''' Creates trigger VonTonQuy, which keeps Vonbangtien of Hach_toan_von_DN in line with the
    ''' Ton_quy balances.
    ''' </summary>
    Public Function Trigger_VonTonQuy()
        Dim conn As New SqlConnection
        Dim myCmd As New SqlCommand
        ' The trigger fires on UPDATE only, and the branch follows the date of the old row in
        ' DELETED. For today, Vonbangtien is set to SUM(ToncuoiUSD + ToncuoiVND / Tygia) over
        ' today's Ton_quy rows. For example, 100 + 2300000 / 23000 = 200. A null sum writes 0.
        ' When Hach_toan_von_DN has no row for today, the latest row is copied into a new
        ' row for today with the fresh sum. For an earlier date, only that day's row is recomputed
        ' and today's row is left as it is.
        Dim Sqlstr As String = "CREATE TRIGGER [VonTonQuy] ON dbo.Ton_quy FOR UPDATE AS " & _
                                    "Declare @Vonhangton float Declare @Vonbangtien float Declare @Vonduno float" & _
                                    " Declare @Voncodinh float Declare @Tygia float Declare @Ngay Datetime" & _
                                    " Declare @ToncuoiUSD float Declare @ToncuoiUSD1 float" & _
                                    " Declare @ToncuoiVND float Declare @ToncuoiVND1 float" & _
                                    " Declare @ID int" & _
                                    " IF EXISTS(SELECT 'true'  FROM  DELETED   WHERE Convert(nvarchar(10),Ngay,101) = Convert(nvarchar(10),getdate(),101))" & _
                                    " BEGIN " & _
                                    "SELECT @Tygia=Tygia  FROM Hach_toan_von_DN WHERE Convert(nvarchar(10),Ngay,101)=Convert(nvarchar(10),getdate(),101)" & _
                                    " if EXISTS(SELECT * FROM Hach_toan_von_DN WHERE Convert(nvarchar(10),Ngay,101)=Convert(nvarchar(10),getdate(),101)) " & _
                                    "BEGIN " & _
                                    "SELECT @Vonbangtien = SUM(ToncuoiUSD+ToncuoiVND/@Tygia) FROM Ton_Quy  WHERE Convert(nvarchar(10),Ngay,101)=Convert(nvarchar(10),getdate(),101)" & _
                                    " If Not @Vonbangtien is null" & _
                                    " BEGIN UPDATE Hach_toan_von_DN SET Vonbangtien=@Vonbangtien WHERE Convert(nvarchar(10),Ngay,101)=Convert(nvarchar(10),getdate(),101)" & _
                                    " End ELSE BEGIN" & _
                                    " UPDATE Hach_toan_von_DN SET Vonbangtien=0 WHERE Convert(nvarchar(10),Ngay,101)=Convert(nvarchar(10),getdate(),101)" & _
                                    " End " & _
                                    "End ELSE BEGIN" & _
                                    " SELECT @Vonhangton=Vonhangton, @Vonduno=Vonduno,@Voncodinh=Voncodinh,@Tygia=Tygia FROM Hach_toan_von_DN WHERE ID = (SELECT MAX(ID) FROM Hach_toan_von_DN)" & _
                                    " SELECT @Vonbangtien = SUM(ToncuoiUSD+ToncuoiVND/@Tygia) FROM Ton_Quy  WHERE Convert(nvarchar(10),Ngay,101)=Convert(nvarchar(10),getdate(),101)	" & _
                                    " INSERT INTO Hach_toan_von_DN(Ngay,Vonbangtien,Vonhangton,Vonduno,Voncodinh,Tygia) Values(getdate(),@Vonbangtien,@Vonhangton,@Vonduno,@Voncodinh,@Tygia)" & _
                                    " End" & _
                                    " End " & _
                                    "ELSE BEGIN" & _
                                    " SELECT @Ngay = Ngay FROM DELETED" & _
                                    " SELECT @Tygia=Tygia  FROM Hach_toan_von_DN WHERE Convert(nvarchar(10),Ngay,101)=Convert(nvarchar(10),@Ngay,101)" & _
                                    " SELECT @Vonbangtien = SUM(ToncuoiUSD+ToncuoiVND/@Tygia) FROM Ton_Quy  WHERE Convert(nvarchar(10),Ngay,101)=Convert(nvarchar(10),@Ngay,101)" & _
                                    " If Not @Vonbangtien is null" & _
                                    " BEGIN UPDATE Hach_toan_von_DN SET Vonbangtien=@Vonbangtien WHERE  Convert(nvarchar(10),Ngay,101)=Convert(nvarchar(10),@Ngay,101)" & _
                                    " End " & _
                                    "End"
        ' Both sides of every date test are converted with style 101 (mm/dd/yyyy text), so rows
        ' match by calendar day and time of day is ignored. The today branch runs if any DELETED
        ' row is dated today. Otherwise @Ngay comes from DELETED and only that day is recomputed.
        ' Tygia comes from the day's Hach_toan_von_DN row, or from the latest row when today's row
        ' is being created. The copy branch inserts the sum as it is, so with no Ton_quy rows for
        ' today the new Vonbangtien is null rather than 0.
        myCmd.CommandText = Sqlstr
        conn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        conn.Open()
        myCmd.Connection = conn
        Try
            ' The trigger is bound to Ton_quy, so creation fails while Ton_quy is absent from
            ' Ketoan1. The message box is then the only trace of the failure.
            myCmd.ExecuteNonQuery()
            myCmd.Dispose()
        Catch ex As Exception
            ' Any Exception type is caught, so a syntax error in the trigger text and a missing
            ' permission both end the same way.
            MsgBox(ex.Message.ToString())
            myCmd.Dispose()
        End Try
        
        conn.Close()
    End Function
    ''' <summary>
    ''' Creates trigger VonTonKho on Ton_kho updates. Each Ton_kho change is carried into Vonhangton
    ''' of Hach_toan_von_DN.
    ''' </summary>
    Public Function Trigger_VonTonKho()
        Dim conn As New SqlConnection
        Dim myCmd As New SqlCommand
        ' The stock delta depends on Dongia1 of the updated row. With 2000000 it is (new Toncuoi -
        ' old Toncuoi) * Dongia, e.g. (15 - 10) * 20 = 100. Otherwise it revalues the product's
        ' whole stock as total Toncuoi * Dongia1 - (total Toncuoi + old - new) * Dongia, e.g. 50 *
        ' 12 - (50 + 10 - 15) * 10 = 150. Rows with Dongia1 of 1000000 or 3000000 skip every
        ' capital update. Null quantities and a null Dongia count as 0.
        Dim Sqlstr As String = "CREATE TRIGGER [VonTonKho] ON [dbo].[Ton_kho] FOR Update AS" & _
                                    " Declare @luongchenh float Declare @luongcu float" & _
                                    " Declare @luongmoi float Declare @Vonhangton float" & _
                                    " Declare @Masp  Nvarchar(30) Declare @Dongia float" & _
                                    " Declare @Dongia1 float Declare @Vonduno float" & _
                                    " Declare @Voncodinh float Declare @Tygia float Declare @Vonbangtien float" & _
                                    " Declare @Toncuoi float Declare @Ngay  Datetime" & _
                                    " Declare @ID int" & _
                                    " BEGIN" & _
                                    " SELECT @Masp= Masp,@Dongia1=Dongia1,@Ngay=Ngay FROM  INSERTED " & _
                                    " SELECT @Luongcu = SUM(Toncuoi) FROM DELETED WHERE Masp = @Masp" & _
                                    " SELECT @luongmoi = SUM(Toncuoi) FROM INSERTED WHERE Masp = @Masp " & _
                                    "SELECT @Dongia =  Dongia  FROM Ton_kho  WHERE Masp = @Masp " & _
                                    " IF EXISTS(SELECT 'true'  FROM  INSERTED   WHERE Dongia1 <> 1000000 AND Dongia1 <> 3000000) " & _
                                    "BEGIN if  @Dongia is Null " & _
                                    " BEGIN set @Dongia = 0 " & _
                                    "End if @luongmoi is Null BEGIN set @luongmoi=0 End" & _
                                    " if @Luongcu is Null BEGIN set @Luongcu=0 " & _
                                    "End if  @Dongia1 = 2000000  " & _
                                    "BEGIN SET @luongchenh =(@luongmoi - @Luongcu)*@Dongia" & _
                                    " End ELSE BEGIN SELECT @Toncuoi =SUM(Toncuoi)  FROM Ton_kho  WHERE Masp = @Masp" & _
                                    " SET @luongchenh =@Toncuoi* @Dongia1- (@Toncuoi+@Luongcu-@luongmoi)*@Dongia	End" & _
                                    " IF EXISTS(SELECT 'true'  FROM INSERTED   WHERE Convert(nvarchar(10),Ngay,101) = Convert(nvarchar(10),getdate(),101)) " & _
                                    "BEGIN" & _
                                    " IF EXISTS (SELECT *  FROM Hach_toan_von_DN WHERE Convert(char(10),Ngay,101)=Convert(char(10),getdate(),101)) " & _
                                    "BEGIN if @luongchenh is null " & _
                                    " BEGIN set @luongchenh =0 End UPDATE Hach_toan_von_DN SET Vonhangton=Vonhangton + @luongchenh  " & _
                                    " WHERE Convert(nvarchar(10),Ngay,101)=Convert(nvarchar(10),getdate(),101)" & _
                                    " End " & _
                                    "ELSE BEGIN" & _
                                    " SELECT @Vonbangtien = Vonbangtien,@Vonhangton=Vonhangton,@Vonduno=Vonduno,@Voncodinh=Voncodinh,@Tygia=Tygia FROM Hach_toan_von_DN WHERE ID = (SELECT MAX(ID) FROM Hach_toan_von_DN)" & _
                                    " if @Vonbangtien is null BEGIN set @Vonbangtien =0 End if @Vonhangton is null BEGIN set @Vonhangton =0 " & _
                                    "End if @Vonduno is null BEGIN  set @Vonduno =0 End if @Voncodinh is null" & _
                                    " BEGIN set @Voncodinh =0 End if @Tygia is null BEGIN  set @Tygia =0 End " & _
                                    "INSERT INTO Hach_toan_von_DN(Ngay,Vonbangtien,Vonhangton,Vonduno,Voncodinh,Tygia) Values(getdate(),@Vonbangtien,@Vonhangton +@luongchenh ,@Vonduno,@Voncodinh,@Tygia)" & _
                                    " End" & _
                                    " End " & _
                                    "ELSE BEGIN UPDATE Hach_toan_von_DN SET Vonhangton=Vonhangton + @luongchenh  " & _
                                    " WHERE  Convert(nvarchar(10),Ngay,101) = Convert(nvarchar(10),@Ngay,101)" & _
                                    " UPDATE Hach_toan_von_DN SET Vonhangton=Vonhangton + @luongchenh  " & _
                                    " WHERE  Convert(nvarchar(10),Ngay,101) = Convert(nvarchar(10),getdate(),101) End End End"
        ' Masp, Dongia1 and Ngay come from INSERTED. @Dongia is read from Ton_kho after the
        ' update, so it is the new price. The date decides where the delta goes. For today, it is
        ' added to today's Hach_toan_von_DN row, or today's row is created from the latest row,
        ' with null totals read as 0. For an earlier date, it is added to that day's row and again
        ' to today's row. For example, a delta of 100 dated yesterday adds 100 to both, and the
        ' second UPDATE matches nothing if today's row is missing.
        myCmd.CommandText = Sqlstr
        conn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        ' The login needs rights to create triggers in Ketoan1. Without them, the CREATE TRIGGER
        ' fails inside the Try and only the message box reports it.
        conn.Open()
        myCmd.Connection = conn
        Try
            myCmd.ExecuteNonQuery()
            myCmd.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message.ToString())
            ' Because MsgBox blocks, the command is disposed only after the user has closed the
            ' message.
            myCmd.Dispose()
        End Try
       
        conn.Close()
    End Function
    ''' <summary>
    ''' Creates trigger CongNo, which keeps Vonduno of Hach_toan_von_DN in line with
    ''' Phieu_Xuat_Nhap. There are three paths. A voucher dated today with today's row present
    ''' updates that row. If today's row is missing, the latest row is copied as today's, with all
    ''' totals 0 when its Tygia is null, and the voucher's Tygia is written as well. A voucher with
    ''' an earlier date updates every row from its date up to now, so the later daily totals carry
    ''' the change.
    ''' </summary>
    Public Function Trigger_CongNo()
        Dim conn As New SqlConnection
        Dim myCmd As New SqlCommand
        ' Rows with Madv '253' or a null Quydoi change nothing. Quydoi1 is the old amount from
        ' DELETED, and 0 on insert. With Huy = 1, Loaiphieu 1 adds Quydoi to Vonduno and any other
        ' value subtracts it. Without Huy = 1, an edit moves Vonduno only by the difference, e.g.
        ' Loaiphieu 0 edited from 500 to 800 gives +300. Loaiphieu 1 uses the opposite sign.
        Dim Sqlstr As String = "CREATE TRIGGER CongNo ON dbo.Phieu_Xuat_Nhap FOR INSERT, UPDATE AS Declare @Loaiphieu bit" & _
                        " Declare @Huy bit Declare @Quydoi float Declare @Quydoi1 float " & _
                        "Declare @Vonhangton float Declare @Vonbangtien float Declare @Vonduno float" & _
                        " Declare @Voncodinh float Declare @Tygia float Declare @Ngay Datetime " & _
                        "Declare @ID Numeric Declare @MaDV nvarchar(30)" & _
                        " IF EXISTS(SELECT 'true'  FROM INSERTED   WHERE Convert(nvarchar(10),Ngay,101) = Convert(nvarchar(10),getdate(),101))" & _
                        " BEGIN" & _
                        " IF EXISTS (SELECT *  FROM Hach_toan_von_DN WHERE Convert(nvarchar(10),Ngay,101)=Convert(nvarchar(10),getdate(),101)) " & _
                        "BEGIN SELECT @Quydoi1 = Quydoi FROM DELETED" & _
                        " If  @Quydoi1 is null BEGIN SET  @Quydoi1 =0 End" & _
                        " SELECT @Loaiphieu = Loaiphieu, @Quydoi = Quydoi,@Huy = Huy,@MaDV=Madv FROM INSERTED" & _
                        " if @MaDV <>'253' " & _
                        "BEGIN If Not @Quydoi is null" & _
                        " BEGIN if @Huy = 1 BEGIN if @Loaiphieu = 1" & _
                        " BEGIN UPDATE Hach_toan_von_DN SET Vonduno=Vonduno + @Quydoi" & _
                        " WHERE Convert(nvarchar(10),Ngay,101)=Convert(nvarchar(10),getdate(),101)	" & _
                        " End else BEGIN UPDATE Hach_toan_von_DN SET Vonduno=Vonduno - @Quydoi" & _
                        " WHERE Convert(nvarchar(10),Ngay,101)=Convert(nvarchar(10),getdate(),101)" & _
                        " End  End else BEGIN if @Loaiphieu = 1" & _
                        " BEGIN UPDATE Hach_toan_von_DN SET Vonduno=Vonduno - @Quydoi+@Quydoi1  " & _
                        "WHERE Convert(nvarchar(10),Ngay,101)=Convert(nvarchar(10),getdate(),101)" & _
                        " End else BEGIN" & _
                        " UPDATE Hach_toan_von_DN SET Vonduno=Vonduno +@Quydoi-@Quydoi1  " & _
                        "WHERE Convert(nvarchar(10),Ngay,101)=Convert(nvarchar(10),getdate(),101)	" & _
                        "End End End End End ELSE BEGIN" & _
                        " SELECT @Vonhangton=Vonhangton,@Vonduno=Vonduno,@Vonbangtien=Vonbangtien,@Voncodinh=Voncodinh,@Tygia=Tygia FROM Hach_toan_von_DN WHERE ID = (SELECT MAX(ID) FROM Hach_toan_von_DN)" & _
                        " if  @Tygia is null BEGIN SET  @Vonhangton = 0 SET  @Vonduno = 0 SET  @Vonbangtien =0 SET @Voncodinh = 0 End" & _
                        " INSERT INTO Hach_toan_von_DN(Ngay,Vonbangtien,Vonhangton,Vonduno,Voncodinh,Tygia) Values(getdate(),@Vonbangtien,@Vonhangton,@Vonduno,@Voncodinh,@Tygia)" & _
                        " SELECT @Quydoi1 = Quydoi FROM DELETED" & _
                        " If  @Quydoi1 is null BEGIN SET  @Quydoi1 =0 End" & _
                        " SELECT @Loaiphieu = Loaiphieu, @Quydoi = Quydoi,@Huy = Huy,@Tygia=Tygia,@MaDV=Madv FROM INSERTED" & _
                        " if @MaDV <>'253' " & _
                        "BEGIN If Not @Quydoi is null " & _
                        "BEGIN if @Huy = 1 BEGIN if @Loaiphieu = 1" & _
                        " BEGIN UPDATE Hach_toan_von_DN SET Vonduno=Vonduno + @Quydoi,Tygia=@Tygia" & _
                        " WHERE Convert(nvarchar(10),Ngay,101)=Convert(nvarchar(10),getdate(),101)	" & _
                        " End else BEGIN UPDATE Hach_toan_von_DN SET Vonduno=Vonduno - @Quydoi,Tygia=@Tygia" & _
                        " WHERE Convert(nvarchar(10),Ngay,101)=Convert(nvarchar(10),getdate(),101) " & _
                        "End End else BEGIN if @Loaiphieu = 1" & _
                        " BEGIN UPDATE Hach_toan_von_DN SET Vonduno=Vonduno - @Quydoi+@Quydoi1,Tygia=@Tygia" & _
                        " WHERE Convert(nvarchar(10),Ngay,101)=Convert(nvarchar(10),getdate(),101)" & _
                        " End else BEGIN" & _
                        " UPDATE Hach_toan_von_DN SET Vonduno=Vonduno + @Quydoi-@Quydoi1,Tygia=@Tygia" & _
                        " WHERE Convert(nvarchar(10),Ngay,101)=Convert(nvarchar(10),getdate(),101)" & _
                        " End End End End End End ELSE" & _
                         " BEGIN SELECT @Quydoi1 = Quydoi FROM DELETED" & _
                        " If @Quydoi1 is null BEGIN SET  @Quydoi1 =0 End" & _
                       " SELECT @Loaiphieu = Loaiphieu, @Ngay=Ngay,@Quydoi = Quydoi,@Huy = Huy,@MaDV=Madv FROM INSERTED" & _
                         " if @MaDV <>'253' BEGIN If Not @Quydoi is null" & _
                        " BEGIN Declare CurID1 Cursor" & _
                        " For SELECT ID FROM Hach_toan_von_DN WHERE  Ngay >= @Ngay " & _
                        " AND Ngay <= getdate()" & _
                        " Open CurID1" & _
                        " Fetch next From CurID1 into @ID" & _
                        " While @@FETCH_STATUS = 0" & _
                        " BEGIN" & _
                        " if @Huy = 1 BEGIN if @Loaiphieu = 1" & _
                        " BEGIN UPDATE Hach_toan_von_DN SET Vonduno=Vonduno + @Quydoi" & _
                        " WHERE ID=@ID" & _
                        " End else BEGIN UPDATE Hach_toan_von_DN SET Vonduno=Vonduno - @Quydoi" & _
                        " WHERE ID=@ID" & _
                        " End End else BEGIN if @Loaiphieu = 1" & _
                        " BEGIN UPDATE Hach_toan_von_DN SET Vonduno=Vonduno - @Quydoi+@Quydoi1 " & _
                        "WHERE ID=@ID" & _
                        " End else BEGIN " & _
                        "UPDATE Hach_toan_von_DN SET Vonduno=Vonduno + @Quydoi-@Quydoi1 " & _
                        "WHERE ID=@ID" & _
                        " End End" & _
                        " Fetch next From CurID1 into @ID" & _
                        " End" & _
                        " Deallocate CurID1" & _
                        " End End" & _
                        " End"
        ' DELETED is empty on insert, which is why @Quydoi1 falls back to 0. A null Madv also
        ' changes nothing, since a comparison with null is not true. In the copy branch the latest
        ' row is inserted as today's first and the voucher is then applied to it. For example,
        ' latest Vonduno 1000 plus a Loaiphieu 1 voucher of 200 with Huy = 1 gives today's row
        ' 1200. The cursor compares full datetimes, so a daily row stamped earlier in the day than
        ' the voucher's Ngay is not included. Deallocate also closes the cursor.
        myCmd.CommandText = Sqlstr
        conn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        conn.Open()
        myCmd.Connection = conn
        Try
            ' CongNo is bound to Phieu_Xuat_Nhap, so creation fails while that table is missing
            ' from Ketoan1, and the failure shows only as a message box.
            myCmd.ExecuteNonQuery()
            myCmd.Dispose()
        Catch ex As Exception
            ' Nothing is retried or rolled back here. CREATE TRIGGER is a single statement, so it
            ' either creates the whole trigger or none of it.
            MsgBox(ex.Message.ToString())
            myCmd.Dispose()
        End Try
       
        conn.Close()
    End Function
    ''' <summary>
    ''' Creates trigger CongNo1 on Phieu_Thu_Chi. Its logic matches CongNo line for line, so a
    ''' change to one should be made in both.
    ''' </summary>
    Public Function Trigger_CongNo1()
        Dim conn As New SqlConnection
        Dim myCmd As New SqlCommand
        ' Both triggers add to the same Vonduno column of Hach_toan_von_DN. A voucher in either
        ' Phieu_Thu_Chi or Phieu_Xuat_Nhap therefore moves the same daily totals, and both skip
        ' Madv '253' in the same way.
        Dim Sqlstr As String = "CREATE TRIGGER CongNo1 ON dbo.Phieu_Thu_Chi FOR INSERT, UPDATE AS Declare @Loaiphieu bit" & _
                       " Declare @Huy bit Declare @Quydoi float Declare @Quydoi1 float " & _
                       "Declare @Vonhangton float Declare @Vonbangtien float Declare @Vonduno float" & _
                       " Declare @Voncodinh float Declare @Tygia float Declare @Ngay Datetime " & _
                       "Declare @ID Numeric Declare @MaDV nvarchar(30)" & _
                       " IF EXISTS(SELECT 'true'  FROM INSERTED   WHERE Convert(nvarchar(10),Ngay,101) = Convert(nvarchar(10),getdate(),101))" & _
                       " BEGIN" & _
                       " IF EXISTS (SELECT *  FROM Hach_toan_von_DN WHERE Convert(nvarchar(10),Ngay,101)=Convert(nvarchar(10),getdate(),101)) " & _
                       "BEGIN SELECT @Quydoi1 = Quydoi FROM DELETED" & _
                       " If  @Quydoi1 is null BEGIN SET  @Quydoi1 =0 End" & _
                       " SELECT @Loaiphieu = Loaiphieu, @Quydoi = Quydoi,@Huy = Huy,@MaDV=Madv FROM INSERTED" & _
                        " if @MaDV <>'253' " & _
                       "BEGIN If Not @Quydoi is null" & _
                       " BEGIN if @Huy = 1 BEGIN if @Loaiphieu = 1" & _
                       " BEGIN UPDATE Hach_toan_von_DN SET Vonduno=Vonduno + @Quydoi" & _
                       " WHERE Convert(nvarchar(10),Ngay,101)=Convert(nvarchar(10),getdate(),101)	" & _
                       " End else BEGIN UPDATE Hach_toan_von_DN SET Vonduno=Vonduno - @Quydoi" & _
                       " WHERE Convert(nvarchar(10),Ngay,101)=Convert(nvarchar(10),getdate(),101)" & _
                       " End  End else BEGIN if @Loaiphieu = 1" & _
                       " BEGIN UPDATE Hach_toan_von_DN SET Vonduno=Vonduno - @Quydoi+@Quydoi1  " & _
                       "WHERE Convert(nvarchar(10),Ngay,101)=Convert(nvarchar(10),getdate(),101)" & _
                       " End else BEGIN" & _
                       " UPDATE Hach_toan_von_DN SET Vonduno=Vonduno +@Quydoi-@Quydoi1  " & _
                       "WHERE Convert(nvarchar(10),Ngay,101)=Convert(nvarchar(10),getdate(),101)	" & _
                       "End End End End End ELSE BEGIN" & _
                       " SELECT @Vonhangton=Vonhangton,@Vonduno=Vonduno,@Vonbangtien=Vonbangtien,@Voncodinh=Voncodinh,@Tygia=Tygia FROM Hach_toan_von_DN WHERE ID = (SELECT MAX(ID) FROM Hach_toan_von_DN)" & _
                       " if  @Tygia is null BEGIN SET  @Vonhangton = 0 SET  @Vonduno = 0 SET  @Vonbangtien =0 SET @Voncodinh = 0 End" & _
                       " INSERT INTO Hach_toan_von_DN(Ngay,Vonbangtien,Vonhangton,Vonduno,Voncodinh,Tygia) Values(getdate(),@Vonbangtien,@Vonhangton,@Vonduno,@Voncodinh,@Tygia)" & _
                       " SELECT @Quydoi1 = Quydoi FROM DELETED" & _
                       " If  @Quydoi1 is null BEGIN SET  @Quydoi1 =0 End" & _
                       " SELECT @Loaiphieu = Loaiphieu, @Quydoi = Quydoi,@Huy = Huy,@Tygia=Tygia,@MaDV=Madv FROM INSERTED" & _
                        " if @MaDV <>'253' " & _
                       "BEGIN If Not @Quydoi is null " & _
                       "BEGIN if @Huy = 1 BEGIN if @Loaiphieu = 1" & _
                       " BEGIN UPDATE Hach_toan_von_DN SET Vonduno=Vonduno + @Quydoi,Tygia=@Tygia" & _
                       " WHERE Convert(nvarchar(10),Ngay,101)=Convert(nvarchar(10),getdate(),101)	" & _
                       " End else BEGIN UPDATE Hach_toan_von_DN SET Vonduno=Vonduno - @Quydoi,Tygia=@Tygia" & _
                       " WHERE Convert(nvarchar(10),Ngay,101)=Convert(nvarchar(10),getdate(),101) " & _
                       "End End else BEGIN if @Loaiphieu = 1" & _
                       " BEGIN UPDATE Hach_toan_von_DN SET Vonduno=Vonduno - @Quydoi+@Quydoi1,Tygia=@Tygia" & _
                       " WHERE Convert(nvarchar(10),Ngay,101)=Convert(nvarchar(10),getdate(),101)" & _
                       " End else BEGIN" & _
                       " UPDATE Hach_toan_von_DN SET Vonduno=Vonduno + @Quydoi-@Quydoi1,Tygia=@Tygia" & _
                       " WHERE Convert(nvarchar(10),Ngay,101)=Convert(nvarchar(10),getdate(),101)" & _
                       " End End End End End End ELSE" & _
                        " BEGIN SELECT @Quydoi1 = Quydoi FROM DELETED" & _
                       " If @Quydoi1 is null BEGIN SET  @Quydoi1 =0 End" & _
                      " SELECT @Loaiphieu = Loaiphieu, @Ngay=Ngay,@Quydoi = Quydoi,@Huy = Huy,@MaDV=Madv FROM INSERTED" & _
                        " if @MaDV <>'253' BEGIN If Not @Quydoi is null" & _
                       " BEGIN Declare CurID1 Cursor" & _
                       " For SELECT ID FROM Hach_toan_von_DN WHERE  Ngay >= @Ngay " & _
                       " AND Ngay <= getdate()" & _
                       " Open CurID1" & _
                       " Fetch next From CurID1 into @ID" & _
                       " While @@FETCH_STATUS = 0" & _
                       " BEGIN" & _
                       " if @Huy = 1 BEGIN if @Loaiphieu = 1" & _
                       " BEGIN UPDATE Hach_toan_von_DN SET Vonduno=Vonduno + @Quydoi" & _
                       " WHERE ID=@ID" & _
                       " End else BEGIN UPDATE Hach_toan_von_DN SET Vonduno=Vonduno - @Quydoi" & _
                       " WHERE ID=@ID" & _
                       " End End else BEGIN if @Loaiphieu = 1" & _
                       " BEGIN UPDATE Hach_toan_von_DN SET Vonduno=Vonduno - @Quydoi+@Quydoi1 " & _
                       "WHERE ID=@ID" & _
                       " End else BEGIN " & _
                       "UPDATE Hach_toan_von_DN SET Vonduno=Vonduno + @Quydoi-@Quydoi1 " & _
                       "WHERE ID=@ID" & _
                       " End End" & _
                       " Fetch next From CurID1 into @ID" & _
                       " End" & _
                       " Deallocate CurID1" & _
                       " End End" & _
                       " End"
        myCmd.CommandText = Sqlstr
        ' Connects with the same server, database and login as CongNo, so both triggers end up in
        ' the same Ketoan1 database.
        conn.ConnectionString = "Server =" & ServerNameVar & "; Database=Ketoan1;UID=" & P_Username & ";PWD=" & P_Password
        conn.Open()
        myCmd.Connection = conn
        Try
            myCmd.ExecuteNonQuery()
            myCmd.Dispose()
        Catch ex As Exception
            ' As in CongNo, the server's message is the only report. The method then disposes the
            ' command and closes the connection as usual.
            MsgBox(ex.Message.ToString())
            myCmd.Dispose()
        End Try
       
        conn.Close()
    End Function
End Class
