Imports System.Data.SqlClient
''' <summary>
''' Receipt/payment types (DM_Thu_Chi) through procedure Pro_DMThuChi: Kieu 1 adds, 2 edits the
''' row ID, 3 deletes by code. Maloai is the group of TB_LoaiTC (column Kieu), Congno 1 when the
''' type counts in debts, BH when it belongs to warranty. Adddnew and Update return True when the
''' code is already taken.
''' </summary>
Public Class ClsDMThuChi
    Public Function Adddnew(ByVal Ma As String, ByVal Ten As String, ByVal Thu As Boolean, ByVal Maloai As String, ByVal Congno As Integer, ByVal BH As Boolean, ByVal Kieu As Integer) As Boolean
        Return Luu(Ma, Ten, Thu, Maloai, Congno, BH, Kieu, Nothing)
    End Function

    Public Function Update(ByVal Ma As String, ByVal Ten As String, ByVal Thu As Boolean, ByVal Maloai As String, ByVal Congno As Integer, ByVal BH As Boolean, ByVal Kieu As Integer, ByVal ID As Integer) As Boolean
        Return Luu(Ma, Ten, Thu, Maloai, Congno, BH, Kieu, ID)
    End Function

    Public Function Delete(ByVal Ma As String, ByVal Kieu As Integer) As Boolean
        Dim cmd As SqlCommand = Lenh(Ma, Kieu)
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    Private Function Luu(ByVal Ma As String, ByVal Ten As String, ByVal Thu As Boolean, ByVal Maloai As String, ByVal Congno As Integer, ByVal BH As Boolean, ByVal Kieu As Integer, ByVal ID As Object) As Boolean
        Dim cmd As SqlCommand = Lenh(Ma, Kieu)
        cmd.Parameters.Add("@TenloaiTC", SqlDbType.NVarChar).Value = Ten
        cmd.Parameters.Add("@loai", SqlDbType.Bit).Value = Thu
        cmd.Parameters.Add("@Maloai", SqlDbType.NVarChar).Value = Maloai
        cmd.Parameters.Add("@Congno", SqlDbType.Bit).Value = Congno
        cmd.Parameters.Add("@BH", SqlDbType.Bit).Value = BH
        If ID IsNot Nothing Then cmd.Parameters.Add("@ID", SqlDbType.Int).Value = ID
        Try
            cmd.ExecuteNonQuery()
            Return cmd.Parameters("@Check").Value
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    Private Function Lenh(ByVal Ma As String, ByVal Kieu As Integer) As SqlCommand
        Dim cmd As New SqlCommand("Pro_DMThuChi", CnnKetoan)
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.Add("@MaTC", SqlDbType.NVarChar).Value = Ma
        cmd.Parameters.Add("@Kieu", SqlDbType.TinyInt).Value = Kieu
        cmd.Parameters.Add("@Check", SqlDbType.Bit).Direction = ParameterDirection.Output
        Return cmd
    End Function
End Class
