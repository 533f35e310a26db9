' Wraps the Pro_Khachhang stored procedure for adding, updating and deleting customer records, and
' proposes the next numeric customer code. Each write method builds a fresh command on the shared
' CnnKetoan connection, which must already be open before the call. Each binds its inputs by name,
' adds a Boolean @Check output, and returns that output after execution. When execution throws,
' the exception text is shown in a message box and the method returns the Boolean default, False.
' The Kieu byte is passed on every call alongside the record fields.
Imports System.Data.SqlClient
Public Class clskhachhang
    Public Function Adddnew(ByVal Ma As String, ByVal Ten As String, ByVal Dia_Chi As String, ByVal Madv As String, ByVal Tel As String, ByVal ngaysinh As Date, ByVal Kieu As Byte) As Boolean
        Dim cmd As New SqlCommand
        cmd.Connection = CnnKetoan
        cmd.CommandText = "Pro_Khachhang"
        cmd.CommandType = CommandType.StoredProcedure

        ' SqlClient matches stored procedure parameters by name, so the order in which they are
        ' added does not matter. Only the names must agree with the procedure's declared
        ' parameters.
        Dim ParMa As New SqlParameter
        ParMa.ParameterName = "@MaKh"
        ParMa.DbType = DbType.String
        ParMa.Direction = ParameterDirection.Input
        ParMa.Value = Ma
        cmd.Parameters.Add(ParMa)

        Dim ParTen As New SqlParameter
        ParTen.ParameterName = "@TenKh"
        ParTen.DbType = DbType.String
        ParTen.Direction = ParameterDirection.Input
        ParTen.Value = Ten
        cmd.Parameters.Add(ParTen)

        Dim Pardia_chi As New SqlParameter
        Pardia_chi.ParameterName = "@Dia_Chi"
        Pardia_chi.DbType = DbType.String
        Pardia_chi.Direction = ParameterDirection.Input
        Pardia_chi.Value = Dia_Chi
        cmd.Parameters.Add(Pardia_chi)

        Dim ParMadv As New SqlParameter
        ParMadv.ParameterName = "@Madv"
        ParMadv.DbType = DbType.String
        ParMadv.Direction = ParameterDirection.Input
        ParMadv.Value = Madv
        cmd.Parameters.Add(ParMadv)

        Dim ParTel As New SqlParameter
        ParTel.ParameterName = "@Tel"
        ParTel.DbType = DbType.String
        ParTel.Direction = ParameterDirection.Input
        ParTel.Value = Tel
        cmd.Parameters.Add(ParTel)

        Dim ParDate As New SqlParameter
        ParDate.ParameterName = "@Ngaysinh"
        ParDate.DbType = DbType.DateTime
        ParDate.Direction = ParameterDirection.Input
        ' The literal is the default Date, year 1 at midnight, which callers pass when no birth
        ' date is given. That value lies below the range of SQL datetime, so it is replaced by a
        ' null parameter value instead of being sent.
        If ngaysinh = #12:00:00 AM# Then
            ParDate.Value = Nothing
        Else
            ParDate.Value = ngaysinh
        End If
        cmd.Parameters.Add(ParDate)

        Dim ParKieu As New SqlParameter
        ParKieu.ParameterName = "@Kieu"
        ParKieu.DbType = DbType.Int16
        ParKieu.Direction = ParameterDirection.Input
        ParKieu.Value = Kieu
        cmd.Parameters.Add(ParKieu)

        ' No value is assigned here, because @Check is only read back after ExecuteNonQuery has
        ' filled it from the procedure.
        Dim ParCheck As New SqlParameter
        ParCheck.ParameterName = "@Check"
        ParCheck.DbType = DbType.Boolean
        ParCheck.Direction = ParameterDirection.Output
        cmd.Parameters.Add(ParCheck)
        Try
            cmd.ExecuteNonQuery()
            Adddnew = cmd.Parameters("@Check").Value
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Takes the same fields as Adddnew plus the row's ID, and calls the same procedure with the
    ''' same output handling.
    ''' </summary>
    Public Function Update(ByVal Ma As String, ByVal Ten As String, ByVal Dia_Chi As String, ByVal Madv As String, ByVal Tel As String, ByVal Kieu As Byte, ByVal ID As Long, ByVal ngaysinh As Date) As Boolean
        Dim cmd As New SqlCommand
        cmd.Connection = CnnKetoan
        cmd.CommandText = "Pro_Khachhang"
        cmd.CommandType = CommandType.StoredProcedure

        Dim ParMa As New SqlParameter
        ParMa.ParameterName = "@MaKh"
        ParMa.DbType = DbType.String
        ParMa.Direction = ParameterDirection.Input
        ParMa.Value = Ma
        cmd.Parameters.Add(ParMa)

        Dim ParTen As New SqlParameter
        ParTen.ParameterName = "@TenKh"
        ParTen.DbType = DbType.String
        ParTen.Direction = ParameterDirection.Input
        ParTen.Value = Ten
        cmd.Parameters.Add(ParTen)

        Dim Pardia_chi As New SqlParameter
        Pardia_chi.ParameterName = "@Dia_Chi"
        Pardia_chi.DbType = DbType.String
        Pardia_chi.Direction = ParameterDirection.Input
        Pardia_chi.Value = Dia_Chi
        cmd.Parameters.Add(Pardia_chi)

        Dim ParMadv As New SqlParameter
        ParMadv.ParameterName = "@Madv"
        ParMadv.DbType = DbType.String
        ParMadv.Direction = ParameterDirection.Input
        ParMadv.Value = Madv
        cmd.Parameters.Add(ParMadv)

        Dim ParTel As New SqlParameter
        ParTel.ParameterName = "@Tel"
        ParTel.DbType = DbType.String
        ParTel.Direction = ParameterDirection.Input
        ParTel.Value = Tel
        cmd.Parameters.Add(ParTel)

        Dim ParKieu As New SqlParameter
        ParKieu.ParameterName = "@Kieu"
        ParKieu.DbType = DbType.Int16
        ParKieu.Direction = ParameterDirection.Input
        ParKieu.Value = Kieu
        cmd.Parameters.Add(ParKieu)

        ' ID is sent as Int64 to match the Long argument; it is the only parameter Update adds
        ' beyond those Adddnew sends.
        Dim pARId As New SqlParameter
        pARId.ParameterName = "@ID"
        pARId.DbType = DbType.Int64
        pARId.Direction = ParameterDirection.Input
        pARId.Value = ID
        cmd.Parameters.Add(pARId)

        Dim ParDate As New SqlParameter
        ParDate.ParameterName = "@Ngaysinh"
        ParDate.DbType = DbType.DateTime
        ParDate.Direction = ParameterDirection.Input
        If ngaysinh = #12:00:00 AM# Then
            ParDate.Value = Nothing
        Else
            ParDate.Value = ngaysinh
        End If
        cmd.Parameters.Add(ParDate)

        Dim ParCheck As New SqlParameter
        ParCheck.ParameterName = "@Check"
        ParCheck.DbType = DbType.Boolean
        ParCheck.Direction = ParameterDirection.Output
        cmd.Parameters.Add(ParCheck)
        Try
            cmd.ExecuteNonQuery()
            Update = cmd.Parameters("@Check").Value
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Sends only the customer code and Kieu. The procedure must therefore treat every omitted
    ''' parameter as optional, or the call raises an error that is caught below and returns False.
    ''' </summary>
    Public Function Delete(ByVal Ma As String, ByVal Kieu As Byte) As Boolean
        Dim cmd As New SqlCommand
        cmd.Connection = CnnKetoan
        cmd.CommandText = "Pro_Khachhang"
        cmd.CommandType = CommandType.StoredProcedure

        Dim ParMa As New SqlParameter
        ParMa.ParameterName = "@MaKh"
        ParMa.DbType = DbType.String
        ParMa.Direction = ParameterDirection.Input
        ParMa.Value = Ma
        cmd.Parameters.Add(ParMa)

        Dim ParKieu As New SqlParameter
        ParKieu.ParameterName = "@Kieu"
        ParKieu.DbType = DbType.Int16
        ParKieu.Direction = ParameterDirection.Input
        ParKieu.Value = Kieu
        cmd.Parameters.Add(ParKieu)

        Dim ParCheck As New SqlParameter
        ParCheck.ParameterName = "@Check"
        ParCheck.DbType = DbType.Boolean
        ParCheck.Direction = ParameterDirection.Output
        cmd.Parameters.Add(ParCheck)
        Try
            cmd.ExecuteNonQuery()
            Delete = cmd.Parameters("@Check").Value
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Proposes the next customer code as the highest numeric makh plus one, so a highest code of
    ''' 57 gives 58. Codes that are not all digits are passed over.
    ''' </summary>
    Public Function Lay_ma_khach() As Integer
        Dim tblMa As New DataTable
        ' The NOT LIKE pattern keeps only codes made entirely of digits, and Max skips the NULLs
        ' the CASE yields for the others. A digit-only code beyond the int range, such as
        ' 9999999999, makes the cast fail and so the whole query fails.
        tblMa = Load_DataTable("SELECT Max(case when makh not like '%[^0-9]%' then cast(makh as int) end)as Makh FROM khach_hang ", CnnKetoan)
        ' An aggregate with no matching rows still returns one row whose value is NULL, so the
        ' DBNull test is what routes that case to the fallback.
        If tblMa.Rows.Count > 0 And IsDBNull(tblMa.Rows(0)("makh")) = False Then
            Return tblMa.Rows(0)("makh") + 1
        Else
            ' This fallback starting code applies when no digit-only code exists, for example when
            ' the table holds only codes like KH01.
            Return 10
        End If
    End Function
End Class
