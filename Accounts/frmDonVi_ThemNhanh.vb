' Provides a quick-add dialog for don_vi records. On load it fills cmbCapkh and applies form
' permissions. On save, Kiem_Tra validates the input, then ClsThemDonVi supplies a fresh code and
' inserts the row. After a successful insert, update_tinhtrang sets extra columns on that row, and
' My_insertKH optionally copies it into khach_hang. The saved code is then exposed through
' _MaDonVi before the form closes.
Imports WelbeDex.Common.MdlCommon
Imports WelbeDex.Common
Public Class frmDonVi_ThemNhanh
    ''' <summary>
    ''' Stays empty unless a save succeeds, so a caller can read it after the dialog closes to get
    ''' the new code.
    ''' </summary>
    Public _MaDonVi As String = ""
    Private Sub frmDonVi_ThemNhanh_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        MdlCommon.Load_ComboBox("SELECT Macap,Tencap From Tb_cap_khachhang ", Me.cmbCapkh, MdlCommon.CnnKetoan, False)
        ' Assigned before Ctrl_QuyenForm receives the form, so that call sees "frmThemDonVi"
        ' instead of the class name.
        Me.Name = "frmThemDonVi"
        MdlCommon.Ctrl_QuyenForm(Me)
        Me.DtpNgay.EditValue = Nothing
        ' An enabled btnThem after the permission check unlocks the input group and btnCap_nhat
        ' and hides btnThem; otherwise they keep their designer state.
        If btnThem.Enabled = True Then
            btnCap_nhat.Enabled = True
            Grb.Enabled = True
            btnThem.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Every field is checked rather than stopping at the first failure, so each faulty box gets
    ''' its own blinking icon. CheckFormatId only runs when txtTenvt is not blank.
    ''' </summary>
    Private Function Kiem_Tra() As Boolean
        Dim Flag As Boolean = True
        If Me.txtMa.Text.Trim = "" Then
            Flag = False
            ErrPro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            ErrPro.SetError(Me.txtMa, "Chưa nhập dữ liệu.")
            ErrPro.SetIconAlignment(Me.txtMa, ErrorIconAlignment.MiddleRight)
        End If

        If Me.txtTenvt.Text.Trim = String.Empty Then
            Flag = False
            ErrPro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            ErrPro.SetError(Me.txtTenvt, "Chưa nhập dữ liệu.")
            ErrPro.SetIconAlignment(Me.txtTenvt, ErrorIconAlignment.MiddleRight)

        ElseIf Not (MdlCommon.CheckFormatId(Me.txtTenvt.Text.Trim)) Then
            Flag = False
            ErrPro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            ErrPro.SetError(Me.txtTenvt, "Dữ liệu không hợp lệ.")
            ErrPro.SetIconAlignment(Me.txtTenvt, ErrorIconAlignment.MiddleRight)

        End If
        If Me.txtTen.Text.Trim = "" Then
            Flag = False
            ErrPro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            ErrPro.SetError(Me.txtTen, "Chưa nhập dữ liệu.")
            ErrPro.SetIconAlignment(Me.txtTen, ErrorIconAlignment.MiddleRight)
        End If
        Return Flag
    End Function

    Private Sub btnCap_nhat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCap_nhat.Click
        Dim Flag As Boolean

        Me.ErrPro.Clear()
        Dim v As ClsThemDonVi
        If Kiem_Tra() Then
            v = New ClsThemDonVi
            ' Whatever was typed in txtMa is overwritten by Lay_ma_Donvi here, so validation of
            ' txtMa only required it to be non-blank.
            Me.txtMa.Text = v.Lay_ma_Donvi()
            Flag = v.Adddnew(Me.txtMa.Text, Me.txtTenvt.Text, Me.txtTen.Text, Me.TxtDiaChi.Text, Me.TxtTel.Text, "", Me.TxtEmail.Text, False, Me.cmbCapkh.EditValue, 0, 1)
            ' A True result from Adddnew is treated as a duplicate code or abbreviation, and the
            ' form stays open.
            If Flag = True Then
                MsgBox("Chú ý! Mã hoặc tên viết tắt đơn vị đã tồn tại", MsgBoxStyle.Critical)
            Else
                ' Must follow the insert, because the update finds the row by the madv now held in
                ' txtMa.
                update_tinhtrang()
                If Me.chkcopy.Checked = True Then
                    Me.My_insertKH()
                End If
                _MaDonVi = Me.txtMa.Text
                Me.Close()
            End If
        End If

    End Sub
    Private Function My_insertKH() As Short
        Dim sSQL As String = ""
        Dim st As Short
        Dim c As New clskhachhang
        ' An empty DtpNgay leaves out Ngaysinh. Otherwise the date is written as MM/dd/yyyy text;
        ' for example, 5 March 2021 becomes 03/05/2021. Apostrophes are doubled so that text
        ' values can contain them.
        If Me.DtpNgay.EditValue = Nothing Then
            sSQL = "Insert into khach_hang(Makh,Tenkh,dia_chi,tel,madv) values('" & c.Lay_ma_khach() & "',N'" & Replace(Me.txtTen.Text, "'", "''") & "',N'" & Replace(Me.TxtDiaChi.Text, "'", "''") & "',N'" & Replace(Me.TxtTel.Text, "'", "''") & "','" & Replace(Me.txtMa.Text, "'", "''") & "')"
        Else
            sSQL = "Insert into khach_hang(Makh,Tenkh,dia_chi,tel,madv,Ngaysinh) values('" & c.Lay_ma_khach() & "',N'" & Replace(Me.txtTen.Text, "'", "''") & "',N'" & Replace(Me.TxtDiaChi.Text, "'", "''") & "',N'" & Replace(Me.TxtTel.Text, "'", "''") & "','" & Replace(Me.txtMa.Text, "'", "''") & "','" & Format(Me.DtpNgay.EditValue, "MM/dd/yyyy") & "')"
        End If
        If MdlCommon.Command_Exc(sSQL, CnnKetoan) = 0 Then
            st = 0
        Else
        End If
        Return st
    End Function
    Private Sub update_tinhtrang()
        Dim sSQL As String = ""
        If Me.DtpNgay.EditValue = Nothing Then
            ' loaikh becomes 1 when chk_ncc is checked and 0 otherwise, and finish is reset to 0.
            sSQL = "update don_vi set loaikh=" & IIf(Me.chk_ncc.Checked = True, 1, 0) & ",finish= 0 where madv='" & Replace(Me.txtMa.Text, "'", "''") & "'"
        Else
            sSQL = "update don_vi set Ngaysinh='" & Format(Me.DtpNgay.EditValue, "MM/dd/yyyy") & "',loaikh=" & IIf(Me.chk_ncc.Checked = True, 1, 0) & ",finish= 0 where madv='" & Replace(Me.txtMa.Text, "'", "''") & "'"
        End If
        MdlCommon.Command_Exc(sSQL, CnnKetoan)
    End Sub
    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

End Class
