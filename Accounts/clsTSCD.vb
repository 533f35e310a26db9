Public Class clsTSCD

    Public Function Addnew(ByVal mats As String, ByVal tents As String, ByVal soluong As Int16, ByVal Noisudung As String _
    , ByVal sonamsd As Byte, ByVal NoiXS As String, ByVal nguyengia As System.Double, ByVal tyleKH As System.Double _
    , ByVal GiatriKh As System.Double, ByVal Giatriconlai As System.Double, ByVal tinhtrang As String, ByVal diengiai As String, ByVal Kieu As Byte, ByVal Id As Integer) As Boolean

        ' A new command per call keeps parameters from piling up across calls; it only borrows the
        ' shared connection, which ExecuteNonQuery requires to be open already.
        Dim addCmd As New SqlClient.SqlCommand
        addCmd.Connection = MdlCommon.CnnKetoan

        Dim aParameter As SqlClient.SqlParameter
        addCmd.CommandText = "Pro_Tai_san_so_dinh"
        addCmd.CommandType = CommandType.StoredProcedure

        aParameter = New SqlClient.SqlParameter
        aParameter.ParameterName = "@Mats"
        aParameter.DbType = DbType.String
        aParameter.Direction = ParameterDirection.Input
        aParameter.Value = mats


        addCmd.Parameters.Add(aParameter)

        aParameter = New SqlClient.SqlParameter
        aParameter.ParameterName = "@Tents"
        aParameter.DbType = DbType.String
        aParameter.Direction = ParameterDirection.Input
        aParameter.Value = tents
        addCmd.Parameters.Add(aParameter)

        aParameter = New SqlClient.SqlParameter
        aParameter.ParameterName = "@Soluong"
        aParameter.DbType = DbType.Int16
        aParameter.Direction = ParameterDirection.Input
        aParameter.Value = soluong
        addCmd.Parameters.Add(aParameter)

        aParameter = New SqlClient.SqlParameter
        aParameter.ParameterName = "@Noisudung"
        aParameter.DbType = DbType.String
        aParameter.Direction = ParameterDirection.Input
        aParameter.Value = Noisudung
        addCmd.Parameters.Add(aParameter)


        aParameter = New SqlClient.SqlParameter
        aParameter.ParameterName = "@sonamsd"
        ' sonamsd is a Byte (0 to 255) sent as Int16, a widening that always fits, so no value can
        ' overflow here.
        aParameter.DbType = DbType.Int16
        aParameter.Direction = ParameterDirection.Input
        aParameter.Value = sonamsd
        addCmd.Parameters.Add(aParameter)

        aParameter = New SqlClient.SqlParameter
        aParameter.ParameterName = "@Noisx"
        aParameter.DbType = DbType.String
        aParameter.Direction = ParameterDirection.Input
        aParameter.Value = NoiXS
        addCmd.Parameters.Add(aParameter)


        aParameter = New SqlClient.SqlParameter
        aParameter.ParameterName = "@Nguyengia"
        aParameter.DbType = DbType.Double
        aParameter.Direction = ParameterDirection.Input
        aParameter.Value = nguyengia
        addCmd.Parameters.Add(aParameter)

        aParameter = New SqlClient.SqlParameter
        aParameter.ParameterName = "@tyleKH"
        aParameter.DbType = DbType.Double
        aParameter.Direction = ParameterDirection.Input
        aParameter.Value = tyleKH
        addCmd.Parameters.Add(aParameter)

        aParameter = New SqlClient.SqlParameter
        aParameter.ParameterName = "@GiatriKh"
        aParameter.DbType = DbType.Double
        aParameter.Direction = ParameterDirection.Input
        aParameter.Value = GiatriKh
        addCmd.Parameters.Add(aParameter)


        aParameter = New SqlClient.SqlParameter
        aParameter.ParameterName = "@Giatriconlai"
        aParameter.DbType = DbType.Double
        aParameter.Direction = ParameterDirection.Input
        aParameter.Value = Giatriconlai
        addCmd.Parameters.Add(aParameter)

        aParameter = New SqlClient.SqlParameter
        aParameter.ParameterName = "@tinhtrang"
        aParameter.DbType = DbType.Boolean
        aParameter.Direction = ParameterDirection.Input
        aParameter.Value = tinhtrang
        addCmd.Parameters.Add(aParameter)





        aParameter = New SqlClient.SqlParameter
        aParameter.ParameterName = "@Ghichu"
        aParameter.DbType = DbType.String
        aParameter.Direction = ParameterDirection.Input
        aParameter.Value = diengiai
        addCmd.Parameters.Add(aParameter)

        aParameter = New SqlClient.SqlParameter
        aParameter.ParameterName = "@Kieu"
        ' Kieu is widened from Byte to Int16 in the same way; the procedure gets the same number
        ' the caller passed.
        aParameter.DbType = DbType.Int16
        aParameter.Direction = ParameterDirection.Input
        aParameter.Value = Kieu
        addCmd.Parameters.Add(aParameter)


        ' Output-only, so no Value is set; the procedure fills it in, and it can be read only
        ' after ExecuteNonQuery returns.
        aParameter = New SqlClient.SqlParameter
        aParameter.ParameterName = "@check"
        aParameter.DbType = DbType.Boolean
        aParameter.Direction = ParameterDirection.Output
        addCmd.Parameters.Add(aParameter)


        Try
            addCmd.ExecuteNonQuery()

            ' The result is the procedure's own flag rather than a count of affected rows, so True
            ' means exactly what the procedure reports.
            Addnew = addCmd.Parameters("@check").Value
        Catch ex As System.Exception
            ' The user sees the error text, and Exit Function leaves Addnew at its default of
            ' False, so a caller cannot tell a failed call from one where the procedure set @check
            ' to False.
            MsgBox(ex.Message)

            Exit Function
        End Try


    End Function
    Public Function Delete(ByVal Mats As String, ByVal Kieu As Byte) As Boolean

        Dim DelCmd As New SqlClient.SqlCommand
        DelCmd.Connection = MdlCommon.CnnKetoan
        DelCmd.CommandText = "Pro_Tai_san_so_dinh"
        DelCmd.CommandType = CommandType.StoredProcedure

        Dim aParameter As SqlClient.SqlParameter
        'Parameter
        aParameter = New SqlClient.SqlParameter
        aParameter.ParameterName = "@Mats"
        aParameter.DbType = DbType.String
        aParameter.Direction = ParameterDirection.Input
        aParameter.Value = Mats
        DelCmd.Parameters.Add(aParameter)


        aParameter = New SqlClient.SqlParameter
        aParameter.ParameterName = "@Kieu"
        aParameter.DbType = DbType.Int16
        aParameter.Direction = ParameterDirection.Input
        aParameter.Value = Kieu
        DelCmd.Parameters.Add(aParameter)

        aParameter = New SqlClient.SqlParameter
        aParameter.ParameterName = "@check"
        aParameter.DbType = DbType.Boolean
        aParameter.Direction = ParameterDirection.Output
        DelCmd.Parameters.Add(aParameter)
        Try
            DelCmd.ExecuteNonQuery()
            ' As in Addnew, the Boolean comes from the procedure's @check output, read after
            ' execution.
            Delete = DelCmd.Parameters("@check").Value
        Catch ex As System.Exception
            ' No Exit Function is needed here; control falls out of the Try block and Delete keeps
            ' its default False.
            MsgBox(ex.Message)

        End Try
    End Function


End Class
