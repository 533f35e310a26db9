''' <summary>
''' The logged-in user (MdlCommon.clsLoginObj), filled by the login from Nguoi_Su_Dung.
''' </summary>
Public Class clsLogin
    Public strUsername As String = ""
    ''' <summary>
    ''' Ma_nhom of the user's group; "Admin" has every right.
    ''' </summary>
    Public strGroup As String = ""
    Public Quyenadmin As Boolean = False
    ''' <summary>
    ''' May change the date of a voucher.
    ''' </summary>
    Public Quyensuangay As Boolean = False
    Public strKhoMacDinh As String = ""
End Class
