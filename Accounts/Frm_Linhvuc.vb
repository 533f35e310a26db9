' Maintains the Tb_Linhvuc table of codes (Ma) and names (Ten), listing Ma, Ten and ID in the grid
' Lsv and editing one row at a time through txtMa and txtTen. Flag carries the mode across events:
' btnThem sets it True, so the next save inserts, while edit, cancel and a finished save set it
' False, so saving updates the row with that Ma. Clicking a grid row fills the text boxes, and
' delete acts on whatever code is in txtMa. On close, IDmoi receives the Ma of the row with the
' largest ID.
Imports System.Data.SqlClient
Public Class frm_Linhvuc
    ''' <summary>
    ''' True only from btnThem until a save or cancel; it picks insert over update and turns on the
    ''' duplicate check in txtMa_TextChanged.
    ''' </summary>
    Dim Flag As Boolean = False
    Dim ID As Int16
    ''' <summary>
    ''' Filled when the form closes, so a caller reads it after the form is gone.
    ''' </summary>
    Public IDmoi As String
    Private Sub frm_Linhvuc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call LoadData()
        Call Ctrl_QuyenForm(Me)
    End Sub
    Private Sub LoadData()
        Dim Tb As New DataTable
        Tb = Load_DataTable("SELECT Ma,Ten,ID From Tb_Linhvuc", CnnKetoan)
        Lsv.DataSource = Tb
    End Sub
    ''' <summary>
    ''' Both boxes are checked even after the first fails, so each empty box gets its own error
    ''' icon.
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
        Call Clear_Control(Grb)
        ' Flag is already True here, so this assignment fires txtMa_TextChanged and checks the
        ' proposed code against the table at once.
        txtMa.Text = Lay_ma()
        Call Ctrl_Enable(Me, Kieu.Them)
    End Sub
    Public Function Lay_ma() As Integer
        Dim Tb As New DataTable
        ' Only codes made entirely of digits count, because the NOT LIKE pattern drops any
        ' containing a non-digit; with codes 12, 15 and AB the result is 15 + 1 = 16, and with no
        ' numeric code MAX gives NULL and 10 is used.
        Tb = Load_DataTable("SELECT Max(case when Ma not like '%[^0-9]%' then cast(Ma as int) end)as Ma FROM Tb_Linhvuc ", CnnKetoan)
        If Tb.Rows.Count > 0 And Not IsDBNull(Tb.Rows(0)("Ma")) Then
            Return Tb.Rows(0)("Ma") + 1
        Else
            Return 10
        End If
    End Function
    Private Sub btnCap_Nhat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCap_nhat.Click
        If Kiem_Tra() Then
            Dim sSql As String
            If Flag Then
                ' A code already in the list is refused here too, not only warned of while typing.
                If Load_DataTable("Select Ma from Tb_Linhvuc ", CnnKetoan).Select("Ma = '" & txtMa.Text.Replace("'", "''") & "'").Length > 0 Then
                    MsgBox("Chú ý! Mã đã tồn tại", MsgBoxStyle.Critical)
                    txtMa.Focus()
                    Exit Sub
                End If
                sSql = "Insert into Tb_Linhvuc(Ma,Ten)values('" & txtMa.Text.Replace("'", "''") & "',N'" & txtTen.Text.Replace("'", "''") & "') "
            Else
                ' An edit changes only Ten; Ma is the key and is not rewritten.
                sSql = "Update Tb_Linhvuc set ten=N'" & txtTen.Text.Replace("'", "''") & "' Where ma='" & txtMa.Text.Trim.Replace("'", "''") & "'"
            End If
            Call Command_Exc(sSql, CnnKetoan)
            ' The grid is reloaded and Flag cleared afterwards, so a later save without btnThem
            ' becomes an update.
            Call LoadData()
            Call Ctrl_Enable(Me, Kieu.Capnhat)
            Flag = False
            ErrPro.Clear()
        End If
    End Sub
    Private Sub btnHuy_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHuy.Click
        Flag = False
        Grb.Enabled = False
        Call Ctrl_Enable(Me, Kieu.Huy)
    End Sub
    Private Sub btnSua_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click
        Flag = False
        Grb.Enabled = True
        Call Ctrl_Enable(Me, Kieu.Sua)
    End Sub
    Private Sub btnXoa_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        If MsgBox("Bạn có thật sự muốn xoá bản ghi này không", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' The row removed is the one whose Ma sits in txtMa, usually the last row clicked in
            ' the grid.
            Call Command_Exc("Delete from Tb_Linhvuc where ma='" & txtMa.Text.Replace("'", "''") & "'", CnnKetoan)
            Call LoadData()
            txtMa.Text = ""
            txtTen.Text = ""
        End If
    End Sub
    Private Sub Lsv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lsv.Click
        ' An empty list, or its blank line for a new entry, has no row to read.
        If Lsv.CurrentCell.RowNumber >= CType(Lsv.DataSource, DataTable).Rows.Count Then Exit Sub
        ' Column positions follow the LoadData query: 0 is Ma, 1 is Ten, 2 is ID.
        If Not IsDBNull(Lsv(Lsv.CurrentCell.RowNumber, 0)) Then txtMa.Text = Lsv(Lsv.CurrentCell.RowNumber, 0)
        If Not IsDBNull(Lsv(Lsv.CurrentCell.RowNumber, 1)) Then txtTen.Text = Lsv(Lsv.CurrentCell.RowNumber, 1)
        If Not IsDBNull(Lsv(Lsv.CurrentCell.RowNumber, 2)) Then ID = Lsv(Lsv.CurrentCell.RowNumber, 2)
    End Sub
    Private Sub frmNhomSP_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Dim Tb As New DataTable
        ' If the table is empty no row comes back and IDmoi keeps its previous value.
        Tb = Load_DataTable("Select Ma from Tb_Linhvuc where ID=(select Max(ID) from Tb_Linhvuc)", CnnKetoan)
        If Tb.Rows.Count > 0 Then
            IDmoi = Tb.Rows(0)("Ma")
        End If
    End Sub
    Private Sub txtMa_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMa.TextChanged
        If (Flag = True) Then
            ' Reaching two characters moves focus to the name box.
            If (Len(txtMa.Text) = 2) Then
                txtTen.Focus()
            End If
            Dim Tb As New DataTable
            ' Every keystroke in add mode reloads all codes and compares them with the typed text.
            Tb = Load_DataTable("Select Ma from Tb_Linhvuc ", CnnKetoan)
            Dim I As Long
            For I = 0 To Tb.Rows.Count - 1
                If Tb.Rows(I)("Ma") = txtMa.Text Then
                    MsgBox("Chú ý! Mã đã tồn tại", MsgBoxStyle.Critical)
                    txtMa.Focus()
                End If
            Next
        Else
        End If
    End Sub
    Private Sub txtMa_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMa.LostFocus
        If txtMa.Text <> "" Then
            ' Each assignment raises TextChanged again, so in add mode the duplicate check reruns
            ' on the trimmed, upper-cased code.
            txtMa.Text = txtMa.Text.TrimStart
            txtMa.Text = txtMa.Text.TrimEnd
            txtMa.Text = txtMa.Text.ToUpper()
            ' A single character is refused and focus sent back; longer codes pass this check.
            If Len(txtMa.Text) = 1 Then
                MsgBox("Chú ý! Mã phải nhập 2 ký tự!", MsgBoxStyle.Critical)
                txtMa.Focus()
            End If
        End If
    End Sub
End Class
