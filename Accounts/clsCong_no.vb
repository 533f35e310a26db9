' Declares a class with no members; only the SQL client namespace is imported.
Imports System.Data.SqlClient
Public Class clsCong_no

End Class
