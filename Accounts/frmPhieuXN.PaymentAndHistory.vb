' Handles the payment, debt and history side of a stock voucher form: barcode entry into the item
' grid, the settlement amount after discount, promotion and VAT, its split into paid and
' outstanding, marking a voucher paid, and checking a unit's debt against its limit. Marking a
' voucher paid sets GhichuLSXN and then calls LicsuPhieuXN. That call first gets the next history
' number through Laysophieu_LSXN, then writes the header row, then has LicsuphieuXN_CT copy every
' grid line under the same SophieuLSXN. Text values placed in SQL go through SqlLiteral, which
' doubles single quotes. Before building SQL, several methods switch the application culture to
' en-US with MM/dd/yyyy short dates.
Imports DevExpress.XtraEditors.Controls
Imports System.Data.SqlClient
Imports System.Globalization
Partial Public Class frmPhieuXN
    Inherits frm_base

#Region "Function  master"
    ''' <summary>
    ''' Enter passes the barcode to laytenvt, and an empty mavt afterwards is treated as not found.
    ''' Otherwise Kiemtramasp decides between updating the existing line identified by ss and adding
    ''' a new one. The quantity then resets to "1" and the totals are refreshed. The +/- keys, on
    ''' the numpad or as Shift with Oemplus/OemMinus, step the quantity by one, for example "1"
    ''' becomes "2".
    ''' </summary>
    Private Sub TxtMaVach_Solg_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtMaVach_Solg.KeyUp
        Dim ss As Int16
        If e.KeyCode = Keys.Enter Then
            laytenvt(txtMavach.Text)
            If mavt <> "" Then
                If Kiemtramasp(mavt, ss) = True Then myUpdaterow(ss) Else myaddRow()
                GridView1.FocusedRowHandle = GridView1.RowCount
                txtMavach.Text = ""
                TxtMaVach_Solg.Text = "1"
                txtMavach.Focus()
                laythongtin()
                TongUSD()
            Else
                MsgBox("NHẬP LẠI MÃ SẢN PHẨM(MÃ SẢN PHẨM KHÔNG ĐÚNG HOẶC SẢN PHẨM ĐÃ HẾT)")
                txtMavach.Text = ""
                TxtMaVach_Solg.Text = "1"
                txtMavach.Focus()
            End If
        End If
        ' Convert.ToInt16 throws if the quantity box holds anything other than a whole number
        ' within the Int16 range.
        If e.KeyCode = Keys.Add Then TxtMaVach_Solg.Text = Convert.ToInt16(TxtMaVach_Solg.Text) + 1
        If e.KeyCode = Keys.Subtract Then TxtMaVach_Solg.Text = Convert.ToInt16(TxtMaVach_Solg.Text) - 1
        If e.Shift Then
            If e.KeyCode = Keys.Oemplus Then TxtMaVach_Solg.Text = Convert.ToInt16(TxtMaVach_Solg.Text) + 1
            If e.KeyCode = Keys.OemMinus Then TxtMaVach_Solg.Text = Convert.ToInt16(TxtMaVach_Solg.Text) - 1
        End If
    End Sub
    Private Sub TxtTienkhachdua_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtTienkhachdua.EditValueChanged

    End Sub

#End Region
    Private Sub TxtTienkhachdua_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTienkhachdua.LostFocus

    End Sub
    Private Sub TxtDienthoainhan_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDienthoainhan.LostFocus
        ' Trims leading and trailing spaces from the phone number when focus leaves the box; an
        ' empty box is left alone.
        If TxtDienthoainhan.Text <> "" Then
            TxtDienthoainhan.Text = TxtDienthoainhan.Text.TrimStart
            TxtDienthoainhan.Text = TxtDienthoainhan.Text.TrimEnd
        End If
    End Sub

#Region "Thanh toan va cong no"
    ''' <summary>
    ''' Returns True when the current IDPhieuxuat appears among tbserial rows with b_loai=0. The
    ''' match is found by scanning the rows on the client and stopping at the first hit; an empty
    ''' result gives False.
    ''' </summary>
    Private Function ktraphieu() As Boolean
        Dim Kqua As Boolean = False
        Dim tbl As DataTable
        tbl = New DataTable
        Dim sSQL As String = "select IDphieuxn from tbserial where b_loai=0"
        tbl = Load_DataTable(sSQL, CnnKetoan)
        For i As Integer = 0 To tbl.Rows.Count - 1 Step 1
            If tbl.Rows(i).Item(0) = Me.IDPhieuxuat Then
                Kqua = True
                Exit For
            Else
                Kqua = False
            End If
        Next
        Return Kqua
    End Function
    ''' <summary>
    ''' Same scan as ktraphieu, but limited to tbserial rows with b_loai=1 and b_tt=1.
    ''' </summary>
    Private Function ktraphieuN() As Boolean
        Dim Kqua As Boolean = False
        Dim tbl As DataTable
        tbl = New DataTable
        Dim sSQL As String = "select IDphieuxn from tbserial where b_loai=1 and b_tt=1"
        tbl = Load_DataTable(sSQL, CnnKetoan)
        For i As Integer = 0 To tbl.Rows.Count - 1 Step 1
            If tbl.Rows(i).Item(0) = Me.IDPhieuxuat Then
                Kqua = True
                Exit For
            Else
                Kqua = False
            End If
        Next
        Return Kqua
    End Function
    ''' <summary>
    ''' The culture switch makes the decimal values later written without quotes use "." as the
    ''' separator. Laysophieu_LSXN must run before the INSERT so that SophieuLSXN holds the new
    ''' number that the detail rows reuse.
    ''' </summary>
    Private Sub LicsuPhieuXN()
        Dim cul As New System.Globalization.CultureInfo("en-US")
        Application.CurrentCulture = cul
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        Laysophieu_LSXN()
        Dim sSQL As String = "INSERT INTO [LS_Phieu_Xuat_Nhap]([Sophieu],Sophieuxn,[Loaiphieu],[Ngay],[MaXN],[Makho],[Madv],[Makh],[TKNo],[TKCo],[TienUSD],[Tygia],[VAT],"
        sSQL += "[Quydoi],[Giavon],[TienVND],[Nguoinhap],[GhiChu],[Huy],[Ngaytt],[Nguoinhan],[Diachi],[Dienthoai],NVBH)"
        sSQL += " VALUES(" & SophieuLSXN & ",'" & SqlLiteral(txtSophieu.Text) & "', " & IIf(blnLoaiphieu = True, 1, 0) & ",'" & NgaySVr() & "'," & "'" & SqlLiteral(cmbLoai_xuat.EditValue) & "','" & SqlLiteral(Me.CmbKhohang.EditValue) & "','" & SqlLiteral(scbodvi.EditValue) & "','" & SqlLiteral(scbokh.EditValue) & "','"
        ' TKNo, TKCo, VAT and Giavon are written as 0 for every history header.
        sSQL += "0','" & "0','" & SqlLiteral(Chuanhoa(txtSotien.Text)) & "','" & SqlLiteral(Chuanhoa(txtTygia.Text)) & "','" & "0" & "','" & SqlLiteral(Chuanhoa(txtQuyet_toan.Text)) & "',0,'" & SqlLiteral(Chuanhoa(txtSotienVnd.Text)) & "','"
        ' Ngaytt takes cmbNgayTT's text only when it is numeric and 0 otherwise. The receiver
        ' name, address and phone are sent as N'' Unicode literals so that Vietnamese text
        ' survives.
        sSQL += SqlLiteral(clsLoginObj.strUsername) & "',N'" & SqlLiteral(GhichuLSXN) & "',0,'" & SqlLiteral(IIf(IsNumeric(cmbNgayTT.Text) = True, cmbNgayTT.Text, 0)) & "',N'" & Replace(TxtNguoinhan.Text, "'", "''") & "',N'" & Replace(Txtdiachinhan.Text, "'", "''") & "',N'" & Replace(TxtDienthoainhan.Text, "'", "''") & "','" & SqlLiteral(cmbbanhang.EditValue) & "')"
        Command_Exc(sSQL, CnnKetoan)
        LicsuphieuXN_CT()
    End Sub
    ''' <summary>
    ''' Convert.ToString turns Nothing and DBNull into an empty string, so a missing combo value is
    ''' written as ''. For example, a'b becomes a''b.
    ''' </summary>
    Private Shared Function SqlLiteral(ByVal value As Object) As String
        Return Replace(Convert.ToString(value), "'", "''")
    End Function
    Private Sub LicsuphieuXN_CT()
        Dim mavt As String
        Dim dr As DataRowView
        Dim SoluongLSXN As Integer
        ' The loop stops at RowCount - 2, so the last visible row is never written: with 3 rows,
        ' only indexes 0 and 1 are copied.
        For i As Integer = 0 To GridView1.RowCount - 2
            dr = GridView1.GetRow(i)
            mavt = dr("Masp")
            SoluongLSXN = dr("Soluong")
            Dim sSQL As String = "INSERT INTO [LS_Chi_Tiet_PXN]([Sophieu],[Masp],[Soluong],Dongia,[Thanhtien],KhuyenMai,VAT,[Ghichu])"
            ' Dongia, Thanhtien and VAT are joined in as bare numbers, relying on the en-US
            ' culture set by the caller. Khuyenmai True is stored as 1 and False as 0.
            sSQL += "VALUES(" & SophieuLSXN & ",'" & SqlLiteral(mavt) & "'," & SoluongLSXN & "," & dr("Dongia") & "," & dr("Thanhtien") & "," & IIf(dr("Khuyenmai") = True, 1, 0) & "," & dr("VAT") & ",N'" & SqlLiteral(GhichuLSXN) & "')"
            Command_Exc(sSQL, CnnKetoan)
        Next
    End Sub
    Private Sub Laysophieu_LSXN()
        ' The history number is MAX+1 and starts at 100001 when the table is empty; for example, a
        ' max of 100005 gives 100006. If no row or a null comes back, SophieuLSXN keeps its
        ' previous value.
        Dim sSQL As String = "select case when max(sophieu)is null then 100001 else max(sophieu)+1 end [Sophieu] from LS_Phieu_Xuat_Nhap"
        Dim tbl As New DataTable
        tbl = Load_DataTable(sSQL, CnnKetoan)
        If tbl.Rows.Count > 0 Then
            If Not tbl.Rows.Item(0)("Sophieu") Is DBNull.Value Then
                SophieuLSXN = tbl.Rows.Item(0)("Sophieu")
            End If
        End If
    End Sub
    ''' <summary>
    ''' After a Yes, marks the voucher paid by matching both its type and its trimmed number. It
    ''' then disables the button so the voucher cannot be paid twice from this screen, and logs a
    ''' "Thanh toán" history copy.
    ''' </summary>
    Private Sub btnthanhtoan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnthanhtoan.Click
        Dim msg = MessageBox.Show("Bạn có chắc phiếu này sẽ được thanh toán không?", "Thông báo", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If msg = DialogResult.Yes Then
            Dim sSQL As String = "Update Phieu_Xuat_Nhap set thanhtoan = 1 where Loaiphieu = '" & IIf(blnLoaiphieu = True, 1, 0) & "' and Sophieu ='" & SqlLiteral(txtSophieu.Text.Trim) & "'"
            Command_Exc(sSQL, CnnKetoan)
            Me.btnthanhtoan.Enabled = False
            GhichuLSXN = "Thanh toán"
            LicsuPhieuXN()
        End If
    End Sub
    ''' <summary>
    ''' Returns True only when the voucher exists and its thanhtoan is 0, meaning it is still
    ''' unpaid. A paid voucher or no matching row both give False. With no declared return type, the
    ''' value comes back as Object.
    ''' </summary>
    Private Function kiemtrathanhtoan()
        Dim tbl As New DataTable
        Dim trangthai As Boolean = False
        tbl = Load_DataTable("Select thanhtoan from Phieu_Xuat_Nhap where  Loaiphieu = '" & IIf(blnLoaiphieu = True, 1, 0) & "' AND Sophieu ='" & SqlLiteral(Me.txtSophieu.Text.Trim) & "'", CnnKetoan)
        If tbl.Rows.Count > 0 Then
            If tbl.Rows.Item(0)("Thanhtoan") = 0 Then trangthai = True
        End If
        Return trangthai
    End Function
    ''kiểm tra hạn mức nợ

    Private Function Kiemtrakhoano_Donvi() As Boolean
        ' Debt is opening balance plus issue vouchers plus Phieu_thu_chi rows of Loaiphieu 0,
        ' minus Phieu_thu_chi rows of Loaiphieu 1 and receipt vouchers. Only rows that are not
        ' cancelled and dated up to now count. For example, 100 + 500 + 0 - (200 + 0) = 400.
        ' Values that are missing stay at 0.
        Dim cul As New System.Globalization.CultureInfo("en-US")
        Application.CurrentCulture = cul
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        Dim Tble As DataTable
        Tble = New DataTable
        Dim Hanmuc, Tonno As Decimal
        Dim ss As Boolean = False
        Dim sSQL As String = "Select Madv,(isnull((SELECT Sum(NoBanDau) FROM No_Ban_Dau b WHERE a.Madv =b.Madv ),0) + isnull((SELECT Sum(Quydoi)"
        sSQL += " FROM Phieu_xuat_nhap b WHERE a.Madv=b.Madv and Loaiphieu=0 AND Huy =0 AND b.Ngay<= getdate()),0) + isnull((SELECT Sum(Quydoi)"
        sSQL += " FROM Phieu_thu_chi b WHERE a.Madv=b.Madv and Loaiphieu=0 AND Huy=0 AND b.Ngay<= getdate()),0))- (isnull((SELECT Sum(Quydoi)"
        sSQL += "FROM Phieu_thu_chi b WHERE a.Madv=b.Madv and Loaiphieu=1 AND Huy=0 AND b.Ngay<= getdate()),0) + isnull((SELECT Sum(Quydoi)"
        sSQL += "FROM Phieu_xuat_nhap b WHERE a.Madv=b.Madv and Loaiphieu=1 AND Huy=0 AND b.Ngay <= getdate()),0)) as TONNO  from Don_vi a "
        sSQL += " where Madv = '" & SqlLiteral(Me.scbodvi.EditValue) & "'"
        Tble = Load_DataTable(sSQL, CnnKetoan)
        If Tble.Rows.Count > 0 Then
            If Not Tble.Rows.Item(0)("TONNO") Is DBNull.Value Then
                Tonno = Tble.Rows.Item(0)("TONNO")
            End If
        End If
        Tble = Load_DataTable("SELECT [Madv],[Hanmucno] FROM [don_vi] where madv='" & SqlLiteral(Me.scbodvi.EditValue) & "'", CnnKetoan)
        If Tble.Rows.Count > 0 Then
            If Not Tble.Rows.Item(0)("Hanmucno") Is DBNull.Value Then
                Hanmuc = Tble.Rows.Item(0)("Hanmucno")
            End If
        End If
        ' The comparison is strict: a debt of 400 against a limit of 300 returns True, while a
        ' debt equal to the limit returns False. A null limit stays 0, so any positive debt
        ' exceeds it.
        If Tonno > Hanmuc Then ss = True
        Return ss
    End Function
