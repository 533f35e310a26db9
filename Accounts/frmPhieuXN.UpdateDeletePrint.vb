Imports DevExpress.Skins
Imports DevExpress.LookAndFeel
Imports DevExpress.UserSkins
Imports DevExpress.Utils.Paint
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports DevExpress.XtraPrinting
Imports System.Drawing.Printing
Imports System.IO
Imports System.IO.StreamReader

Partial Public Class frmPhieuXN
    Inherits frm_base


    ''' <summary>
    ''' Saves the voucher header through clsXNKho.ThemPhieu and stamps new grid lines with the
    ''' returned voucher ID. It then writes the lines with SaveEntry, rewrites cost prices for TN
    ''' and TC types, and reprices through Tinh_Gia_Thanh. Finally it stores the date and
    ''' settlement, and reloads the stored-line copy.
    ''' </summary>
    Private Sub UPDATA()
        Dim tp As Double
        Dim tpVat As Double
        Dim IDLuuPhieu As Integer
        Dim iKetqua As Integer
        Dim IDPhieuMoi As Integer

        ' Switching to en-US with a month-first short date pattern makes DtpNgay.DateTime render
        ' month-first when it is concatenated into the ton_kho SQL below. The pattern is set back
        ' to dd/MM/yyyy in the Catch and at the end.
        Dim CultureInfo As New System.Globalization.CultureInfo("en-US")
        Application.CurrentCulture = CultureInfo
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"


        Dim drv As DataRowView
        Dim i As Short, trangthai As String
        Dim loai As String

        ' lbnsau is set for the type as it is now, while Load_Data sets lbntruoc the same way for
        ' the type as loaded.
        If Me.cmbLoai_xuat.EditValue = "TN" Or Me.cmbLoai_xuat.EditValue = "TC" Then
            lbnsau = True
        Else
            lbnsau = False
        End If
        ' Commits the cell being edited, so the totals below read its value.
        Me.GridView1.UpdateCurrentRow()
        TongUSD()

        Dim dt2 As New DataTable
        Dim dv2 As New DataView
        Dim bg_PhieuNhap As New clsXNKho

        Dim i_Row As Short
        Try

            ' The loops stop at RowCount - 2, so the last row the view counts is left out of both
            ' totals.
            For i_Row = 0 To GridView1.RowCount - 2

                drv = GridView1.GetRow(i_Row)
                ' Per row, VAT is taken on the discounted amount. With Soluong 2, Dongia 100,000,
                ' Trietkhau 10 and VAT 10, the gross is 200,000, the net is 180,000, and the row
                ' adds 18,000 to tpVat. Rows with VAT 0 add nothing.
                tpVat = tpVat + IIf(Val(drv.Item("VAT") & "") <> 0, ((drv.Item("Soluong") * drv.Item("Dongia")) - ((drv.Item("Soluong") * drv.Item("Dongia")) * Val(drv.Item("Trietkhau") & "")) / 100) * Val(drv.Item("VAT") & "") / 100, 0)
            Next
            For i_Row = 0 To GridView1.RowCount - 2

                drv = GridView1.GetRow(i_Row)
                ' tp sums the discount amounts. The same row adds 200,000 * 10 / 100 = 20,000.
                tp = tp + IIf(Val(drv.Item("Trietkhau") & "") <> 0, (drv.Item("Soluong") * drv.Item("Dongia")) * Val(drv.Item("Trietkhau") & "") / 100, 0)
            Next
        Catch ex As Exception
            ' Any exception while reading the rows shows its message and leaves before anything is
            ' saved.
            Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Thông báo...")
            Exit Sub
        End Try

        ' The call passes IDLuuPhieu, iKetqua and IDPhieuMoi while they are still 0, and the code
        ' below reads IDPhieuMoi and IDLuuPhieu afterwards as its results. Amount texts go through
        ' Chuanhoa before they are passed. Non-numeric payment days or old debt are sent as 0.
        bg_PhieuNhap.ThemPhieu(IDPhieuxuat, blnLoaiphieu, scbokh.EditValue, scbodvi.EditValue, Chuanhoa(txtSotien.Text), Chuanhoa(txtTygia.Text), tpVat, _
        1, 0, DtpNgay.EditValue, cmbLoai_xuat.EditValue, CmbKhohang.EditValue, txtGhichu.Text, CmbNVBH.EditValue, TxtGhichuBH.Text, IIf(RadioBHCT.Checked, True, False), IIf(RadioBHKH.Checked, True, False), IIf(IsNumeric(cmbNgayTT.Text), cmbNgayTT.Text, 0), Chuanhoa(txtQuyet_toan.Text), tp, Chuanhoa(TxtTienkhachdua.Text), Chuanhoa(txtTientralai.Text), TxtNguoinhan.Text, cmbbanhang.EditValue, Txtdiachinhan.Text, TxtDienthoainhan.Text, IDLuuPhieu, iKetqua, IDPhieuMoi, Chuanhoa(txttienck.Text), Chuanhoa(txttienkm.Text), cmbvat.EditValue, Chuanhoa(txttienVAT.Text), IIf(IsNumeric(txtNoCu.Text), Chuanhoa(txtNoCu.Text), 0), IIf(IsNumeric(Chuanhoa(txtTienTt.Text)), Chuanhoa(txtTienTt.Text), 0), Me._SoPhieuGoc, Cnnketoan)
        ' An ID of 0 skips the line save below. The steps after the outer End If still run.
        IDPhieuxuat = IDPhieuMoi
        If IDPhieuxuat <> 0 Then

            dv2 = GridView1.DataSource
            dt2 = dv2.Table

            Dim j As Short
            If Not dt2 Is Nothing Then
                ' Only row j decides the assignment. A row counts as new when GetRowPos gives a
                ' negative position for its ID in Dtv_PreCTPXN, the copy of stored lines from
                ' Pre_CTPXNLLoad. Only new rows get the new voucher ID. Deleted rows are skipped
                ' because reading their current values throws.
                For j = 0 To dt2.Rows.Count - 1
                    For i = 0 To GridView1.RowCount - 2
                        drv = GridView1.GetRow(i)
                        If dt2.Rows(j).RowState <> DataRowState.Deleted Then
                            Dim pos As Integer
                            pos = GetRowPos(Dtv_PreCTPXN, "ID", dt2.Rows(j)("ID"))

                            If pos < 0 Then
                                dt2.Rows(j)("IDSophieu") = IDPhieuMoi
                            End If
                        End If
                    Next
                Next

                ' SaveEntry runs after the stamping, so inserted rows carry IDSophieu.
                SaveEntry()

                If Me.cmbLoai_xuat.EditValue = "TN" Or Me.cmbLoai_xuat.EditValue = "TC" Then


                    Dim p As Short
                    Dim ssql As String

                    For p = 0 To GridView1.RowCount - 2
                        drv = GridView1.GetRow(p)
                        If drv.Item("Khuyenmai") = 0 Then
                            ' For each non-promotional line, giathanh becomes the discounted price
                            ' plus its VAT. With dongia 100,000, Trietkhau 10 and VAT 10, that is
                            ' 100,000 + 90,000 * 10 / 100 - 10,000 = 99,000.
                            ssql = "Update chi_tiet_pxn set giathanh= (" & drv.Item("dongia") & ")+((" & drv.Item("dongia") & " -(" & _
                             drv.Item("dongia") & "*" & drv.Item("Trietkhau") & "/100) )*" & drv.Item("VAT") & "/100)-(" & _
                               drv.Item("dongia") & "*" & drv.Item("Trietkhau") & "/100)  WHERE Masp =N'" & Replace(Convert.ToString(drv.Item("Masp")), "'", "''") & "' and IDSophieu=" & IDPhieuxuat & " and Khuyenmai=0 "
                            Command_Exc(ssql, Cnnketoan)

                            ' The same price and the voucher date go into ton_kho for that product
                            ' in the selected warehouse. Only rows dated on or before the voucher
                            ' day (compared month-first via style 101) or with no date are
                            ' changed. Quotes in Masp and makho are doubled.
                            ssql = "Update ton_kho set dongia= (" & drv.Item("dongia") & ")+((" & drv.Item("dongia") & " -(" & _
                             drv.Item("dongia") & "*" & drv.Item("Trietkhau") & "/100) )*" & drv.Item("VAT") & "/100)-(" & _
                               drv.Item("dongia") & "*" & drv.Item("Trietkhau") & "/100),Ngay='" & DtpNgay.DateTime & _
                            "'  WHERE Masp =N'" & Replace(Convert.ToString(drv.Item("Masp")), "'", "''") & "' and (cast(convert(char(10),Ngay,101)as datetime)<='" & DtpNgay.DateTime & "' or Ngay is NULL) and makho='" & Replace(Convert.ToString(CmbKhohang.EditValue), "'", "''") & "'"
                            Command_Exc(ssql, Cnnketoan)
                        End If

                    Next
                End If
            End If
        End If

        ' Runs after the lines are saved, so the pricing sees the current rows.
        Call bg_PhieuNhap.Tinh_Gia_Thanh(IDLuuPhieu, cmbLoai_xuat.EditValue)
        ' ngayxn is formatted MM/dd/yyyy explicitly, independent of the culture.
        Dim Quydoi As String = "Update tbphieuxn set ngayxn= '" & Format(DtpNgay.DateTime, "MM/dd/yyyy") & "',quydoi='" & Replace(Convert.ToString(Chuanhoa(txtQuyet_toan.Text)), "'", "''") & "' WHERE  IDPhieuxn=" & IDPhieuxuat & ""
        Command_Exc(Quydoi, Cnnketoan)
        If bYNO = True Then
            Call bg_PhieuNhap.TinhlaicongnoNX(IDLuuPhieu)
        End If
        ' Refreshing the stored copy makes the next save treat these lines as existing rather than
        ' new.
        Call Pre_CTPXNLLoad()
        btnCap_nhat.Enabled = False
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
    End Sub

    ''' <summary>
    ''' A new grid row takes its quantity and price from the barcode entry boxes, where "0" or empty
    ''' gives 0. Its discount comes from Chietkhau, and it is non-promotional with VAT 0.
    ''' </summary>
    Private Sub GridView1_InitNewRow(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.InitNewRowEventArgs) Handles GridView1.InitNewRow
        Dim dtr As DataRow
        dtr = Me.GridView1.GetDataRow(e.RowHandle)
        dtr("VAT") = 0
        If Me.TxtMaVach_Solg.Text = "0" Or Me.TxtMaVach_Solg.Text = "" Then
            dtr("SOLUONG") = 0
        Else
            dtr("SOLUONG") = TxtMaVach_Solg.Text
        End If
        If Me.TxtMaVach_dongia.Text = "0" Or Me.TxtMaVach_dongia.Text = "" Then
            dtr("DONGIA") = 0
        Else
            dtr("DONGIA") = TxtMaVach_dongia.Text
        End If

        If Chietkhau <> 0 Then
            dtr("Trietkhau") = Chietkhau
        Else
            dtr("Trietkhau") = 0
        End If
        dtr("KhuyenMai") = 0
        If dtr("Dongia") <> 0 Then
            ' With Soluong 3, Dongia 50,000 and Trietkhau 10, Thanhtien is 150,000 - 15,000 =
            ' 135,000.
            dtr("Thanhtien") = (dtr("Soluong") * dtr("Dongia")) - ((dtr("Soluong") * dtr("Dongia")) * dtr("Trietkhau")) / 100
        Else
            dtr("Thanhtien") = 0
        End If
        If mavt <> "" Then
            dtr("Masp") = mavt
        Else
        End If
        ' ID is the table's row count and STT one more. An empty table gives ID 0 and STT 1, and 4
        ' rows give ID 4 and STT 5. UPDATA matches this ID against the stored lines to decide
        ' whether a row is new.
        If dtr.Table.Rows.Count = 0 Then
            dtr("ID") = 0
            dtr("STT") = 1
        Else
            dtr("ID") = dtr.Table.Rows.Count
            dtr("STT") = dtr.Table.Rows.Count + 1
        End If

    End Sub

    ''' <summary>
    ''' Enter goes to the payment-days box when it is enabled, otherwise to the grid. blnsp is True
    ''' only when focus was handed to the grid from here or by Tab.
    ''' </summary>
    Private Sub txtTygia_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTygia.KeyUp
        If e.KeyCode = Keys.Enter Then
            If cmbNgayTT.Enabled = True Then
                cmbNgayTT.Focus()
            Else
                grdDinh_khoan.Focus()
                blnsp = True
            End If
        End If
    End Sub

    Private Sub txtTygia_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTygia.KeyDown
        If e.KeyCode = Keys.Tab Then
            blnsp = True
        End If
    End Sub

    ''' <summary>
    ''' Serial checks come first. An export voucher that ktraphieu reports opens frm_nhapserial in
    ''' delete mode and stops. An import voucher that ktraphieuN reports stops with a message.
    ''' </summary>
    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        Dim CultureInfo As New System.Globalization.CultureInfo("en-US")
        Application.CurrentCulture = CultureInfo
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"


        If blnLoaiphieu = False Then
            If ktraphieu() Then
                MsgBox("Bạn cần bỏ chọn tất cả các serial trước!", MsgBoxStyle.Critical, "Thông báo...")
                Dim frm As New frm_nhapserial
                frm.StartPosition = FormStartPosition.CenterScreen
                frm.IDPhieuxuat = IDPhieuxuat
                frm.b_loai = False
                frm.b_xoa = True
                frm.Show()
                Exit Sub
            End If
        Else
            If ktraphieuN() Then

                MsgBox("Serial đã xuất bán. Bạn không thể xóa phiếu!", MsgBoxStyle.Critical, "Thông báo...")
                Exit Sub
            End If
        End If

        If MsgBox("Bạn có thật sự muốn xoá phiếu này không", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Dim Kt As Boolean
            Dim sSQL2 As String
            Dim sSQL3 As String
            Kt = False
            ' The voucher is only flagged Huy=1, not removed. Its serial rows are deleted only
            ' when Command_Exc returns 0 for that update.
            sSQL2 = "UPDATE Phieu_Xuat_Nhap SET Huy=1 WHERE IDPhieuXn=" & IDPhieuxuat & ""
            If Command_Exc(sSQL2, Cnnketoan) = 0 Then
                sSQL3 = "delete tbserial WHERE IDPhieuXn=" & IDPhieuxuat & ""
                Command_Exc(sSQL3, Cnnketoan)
            End If
            ' The history entry is written whether or not the serial delete ran.
            Me.GhichuLSXN = "Xóa phiếu"
            Me.LicsuPhieuXN()
            If Me.cmbLoai_xuat.EditValue = "XNB" Or Me.cmbLoai_xuat.EditValue = "NNB" Then
                MsgBox("Bạn cần phải huỷ phiếu xuất nhập nội bộ tương ứng, nếu không sẽ lệch kho!")
            End If
            MsgBox("Bản ghi hiện tại đã được xoá")
            Ctrl_Enable(Me, Kieu.Huy)
            ' sky chooses between re-enabling the print and exit buttons and disabling edit and
            ' delete. In both cases delete and edit end disabled.
            If sky = False Then
                btnThem.Enabled = False
                btnIn.Enabled = True
                btnInCongNo.Enabled = True
                btninsrl.Enabled = True
                btnIndaily.Enabled = True
                btnInVat.Enabled = True
                btnThoat.Enabled = True
                btnInBill.Enabled = True
            Else
                btnSua.Enabled = False
                btnXoa.Enabled = False
            End If

            GrHuy.Visible = True
            Me.btnXoa.Enabled = False
            Me.btnSua.Enabled = False
        End If

        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
    End Sub

    ''' <summary>
    ''' Shift+Tab returns to the exchange-rate box and clears blnsp, as does Enter moving on to the
    ''' notes.
    ''' </summary>
    Private Sub GridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyDown
        If e.KeyCode = Keys.Tab And e.Shift = True Then
            Me.txtTygia.Focus()
            blnsp = False
        End If
    End Sub

    Private Sub GridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyUp
        If e.KeyCode = Keys.Enter Then
            Me.txtGhichu.Focus()
            blnsp = False
        End If
    End Sub

    Private Sub btnIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIn.Click
        Me.InAn("xn")

    End Sub

    ''' <summary>
    ''' The report name is chosen from the paper-size setting, the voucher direction and loai. Under
    ''' A4 export, "tn" gives XT_A4. In every branch, any loai not matched gives the Congno layout.
    ''' The result is always 0.
    ''' </summary>
    Public Function InAn(ByVal loai As String) As Integer
        Dim option1 As New clsOption
        Dim khoin As Object = option1.GetValue(clsOption.InAn, clsOption.PhieuXuatNhap, clsOption.KhoIn)

        ' A missing setting returns before any report is built.
        If khoin Is Nothing Then
            MessageBox.Show("File cài đặt bị lỗi. Bạn hãy cài đặt lại và lưu lại.", "Lỗi", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return 0
        End If
        Dim frmPhieuXN As New clsFrmPhieuXN

        If khoin = clsOption.A4 Then
            If Me.blnLoaiphieu = True Then
                'Nhap
                If loai = "xn" Then
                    frmPhieuXN.Print_New(Me, "N_A4")
                ElseIf loai = "vat" Then
                    frmPhieuXN.Print_New(Me, "Vat")
                Else
                    frmPhieuXN.Print_New(Me, "N_A4_Congno")
                End If
            Else
                If loai = "xn" Then
                    frmPhieuXN.Print_New(Me, "X_A4")

                ElseIf loai = "tn" Then
                    frmPhieuXN.Print_New(Me, "XT_A4")
                Else
                    frmPhieuXN.Print_New(Me, "X_A4_Congno")
                End If

            End If

        ElseIf khoin = clsOption.A5 Then
            If Me.blnLoaiphieu = True Then
                'Nhap
                If loai = "xn" Then
                    frmPhieuXN.Print_New(Me, "N_A5")
                ElseIf loai = "vat" Then
                    frmPhieuXN.Print_New(Me, "Vat")
                Else
                    frmPhieuXN.Print_New(Me, "N_A5_Congno")
                End If
            Else
                If loai = "xn" Then
                    frmPhieuXN.Print_New(Me, "X_A5")
                ElseIf loai = "vat" Then
                    frmPhieuXN.Print_New(Me, "Vat")
                Else
                    frmPhieuXN.Print_New(Me, "X_A5_Congno")
                End If
            End If


        Else
            MessageBox.Show("Không hiểu khổ in.", "Lỗi", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If

        Return 0
    End Function

    ''' <summary>
    ''' Serial printing is delegated entirely to clsFrmPhieuXN, which reads this form.
    ''' </summary>
    Public Function InSrl() As Integer
        Dim option1 As New clsOption

        Dim frmPhieuXN As New clsFrmPhieuXN

        frmPhieuXN.InSrl(Me)

        Return 0
    End Function


    Private Sub txtGhichu_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            btnCap_nhat.Focus()
        End If
    End Sub

    ''' <summary>
    ''' When stype is True, the note is rebuilt from the source and target warehouse codes on each
    ''' change.
    ''' </summary>
    Private Sub CbmKho_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbmKho.EditValueChanged
        If stype = True Then

            txtGhichu.Text = "Phiếu XNB từ kho " & CmbKhohang.EditValue & " => " & CbmKho.EditValue & ""
        End If
    End Sub


    Private Sub cmbMakh_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' F3 opens frmXuatNhap with the radio for the other direction checked. If it returns Key True,
    ''' the list is reloaded for this voucher's direction (Loai 1 when blnLoaiphieu is True) and the
    ''' new IDmoi is selected.
    ''' </summary>
    Private Sub cmbLoai_xuat_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbLoai_xuat.KeyUp
        If e.KeyCode = Keys.F3 Then
            Dim frmXNKho As New frmXuatNhap()
            If blnLoaiphieu = False Then
                frmXNKho.RdbPhieuNhap.Checked = True
            Else
                frmXNKho.RdbPhieuXuat.Checked = True
            End If
            frmXNKho.ShowDialog()
            If frmXNKho.Key = True Then
                Load_ComboBox("SELECT MaXn,TenLoai From DM_Xuat_Nhap WHERE Loai=" & IIf(blnLoaiphieu = True, 1, 0) & "", cmbLoai_xuat, Cnnketoan, False)
                Me.cmbLoai_xuat.EditValue = frmXNKho.IDmoi
            End If

        ElseIf e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Delete Then
            ' F2 or Delete clears the selected type.
            Me.cmbLoai_xuat.EditValue = ""
        ElseIf e.KeyCode = Keys.Enter Then

        End If
    End Sub

End Class
