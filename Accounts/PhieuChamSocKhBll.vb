Imports System.Data.SqlClient
''' <summary>
''' Wraps the PhieuChamSocKh stored procedures, as DanhMucCongViecBll does for the tasks. Insert,
''' Update and Delete return the rows written (0 when refused).
''' </summary>
Public Class PhieuChamSocKhBll
    ''' <summary>
    ''' Insert and Update both pass the slip through ExecuteCommand and differ only in the procedure
    ''' name. A field added to PhieuChamSocKhDto must therefore be added there to reach both
    ''' procedures.
    ''' </summary>
    Public Function Insert(ByVal dto As PhieuChamSocKhDto) As Integer
        Return ExecuteCommand(dto, "PhieuChamSocKh_Insert")
    End Function
    Public Function Update(ByVal dto As PhieuChamSocKhDto) As Integer
        Return ExecuteCommand(dto, "PhieuChamSocKh_Update")
    End Function
    Public Function Delete(ByVal soPhieu As String) As Integer
        Dim cmd As New SqlCommand
        cmd.Parameters.Add("@MaPhieuChamSocKh", SqlDbType.NVarChar).Value = soPhieu
        cmd.Parameters.Add("@Return", SqlDbType.Int).Direction = ParameterDirection.Output
        Return DataAccessLayer.ExecuteCommand(CnnKetoan, cmd, "PhieuChamSocKh_Delete", "@Return")
    End Function
    ''' <summary>
    ''' The next slip number, as text.
    ''' </summary>
    Public Shared Function LaySoPhieu() As String
        ' Here @Return is BigInt, not the Int used by the other calls. The value that
        ' DataAccessLayer.ExecuteCommand gives back is turned into text with ToString.
        Dim cmd As New SqlCommand
        cmd.Parameters.Add("@Return", SqlDbType.BigInt).Direction = ParameterDirection.Output
        Return DataAccessLayer.ExecuteCommand(CnnKetoan, cmd, "sp_PhieuChamSocKh_LaySoPhieu", "@Return").ToString
    End Function

    ''' <summary>
    ''' The parameter names must match those of the stored procedures.
    ''' </summary>
    Private Function ExecuteCommand(ByVal dto As PhieuChamSocKhDto, ByVal proc As String) As Integer
        Dim cmd As New SqlCommand
        cmd.Parameters.Add("@MaPhieuChamSocKh", SqlDbType.NVarChar).Value = dto._MaPhieuChamSocKh
        cmd.Parameters.Add("@NvChamSoc", SqlDbType.NVarChar).Value = dto._NvChamSoc
        cmd.Parameters.Add("@MaDonVi", SqlDbType.NVarChar).Value = dto._MaDonVi
        cmd.Parameters.Add("@MaKhachHang", SqlDbType.NVarChar).Value = dto._MaKhachHang
        cmd.Parameters.Add("@MaCongViec", SqlDbType.NVarChar).Value = dto._MaCongViec
        ' The two dates go out as SQL DateTime, which starts at 1753. A DTO made with the empty
        ' constructor keeps Date.MinValue unless both dates are set, and SQL DateTime cannot hold
        ' that value.
        cmd.Parameters.Add("@NgayLap", SqlDbType.DateTime).Value = dto._NgayLap
        cmd.Parameters.Add("@NgayChamSoc", SqlDbType.DateTime).Value = dto._NgayChamSoc
        cmd.Parameters.Add("@HoanThanh", SqlDbType.NVarChar).Value = dto._HoanThanh
        cmd.Parameters.Add("@NoiDung", SqlDbType.NVarChar).Value = dto._NoiDung
        cmd.Parameters.Add("@KetQua", SqlDbType.NVarChar).Value = dto._KetQua
        ' The @Return output name is passed to DataAccessLayer.ExecuteCommand, and its value is
        ' what Insert and Update return.
        cmd.Parameters.Add("@Return", SqlDbType.Int).Direction = ParameterDirection.Output
        Return DataAccessLayer.ExecuteCommand(CnnKetoan, cmd, proc, "@Return")
    End Function
End Class
