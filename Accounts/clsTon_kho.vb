Public Class clsTon_kho

    Public Function Addnew(ByVal Makho As String, ByVal Masp As String, ByVal Ngay As Date, ByVal tondau As Long, ByVal Nhap As Long, ByVal Xuat As Long, ByVal toncuoi As Long, ByVal kieu As Byte) As Boolean
        Dim cmd As New SqlClient.SqlCommand

        ' The command only borrows CnnKetoan and neither opens nor closes it, so ExecuteNonQuery
        ' throws if the connection is not already open, and that error ends in the Catch below.
        cmd.Connection = CnnKetoan
        cmd.CommandText = "Pro_Ton_Kho"
        cmd.CommandType = CommandType.StoredProcedure

        '================================================Makho===========================================================
        Dim para As New SqlClient.SqlParameter
        ' With CommandType.StoredProcedure, SqlClient binds parameters by name, so each name must
        ' match a parameter declared by Pro_Ton_Kho, while the order of the Add calls does not
        ' matter.
        para.ParameterName = "@Makho"
        para.DbType = DbType.String
        para.Direction = ParameterDirection.Input
        para.Value = Makho
        cmd.Parameters.Add(para)
        '================================================Masp===========================================================
        Dim para1 As New SqlClient.SqlParameter
        para1.ParameterName = "@Masp"
        para1.DbType = DbType.String
        para1.Direction = ParameterDirection.Input
        para1.Value = Masp
        cmd.Parameters.Add(para1)
        '================================================Ngay===========================================================
        Dim para2 As New SqlClient.SqlParameter
        para2.ParameterName = "@Ngay"
        para2.DbType = DbType.Date
        para2.Direction = ParameterDirection.Input
        ' .Date drops the time of day, so a value taken at 14:30 is sent as midnight of the same
        ' day.
        para2.Value = Ngay.Date
        cmd.Parameters.Add(para2)
        '================================================tondau===========================================================
        Dim para7 As New SqlClient.SqlParameter
        para7.ParameterName = "@tondau"
        ' The quantities go as Int64, which carries the full range of a VB Long without narrowing.
        para7.DbType = DbType.Int64
        para7.Direction = ParameterDirection.Input
        para7.Value = tondau
        cmd.Parameters.Add(para7)
        Dim para3 As New SqlClient.SqlParameter
        para3.ParameterName = "@Nhap"
        para3.DbType = DbType.Int64
        para3.Direction = ParameterDirection.Input
        para3.Value = Nhap
        cmd.Parameters.Add(para3)
        '================================================Xuat===========================================================
        Dim para4 As New SqlClient.SqlParameter
        para4.ParameterName = "@xuat"
        para4.DbType = DbType.Int64
        para4.Direction = ParameterDirection.Input
        para4.Value = Xuat
        cmd.Parameters.Add(para4)
        '================================================toncuoi===========================================================
        Dim para5 As New SqlClient.SqlParameter
        para5.ParameterName = "@toncuoi"
        para5.DbType = DbType.Int64
        para5.Direction = ParameterDirection.Input
        para5.Value = toncuoi
        cmd.Parameters.Add(para5)
        Dim para6 As New SqlClient.SqlParameter
        para6.ParameterName = "@kieu"
        para6.DbType = DbType.Byte
        para6.Direction = ParameterDirection.Input
        para6.Value = kieu
        cmd.Parameters.Add(para6)
        Dim check As New SqlClient.SqlParameter
        ' @check is output only and holds no value until ExecuteNonQuery has returned, which is
        ' why it is read after that call.
        check.ParameterName = "@check"
        check.DbType = DbType.Boolean
        check.Direction = ParameterDirection.Output
        cmd.Parameters.Add(check)
        Try
            cmd.ExecuteNonQuery()
            ' Value is an Object that is converted implicitly to Boolean. A DBNull here cannot
            ' convert and throws, which lands in the Catch, so the caller gets False.
            Return cmd.Parameters("@check").Value
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    Public Function Update(ByVal Makho As String, ByVal Masp As String, ByVal Ngay As Date, ByVal tondau As Long, ByVal Nhap As Long, ByVal Xuat As Long, ByVal toncuoi As Long, ByVal ID As Short, ByVal kieu As Byte) As Boolean
        Dim cmd As New SqlClient.SqlCommand

        cmd.Connection = CnnKetoan
        cmd.CommandText = "Pro_Ton_Kho"
        cmd.CommandType = CommandType.StoredProcedure

        '================================================Makho===========================================================
        Dim para As New SqlClient.SqlParameter
        para.ParameterName = "@Makho"
        para.DbType = DbType.String
        para.Direction = ParameterDirection.Input
        para.Value = Makho
        cmd.Parameters.Add(para)
        '================================================Masp===========================================================
        Dim para1 As New SqlClient.SqlParameter
        para1.ParameterName = "@Masp"
        para1.DbType = DbType.String
        para1.Direction = ParameterDirection.Input
        para1.Value = Masp
        cmd.Parameters.Add(para1)
        '================================================Ngay===========================================================
        Dim para2 As New SqlClient.SqlParameter
        para2.ParameterName = "@Ngay"
        para2.DbType = DbType.Date
        para2.Direction = ParameterDirection.Input
        ' Unlike Addnew, Ngay is passed as given, without .Date, so any time part stays in the
        ' parameter value.
        para2.Value = Ngay
        cmd.Parameters.Add(para2)
        '================================================tondau===========================================================
        Dim para7 As New SqlClient.SqlParameter
        para7.ParameterName = "@tondau"
        para7.DbType = DbType.Int64
        para7.Direction = ParameterDirection.Input
        para7.Value = tondau
        cmd.Parameters.Add(para7)
        Dim para3 As New SqlClient.SqlParameter
        para3.ParameterName = "@Nhap"
        para3.DbType = DbType.Int64
        para3.Direction = ParameterDirection.Input
        para3.Value = Nhap
        cmd.Parameters.Add(para3)
        '================================================Xuat===========================================================
        Dim para4 As New SqlClient.SqlParameter
        para4.ParameterName = "@xuat"
        para4.DbType = DbType.Int64
        para4.Direction = ParameterDirection.Input
        para4.Value = Xuat
        cmd.Parameters.Add(para4)
        '================================================toncuoi===========================================================
        Dim para5 As New SqlClient.SqlParameter
        para5.ParameterName = "@toncuoi"
        para5.DbType = DbType.Int64
        para5.Direction = ParameterDirection.Input
        para5.Value = toncuoi
        cmd.Parameters.Add(para5)
        '================================================ID===========================================================
        Dim para8 As New SqlClient.SqlParameter
        para8.ParameterName = "@ID"
        para8.DbType = DbType.Int16
        para8.Direction = ParameterDirection.Input
        para8.Value = ID
        cmd.Parameters.Add(para8)
        Dim para6 As New SqlClient.SqlParameter
        para6.ParameterName = "@kieu"
        para6.DbType = DbType.Byte
        para6.Direction = ParameterDirection.Input
        para6.Value = kieu
        cmd.Parameters.Add(para6)
        Dim check As New SqlClient.SqlParameter
        check.ParameterName = "@check"
        check.DbType = DbType.Boolean
        check.Direction = ParameterDirection.Output
        cmd.Parameters.Add(check)
        Try
            cmd.ExecuteNonQuery()
            Return cmd.Parameters("@check").Value
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    Public Function delete(ByVal Makho As String, ByVal kieu As Byte) As Boolean
        Dim cmd As New SqlClient.SqlCommand

        cmd.Connection = CnnKetoan
        cmd.CommandText = "Pro_Ton_Kho"
        cmd.CommandType = CommandType.StoredProcedure

        '================================================Makho===========================================================
        Dim para As New SqlClient.SqlParameter
        para.ParameterName = "@Makho"
        para.DbType = DbType.String
        para.Direction = ParameterDirection.Input
        para.Value = Makho
        cmd.Parameters.Add(para)
        
        Dim para6 As New SqlClient.SqlParameter
        para6.ParameterName = "@kieu"
        para6.DbType = DbType.Byte
        para6.Direction = ParameterDirection.Input
        para6.Value = kieu
        cmd.Parameters.Add(para6)
        Dim check As New SqlClient.SqlParameter
        check.ParameterName = "@check"
        check.DbType = DbType.Boolean
        check.Direction = ParameterDirection.Output
        cmd.Parameters.Add(check)
        Try
            cmd.ExecuteNonQuery()
            ' The same implicit Boolean conversion of @check as in the other methods applies, with
            ' False after any caught error.
            Return cmd.Parameters("@check").Value
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Runs TonkhoNgay for one day, goods type and warehouse code. Being a Sub, it reports nothing
    ''' back, and ExecuteNonQuery discards any rows the procedure selects, so only the work the
    ''' procedure does on the server remains.
    ''' </summary>
    Public Sub Ton_kho_Ngay(ByVal Ngay As Date, ByVal Loaihang As String, ByVal Makho As String)
        Dim cmd As New SqlClient.SqlCommand

        cmd.Connection = CnnKetoan
        cmd.CommandText = "TonkhoNgay"
        cmd.CommandType = CommandType.StoredProcedure

        '================================================Ngay===========================================================
        Dim para As New SqlClient.SqlParameter
        para.ParameterName = "@Ngay"
        ' The parameter is typed DateTime rather than Date, but .Date below zeroes the time, so
        ' the procedure always receives midnight of the chosen day.
        para.DbType = DbType.DateTime
        para.Direction = ParameterDirection.Input
        para.Value = Ngay.Date
        cmd.Parameters.Add(para)
        '================================================loaihang===========================================================
        Dim para1 As New SqlClient.SqlParameter
        para1.ParameterName = "@loaihang"
        para1.DbType = DbType.String
        para1.Direction = ParameterDirection.Input
        para1.Value = Loaihang
        cmd.Parameters.Add(para1)

        Dim para8 As New SqlClient.SqlParameter
        para8.ParameterName = "@Makho"
        para8.DbType = DbType.String
        para8.Direction = ParameterDirection.Input
        para8.Value = Makho
        cmd.Parameters.Add(para8)

        Try
            ' Errors are shown and swallowed here, so the caller cannot tell a failed run from a
            ' successful one.
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
