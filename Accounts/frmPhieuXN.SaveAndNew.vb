' Saves an import/export voucher and prepares the form for a new one. The save handler validates
' the detail grid, then either inserts or updates the voucher and logs history, and for some
' voucher types also creates a linked cash voucher through clsThuchi. After saving, it refreshes
' debt totals and the detail grid and switches the toolbar to the saved state. Nhapmoi resets the
' form by clearing fields, choosing the default voucher type and loading the server date and the
' last exchange rate. The keyboard handler sends shortcuts to the same button handlers, but only
' while the matching button is enabled.
Imports Accounts.MdlCommon
Imports DevExpress.Data.Helpers
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.Utils.Menu
Imports Accounts.clsNhapxuat
Imports Microsoft.VisualBasic.Compatibility
Partial Public Class frmPhieuXN
    Inherits frm_base

    ''' <summary>
    ''' Runs CheckValidation first; if it fails, the handler exits and nothing is saved or
    ''' re-enabled. k, n, r and v are never assigned here, so each ThemPhieuTC call gets 0 for its
    ''' last three integer arguments.
    ''' </summary>
    Private Sub btnCap_nhat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCap_nhat.Click
        Dim k As Integer
        Dim n As Integer
        Dim r As Integer
        Dim v As Integer
        ErrPro.Clear()
        Dim tempCnn As String = CnnKetoan.ConnectionString
        Dim strSql As String

        If CheckValidation() Then
            Dim Item As DataRowView
            If GridView1.RowCount > 0 Then
                ' The loop stops at RowCount - 2, so the last grid row is not checked. The first
                ' row with no product, zero quantity or negative quantity shows a message, focuses
                ' the grid and cancels the whole save.
                For Item1 As Short = 0 To GridView1.RowCount - 2
                    Item = GridView1.GetRow(Item1)
                    If IsDBNull(Item("Masp")) Then
                        MsgBox("Bạn chưa chọn sản phẩm.")
                        grdDinh_khoan.Focus()
                        Exit Sub
                    End If
                    If Item("Soluong") = 0 Then
                        MsgBox("Bạn chưa nhập số lượng.")
                        grdDinh_khoan.Focus()
                        Exit Sub
                    End If
                    If Item("Soluong") < 0 Then
                        MsgBox("Bạn không thể chọn số lượng âm.")
                        grdDinh_khoan.Focus()
                        Exit Sub
                    End If
                Next
            End If
            ' blnType selects insert (True) or update (False). The history note set in GhichuLSXN
            ' must be assigned before LicsuPhieuXN is called so the log records the action.
            If blnType = True Then
                INSERT()
                GhichuLSXN = "Thêm mới"
                LicsuPhieuXN()
                ' Linked cash vouchers are created only on insert and only when _ThuChi is set.
                ' Updates only show warnings, so any linked cash voucher must be edited by hand.
                If _ThuChi = True Then
                    If cmbLoai_xuat.EditValue = "TTN" Or cmbLoai_xuat.EditValue = "XBL" Then
                        Dim FrmPhieutc As New frmPhieuTC
                        Dim clsThuchi As New clsThuchi
                        ' Checks whether a Ton_Quy row exists for fund 1TM on the voucher date by
                        ' comparing dates in MM/dd/yyyy form (SQL Server style 101). If there is
                        ' none, TinhTonQuy is called before the cash voucher is added.
                        strSql = "Select * from Ton_Quy WHERE MaQuy = '" & "1TM" & "' AND cast(Convert(char(10),Ngay,101) as datetime)='" & Format(DtpNgay.DateTime, "MM/dd/yyyy") & "'"
                        Dim tb_smgQUY As DataTable = Load_DataTable(strSql, CnnKetoan)
                        If tb_smgQUY.Rows.Count > 0 Then

                        Else
                            clsThuchi.TinhTonQuy(CnnKetoan)
                        End If

                        ' TTN and XBL create a voucher with the second argument True and code
                        ' 2TPX. The amount comes from txtQuyet_toan, with an empty box giving 0.
                        ' Lay_So_phieu gets the opposite of blnLoaiphieu. The Boolean result of
                        ' ThemPhieuTC is not checked.
                        If clsThuchi.ThemPhieuTC(clsThuchi.Lay_So_phieu(IIf(blnLoaiphieu = False, True, False)), True, False, "2TPX", DtpNgay.DateTime, "1TM", scbokh.EditValue, scbodvi.EditValue, 0, IIf(txtTygia.Text <> "", Chuanhoa(txtTygia.Text), 0), Chuanhoa(txtQuyet_toan.Text), IIf(txtQuyet_toan.Text <> "", Chuanhoa(txtQuyet_toan.Text), 0), "Phiếu này được phát sinh từ phiếu Xuất TTN: " & txtSophieu.Text & "", 0, 0, CmbNVBH.EditValue, CmbNVBH.EditValue, cmbbanhang.EditValue, CmbKhohang.EditValue, k, k, k, CnnKetoan) Then

                        End If
                    End If
                    ' TN follows the same steps as TTN but passes False as the second argument and
                    ' code 2CPN, with a note that names the voucher as an import.
                    If cmbLoai_xuat.EditValue = "TN" Then
                        Dim FrmPhieutc As New frmPhieuTC
                        Dim clsThuchi As New clsThuchi
                        strSql = "Select * from Ton_Quy WHERE MaQuy = '" & "1TM" & "' AND Convert(char(10),Ngay,101) ='" & Format(DtpNgay.DateTime, "MM/dd/yyyy") & "'"
                        Dim tb_smgQUY As DataTable = Load_DataTable(strSql, CnnKetoan)
                        If tb_smgQUY.Rows.Count > 0 Then

                        Else
                            clsThuchi.TinhTonQuy(CnnKetoan)
                        End If

                        If clsThuchi.ThemPhieuTC(clsThuchi.Lay_So_phieu(IIf(blnLoaiphieu = False, True, False)), False, False, "2CPN", DtpNgay.DateTime, "1TM", scbokh.EditValue, scbodvi.EditValue, 0, IIf(txtTygia.Text <> "", Chuanhoa(txtTygia.Text), 0), Chuanhoa(txtQuyet_toan.Text), IIf(txtQuyet_toan.Text <> "", Chuanhoa(txtQuyet_toan.Text), 0), "Phiếu này được phát sinh từ phiếu nhập TTN: " & txtSophieu.Text & "", 0, 0, CmbNVBH.EditValue, CmbNVBH.EditValue, cmbbanhang.EditValue, CmbKhohang.EditValue, n, n, n, CnnKetoan) Then

                        End If

                    End If
                    ' TTC and TC create a cash voucher only when the paid amount is positive; for
                    ' example, an empty box or "0" in txtTienTt skips both. The amount comes from
                    ' txtTienTt instead of txtQuyet_toan.
                    If Val(txtTienTt.Text) > 0 Then
                        If cmbLoai_xuat.EditValue = "TTC" Then
                            Dim FrmPhieutc As New frmPhieuTC
                            Dim clsThuchi As New clsThuchi
                            strSql = "Select * from Ton_Quy WHERE MaQuy = '" & "1TM" & "' AND Convert(char(10),Ngay,101) ='" & Format(DtpNgay.DateTime, "MM/dd/yyyy") & "'"
                            Dim tb_smgQUY As DataTable = Load_DataTable(strSql, CnnKetoan)
                            If tb_smgQUY.Rows.Count > 0 Then

                            Else
                                clsThuchi.TinhTonQuy(CnnKetoan)
                            End If

                            If clsThuchi.ThemPhieuTC(clsThuchi.Lay_So_phieu(IIf(blnLoaiphieu = False, True, False)), True, False, "2TPX", DtpNgay.DateTime, "1TM", scbokh.EditValue, scbodvi.EditValue, 0, IIf(txtTygia.Text <> "", Chuanhoa(txtTygia.Text), 0), Chuanhoa(txtTienTt.Text), IIf(txtTienTt.Text <> "", Chuanhoa(txtTienTt.Text), 0), "Phiếu này được phát sinh từ phiếu Xuất TTC: " & txtSophieu.Text & "", 0, 0, CmbNVBH.EditValue, CmbNVBH.EditValue, cmbbanhang.EditValue, CmbKhohang.EditValue, r, r, r, CnnKetoan) Then

                            End If
                        End If
                        If cmbLoai_xuat.EditValue = "TC" Then
                            Dim FrmPhieutc As New frmPhieuTC
                            Dim clsThuchi As New clsThuchi
                            strSql = "Select * from Ton_Quy WHERE MaQuy = '" & "1TM" & "' AND Convert(char(10),Ngay,101) ='" & Format(DtpNgay.DateTime, "MM/dd/yyyy") & "'"
                            Dim tb_smgQUY As DataTable = Load_DataTable(strSql, CnnKetoan)
                            If tb_smgQUY.Rows.Count > 0 Then

                            Else
                                clsThuchi.TinhTonQuy(CnnKetoan)
                            End If

                            If clsThuchi.ThemPhieuTC(clsThuchi.Lay_So_phieu(IIf(blnLoaiphieu = False, True, False)), False, False, "2CPN", DtpNgay.DateTime, "1TM", scbokh.EditValue, scbodvi.EditValue, 0, IIf(txtTygia.Text <> "", Chuanhoa(txtTygia.Text), 0), Chuanhoa(txtTienTt.Text), IIf(txtTienTt.Text <> "", Chuanhoa(txtTienTt.Text), 0), "Phiếu này được phát sinh từ phiếu nhập TTC: " & txtSophieu.Text & "", 0, 0, CmbNVBH.EditValue, CmbNVBH.EditValue, cmbbanhang.EditValue, CmbKhohang.EditValue, v, v, v, CnnKetoan) Then

                            End If
                        End If

                    End If
                End If
            Else
                UPDATA()
                GhichuLSXN = "Sửa phiếu"
                LicsuPhieuXN()
                ' Internal transfer types (XNB/NNB) only get a warning; the matching voucher in
                ' the other warehouse is not updated here.
                If cmbLoai_xuat.EditValue = "XNB" Or cmbLoai_xuat.EditValue = "NNB" Then
                    MsgBox("Bạn cần phải sửa phiếu xuất nhập nội bộ tương ứng, nếu không sẽ lệch kho!")
                End If
                If _ThuChi = True Then
                    If cmbLoai_xuat.EditValue = "TTN" Then
                        MsgBox(" CHÚ Ý! Bạn cần phải sửa phiếu thu thanh toán ngay phát sinh từ phiếu xuất này,nếu không sẽ lệch công nợ!")
                    End If
                    If cmbLoai_xuat.EditValue = "TN" Then
                        MsgBox(" CHÚ Ý! Bạn cần phải sửa phiếu chi thanh toán ngay phát sinh từ phiếu nhập này,nếu không sẽ lệch công nợ!")
                    End If
                End If
            End If
            ' These post-save steps run after both insert and update: debt totals are recomputed,
            ' controls switch to the saved state, permissions are reapplied and the detail grid is
            ' reloaded.
            UpdateTongCongNo()
            Ctrl_Enable(Me, Kieu.Capnhat)
            Ctrl_QuyenForm(Me)
            CTPXFill()
            grdDinh_khoan.Enabled = True
            btnIn.Enabled = True
            btnInCongNo.Enabled = True
            btnInVat.Enabled = True
            btnIndaily.Enabled = True
            btnInBill.Enabled = True
            btninsrl.Enabled = True


            ' When sky is True, edit and delete stay disabled after saving; otherwise the full
            ' toolbar is re-enabled.
            If sky = False Then
                btnThem.Enabled = True
                btnIn.Enabled = True
                btnInCongNo.Enabled = True
                btninsrl.Enabled = True
                btnInVat.Enabled = True
                btnIndaily.Enabled = True
                btnThoat.Enabled = True
                btnSua.Enabled = True
                btnXoa.Enabled = True
                btninsrl.Enabled = True
                btnInBill.Enabled = True
                btninsrl.Enabled = True

            Else
                btnSua.Enabled = False
                btnXoa.Enabled = False
            End If
        Else : Exit Sub
        End If
        ' StypeSUA decides whether a new voucher can be started right after saving, and this is
        ' checked on every successful save.
        If StypeSUA = True Then
            btnThem.Enabled = False
        Else
            btnThem.Enabled = True
        End If
        btnInVat.Focus()
        GroupBH.Enabled = False
        GroupBox1.Enabled = True

    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub frmPhieuXN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' In VB, And binds tighter than Or, so F12, F10 and F6 work without Ctrl, while the other
        ' shortcuts need Ctrl. Each one runs only if its button is enabled, so permissions and
        ' form state still apply.
        If e.Control And e.KeyCode = Keys.U Then
            If btnHuy.Enabled = True Then Me.btnHuy_Click(sender, e)
        ElseIf e.Control And e.KeyCode = Keys.D Then
            If btnXoa.Enabled = True Then Me.btnXoa_Click(sender, e)
        ElseIf e.Control And e.KeyCode = Keys.E Then
            If btnSua.Enabled = True Then Me.btnSua_Click(sender, e)
        ElseIf e.Control And e.KeyCode = Keys.N Or e.KeyCode = Keys.F12 Then
            If btnThem.Enabled = True Then Me.btnThem_Click(sender, e)
        ElseIf e.Control And e.KeyCode = Keys.P Or e.KeyCode = Keys.F10 Then
            If btnIn.Enabled = True Then Me.btnIn_Click(sender, e)
        ElseIf e.Control And e.KeyCode = Keys.S Or e.KeyCode = Keys.F6 Then
            If btnCap_nhat.Enabled = True Then Me.btnCap_nhat_Click(sender, e)
        ElseIf e.Control And e.KeyCode = Keys.F4 Then
            If btnThoat.Enabled = True Then Me.btnThoat_Click(sender, e)
        End If
    End Sub


    ''' <summary>
    ''' frmState is cleared and the warehouse is loaded for the current date and warehouse before
    ''' Nhapmoi resets the form.
    ''' </summary>
    Private Sub btnThem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click
        frmState = False
        load_kho(DtpNgay.DateTime, CmbKhohang.EditValue)
        Nhapmoi()


        scbodvi.Focus()
    End Sub

    ''' <summary>
    ''' The clear routine is chosen from noibo and the current cmbLoai_xuat value, before the
    ''' voucher type is reset below. So a form that was last in XBL mode is cleared with
    ''' FormClear_XBL.
    ''' </summary>
    Private Sub Nhapmoi()
        Dim dt As New DataTable
        Dim dt3 As New DataTable
        Dim dt5 As New DataTable
        Ctrl_Enable(Me, Kieu.Them)
        Dim str As String
        If noibo = False Then
            If cmbLoai_xuat.EditValue = "XBL" Then
                FormClear_XBL()
            Else
                FormClear()
            End If
        Else
            FormClear_noibo()
        End If

        ' The default type is TC when blnLoaiphieu is True and TTC otherwise. It is read from
        ' Dm_xuat_nhap, so that row must exist or Rows(0) raises an exception.
        If blnLoaiphieu Then
            dt3 = Load_DataTable("select Maxn from Dm_xuat_nhap where Maxn='TC'", CnnKetoan)
            cmbLoai_xuat.EditValue = dt3.Rows(0).Item("Maxn")
        Else
            dt3 = Load_DataTable("select Maxn from Dm_xuat_nhap where Maxn='TTC'", CnnKetoan)
            cmbLoai_xuat.EditValue = dt3.Rows(0).Item("Maxn")
        End If
        str = "select Khohang from Nguoi_su_dung WHERE Username = '" & Replace(clsLoginObj.strUsername, "'", "''") & "' "

        dt = Load_DataTable(str, CnnKetoan)

        ' The exchange rate is copied from the voucher with the highest IDphieuXn; on an empty
        ' table the field is left as cleared.
        dt5 = Load_DataTable("select tygia from phieu_xuat_nhap where idphieuXN=(select Max(IDphieuXn) from phieu_xuat_nhap )", CnnKetoan)
        If dt5.Rows.Count > 0 Then
            txtTygia.Text = dt5.Rows(0).Item("tygia")
        End If

        CbmKho.EditValue = "AAA"
        ' The voucher date comes from NgaySvr and not from the local clock. Editing the date is
        ' first turned off and then allowed again at the end only for admins.
        DtpNgay.DateTime = NgaySvr()

        DtpNgay.Enabled = False

        txtSophieu.Enabled = False

        txtSotien.Enabled = False
        txtSotienVnd.Enabled = False
        txtQuyet_toan.Enabled = False
        txtGhichu.Enabled = True
        Label9.Enabled = True


        btnIn.Enabled = False
        btnInCongNo.Enabled = False
        btnInVat.Enabled = False
        btnIndaily.Enabled = False
        GroupBH.Enabled = True
        btninsrl.Enabled = False
        CmbNVBH.Enabled = False
        GroupBox4.Enabled = True
        GroupBox2.Enabled = True
        btnInBill.Enabled = False

        ' The detail grid is reloaded after the fields are cleared, and before loaixuatnhap may
        ' change the voucher type.
        CTPXFill()
        k = 0
        ' When loaixuatnhap is set, the type is forced to XBL, or to XNB for internal transfers,
        ' which replaces the default chosen above. Otherwise the customer lookup opens so the user
        ' can pick one first.
        If loaixuatnhap = True Then
            If noibo = False Then
                cmbLoai_xuat.EditValue = "XBL"
                Label14.Text = "PHIẾU XUẤT KHO BÁN LẺ"
                GROUMAVACH.Enabled = True
            Else
                cmbLoai_xuat.EditValue = "XNB"
            End If
        Else
            GROUMAVACH.Enabled = True
            scbodvi.Focus()
            scbodvi.ShowPopup()
        End If
        ' For internal transfers the labels are changed to show a source and a destination
        ' warehouse, and the second warehouse box is shown.
        If noibo = True Then
            Label3.Text = "Đến kho"
            Label8.Text = "Từ kho"
            Label3.Visible = True
            CbmKho.Visible = True
        End If

        ' This runs last, so it overrides the earlier DtpNgay.Enabled = False and lets only admins
        ' change the voucher date.
        If clsLoginObj.Quyenadmin = True Then
            DtpNgay.Enabled = True
        Else
            DtpNgay.Enabled = False
        End If
    End Sub

End Class
