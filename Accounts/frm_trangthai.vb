' A Windows form for keeping the Tb_Trangthai table of codes and names: it shows the rows in a
' grid and lets the user add, edit and delete them. Flag separates add mode from edit mode. Add
' sets it and proposes the next numeric code. Edit, cancel and a successful save clear it. Saving
' checks the fields, writes through SQL built with single quotes doubled, and reloads the grid. On
' close, IDmoi receives the code of the row with the highest ID.
Imports System.Data.SqlClient
Public Class frm_trangthai
    ''' <summary>
    ''' True only from Add until a save or cancel. It makes save insert instead of update and turns
    ''' on the duplicate warning while typing.
    ''' </summary>
    Dim Flag As Boolean = False
    Dim ID As Int16
    ''' <summary>
    ''' Filled by the Closed handler, so it can be read after the form closes.
    ''' </summary>
    Public IDmoi As String

    Private Sub frm_trangthai_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadData()
        Ctrl_QuyenForm(Me)
    End Sub
    Private Sub LoadData()
        Dim TbData As DataTable
        TbData = New DataTable
        ' The column order Ma, Ten, ID matters, because the grid click reads cells 0, 1 and 2 by
        ' position.
        TbData = Load_DataTable("SELECT Ma,Ten,ID From Tb_Trangthai", CnnKetoan)
        Lsv.DataSource = TbData
    End Sub
    ''' <summary>
    ''' Both fields are checked instead of stopping at the first, so each empty box gets its own
    ''' error icon. The icons stay until a successful save calls ErrPro.Clear.
    ''' </summary>
    Private Function Kiem_Tra() As Boolean
        Dim Tam As Boolean = True
        If txtMa.Text = "" Then
            Tam = False
            ErrPro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            ErrPro.SetError(txtMa, "Trường mã không để rỗng")
            ErrPro.SetIconAlignment(txtMa, ErrorIconAlignment.MiddleRight)
        End If
        If txtTen.Text = "" Then
            Tam = False
            ErrPro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            ErrPro.SetError(txtTen, "Trường tên không để rỗng")
            ErrPro.SetIconAlignment(txtTen, ErrorIconAlignment.MiddleRight)
        End If
        Return Tam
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
    ''' CASE turns codes that contain any non-digit into NULL, and MAX ignores NULLs, so only
    ''' all-digit codes count. With codes '10', '11' and 'AB' the result is 12. If no code is
    ''' numeric, MAX gives NULL and 10 is returned.
    ''' </summary>
    Function Lay_ma() As Integer

        Dim tbTam As New DataTable
        tbTam = Load_DataTable("SELECT Max(case when Ma not like '%[^0-9]%' then cast(Ma as int) end)as Ma FROM Tb_Trangthai ", CnnKetoan)
        If tbTam.Rows.Count > 0 And Not IsDBNull(tbTam.Rows(0)("Ma")) Then
            Return tbTam.Rows(0)("Ma") + 1
        Else
            Return 10
        End If

    End Function

    Private Sub btnCap_Nhat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCap_nhat.Click
        If Kiem_Tra() = True Then
            Dim StrCommand As String
            If Flag = True Then
                ' A code already in the list is refused here too, not only warned of while typing.
                If Load_DataTable("Select Ma from Tb_Trangthai ", CnnKetoan).Select("Ma = '" & Replace(txtMa.Text, "'", "''") & "'").Length > 0 Then
                    MsgBox("Chú ý! Mã đã tồn tại", MsgBoxStyle.Critical)
                    txtMa.Focus()
                    Exit Sub
                End If
                StrCommand = "Insert into Tb_Trangthai(Ma,Ten)values('" & Replace(txtMa.Text, "'", "''") & "',N'" & Replace(txtTen.Text, "'", "''") & "') "
            Else
                ' Only the name changes. The row is found by the trimmed code, so the code itself
                ' cannot be changed here.
                StrCommand = "Update Tb_Trangthai set ten=N'" & Replace(txtTen.Text, "'", "''") & "' Where ma='" & Replace(txtMa.Text.Trim, "'", "''") & "'"
            End If
            Command_Exc(StrCommand, CnnKetoan)
            LoadData()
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
            ' The row is found by the code currently in the text box. The fields are emptied
            ' afterwards.
            Command_Exc("Delete from Tb_Trangthai where ma='" & Replace(txtMa.Text, "'", "''") & "'", CnnKetoan)
            LoadData()
            txtMa.Text = ""
            txtTen.Text = ""
        End If
    End Sub

    Private Sub Lsv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lsv.Click
        ' An empty list, or its blank line for a new entry, has no row to read.
        If Lsv.CurrentCell.RowNumber >= CType(Lsv.DataSource, DataTable).Rows.Count Then Exit Sub
        ' Null cells are skipped, so the matching box keeps its previous value.
        If Not IsDBNull(Lsv.Item(Lsv.CurrentCell.RowNumber, 0)) Then
            txtMa.Text = Lsv.Item(Lsv.CurrentCell.RowNumber, 0)
        End If
        If Not IsDBNull(Lsv.Item(Lsv.CurrentCell.RowNumber, 1)) Then
            txtTen.Text = Lsv.Item(Lsv.CurrentCell.RowNumber, 1)
        End If
        If Not IsDBNull(Lsv.Item(Lsv.CurrentCell.RowNumber, 2)) Then
            ' The cell value is narrowed into an Int16.
            ID = Lsv.Item(Lsv.CurrentCell.RowNumber, 2)
        End If
    End Sub

    Private Sub frmNhomSP_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Dim tbTam As New DataTable
        ' If the table is empty, no row comes back and IDmoi keeps its earlier value.
        tbTam = Load_DataTable("Select Ma from Tb_Trangthai where ID=(select Max(ID) from Tb_Trangthai)", CnnKetoan)
        If tbTam.Rows.Count > 0 Then
            Me.IDmoi = tbTam.Rows(0)("Ma")
        End If
    End Sub

    Private Sub txtMa_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMa.TextChanged
        ' This runs only in add mode. Each keystroke reloads all codes and shows a warning for
        ' every matching row. Typing a second character moves focus to the name box.
        If Flag Then
            If Len(txtMa.Text) = 2 Then txtTen.Focus()
            Dim tbTam As New DataTable
            tbTam = Load_DataTable("Select Ma from Tb_Trangthai ", CnnKetoan)
            For h As Long = 0 To tbTam.Rows.Count - 1
                If tbTam.Rows(h)("Ma") = txtMa.Text Then MsgBox("Chú ý! Mã đã tồn tại", MsgBoxStyle.Critical) : txtMa.Focus()
            Next
        Else

        End If
    End Sub

    Private Sub txtMa_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMa.LostFocus
        ' Setting Text here raises TextChanged again. In add mode this repeats the duplicate check
        ' against the trimmed, upper-case code.
        If txtMa.Text <> "" Then
            txtMa.Text = txtMa.Text.TrimStart()
            txtMa.Text = txtMa.Text.TrimEnd()
            txtMa.Text = txtMa.Text.ToUpper
            If Len(txtMa.Text) = 1 Then MsgBox("Chú ý! Mã phải nhập 2 ký tự!", MsgBoxStyle.Critical) : txtMa.Focus()
        End If
    End Sub
End Class
