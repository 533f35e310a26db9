''' <summary>
''' All three methods call the same stored procedure and differ only in the parameters they pass.
''' </summary>
Public Class clsThemtien
    Public Function Adddnew(ByVal Ma As String, ByVal Ten As String, ByVal Kieu As Byte) As Boolean
        Dim cmd As New SqlClient.SqlCommand
        ' The command uses the shared CnnKetoan connection as it stands and never opens or closes
        ' it, so the caller owns the connection's state.
        cmd.Connection = CnnKetoan
        cmd.CommandText = "Pro_Themtiente"
        cmd.CommandType = CommandType.StoredProcedure
        Dim spr As SqlClient.SqlParameter
        Dim sprma As New SqlClient.SqlParameter
        sprma.ParameterName = "@Matiente"
        ' DbType.String maps to a Unicode string parameter. With no Size set, SqlClient sizes it
        ' from the value, so a Ma of "ABC" goes out as a three-character value.
        sprma.DbType = DbType.String
        sprma.Direction = ParameterDirection.Input
        sprma.Value = Ma
        cmd.Parameters.Add(sprma)

        Dim sprten As New SqlClient.SqlParameter
        sprten.ParameterName = "@Tentiente"
        sprten.DbType = DbType.String
        sprten.Direction = ParameterDirection.Input
        sprten.Value = Ten
        cmd.Parameters.Add(sprten)

        Dim sprKieu As New SqlClient.SqlParameter
        sprKieu.ParameterName = "@Kieu"
        ' Kieu is a Byte (0 to 255), so it always fits the Int16 parameter.
        sprKieu.DbType = DbType.Int16
        sprKieu.Direction = ParameterDirection.Input
        sprKieu.Value = Kieu
        cmd.Parameters.Add(sprKieu)

        spr = New SqlClient.SqlParameter
        ' This name must match the procedure's output parameter, because the result is read back
        ' through the Parameters collection by this same name.
        spr.ParameterName = "@Check"
        spr.DbType = DbType.Boolean
        ' The procedure writes its result here; the value is only filled in once the command has
        ' finished.
        spr.Direction = ParameterDirection.Output
        cmd.Parameters.Add(spr)
        Try
            ' CnnKetoan must already be open; otherwise ExecuteNonQuery throws and the message box
            ' shows it.
            cmd.ExecuteNonQuery()
            ' Value comes back as Object and is converted implicitly to Boolean. A DBNull from the
            ' procedure would fail that conversion and end up in the Catch like any other error.
            Adddnew = cmd.Parameters("@Check").Value
        Catch ex As Exception
            ' Errors are shown rather than rethrown, so callers only see the False result.
            MsgBox(ex.Message)
        End Try
    End Function
    Public Function Update(ByVal Ma As String, ByVal Ten As String, ByVal Kieu As Byte, ByVal ID As Int16) As Boolean
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = CnnKetoan
        cmd.CommandText = "Pro_Themtiente"
        cmd.CommandType = CommandType.StoredProcedure
        Dim spr As SqlClient.SqlParameter
        Dim sprma As New SqlClient.SqlParameter
        sprma.ParameterName = "@Matiente"
        sprma.DbType = DbType.String
        sprma.Direction = ParameterDirection.Input
        sprma.Value = Ma
        cmd.Parameters.Add(sprma)

        Dim sprten As New SqlClient.SqlParameter
        sprten.ParameterName = "@Tentiente"
        sprten.DbType = DbType.String
        sprten.Direction = ParameterDirection.Input
        sprten.Value = Ten
        cmd.Parameters.Add(sprten)

        Dim sprKieu As New SqlClient.SqlParameter
        sprKieu.ParameterName = "@Kieu"
        sprKieu.DbType = DbType.Int16
        sprKieu.Direction = ParameterDirection.Input
        sprKieu.Value = Kieu
        cmd.Parameters.Add(sprKieu)

        ' Update passes the same values as Adddnew plus @ID.
        Dim sprID As New SqlClient.SqlParameter
        sprID.ParameterName = "@ID"
        sprID.DbType = DbType.Int16
        sprID.Direction = ParameterDirection.Input
        sprID.Value = ID
        ' Both parameter order and names are fixed here, but SqlClient binds stored procedure
        ' parameters by name, so order does not matter.
        cmd.Parameters.Add(sprID)

        spr = New SqlClient.SqlParameter
        spr.ParameterName = "@Check"
        spr.DbType = DbType.Boolean
        spr.Direction = ParameterDirection.Output
        cmd.Parameters.Add(spr)
        Try
            cmd.ExecuteNonQuery()
            ' This is the same @Check read as in Adddnew; the Boolean returned is the procedure's
            ' own verdict, not a row count.
            Update = cmd.Parameters("@Check").Value
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    Public Function Delete(ByVal Ma As String, ByVal Kieu As Byte) As Boolean
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = CnnKetoan
        cmd.CommandText = "Pro_Themtiente"
        cmd.CommandType = CommandType.StoredProcedure
        Dim spr As SqlClient.SqlParameter
        Dim sprma As New SqlClient.SqlParameter
        sprma.ParameterName = "@Matiente"
        sprma.DbType = DbType.String
        sprma.Direction = ParameterDirection.Input
        sprma.Value = Ma
        cmd.Parameters.Add(sprma)

        Dim sprKieu As New SqlClient.SqlParameter
        sprKieu.ParameterName = "@Kieu"
        sprKieu.DbType = DbType.Int16
        sprKieu.Direction = ParameterDirection.Input
        sprKieu.Value = Kieu
        cmd.Parameters.Add(sprKieu)

        spr = New SqlClient.SqlParameter
        spr.ParameterName = "@Check"
        spr.DbType = DbType.Boolean
        spr.Direction = ParameterDirection.Output
        cmd.Parameters.Add(spr)
        Try
            cmd.ExecuteNonQuery()
            ' Without an exception this returns the procedure's @Check value. If an error is
            ' caught after the message box, the function returns without ever assigning a result.
            Delete = cmd.Parameters("@Check").Value
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
End Class
