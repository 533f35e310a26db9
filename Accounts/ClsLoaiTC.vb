Imports System.Data.SqlClient
Public Class ClsLoaiTC
    Public Function Adddnew(ByVal Ma As String, ByVal ten As String, ByVal Kieu As Short) As Boolean
        Dim cmd As New SqlCommand
        ' The command never opens the connection, so CnnKetoan must already be open; otherwise
        ' ExecuteNonQuery throws, the message is shown and False comes back.
        cmd.Connection = CnnKetoan
        ' Add, Update and Delete share this procedure and differ only in the parameters they send,
        ' matched by name.
        cmd.CommandText = "Pro_LoaiTC"
        cmd.CommandType = CommandType.StoredProcedure

        Dim ParMa As New SqlParameter
        ParMa.ParameterName = "@Maloai"
        ' No Size is set, so the provider takes the parameter size from the string passed in.
        ParMa.DbType = DbType.String
        ParMa.Direction = ParameterDirection.Input
        ParMa.Value = Ma
        cmd.Parameters.Add(ParMa)

        Dim ParTen As New SqlParameter
        ParTen.ParameterName = "@Tenloai"
        ParTen.DbType = DbType.String
        ParTen.Direction = ParameterDirection.Input
        ParTen.Value = ten
        cmd.Parameters.Add(ParTen)

        Dim ParKieu As New SqlParameter
        ParKieu.ParameterName = "@Kieu"
        ParKieu.DbType = DbType.Int16
        ParKieu.Direction = ParameterDirection.Input
        ' Kieu is a Short and the parameter is Int16, so any value from -32768 to 32767 passes
        ' unchanged; the procedure alone decides what each value means.
        ParKieu.Value = Kieu
        cmd.Parameters.Add(ParKieu)

        Dim ParCheck As New SqlParameter
        ParCheck.ParameterName = "@Check"
        ParCheck.DbType = DbType.Boolean
        ' The output flag gets no value here; the procedure sets it, and it is the only result the
        ' caller sees.
        ParCheck.Direction = ParameterDirection.Output
        cmd.Parameters.Add(ParCheck)
        Try
            cmd.ExecuteNonQuery()
            Adddnew = cmd.Parameters("@Check").Value
        Catch ex As Exception
            ' Errors are shown to the user here rather than rethrown, which leaves the return at
            ' its default False.
            MsgBox(ex.Message)
        End Try

    End Function
    Public Function Update(ByVal Ma As String, ByVal ten As String, ByVal Kieu As Short, ByVal ID As Short) As Boolean
        Dim cmd As New SqlCommand
        cmd.Connection = CnnKetoan
        cmd.CommandText = "Pro_LoaiTC"
        cmd.CommandType = CommandType.StoredProcedure

        Dim ParMa As New SqlParameter
        ParMa.ParameterName = "@Maloai"
        ParMa.DbType = DbType.String
        ParMa.Direction = ParameterDirection.Input
        ParMa.Value = Ma
        cmd.Parameters.Add(ParMa)

        Dim ParTen As New SqlParameter
        ParTen.ParameterName = "@Tenloai"
        ParTen.DbType = DbType.String
        ParTen.Direction = ParameterDirection.Input
        ParTen.Value = ten
        cmd.Parameters.Add(ParTen)

        Dim ParKieu As New SqlParameter
        ParKieu.ParameterName = "@Kieu"
        ParKieu.DbType = DbType.Int16
        ParKieu.Direction = ParameterDirection.Input
        ParKieu.Value = Kieu
        cmd.Parameters.Add(ParKieu)

        Dim ParId As New SqlParameter
        ParId.ParameterName = "@ID"
        ' ID is a Short sent as Int16, so only category IDs from -32768 to 32767 can be passed.
        ParId.DbType = DbType.Int16
        ParId.Direction = ParameterDirection.Input
        ParId.Value = ID
        cmd.Parameters.Add(ParId)

        Dim ParCheck As New SqlParameter
        ParCheck.ParameterName = "@Check"
        ParCheck.DbType = DbType.Boolean
        ParCheck.Direction = ParameterDirection.Output
        cmd.Parameters.Add(ParCheck)
        Try
            cmd.ExecuteNonQuery()
            ' Read only after execution completes; a null flag fails the Boolean conversion and is
            ' caught below.
            Update = cmd.Parameters("@Check").Value
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Sends only the category code and Kieu to the shared procedure; any exception is shown in a
    ''' message box.
    ''' </summary>
    Public Function Delete(ByVal Maloai As String, ByVal Kieu As Short) As Boolean
        Dim cmd As New SqlCommand
        cmd.Connection = CnnKetoan
        cmd.CommandText = "Pro_LoaiTC"
        cmd.CommandType = CommandType.StoredProcedure

        Dim ParMa As New SqlParameter
        ParMa.ParameterName = "@Maloai"
        ParMa.DbType = DbType.String
        ParMa.Direction = ParameterDirection.Input
        ParMa.Value = Maloai
        cmd.Parameters.Add(ParMa)

        ' Neither @Tenloai nor @ID is sent, so the procedure must supply them itself when omitted;
        ' if it cannot, SQL Server raises an error that the catch shows.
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

End Class
