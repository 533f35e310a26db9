' Maintains the Tb_Mucuutien list of code and name pairs through a grid and two text boxes on the
' CnnKetoan connection. Flag chooses what the save button writes: the add button sets it and
' proposes the next numeric code, so the save inserts; the edit and cancel buttons clear it, so
' the save updates the name of the row whose code is in txtMa. Clicking a grid row copies its
' code, name and ID into the fields that the save and delete read. Every successful write reloads
' the grid. On close, IDmoi is set to the code of the row with the largest ID for the caller to
' read.
Partial Public Class frm_Mucuutien
    ''' <summary>
    ''' Set by the add button and cleared by save, cancel and edit; while it is True the code box
    ''' checks for duplicates as the user types.
    ''' </summary>
    Dim Flag As Boolean = False
    ''' <summary>
    ''' Reset to 0 on add and filled from the grid's third column on a row click.
    ''' </summary>
    Dim ID As Short
    ''' <summary>
    ''' Stays Nothing unless the form closes while the table holds at least one row.
    ''' </summary>
    Public IDmoi As String

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

	End Sub

    Private Sub frm_Mucuutien_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadData()
        Ctrl_QuyenForm(Me)
    End Sub
    Private Sub LoadData()
        Dim Dt As New DataTable
        ' Column order Ma, Ten, ID fixes the positions 0, 1 and 2 that Lsv_Click reads.
        Dt = Load_DataTable("SELECT Ma,Ten,ID From Tb_Mucuutien", CnnKetoan)
        Lsv.DataSource = Dt
    End Sub
    ''' <summary>
    ''' Checks both boxes instead of stopping at the first, so each empty one gets its own error
    ''' icon. Only an exactly empty string fails, so a box holding spaces passes.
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
        Kiem_Tra = Tam
    End Function

    Private Sub btnThoat_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub btnThem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click
        Flag = True
        ID = 0
        Clear_Control(Grb)
        ' The Integer result is converted to text for the box.
        txtMa.Text = Lay_ma()
        Ctrl_Enable(Me, Kieu.Them)
    End Sub
    ''' <summary>
    ''' Only all-digit codes count toward the maximum. For example, codes 12, AB and 15 give 15 + 1
    ''' = 16; with no numeric code the query yields NULL and 10 is returned.
    ''' </summary>
    Public Function Lay_ma() As Integer
        Dim tb As New DataTable
        tb = Load_DataTable("SELECT Max(case when Ma not like '%[^0-9]%' then cast(Ma as int) end)as Ma FROM Tb_Mucuutien ", CnnKetoan)
        If tb.Rows.Count > 0 And IsDBNull(tb.Rows(0)("Ma")) = False Then
            Return tb.Rows(0)("Ma") + 1
        Else
            Return 10
        End If
    End Function

    Private Sub btnCap_Nhat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCap_nhat.Click
        If Kiem_Tra() Then
            Dim strSQL As String
            ' Insert mode; the check runs against a fresh copy of the table, with quotes doubled
            ' so a code containing a quote still matches.
            If Flag = True Then
                ' A code already in the list is refused here too, not only warned of while typing.
                If Load_DataTable("Select Ma from Tb_Mucuutien ", CnnKetoan).Select("Ma = '" & txtMa.Text.Replace("'", "''") & "'").Length > 0 Then
                    MsgBox("Chú ý! Mã đã tồn tại", MsgBoxStyle.Critical)
                    txtMa.Focus()
                    Exit Sub
                End If
                ' Quotes are doubled inside the literals, and the N prefix keeps Unicode
                ' characters in the name.
                strSQL = "Insert into Tb_Mucuutien(Ma,Ten)" & "values('" & txtMa.Text.Replace("'", "''") & "',N'" & txtTen.Text.Replace("'", "''") & "') "
            Else
                ' Only the name changes; the row is found by the trimmed code, so the code itself
                ' cannot be edited here.
                strSQL = "Update Tb_Mucuutien set ten=N'" & txtTen.Text.Replace("'", "''") & "' Where ma='" & txtMa.Text.Trim.Replace("'", "''") & "'"
            End If
            Command_Exc(strSQL, CnnKetoan)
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
            ' Deletes by whatever code is in the box at this moment, normally the one copied from
            ' the last clicked row.
            Command_Exc("Delete from Tb_Mucuutien where ma='" & txtMa.Text.Replace("'", "''") & "'", CnnKetoan)
            LoadData()
            txtMa.Text = ""
            txtTen.Text = ""
        End If
    End Sub

    Private Sub Lsv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lsv.Click
        ' An empty list, or its blank line for a new entry, has no row to read.
        If Lsv.CurrentCell.RowNumber >= CType(Lsv.DataSource, DataTable).Rows.Count Then Exit Sub
        ' Columns 0, 1 and 2 are Ma, Ten and ID, matching the order in LoadData's query.
        If IsDBNull(Lsv(Lsv.CurrentCell.RowNumber, 0)) = False Then
            txtMa.Text = Lsv(Lsv.CurrentCell.RowNumber, 0)
        End If
        If IsDBNull(Lsv(Lsv.CurrentCell.RowNumber, 1)) = False Then
            txtTen.Text = Lsv(Lsv.CurrentCell.RowNumber, 1)
        End If
        If IsDBNull(Lsv(Lsv.CurrentCell.RowNumber, 2)) = False Then
            Me.ID = Lsv(Lsv.CurrentCell.RowNumber, 2)
        End If
    End Sub

    Private Sub frmNhomSP_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Dim tb As DataTable
        tb = New DataTable
        ' If the rows with IDs 3, 7 and 9 have codes 10, 11 and 12, IDmoi becomes 12.
        tb = Load_DataTable("Select Ma from Tb_Mucuutien where ID=(select Max(ID) from Tb_Mucuutien)", CnnKetoan)
        If tb.Rows.Count > 0 Then
            IDmoi = tb.Rows(0)("Ma")
        End If
    End Sub

    Private Sub txtMa_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMa.TextChanged
        If Flag = True Then
            ' Moves on to the name at two characters, the length the focus-leave check asks for.
            If Len(txtMa.Text) = 2 Then
                txtTen.Focus()
            End If

            Dim tb As DataTable
            tb = New DataTable
            tb = Load_DataTable("Select Ma from Tb_Mucuutien ", CnnKetoan)
            Dim i As Long
            For i = 0 To tb.Rows.Count - 1
                ' Queries the table on every keystroke and shows one message for each row whose
                ' code equals the text.
                If tb.Rows(i)("Ma") = txtMa.Text Then
                    MsgBox("Chú ý! Mã đã tồn tại", MsgBoxStyle.Critical)
                    txtMa.Focus()
                End If
            Next
        Else

        End If
    End Sub

    Private Sub txtMa_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMa.LostFocus
        If txtMa.Text <> "" Then
            ' Normalizes the code before saving. A one-character code only triggers a warning and
            ' is not blocked.
            txtMa.Text = txtMa.Text.TrimStart
            txtMa.Text = txtMa.Text.TrimEnd
            txtMa.Text = txtMa.Text.ToUpper
            If Len(txtMa.Text) = 1 Then
                MsgBox("Chú ý! Mã phải nhập 2 ký tự!", MsgBoxStyle.Critical)
                txtMa.Focus()
            End If
        End If
    End Sub
End Class
