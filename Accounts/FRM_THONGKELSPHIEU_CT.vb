' Shows one archived stock voucher, read-only. The Load handler first runs Form_Initial, which
' fills the lookup combos and a default exchange rate. Then, only if the caller has set
' SophieuLSXN to a non-zero voucher number, loaddata_LSXN reads that voucher's header and lines
' from the LS_ tables. Most header controls keep their source column name in Tag, so each value is
' copied with objdm.Item(control.Tag).
Imports DevExpress.XtraGrid.Views.Grid

Public Class FRM_THONGKELSPHIEU_CT
    Inherits frm_base
    ''' <summary>
    ''' Voucher number to show. The caller must set it before the form loads; 0 means only the
    ''' defaults from Form_Initial appear.
    ''' </summary>
    Public SophieuLSXN As Int64 = 0
    ''' <summary>
    ''' Loaiphieu of the loaded header: False for an export voucher, True for an import voucher. It
    ''' picks the caption and the label text.
    ''' </summary>
    Dim blnLoaiphieu As Boolean


#Region "Initial & Reset value:"

    Private Sub Form_Initial()
        Dim data As New DataTable
        Dim objdm As DataRow
        ' The default rate comes from the voucher with the highest IDphieuXN. If phieu_xuat_nhap
        ' is empty, the rate falls back to "1".
        data = Load_DataTable("select tygia from phieu_xuat_nhap where idphieuXN=(select Max(IDphieuXn) from phieu_xuat_nhap )", CnnKetoan)
        If data.Rows.Count > 0 Then
            txtTygia.Text = data.Rows(0).Item("tygia")
        Else
            txtTygia.Text = "1"
        End If

        Load_ComboBox("SELECT Madv,tenvt,Tendv From Don_vi", cmbDonvi, CnnKetoan, False)
        Load_ComboBox("SELECT MaXn,TenLoai From DM_Xuat_Nhap", cmbLoai_xuat, CnnKetoan, False)
        Load_ComboBox("SELECT MaKho,TenKho From Kho_hang", CmbKhohang, CnnKetoan, False)
        Load_ComboBox("SELECT Makh,TenKh From Khach_hang", cmbMakh, CnnKetoan, False)
        Load_ComboBox("SELECT Username,Hoten From Nguoi_su_dung", CmbNVBH, CnnKetoan, True)


    End Sub
#End Region


