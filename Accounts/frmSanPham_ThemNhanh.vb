''' <summary>
''' A quick-add dialog for a single product. Choosing a group looks up the largest numeric suffix
''' among that group's codes, keeps it in Strmasp_ with the prefix in Strmanhom_, and proposes the
''' next free code. On save, Kiem_Tra validates the fields and the code is worked out again from
''' those two fields. The product is then inserted through clssanpham, its finish flag is cleared
''' and a stock record is added. The new code is left in _MaSanPham for the caller to read after the
''' form closes.
''' </summary>
Public Class frmSanPham_ThemNhanh
    ''' <summary>
    ''' Stays "" when the form is closed without a successful save.
    ''' </summary>
    Public _MaSanPham As String = ""
    Dim Strmanhom_ As String = ""
    Dim Strmasp_ As String = ""
    Private Sub frmSanPham_ThemNhanh_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MdlCommon.Load_ComboBox("Select Manhom,Tennhom from nhom_sp order by tennhom ", CmbManhom, CnnKetoan, False)
        MdlCommon.Load_ComboBox("Select MaBH,TenBH from Bao_hanh order by TenBH", cmbBaohanh, CnnKetoan, False)
        ' Renamed before the permission call, so Ctrl_QuyenForm receives a form named "frmSanpham"
        ' rather than this class's own name.
        Me.Name = "frmSanpham"
        MdlCommon.Ctrl_QuyenForm(Me)
        ' When the add permission leaves btnThem enabled, saving is unlocked directly and btnThem
        ' is hidden, because this form only ever adds.
        If btnThem.Enabled Then
            btnCap_nhat.Enabled = True
            Grb.Enabled = True
            btnThem.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Every check runs even after one fails, so each bad field gets its own error icon. The result
    ''' is False if any check failed.
    ''' </summary>
    Private Function Kiem_Tra() As Boolean
        Kiem_Tra = True
        If Me.TxtTensp.Text.Trim = "" Then
            Kiem_Tra = False
            Errpro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            Errpro.SetError(TxtTensp, "Chưa nhập dữ liệu.")
            Errpro.SetIconAlignment(TxtTensp, ErrorIconAlignment.MiddleRight)
        End If
        If Txtmavach.Text.Trim <> "" Then

            If Not IsNumeric(Txtmavach.Text.Trim) Then
                Kiem_Tra = False
                Errpro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
                Errpro.SetError(Txtmavach, "Dữ liệu không hợp lệ.")
                Errpro.SetIconAlignment(Txtmavach, ErrorIconAlignment.MiddleRight)
            End If
        End If
        If Me.CmbManhom.EditValue = "" Then
            Kiem_Tra = False
            Errpro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            Errpro.SetError(CmbManhom, "Chưa nhập dữ liệu.")
            Errpro.SetIconAlignment(CmbManhom, ErrorIconAlignment.MiddleRight)
        End If

        If Me.txtMahanghoa.Text.Trim = "" Then
            Kiem_Tra = False
            Errpro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            Errpro.SetError(txtMahanghoa, "Chưa nhập dữ liệu.")
            Errpro.SetIconAlignment(txtMahanghoa, ErrorIconAlignment.MiddleRight)
        Else
            Dim Rs_Mhang_SP As New DataTable, Sql As String
            ' Loads the hanghoa codes of all products except the current Masp and compares them in
            ' memory against the untrimmed text.
            Sql = "Select isnull(Mahanghoa,'')Mahanghoa from San_pham Where Masp <> '" & Replace(Me.TxtMasp.Text, "'", "''") & "'"
            Rs_Mhang_SP = MdlCommon.Load_DataTable(Sql, CnnKetoan)
            If Rs_Mhang_SP.Rows.Count > 0 Then
                For i As Long = 0 To Rs_Mhang_SP.Rows.Count - 1
                    If Rs_Mhang_SP.Rows(i).Item("Mahanghoa") = Me.txtMahanghoa.Text Then
                        Kiem_Tra = False
                        Errpro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
                        Errpro.SetError(txtMahanghoa, "Mã hàng hoá đã có")
                        Errpro.SetIconAlignment(txtMahanghoa, ErrorIconAlignment.MiddleRight)
                    End If
                Next i
            End If
        End If

    End Function
    ''' <summary>
    ''' Keeps only the digits of strMasp, adds 1, then queries until prefix plus number is unused.
    ''' For example, "41" with "DT-" tries DT-42, then DT-43 if 42 exists. An empty or digitless
    ''' strMasp starts at 1.
    ''' </summary>
    Private Function lay_ma_SP(ByVal strMasp As String, ByVal strManhom As String) As String

        Dim MaxSp As String
        Dim rsTmp As New DataTable
        Dim i As Integer
        Dim strCauTruyVan As String
        Dim blnCoTrung As Boolean = True
        'Lay ma nho nhat trong masp va so sanh ma nay voi cac ma khach xem co trung hay chua
        'neu trung thi tang ma len 1
        'neu khong trung thi lay ma hien tai.
        If Len(strMasp) > 0 Then
            ' lay ma 
            For i = 1 To Len(strMasp)

                If IsNumeric(Mid$(strMasp, i, 1)) Then
                    MaxSp = MaxSp & Mid$(strMasp, i, 1)
                End If
            Next

        End If
        If IsNumeric(MaxSp) Then
            MaxSp = Val(MaxSp) + 1
        Else
            MaxSp = 1
        End If
        Do While blnCoTrung
            strCauTruyVan = "select masp from san_pham WHERE masp='" & Replace(strManhom & MaxSp, "'", "''") & "'"
            rsTmp = MdlCommon.Load_DataTable(strCauTruyVan, CnnKetoan)
            If rsTmp.Rows.Count > 0 Then
                MaxSp = Val(MaxSp) + 1
            Else
                blnCoTrung = False
            End If
        Loop
        lay_ma_SP = strManhom & MaxSp
    End Function
    Private Sub btnCap_nhat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCap_nhat.Click
        Errpro.Clear()
        If Kiem_Tra() = False Then Exit Sub
        Dim SqlCoppy As Short

        Me.Txtmavach.Text = Me.Txtmavach.Text.Trim
        ' Strips leading zeros but always keeps the last character: "0070" becomes "70", and "000"
        ' becomes "0". The index never moves, so only the first character is ever tested.
        While SqlCoppy < Me.Txtmavach.Text.Length - 1
            If Me.Txtmavach.Text.Substring(SqlCoppy, 1) = 0 Then
                Me.Txtmavach.Text = Me.Txtmavach.Text.Substring(1)
            Else : Exit While
            End If
        End While

        Dim clssp As New clssanpham
        ' Recomputed here so that codes inserted since the group was picked are skipped.
        Me.TxtMasp.Text = lay_ma_SP(Strmasp_, Strmanhom_)

        ' A True result from Addnew is treated as a duplicate code and aborts the save. An empty
        ' barcode is sent as "0".
        If clssp.Addnew(Me.TxtMasp.Text.Trim, _
                       Me.CmbManhom.EditValue, _
                       Me.TxtTensp.Text.Trim, Me.TxtDonVT.Text.Trim, Me.Txtmota.Text.Trim, _
                       Me.cmbBaohanh.EditValue, _
                       Me.txtMahanghoa.Text.Trim, _
                       IIf(Me.Txtmavach.Text.Trim = "", "0", Me.Txtmavach.Text.Trim), _
                       0, 1) Then

            MsgBox("Chú ý! Mã sản phẩm đã tồn tại ", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Runs only after a successful insert, because it updates by the new code.
        update_tinhtrang()

        Dim clsTMTK = New ClsThem_moi_Ton_Kho

        ' The outcome of the stock insert is not acted on.
        If clsTMTK.AddNew(Me.TxtMasp.Text.Trim, 0, 0, 1) Then

        End If

        _MaSanPham = Me.TxtMasp.Text.Trim
        Me.Close()
        Exit Sub
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub CmbManhom_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbManhom.EditValueChanged
        Dim Rs_SãnPhẩm As New DataTable, Rs_Canh_BáoSSản_Phẩm As New DataTable, Sql As String
        Strmasp_ = ""
        ' Skips the group name plus its hyphen and casts the rest to int. For group "DT" this is
        ' right(masp, len(masp)-3), so "DT-41" gives 41. Only codes shaped "DT-…" in that group
        ' are counted.
        Sql = "select max(cast(right(masp,len(masp)-" & Len(Trim(Me.CmbManhom.EditValue)) + 1 & ") as int)) as Masp from san_pham where Manhom='" & Replace(CStr(Me.CmbManhom.EditValue), "'", "''") & "' and masp like '" & Replace(CStr(Me.CmbManhom.EditValue), "'", "''") & "-%'"

        Rs_SãnPhẩm = Load_DataTable(Sql, CnnKetoan)
        If Rs_SãnPhẩm.Rows.Count > 0 Then
            If Not IsDBNull(Rs_SãnPhẩm.Rows(0).Item("Masp")) Then
                Strmasp_ = Rs_SãnPhẩm.Rows(0).Item("Masp")
            End If
        End If

        ' The hyphen becomes part of the prefix used by lay_ma_SP.
        Strmanhom_ = (Me.CmbManhom.EditValue + "-")
        Me.TxtMasp.Text = lay_ma_SP(Strmasp_, Strmanhom_)

        ' The hanghoa code defaults to the proposed product code.
        Me.txtMahanghoa.Text = Me.TxtMasp.Text
    End Sub
    Private Sub update_tinhtrang()
        Dim strsql As String = ""
        ' Matches on the code assigned in btnCap_nhat_Click.
        strsql = "update san_pham set finish=0  where masp='" & Replace(Me.TxtMasp.Text, "'", "''") & "'"
        Command_Exc(strsql, CnnKetoan)
    End Sub

End Class
