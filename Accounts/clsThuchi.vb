Imports System.Data.SqlClient
''' <summary>
''' Cash voucher (Phieu_Thu_Chi): its number, its save through Pro_ThemPhieuTC, which also posts the
''' amount to the fund balance Ton_quy, and the carrying forward of that balance (Pro_TinhTonquy).
''' </summary>
Public Class clsThuchi
    ''' <summary>
    ''' The next number of cash receipts (True) or payments (False).
    ''' </summary>
    Public Function Lay_So_phieu(ByVal loaiPhieu As Object) As String
        Dim cmd As New SqlCommand("SELECT ISNULL(MAX(Sophieu), 0) + 1 FROM Phieu_Thu_Chi WHERE Loaiphieu = @Loaiphieu", CnnKetoan)
        cmd.Parameters.AddWithValue("@Loaiphieu", CBool(loaiPhieu))
        Return Convert.ToString(cmd.ExecuteScalar())
    End Function

    ''' <summary>
    ''' Saves a cash voucher: kieu 0 adds it (renumbered when the number is taken), 1 changes the voucher
    ''' id, 2 cancels it. idPhieuMoi, soPhieuMoi and trung return IDSophieu, the new number and 1 when
    ''' it was renumbered. Returns False when the save failed.
    ''' </summary>
    Public Function ThemPhieuTC(ByVal sophieu As Object, ByVal loaiPhieu As Boolean, ByVal tienGui As Boolean, ByVal maTC As Object,
                                ByVal ngay As Date, ByVal maQuy As Object, ByVal makh As Object, ByVal madv As Object,
                                ByVal sotienUSD As Object, ByVal tygia As Object, ByVal sotienVND As Object, ByVal quydoi As Object,
                                ByVal ghichu As String, ByVal kieu As Integer, ByVal id As Integer,
                                ByVal nguoiNhap As Object, ByVal nvtc As Object, ByVal banHang As Object, ByVal makho As Object,
                                ByRef idPhieuMoi As Integer, ByRef soPhieuMoi As Integer, ByRef trung As Integer,
                                ByVal cnn As SqlConnection) As Boolean
        Try
            Dim cmd As New SqlCommand("Pro_ThemPhieuTC", cnn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@ID", id)
            cmd.Parameters.AddWithValue("@IDSophieu", id)
            cmd.Parameters.Add("@SophieuOut", SqlDbType.BigInt).Direction = ParameterDirection.Output
            cmd.Parameters.Add("@IDSophieuOut", SqlDbType.BigInt).Direction = ParameterDirection.Output
            cmd.Parameters.AddWithValue("@Sophieu", Convert.ToString(sophieu))
            cmd.Parameters.AddWithValue("@MaTC", clsXNKho.GiaTri(maTC))
            cmd.Parameters.AddWithValue("@Maquy", clsXNKho.GiaTri(maQuy))
            cmd.Parameters.AddWithValue("@Loaiphieu", loaiPhieu)
            cmd.Parameters.AddWithValue("@Tiengui", tienGui)
            cmd.Parameters.AddWithValue("@Ngay", ngay)
            cmd.Parameters.AddWithValue("@Makh", clsXNKho.GiaTri(makh))
            cmd.Parameters.AddWithValue("@Madv", clsXNKho.GiaTri(madv))
            cmd.Parameters.AddWithValue("@Ghichu", ghichu & "")
            cmd.Parameters.AddWithValue("@SotienUSD", StringToDouble(sotienUSD))
            cmd.Parameters.AddWithValue("@SotienVND", StringToDouble(sotienVND))
            cmd.Parameters.AddWithValue("@Quydoi", StringToDouble(quydoi))
            cmd.Parameters.AddWithValue("@Tygia", StringToDouble(tygia))
            cmd.Parameters.AddWithValue("@Nguoinhap", clsXNKho.GiaTri(nguoiNhap))
            cmd.Parameters.AddWithValue("@Nvtc", clsXNKho.GiaTri(nvtc))
            cmd.Parameters.AddWithValue("@Kieu", kieu)
            cmd.Parameters.Add("@Trung", SqlDbType.Int).Direction = ParameterDirection.Output
            cmd.ExecuteNonQuery()
            ' Worked out in locals and handed back last: a caller may pass one variable for all three.
            Dim trungMoi As Integer = CInt(If(IsDBNull(cmd.Parameters("@Trung").Value), 0, cmd.Parameters("@Trung").Value))
            Dim idMoi As Integer = id
            Dim soMoi As Integer = CInt(sophieu)
            If kieu = 0 Then
                idMoi = CInt(cmd.Parameters("@IDSophieuOut").Value)
                If trungMoi = 1 Then soMoi = CInt(cmd.Parameters("@SophieuOut").Value)
            End If
            Dim upd As New SqlCommand("UPDATE Phieu_Thu_Chi SET Huy = ISNULL(Huy, 0) WHERE IDSophieu = @ID", cnn)
            upd.Parameters.AddWithValue("@ID", idMoi)
            upd.ExecuteNonQuery()
            idPhieuMoi = idMoi
            soPhieuMoi = soMoi
            trung = trungMoi
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Carries the balance of every fund forward to today (one Ton_quy row per day).
    ''' </summary>
    Public Sub TinhTonQuy(ByVal cnn As SqlConnection)
        Dim cmd As New SqlCommand("Pro_TinhTonquy", cnn)
        cmd.CommandType = CommandType.StoredProcedure
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
