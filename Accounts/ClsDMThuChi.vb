Imports System.Data.SqlClient
''' <summary>
''' Receipt/payment types (DM_Thu_Chi) through procedure Pro_DMThuChi: Kieu 1 adds, 2 edits the
''' row ID, 3 deletes by code. Maloai is the group of TB_LoaiTC (column Kieu), Congno 1 when the
''' type counts in debts, BH when it belongs to warranty. Adddnew and Update return True when the
''' code is already taken.
''' </summary>
Public Class ClsDMThuChi
    Inherits ClsDanhMuc

    Public Sub New()
        MyBase.New("Pro_DMThuChi", "@MaTC")
    End Sub

    Public Function Adddnew(ByVal Ma As String, ByVal Ten As String, ByVal Thu As Boolean, ByVal Maloai As String, ByVal Congno As Integer, ByVal BH As Boolean, ByVal Kieu As Integer) As Boolean
        Return Luu(Ma, Ten, Thu, Maloai, Congno, BH, Kieu, Nothing)
    End Function

    Public Function Update(ByVal Ma As String, ByVal Ten As String, ByVal Thu As Boolean, ByVal Maloai As String, ByVal Congno As Integer, ByVal BH As Boolean, ByVal Kieu As Integer, ByVal ID As Integer) As Boolean
        Return Luu(Ma, Ten, Thu, Maloai, Congno, BH, Kieu, ID)
    End Function

    Private Function Luu(ByVal Ma As String, ByVal Ten As String, ByVal Thu As Boolean, ByVal Maloai As String, ByVal Congno As Integer, ByVal BH As Boolean, ByVal Kieu As Integer, ByVal ID As Object) As Boolean
        Dim cmd As SqlCommand = Lenh(Ma, Kieu, ID)
        cmd.Parameters.Add("@TenloaiTC", SqlDbType.NVarChar).Value = Ten
        cmd.Parameters.Add("@loai", SqlDbType.Bit).Value = Thu
        cmd.Parameters.Add("@Maloai", SqlDbType.NVarChar).Value = Maloai
        cmd.Parameters.Add("@Congno", SqlDbType.Bit).Value = Congno
        cmd.Parameters.Add("@BH", SqlDbType.Bit).Value = BH
        Return Ghi(cmd)
    End Function
End Class
