Imports System.Data.SqlClient
''' <summary>
''' Product groups (Nhom_SP) through procedure Pro_NhomSP: Kieu 1 adds, 2 edits the row ID, 3
''' deletes by code. Adddnew and Update return True when the code is already taken.
''' </summary>
Public Class ClsNhomSP
    Inherits ClsDanhMuc

    Public Sub New()
        MyBase.New("Pro_NhomSP", "@Manhom")
    End Sub

    Public Function Adddnew(ByVal Ma As String, ByVal Ten As String, ByVal Mota As String, ByVal Kieu As Integer) As Boolean
        Return Luu(Ma, Ten, Mota, Kieu, Nothing)
    End Function

    Public Function Update(ByVal Ma As String, ByVal Ten As String, ByVal Mota As String, ByVal Kieu As Integer, ByVal ID As Integer) As Boolean
        Return Luu(Ma, Ten, Mota, Kieu, ID)
    End Function

    Private Function Luu(ByVal Ma As String, ByVal Ten As String, ByVal Mota As String, ByVal Kieu As Integer, ByVal ID As Object) As Boolean
        Dim cmd As SqlCommand = Lenh(Ma, Kieu, ID)
        cmd.Parameters.Add("@Tennhom", SqlDbType.NVarChar).Value = Ten
        cmd.Parameters.Add("@Mota", SqlDbType.NVarChar).Value = Mota
        Return Ghi(cmd)
    End Function
End Class
