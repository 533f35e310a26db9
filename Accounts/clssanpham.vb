Imports System.Data.SqlClient
''' <summary>
''' Products (San_pham) through procedure Pro_sanpham: Kieu 1 adds, 2 edits the row ID, 3 deletes
''' by code. Mavach is the barcode (column Barcode), Toithieu the minimum stock ("" = 0).
''' Addnew and Update return True when the code is already taken.
''' </summary>
Public Class clssanpham
    Inherits ClsDanhMuc

    Public Sub New()
        ' Hands the procedure name and the name of its key parameter to ClsDanhMuc.
        MyBase.New("Pro_sanpham", "@Masp")
    End Sub

    Public Function Addnew(ByVal Masp As String, ByVal Manhom As String, ByVal Tensp As String, ByVal DonVT As String, ByVal Mota As String, ByVal BH As Object, ByVal Mahanghoa As String, ByVal Mavach As String, ByVal Toithieu As String, ByVal Kieu As Integer) As Boolean
        ' Addnew and Update differ only in the ID passed on: Nothing here, the row ID in Update.
        Return Luu(Masp, Manhom, Tensp, DonVT, Mota, BH, Mahanghoa, Mavach, Toithieu, Kieu, Nothing)
    End Function

    Public Function Update(ByVal Masp As String, ByVal Manhom As String, ByVal Tensp As String, ByVal DonVT As String, ByVal Mota As String, ByVal BH As Object, ByVal Mahanghoa As String, ByVal Mavach As String, ByVal Toithieu As String, ByVal Kieu As Integer, ByVal ID As Integer) As Boolean
        Return Luu(Masp, Manhom, Tensp, DonVT, Mota, BH, Mahanghoa, Mavach, Toithieu, Kieu, ID)
    End Function

    Private Function Luu(ByVal Masp As String, ByVal Manhom As String, ByVal Tensp As String, ByVal DonVT As String, ByVal Mota As String, ByVal BH As Object, ByVal Mahanghoa As String, ByVal Mavach As String, ByVal Toithieu As String, ByVal Kieu As Integer, ByVal ID As Object) As Boolean
        ' Lenh from the base class builds the command from the code, the kind and the ID. Only the
        ' product columns are added here.
        Dim cmd As SqlCommand = Lenh(Masp, Kieu, ID)
        cmd.Parameters.Add("@Manhom", SqlDbType.NVarChar).Value = Manhom
        cmd.Parameters.Add("@Tensp", SqlDbType.NVarChar).Value = Tensp
        cmd.Parameters.Add("@DonVT", SqlDbType.NVarChar).Value = DonVT
        cmd.Parameters.Add("@Mota", SqlDbType.NVarChar).Value = Mota
        ' Nothing and "" both become NULL; any other value is sent as given.
        cmd.Parameters.Add("@BH", SqlDbType.NVarChar).Value = IIf(BH Is Nothing OrElse BH & "" = "", DBNull.Value, BH)
        cmd.Parameters.Add("@Mahanghoa", SqlDbType.NVarChar).Value = Mahanghoa
        cmd.Parameters.Add("@Mavach", SqlDbType.NVarChar).Value = Mavach
        ' Val reads "." as the decimal point whatever the culture, and returns 0 for empty text.
        ' It takes only the leading number, so "15abc" gives 15.
        cmd.Parameters.Add("@SL_Toithieu", SqlDbType.Float).Value = Val(Chuanhoa(Toithieu))
        Return Ghi(cmd)
    End Function
End Class
