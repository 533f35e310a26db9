' Turns a DanhMucCongViecDto or a set of filter values into named parameters on a new SqlCommand.
' It then hands that command, with a stored procedure name, to DataAccessLayer over the shared
' CnnKetoan connection. Insert, Update, Delete, KetThuc and LaySoPhieu go through ExecuteCommand
' and return whatever the procedure wrote to its @Return output parameter. LoadData goes through
' GetDataTable and returns the result rows. Because a stored procedure call binds parameters by
' name, each name and SqlDbType here must match what the procedure declares.
Imports System.Data.SqlClient
Public Class DanhMucCongViecBll
    Public Function Insert(ByVal dto As DanhMucCongViecDto) As String
        Dim cmd As New SqlCommand
        cmd.Parameters.Add("@MaCongViec", SqlDbType.NVarChar)
        cmd.Parameters("@MaCongViec").Value = dto._MaCongViec
        cmd.Parameters.Add("@NguoiLap", SqlDbType.NVarChar)
        cmd.Parameters("@NguoiLap").Value = dto._NguoiLap
        cmd.Parameters.Add("@NgayLap", SqlDbType.DateTime)
        cmd.Parameters("@NgayLap").Value = dto._NgayLap
        cmd.Parameters.Add("@TuNgay", SqlDbType.DateTime)
        cmd.Parameters("@TuNgay").Value = dto._TuNgay
        cmd.Parameters.Add("@Denngay", SqlDbType.DateTime)
        cmd.Parameters("@Denngay").Value = dto._Denngay
        cmd.Parameters.Add("@TieuDe", SqlDbType.NVarChar)
        cmd.Parameters("@TieuDe").Value = dto._TieuDe
        cmd.Parameters.Add("@NoiDung", SqlDbType.NVarChar)
        cmd.Parameters("@NoiDung").Value = dto._NoiDung
        cmd.Parameters.Add("@Huy", SqlDbType.Bit)
        cmd.Parameters("@Huy").Value = dto._Huy
        cmd.Parameters.Add("@KetThuc", SqlDbType.Bit)
        cmd.Parameters("@KetThuc").Value = dto._KetThuc

        ' An output NVarChar parameter needs an explicit size, and 50 caps how much text the
        ' procedure can hand back.
        cmd.Parameters.Add("@Return", SqlDbType.NVarChar, 50)
        cmd.Parameters("@Return").Direction = ParameterDirection.Output
        ' ExecuteCommand returns @Return's value as Object, and it is converted to this function's
        ' declared return type on the way out.
        Return DataAccessLayer.ExecuteCommand(CnnKetoan, cmd, "CongViec_Insert", "@Return")

    End Function
    Public Function Update(ByVal dto As DanhMucCongViecDto) As Integer
        Dim cmd As New SqlCommand
        cmd.Parameters.Add("@IdCongViec", SqlDbType.Int)
        cmd.Parameters("@IdCongViec").Value = dto._IdCongViec
        cmd.Parameters.Add("@MaCongViec", SqlDbType.NVarChar)
        cmd.Parameters("@MaCongViec").Value = dto._MaCongViec
        cmd.Parameters.Add("@NguoiLap", SqlDbType.NVarChar)
        cmd.Parameters("@NguoiLap").Value = dto._NguoiLap
        cmd.Parameters.Add("@NgayLap", SqlDbType.DateTime)
        cmd.Parameters("@NgayLap").Value = dto._NgayLap
        cmd.Parameters.Add("@TuNgay", SqlDbType.DateTime)
        cmd.Parameters("@TuNgay").Value = dto._TuNgay
        cmd.Parameters.Add("@Denngay", SqlDbType.DateTime)
        cmd.Parameters("@Denngay").Value = dto._Denngay
        cmd.Parameters.Add("@TieuDe", SqlDbType.NVarChar)
        cmd.Parameters("@TieuDe").Value = dto._TieuDe
        cmd.Parameters.Add("@NoiDung", SqlDbType.NVarChar)
        cmd.Parameters("@NoiDung").Value = dto._NoiDung
        cmd.Parameters.Add("@Huy", SqlDbType.Bit)
        cmd.Parameters("@Huy").Value = dto._Huy
        cmd.Parameters.Add("@KetThuc", SqlDbType.Bit)
        cmd.Parameters("@KetThuc").Value = dto._KetThuc

        cmd.Parameters.Add("@Return", SqlDbType.NVarChar, 50)
        cmd.Parameters("@Return").Direction = ParameterDirection.Output
        Return DataAccessLayer.ExecuteCommand(CnnKetoan, cmd, "CongViec_Update", "@Return")

    End Function
    ''' <summary>
    ''' Only the id and the code are sent, so a DTO with just those two fields set is enough.
    ''' </summary>
    Public Function Delete(ByVal dto As DanhMucCongViecDto) As Integer
        Dim cmd As New SqlCommand
        cmd.Parameters.Add("@IdCongViec", SqlDbType.Int)
        cmd.Parameters("@IdCongViec").Value = dto._IdCongViec
        cmd.Parameters.Add("@MaCongViec", SqlDbType.NVarChar)
        cmd.Parameters("@MaCongViec").Value = dto._MaCongViec
        cmd.Parameters.Add("@Return", SqlDbType.NVarChar, 50)
        cmd.Parameters("@Return").Direction = ParameterDirection.Output
        Return DataAccessLayer.ExecuteCommand(CnnKetoan, cmd, "CongViec_Delete", "@Return")

    End Function
    ''' <summary>
    ''' The flag written comes from kthuc, not dto._KetThuc; only dto._IdCongViec is read from the
    ''' DTO.
    ''' </summary>
    Public Function KetThuc(ByVal dto As DanhMucCongViecDto, ByVal kthuc As Boolean) As Integer
        Dim cmd As New SqlCommand
        cmd.Parameters.Add("@IdCongViec", SqlDbType.Int)
        cmd.Parameters("@IdCongViec").Value = dto._IdCongViec
        cmd.Parameters.Add("@KetThuc", SqlDbType.Bit)
        cmd.Parameters("@KetThuc").Value = kthuc

        cmd.Parameters.Add("@Return", SqlDbType.NVarChar, 50)
        cmd.Parameters("@Return").Direction = ParameterDirection.Output
        Return DataAccessLayer.ExecuteCommand(CnnKetoan, cmd, "CongViec_KetThuc", "@Return")

    End Function
    ''' <summary>
    ''' The date bounds are widened to whole days, and ketthuc is turned into a three-way Bit value
    ''' before sp_ThongKeCongViec runs.
    ''' </summary>
    Public Function LoadData(ByVal mannhanvien As String, ByVal tungay As Date, ByVal denngay As Date, ByVal ketthuc As Integer) As DataTable
        Dim cmd As New SqlCommand

        cmd.Parameters.Add("@MaNhanVien", SqlDbType.NVarChar)
        cmd.Parameters("@MaNhanVien").Value = mannhanvien

        cmd.Parameters.Add("@TuNgay", SqlDbType.DateTime)
        ' Dropping the time part makes the lower bound midnight, e.g. a tungay at 14:30 becomes
        ' 00:00:00 of the same day.
        cmd.Parameters("@TuNgay").Value = New DateTime(tungay.Year, tungay.Month, tungay.Day, 0, 0, 0)
        cmd.Parameters.Add("@DenNgay", SqlDbType.DateTime)
        ' Pushing the upper bound to 23:59:59 includes rows stamped up to that second on the last
        ' day.
        cmd.Parameters("@DenNgay").Value = New DateTime(denngay.Year, denngay.Month, denngay.Day, 23, 59, 59)

        cmd.Parameters.Add("@KetThuc", SqlDbType.Bit)
        ' 0 sends False, 1 sends True, and any other value, e.g. 2, sends NULL, whose meaning is
        ' up to sp_ThongKeCongViec.
        If ketthuc = 0 Then
            cmd.Parameters("@KetThuc").Value = False
        ElseIf ketthuc = 1 Then
            cmd.Parameters("@KetThuc").Value = True
        Else
            cmd.Parameters("@KetThuc").Value = DBNull.Value
        End If
        Return DataAccessLayer.GetDataTable(CnnKetoan, cmd, "sp_ThongKeCongViec")
    End Function
    ''' <summary>
    ''' This method is Shared, so it needs no instance. The BigInt output is converted to Integer on
    ''' return, which throws OverflowException if the procedure returns a value outside Integer's
    ''' range.
    ''' </summary>
    Public Shared Function LaySoPhieu() As Integer
        Dim cmd As New SqlCommand
        cmd.Parameters.Add("@Return", SqlDbType.BigInt)
        cmd.Parameters("@Return").Direction = ParameterDirection.Output
        Return DataAccessLayer.ExecuteCommand(CnnKetoan, cmd, "sp_CongViec_LaySoPhieu", "@Return")
    End Function


End Class
