''' <summary>
''' Opening-balance wrapper over Pro_ton_kho_dau_ky on the shared connection CnnKetoan, which must
''' already be open. Unlike clsTon_kho, quantities here are Double, so fractional opening stock can
''' be passed.
''' </summary>
Public Class clsTon_kho_dau_ky


    ''' <summary>
    ''' Inserts an opening balance for one warehouse and product, with unit price and VAT sent
    ''' exactly as given. No total or tax amount is computed here.
    ''' </summary>
    Public Function Addnew(ByVal Makho As String, ByVal Masp As String, ByVal toncuoi As Double, _
    ByVal dongia As Double, ByVal VAT As Double, ByVal kieu As Byte) As Boolean
        ' Each call builds its own command and binds it to CnnKetoan. Nothing on the command is
        ' kept between calls, so Addnew, Update and delete share only the connection and the
        ' procedure name.
        Dim cmd As New SqlClient.SqlCommand

        cmd.Connection = CnnKetoan
        ' Addnew, Update and delete share this procedure. Only the parameter set and the kieu
        ' value distinguish the calls on this side.
        cmd.CommandText = "Pro_ton_kho_dau_ky"
        cmd.CommandType = CommandType.StoredProcedure

        '================================================Makho===========================================================
        Dim para As New SqlClient.SqlParameter
        ' The procedure only sees the names sent here and which of them are present. Renaming one
        ' on either side breaks the binding even though the VB argument list stays the same.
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
        '================================================toncuoi===========================================================
        Dim para2 As New SqlClient.SqlParameter
        para2.ParameterName = "@toncuoi"
        ' DbType.Double maps to SQL Server float, so a fractional opening quantity such as 2.5
        ' reaches the procedure unrounded.
        para2.DbType = DbType.Double
        para2.Direction = ParameterDirection.Input
        para2.Value = toncuoi
        cmd.Parameters.Add(para2)
        '================================================dongia===========================================================
        Dim para3 As New SqlClient.SqlParameter
        para3.ParameterName = "@dongia"
        para3.DbType = DbType.Double
        para3.Direction = ParameterDirection.Input
        para3.Value = dongia
        cmd.Parameters.Add(para3)
        '================================================VAT===========================================================
        Dim para4 As New SqlClient.SqlParameter
        para4.ParameterName = "@VAT"
        para4.DbType = DbType.Double
        para4.Direction = ParameterDirection.Input
        para4.Value = VAT
        cmd.Parameters.Add(para4)
        '================================================kieu===========================================================
        Dim para5 As New SqlClient.SqlParameter
        para5.ParameterName = "@kieu"
        para5.DbType = DbType.Byte
        para5.Direction = ParameterDirection.Input
        ' kieu travels as one byte (0 to 255). Its meaning is decided only inside the procedure,
        ' so each method's caller must pass the value the procedure expects for that operation.
        para5.Value = kieu
        cmd.Parameters.Add(para5)

        '================================================check===========================================================
        Dim check As New SqlClient.SqlParameter
        check.ParameterName = "@check"
        check.DbType = DbType.Boolean
        ' @check is output-only, so no value is sent in. After ExecuteNonQuery its Value holds
        ' whatever the procedure assigned.
        check.Direction = ParameterDirection.Output
        cmd.Parameters.Add(check)
        Try
            cmd.ExecuteNonQuery()
            ' A bit value of 1 comes back as True and 0 as False. Because Return sits inside the
            ' Try, a value that cannot be converted to Boolean is handled by the Catch as well.
            Return cmd.Parameters("@check").Value
        Catch ex As Exception
            ' The error is shown and swallowed, so the caller receives False and cannot tell it
            ' from a refused insert.
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' The row is picked by ID alone. Warehouse and product codes are not sent, so they cannot be
    ''' changed through this call.
    ''' </summary>
    Public Function Update(ByVal toncuoi As Double, ByVal dongia As Double, ByVal VAT As Double, ByVal kieu As Byte, ByVal ID As Long) As Boolean
        Dim cmd As New SqlClient.SqlCommand

        ' @Makho and @Masp are never added to this command, so SqlClient sends no value for them.
        ' Any defaults the procedure declares for those parameters are what it sees on an update.
        cmd.Connection = CnnKetoan
        cmd.CommandText = "Pro_ton_kho_dau_ky"
        cmd.CommandType = CommandType.StoredProcedure

       
        '================================================toncuoi===========================================================
        Dim para2 As New SqlClient.SqlParameter
        para2.ParameterName = "@toncuoi"
        para2.DbType = DbType.Double
        para2.Direction = ParameterDirection.Input
        para2.Value = toncuoi
        cmd.Parameters.Add(para2)
        '================================================dongia===========================================================
        Dim para3 As New SqlClient.SqlParameter
        para3.ParameterName = "@dongia"
        para3.DbType = DbType.Double
        para3.Direction = ParameterDirection.Input
        para3.Value = dongia
        cmd.Parameters.Add(para3)
        '================================================VAT===========================================================
        Dim para4 As New SqlClient.SqlParameter
        para4.ParameterName = "@VAT"
        para4.DbType = DbType.Double
        para4.Direction = ParameterDirection.Input
        para4.Value = VAT
        cmd.Parameters.Add(para4)
        '================================================ID===========================================================
        Dim para6 As New SqlClient.SqlParameter
        para6.ParameterName = "@ID"
        para6.DbType = DbType.Double
        para6.Direction = ParameterDirection.Input
        ' ID arrives as a Long but the parameter is typed DbType.Double, so it is sent as a float
        ' and converted to whatever type the procedure declares.
        para6.Value = ID
        cmd.Parameters.Add(para6)
        '================================================kieu===========================================================
        Dim para5 As New SqlClient.SqlParameter
        para5.ParameterName = "@kieu"
        para5.DbType = DbType.Byte
        para5.Direction = ParameterDirection.Input
        para5.Value = kieu
        ' @kieu is added after @ID here and before @VAT in Addnew. The order does not matter,
        ' since SqlClient binds stored-procedure parameters by name.
        cmd.Parameters.Add(para5)
        '================================================check===========================================================
        Dim check As New SqlClient.SqlParameter
        check.ParameterName = "@check"
        check.DbType = DbType.Boolean
        check.Direction = ParameterDirection.Output
        cmd.Parameters.Add(check)
        Try
            cmd.ExecuteNonQuery()
            ' The result has the same shape as Addnew's: the procedure's own True or False, or
            ' False after an error has been shown.
            Return cmd.Parameters("@check").Value
        Catch ex As Exception
            ' Any exception lands here, including one raised inside the procedure or a closed
            ' connection. It is shown to the user, and the method then falls through to its
            ' default return of False.
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Identifies the balance by warehouse and product code rather than by ID.
    ''' </summary>
    Public Function delete(ByVal Makho As String, ByVal masp As String, ByVal kieu As Byte) As Boolean
        Dim cmd As New SqlClient.SqlCommand

        cmd.Connection = CnnKetoan
        ' Only @Makho, @Masp and @kieu go with this call. No quantity, price, VAT or ID is sent,
        ' so for this kieu the procedure works from the two codes alone.
        cmd.CommandText = "Pro_ton_kho_dau_ky"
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
        para1.Value = masp
        cmd.Parameters.Add(para1)


        Dim para6 As New SqlClient.SqlParameter
        para6.ParameterName = "@kieu"
        para6.DbType = DbType.Byte
        para6.Direction = ParameterDirection.Input
        para6.Value = kieu
        ' The same kieu byte that picks the operation in Addnew and Update is the only thing
        ' marking this call as a delete on the procedure side.
        cmd.Parameters.Add(para6)
        Dim check As New SqlClient.SqlParameter
        check.ParameterName = "@check"
        check.DbType = DbType.Boolean
        check.Direction = ParameterDirection.Output
        cmd.Parameters.Add(check)
        Try
            cmd.ExecuteNonQuery()
            ' The result comes only from the procedure's @check. This method adds no check of its
            ' own, such as whether either code is empty or Nothing.
            Return cmd.Parameters("@check").Value
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function


End Class
