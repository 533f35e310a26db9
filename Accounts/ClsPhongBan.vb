Imports System.Data.SqlClient
''' <summary>
''' Departments (Phong_Ban) through procedure Pro_Phongban: Kieu 1 adds, 2 edits the row ID, 3
''' deletes by code. Adddnew and Update return True when the code is already taken.
''' </summary>
Public Class ClsPhongBan
    Inherits ClsDanhMuc

    Public Sub New()
        MyBase.New("Pro_Phongban", "@Maphong")
    End Sub

    Public Function Adddnew(ByVal Ma As String, ByVal Ten As String, ByVal GhiChu As String, ByVal Kieu As Integer) As Boolean
        Return Luu(Ma, Ten, GhiChu, Kieu, Nothing)
    End Function

    Public Function Update(ByVal Ma As String, ByVal Ten As String, ByVal GhiChu As String, ByVal Kieu As Integer, ByVal ID As Integer) As Boolean
        Return Luu(Ma, Ten, GhiChu, Kieu, ID)
    End Function

    Private Function Luu(ByVal Ma As String, ByVal Ten As String, ByVal GhiChu As String, ByVal Kieu As Integer, ByVal ID As Object) As Boolean
        Dim cmd As SqlCommand = Lenh(Ma, Kieu, ID)
        cmd.Parameters.Add("@Tenphong", SqlDbType.NVarChar).Value = Ten
        cmd.Parameters.Add("@GhiChu", SqlDbType.NVarChar).Value = GhiChu
        Return Ghi(cmd)
    End Function
End Class
