' Reads the logo column of Ten_menu_Baocao over the shared CnnKetoan connection and returns it as
' bytes.
Imports System.Data.SqlClient
Public Class clsImage
    Function display() As Byte()
        Dim strEx As String = "select logo from Ten_menu_Baocao"
        Dim cmd As New SqlCommand(strEx, CnnKetoan)
        Return cmd.ExecuteScalar
    End Function
End Class
