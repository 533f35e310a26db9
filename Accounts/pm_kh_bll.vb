Public Class PM_KH_Bll
    Public Function Insert(ByVal dto As Pm_Kh_dto) As Integer
        Dim cmd As New SqlClient.SqlCommand
        ' A string that is still Nothing in the dto is assigned here as Nothing, not as
        ' DBNull.Value, so set every string before calling.
        cmd.Parameters.Add("@MaPhanMem", SqlDbType.NVarChar) : cmd.Parameters("@MaPhanMem").Value = dto.MaPM
        cmd.Parameters.Add("@MaKh", SqlDbType.NVarChar) : cmd.Parameters("@MaKh").Value = dto.MaKh
        ' Both of these are always sent as empty strings and are never taken from the record.
        cmd.Parameters.Add("@IdPhieuXn", SqlDbType.NVarChar) : cmd.Parameters("@IdPhieuXn").Value = ""
        cmd.Parameters.Add("@IdCt", SqlDbType.NVarChar) : cmd.Parameters("@IdCt").Value = ""
        ' SQL datetime starts at 1753, so a Date left at its default of 1/1/0001 cannot be sent
        ' here.
        cmd.Parameters.Add("@Ngay", SqlDbType.DateTime) : cmd.Parameters("@Ngay").Value = dto.NgayTK
        cmd.Parameters.Add("@NgayUpdate", SqlDbType.DateTime) : cmd.Parameters("@NgayUpdate").Value = dto.NgayCn
        cmd.Parameters.Add("@DacDiem", SqlDbType.NVarChar) : cmd.Parameters("@DacDiem").Value = dto.DacDiem
        cmd.Parameters.Add("@LinkBoCai", SqlDbType.NVarChar) : cmd.Parameters("@LinkBoCai").Value = dto.LinkBC
        cmd.Parameters.Add("@LinkUpdate", SqlDbType.NVarChar) : cmd.Parameters("@LinkUpdate").Value = dto.LinkUpdate
        ' @Updates is filled from the dto's Update property, whose name differs by one letter, so
        ' rename the two together.
        cmd.Parameters.Add("@Updates", SqlDbType.NVarChar) : cmd.Parameters("@Updates").Value = dto.Update
        cmd.Parameters.Add("@YeuCau", SqlDbType.NVarChar) : cmd.Parameters("@YeuCau").Value = dto.YeuCau
        cmd.Parameters.Add("@GhiChu", SqlDbType.NVarChar) : cmd.Parameters("@GhiChu").Value = dto.GhiChu
        ' The procedure's status comes back through this output parameter, which ExecuteCommand is
        ' told to read by name.
        cmd.Parameters.Add("@Return", SqlDbType.Int) : cmd.Parameters("@Return").Direction = ParameterDirection.Output
        ' If ExecuteCommand returns Nothing, CType gives 0, while a DBNull or non-numeric result
        ' makes CType throw InvalidCastException.
        Return CType(DataAccessLayer.ExecuteCommand(CnnKetoan, cmd, "PhanMem_KhachHangInsert", "@Return"), Integer)
    End Function

    Public Function Update(ByVal dto As Pm_Kh_dto) As Integer
        Dim cmd As New SqlClient.SqlCommand
        cmd.Parameters.Add("@Id", SqlDbType.Int) : cmd.Parameters("@Id").Value = dto.Id
        cmd.Parameters.Add("@MaPhanMem", SqlDbType.NVarChar) : cmd.Parameters("@MaPhanMem").Value = dto.MaPM
        cmd.Parameters.Add("@MaKh", SqlDbType.NVarChar) : cmd.Parameters("@MaKh").Value = dto.MaKh
        cmd.Parameters.Add("@IdPhieuXn", SqlDbType.NVarChar) : cmd.Parameters("@IdPhieuXn").Value = ""
        cmd.Parameters.Add("@IdCt", SqlDbType.NVarChar) : cmd.Parameters("@IdCt").Value = ""
        cmd.Parameters.Add("@Ngay", SqlDbType.DateTime) : cmd.Parameters("@Ngay").Value = dto.NgayTK
        cmd.Parameters.Add("@NgayUpdate", SqlDbType.DateTime) : cmd.Parameters("@NgayUpdate").Value = dto.NgayCn
        cmd.Parameters.Add("@DacDiem", SqlDbType.NVarChar) : cmd.Parameters("@DacDiem").Value = dto.DacDiem
        cmd.Parameters.Add("@LinkBoCai", SqlDbType.NVarChar) : cmd.Parameters("@LinkBoCai").Value = dto.LinkBC
        cmd.Parameters.Add("@LinkUpdate", SqlDbType.NVarChar) : cmd.Parameters("@LinkUpdate").Value = dto.LinkUpdate
        cmd.Parameters.Add("@Updates", SqlDbType.NVarChar) : cmd.Parameters("@Updates").Value = dto.Update
        cmd.Parameters.Add("@YeuCau", SqlDbType.NVarChar) : cmd.Parameters("@YeuCau").Value = dto.YeuCau
        cmd.Parameters.Add("@GhiChu", SqlDbType.NVarChar) : cmd.Parameters("@GhiChu").Value = dto.GhiChu
        cmd.Parameters.Add("@Return", SqlDbType.Int) : cmd.Parameters("@Return").Direction = ParameterDirection.Output
        Return CType(DataAccessLayer.ExecuteCommand(CnnKetoan, cmd, "PhanMem_KhachHangUpDate", "@Return"), Integer)
    End Function

    ''' <summary>
    ''' Removes a row by id alone.
    ''' </summary>
    Public Function Delete(ByVal dto As Pm_Kh_dto) As Integer
        Dim cmd As New SqlClient.SqlCommand
        ' The other properties of the dto are ignored, so one built with New() with only Id set is
        ' enough.
        cmd.Parameters.Add("@Id", SqlDbType.Int) : cmd.Parameters("@Id").Value = dto.Id
        cmd.Parameters.Add("@Return", SqlDbType.Int) : cmd.Parameters("@Return").Direction = ParameterDirection.Output
        Return CType(DataAccessLayer.ExecuteCommand(CnnKetoan, cmd, "PhanMem_KhachHangDelete", "@Return"), Integer)
    End Function

End Class
