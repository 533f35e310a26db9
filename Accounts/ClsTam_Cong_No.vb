' Wraps two stored-procedure calls on the shared CnnKetoan connection. tamCongNo runs
' Pro_TinhCongNo4 for one madv and date. tamCongNo1 runs Pro_TinhCongNo5 with one voucher's
' details and reads back an ID the procedure generates. Each method builds a fresh SqlCommand,
' adds named parameters, executes it with ExecuteNonQuery and shows any exception in a message box
' without rethrowing, so callers get no failure signal. Nothing here opens the connection, so it
' must already be open before either method is called.
Imports System.Data.SqlClient
Public Class ClsTam_Cong_No

    ''' <summary>
    ''' Runs the procedure only for its effects; no result set or output value is read. ngay is sent
    ''' as a DateTime, so its time-of-day part goes with it.
    ''' </summary>
    Public Sub tamCongNo(ByVal madv As String, ByVal ngay As Date)

        Dim sqlCommand As New SqlCommand
        sqlCommand.CommandText = "Pro_TinhCongNo4"
        sqlCommand.Connection = CnnKetoan
        sqlCommand.CommandType = CommandType.StoredProcedure
        Dim spMa As New SqlParameter
        spMa.DbType = DbType.String
        spMa.ParameterName = "@madv"
        spMa.Direction = ParameterDirection.Input
        spMa.Value = madv
        sqlCommand.Parameters.Add(spMa)

        Dim spDate As New SqlParameter
        spDate.DbType = DbType.DateTime
        spDate.ParameterName = "@ngay"
        spDate.Direction = ParameterDirection.Input
        spDate.Value = ngay
        sqlCommand.Parameters.Add(spDate)

        ' Any SQL or connection error is displayed and swallowed, so the caller carries on as if
        ' the call had succeeded.
        Try
            sqlCommand.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Sends nine input values and one output parameter. SqlClient binds stored-procedure
    ''' parameters by name, so the order they are added in need not match the procedure's
    ''' declaration.
    ''' </summary>
    Public Sub tamCongNo1(ByVal IDPhieu As Integer, ByVal Loaiphieu As Boolean, ByVal Chitiet As String, ByVal PSNo As Double, ByVal PSCo As Double, ByVal ngay As String, ByVal Makh As String, ByVal ngay1 As String, ByVal lydo As String, ByVal IDINPut As Long, ByRef IDOutPut As Long)

        Dim sqlCommand As New SqlCommand
        sqlCommand.CommandText = "Pro_TinhCongNo5"
        sqlCommand.Connection = CnnKetoan
        sqlCommand.CommandType = CommandType.StoredProcedure
        Dim spID As New SqlParameter
        spID.DbType = DbType.Int32
        spID.ParameterName = "@IDPhieu"
        spID.Direction = ParameterDirection.Input
        spID.Value = IDPhieu
        sqlCommand.Parameters.Add(spID)

        Dim spLoai As New SqlParameter
        spLoai.DbType = DbType.Boolean
        spLoai.ParameterName = "@Loaiphieu"
        spLoai.Direction = ParameterDirection.Input
        spLoai.Value = Loaiphieu
        sqlCommand.Parameters.Add(spLoai)

        Dim spChitiet As New SqlParameter
        spChitiet.DbType = DbType.String
        spChitiet.ParameterName = "@Chitiet"
        spChitiet.Direction = ParameterDirection.Input
        spChitiet.Value = Chitiet
        sqlCommand.Parameters.Add(spChitiet)

        Dim spPSNo As New SqlParameter
        spPSNo.DbType = DbType.Double
        spPSNo.ParameterName = "@PSNo"
        spPSNo.Direction = ParameterDirection.Input
        spPSNo.Value = PSNo
        sqlCommand.Parameters.Add(spPSNo)

        Dim spPSCo As New SqlParameter
        spPSCo.DbType = DbType.Double
        spPSCo.ParameterName = "@PSCo"
        spPSCo.Direction = ParameterDirection.Input
        spPSCo.Value = PSCo
        sqlCommand.Parameters.Add(spPSCo)

        Dim spIDInput As New SqlParameter
        spIDInput.SqlDbType = SqlDbType.BigInt
        spIDInput.ParameterName = "@IDINPut"
        spIDInput.Direction = ParameterDirection.Input
        spIDInput.Value = IDINPut
        sqlCommand.Parameters.Add(spIDInput)

        ' @IDOutPut is given no input value; the procedure fills it, and it can only be read after
        ' ExecuteNonQuery returns.
        Dim spIDOutput As New SqlParameter
        spIDOutput.SqlDbType = SqlDbType.BigInt
        spIDOutput.ParameterName = "@IDOutPut"
        spIDOutput.Direction = ParameterDirection.Output
        sqlCommand.Parameters.Add(spIDOutput)

        ' Both date arguments arrive as strings and are sent as text, so no date parsing happens
        ' here and the caller decides their format.
        Dim spdate As New SqlParameter
        spdate.DbType = DbType.String
        spdate.ParameterName = "@ngay"
        spdate.Direction = ParameterDirection.Input
        spdate.Value = ngay
        sqlCommand.Parameters.Add(spdate)

        Dim spdate1 As New SqlParameter
        spdate1.DbType = DbType.String
        spdate1.ParameterName = "@ngay1"
        spdate1.Direction = ParameterDirection.Input
        spdate1.Value = ngay1
        sqlCommand.Parameters.Add(spdate1)

        Dim spMKH As New SqlParameter
        spMKH.DbType = DbType.String
        spMKH.ParameterName = "@Makh"
        spMKH.Direction = ParameterDirection.Input
        spMKH.Value = Makh
        sqlCommand.Parameters.Add(spMKH)

        Dim splydo As New SqlParameter
        splydo.DbType = DbType.String
        splydo.ParameterName = "@lydo"
        splydo.Direction = ParameterDirection.Input
        splydo.Value = lydo
        sqlCommand.Parameters.Add(splydo)
        Try
            sqlCommand.ExecuteNonQuery()

            ' If @IDOutPut comes back NULL, converting DBNull to Long throws inside this Try, the
            ' message box appears and IDOutPut keeps the value the caller passed in.
            IDOutPut = sqlCommand.Parameters("@IDOutPut").Value
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Sub

End Class
