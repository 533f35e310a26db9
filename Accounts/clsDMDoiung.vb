Imports System.Data.SqlClient
''' <summary>
''' Maintains the offsetting-account catalog through one stored procedure; each method runs it on
''' CnnKetoan, which must already be open or ExecuteNonQuery throws into the Catch.
''' </summary>
Public Class clsDMDoiung
    Public Function Addnew(ByVal Mact As String, ByVal Tenct As String, ByVal TKno As String, ByVal TKco As String, ByVal kieu As Byte) As Boolean
        Dim Cm As New SqlCommand
        Cm.Connection = CnnKetoan
        ' Pro_DMdoi_ung is the only procedure behind Addnew, Update and Delete. The parameter set
        ' each method adds is all that tells the three calls apart here.
        Cm.CommandText = "Pro_DMdoi_ung"
        Cm.CommandType = CommandType.StoredProcedure
        Dim Par1 As New SqlParameter
        Par1.ParameterName = "@Mact"
        Par1.DbType = DbType.String
        Par1.Direction = ParameterDirection.Input
        ' A string left as Nothing is not sent as DBNull, so the procedure treats @Mact as not
        ' supplied.
        Par1.Value = Mact
        Cm.Parameters.Add(Par1)

        Dim Par2 As New SqlParameter
        Par2.ParameterName = "@Tenct"
        Par2.DbType = DbType.String
        Par2.Direction = ParameterDirection.Input
        Par2.Value = Tenct
        Cm.Parameters.Add(Par2)

        Dim Par3 As New SqlParameter
        Par3.ParameterName = "@TKno"
        Par3.DbType = DbType.String
        Par3.Direction = ParameterDirection.Input
        ' TKno and TKco are passed through exactly as given. Nothing here checks that they differ,
        ' that they exist, or that they are non-empty.
        Par3.Value = TKno
        Cm.Parameters.Add(Par3)

        Dim Par4 As New SqlParameter
        Par4.ParameterName = "@TKco"
        Par4.DbType = DbType.String
        Par4.Direction = ParameterDirection.Input
        Par4.Value = TKco
        Cm.Parameters.Add(Par4)

        ' A Byte (0 to 255) always fits the Int16 parameter, so no overflow can occur here.
        Dim Par6 As New SqlParameter
        Par6.ParameterName = "@Kieu"
        Par6.DbType = DbType.Int16
        Par6.Direction = ParameterDirection.Input
        Par6.Value = kieu
        Cm.Parameters.Add(Par6)

        ' SqlClient binds stored-procedure parameters by name, so the order of the Add calls does
        ' not matter.
        Dim Par5 As New SqlParameter
        Par5.ParameterName = "@check"
        Par5.DbType = DbType.Boolean
        Par5.Direction = ParameterDirection.Output
        Cm.Parameters.Add(Par5)
        ' Running the procedure and reading the flag share one Try, so a database error and a
        ' missing flag both end in the same message-box path.
        Try
            Cm.ExecuteNonQuery()
            ' If the procedure leaves @check unset, Value is DBNull and CBool throws. The Catch
            ' then shows the error and the result stays False.
            Addnew = CBool(Cm.Parameters("@check").Value)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    Public Function Update(ByVal Mact As String, ByVal Tenct As String, ByVal TKno As String, ByVal TKco As String, ByVal Kieu As Byte, ByVal id As Short) As Boolean
        Dim Cm As New SqlCommand
        Cm.Connection = CnnKetoan
        Cm.CommandText = "Pro_DMdoi_ung"
        Cm.CommandType = CommandType.StoredProcedure
        Dim Par1 As New SqlParameter
        Par1.ParameterName = "@Mact"
        Par1.DbType = DbType.String
        Par1.Direction = ParameterDirection.Input
        Par1.Value = Mact
        Cm.Parameters.Add(Par1)

        Dim Par2 As New SqlParameter
        Par2.ParameterName = "@Tenct"
        Par2.DbType = DbType.String
        Par2.Direction = ParameterDirection.Input
        Par2.Value = Tenct
        Cm.Parameters.Add(Par2)

        Dim Par3 As New SqlParameter
        Par3.ParameterName = "@TKno"
        Par3.DbType = DbType.String
        Par3.Direction = ParameterDirection.Input
        Par3.Value = TKno
        Cm.Parameters.Add(Par3)

        Dim Par4 As New SqlParameter
        Par4.ParameterName = "@TKco"
        Par4.DbType = DbType.String
        Par4.Direction = ParameterDirection.Input
        Par4.Value = TKco
        Cm.Parameters.Add(Par4)

        ' Only Update adds @ID, so this is the one call where the procedure receives both the code
        ' @Mact and a row identifier.
        Dim Par6 As New SqlParameter
        Par6.ParameterName = "@ID"
        Par6.DbType = DbType.Int16
        Par6.Direction = ParameterDirection.Input
        Par6.Value = id
        Cm.Parameters.Add(Par6)

        Dim Par7 As New SqlParameter
        Par7.ParameterName = "@Kieu"
        Par7.DbType = DbType.Int16
        Par7.Direction = ParameterDirection.Input
        Par7.Value = Kieu
        Cm.Parameters.Add(Par7)

        Dim Par5 As New SqlParameter
        Par5.ParameterName = "@check"
        Par5.DbType = DbType.Boolean
        Par5.Direction = ParameterDirection.Output
        Cm.Parameters.Add(Par5)
        ' As an example, if the procedure sets @check to 0, Update returns False with no message
        ' box. If CnnKetoan is closed, ExecuteNonQuery throws InvalidOperationException, the
        ' message is shown, and the result is again False.
        Try
            Cm.ExecuteNonQuery()
            Update = CBool(Cm.Parameters("@check").Value)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    Public Function Delete(ByVal Mact As String, ByVal kieu As Byte) As Boolean
        Dim Cm As New SqlCommand
        Cm.Connection = CnnKetoan
        Cm.CommandText = "Pro_DMdoi_ung"
        Cm.CommandType = CommandType.StoredProcedure
        Dim Par1 As New SqlParameter
        Par1.ParameterName = "@Mact"
        Par1.DbType = DbType.String
        Par1.Direction = ParameterDirection.Input
        Par1.Value = Mact
        Cm.Parameters.Add(Par1)
        Dim Par4 As New SqlParameter
        Par4.ParameterName = "@Kieu"
        Par4.DbType = DbType.Int16
        Par4.Direction = ParameterDirection.Input
        Par4.Value = kieu
        Cm.Parameters.Add(Par4)
        Dim Par2 As New SqlParameter
        Par2.ParameterName = "@check"
        Par2.DbType = DbType.Boolean
        Par2.Direction = ParameterDirection.Output
        Cm.Parameters.Add(Par2)
        ' There is no retry here. A failure shows the message once, and Delete keeps its default
        ' False.
        Try
            Cm.ExecuteNonQuery()
            Delete = CBool(Cm.Parameters("@check").Value)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
End Class
