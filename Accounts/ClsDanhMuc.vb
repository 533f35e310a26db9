Imports System.Data.SqlClient
''' <summary>
''' What the list procedures Pro_DonVi, Pro_NhomSP, Pro_Phongban, Pro_DMThuChi and Pro_sanpham share:
''' the code, @Kieu (1 adds, 2 edits the row @ID, 3 deletes by code) and the output @Check, set when
''' the code is already taken. Each list class names its procedure and code parameter and adds its
''' own values.
''' </summary>
Public MustInherit Class ClsDanhMuc
    Private ReadOnly thuTuc As String
    Private ReadOnly thamSoMa As String

    Protected Sub New(ByVal thuTuc As String, ByVal thamSoMa As String)
        Me.thuTuc = thuTuc
        Me.thamSoMa = thamSoMa
    End Sub

    Public Function Delete(ByVal Ma As String, ByVal Kieu As Integer) As Boolean
        Try
            Lenh(Ma, Kieu, Nothing).ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>The procedure's command with the code, Kieu and, when editing, the row ID.</summary>
    Protected Function Lenh(ByVal Ma As String, ByVal Kieu As Integer, ByVal ID As Object) As SqlCommand
        Dim cmd As New SqlCommand(thuTuc, CnnKetoan)
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.Add(thamSoMa, SqlDbType.NVarChar).Value = Ma
        cmd.Parameters.Add("@Kieu", SqlDbType.TinyInt).Value = Kieu
        cmd.Parameters.Add("@Check", SqlDbType.Bit).Direction = ParameterDirection.Output
        If ID IsNot Nothing Then cmd.Parameters.Add("@ID", SqlDbType.Int).Value = ID
        Return cmd
    End Function

    ''' <summary>Adds or edits; True when the code is already taken. An error is shown and gives False.</summary>
    Protected Function Ghi(ByVal cmd As SqlCommand) As Boolean
        Try
            cmd.ExecuteNonQuery()
            Return cmd.Parameters("@Check").Value
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
End Class
