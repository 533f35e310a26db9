' Runs a prepared SqlCommand as a stored procedure on a caller-supplied connection, returning
' either one output parameter's value or a filled DataTable. Both methods open the connection only
' when it is Closed or Broken and never close it, so one connection stays open across calls.
Imports System.Data.SqlClient
Public Class DataAccessLayer

  ''' <summary>
  ''' value names the output parameter read after execution; it must already be on cmd or the
  ''' indexer throws.
  ''' </summary>
  Public Shared Function ExecuteCommand(ByVal cnn As SqlConnection, ByVal cmd As SqlClient.SqlCommand, ByVal query As String, ByVal value As String) As Object
    If (cnn.State = ConnectionState.Broken) Or (cnn.State = ConnectionState.Closed) Then
      cnn.Open()
    End If
    cmd.Connection = cnn
    cmd.CommandText = query
    cmd.CommandType = CommandType.StoredProcedure
    cmd.ExecuteNonQuery()
    Return cmd.Parameters(value).Value
  End Function
  Public Shared Function GetDataTable(ByVal cnn As SqlConnection, ByVal cmd As SqlClient.SqlCommand, ByVal query As String) As DataTable
    If (cnn.State = ConnectionState.Broken) Or (cnn.State = ConnectionState.Closed) Then
      cnn.Open()
    End If
    cmd.Connection = cnn
    cmd.CommandText = query
    cmd.CommandType = CommandType.StoredProcedure
    Dim da As New SqlDataAdapter(cmd)
    Dim dt As New DataTable
    ' Fill leaves an already open connection open, the same as ExecuteCommand does.
    da.Fill(dt)
    Return dt
  End Function

End Class
