' Loads one stock issue or receipt voucher by IDPhieuxuat into the form, then fills its detail
' lines into the grid. Load_Data reads the header row from Phieu_Xuat_Nhap, sets the flags isload,
' blnLoaiphieu and lbntruoc, copies columns into controls (most look up the column named in the
' control's Tag), reformats amounts with thousands separators and derives the outstanding balance,
' then calls CTPXFill. CTPXFill chooses a detail query from plai and b_loai, points
' SqlDataAdapter1 at CnnKetoan and fills DtsCtxn11 for the grid. Pre_CTPXNLLoad keeps a separate
' copy of the stored lines in dtb_PreCTPXN, and CheckValidation hands the whole form to
' clsFrmPhieuXN.
Imports Accounts._db
Imports VBReport
Imports System.Data.SqlClient
Imports DevExpress.Utils.SkinUIHelper
Imports DevExpress.Utils


Partial Public Class frmPhieuXN
    Inherits frm_base

#Region "Load dữ liệu"
    ''' <summary>
    ''' If no header row matches IDPhieuxuat, no control is touched and only the delete-button check
    ''' at the end runs.
    ''' </summary>
    Private Sub Load_Data()
        Dim pxn, dataloai As DataTable
        Dim drw As DataRow
        pxn = New DataTable()
        dataloai = New DataTable()

        pxn = New DataTable()
        '---------------SQl-----------------
        Dim sQuery As String = "SELECT * FROM Phieu_Xuat_Nhap WHERE IDPhieuXn=" & IDPhieuxuat & " "
        pxn = MdlCommon.Load_DataTable(sQuery, CnnKetoan)

        If (pxn.Rows.Count > 0) Then
            isload = True
            drw = pxn.Rows(0)
            ' Loaiphieu False marks an issue voucher and True a receipt, as the title branch
            ' further down shows.
            blnLoaiphieu = drw("Loaiphieu")
            ' Payment stays possible only while Thanhtoan is 0.
            If drw("Thanhtoan") = 0 Then
                Me.btnthanhtoan.Enabled = True
            Else
                Me.btnthanhtoan.Enabled = False
            End If
            ' Each control's Tag holds the column name it shows, so renaming a column means
            ' changing the Tag too.
            txtSophieu.Text = drw.Item(txtSophieu.Tag)
            DtpNgay.DateTime = drw.Item(DtpNgay.Tag)

            CbmKho.Visible = False
            scbokh.EditValue = drw("makh")
            scbodvi.EditValue = drw("madv")
            Madv = drw("madv") 'Thêm để lấy được mã đơn vị.
            CmbNVBH.EditValue = drw.Item(CmbNVBH.Tag)
            CmbKhohang.EditValue = drw.Item(CmbKhohang.Tag)

            CbmKho.EditValue = "AAA"


            cmbLoai_xuat.EditValue = drw.Item(cmbLoai_xuat.Tag)
            ' lbntruoc is set only for the types TN and TC.
            If cmbLoai_xuat.EditValue = "TN" Or cmbLoai_xuat.EditValue = "TC" Then
                lbntruoc = True
            Else
                lbntruoc = False
            End If


            txtGhichu.Text = drw.Item(txtGhichu.Tag)

            If IsDBNull(drw("Nguoinhan")) Then
                TxtNguoinhan.Text = ""
            Else : TxtNguoinhan.Text = drw("Nguoinhan")
            End If
            If IsDBNull(drw("Dienthoai")) Then
                TxtDienthoainhan.Text = ""
            Else : TxtDienthoainhan.Text = drw.Item(TxtDienthoainhan.Tag)
            End If

            If IsDBNull(drw("Diachi")) Then
                Txtdiachinhan.Text = ""
            Else : Txtdiachinhan.Text = drw.Item(Txtdiachinhan.Tag)
            End If
            If IsDBNull(drw("NVBH")) Then
                cmbbanhang.EditValue = ""
            Else : cmbbanhang.EditValue = drw("NVBH")

            End If

            'Load nợ cũ
            If IsDBNull(drw("NoCu")) Then
                txtNoCu.Text = ""
            Else
                ' When NoCu is not null, the shown debt is recomputed by Laycongno for the
                ' customer and voucher date instead of being read from the row. Format "###,###"
                ' turns 1234567 into "1,234,567" but turns 0 into an empty string.
                txtNoCu.Text = Format(Laycongno(scbokh.EditValue, DtpNgay.DateTime), "###,###")
            End If

            ' A null TongCongNo leaves _TongCongNo at whatever value it already had.
            If Not pxn.Rows(0).Item("TongCongNo") Is DBNull.Value Then
                _TongCongNo = pxn.Rows(0).Item("TongCongNo")
            End If

            TxtGhichuBH.Text = drw("GhichuBH")
            txtQuyet_toan.Text = drw.Item(txtQuyet_toan.Tag)
            txtSotien.Text = drw.Item(txtSotien.Tag)
            txtSotienVnd.Text = drw.Item(txtSotienVnd.Tag)
            txtTygia.Text = drw.Item(txtTygia.Tag)
            cmbNgayTT.Text = drw.Item(cmbNgayTT.Tag)

            ' Discount, promotion and VAT fall back to "0" when null.
            If drw("tienck") IsNot DBNull.Value Then
                Me.txttienck.Text = drw("tienck")
            Else
                Me.txttienck.Text = "0"
            End If
            If drw("tienkm") IsNot DBNull.Value Then
                Me.txttienkm.Text = drw("tienkm")
            Else
                Me.txttienkm.Text = "0"
            End If
            If drw("tienvat") IsNot DBNull.Value Then
                Me.txttienVAT.Text = drw("tienvat")
            Else
                Me.txttienVAT.Text = "0"
            End If
            ' Titles: receipt when blnLoaiphieu is True, retail issue for type XBL, plain issue
            ' otherwise.
            If blnLoaiphieu = False Then
                If cmbLoai_xuat.EditValue = "XBL" Then
                    Me.Text = "Phiếu xuất  kho bán lẻ"
                    Label12.Text = "Loại xuất"

                Else
                    Me.Text = "Phiếu xuất  kho"
                    Label12.Text = "Loại xuất"

                End If
            Else
                Me.Text = "Phiếu nhập kho"
                Label12.Text = "Loại nhập"
            End If
            ' The two radio buttons are always set opposite to each other from the BHCT flag.
            If drw("BHCT") = True Then
                Me.RadioBHCT.Checked = True
                Me.RadioBHKH.Checked = False

            Else
                Me.RadioBHCT.Checked = False
                Me.RadioBHKH.Checked = True
            End If
            ' Commas are stripped before Val because Val stops at the first comma, so
            ' Val("1,500,000") gives 1. Stripping first gives 1500000, which is reformatted as
            ' "1,500,000".
            If IsNumeric(txtTygia.EditValue) Then
                txtTygia.EditValue = Replace(txtTygia.EditValue, ",", "")
                txtTygia.EditValue = Format(Val(txtTygia.Text), "###,###")
            End If
            If IsNumeric(txtSotien.EditValue) Then
                txtSotien.EditValue = Replace(txtSotien.EditValue, ",", "")
                txtSotien.EditValue = Format(Val(txtSotien.EditValue), "###,###")
            End If

            If IsNumeric(txttienck.EditValue) Then
                txttienck.EditValue = Replace(txttienck.EditValue, ",", "")
                txttienck.EditValue = Format(Val(txttienck.EditValue), "###,###")
            End If

            If IsNumeric(Me.txttienkm.EditValue) Then
                Me.txttienkm.EditValue = Replace(Me.txttienkm.EditValue, ",", "")
                Me.txttienkm.EditValue = Format(Val(Me.txttienkm.EditValue), "###,###")
            End If

            If IsNumeric(Me.txttienVAT.EditValue) Then
                Me.txttienVAT.EditValue = Replace(Me.txttienVAT.EditValue, ",", "")
                Me.txttienVAT.EditValue = Format(Val(Me.txttienVAT.EditValue), "###,###")
            End If

            txtQuyet_toan.Text = drw.Item(txtQuyet_toan.Tag)

            If IsNumeric(txtQuyet_toan.EditValue) Then
                txtQuyet_toan.EditValue = Replace(txtQuyet_toan.EditValue, ",", "")
                txtQuyet_toan.EditValue = Format(Val(txtQuyet_toan.EditValue), "###,###")
            End If

            TxtTienkhachdua.Text = drw.Item(TxtTienkhachdua.Tag)
            If IsNumeric(TxtTienkhachdua.EditValue) Then
                TxtTienkhachdua.EditValue = Replace(TxtTienkhachdua.EditValue, ",", "")
                TxtTienkhachdua.EditValue = Format(Val(TxtTienkhachdua.EditValue), "###,###")
            End If

            txtTientralai.Text = drw.Item(txtTientralai.Tag)
            If IsNumeric(txtTientralai.EditValue) Then
                txtTientralai.EditValue = Replace(txtTientralai.EditValue, ",", "")
                txtTientralai.EditValue = Format(Val(txtTientralai.EditValue), "###,###")
            End If

            ' Remaining debt is the settlement text after Chuanhoa minus tientt. With a settlement
            ' of 2000000 and tientt 500000 it shows "1,500,000". When tientt is null, nothing is
            ' paid and the full settlement text is copied.
            If IsDBNull(drw("tientt")) Then
                txtTienTt.Text = "0"
                txtConNo.Text = txtQuyet_toan.Text
            Else
                txtTienTt.Text = Format(Val(drw("tientt")), "###,###")
                txtConNo.Text = Format(Val(Chuanhoa(txtQuyet_toan.Text)) - Val(drw("tientt")), "###,###")
            End If

            ' _SoPhieuGoc is read only when tientt is null.
            If IsDBNull(drw("tientt")) Then
                _SoPhieuGoc = drw("SoPhieuGoc")
            End If

            ' The lines load after the header because the average-price query in CTPXFill uses
            ' DtpNgay and CmbKhohang, which are set above.
            Call CTPXFill()

        End If
        ' A new voucher (ID 0) cannot be deleted.
        If IDPhieuxuat = 0 Then
            Me.btnXoa.Enabled = False
        End If

    End Sub

