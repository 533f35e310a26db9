' Sends fixed-asset records to SQL Server stored procedures on the shared CnnKetoan connection and
' computes the next numeric asset code. Addnew, Update and Delete all call Pro_Tai_san_so_dinh and
' differ only in which parameters they send and in the kieu value the caller supplies: Update adds
' @ID, and Delete sends only @mats and @kieu. Each of them reads its result back from the Boolean
' output @check. UpdateVDN runs a separate procedure over a date range, and Layma_TSCD queries
' tai_san_co_dinh directly. Errors are shown with MsgBox and swallowed, and nothing here opens the
' connection, so it must already be open.
Imports System.Data.SqlClient
Public Class Clstaisancodinh
    Public Function Addnew(ByVal Mats As String, ByVal tents As String, ByVal Ngaymua As Date, ByVal Soluong As Int16, ByVal nguyengia As Double, ByVal tyleKH As Double, ByVal GiatriKh As Double, ByVal Giatriconlai As Double, ByVal sonamsd As Double, ByVal noisudung As String, ByVal noisx As String, ByVal diengiai As String, ByVal kieu As Byte) As Boolean
        Dim thamso As SqlCommand = New SqlCommand
        thamso.Connection = CnnKetoan
        thamso.CommandText = "Pro_Tai_san_so_dinh"
        thamso.CommandType = CommandType.StoredProcedure

        Dim spmats As New SqlParameter
        spmats.ParameterName = "@mats"
        spmats.DbType = DbType.String
        spmats.Direction = ParameterDirection.Input
        spmats.Value = Mats
        thamso.Parameters.Add(spmats)

        Dim spten As New SqlParameter
        spten.ParameterName = "@tents"
        spten.DbType = DbType.String
        spten.Direction = ParameterDirection.Input
        spten.Value = tents
        thamso.Parameters.Add(spten)

        ' DbType.Date maps to SQL date, so any time-of-day in Ngaymua is dropped before the
        ' procedure sees it.
        Dim spNgaymua As New SqlParameter
        spNgaymua.ParameterName = "@Ngaymua"
        spNgaymua.DbType = DbType.Date
        spNgaymua.Direction = ParameterDirection.Input
        spNgaymua.Value = Ngaymua
        thamso.Parameters.Add(spNgaymua)

        Dim spSoluong As New SqlParameter
        spSoluong.ParameterName = "@Soluong"
        spSoluong.DbType = DbType.Int16
        spSoluong.Direction = ParameterDirection.Input
        spSoluong.Value = Soluong
        thamso.Parameters.Add(spSoluong)

        ' Parameters are matched by name, so adding @diengiai and @NoiSX before the money fields
        ' here, and after them in Update, makes no difference to the call.
        Dim spdiengiai As New SqlParameter
        spdiengiai.ParameterName = "@diengiai"
        spdiengiai.DbType = DbType.String
        spdiengiai.Direction = ParameterDirection.Input
        spdiengiai.Value = diengiai
        thamso.Parameters.Add(spdiengiai)

        Dim spnoisx As New SqlParameter
        spnoisx.ParameterName = "@NoiSX"
        spnoisx.DbType = DbType.String
        spnoisx.Direction = ParameterDirection.Input
        spnoisx.Value = noisx
        thamso.Parameters.Add(spnoisx)

        Dim spnguyengia As New SqlParameter
        spnguyengia.ParameterName = "@nguyengia"
        spnguyengia.DbType = DbType.Double
        spnguyengia.Direction = ParameterDirection.Input
        spnguyengia.Value = nguyengia
        thamso.Parameters.Add(spnguyengia)

        Dim sptyleKH As New SqlParameter
        sptyleKH.ParameterName = "@tyleKH"
        sptyleKH.DbType = DbType.Double
        sptyleKH.Direction = ParameterDirection.Input
        sptyleKH.Value = tyleKH
        thamso.Parameters.Add(sptyleKH)

        Dim spgiatriKH As New SqlParameter
        spgiatriKH.ParameterName = "@GiatriKh"
        spgiatriKH.DbType = DbType.Double
        spgiatriKH.Direction = ParameterDirection.Input
        spgiatriKH.Value = GiatriKh
        thamso.Parameters.Add(spgiatriKH)

        Dim spGiatriconlai As New SqlParameter
        spGiatriconlai.ParameterName = "@Giatriconlai"
        spGiatriconlai.DbType = DbType.Double
        spGiatriconlai.Direction = ParameterDirection.Input
        spGiatriconlai.Value = Giatriconlai
        thamso.Parameters.Add(spGiatriconlai)


        Dim spsonamsd As New SqlParameter
        spsonamsd.ParameterName = "@sonamsd"
        spsonamsd.DbType = DbType.Double
        spsonamsd.Direction = ParameterDirection.Input
        spsonamsd.Value = sonamsd
        thamso.Parameters.Add(spsonamsd)

        Dim spNoisd As New SqlParameter
        spNoisd.ParameterName = "@noisudung"
        spNoisd.DbType = DbType.String
        spNoisd.Direction = ParameterDirection.Input
        spNoisd.Value = noisudung
        thamso.Parameters.Add(spNoisd)


        ' kieu is passed through unchanged as a tinyint (0–255). This class never sets or checks
        ' it, so each caller must pass the value the procedure expects for the operation.
        Dim spKieu As New SqlParameter
        spKieu.ParameterName = "@kieu"
        spKieu.DbType = DbType.Byte
        spKieu.Direction = ParameterDirection.Input
        spKieu.Value = kieu
        thamso.Parameters.Add(spKieu)

        ' @check is output-only; its value exists only after ExecuteNonQuery returns.
        Dim sch As New SqlParameter
        sch.ParameterName = "@check"
        sch.DbType = DbType.Boolean
        sch.Direction = ParameterDirection.Output
        thamso.Parameters.Add(sch)
        Try
            thamso.ExecuteNonQuery()
            ' If the procedure leaves @check NULL, CType from DBNull to Boolean throws and the
            ' Catch shows the message. The function then returns False, the default for a Boolean
            ' function that was never assigned.
            Addnew = CType(thamso.Parameters("@check").Value, Boolean)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    Public Function Update(ByVal Mats As String, ByVal tents As String, ByVal Ngaymua As Date, ByVal Soluong As Int16, ByVal GiatriKh As Double, ByVal Giatriconlai As Double, ByVal nguyengia As Double, ByVal tyleKH As Double, ByVal sonamsd As Double, ByVal noisudung As String, ByVal noisx As String, ByVal diengiai As String, ByVal kieu As Byte, ByVal ID As Int16) As Boolean
        Dim thamso As SqlCommand = New SqlCommand
        thamso.Connection = CnnKetoan
        thamso.CommandText = "Pro_Tai_san_so_dinh"
        thamso.CommandType = CommandType.StoredProcedure

        Dim spmats As New SqlParameter
        spmats.ParameterName = "@mats"
        spmats.DbType = DbType.String
        spmats.Direction = ParameterDirection.Input
        spmats.Value = Mats
        thamso.Parameters.Add(spmats)

        Dim spten As New SqlParameter
        spten.ParameterName = "@tents"
        spten.DbType = DbType.String
        spten.Direction = ParameterDirection.Input
        spten.Value = tents
        thamso.Parameters.Add(spten)

        Dim spNgaymua As New SqlParameter
        spNgaymua.ParameterName = "@Ngaymua"
        spNgaymua.DbType = DbType.Date
        spNgaymua.Direction = ParameterDirection.Input
        spNgaymua.Value = Ngaymua
        thamso.Parameters.Add(spNgaymua)

        Dim spSoluong As New SqlParameter
        spSoluong.ParameterName = "@Soluong"
        spSoluong.DbType = DbType.Int16
        spSoluong.Direction = ParameterDirection.Input
        spSoluong.Value = Soluong
        thamso.Parameters.Add(spSoluong)

        Dim spnguyengia As New SqlParameter
        spnguyengia.ParameterName = "@nguyengia"
        spnguyengia.DbType = DbType.Double
        spnguyengia.Direction = ParameterDirection.Input
        spnguyengia.Value = nguyengia
        thamso.Parameters.Add(spnguyengia)

        Dim sptyleKH As New SqlParameter
        sptyleKH.ParameterName = "@tyleKH"
        sptyleKH.DbType = DbType.Double
        sptyleKH.Direction = ParameterDirection.Input
        sptyleKH.Value = tyleKH
        thamso.Parameters.Add(sptyleKH)


        Dim spgiatriKH As New SqlParameter
        spgiatriKH.ParameterName = "@GiatriKh"
        spgiatriKH.DbType = DbType.Double
        spgiatriKH.Direction = ParameterDirection.Input
        spgiatriKH.Value = GiatriKh
        thamso.Parameters.Add(spgiatriKH)

        Dim spGiatriconlai As New SqlParameter
        spGiatriconlai.ParameterName = "@Giatriconlai"
        spGiatriconlai.DbType = DbType.Double
        spGiatriconlai.Direction = ParameterDirection.Input
        spGiatriconlai.Value = Giatriconlai
        thamso.Parameters.Add(spGiatriconlai)


        Dim spsonamsd As New SqlParameter
        spsonamsd.ParameterName = "@sonamsd"
        spsonamsd.DbType = DbType.Double
        spsonamsd.Direction = ParameterDirection.Input
        spsonamsd.Value = sonamsd
        thamso.Parameters.Add(spsonamsd)

        Dim spNoisd As New SqlParameter
        spNoisd.ParameterName = "@noisudung"
        spNoisd.DbType = DbType.String
        spNoisd.Direction = ParameterDirection.Input
        spNoisd.Value = noisudung
        thamso.Parameters.Add(spNoisd)

        Dim spNoiSX As New SqlParameter
        spNoiSX.ParameterName = "@NoiSX"
        spNoiSX.DbType = DbType.String
        spNoiSX.Direction = ParameterDirection.Input
        spNoiSX.Value = noisx
        thamso.Parameters.Add(spNoiSX)

        Dim spdiengiai As New SqlParameter
        spdiengiai.ParameterName = "@diengiai"
        spdiengiai.DbType = DbType.String
        spdiengiai.Direction = ParameterDirection.Input
        spdiengiai.Value = diengiai
        thamso.Parameters.Add(spdiengiai)

        ' ID is an Int16 and is sent as smallint, so record IDs above 32767 cannot be passed
        ' through this method.
        Dim spid As New SqlParameter
        spid.ParameterName = "@ID"
        spid.DbType = DbType.Int16
        spid.Direction = ParameterDirection.Input
        spid.Value = ID
        thamso.Parameters.Add(spid)

        Dim spKieu As New SqlParameter
        spKieu.ParameterName = "@kieu"
        spKieu.DbType = DbType.Byte
        spKieu.Direction = ParameterDirection.Input
        spKieu.Value = kieu
        thamso.Parameters.Add(spKieu)

        Dim sch As New SqlParameter
        sch.ParameterName = "@check"
        sch.DbType = DbType.Boolean
        sch.Direction = ParameterDirection.Output
        thamso.Parameters.Add(sch)
        Try
            thamso.ExecuteNonQuery()
            Update = CType(thamso.Parameters("@check").Value, Boolean)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    Public Function Delete(ByVal mats As String, ByVal Kieu As Byte)
        Dim thamso As SqlCommand = New SqlCommand
        thamso.Connection = CnnKetoan
        thamso.CommandText = "Pro_Tai_san_so_dinh"
        thamso.CommandType = CommandType.StoredProcedure

        Dim spMa As New SqlParameter
        spMa.ParameterName = "@mats"
        spMa.DbType = DbType.String
        spMa.Direction = ParameterDirection.Input
        spMa.Value = mats
        thamso.Parameters.Add(spMa)

        Dim spKieu As New SqlParameter
        spKieu.ParameterName = "@kieu"
        spKieu.DbType = DbType.Byte
        spKieu.Direction = ParameterDirection.Input
        spKieu.Value = Kieu
        thamso.Parameters.Add(spKieu)

        Dim sch As New SqlParameter
        sch.ParameterName = "@check"
        sch.DbType = DbType.Boolean
        sch.Direction = ParameterDirection.Output
        thamso.Parameters.Add(sch)
        Try
            thamso.ExecuteNonQuery()
            Delete = CType(thamso.Parameters("@check").Value, Boolean)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Runs Pro_Taisancodinh_VDN over the date range for its effects. There is no output parameter,
    ''' so True only means no exception was raised, and a caught exception leaves the result False.
    ''' Both dates go as SQL date, so their time parts are dropped.
    ''' </summary>
    Public Function UpdateVDN(ByVal Ngaybatdau As Date, ByVal Ngayketthuc As Date) As Boolean
        Dim thamso As SqlCommand = New SqlCommand
        thamso.Connection = CnnKetoan
        thamso.CommandText = "Pro_Taisancodinh_VDN"
        thamso.CommandType = CommandType.StoredProcedure

        Dim spNgaybatdau As New SqlParameter
        spNgaybatdau.ParameterName = "@Ngaybatdau"
        spNgaybatdau.DbType = DbType.Date
        spNgaybatdau.Direction = ParameterDirection.Input
        spNgaybatdau.Value = Ngaybatdau
        thamso.Parameters.Add(spNgaybatdau)

        Dim spNgayketthuc As New SqlParameter
        spNgayketthuc.ParameterName = "@Ngayketthuc"
        spNgayketthuc.DbType = DbType.Date
        spNgayketthuc.Direction = ParameterDirection.Input
        spNgayketthuc.Value = Ngayketthuc
        thamso.Parameters.Add(spNgayketthuc)

        Try
            thamso.ExecuteNonQuery()
            UpdateVDN = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Produces the next asset code by casting every mats value to int, taking the maximum and
    ''' adding one; for example, codes 7, 12 and 57 give 58. MAX over an empty table still returns
    ''' one row whose value is NULL, which takes the Else branch and yields 10. The CAST runs on
    ''' every row, so a mats value that is not an integer string makes SQL Server reject the query.
    ''' </summary>
    Public Function Layma_TSCD() As Integer
        Dim dt As New DataTable
        dt = Load_DataTable("SELECT Max(cast(mats as int))as Mats FROM tai_san_co_dinh ", CnnKetoan)
        If dt.Rows.Count > 0 And IsDBNull(dt.Rows(0)("Mats")) = False Then
            ' The cell is an Object holding the int maximum; adding 1 uses late-bound conversion,
            ' and the sum is returned as Integer.
            Return dt.Rows(0)("Mats") + 1
        Else
            Return 10
        End If
    End Function
End Class