#Region "Tim kiem LS_Phieu Xuat nhap :"
    Private Sub loaddata_LSXN()
        Dim dtLSPhieumaster As New DataTable
        Dim dtLsPhieudetail As New DataTable
        Dim dtKhoMacdinh As New DataTable
        Dim sqlmaster As String
        Dim sqldetail As String
        Dim objdm As DataRow
        ' SophieuLSXN is an Int64, so the concatenated filter is always a plain number.
        sqlmaster = "SELECT * FROM LS_Phieu_Xuat_Nhap WHERE sophieu=" & SophieuLSXN
        dtLSPhieumaster = Load_DataTable(sqlmaster, CnnKetoan)
        dtKhoMacdinh = Load_DataTable("select top 1 makho from kho_hang", CnnKetoan)
        ' The first warehouse is set before the header check, so the combo has a value even when
        ' no header row matches. This needs kho_hang to hold at least one row, or Rows(0) throws.
        ' A found header overwrites it below.
        Me.CmbKhohang.EditValue = dtKhoMacdinh.Rows(0).Item("makho")
        If dtLSPhieumaster.Rows.Count > 0 Then
            sqldetail = "SELECT San_Pham.TenSp[Sanpham],LS_Chi_Tiet_PXN.Soluong, LS_Chi_Tiet_PXN.Dongia, LS_Chi_Tiet_PXN.KhuyenMai, LS_Chi_Tiet_PXN.Thanhtien, LS_Chi_Tiet_PXN.VAT FROM LS_Chi_Tiet_PXN INNER JOIN San_Pham ON LS_Chi_Tiet_PXN.Masp = San_Pham.MaSp where sophieu=" & SophieuLSXN

            ' The detail grid is bound only when a header exists, so an unknown voucher number
            ' leaves the grid empty.
            grdDinh_khoan.DataSource = Load_DataTable(sqldetail, CnnKetoan)

            objdm = dtLSPhieumaster.Rows(0)
            blnLoaiphieu = objdm.Item("Loaiphieu")
            Me.CbmKho.Visible = False
            Me.cmbMakh.EditValue = objdm.Item(Me.cmbMakh.Tag)
            Me.cmbDonvi.EditValue = objdm.Item(Me.cmbDonvi.Tag)
            Me.CmbNVBH.EditValue = objdm.Item(Me.CmbNVBH.Tag)
            Me.CmbKhohang.EditValue = objdm.Item(Me.CmbKhohang.Tag)
            Me.CbmKho.EditValue = "AAA"
            Me.cmbLoai_xuat.EditValue = objdm.Item(Me.cmbLoai_xuat.Tag)
            If IsDBNull(objdm.Item(txtGhichu.Tag)) Then
                txtGhichu.Text = ""
            Else
                txtGhichu.Text = objdm.Item(txtGhichu.Tag)
            End If

            If IsDBNull(objdm.Item("Nguoinhan")) Then
                TxtNguoinhan.Text = ""
            Else
                TxtNguoinhan.Text = objdm.Item(TxtNguoinhan.Tag)
            End If

            If IsDBNull(objdm.Item("Dienthoai")) Then
                TxtDienthoainhan.Text = ""
            Else
                TxtDienthoainhan.Text = objdm.Item(TxtDienthoainhan.Tag)
            End If
            If IsDBNull(objdm.Item("Diachi")) Then
                Txtdiachinhan.Text = ""
            Else
                Txtdiachinhan.Text = objdm.Item(Txtdiachinhan.Tag)
            End If
            ' This value is replaced by the Tag column further down, after the rate and amount are
            ' formatted.
            txtQuyet_toan.Text = (objdm.Item("Quydoi"))
            txtSophieu.Text = objdm.Item(txtSophieu.Tag)

            txtSotien.Text = objdm.Item("TienUSD")
            txtTygia.Text = objdm.Item("Tygia")
            DtpNgay.DateTime = objdm.Item(DtpNgay.Tag)
            cmbNgayTT.Text = objdm.Item(cmbNgayTT.Tag)
            ' This second assignment from MaXN wins over the Tag-based one above. The "XBL" test
            ' below reads this value.
            Me.cmbLoai_xuat.EditValue = objdm.Item("MaXN")
            If blnLoaiphieu = False Then
                If Me.cmbLoai_xuat.EditValue = "XBL" Then
                    Me.Text = "Phiếu xuất  kho bán lẻ"
                    Me.Label12.Text = "Loại xuất"
                Else
                    Me.Text = "Phiếu xuất  kho"
                    Me.Label12.Text = "Loại xuất"
                End If

            Else
                Me.Text = "Phiếu nhập kho"
                Me.Label12.Text = "Loại nhập"
            End If

            ' Group separators are removed and then reapplied. For example, "23,500" becomes
            ' "23500", then Val gives 23500, and "###,###" turns it back into "23,500". A zero
            ' value formats to an empty string, because # placeholders print no zeros.
            If IsNumeric(txtTygia.EditValue) = True Then
                txtTygia.EditValue = Replace(txtTygia.EditValue, ",", "")
                txtTygia.EditValue = Format(Val(txtTygia.Text), "###,###")
            End If
            If IsNumeric(txtSotien.EditValue) = True Then
                txtSotien.EditValue = Replace(txtSotien.EditValue, ",", "")
                txtSotien.EditValue = Format(Val(txtSotien.EditValue), "###,###")
            End If
            txtQuyet_toan.Text = objdm.Item(txtQuyet_toan.Tag)
            If IsNumeric(txtQuyet_toan.EditValue) = True Then
                txtQuyet_toan.EditValue = Replace(txtQuyet_toan.EditValue, ",", "")
                txtQuyet_toan.EditValue = Format(Val(txtQuyet_toan.EditValue), "###,###")
            End If

        End If

    End Sub
#End Region

    Private Sub FRM_THONGKELSPHIEU_CT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Form_Initial()
        ' Without a voucher number, the grid keeps its designer Enabled state.
        If Not SophieuLSXN = 0 Then
            loaddata_LSXN()
            Me.grdDinh_khoan.Enabled = True
        End If

    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

End Class