#End Region

    Private Sub btninbill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInCongNo.Click
        ' Prints the debt report through InAn using the "congno" key.
        InAn("congno")
    End Sub

    Private Sub cmbvat_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbvat.EditValueChanged
    End Sub

    Private Sub txttienck_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txttienck.EditValueChanged
        ' Skipped while isload is set so that filling the form does not overwrite stored figures.
        If isload = True Then
        Else
            If IsNumeric(txttienck.Text) Then
                ' Settlement = total - discount - promotion + VAT, with blanks counted as 0. For
                ' example, 1,000,000 - 50,000 - 0 + 100,000 gives "1050000", which Format turns
                ' into "1,050,000". A result of 0 formats as an empty string under "###,###".
                txtQuyet_toan.Text = CDbl(IIf(txtSotien.Text <> "", txtSotien.Text, 0)) - CDbl(IIf(txttienck.Text <> "", txttienck.Text, 0)) - CDbl(IIf(txttienkm.Text <> "", txttienkm.Text, 0)) + CDbl(IIf(txttienVAT.Text <> "", txttienVAT.Text, 0))
                txtQuyet_toan.Text = Format(Val(txtQuyet_toan.Text), "###,###")
            End If
        End If
    End Sub

    Private Sub txttienkm_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txttienkm.EditValueChanged
        If isload = True Then
        Else
            If IsNumeric(txttienkm.Text) Then
                ' Uses the same settlement formula as the discount handler, here triggered by a
                ' change in the promotion amount.
                txtQuyet_toan.Text = CDbl(IIf(txtSotien.Text <> "", txtSotien.Text, 0)) - CDbl(IIf(txttienck.Text <> "", txttienck.Text, 0)) - CDbl(IIf(txttienkm.Text <> "", txttienkm.Text, 0)) + CDbl(IIf(txttienVAT.Text <> "", txttienVAT.Text, 0))
                txtQuyet_toan.Text = Format(Val(txtQuyet_toan.Text), "###,###")
            End If
        End If
    End Sub

    Private Sub txttienVAT_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txttienVAT.EditValueChanged
        If isload = True Then
        Else
            If IsNumeric(txttienVAT.Text) Then
                ' Uses the same settlement formula again, triggered by a change in the VAT amount.
                txtQuyet_toan.Text = CDbl(IIf(txtSotien.Text <> "", txtSotien.Text, 0)) - CDbl(IIf(txttienck.Text <> "", txttienck.Text, 0)) - CDbl(IIf(txttienkm.Text <> "", txttienkm.Text, 0)) + CDbl(IIf(txttienVAT.Text <> "", txttienVAT.Text, 0))
                txtQuyet_toan.Text = Format(Val(txtQuyet_toan.Text), "###,###")
            End If
        End If
    End Sub
    Private Sub txttienkm_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txttienkm.Leave
        If IsNumeric(Me.txttienkm.Text) Then
            ' Commas are stripped first because Val stops at the first comma: Val("50,000") gives
            ' 50, while "50000" reformats to "50,000".
            Me.txttienkm.Text = Val(Replace(Me.txttienkm.Text, ",", ""))
            Me.txttienkm.Text = Format(Val(Me.txttienkm.Text), "###,###")
        End If

    End Sub

    Private Sub TxtNguoinhan_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNoCu.KeyUp
        ' Enter in the old-debt box moves focus straight to the item grid.
        If e.KeyCode = Keys.Enter Then
            GridView1.Focus()
        End If
    End Sub

    Private Sub btnInBanGiao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInBill.Click
        ' Prints the "Bill" layout through clsFrmPhieuXN, passing this form as the data source.
        Dim Frp As New clsFrmPhieuXN
        Frp.Print_New(Me, "Bill")
    End Sub

    Private Sub RepositoryItemLookUpEdit2_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemLookUpEdit2.ButtonClick
        ' Only on receipt vouchers and only for the Plus button: opens the quick product dialog.
        ' If it returns a code, the stock lookup is reloaded for the voucher date and warehouse so
        ' the new code resolves, and then a new grid row is added with that Masp.
        If blnLoaiphieu = True Then
            If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Plus Then
                Dim frm As New frmSanPham_ThemNhanh
                frm.ShowDialog()
                If frm._MaSanPham.Trim <> "" Then
                    load_kho(Me.DtpNgay.DateTime, CmbKhohang.EditValue)
                    GridView1.AddNewRow()
                    GridView1.SetRowCellValue(GridView1.FocusedRowHandle, "Masp", frm._MaSanPham)
                End If
            End If
        End If

    End Sub

    Private Sub RepositoryItemLookUpEdit4_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemLookUpEdit4.ButtonClick
        ' Behaves like the other lookup's Plus button: adds a quickly created product as a new
        ' line on receipt vouchers only.
        If blnLoaiphieu = True Then
            If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Plus Then
                Dim frm As New frmSanPham_ThemNhanh
                frm.ShowDialog()
                If frm._MaSanPham.Trim <> "" Then
                    load_kho(Me.DtpNgay.DateTime, CmbKhohang.EditValue)
                    GridView1.AddNewRow()
                    GridView1.SetRowCellValue(GridView1.FocusedRowHandle, "Masp", frm._MaSanPham)
                End If
            End If
        End If

    End Sub
