Imports System.Data.SqlClient
''' <summary>
''' Recalculates the enterprise capital of Hach_toan_von_DN (frmHTVonDN) with the procedures that
''' TaoCSDL creates, on the shared connection CnnKetoan. Errors are shown to the user.
''' </summary>
Public Class CLsTinhlaivondoanhnghiep
    ''' <summary>
    ''' Stock, receivable, cash and fixed capital of one day, in that order.
    ''' </summary>
    Public Sub Ent_Capital_CanCulate(ByVal ngay As Date)
        Chay("TinhLaiVonhangton", ngay, ngay)
        Chay("TinhLaiVonDuNo", Nothing, ngay)
        Chay("TinhLaiVonbangtien", ngay, ngay)
        Dim tscd As New Clstaisancodinh
        tscd.UpdateVDN(ngay, ngay)
    End Sub

    ''' <summary>
    ''' Rebuilds the fund balances of Ton_quy day by day up to ngay.
    ''' </summary>
    Public Sub Tinhlai_tonquycuoiky(ByVal ngay As Date)
        Chay("Tonquycuoiky", Nothing, ngay)
    End Sub

    Private Sub Chay(ByVal thuTuc As String, ByVal ngayBatDau As Date?, ByVal ngayKetThuc As Date)
        Dim cmd As New SqlCommand(thuTuc, CnnKetoan)
        cmd.CommandType = CommandType.StoredProcedure
        If ngayBatDau.HasValue Then cmd.Parameters.Add("@Ngaybatdau", SqlDbType.DateTime).Value = ngayBatDau.Value.Date
        cmd.Parameters.Add("@Ngayketthuc", SqlDbType.DateTime).Value = ngayKetThuc.Date
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
