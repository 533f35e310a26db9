Public Class ClsTaiKhoan
    Public Function Adddnew(ByVal Ma As String, ByVal Ten As String, ByVal CapTK As Boolean, ByVal Kieu As Byte) As Boolean
        Dim Cmd As New SqlClient.SqlCommand
        ' CnnKetoan must already be open; on a closed connection ExecuteNonQuery throws, and the
        ' handler below shows that as a message.
        Cmd.Connection = CnnKetoan
        Cmd.CommandText = "Pro_TaiKhoan"
        Cmd.CommandType = CommandType.StoredProcedure
        'Ma
        Dim SqlMa As New SqlClient.SqlParameter
        ' With CommandType.StoredProcedure, SqlClient binds parameters by name, so this name must
        ' match the procedure's parameter; the order of Add calls does not matter.
        SqlMa.ParameterName = "@MaTK"
        ' No Size is set, so SqlClient takes the length from the value. If Ma is Nothing, the
        ' parameter is not sent, and a procedure without a default for @MaTK raises an error that
        ' ends in the message box and a False result.
        SqlMa.DbType = DbType.String
        SqlMa.Direction = ParameterDirection.Input
        SqlMa.Value = Ma
        Cmd.Parameters.Add(SqlMa)
        'Ten
        Dim SqlTen As New SqlClient.SqlParameter
        SqlTen.ParameterName = "@TenTK"
        SqlTen.DbType = DbType.String
        SqlTen.Direction = ParameterDirection.Input
        SqlTen.Value = Ten
        Cmd.Parameters.Add(SqlTen)
        'Kind
        Dim SqlKind As New SqlClient.SqlParameter
        SqlKind.ParameterName = "@CapTK"
        SqlKind.DbType = DbType.Boolean
        SqlKind.Direction = ParameterDirection.Input
        SqlKind.Value = CapTK
        Cmd.Parameters.Add(SqlKind)
        'Stypes
        Dim SqlKieu As New SqlClient.SqlParameter
        SqlKieu.ParameterName = "@Kieu"
        ' A Byte always fits Int16, so any Kieu from 0 to 255 is sent unchanged.
        SqlKieu.DbType = DbType.Int16
        SqlKieu.Direction = ParameterDirection.Input
        SqlKieu.Value = Kieu
        Cmd.Parameters.Add(SqlKieu)

        'check
        Dim SqlCheck As New SqlClient.SqlParameter
        SqlCheck.ParameterName = "@Check"
        SqlCheck.DbType = DbType.Boolean
        ' The output parameter holds no value until the command has run, which is why it is read
        ' only after ExecuteNonQuery.
        SqlCheck.Direction = ParameterDirection.Output
        Cmd.Parameters.Add(SqlCheck)
        Try
            Cmd.ExecuteNonQuery()
            ' @Check is only filled after ExecuteNonQuery completes. If the procedure leaves it
            ' NULL, the conversion to Boolean throws, and the handler below shows a message.
            Return Cmd.Parameters("@Check").Value
        Catch ex As Exception
            ' Execution then falls through to End Function, which returns False.
            MsgBox(ex.Message)
        End Try
    End Function
    Public Function Update(ByVal Ma As String, ByVal Ten As String, ByVal CapTK As Boolean, ByVal Kieu As Byte, ByVal ID As Int16) As Boolean
        Dim Cmd As New SqlClient.SqlCommand
        Cmd.Connection = CnnKetoan
        Cmd.CommandText = "Pro_TaiKhoan"
        Cmd.CommandType = CommandType.StoredProcedure
        'Ma
        Dim SqlMa As New SqlClient.SqlParameter
        SqlMa.ParameterName = "@MaTK"
        SqlMa.DbType = DbType.String
        SqlMa.Direction = ParameterDirection.Input
        SqlMa.Value = Ma

        Cmd.Parameters.Add(SqlMa)

        'Ten
        Dim SqlTen As New SqlClient.SqlParameter
        SqlTen.ParameterName = "@TenTK"
        SqlTen.DbType = DbType.String
        SqlTen.Direction = ParameterDirection.Input
        SqlTen.Value = Ten

        Cmd.Parameters.Add(SqlTen)
        'Kind
        Dim SqlKind As New SqlClient.SqlParameter
        SqlKind.ParameterName = "@CapTK"
        SqlKind.DbType = DbType.Boolean
        SqlKind.Direction = ParameterDirection.Input
        SqlKind.Value = CapTK
        Cmd.Parameters.Add(SqlKind)

        'Stypes
        Dim SqlKieu As New SqlClient.SqlParameter
        SqlKieu.ParameterName = "@Kieu"
        SqlKieu.DbType = DbType.Int16
        SqlKieu.Direction = ParameterDirection.Input
        SqlKieu.Value = Kieu

        Cmd.Parameters.Add(SqlKieu)
        'ID
        Dim SqlID As New SqlClient.SqlParameter
        ' Of the three functions, only Update sends @ID.
        SqlID.ParameterName = "@ID"
        ' ID is limited to the Int16 range, -32768 to 32767.
        SqlID.DbType = DbType.Int16
        SqlID.Direction = ParameterDirection.Input
        SqlID.Value = ID

        Cmd.Parameters.Add(SqlID)
        'check
        Dim SqlCheck As New SqlClient.SqlParameter
        SqlCheck.ParameterName = "@Check"
        SqlCheck.DbType = DbType.Boolean
        SqlCheck.Direction = ParameterDirection.Output

        Cmd.Parameters.Add(SqlCheck)
        Try
            Cmd.ExecuteNonQuery()
            Return Cmd.Parameters("@Check").Value
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    Public Function Delete(ByVal Ma As String, ByVal Kieu As Byte) As Boolean
        Dim Cmd As New SqlClient.SqlCommand
        Cmd.Connection = CnnKetoan
        Cmd.CommandText = "Pro_TaiKhoan"
        Cmd.CommandType = CommandType.StoredProcedure
        'Ma
        Dim SqlMa As New SqlClient.SqlParameter
        SqlMa.ParameterName = "@MaTK"
        SqlMa.DbType = DbType.String
        SqlMa.Direction = ParameterDirection.Input
        SqlMa.Value = Ma

        Cmd.Parameters.Add(SqlMa)
        'Stypes
        Dim SqlKieu As New SqlClient.SqlParameter
        SqlKieu.ParameterName = "@Kieu"
        SqlKieu.DbType = DbType.Int16
        SqlKieu.Direction = ParameterDirection.Input
        SqlKieu.Value = Kieu
        Cmd.Parameters.Add(SqlKieu)
        'check
        Dim SqlCheck As New SqlClient.SqlParameter
        SqlCheck.ParameterName = "@Check"
        SqlCheck.DbType = DbType.Boolean
        SqlCheck.Direction = ParameterDirection.Output
        Cmd.Parameters.Add(SqlCheck)
        Try
            ' Failure handling works as in Adddnew. A NULL @Check or a database error shows a
            ' message and returns False.
            Cmd.ExecuteNonQuery()
            Return Cmd.Parameters("@Check").Value
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
End Class
