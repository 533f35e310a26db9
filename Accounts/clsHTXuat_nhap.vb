' Declares a class with no members, so its instances carry no state or behavior.
Imports System.Data.SqlClient
Public Class clsHTXuat_nhap

End Class
