' A maintenance form for the Tb_Dichvu list of codes and names, shown in a grid and edited through
' two text boxes. Flag separates add mode from edit mode. Add sets it and proposes the next
' numeric code, and Save then inserts or updates before reloading the grid. Clicking a grid row
' copies its code, name and ID into the form. On close, the public IDmoi receives the code of the
' row with the highest ID.
Option Explicit On
Imports Accounts.MdlCommon
Imports System.Windows.Forms

Public Class frm_Dichvu
    ''' <summary>
    ''' True only between Add and a successful Save or Cancel. It makes Save insert rather than
    ''' update, and it turns on the duplicate check in txtMa_TextChanged.
    ''' </summary>
    Dim Flag As Boolean = False
    ''' <summary>
    ''' Holds the ID column of the last clicked row, and is reset to 0 by Add.
    ''' </summary>
    Dim ID As Short
    Public IDmoi As String
    Private Sub frm_Dichvu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadData()
        Ctrl_QuyenForm(Me)
    End Sub
    Private Sub LoadData()
        Dim Dt As New DataTable
        Dt = Load_DataTable("SELECT Ma,Ten,ID From Tb_Dichvu", CnnKetoan)
        Lsv.DataSource = Dt
    End Sub
    ''' <summary>
    ''' Both checks always run, so two empty fields both get an error icon at once. The icons stay
    ''' until a successful Save calls ErrPro.Clear.
    ''' </summary>
    Private Function Kiem_Tra() As Boolean
        Kiem_Tra = True
        If txtMa.Text = "" Then
            Kiem_Tra = False
            ErrPro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            ErrPro.SetError(txtMa, "Trường mã không để rỗng")
            ErrPro.SetIconAlignment(txtMa, ErrorIconAlignment.MiddleRight)
        End If
        If txtTen.Text = "" Then
            Kiem_Tra = False
            ErrPro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            ErrPro.SetError(txtTen, "Trường tên không để rỗng")
            ErrPro.SetIconAlignment(txtTen, ErrorIconAlignment.MiddleRight)
        End If
    End Function
    Private Sub btnThoat_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub
    Private Sub btnThem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click
        Flag = True
        ID = 0
        Clear_Control(Grb)
        txtMa.Text = Lay_ma()
        Ctrl_Enable(Me, Kieu.Them)
    End Sub
    ''' <summary>
    ''' Codes containing any non-digit give NULL in the CASE, and MAX skips them. For codes '10',
    ''' '11' and 'AB' the result is 11 + 1 = 12. If there are no numeric codes, MAX is NULL and 10
    ''' is returned.
    ''' </summary>
    Public Function Lay_ma() As Integer
        Dim Dt0 As New DataTable
        Dt0 = Load_DataTable("SELECT Max(case when Ma not like '%[^0-9]%' then cast(Ma as int) end)as Ma FROM Tb_Dichvu ", CnnKetoan)
        If Dt0.Rows.Count > 0 And Not IsDBNull(Dt0.Rows(0)("Ma")) Then
            Return Dt0.Rows(0)("Ma") + 1
        Else
            Return 10
        End If

    End Function
    Private Sub btnCap_Nhat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCap_nhat.Click
        If Kiem_Tra() = True Then
            Dim Strsql As String
            If Flag = True Then
                ' A code already in the list is refused here too, not only warned of while typing.
                If Load_DataTable("Select Ma from Tb_Dichvu ", CnnKetoan).Select("Ma = '" & Replace(txtMa.Text, "'", "''") & "'").Length > 0 Then
                    MsgBox("Chú ý! Mã đã tồn tại", MsgBoxStyle.Critical)
                    txtMa.Focus()
                    Exit Sub
                End If
                ' The N prefix keeps Unicode characters in the name; the code is sent without it.
                Strsql = "Insert into Tb_Dichvu(Ma,Ten)values('" & Replace(txtMa.Text, "'", "''") & "',N'" & Replace(txtTen.Text, "'", "''") & "') "
            Else
                ' The code identifies the row, so an edit changes only the name.
                Strsql = "Update Tb_Dichvu set ten=N'" & Replace(txtTen.Text, "'", "''") & "' Where ma='" & Replace(txtMa.Text.Trim, "'", "''") & "'"
            End If
            Command_Exc(Strsql, CnnKetoan)
            LoadData()
            ' Leaving add mode here stops later code edits from triggering the duplicate check.
            Ctrl_Enable(Me, Kieu.Capnhat)
            Flag = False
            ErrPro.Clear()
        End If
    End Sub
    Private Sub btnHuy_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHuy.Click
        Flag = False
        Grb.Enabled = False
        Ctrl_Enable(Me, Kieu.Huy)
    End Sub
    Private Sub btnSua_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click
        Flag = False
        Grb.Enabled = True
        Ctrl_Enable(Me, Kieu.Sua)
    End Sub
    Private Sub btnXoa_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        If MsgBox("Bạn có thật sự muốn xoá bản ghi này không", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

            ' Deletes by whatever code is in the text box, then empties both fields.
            Command_Exc("Delete from Tb_Dichvu where ma='" & Replace(txtMa.Text, "'", "''") & "'", CnnKetoan)
            LoadData()
            txtMa.Text = ""
            txtTen.Text = ""
        End If
    End Sub
    Private Sub Lsv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lsv.Click
        ' An empty list, or its blank line for a new entry, has no row to read.
        If Lsv.CurrentCell.RowNumber >= CType(Lsv.DataSource, DataTable).Rows.Count Then Exit Sub
        ' The cells are read by position, which must match the Ma, Ten, ID column order of the
        ' SELECT in LoadData.
        If Not IsDBNull(Lsv(Lsv.CurrentCell.RowNumber, 0)) Then
            txtMa.Text = Lsv(Lsv.CurrentCell.RowNumber, 0)
        End If
        If Not IsDBNull(Lsv(Lsv.CurrentCell.RowNumber, 1)) Then
            txtTen.Text = Lsv(Lsv.CurrentCell.RowNumber, 1)
        End If
        If Not IsDBNull(Lsv(Lsv.CurrentCell.RowNumber, 2)) Then
            ID = Lsv(Lsv.CurrentCell.RowNumber, 2)
        End If
    End Sub

    Private Sub frm_Dichvu_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        Dim Dt As New DataTable
        ' Reads the code of the row whose ID is largest at closing time. It is left unchanged if
        ' the table is empty.
        Dt = Load_DataTable("Select Ma from Tb_Dichvu where ID=(select Max(ID) from Tb_Dichvu)", CnnKetoan)
        If Dt.Rows.Count > 0 Then IDmoi = Dt.Rows(0)("Ma")
    End Sub

    Private Sub txtMa_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMa.TextChanged
        If Flag = True Then
            ' After two characters are typed, focus moves to the name, which matches the
            ' two-character rule in txtMa_LostFocus. The check runs on every keystroke and warns
            ' for each exact match.
            If Len(txtMa.Text) = 2 Then txtTen.Focus()
            Dim Dt As New DataTable
            Dt = Load_DataTable("Select Ma from Tb_Dichvu ", CnnKetoan)
            For n As Long = 0 To Dt.Rows.Count - 1
                If Dt.Rows(n)("Ma") = txtMa.Text Then
                    MsgBox("Chú ý! Mã đã tồn tại", MsgBoxStyle.Critical)
                    txtMa.Focus()
                End If

            Next
        Else
        End If
    End Sub

    Private Sub txtMa_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMa.LostFocus
        ' Setting Text here raises TextChanged again, so in add mode the duplicate check reruns on
        ' the trimmed, upper-cased code. Only a single character is rejected; an empty code
        ' passes.
        If txtMa.Text <> Nothing Then
            txtMa.Text = txtMa.Text.TrimStart()
            txtMa.Text = txtMa.Text.TrimEnd()
            txtMa.Text = txtMa.Text.ToUpper()
            If Len(txtMa.Text) = 1 Then
                MsgBox("Chú ý! Mã phải nhập 2 ký tự!", MsgBoxStyle.Critical)
                txtMa.Focus()
            End If
        End If
    End Sub

End Class
