Imports System.Data.SqlClient
''' <summary>
''' Trading partners (Don_Vi) through procedure Pro_DonVi: Kieu 1 adds, 2 edits the row ID, 3
''' deletes by code. Adddnew and Update return True when the code or the short name is already
''' taken (nothing is then written).
''' </summary>
Public Class ClsThemDonVi
    Inherits ClsDanhMuc

    Public Sub New()
        MyBase.New("Pro_DonVi", "@MaDV")
    End Sub

    Public Function Adddnew(ByVal Ma As String, ByVal Tenvt As String, ByVal Ten As String, ByVal DiaChi As String, ByVal Tel As String, ByVal Fax As String, ByVal Email As String, ByVal Khoano As Boolean, ByVal Capkh As Short, ByVal Hanmucno As Double, ByVal Kieu As Integer) As Boolean
        Return Luu(Ma, Tenvt, Ten, DiaChi, Tel, Fax, Email, Khoano, Capkh, Hanmucno, Kieu, Nothing)
    End Function

    Public Function Update(ByVal Ma As String, ByVal Tenvt As String, ByVal Ten As String, ByVal DiaChi As String, ByVal Tel As String, ByVal Fax As String, ByVal Email As String, ByVal Khoano As Boolean, ByVal Capkh As Short, ByVal Hanmucno As Double, ByVal Kieu As Integer, ByVal ID As Integer) As Boolean
        Return Luu(Ma, Tenvt, Ten, DiaChi, Tel, Fax, Email, Khoano, Capkh, Hanmucno, Kieu, ID)
    End Function

    ''' <summary>
    ''' The next unit code: the highest numeric Madv plus one, 10 for the first unit.
    ''' </summary>
    Public Function Lay_ma_Donvi() As String
        Dim ma As Long = 9
        For Each r As DataRow In Load_DataTable("SELECT Madv FROM Don_Vi", CnnKetoan).Rows
            If IsNumeric(r("Madv")) AndAlso CLng(r("Madv")) > ma Then ma = CLng(r("Madv"))
        Next
        Return CStr(ma + 1)
    End Function

    Private Function Luu(ByVal Ma As String, ByVal Tenvt As String, ByVal Ten As String, ByVal DiaChi As String, ByVal Tel As String, ByVal Fax As String, ByVal Email As String, ByVal Khoano As Boolean, ByVal Capkh As Short, ByVal Hanmucno As Double, ByVal Kieu As Integer, ByVal ID As Object) As Boolean
        Dim cmd As SqlCommand = Lenh(Ma, Kieu, ID)
        cmd.Parameters.Add("@Tenvt", SqlDbType.NVarChar).Value = Tenvt
        cmd.Parameters.Add("@TenDV", SqlDbType.NVarChar).Value = Ten
        cmd.Parameters.Add("@DiaChi", SqlDbType.NVarChar).Value = DiaChi
        cmd.Parameters.Add("@Tel", SqlDbType.NVarChar).Value = Tel
        cmd.Parameters.Add("@Fax", SqlDbType.NVarChar).Value = Fax
        cmd.Parameters.Add("@Email", SqlDbType.NVarChar).Value = Email
        cmd.Parameters.Add("@Khoano", SqlDbType.Bit).Value = Khoano
        cmd.Parameters.Add("@Capkh", SqlDbType.Int).Value = Capkh
        cmd.Parameters.Add("@Hanmucno", SqlDbType.Float).Value = Hanmucno
        Return Ghi(cmd)
    End Function
End Class
