Imports System.Data.SqlClient
''' <summary>
''' Maintains the stock receipt/issue catalog through the single procedure Pro_DMXuatNhap. Each
''' method needs CnnKetoan open, and any failure is only shown in a message box.
''' </summary>
Public Class ClsDMXuatNhap
    Public Function Adddnew(ByVal MaXn As String, ByVal Tenloai As String, ByVal Loai As Boolean, ByVal tinhgiamoi As Boolean, ByVal Kieu As Byte) As Boolean
        Dim Cm As New SqlCommand
        Cm.Connection = CnnKetoan
        ' Pro_DMXuatNhap serves Adddnew, Update and Delete alike. On this side the three calls
        ' differ only in which parameters each one supplies.
        Cm.CommandText = "Pro_DMXuatNhap"
        Cm.CommandType = CommandType.StoredProcedure
        Dim Par1 As New SqlParameter
        Par1.ParameterName = "@MaXn"
        ' DbType.String sends the value as nvarchar, and the size is taken from the string's
        ' length because none is set here.
        Par1.DbType = DbType.String
        Par1.Direction = ParameterDirection.Input
        Par1.Value = MaXn
        Cm.Parameters.Add(Par1)
        Dim Par2 As New SqlParameter
        Par2.ParameterName = "@Tenloai"
        Par2.DbType = DbType.String
        Par2.Direction = ParameterDirection.Input
        Par2.Value = Tenloai
        Cm.Parameters.Add(Par2)
        Dim Par3 As New SqlParameter
        ' Sent as bit; DbType.Boolean maps True/False to 1/0.
        Par3.ParameterName = "@loai"
        Par3.DbType = DbType.Boolean
        Par3.Direction = ParameterDirection.Input
        Par3.Value = Loai
        Cm.Parameters.Add(Par3)
        Dim Par6 As New SqlParameter
        Par6.ParameterName = "@tinhgiamoi"
        Par6.DbType = DbType.Boolean
        Par6.Direction = ParameterDirection.Input
        Par6.Value = tinhgiamoi
        Cm.Parameters.Add(Par6)
        Dim Par5 As New SqlParameter
        Par5.ParameterName = "@Kieu"
        ' Kieu comes in as a Byte and goes out as smallint, so every value from 0 to 255 passes
        ' through with no range check on this side.
        Par5.DbType = DbType.Int16
        Par5.Direction = ParameterDirection.Input
        Par5.Value = Kieu
        Cm.Parameters.Add(Par5)
        Dim Par4 As New SqlParameter
        Par4.ParameterName = "@Check"
        Par4.DbType = DbType.Boolean
        ' It is declared Output rather than InputOutput, so nothing is sent in for @Check, and its
        ' returned value depends only on what the procedure assigns.
        Par4.Direction = ParameterDirection.Output
        Cm.Parameters.Add(Par4)
        Try
            ' Output values are filled in only after the procedure has finished, which is why
            ' @Check is read after this call and not before.
            Cm.ExecuteNonQuery()
            ' An unset @Check comes back as DBNull, so CBool throws and the Catch shows the
            ' message.
            Adddnew = CBool(Cm.Parameters("@Check").Value)
        Catch ex As Exception
            ' The exception is not rethrown, so the caller only sees False after the message box
            ' closes.
            MsgBox(ex.Message.ToString)
        End Try
    End Function
    Public Function Update(ByVal MaXn As String, ByVal Tenloai As String, ByVal Loai As Boolean, ByVal tinhgiamoi As Boolean, ByVal Kieu As Byte, ByVal ID As Short) As Boolean
        Dim Cm As New SqlCommand
        Cm.Connection = CnnKetoan
        Cm.CommandText = "Pro_DMXuatNhap"
        Cm.CommandType = CommandType.StoredProcedure
        Dim Par1 As New SqlParameter
        Par1.ParameterName = "@MaXn"
        Par1.DbType = DbType.String
        Par1.Direction = ParameterDirection.Input
        Par1.Value = MaXn
        Cm.Parameters.Add(Par1)
        Dim Par2 As New SqlParameter
        Par2.ParameterName = "@Tenloai"
        Par2.DbType = DbType.String
        Par2.Direction = ParameterDirection.Input
        Par2.Value = Tenloai
        Cm.Parameters.Add(Par2)
        ' AddWithValue infers SqlDbType.Bit from the Boolean argument. This gives the same type as
        ' the explicit DbType.Boolean used in Adddnew.
        Cm.Parameters.AddWithValue("@loai", Loai)
        Cm.Parameters.AddWithValue("@tinhgiamoi", tinhgiamoi)
        Dim Par5 As New SqlParameter
        Par5.ParameterName = "@Kieu"
        Par5.DbType = DbType.Int16
        Par5.Direction = ParameterDirection.Input
        Par5.Value = Kieu
        Cm.Parameters.Add(Par5)
        ' A Short matches DbType.Int16 with no conversion.
        Dim Par6 As New SqlParameter
        Par6.ParameterName = "@ID"
        Par6.DbType = DbType.Int16
        Par6.Direction = ParameterDirection.Input
        Par6.Value = ID
        Cm.Parameters.Add(Par6)
        Dim Par4 As New SqlParameter
        Par4.ParameterName = "@Check"
        Par4.DbType = DbType.Boolean
        Par4.Direction = ParameterDirection.Output
        Cm.Parameters.Add(Par4)
        Try
            Cm.ExecuteNonQuery()
            ' CBool returns a Boolean output unchanged, so a procedure that sets @Check to 1
            ' yields True and 0 yields False.
            Update = CBool(Cm.Parameters("@Check").Value)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    Public Function Delete(ByVal MaXn As String, ByVal Kieu As Byte) As Boolean
        Dim Cm As New SqlCommand
        Cm.Connection = CnnKetoan
        Cm.CommandText = "Pro_DMXuatNhap"
        Cm.CommandType = CommandType.StoredProcedure
        Dim Par1 As New SqlParameter
        Par1.ParameterName = "@MaXn"
        Par1.DbType = DbType.String
        Par1.Direction = ParameterDirection.Input
        Par1.Value = MaXn
        Cm.Parameters.Add(Par1)
        Dim Par4 As New SqlParameter
        Par4.ParameterName = "@Kieu"
        Par4.DbType = DbType.Int16
        Par4.Direction = ParameterDirection.Input
        Par4.Value = Kieu
        Cm.Parameters.Add(Par4)
        ' Parameters are matched by name, so @Check may be added after the inputs.
        Dim Par3 As New SqlParameter
        Par3.ParameterName = "@Check"
        Par3.DbType = DbType.Boolean
        Par3.Direction = ParameterDirection.Output
        Cm.Parameters.Add(Par3)
        Try
            Cm.ExecuteNonQuery()
            Delete = CBool(Cm.Parameters("@Check").Value)
        Catch ex As Exception
            ' A failure here, such as a closed CnnKetoan, shows the message and leaves Delete
            ' returning False.
            MsgBox(ex.Message)
        End Try
    End Function
End Class
