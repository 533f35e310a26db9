' Drives a data-entry form made of a header and a line-item grid (GridView1), and keeps the amount
' fields in step with the grid. btnThem_Click and btnsuamoi_Click prepare a new entry with a fresh
' number from Lay_So_phieu, btnSua_Click opens the current one for editing, and btnXoa_Click
' deletes the BAO_GIA and CHI_TIET_BAO_GIA rows for SoPhieu. The tax percentage is read into the
' shared field SotienVAT, which feeds both new grid rows and line totals. GetUSDTotal sums the
' lines into txtTienhang, and edits to txtTienhang or txtchiphivanchuyen recompute
' txttongthanhtien. Keyboard shortcuts forward to the button handlers only while those buttons are
' enabled.
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors

Partial Public Class FRM_BAOGIA_B
    Inherits frm_base

    ''' <summary>
    ''' Starts a new entry with server dates and a new number, then locks the number box. Action is
    ''' True here and False in btnSua_Click, and SoPhieu = -1 leaves no existing record selected.
    ''' Any code that reads these fields relies on this state.
    ''' </summary>
    Private Sub btnThem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click
        Ctrl_Enable(Me, Kieu.Them)
        Grb.Enabled = True
        DtpNgay.Enabled = True
        dtpNgayhieuluc.Enabled = True
        dtpNgayhieuluc.DateTime = NgaySVr()
        DtpNgay.DateTime = NgaySVr()
        txtSophieu.Text = Lay_So_phieu()
        txtSophieu.Enabled = False
        Clear_Form()
        Action = True
        SoPhieu = -1
        LoadData()
    End Sub

    Private Sub btnHuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHuy.Click
    End Sub

    ''' <summary>
    ''' Ctrl_Enable sets up edit mode, and this handler then reopens only the grid and the note.
    ''' Printing is disabled while editing.
    ''' </summary>
    Private Sub btnSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click
        Ctrl_Enable(Me, Kieu.Sua)
        grdDinh_khoan.Enabled = True
        txtghichu.Enabled = True
        btnINdonvi.Enabled = False
        Action = False
    End Sub

    ''' <summary>
    ''' Runs two separate statements, header first and then its detail lines, both keyed by the
    ''' numeric SoPhieu. If SoPhieu is -1, as right after btnThem_Click, they match SOPHIEU = -1.
    ''' </summary>
    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        If MsgBox("Bạn có thật sự muốn xoá phiếu này không", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Dim strSQL As String = "DELETE BAO_GIA WHERE SOPHIEU =" & SoPhieu & ""
            Command_Exc(strSQL, CnnKetoan)

            strSQL = "DELETE CHI_TIET_BAO_GIA WHERE SOPHIEU =" & SoPhieu & ""
            Command_Exc(strSQL, CnnKetoan)

            LoadData()
            Clear_Form()
            txtSophieu.Text = ""
        End If
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Looks up the percentage for the chosen tax code, doubling quotes so the literal stays
    ''' intact. If no row matches, SotienVAT keeps its previous value.
    ''' </summary>
    Private Sub cmbLoaithue_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLoaithue.EditValueChanged
        Dim dta As New DataTable
        Dim Strsql As String = "Select PHANTRAM from TB_THUEVAT Where MAVAT = '" & Replace(cmbLoaithue.EditValue & "", "'", "''") & "' "

        dta = Load_DataTable(Strsql, CnnKetoan)
        If dta.Rows.Count > 0 Then
            SotienVAT = dta.Rows(0).Item("PHANTRAM")
        End If

        Dim i As Integer
        ' The loop stops one short of RowCount, so the last grid row is never updated. Each line
        ' becomes quantity × price plus VAT%: for example, 2 × 100,000 at 10 gives 200,000 +
        ' 20,000 = 220,000, and at 0 it gives 200,000.
        For i = 0 To GridView1.RowCount - 2
            Dim r As DataRowView = GridView1.GetRow(i)
            r("VAT") = SotienVAT
            If IsNumeric(r("Soluong")) And IsNumeric(r("Dongia")) Then r("Thanhtien") = r("Soluong") * r("Dongia") + IIf(r("VAT") <> 0, (r("Soluong") * r("Dongia")) * (r("VAT") / 100), 0)
        Next
        GridView1.UpdateCurrentRow()
        GetUSDTotal()
    End Sub
    ''' <summary>
    ''' Totals Thanhtien over the same rows as the tax loop, skipping the last one, and writes the
    ''' sum to both total boxes. Assigning txtTienhang raises txtTienhang_EditValueChanged, which
    ''' sets txttongthanhtien to shipping plus goods. So the grand total written here is replaced by
    ''' one that includes txtchiphivanchuyen.
    ''' </summary>
    Public Function GetUSDTotal()
        Dim strTotal As Double = 0
        Dim i As Integer
        For i = 0 To GridView1.RowCount - 2
            Dim r As DataRowView = GridView1.GetRow(i)
            If IsNumeric(r("Thanhtien")) Then strTotal += Val(r("Thanhtien"))
        Next

        txttongthanhtien.Text = strTotal
        If IsNumeric(txttongthanhtien.EditValue) Then
            ' Commas are stripped first because Val stops at the first comma ("1,234" would read
            ' as 1). The value is then re-formatted, so 1234567 shows as "1,234,567". A zero total
            ' formats as an empty string under "###,###".
            txttongthanhtien.EditValue = Replace(txttongthanhtien.Text, ",", "")
            txttongthanhtien.EditValue = Format(Val(txttongthanhtien.Text), "###,###")
        End If
        txtTienhang.Text = strTotal
        If IsNumeric(txtTienhang.EditValue) Then
            txtTienhang.EditValue = Replace(txtTienhang.Text, ",", "")
            txtTienhang.EditValue = Format(Val(txtTienhang.Text), "###,###")
        End If
    End Function


    ''' <summary>
    ''' Choosing a unit reloads the customer lookup with only that unit's customers and shows its
    ''' Tendv. Clearing the unit also clears the customer. cmbMakh_ButtonClick also calls this
    ''' handler directly to refresh the list.
    ''' </summary>
    Private Sub cmbDonvi_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDonvi.EditValueChanged
        If cmbDonvi.EditValue <> "" Then
            Load_ComboBox("SELECT Makh,TenKh,tel,dia_chi From khach_hang WHERE Madv='" & Replace(cmbDonvi.EditValue & "", "'", "''") & "' ", cmbMakh, CnnKetoan, False)
            lblTenDv.Text = cmbDonvi.Properties.GetDataSourceRowByKeyValue(cmbDonvi.EditValue)("Tendv")
        Else
            lblTenDv.Text = String.Empty
            cmbMakh.EditValue = Nothing
        End If
    End Sub


    Private Sub txtTienhang_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTienhang.EditValueChanged

        ' Grand total = shipping + goods, both passed through Chuanhoa before decimal conversion.
        ' For example, 50,000 + 220,000 gives 270,000, shown as "270,000".
        txttongthanhtien.Text = Convert.ToDecimal(Chuanhoa(txtchiphivanchuyen.Text)) + Convert.ToDecimal(Chuanhoa(txtTienhang.Text))
        If IsNumeric(txttongthanhtien.EditValue) Then
            txttongthanhtien.EditValue = Replace(txttongthanhtien.Text, ",", "")
            txttongthanhtien.EditValue = Format(Val(txttongthanhtien.Text), "###,###")
        End If


    End Sub

    Private Sub TXTMADV_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Recomputes the grand total and re-formats the shipping box itself. That assignment raises
    ''' this handler again, but the second pass yields the same formatted text.
    ''' </summary>
    Private Sub txtchiphivanchuyen_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtchiphivanchuyen.EditValueChanged
        txttongthanhtien.Text = Convert.ToDecimal(Chuanhoa(txtchiphivanchuyen.Text)) + Convert.ToDecimal(Chuanhoa(txtTienhang.Text))
        If IsNumeric(txtchiphivanchuyen.EditValue) Then txtchiphivanchuyen.EditValue = Format(Val(Chuanhoa(txtchiphivanchuyen.Text)), "###,###")
        If IsNumeric(txttongthanhtien.EditValue) Then txttongthanhtien.EditValue = Format(Val(Chuanhoa(txttongthanhtien.Text)), "###,###")
    End Sub

    Private Sub Label18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub LookUpEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbchienluoc.EditValueChanged

    End Sub

    ''' <summary>
    ''' Creates a new entry based on the current one. The current SoPhieu is stored in
    ''' txtSophieuBGgoc before a new number is drawn. Clear_Form is not called, so the grid lines
    ''' and header fields carry over. The status is blanked and suaphieu is set. Unlike
    ''' btnThem_Click, the dates come from Date.Today, not NgaySVr.
    ''' </summary>
    Private Sub btnsuamoi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsuamoi.Click
        Ctrl_Enable(Me, Kieu.Them)
        DtpNgay.DateTime = Date.Today
        dtpNgayhieuluc.DateTime = Date.Today
        Grb.Enabled = True
        DtpNgay.Enabled = True
        dtpNgayhieuluc.Enabled = True
        txttinhtrangbaogia.Text = ""
        txtSophieuBGgoc.Text = SoPhieu
        txtSophieu.Text = Lay_So_phieu()
        txtSophieu.Enabled = False
        Action = True
        suaphieu = True
    End Sub

    Private Sub FRM_BAOGIA_LAPBAOGIA_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        ' F6 removes the focused row and renumbers STT from 1, skipping the last row, then
        ' refreshes the totals.
        If e.KeyCode = Windows.Forms.Keys.F6 Then
            Dim dvr As DataRowView
            dvr = GridView1.GetRow(GridView1.FocusedRowHandle)
            If Not dvr Is Nothing Then dvr.Delete()
            Dim i As Short
            For i = 0 To GridView1.RowCount - 2
                Dim dr As DataRowView
                dr = GridView1.GetRow(i)
                dr("STT") = i + 1
            Next
            GridView1.UpdateCurrentRow()
            GetUSDTotal()
        ElseIf e.Control And e.KeyCode = Windows.Forms.Keys.U Then
            If btnHuy.Enabled = True Then Call btnHuy_Click(sender, e)
        ElseIf e.Control And e.KeyCode = Windows.Forms.Keys.D Then
            If btnXoa.Enabled = True Then Call btnXoa_Click(sender, e)
        ElseIf e.Control And e.KeyCode = Windows.Forms.Keys.E Then
            If btnSua.Enabled = True Then Call btnSua_Click(sender, e)
        ElseIf e.Control And e.KeyCode = Windows.Forms.Keys.N Then
            If btnThem.Enabled = True Then Call btnThem_Click(sender, e)
        ElseIf e.Control And e.KeyCode = Windows.Forms.Keys.P Then
            If btnINdonvi.Enabled = True Then Call btnINdonvi_Click(sender, e)
        ElseIf e.Control And e.KeyCode = Windows.Forms.Keys.S Then
            If btnCap_nhat.Enabled = True Then Call btnCap_nhat_Click(sender, e)
        ElseIf e.Control And e.KeyCode = Windows.Forms.Keys.F4 Then
            If btnThoat.Enabled = True Then Call btnThoat_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' New lines take the current SotienVAT and zero amounts. With no rows, ID is 0 and STT is 1;
    ''' otherwise both are Rows.Count + 1. For example, 3 rows give ID 4 and STT 4.
    ''' </summary>
    Private Sub GridView1_InitNewRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.InitNewRowEventArgs) Handles GridView1.InitNewRow
        Dim dr As DataRow = GridView1.GetDataRow(e.RowHandle)
        Dim drPrevious As DataRow = GridView1.GetDataRow(e.RowHandle - 1)
        dr("VAT") = SotienVAT
        dr("THANHTIEN") = 0
        dr("SOLUONG") = 0
        dr("DONGIA") = 0
        If dr.Table.Rows.Count = 0 Then
            dr("ID") = 0
            dr("STT") = 1
        Else
            dr("ID") = dr.Table.Rows.Count + 1
            dr("STT") = dr.Table.Rows.Count + 1
        End If
    End Sub

    ''' <summary>
    ''' Fills the two text boxes from the tel and dia_chi columns of the selected customer's lookup
    ''' row, and blanks them when nothing is selected.
    ''' </summary>
    Private Sub cmbMakh_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMakh.EditValueChanged
        If cmbMakh.EditValue <> "" Then
            txtgiaohang.Text = cmbMakh.Properties.GetDataSourceRowByKeyValue(cmbMakh.EditValue)("tel")
            txtxuatxu.Text = cmbMakh.Properties.GetDataSourceRowByKeyValue(cmbMakh.EditValue)("dia_chi")
        Else
            txtgiaohang.Text = String.Empty
            txtxuatxu.Text = String.Empty
        End If
    End Sub

    Private Sub cmbDonvi_Properties_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbDonvi.ButtonClick
        ' The Plus button opens the quick-add dialog. A non-blank code reloads the unit list and
        ' selects the new unit, which raises cmbDonvi_EditValueChanged to load its customers.
        If e.Button.Kind = ButtonPredefines.Plus Then
            Dim dv As New frmDonVi_ThemNhanh
            dv.ShowDialog()
            If dv._MaDonVi.Trim <> "" Then
                Load_ComboBox("SELECT Madv,tenvt,Tendv From Don_vi order by tenvt,Tendv", cmbDonvi, CnnKetoan, False)
                cmbDonvi.EditValue = dv._MaDonVi
            End If
        End If
    End Sub

    Private Sub cmbMakh_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbMakh.ButtonClick
        If e.Button.Kind = ButtonPredefines.Plus Then
            Dim kh As New frmKhachHang_ThemNhanh
            ' Passes the current unit into the dialog. Afterwards, the unit handler is called
            ' directly so the new customer is in the lookup before it is selected.
            If cmbDonvi.EditValue <> "" Then kh._MaDonVi = cmbDonvi.EditValue
            kh.ShowDialog()
            If kh._MaKhachHang.Trim <> "" Then
                If cmbDonvi.EditValue <> "" Then
                    Call cmbDonvi_EditValueChanged(Nothing, Nothing)
                End If
                cmbMakh.EditValue = kh._MaKhachHang
            End If

        End If
    End Sub

    Private Sub grdDinh_khoan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdDinh_khoan.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Delete Then
            ' Only non-negative row handles, which are data rows, are deleted. After the deletion,
            ' Stt is renumbered, and GetUSDTotal runs on each pass of that loop.
            If GridView1.FocusedRowHandle >= 0 Then
                GridView1.DeleteRow(GridView1.FocusedRowHandle)


                Dim i As Integer
                For i = 0 To GridView1.RowCount - 2
                    GridView1.SetRowCellValue(i, "Stt", i + 1)
                    Call GetUSDTotal()
                Next
            End If
        End If
    End Sub

    Private Sub RepositoryItemLookUpEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemLookUpEdit1.ButtonClick

        If e.Button.Kind = ButtonPredefines.Plus Then

            Dim pr As New frmSanPham_ThemNhanh
            pr.ShowDialog()
            If pr._MaSanPham.Trim <> "" Then

                Dim dt As New DataTable
                ' Reloads products, prefixing the group name to tensp when _TenNhom_TenSp is True.
                ' The same DataTable then feeds all five repository editors so their lists match.
                dt = Load_DataTable("select san_pham.masp,san_pham.MAHANGHOA," & IIf(_TenNhom_TenSp = True, "nhom_sp.Tennhom + ' ' +", "") & " san_pham.tensp as tensp,san_pham.donvt as DonVT  " & _
                                    "from san_pham inner join nhom_sp on san_pham.manhom=nhom_sp.manhom order by san_pham.tensp ", CnnKetoan)
                RepositoryItemLookUpEdit1.DataSource = dt
                RepositoryItemLookUpEdit2.DataSource = dt
                RepositoryItemLookUpEdit3.DataSource = dt
                RepositoryItemLookUpEdit4.DataSource = dt
                RepositoryItemSearchLookUpEdit1.DataSource = dt

                ' AddNewRow raises GridView1_InitNewRow for the defaults before MASP is set to the
                ' new product code.
                GridView1.AddNewRow()
                GridView1.SetRowCellValue(GridView1.FocusedRowHandle, "MASP", pr._MaSanPham)
            End If
        End If
    End Sub

End Class
