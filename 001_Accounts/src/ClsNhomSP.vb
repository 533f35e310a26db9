Imports System.Data.SqlClient
''' <summary>
''' Product groups (Nhom_SP) through procedure Pro_NhomSP: Kieu 1 adds, 2 edits the row ID, 3
''' deletes by code. Adddnew and Update return True when the code is already taken.
''' </summary>
Public Class ClsNhomSP
    Public Function Adddnew(ByVal Ma As String, ByVal Ten As String, ByVal Mota As String, ByVal Kieu As Integer) As Boolean
        Return Luu(Ma, Ten, Mota, Kieu, Nothing)
    End Function

    Public Function Update(ByVal Ma As String, ByVal Ten As String, ByVal Mota As String, ByVal Kieu As Integer, ByVal ID As Integer) As Boolean
        Return Luu(Ma, Ten, Mota, Kieu, ID)
    End Function

    Public Function Delete(ByVal Ma As String, ByVal Kieu As Integer) As Boolean
        Dim cmd As SqlCommand = Lenh(Ma, Kieu)
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    Private Function Luu(ByVal Ma As String, ByVal Ten As String, ByVal Mota As String, ByVal Kieu As Integer, ByVal ID As Object) As Boolean
        Dim cmd As SqlCommand = Lenh(Ma, Kieu)
        cmd.Parameters.Add("@Tennhom", SqlDbType.NVarChar).Value = Ten
        cmd.Parameters.Add("@Mota", SqlDbType.NVarChar).Value = Mota
        If ID IsNot Nothing Then cmd.Parameters.Add("@ID", SqlDbType.Int).Value = ID
        Try
            cmd.ExecuteNonQuery()
            Return cmd.Parameters("@Check").Value
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    Private Function Lenh(ByVal Ma As String, ByVal Kieu As Integer) As SqlCommand
        Dim cmd As New SqlCommand("Pro_NhomSP", CnnKetoan)
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.Add("@Manhom", SqlDbType.NVarChar).Value = Ma
        cmd.Parameters.Add("@Kieu", SqlDbType.TinyInt).Value = Kieu
        cmd.Parameters.Add("@Check", SqlDbType.Bit).Direction = ParameterDirection.Output
        Return cmd
    End Function
End Class
