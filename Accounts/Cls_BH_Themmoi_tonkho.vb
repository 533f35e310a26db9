Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Accounts.MdlCommon
Public Class ClsThem_moi_Ton_Kho
    ''' <summary>
    ''' Passes the product code, the opening and closing quantities, and kieu to Pro_TinhTonkho2.
    ''' Here kieu is an Int16 rather than the Byte used in ClsCongNoBanDau, so negative values and
    ''' values above 255 also reach the procedure.
    ''' </summary>
    Public Function AddNew(ByVal masp As String, _
                           ByVal tondau As Double, _
                           ByVal toncuoi As Double, _
                           ByVal kieu As Int16) As Boolean
        Dim cmd As New SqlClient.SqlCommand

        ' The shared connection CnnKetoan must already be open. ExecuteNonQuery throws on a closed
        ' connection, and that ends up in the message box.
        cmd.Connection = CnnKetoan
        cmd.CommandType = CommandType.StoredProcedure

        cmd.CommandText = "Pro_TinhTonkho2"

        Dim objPMasp As New SqlParameter
        objPMasp.ParameterName = "@Masp"
        objPMasp.DbType = DbType.String
        objPMasp.Direction = ParameterDirection.Input
        objPMasp.Value = masp
        cmd.Parameters.Add(objPMasp)

        ' Quantities are sent as SQL float, so a fractional figure such as 12.5 arrives unchanged.
        Dim objPtondau As New SqlParameter
        objPtondau.ParameterName = "@tondau"
        objPtondau.DbType = DbType.Double
        objPtondau.Direction = ParameterDirection.Input
        objPtondau.Value = tondau
        cmd.Parameters.Add(objPtondau)

        Dim objptoncuoi As New SqlParameter
        objptoncuoi.ParameterName = "@toncuoi"
        objptoncuoi.DbType = DbType.Double
        objptoncuoi.Direction = ParameterDirection.Input
        objptoncuoi.Value = toncuoi
        cmd.Parameters.Add(objptoncuoi)

        Dim objPkieu As New SqlParameter
        objPkieu.ParameterName = "@Kieu"
        objPkieu.DbType = DbType.Int16
        objPkieu.Direction = ParameterDirection.Input
        objPkieu.Value = kieu
        cmd.Parameters.Add(objPkieu)

        Dim objPCheck As New SqlParameter
        objPCheck.ParameterName = "@Check"
        objPCheck.DbType = DbType.Boolean
        objPCheck.Direction = ParameterDirection.Output
        cmd.Parameters.Add(objPCheck)

        Try
            cmd.ExecuteNonQuery()
            ' Output parameters are filled only once ExecuteNonQuery completes. A NULL @Check
            ' comes back as DBNull, and converting that to Boolean throws, which is caught below.
            AddNew = cmd.Parameters("@Check").Value
        Catch ex As Exception
            ' Whatever the failure, the message is shown and the function returns False, because
            ' AddNew is never assigned on this path.
            MessageBox.Show(ex.Message.ToString)
            Exit Function
        End Try
    End Function
    Public Function Delete(ByVal masp As String, _
                          ByVal kieu As Int16) As Boolean
        Dim cmd As New SqlClient.SqlCommand

        cmd.Connection = CnnKetoan
        cmd.CommandType = CommandType.StoredProcedure

        cmd.CommandText = "Pro_TinhTonkho2"

        Dim objPMasp As New SqlParameter
        objPMasp.ParameterName = "@Masp"
        objPMasp.DbType = DbType.String
        objPMasp.Direction = ParameterDirection.Input
        objPMasp.Value = masp
        cmd.Parameters.Add(objPMasp)

        Dim objPkieu As New SqlParameter
        objPkieu.ParameterName = "@Kieu"
        objPkieu.DbType = DbType.Int16
        objPkieu.Direction = ParameterDirection.Input
        objPkieu.Value = kieu
        cmd.Parameters.Add(objPkieu)

        Dim objPCheck As New SqlParameter
        objPCheck.ParameterName = "@Check"
        objPCheck.DbType = DbType.Boolean
        objPCheck.Direction = ParameterDirection.Output
        cmd.Parameters.Add(objPCheck)

        Try
            cmd.ExecuteNonQuery()
            ' As in AddNew, @Check is read only after execution, and a NULL value fails to convert
            ' and is handled by the Catch block below.
            Delete = cmd.Parameters("@Check").Value
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
            Exit Function
        End Try
    End Function

End Class
