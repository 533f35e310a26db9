Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Data
Imports Accounts.MdlCommon

Public Class ClsCongNoBanDau

    Public Function Adddnew(ByVal Ngay As Date, ByVal Madv As String, ByVal Makh As String, ByVal NoBanDau As Double, ByVal Kieu As Byte) As Boolean
        Dim cmd As New SqlClient.SqlCommand

        cmd.Connection = CnnKetoan
        cmd.CommandText = "Pro_Nobandau"
        cmd.CommandType = CommandType.StoredProcedure

        ' SqlClient binds stored procedure parameters by name, so the order they are added in does
        ' not matter.
        Dim objpMaKh As New SqlParameter
        objpMaKh.ParameterName = "@MaKh"
        objpMaKh.DbType = DbType.String
        objpMaKh.Direction = ParameterDirection.Input
        objpMaKh.Value = Makh
        cmd.Parameters.Add(objpMaKh)

        Dim objpNgay As New SqlParameter
        objpNgay.ParameterName = "@Ngay"
        objpNgay.DbType = DbType.DateTime
        objpNgay.Direction = ParameterDirection.Input
        ' Only the date part is sent, so any time of day is dropped.
        objpNgay.Value = Ngay.Date
        cmd.Parameters.Add(objpNgay)

        Dim objpMadv As New SqlParameter
        objpMadv.ParameterName = "@Madv"
        objpMadv.DbType = DbType.String
        objpMadv.Direction = ParameterDirection.Input
        objpMadv.Value = Madv
        cmd.Parameters.Add(objpMadv)

        ' DbType.Double maps to SQL float, so an amount such as 1500000.75 is sent as a
        ' floating-point value and is not rounded to whole units.
        Dim objpNobandau As New SqlParameter
        objpNobandau.ParameterName = "@NoBanDau"
        objpNobandau.DbType = DbType.Double
        objpNobandau.Direction = ParameterDirection.Input
        objpNobandau.Value = NoBanDau
        cmd.Parameters.Add(objpNobandau)

        Dim objpKieu As New SqlParameter
        objpKieu.ParameterName = "@Kieu"
        ' Kieu is a Byte but is sent as Int16, which holds every Byte value from 0 to 255.
        objpKieu.DbType = DbType.Int16
        objpKieu.Direction = ParameterDirection.Input
        objpKieu.Value = Kieu
        cmd.Parameters.Add(objpKieu)

        ' @Check has no value before execution. The procedure must set it, and the value it sets
        ' becomes the function's return value.
        Dim objpCheck As New SqlParameter
        objpCheck.ParameterName = "@Check"
        objpCheck.DbType = DbType.Boolean
        objpCheck.Direction = ParameterDirection.Output
        cmd.Parameters.Add(objpCheck)

        Try
            cmd.ExecuteNonQuery()
            Adddnew = cmd.Parameters("@Check").Value
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Function
        End Try
    End Function


    Public Function Update(ByVal Madv As String, ByVal Makh As String, ByVal NoBanDau As Double, ByVal Kieu As Byte, ByVal ID As Int16) As Boolean
        Dim cmd As New SqlClient.SqlCommand

        cmd.Connection = CnnKetoan
        cmd.CommandText = "Pro_Nobandau"
        cmd.CommandType = CommandType.StoredProcedure

        Dim objpMaKh As New SqlParameter
        objpMaKh.ParameterName = "@MaKh"
        objpMaKh.DbType = DbType.String
        objpMaKh.Direction = ParameterDirection.Input
        objpMaKh.Value = Makh
        cmd.Parameters.Add(objpMaKh)

        Dim objpMadv As New SqlParameter
        objpMadv.ParameterName = "@Madv"
        objpMadv.DbType = DbType.String
        objpMadv.Direction = ParameterDirection.Input
        objpMadv.Value = Madv
        cmd.Parameters.Add(objpMadv)

        Dim objpNobandau As New SqlParameter
        objpNobandau.ParameterName = "@NoBanDau"
        objpNobandau.DbType = DbType.Double
        objpNobandau.Direction = ParameterDirection.Input
        objpNobandau.Value = NoBanDau
        cmd.Parameters.Add(objpNobandau)

        Dim objpKieu As New SqlParameter
        objpKieu.ParameterName = "@Kieu"
        objpKieu.DbType = DbType.Int16
        objpKieu.Direction = ParameterDirection.Input
        objpKieu.Value = Kieu
        cmd.Parameters.Add(objpKieu)

        ' ID is an Int16, so only row identifiers from -32768 to 32767 can be passed. A larger key
        ' would already overflow when the caller converts it to Int16.
        Dim objpId As New SqlParameter
        objpId.ParameterName = "@ID"
        objpId.DbType = DbType.Int16
        objpId.Direction = ParameterDirection.Input
        objpId.Value = ID
        cmd.Parameters.Add(objpId)

        Dim objpCheck As New SqlParameter
        objpCheck.ParameterName = "@Check"
        objpCheck.DbType = DbType.Boolean
        objpCheck.Direction = ParameterDirection.Output
        cmd.Parameters.Add(objpCheck)

        Try
            cmd.ExecuteNonQuery()
            Update = cmd.Parameters("@Check").Value
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Function
        End Try
    End Function

    Public Function Delete(ByVal Ma As String, ByVal Kieu As Byte) As Boolean
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = CnnKetoan
        cmd.CommandText = "Pro_Nobandau"
        cmd.CommandType = CommandType.StoredProcedure
        ' The Ma argument is sent as @MaKh, the same parameter name that Adddnew and Update use
        ' for the customer code.
        Dim objPMa As New SqlParameter
        objPMa.ParameterName = "@MaKh"
        objPMa.DbType = DbType.String
        objPMa.Direction = ParameterDirection.Input
        objPMa.Value = Ma
        cmd.Parameters.Add(objPMa)

        Dim obpKieu As New SqlParameter
        obpKieu.ParameterName = "@Kieu"
        obpKieu.DbType = DbType.Int16
        obpKieu.Direction = ParameterDirection.Input
        obpKieu.Value = Kieu
        cmd.Parameters.Add(obpKieu)

        Dim objPCheck As New SqlParameter
        objPCheck.ParameterName = "@Check"
        objPCheck.DbType = DbType.Boolean
        objPCheck.Direction = ParameterDirection.Output
        cmd.Parameters.Add(objPCheck)
        Try
            cmd.ExecuteNonQuery()
            Delete = cmd.Parameters("@Check").Value
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

End Class
