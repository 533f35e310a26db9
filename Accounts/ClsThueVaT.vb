' Adds, updates and deletes records through one stored procedure, Pro_ThueVaT, on the shared
' connection CnnKetoan, which must already be open because none of these methods opens it. The
' three methods send different sets of parameters, and each returns the procedure's @Check output
' as a Boolean. On any exception each shows the message in a box and returns False, the default
' value of its unassigned return variable.
Imports System.Data.SqlClient
Public Class ClsThueVaT
    Public Function Adddnew(ByVal Ma As String, ByVal Tyle As Int16, ByVal Kieu As Byte) As Boolean
        Dim Cmd As New SqlCommand
        Cmd.Connection = CnnKetoan
        Cmd.CommandText = "Pro_ThueVaT"
        Cmd.CommandType = CommandType.StoredProcedure

        Dim P As SqlParameter
        P = New SqlParameter
        P.ParameterName = "@Manhom"
        P.DbType = DbType.String
        P.Direction = ParameterDirection.Input
        P.Value = Ma
        Cmd.Parameters.Add(P)

        P = New SqlParameter
        P.ParameterName = "@Tylethue"
        P.DbType = DbType.Int16
        P.Direction = ParameterDirection.Input
        P.Value = Tyle
        Cmd.Parameters.Add(P)

        ' Kieu is a Byte but is sent as Int16; every Byte value, 0 to 255, fits, so nothing is
        ' lost.
        P = New SqlParameter
        P.ParameterName = "@Kieu"
        P.DbType = DbType.Int16
        P.Direction = ParameterDirection.Input
        P.Value = Kieu
        Cmd.Parameters.Add(P)

        ' @Check has no input value and is filled only by the procedure when it runs.
        P = New SqlParameter
        P.ParameterName = "@Check"
        P.DbType = DbType.Boolean
        P.Direction = ParameterDirection.Output
        Cmd.Parameters.Add(P)
        Try
            Cmd.ExecuteNonQuery()
            ' If the procedure leaves @Check unset, its value is DBNull, the Boolean conversion
            ' throws, and the caller gets False after the message box.
            Adddnew = CType(Cmd.Parameters.Item("@Check").Value, Boolean)
        Catch ex As Exception
            ' Errors are shown here rather than rethrown, so a caller cannot tell a database error
            ' from a False result sent back by the procedure.
            MsgBox(ex.Message)
        End Try
    End Function
    Public Function Update(ByVal Ma As String, ByVal Tyle As Int16, ByVal Kieu As Byte, ByVal ID As Int16) As Boolean
        Dim Cmd As New SqlCommand
        Cmd.Connection = CnnKetoan
        Cmd.CommandText = "Pro_ThueVaT"
        Cmd.CommandType = CommandType.StoredProcedure

        Dim P As SqlParameter
        P = New SqlParameter
        P.ParameterName = "@Manhom"
        P.DbType = DbType.String
        P.Direction = ParameterDirection.Input
        P.Value = Ma
        Cmd.Parameters.Add(P)

        P = New SqlParameter
        P.ParameterName = "@Tylethue"
        P.DbType = DbType.Int16
        P.Direction = ParameterDirection.Input
        P.Value = Tyle
        Cmd.Parameters.Add(P)

        P = New SqlParameter
        P.ParameterName = "@Kieu"
        P.DbType = DbType.Int16
        P.Direction = ParameterDirection.Input
        P.Value = Kieu
        Cmd.Parameters.Add(P)

        P = New SqlParameter
        ' @ID is the only parameter Update has that Adddnew lacks.
        P.ParameterName = "@ID"
        P.DbType = DbType.Int16
        P.Direction = ParameterDirection.Input
        P.Value = ID
        Cmd.Parameters.Add(P)

        P = New SqlParameter
        P.ParameterName = "@Check"
        P.DbType = DbType.Boolean
        P.Direction = ParameterDirection.Output
        Cmd.Parameters.Add(P)
        Try
            Cmd.ExecuteNonQuery()
            Update = CType(Cmd.Parameters.Item("@Check").Value, Boolean)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    Public Function Delete(ByVal Ma As String, ByVal Kieu As Byte) As Boolean
        Dim Cmd As New SqlCommand
        Cmd.Connection = CnnKetoan
        Cmd.CommandText = "Pro_ThueVaT"
        Cmd.CommandType = CommandType.StoredProcedure

        Dim P As SqlParameter
        P = New SqlParameter
        P.ParameterName = "@Manhom"
        P.DbType = DbType.String
        P.Direction = ParameterDirection.Input
        P.Value = Ma
        Cmd.Parameters.Add(P)

        ' No @Tylethue or @ID is sent, so the procedure must give those parameters defaults, or
        ' this call fails and returns False.
        P = New SqlParameter
        P.ParameterName = "@Kieu"
        P.DbType = DbType.Int16
        P.Direction = ParameterDirection.Input
        P.Value = Kieu
        Cmd.Parameters.Add(P)

        P = New SqlParameter
        P.ParameterName = "@Check"
        P.DbType = DbType.Boolean
        P.Direction = ParameterDirection.Output
        Cmd.Parameters.Add(P)
        Try
            Cmd.ExecuteNonQuery()
            Delete = CType(Cmd.Parameters.Item("@Check").Value, Boolean)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
End Class
