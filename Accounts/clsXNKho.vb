Imports System.Data.SqlClient
''' <summary>
''' Stock voucher (Phieu_Xuat_Nhap) header: its number, its save through Pro_ThemPXN, and the cost
''' and debt recomputations that follow a save. The lines are saved by frmPhieuXN itself.
''' </summary>
Public Class clsXNKho
    ''' <summary>
    ''' The next voucher number of the kind: receipts (True) and issues (False) are numbered apart.
    ''' </summary>
    Public Function Lay_So_phieu(ByVal loaiPhieu As Boolean) As String
        ' Proposes MAX+1 within one Loaiphieu, and ISNULL makes the first voucher of a kind number
        ' 1. For example, receipts up to 41 give "42". CnnKetoan must already be open, because the
        ' command is executed without opening it. The number is only a proposal until Pro_ThemPXN
        ' saves it.
        Dim cmd As New SqlCommand("SELECT ISNULL(MAX(Sophieu), 0) + 1 FROM Phieu_Xuat_Nhap WHERE Loaiphieu = @Loaiphieu", CnnKetoan)
        cmd.Parameters.AddWithValue("@Loaiphieu", loaiPhieu)
        Return Convert.ToString(cmd.ExecuteScalar())
    End Function

    ''' <summary>
    ''' Saves a voucher header: kieu 0 adds one numbered sophieu (the next free number if it is taken),
    ''' kieu 1 changes the voucher whose IDPhieuXN is sophieu. idPhieu and idPhieuMoi return the
    ''' voucher's IDPhieuXN, soPhieuMoi its number. Returns False when the save failed.
    ''' </summary>
    Public Function ThemPhieu(ByVal sophieu As Object, ByVal loaiPhieu As Boolean, ByVal makh As Object, ByVal madv As Object,
                              ByVal sotien As Object, ByVal tygia As Object, ByVal vat As Object, ByVal kieu As Integer, ByVal huy As Integer,
                              ByVal ngay As Object, ByVal maloaixn As Object, ByVal makho As Object, ByVal ghichu As String, ByVal nguoinhap As Object,
                              ByVal ghichuBH As String, ByVal bhCT As Boolean, ByVal bhKH As Boolean, ByVal ngayTT As Object, ByVal quyettoan As Object,
                              ByVal tongCP As Double, ByVal tienKhachDua As Object, ByVal tienTraLai As Object, ByVal nguoiNhan As String,
                              ByVal banHang As Object, ByVal diaChiNhan As String, ByVal dienThoaiNhan As String,
                              ByRef idPhieu As Long, ByRef soPhieuMoi As Long, ByRef idPhieuMoi As Long,
                              ByVal tienCK As Object, ByVal tienKM As Object, ByVal maVat As Object, ByVal tienVAT As Object, ByVal noCu As Object,
                              ByVal tienTT As Object, ByVal soPhieuGoc As String, ByVal cnn As SqlConnection) As Boolean
        Try
            Dim cmd As New SqlCommand("Pro_ThemPXN", cnn)
            cmd.CommandType = CommandType.StoredProcedure
            ' CLng throws on an empty or non-numeric sophieu. The Catch below then shows the
            ' message, and the method returns False.
            cmd.Parameters.AddWithValue("@Sophieu", CLng(sophieu))
            cmd.Parameters.Add("@SophieuOut", SqlDbType.BigInt).Direction = ParameterDirection.Output
            ' @IDSophieu is output only here; the voucher's IDPhieuXN is read back from it after
            ' execution.
            cmd.Parameters.Add("@IDSophieu", SqlDbType.BigInt).Direction = ParameterDirection.Output
            cmd.Parameters.AddWithValue("@Loaiphieu", loaiPhieu)
            cmd.Parameters.AddWithValue("@Ngay", GiaTri(ngay))
            cmd.Parameters.AddWithValue("@Maloaixn", GiaTri(maloaixn))
            cmd.Parameters.AddWithValue("@Makho", GiaTri(makho))
            cmd.Parameters.AddWithValue("@makh", GiaTri(makh))
            cmd.Parameters.AddWithValue("@Madv", GiaTri(madv))
            cmd.Parameters.AddWithValue("@Ghichu", ghichu & "")
            cmd.Parameters.AddWithValue("@Sotien", StringToDouble(sotien))
            cmd.Parameters.AddWithValue("@Tygia", StringToDouble(tygia))
            ' The same sotien value goes to both @Sotien and @SotienUSD. @Quydoi comes from
            ' quyettoan, the same value later written to TienVND.
            cmd.Parameters.AddWithValue("@SotienUSD", StringToDouble(sotien))
            cmd.Parameters.AddWithValue("@Quydoi", StringToDouble(quyettoan))
            cmd.Parameters.AddWithValue("@VAT", StringToDouble(vat))
            ' Any non-zero huy is sent as True.
            cmd.Parameters.AddWithValue("@Huy", huy <> 0)
            cmd.Parameters.AddWithValue("@Nguoinhap", GiaTri(nguoinhap))
            cmd.Parameters.AddWithValue("@Kieu", kieu)
            cmd.Parameters.Add("@Trung", SqlDbType.Int).Direction = ParameterDirection.Output
            cmd.ExecuteNonQuery()
            ' idPhieu and idPhieuMoi always get the same value. Both ByRef results are set before
            ' the second UPDATE runs, so if that UPDATE throws, the caller gets False with them
            ' already filled.
            idPhieu = CLng(cmd.Parameters("@IDSophieu").Value)
            idPhieuMoi = idPhieu
            ' Trung is read only when adding. For kieu 1, soPhieuMoi is just sophieu handed back
            ' unchanged.
            If kieu = 0 AndAlso CInt(cmd.Parameters("@Trung").Value) = 1 Then
                soPhieuMoi = CLng(cmd.Parameters("@SophieuOut").Value)
            Else
                soPhieuMoi = CLng(sophieu)
            End If

            ' The columns Pro_ThemPXN does not know.
            Dim upd As New SqlCommand("UPDATE Phieu_Xuat_Nhap SET NgayTT=@NgayTT, GhichuBH=@GhichuBH, BHCT=@BHCT, BHKH=@BHKH, Tienkhachdua=@Tienkhachdua," &
                                      " Tientralai=@Tientralai, Nguoinhan=@Nguoinhan, NVBH=@NVBH, Diachi=@Diachi, Dienthoai=@Dienthoai, tienck=@tienck," &
                                      " tienkm=@tienkm, MaVat=@MaVat, tienvat=@tienvat, NoCu=@NoCu, TienTt=@TienTt, SoPhieuGoc=@SoPhieuGoc," &
                                      " TienVND=@TienVND, Thanhtoan=ISNULL(Thanhtoan, 0), Ngaylap=ISNULL(Ngaylap, @Ngay) WHERE IDPhieuXN=@ID", cnn)
            ' NgayTT goes through StringToDouble and then CInt, which rounds halves to even; for
            ' example, 2.5 gives 2.
            upd.Parameters.AddWithValue("@NgayTT", CInt(StringToDouble(ngayTT)))
            upd.Parameters.AddWithValue("@GhichuBH", ghichuBH & "")
            upd.Parameters.AddWithValue("@BHCT", bhCT)
            upd.Parameters.AddWithValue("@BHKH", bhKH)
            upd.Parameters.AddWithValue("@Tienkhachdua", StringToDouble(tienKhachDua))
            upd.Parameters.AddWithValue("@Tientralai", StringToDouble(tienTraLai))
            ' Appending "" turns Nothing into an empty string, so these text columns get ""
            ' instead of NULL. The columns that go through GiaTri get NULL instead.
            upd.Parameters.AddWithValue("@Nguoinhan", nguoiNhan & "")
            upd.Parameters.AddWithValue("@NVBH", GiaTri(banHang))
            upd.Parameters.AddWithValue("@Diachi", diaChiNhan & "")
            upd.Parameters.AddWithValue("@Dienthoai", dienThoaiNhan & "")
            upd.Parameters.AddWithValue("@tienck", StringToDouble(tienCK))
            upd.Parameters.AddWithValue("@tienkm", StringToDouble(tienKM))
            upd.Parameters.AddWithValue("@MaVat", GiaTri(maVat))
            upd.Parameters.AddWithValue("@tienvat", StringToDouble(tienVAT))
            upd.Parameters.AddWithValue("@NoCu", StringToDouble(noCu))
            upd.Parameters.AddWithValue("@TienTt", StringToDouble(tienTT))
            upd.Parameters.AddWithValue("@SoPhieuGoc", soPhieuGoc & "")
            upd.Parameters.AddWithValue("@TienVND", StringToDouble(quyettoan))
            ' @Ngay is used only to fill Ngaylap when it is still NULL, so a later change keeps
            ' the first date. Thanhtoan is likewise only turned from NULL into 0.
            upd.Parameters.AddWithValue("@Ngay", GiaTri(ngay))
            ' The row is found by the IDPhieuXN that the procedure returned, so the extra columns
            ' land on the voucher just added or changed.
            upd.Parameters.AddWithValue("@ID", idPhieu)
            upd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Cost of the voucher's lines (issues) or the new purchase prices (receipts of a type that sets them).
    ''' </summary>
    Public Sub Tinh_Gia_Thanh(ByVal idSophieu As Long, ByVal maXN As Object)
        ' Runs on CnnKetoan rather than on a passed connection. A failure is only shown in a
        ' message, and the caller carries on without knowing.
        Dim cmd As New SqlCommand("Tinh_Gia_Thanh", CnnKetoan)
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.AddWithValue("@int_IDSophieu", idSophieu)
        cmd.Parameters.AddWithValue("@MaXN", GiaTri(maXN))
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The receivables of the capital table after a voucher changed.
    ''' </summary>
    Public Sub TinhlaicongnoNX(ByVal idSophieu As Integer)
        ' As with Tinh_Gia_Thanh, errors are shown and swallowed, so the caller cannot tell
        ' whether the receivables were recomputed.
        Dim cmd As New SqlCommand("TinhlaicongnoNX", CnnKetoan)
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.AddWithValue("@int_IDSophieu", idSophieu)
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Friend Shared Function GiaTri(ByVal o As Object) As Object
        ' Nothing and "" become DBNull.Value, so AddWithValue sends SQL NULL. A string of spaces
        ' and every other object, DBNull included, pass through unchanged. clsThuchi uses this
        ' too.
        If o Is Nothing OrElse (TypeOf o Is String AndAlso CStr(o) = "") Then Return DBNull.Value
        Return o
    End Function
End Class
