' Prepares a stock receipt or issue voucher form (frmPhieuXN) for entry, printing and saving,
' working directly on the form instance passed to each method; the class itself holds no state.
' The clear routines fetch a fresh voucher number from clsXNKho and set IDPhieuxuat to 0,
' DonotSave then enables or locks controls depending on whether that id is set, and every print
' routine refuses to run while it is still 0. The print routines fill a new frmShowReport with the
' voucher id, a direction code ("N" when blnLoaiphieu is True, otherwise "X") and the settlement
' amount spelled out through DoiSo, then show it. GetUSDTotal sums the item grid into the total,
' discount and VAT boxes, and FrmCheckValide checks the header fields and item count before an
' update.
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraTreeList.Nodes
Imports DataAccess
Imports Braterel.Baohanh
Imports BaseComponent
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository


''' <summary>
''' Each public method takes the open voucher form and reads or writes its controls, so callers must
''' pass a fully constructed frmPhieuXN.
''' </summary>
Public Class clsFrmPhieuXN
    ''' <summary>
    ''' Resets every header field for a brand-new voucher: amount boxes go back to "0", free-text
    ''' boxes to empty.
    ''' </summary>
    Public Sub frmXuatnhapClear(ByVal frm As frmPhieuXN)
        Dim objXnkho As New clsXNKho

        frm.scbodvi.EditValue = ""
        frm.cmbLoai_xuat.EditValue = ""
        frm.scbokh.EditValue = ""
        frm.txtGhichu.EditValue = ""
        frm.txtQuyet_toan.EditValue = "0"
        frm.txtSophieu.EditValue = ""
        frm.txtSotien.EditValue = "0"
        frm.txtSotienVnd.EditValue = "0"
        frm.TxtTienkhachdua.EditValue = ""
        frm.txtTientralai.EditValue = ""
        frm.txtTygia.EditValue = ""
        frm.TxtGhichuBH.Text = ""

        ' The next voucher number depends on direction, so blnLoaiphieu must already be set before
        ' this runs; it replaces the blank written to txtSophieu above.
        frm.txtSophieu.Text = objXnkho.Lay_So_phieu(frm.blnLoaiphieu)

        ' An id of 0 marks the voucher as unsaved, which makes DonotSave take its new-voucher
        ' branch and makes every print method show the "no voucher" message.
        frm.IDPhieuxuat = 0

        frm.txttienVAT.Text = "0"
        frm.txttienkm.Text = "0"
        frm.txttienck.Text = "0"
        frm.TxtNguoinhan.Text = ""
    End Sub
    ''' <summary>
    ''' Works like frmXuatnhapClear but keeps the unit, customer and issue-type selections (scbodvi,
    ''' scbokh, cmbLoai_xuat), so several vouchers can be entered in a row for the same party.
    ''' </summary>
    Public Sub frmXuatnhapClear_XBL(ByVal frm As frmPhieuXN)
        Dim objXnkho As New clsXNKho
        frm.txtGhichu.EditValue = ""
        frm.txtQuyet_toan.EditValue = "0"
        frm.txtSophieu.EditValue = ""
        frm.txtSotien.EditValue = "0"
        frm.txtSotienVnd.EditValue = "0"
        frm.TxtTienkhachdua.EditValue = ""
        frm.txtTientralai.EditValue = ""
        frm.txtTygia.EditValue = ""
        frm.TxtGhichuBH.Text = ""
        frm.txtSophieu.Text = objXnkho.Lay_So_phieu(frm.blnLoaiphieu)
        frm.IDPhieuxuat = 0
        frm.txttienVAT.Text = "0"
        frm.txttienkm.Text = "0"
        frm.txttienck.Text = "0"
        frm.TxtNguoinhan.Text = ""
    End Sub
    ''' <summary>
    ''' Leaves every field as entered and only detaches the form from the saved voucher, giving it a
    ''' new number so the same contents can be saved again as another voucher.
    ''' </summary>
    Public Sub frmClear_noibo(ByVal frm As frmPhieuXN)
        Dim objXnkho As New clsXNKho

        frm.IDPhieuxuat = 0

        frm.txtSophieu.Text = objXnkho.Lay_So_phieu(frm.blnLoaiphieu)
    End Sub
    ''' <summary>
    ''' Sets button and group states after a save or cancel, using IDPhieuxuat to decide whether a
    ''' saved voucher is on screen.
    ''' </summary>
    Public Sub DonotSave(ByVal frm As frmPhieuXN)
        ' With a saved voucher, editing is locked and only printing, closing and the date picker
        ' stay available; btnSua and btnXoa are left as they were in this branch.
        If frm.IDPhieuxuat <> 0 Then
            frm.btnThem.Enabled = False
            frm.btnIn.Enabled = True
            frm.btnThoat.Enabled = True
            frm.DtpNgay.Enabled = True
            frm.grdDinh_khoan.Enabled = False
            frm.btnCap_nhat.Enabled = False
            frm.btnHuy.Enabled = False
            frm.GroupBH.Enabled = False
            MdlCommon.Ctrl_Enable(frm, MdlCommon.Kieu.Huy)
        Else
            frm.btnThem.Enabled = True
            frm.btnThoat.Enabled = True
            frm.btnCap_nhat.Enabled = False
            frm.btnHuy.Enabled = False
            frm.btnSua.Enabled = False
            frm.btnXoa.Enabled = False
            frm.Grb.Enabled = False

            frm.GroupBox2.Enabled = False
            frm.GroupBox4.Enabled = False
            frm.btnIn.Enabled = False
            frm.GroupBH.Enabled = False
        End If

        ' This runs after both branches, so a deleted voucher always ends with Edit, Delete and
        ' the warranty group disabled, whatever the id check above decided.
        If frm.blnDelete = True Then
            frm.btnSua.Enabled = False
            frm.btnXoa.Enabled = False
            frm.GroupBH.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Builds the daily-sale voucher report on A5 paper, with the company header taken from the
    ''' Ten_menu_baocao table.
    ''' </summary>
    Public Sub Print_daily(ByVal frmXN As frmPhieuXN)
        Dim tien As String
        Dim frmReport As frmShowReport
        Dim objOption As New clsOption
        Dim titlenhap, titlexuat As Object
        ' Both titles are read from the print options every time, and the direction decides below
        ' which one is used.
        titlenhap = objOption.GetValue(clsOption.InAn, clsOption.PhieuXuatNhap, clsOption.titlenhap)
        titlexuat = objOption.GetValue(clsOption.InAn, clsOption.PhieuXuatNhap, clsOption.titlexuat)

        frmReport = New frmShowReport

        If frmXN.IDPhieuxuat <> 0 Then
            ' Removing thousands separators lets the amount be split on its decimal point, e.g.
            ' "1,250.50" becomes "1250.50".
            tien = Replace(frmXN.txtQuyet_toan.Text, ",", "")

            Dim Bangchu(2) As String
            ' Split replaces the three-slot array declared above, so UBound reflects how many dots
            ' the text had: "1250.50" gives ("1250","50") and "1250" gives only ("1250"); any part
            ' after a second dot is ignored.
            Bangchu = Split(tien, ".", -1, CompareMethod.Text)
            frmReport.strBC = frmShowReport.TenBc.PhieuXN_Daily
            ' The paper layout key follows the direction: receipts use "N_A5" and issues use
            ' "X_A5".
            frmReport.KhoIn = IIf(frmXN.blnLoaiphieu, "N_A5", "X_A5")
            ' Only the first row of Ten_menu_baocao is used, mapping name, address, phone and web
            ' onto strMadv, strMakh, Paraval1 and NguoiGD; when the table is empty these report
            ' fields are left unset.
            Dim Dt As DataTable = MdlCommon.Load_DataTable("Select * from Ten_menu_baocao", MdlCommon.CnnKetoan)
            If Dt.Rows.Count > 0 Then
                frmReport.strMadv = Dt.Rows(0)("Tenct")
                frmReport.strMakh = Dt.Rows(0)("Diachi")
                frmReport.Paraval1 = Dt.Rows(0)("Tel")
                frmReport.NguoiGD = Dt.Rows(0)("Web")
            End If
            frmReport.IDPhieuTC = frmXN.IDPhieuxuat
            frmReport.Paraval2 = IIf(frmXN.blnLoaiphieu = True, "N", "X")
            frmReport.Nhanvien = frmXN.cmbNgayTT.Text
            frmReport.TienVND = frmXN.txtSotienVnd.Text


            If frmXN.blnLoaiphieu = True Then
                frmReport.Title = titlenhap
                frmReport.xuatnhap = "Nhập kho:"
            Else
                frmReport.Title = titlexuat
                frmReport.xuatnhap = "Xuất kho:"
            End If


            ' A fractional part is spelled separately after three spaces; when it is zero, "Không
            ' đồng" is appended in its place.
            If UBound(Bangchu) > 0 Then

                If CDbl(Bangchu(1)) = 0 Then
                    frmReport.Bangchu = (DoiSo(Bangchu(0)) + Space(3) + "Không" + Space(1) + "đồng")
                Else
                    ' For a non-zero fraction such as "50", the words for "50" lose their last
                    ' four characters before "đồng" is appended, so the result reads the integer
                    ' words, three spaces, the trimmed fraction words, then "đồng".
                    frmReport.Bangchu = (DoiSo(Bangchu(0)) + Space(3) + Microsoft.VisualBasic.Mid(DoiSo(Bangchu(1)), 1, Microsoft.VisualBasic.Len(DoiSo(Bangchu(1))) - 4) + "đồng")
                End If

            Else
                ' With no decimal point the whole stripped amount is spelled by DoiSo, and an
                ' empty amount is passed straight through.
                frmReport.Bangchu = (DoiSo(tien))
            End If

            frmReport.Show()

        Else
            MsgBox("Chú ý thông tin phiếu Chưa có", MsgBoxStyle.Critical)
        End If

    End Sub
    ''' <summary>
    ''' Builds the walk-in-customer voucher report, which adds the warehouse, staff member, cash
    ''' received and change to the fields the daily report carries.
    ''' </summary>
    Public Sub Print_Khachle(ByVal frmXN As frmPhieuXN)
        Dim tien As String
        Dim frmReport As frmShowReport
        Dim objOption As New clsOption
        Dim titlenhap, titlexuat As Object
        titlenhap = objOption.GetValue(clsOption.InAn, clsOption.PhieuXuatNhap, clsOption.titlenhap)
        titlexuat = objOption.GetValue(clsOption.InAn, clsOption.PhieuXuatNhap, clsOption.titlexuat)

        frmReport = New frmShowReport

        If frmXN.IDPhieuxuat <> 0 Then
            tien = Replace(frmXN.txtQuyet_toan.Text, ",", "")

            Dim Bangchu(2) As String
            Bangchu = Split(tien, ".", -1, CompareMethod.Text)
            frmReport.strBC = frmShowReport.TenBc.PhieuXN_Khachle
            Dim Dt As DataTable = MdlCommon.Load_DataTable("Select * from Ten_menu_baocao", MdlCommon.CnnKetoan)
            If Dt.Rows.Count > 0 Then
                frmReport.strMadv = Dt.Rows(0)("Tenct")
                frmReport.strMakh = Dt.Rows(0)("Diachi")
                frmReport.Paraval1 = Dt.Rows(0)("Tel")
                frmReport.NguoiGD = Dt.Rows(0)("Web")
            End If
            frmReport.IDPhieuTC = frmXN.IDPhieuxuat
            frmReport.Paraval2 = IIf(frmXN.blnLoaiphieu = True, "N", "X")
            frmReport.Nhanvien = frmXN.cmbNgayTT.Text
            frmReport.TienVND = frmXN.txtSotienVnd.Text

            ' The warehouse and staff names are passed as the text shown in their combos, not as
            ' key values.
            frmReport.Phong = frmXN.CmbKhohang.Text
            frmReport.donvi = frmXN.CmbNVBH.Text
            ' Empty cash-received and change boxes are sent to the report as 0 rather than
            ' converted, because CDbl would fail on an empty string.
            If frmXN.TxtTienkhachdua.Text = "" Then
                frmReport.Paraval3 = 0
            Else
                frmReport.Paraval3 = CDbl(frmXN.TxtTienkhachdua.Text)
            End If

            If frmXN.txtTientralai.Text = "" Then
                frmReport.Paraval4 = 0
            Else
                frmReport.Paraval4 = CDbl(frmXN.txtTientralai.Text)
            End If

            If frmXN.blnLoaiphieu = True Then
                frmReport.Title = titlenhap
                frmReport.xuatnhap = "Nhập kho:"
            Else
                frmReport.Title = titlexuat
                frmReport.xuatnhap = "Xuất kho:"
            End If


            If UBound(Bangchu) > 0 Then

                If CDbl(Bangchu(1)) = 0 Then
                    frmReport.Bangchu = (DoiSo(Bangchu(0)) + Space(3) + "Không" + Space(1) + "đồng")
                Else
                    frmReport.Bangchu = (DoiSo(Bangchu(0)) + Space(3) + Microsoft.VisualBasic.Mid(DoiSo(Bangchu(1)), 1, Microsoft.VisualBasic.Len(DoiSo(Bangchu(1))) - 4) + "đồng")
                End If

            Else
                frmReport.Bangchu = (DoiSo(tien))
            End If

            frmReport.Show()

        Else
            MsgBox("Chú ý thông tin phiếu Chưa có", MsgBoxStyle.Critical)
        End If

    End Sub
    ''' <summary>
    ''' Builds the standard voucher report, which also needs the full name of the salesperson chosen
    ''' in cmbbanhang.
    ''' </summary>
    Public Sub Print(ByVal frmXN As frmPhieuXN)
        Dim tien As String
        Dim frmReport As frmShowReport
        Dim objOption As New clsOption
        Dim titlenhap, titlexuat As Object
        titlenhap = objOption.GetValue(clsOption.InAn, clsOption.PhieuXuatNhap, clsOption.titlenhap)
        titlexuat = objOption.GetValue(clsOption.InAn, clsOption.PhieuXuatNhap, clsOption.titlexuat)
        frmReport = New frmShowReport

        If frmXN.IDPhieuxuat <> 0 Then
            tien = Replace(frmXN.txtQuyet_toan.Text, ",", "")

            Dim Bangchu(2) As String
            Bangchu = Split(tien, ".", -1, CompareMethod.Text)
            frmReport.strBC = frmShowReport.TenBc.PhieuXN
            frmReport.IDPhieuTC = frmXN.IDPhieuxuat
            frmReport.Paraval2 = IIf(frmXN.blnLoaiphieu = True, "N", "X")
            frmReport.Nhanvien = frmXN.cmbNgayTT.Text
            Dim Dt_nvbh As New DataTable
            ' The username is embedded in the SQL with single quotes doubled, e.g. O'Neil becomes
            ' O''Neil; when no row matches, the name is sent to the report as empty.
            Dt_nvbh = MdlCommon.Load_DataTable("select hoten from nguoi_su_dung where username = '" & Replace(frmXN.cmbbanhang.Text, "'", "''") & "'", MdlCommon.CnnKetoan)
            If Dt_nvbh.Rows.Count > 0 Then
                frmReport.NguoiGD = Dt_nvbh.Rows(0)("hoten")
            Else
                frmReport.NguoiGD = ""
            End If

            If frmXN.blnLoaiphieu = True Then
                frmReport.Title = titlenhap
                frmReport.xuatnhap = "Nhập kho:"
            Else
                frmReport.Title = titlexuat
                frmReport.xuatnhap = "Xuất kho:"
            End If


            If UBound(Bangchu) > 0 Then

                If CDbl(Bangchu(1)) = 0 Then
                    frmReport.Bangchu = (DoiSo(Bangchu(0)) + Space(3) + "Không" + Space(1) + "đồng")
                Else
                    frmReport.Bangchu = (DoiSo(Bangchu(0)) + Space(3) + Microsoft.VisualBasic.Mid(DoiSo(Bangchu(1)), 1, Microsoft.VisualBasic.Len(DoiSo(Bangchu(1))) - 4) + "đồng")
                End If

            Else
                ' Unlike Print_daily, an empty amount is written as "Không đồng" instead of being
                ' passed to DoiSo.
                If tien = "" Then
                    frmReport.Bangchu = ("Không đồng")
                Else
                    frmReport.Bangchu = (DoiSo(tien))
                End If

            End If
            ' The second spelling runs the raw text through Chuanhoa and Val, so it spells the
            ' whole number in one piece, while BangChu_2 keeps the integer-plus-fraction form
            ' built above.
            frmReport.BangChu_1 = DoiSo(CStr(Val(Chuanhoa(frmXN.txtQuyet_toan.Text))))
            frmReport.BangChu_2 = frmReport.Bangchu
            ' Passes _TenNhom_TenSp and _XnSoLe_SlChuSo through to the report unchanged, as b1 and
            ' TongSo.
            frmReport.b1 = _TenNhom_TenSp
            frmReport.TongSo = _XnSoLe_SlChuSo
            frmReport.Show()

        Else
            MsgBox("Chú ý thông tin phiếu Chưa có", MsgBoxStyle.Critical)
        End If

    End Sub
    ''' <summary>
    ''' Same report as Print, with the paper layout chosen by the caller and the customer's previous
    ''' balance and new balance added.
    ''' </summary>
    Public Sub Print_New(ByVal frmXN As frmPhieuXN, ByVal KhoIn As String)
        Dim tien As String
        Dim frmReport As frmShowReport
        Dim objOption As New clsOption

        Dim titlenhap, titlexuat As Object
        titlenhap = objOption.GetValue(clsOption.InAn, clsOption.PhieuXuatNhap, clsOption.titlenhap)
        titlexuat = objOption.GetValue(clsOption.InAn, clsOption.PhieuXuatNhap, clsOption.titlexuat)
        frmReport = New frmShowReport
        Dim fNoCu As Double = 0
        If frmXN.IDPhieuxuat <> 0 Then
            tien = Replace(frmXN.txtQuyet_toan.Text, ",", "")

            Dim Bangchu(2) As String
            Bangchu = Split(tien, ".", -1, CompareMethod.Text)

            frmReport.strBC = frmShowReport.TenBc.PhieuXN
            ' Paraval4 carries the previous balance and paraval5 the balance after this voucher;
            ' both strip separators and use Val, so empty text counts as 0.
            frmReport.Paraval4 = Val(Replace(frmXN.txtNoCu.Text, ",", ""))
            ' An issue adds the unpaid part of the settlement to the old balance and a receipt
            ' subtracts it: with old 1,000, settlement 500 and paid 200, an issue gives 1,300 and
            ' a receipt gives 700.
            If frmXN.blnLoaiphieu = False Then
                frmReport.paraval5 = Val(Replace(frmXN.txtNoCu.Text, ",", "")) + Val(Replace(frmXN.txtQuyet_toan.Text, ",", "")) - Val(Replace(frmXN.txtTienTt.Text, ",", ""))
            Else
                frmReport.paraval5 = Val(Replace(frmXN.txtNoCu.Text, ",", "")) - (Val(Replace(frmXN.txtQuyet_toan.Text, ",", "")) - Val(Replace(frmXN.txtTienTt.Text, ",", "")))
            End If

            frmReport.KhoIn = KhoIn

            frmReport.IDPhieuTC = frmXN.IDPhieuxuat
            frmReport.Paraval2 = IIf(frmXN.blnLoaiphieu = True, "N", "X")
            ' fNobandau is 0 only for an empty box; any other text goes through Val, so
            ' non-numeric text also becomes 0.
            frmReport.fNobandau = IIf(frmXN.txtNoCu.Text = "", 0, Val(Replace(frmXN.txtNoCu.Text, ",", "")))
            ' Nhanvien is sent as "0" whenever cmbNgayTT does not hold a number, so the report
            ' parameter is always numeric text.
            If IsNumeric(frmXN.cmbNgayTT.Text) Then
                frmReport.Nhanvien = frmXN.cmbNgayTT.Text
            Else
                frmReport.Nhanvien = "0"
            End If

            ' The issue-type name and warehouse name come from the combos' data-source rows, so
            ' both combos must hold a key value that exists in their lists.
            frmReport.BangchuVND = frmXN.cmbLoai_xuat.Properties.GetDataSourceRowByKeyValue(frmXN.cmbLoai_xuat.EditValue)("TenLoai")
            frmReport.NguoiTC = frmXN.CmbKhohang.Properties.GetDataSourceRowByKeyValue(frmXN.CmbKhohang.EditValue)("TenKho")
            Dim Dt_nvbh As New DataTable
            Dt_nvbh = MdlCommon.Load_DataTable("select hoten from nguoi_su_dung where username = '" & Replace(frmXN.cmbbanhang.Text, "'", "''") & "'", MdlCommon.CnnKetoan)
            If Dt_nvbh.Rows.Count > 0 Then
                frmReport.NguoiGD = Dt_nvbh.Rows(0)("hoten")
            Else
                frmReport.NguoiGD = ""
            End If

            If frmXN.blnLoaiphieu = True Then
                frmReport.Title = titlenhap
                frmReport.xuatnhap = "Nhập kho:"
            Else
                frmReport.Title = titlexuat
                frmReport.xuatnhap = "Xuất kho:"
            End If


            If UBound(Bangchu) > 0 Then

                If CDbl(Bangchu(1)) = 0 Then
                    frmReport.Bangchu = (DoiSo(Bangchu(0)) + Space(3) + "Không" + Space(1) + "đồng")
                Else
                    frmReport.Bangchu = (DoiSo(Bangchu(0)) + Space(3) + Microsoft.VisualBasic.Mid(DoiSo(Bangchu(1)), 1, Microsoft.VisualBasic.Len(DoiSo(Bangchu(1))) - 4) + "đồng")
                End If

            Else
                If tien = "" Then
                    frmReport.Bangchu = ("Không đồng")
                Else
                    frmReport.Bangchu = (DoiSo(tien))
                End If

            End If
            frmReport.BangChu_1 = DoiSo(CStr(Val(Chuanhoa(frmXN.txtQuyet_toan.Text))))
            frmReport.BangChu_2 = frmReport.Bangchu
            frmReport.b1 = _TenNhom_TenSp
            frmReport.TongSo = _XnSoLe_SlChuSo
            frmReport.Show()

        Else
            MsgBox("Chú ý thông tin phiếu Chưa có", MsgBoxStyle.Critical)
        End If

    End Sub
    ''' <summary>
    ''' Builds the sales-bill report, with the same salesperson lookup and amount spelling as Print
    ''' but without the extra spelled total or the b1 and TongSo values.
    ''' </summary>
    Public Sub Print_bill(ByVal frmXN As frmPhieuXN)
        Dim tien As String
        Dim frmReport As frmShowReport
        Dim objOption As New clsOption
        Dim titlenhap, titlexuat As Object
        titlenhap = objOption.GetValue(clsOption.InAn, clsOption.PhieuXuatNhap, clsOption.titlenhap)
        titlexuat = objOption.GetValue(clsOption.InAn, clsOption.PhieuXuatNhap, clsOption.titlexuat)
        frmReport = New frmShowReport

        If frmXN.IDPhieuxuat <> 0 Then
            tien = Replace(frmXN.txtQuyet_toan.Text, ",", "")

            Dim Bangchu(2) As String
            Bangchu = Split(tien, ".", -1, CompareMethod.Text)
            frmReport.strBC = frmShowReport.TenBc.Phieu_ban_hang_bill
            frmReport.IDPhieuTC = frmXN.IDPhieuxuat
            frmReport.Paraval2 = IIf(frmXN.blnLoaiphieu = True, "N", "X")

            If IsNumeric(frmXN.cmbNgayTT.Text) Then
                frmReport.Nhanvien = frmXN.cmbNgayTT.Text
            Else
                frmReport.Nhanvien = "0"
            End If

            Dim Dt_nvbh As New DataTable
            Dt_nvbh = MdlCommon.Load_DataTable("select hoten from nguoi_su_dung where username = '" & Replace(frmXN.cmbbanhang.Text, "'", "''") & "'", MdlCommon.CnnKetoan)
            If Dt_nvbh.Rows.Count > 0 Then
                frmReport.NguoiGD = Dt_nvbh.Rows(0)("hoten")
            Else
                frmReport.NguoiGD = ""
            End If


            If frmXN.blnLoaiphieu = True Then
                frmReport.Title = titlenhap
                frmReport.xuatnhap = "Nhập kho:"
            Else
                frmReport.Title = titlexuat
                frmReport.xuatnhap = "Xuất kho:"
            End If


            If UBound(Bangchu) > 0 Then

                If CDbl(Bangchu(1)) = 0 Then
                    frmReport.Bangchu = (DoiSo(Bangchu(0)) + Space(3) + "Không" + Space(1) + "đồng")
                Else
                    frmReport.Bangchu = (DoiSo(Bangchu(0)) + Space(3) + Microsoft.VisualBasic.Mid(DoiSo(Bangchu(1)), 1, Microsoft.VisualBasic.Len(DoiSo(Bangchu(1))) - 4) + "đồng")
                End If

            Else
                If tien = "" Then
                    frmReport.Bangchu = ("Không đồng")
                Else
                    frmReport.Bangchu = (DoiSo(tien))
                End If

            End If

            frmReport.Show()

        Else
            MsgBox("Chú ý thông tin phiếu Chưa có", MsgBoxStyle.Critical)
        End If

    End Sub

    ''' <summary>
    ''' Builds the handover-and-warranty report; the title is fixed, and only the receipt or issue
    ''' label changes with direction.
    ''' </summary>
    Public Sub InBanGiao(ByVal frmXN As frmPhieuXN)
        Dim tien As String
        Dim frmReport As frmShowReport

        frmReport = New frmShowReport

        If frmXN.IDPhieuxuat <> 0 Then
            tien = Replace(frmXN.txtQuyet_toan.Text, ",", "")

            Dim Bangchu(2) As String
            Bangchu = Split(tien, ".", -1, CompareMethod.Text)
            frmReport.strBC = frmShowReport.TenBc.PhieuXn_BanGiao
            frmReport.IDPhieuTC = frmXN.IDPhieuxuat
            frmReport.Paraval2 = IIf(frmXN.blnLoaiphieu = True, "N", "X")

            If IsNumeric(frmXN.cmbNgayTT.Text) Then
                frmReport.Nhanvien = frmXN.cmbNgayTT.Text
            Else
                frmReport.Nhanvien = "0"
            End If

            Dim Dt_nvbh As New DataTable
            Dt_nvbh = MdlCommon.Load_DataTable("select hoten from nguoi_su_dung where username = '" & Replace(frmXN.cmbbanhang.Text, "'", "''") & "'", MdlCommon.CnnKetoan)
            If Dt_nvbh.Rows.Count > 0 Then
                frmReport.NguoiGD = Dt_nvbh.Rows(0)("hoten")
            Else
                frmReport.NguoiGD = ""
            End If


            If frmXN.blnLoaiphieu = True Then

                frmReport.Title = "BIÊN BẢN BÀN GIAO KIÊM BẢO HÀNH"
                frmReport.xuatnhap = "Nhập kho:"
            Else
                frmReport.Title = "BIÊN BẢN BÀN GIAO KIÊM BẢO HÀNH"
                frmReport.xuatnhap = "Xuất kho:"
            End If


            If UBound(Bangchu) > 0 Then

                If CDbl(Bangchu(1)) = 0 Then
                    frmReport.Bangchu = (DoiSo(Bangchu(0)) + Space(3) + "Không" + Space(1) + "đồng")
                Else
                    frmReport.Bangchu = (DoiSo(Bangchu(0)) + Space(3) + Microsoft.VisualBasic.Mid(DoiSo(Bangchu(1)), 1, Microsoft.VisualBasic.Len(DoiSo(Bangchu(1))) - 4) + "đồng")
                End If

            Else
                If tien = "" Then
                    frmReport.Bangchu = ("Không đồng")
                Else
                    frmReport.Bangchu = (DoiSo(tien))
                End If

            End If

            frmReport.Show()

        Else
            MsgBox("Chú ý thông tin phiếu Chưa có", MsgBoxStyle.Critical)
        End If

    End Sub
    ''' <summary>
    ''' Builds the serial-number listing for the voucher, which needs only the id, the direction and
    ''' the salesperson name, with no amount.
    ''' </summary>
    Public Sub InSrl(ByVal frmXN As frmPhieuXN)

        Dim frmReport As frmShowReport
        frmReport = New frmShowReport

        If frmXN.IDPhieuxuat <> 0 Then

            frmReport.strBC = frmShowReport.TenBc.bangkeSerial
            frmReport.IDPhieuTC = frmXN.IDPhieuxuat

            frmReport.Paraval2 = IIf(frmXN.blnLoaiphieu = True, "N", "X")

            Dim Dt_nvbh As New DataTable
            Dt_nvbh = MdlCommon.Load_DataTable("select hoten from nguoi_su_dung where username = '" & Replace(frmXN.cmbbanhang.Text, "'", "''") & "'", MdlCommon.CnnKetoan)

            If Dt_nvbh.Rows.Count > 0 Then
                frmReport.NguoiGD = Dt_nvbh.Rows(0)("hoten")
            Else
                frmReport.NguoiGD = ""
            End If

            frmReport.Title = "BẢNG KÊ SERIAL"

            frmReport.Show()
        Else
            MsgBox("Chú ý thông tin phiếu Chưa có", MsgBoxStyle.Critical)
        End If

    End Sub
    ''' <summary>
    ''' Builds the warranty report from the voucher id alone.
    ''' </summary>
    Public Sub PrintBH(ByVal frmXN As frmPhieuXN)

        Dim frmReport As frmShowReport
        frmReport = New frmShowReport

        If frmXN.IDPhieuxuat <> 0 Then
            frmReport.strBC = frmShowReport.TenBc.PhieuBH
            frmReport.IDPhieuTC = frmXN.IDPhieuxuat

            frmReport.Show()
        Else
            MsgBox("Chú ý thông tin phiếu Chưa có", MsgBoxStyle.Critical)
        End If

    End Sub
    ''' <summary>
    ''' Recalculates the total, discount and VAT boxes from the item grid; the results are written
    ''' straight into the form, and nothing is returned.
    ''' </summary>
    Public Function GetUSDTotal(ByVal frmPXN As frmPhieuXN)

        Dim TT As Double
        TT = 0
        Dim I As Integer
        Dim t As DataRowView
        Dim CK, vat As Double
        CK = 0.0R
        vat = 0.0
        ' The loop stops at RowCount - 2, so the grid's final row is never counted; FrmCheckValide
        ' likewise treats a grid with one row as having no items.
        For I = 0 To frmPXN.GridView1.RowCount - 2
            t = frmPXN.GridView1.GetRow(I)
            Try
                ' Rows marked KhuyenMai are left out, and a null, empty or False mark counts as a
                ' normal row; any exception while reading a row is discarded and the loop moves on
                ' to the next row.
                If IsDBNull(t("KhuyenMai")) OrElse t("KhuyenMai").ToString() = "" OrElse t("KhuyenMai") = False Then
                    If IsNumeric(t("Thanhtien")) Then
                        TT = TT + Val(t("Thanhtien"))
                        ' The discount is a percentage of the line amount: a line of 1,000 with
                        ' Trietkhau 10 adds 100.
                        CK = CK + Val(t("Thanhtien")) * Val(t("Trietkhau").ToString()) / 100
                        ' VAT is charged on the amount after discount: for the same line with VAT
                        ' 10, (1,000 - 100) × 10 / 100 adds 90.
                        vat = vat + (Val(t("Thanhtien")) - Val(t("Thanhtien")) * Val(t("Trietkhau").ToString()) / 100) * Val(t("VAT").ToString()) / 100
                    End If
                End If
            Catch ex As Exception
            End Try
        Next

        ' Each box is first set to the raw sum, then reformatted with thousands separators and up
        ' to four decimals, e.g. 1234567.5 becomes "1,234,567.5".
        frmPXN.txtSotien.Text = TT
        If IsNumeric(frmPXN.txtSotien.EditValue) Then
            frmPXN.txtSotien.EditValue = Replace(frmPXN.txtSotien.Text, ",", "")
            frmPXN.txtSotien.EditValue = Format(Val(frmPXN.txtSotien.Text), "###,###.####")
        End If


        frmPXN.txttienck.Text = CK
        If IsNumeric(frmPXN.txttienck.EditValue) Then
            frmPXN.txttienck.EditValue = Replace(frmPXN.txttienck.Text, ",", "")
            frmPXN.txttienck.EditValue = Format(Val(frmPXN.txttienck.Text), "###,###.####")
        End If

        frmPXN.txttienVAT.Text = vat
        If IsNumeric(frmPXN.txttienVAT.EditValue) Then
            frmPXN.txttienVAT.EditValue = Replace(frmPXN.txttienVAT.Text, ",", "")
            frmPXN.txttienVAT.EditValue = Format(Val(frmPXN.txttienVAT.Text), "###,###.####")
        End If

    End Function

    ''' <summary>
    ''' Checks the voucher before an update and marks every failing control with the error provider;
    ''' it does not stop at the first failure, so all problems are flagged together before False is
    ''' returned.
    ''' </summary>
    Public Function FrmCheckValide(ByVal frmPXN As frmPhieuXN) As Boolean
        Dim bln As Boolean
        bln = True
        ' Issue type "CDK" skips the unit and customer checks; every other type, including an
        ' empty one, requires both.
        If frmPXN.cmbLoai_xuat.EditValue = "CDK" Then
        Else
            If frmPXN.scbodvi.EditValue = "" Then
                bln = False
                frmPXN.ErrPro.SetError(frmPXN.scbodvi, "Chưa chọn đơn vị.")
                frmPXN.ErrPro.SetIconAlignment(frmPXN.scbodvi, ErrorIconAlignment.BottomRight)
                frmPXN.ErrPro.BlinkStyle = ErrorBlinkStyle.NeverBlink
            End If
            If frmPXN.scbokh.EditValue = "" Then
                bln = False
                frmPXN.ErrPro.SetError(frmPXN.scbokh, "Chưa chọn khách hàng.")
                frmPXN.ErrPro.SetIconAlignment(frmPXN.scbokh, ErrorIconAlignment.BottomRight)
                frmPXN.ErrPro.BlinkStyle = ErrorBlinkStyle.NeverBlink
            End If
        End If

        If frmPXN.CmbNVBH.EditValue = "" Then
            bln = False
            frmPXN.ErrPro.SetError(frmPXN.CmbNVBH, "Chưa chọn nhân viên")
            frmPXN.ErrPro.SetIconAlignment(frmPXN.CmbNVBH, ErrorIconAlignment.BottomRight)
            frmPXN.ErrPro.BlinkStyle = ErrorBlinkStyle.NeverBlink
        End If

        If frmPXN.cmbbanhang.EditValue = "" Then
            bln = False
            frmPXN.ErrPro.SetError(frmPXN.cmbbanhang, "Chưa chọn nhân viên bán hàng.")
            frmPXN.ErrPro.SetIconAlignment(frmPXN.cmbbanhang, ErrorIconAlignment.BottomRight)
            frmPXN.ErrPro.BlinkStyle = ErrorBlinkStyle.NeverBlink
        End If

        If frmPXN.cmbLoai_xuat.EditValue = "" Then
            bln = False
            frmPXN.ErrPro.SetError(frmPXN.cmbLoai_xuat, "Chưa chọn loại xuất.")
            frmPXN.ErrPro.SetIconAlignment(frmPXN.cmbLoai_xuat, ErrorIconAlignment.BottomRight)
            frmPXN.ErrPro.BlinkStyle = ErrorBlinkStyle.NeverBlink
        End If

        If frmPXN.CmbKhohang.EditValue = "" Then
            bln = False
            frmPXN.ErrPro.SetError(frmPXN.CmbKhohang, "Chưa chọn kho.")
            frmPXN.ErrPro.SetIconAlignment(frmPXN.CmbKhohang, ErrorIconAlignment.BottomRight)
            frmPXN.ErrPro.BlinkStyle = ErrorBlinkStyle.NeverBlink
        End If


        If frmPXN.txtTygia.EditValue = "" Then
            bln = False
            frmPXN.ErrPro.SetError(frmPXN.txtTygia, "Chưa chọn tỷ giá.")
            frmPXN.ErrPro.SetIconAlignment(frmPXN.txtTygia, ErrorIconAlignment.BottomRight)
            frmPXN.ErrPro.BlinkStyle = ErrorBlinkStyle.NeverBlink
        End If

        ' The second warehouse combo is checked only while visible, and its value "AAA" counts as
        ' no warehouse chosen.
        If frmPXN.CbmKho.Visible Then
            If frmPXN.CbmKho.EditValue = "AAA" Then
                bln = False
                frmPXN.ErrPro.SetError(frmPXN.CbmKho, "Chưa chọn kho.")
                frmPXN.ErrPro.SetIconAlignment(frmPXN.CbmKho, ErrorIconAlignment.BottomRight)
                frmPXN.ErrPro.BlinkStyle = ErrorBlinkStyle.NeverBlink
            End If
        End If
        ' Both amounts go through Chuanhoa before Val, so thousands separators do not cut the
        ' comparison short; paying more than the settlement fails the check.
        If Val(Chuanhoa(frmPXN.txtTienTt.Text)) > Val(Chuanhoa(frmPXN.txtQuyet_toan.Text)) Then
            bln = False
            frmPXN.ErrPro.SetError(frmPXN.txtTienTt, "Tiền thanh toán quá nhiều.")
            frmPXN.ErrPro.SetIconAlignment(frmPXN.txtTienTt, ErrorIconAlignment.BottomRight)
            frmPXN.ErrPro.BlinkStyle = ErrorBlinkStyle.NeverBlink
        End If
        ' This check reads the payment text without Chuanhoa, unlike the comparison above.
        If Val(frmPXN.txtTienTt.Text) < 0 Then
            bln = False
            frmPXN.ErrPro.SetError(frmPXN.txtTienTt, "Tiền thanh toán phải > 0.")
            frmPXN.ErrPro.SetIconAlignment(frmPXN.txtTienTt, ErrorIconAlignment.BottomRight)
            frmPXN.ErrPro.BlinkStyle = ErrorBlinkStyle.NeverBlink
        End If
        ' A grid whose only row is the final one counts as having no items, and this failure is
        ' reported by message box rather than by an error icon.
        If frmPXN.GridView1.RowCount - 1 = 0 Then
            bln = False
            MsgBox("Không thể cập nhật được phiếu do không tồn tại mặt hàng")
        End If
        ' True only when every check above passed.
        Return bln
    End Function
End Class