#Region "Con thiếu"
    Private Sub txtQuyet_toan_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtQuyet_toan.EditValueChanged
        ' For TTC, TC and NL the voucher may be partly paid, so outstanding = settlement - paid;
        ' for example, 1,050,000 - 1,000,000 shows "50,000". Any other type counts the whole
        ' settlement as paid and shows "0" outstanding.
        If Me.cmbLoai_xuat.EditValue = "TTC" Or Me.cmbLoai_xuat.EditValue = "TC" Or Me.cmbLoai_xuat.EditValue = "NL" Then
            If IsNumeric(Chuanhoa(txtTienTt.Text)) Then
                txtConNo.Text = Format(Val(Chuanhoa(txtQuyet_toan.Text)) - Val(Chuanhoa(txtTienTt.Text)), "###,###")
            End If
        Else
            txtTienTt.Text = txtQuyet_toan.Text
            txtConNo.Text = "0"
        End If
    End Sub

#End Region

    Private Sub txtTienTt_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTienTt.Leave
        ' A numeric entry is only reformatted. A blank or non-numeric entry becomes 0 for TTC and
        ' TC, and becomes the full settlement for every other type.
        If IsNumeric(Chuanhoa(txtTienTt.Text)) = True Then
            txtTienTt.Text = Format(Val(Chuanhoa(txtTienTt.Text)), "###,###")
        Else
            If Me.cmbLoai_xuat.EditValue = "TTC" Or Me.cmbLoai_xuat.EditValue = "TC" Then
                txtTienTt.Text = "0"
            Else
                txtTienTt.Text = txtQuyet_toan.Text
            End If
        End If

        ' This check covers only TTC and TC. Leaving the box on an NL voucher therefore resets
        ' paid to the settlement and outstanding to "0".
        If Me.cmbLoai_xuat.EditValue = "TTC" Or Me.cmbLoai_xuat.EditValue = "TC" Then
            If IsNumeric(Chuanhoa(txtTienTt.Text)) Then
                txtConNo.Text = Format(Val(Chuanhoa(txtQuyet_toan.Text)) - Val(Chuanhoa(txtTienTt.Text)), "###,###")
            End If
        Else
            txtTienTt.Text = txtQuyet_toan.Text
            txtConNo.Text = "0"
        End If
    End Sub

End Class