#End Region
    Private Sub CTPXFill()
        '-------------------
        Dim id As Int16 = 1

        ' The old lines and view are dropped before refilling, so rows from a previously loaded
        ' voucher do not remain.
        DtsCtxn11.Clear()
        dtvCTPXN = Nothing
        Dim Strsql As String
        ' All three queries return the same columns so the grid binds the same way. With plai and
        ' b_loai, Dongia and Thanhtien come from Giathanh times Soluong. With plai alone, they
        ' come from dbo.fn_Dongia_trungbinh. Otherwise the stored values are used.
        If plai = True Then
            If b_loai = True Then
                Strsql = "select ID,IDSophieu,Masp,Soluong,Giathanh as Dongia,DongiaVND,VAT,KhuyenMai,Giathanh*Soluong as Thanhtien,ThanhtienVND,Giathanh,STT,BH,Trietkhau,Ghichu,Giathanh2 from chi_tiet_pxn WHERE IDSophieu =" & IDPhieuxuat & " order by id "
            Else
                ' The average-price window runs from 90 days before the voucher date to the
                ' voucher date, in invariant yyyyMMdd HH:mm:ss text. Quotes in the warehouse code
                ' are doubled, and the function is called twice, once for the price and once for
                ' the line total.
                Strsql = "select ID,IDSophieu,Masp,Soluong,dbo.fn_Dongia_trungbinh(masp,'" & DtpNgay.DateTime.AddDays(-90).ToString("yyyyMMdd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "','" & DtpNgay.DateTime.ToString("yyyyMMdd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "','" & Replace(CStr(CmbKhohang.EditValue), "'", "''") & "','" & IDPhieuxuat & "') as Dongia,DongiaVND,VAT,KhuyenMai,dbo.fn_Dongia_trungbinh(masp,'" & DtpNgay.DateTime.AddDays(-90).ToString("yyyyMMdd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "','" & DtpNgay.DateTime.ToString("yyyyMMdd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "','" & Replace(CStr(CmbKhohang.EditValue), "'", "''") & "','" & IDPhieuxuat & "')*Soluong as Thanhtien,ThanhtienVND,Giathanh,STT,BH,Trietkhau,Ghichu,Giathanh2 from chi_tiet_pxn WHERE IDSophieu =" & IDPhieuxuat & " order by id "
            End If
        Else
            Strsql = "select ID,IDSophieu,Masp,Soluong,Dongia,DongiaVND,VAT,KhuyenMai,Thanhtien,ThanhtienVND,Giathanh,STT,BH,Trietkhau,Ghichu,Giathanh2 from chi_tiet_pxn WHERE IDSophieu =" & IDPhieuxuat & " order by id "
        End If


        ' All four adapter commands are pointed at CnnKetoan, so a later Update on the grid data
        ' runs on the same connection as the fill.
        SqlDataAdapter1.SelectCommand.CommandText = Strsql
        SqlDataAdapter1.SelectCommand.Connection = CnnKetoan
        SqlDataAdapter1.InsertCommand.Connection = CnnKetoan
        SqlDataAdapter1.UpdateCommand.Connection = CnnKetoan
        SqlDataAdapter1.DeleteCommand.Connection = CnnKetoan
        ' Clearing the tables drops the old schema, so Fill builds a fresh table at index 0, which
        ' the next lines depend on.
        DtsCtxn11.Tables.Clear()
        SqlDataAdapter1.Fill(DtsCtxn11)
        dtvCTPXN = DtsCtxn11.Tables(0).DefaultView
        Me.grdDinh_khoan.DataSource = DtsCtxn11.Tables(0)
    End Sub

#Region "Dữ liệu check ctpsomuasize"
    ''' <summary>
    ''' Takes a snapshot of the stored lines in dtb_PreCTPXN, separate from the grid table. It also
    ''' refills DtsCtxn11 with stored prices, which replaces any computed prices loaded by CTPXFill.
    ''' </summary>
    Private Sub Pre_CTPXNLLoad()
        Dim Strsql As String
        Strsql = "select ID,IDSophieu,Masp,Soluong,Dongia,DongiaVND,VAT,KhuyenMai,Thanhtien,ThanhtienVND,Giathanh,STT,BH,Trietkhau,Ghichu,Giathanh2 from chi_tiet_pxn WHERE IDSophieu =" & IDPhieuxuat & " order by id "
        dtb_PreCTPXN = MdlCommon.Load_DataTable(Strsql, CnnKetoan)
        SqlDataAdapter1.SelectCommand.CommandText = Strsql
        SqlDataAdapter1.SelectCommand.Connection = CnnKetoan
        SqlDataAdapter1.InsertCommand.Connection = CnnKetoan
        SqlDataAdapter1.UpdateCommand.Connection = CnnKetoan
        SqlDataAdapter1.DeleteCommand.Connection = CnnKetoan
        DtsCtxn11.Tables.Clear()
        SqlDataAdapter1.Fill(DtsCtxn11)
        dtv_PreCTPXN = dtb_PreCTPXN.DefaultView
    End Sub
#End Region

    ''' <summary>
    ''' Validation of the form's contents is delegated entirely to clsFrmPhieuXN.
    ''' </summary>
    Private Function CheckValidation() As Boolean
        Dim objfrmPhieunhap As New clsFrmPhieuXN
        Return objfrmPhieunhap.FrmCheckValide(Me)
    End Function
End Class
