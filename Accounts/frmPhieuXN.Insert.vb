Imports System.Globalization

Partial Public Class frmPhieuXN
    Inherits frm_base


#Region " INSERT"
    ''' <summary>
    ''' Saves the header through ThemPhieu and the detail rows through SaveEntry. It then reprices
    ''' TN and TC lines, creates the NNB counterpart for XNB, recomputes cost prices, and reloads
    ''' the screen.
    ''' </summary>
    Private Sub INSERT()
        Dim dTongCP As Double
        Dim dTienhang As Double
        Dim idKhachHang As Long
        Dim lngIDSophieuXNB As Long
        Dim lngIDSophieu As Long
        Dim lngSoDu As Long
        Dim objXNK As clsXNKho
        Dim dtCT As DataTable
        Dim dvCT As DataView
        Dim i, j As Short
        Dim strSql As String
        Dim str_Guiyahoo As String
        Dim dmDu As Double
        Dim dmNo As Double
        ' The en-US culture with a month-first date pattern makes the dates that are concatenated
        ' into the SQL below read as MM/dd/yyyy. Only the date pattern is set back at the end.
        Dim CuLt As New CultureInfo("en-US")
        System.Windows.Forms.Application.CurrentCulture = CuLt
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        Dim bln_DauKy As Boolean = False

        Dim bl As Boolean = False
        Dim TableNhatKyChung As DataTable
        ' When Hach_toan_von_DN has no row dated the server's today, bln_DauKy becomes True and
        ' Voncodinh runs at the end.
        TableNhatKyChung = Load_DataTable("SELECT * from Hach_toan_von_DN where Convert(char(10),Ngay,101) ='" & Format(NgaySVr(), "MM/dd/yyyy") & "'", CnnKetoan)
        If (TableNhatKyChung.Rows.Count <= 0) Then bln_DauKy = True
        ' Commits the cell being edited so the loops below see its value.
        Me.GridView1.UpdateCurrentRow()
        Call TongUSD()

        dtCT = New DataTable
        dvCT = New DataView
        objXNK = New clsXNKho

        Dim Row As DataRowView, rows() As DataRowView
        ''insert bang master

        For j = 0 To Me.GridView1.RowCount - 2
            Row = Me.GridView1.GetRow(j)
            ' Adds up the VAT on each discounted line. For example, 10 × 20000 = 200000, less a 5%
            ' discount gives 190000, and 10% VAT gives 19000. Lines with VAT 0 add nothing.
            dTienhang += IIf(Row.Item("VAT") <> 0, (((Row.Item("Soluong") * Row.Item("Dongia")) - ((Row.Item("Soluong") * Row.Item("Dongia")) * Row.Item("Trietkhau") / 100)) * Row.Item("VAT")) / 100, 0)
        Next

        For j = 0 To Me.GridView1.RowCount - 2
            Row = Me.GridView1.GetRow(j)
            ' Adds up the discounts. For example, 200000 × 5 / 100 = 10000. The total is passed as
            ' dTongCP.
            dTongCP += IIf(Row.Item("Trietkhau") <> 0, (Row.Item("Soluong") * Row.Item("Dongia") * Row.Item("Trietkhau") / 100), 0)
        Next
        ' A fresh number is fetched just before the save.
        Me.txtSophieu.Text = objXNK.Lay_So_phieu(blnLoaiphieu)

        ' Each numeric box goes through Chuanhoa only when IsNumeric accepts it; otherwise 0 is
        ' passed. lngIDSophieuXNB, lngIDSophieu and idKhachHang receive values back.
        If objXNK.ThemPhieu(Me.txtSophieu.Text, blnLoaiphieu, scbokh.EditValue, scbodvi.EditValue, _
                                IIf(IsNumeric(Me.txtSotien.Text), Chuanhoa(Me.txtSotien.Text), 0), _
                                IIf(IsNumeric(Me.txtTygia.Text), Chuanhoa(Me.txtTygia.Text), 0), _
                                dTienhang, _
                                0, _
                                0, _
                                DtpNgay.EditValue, cmbLoai_xuat.EditValue, CmbKhohang.EditValue, _
                                txtGhichu.Text, CmbNVBH.EditValue, _
                                TxtGhichuBH.Text, IIf(RadioBHCT.Checked = True, True, False), _
                                IIf(RadioBHKH.Checked = True, True, False), _
                                IIf(IsNumeric(Me.cmbNgayTT.Text), Me.cmbNgayTT.Text, 0), _
                                IIf(IsNumeric(txtQuyet_toan.Text), Chuanhoa(txtQuyet_toan.Text), 0), _
                                dTongCP, _
                                IIf(IsNumeric(TxtTienkhachdua.Text), Chuanhoa(TxtTienkhachdua.Text), 0), _
                                IIf(IsNumeric(txtTientralai.Text), Chuanhoa(txtTientralai.Text), 0), _
                                TxtNguoinhan.Text, cmbbanhang.EditValue, Txtdiachinhan.Text, TxtDienthoainhan.Text, _
                                lngIDSophieuXNB, lngIDSophieu, idKhachHang, _
                                IIf(IsNumeric(txttienck.Text), Chuanhoa(txttienck.Text), 0), IIf(IsNumeric(txttienkm.Text), Chuanhoa(txttienkm.Text), 0), cmbvat.EditValue, _
                                IIf(IsNumeric(txttienVAT.Text), Chuanhoa(txttienVAT.Text), 0), IIf(IsNumeric(txtNoCu.Text), Chuanhoa(txtNoCu.Text), 0), IIf(IsNumeric(Chuanhoa(txtTienTt.Text)), Chuanhoa(txtTienTt.Text), 0), _SoPhieuGoc, CnnKetoan) Then
            ' The number box is filled from lngIDSophieu, and the detail rows and price updates
            ' use lngIDSophieuXNB.
            txtSophieu.Text = lngIDSophieu
            Me.IDPhieuxuat = lngIDSophieuXNB
            If Me.IDPhieuxuat <> 0 Then
                dvCT = GridView1.DataSource
                dtCT = dvCT.Table
                If Not dtCT Is Nothing Then
                    Call SaveEntry()
                    ' For TN and TC, each non-promotional line gets cost = price − discount + VAT
                    ' on the discounted price. For example, with price 20000, discount 5% and VAT
                    ' 10%: the discount is 1000, the VAT is 19000 × 10% = 1900, so the cost is
                    ' 20000 + 1900 − 1000 = 20900.
                    If cmbLoai_xuat.EditValue = "TN" Or cmbLoai_xuat.EditValue = "TC" Then
                        For k As Integer = 0 To Me.GridView1.RowCount - 2
                            Row = Me.GridView1.GetRow(k)
                            If Row("Khuyenmai") = 0 Then
                                strSql = "Update chi_tiet_pxn set giathanh= (" & Row("dongia") & ")+((" & Row("dongia") & " -(" & Row("dongia") & "*" & Row("Trietkhau") & "/100) )*" & Row("VAT") & "/100)-(" & Row("dongia") & "*" & Row("Trietkhau") & "/100)  WHERE Masp =N'" & Replace(Convert.ToString(Row("Masp")), "'", "''") & "' and IDSophieu=" & IDPhieuxuat & " and Khuyenmai=0 "
                                Command_Exc(strSql, CnnKetoan)
                                ' The same cost is written to stock rows of the product in
                                ' CmbKhohang that are dated on or before the voucher date, or
                                ' undated, and their date is moved to the voucher date.
                                strSql = "Update ton_kho set dongia= (" & Row("dongia") & ")+((" & Row("dongia") & " -(" & Row("dongia") & "*" & Row("Trietkhau") & "/100) )*" & Row("VAT") & "/100)-(" & Row("dongia") & "*" & Row("Trietkhau") & "/100),Ngay='" & Me.DtpNgay.DateTime & "'  WHERE Masp =N'" & Replace(Convert.ToString(Row("Masp")), "'", "''") & "' and (cast(convert(char(10),Ngay,101)as datetime)<='" & Me.DtpNgay.DateTime & "' or Ngay is NULL) and makho='" & Replace(Convert.ToString(CmbKhohang.EditValue), "'", "''") & "'"
                                Command_Exc(strSql, CnnKetoan)
                            End If
                        Next
                    End If
                End If
            End If
        Else
            ' When ThemPhieu returns False, idKhachHang is used as the voucher ID and the same
            ' steps run for it.
            IDPhieuxuat = idKhachHang
            If Me.IDPhieuxuat <> 0 Then
                dvCT = GridView1.DataSource
                dtCT = dvCT.Table
                If Not dtCT Is Nothing Then
                    Call SaveEntry()
                    If cmbLoai_xuat.EditValue = "TN" Or cmbLoai_xuat.EditValue = "TC" Then
                        For k As Integer = 0 To Me.GridView1.RowCount - 2
                            Row = Me.GridView1.GetRow(k)
                            If Row("Khuyenmai") = 0 Then
                                strSql = "Update chi_tiet_pxn set giathanh= (" & Row("dongia") & ")+((" & Row("dongia") & " -(" & Row("dongia") & "*" & Row("Trietkhau") & "/100) )*" & Row("VAT") & "/100)-(" & Row("dongia") & "*" & Row("Trietkhau") & "/100)  WHERE Masp =N'" & Replace(Convert.ToString(Row("Masp")), "'", "''") & "' and IDSophieu=" & IDPhieuxuat & " and Khuyenmai=0 "
                                Command_Exc(strSql, CnnKetoan)
                                strSql = "Update ton_kho set dongia= (" & Row("dongia") & ")+((" & Row("dongia") & " -(" & Row("dongia") & "*" & Row("Trietkhau") & "/100) )*" & Row("VAT") & "/100)-(" & Row("dongia") & "*" & Row("Trietkhau") & "/100),Ngay='" & Me.DtpNgay.DateTime & "'  WHERE Masp =N'" & Replace(Convert.ToString(Row("Masp")), "'", "''") & "' and (cast(convert(char(10),Ngay,101)as datetime)<='" & Me.DtpNgay.DateTime & "' or Ngay is NULL) and makho='" & Replace(Convert.ToString(CmbKhohang.EditValue), "'", "''") & "'"
                                Command_Exc(strSql, CnnKetoan)
                            End If
                        Next
                    End If
                End If
            End If
        End If

        ' For XNB, a second voucher of the opposite type is created with type NNB in warehouse
        ' CbmKho, and its note names the XNB number. Its ID comes back in lngSoDu.
        If Me.cmbLoai_xuat.EditValue = "XNB" Then
            str_Guiyahoo = "Phiếu NNB được sinh ra từ phiếu XNB số:" & Me.txtSophieu.Text
            objXNK.ThemPhieu(objXNK.Lay_So_phieu(IIf(blnLoaiphieu, False, True)), IIf(blnLoaiphieu, False, True), scbokh.EditValue, scbodvi.EditValue, _
                                    IIf(IsNumeric(txtSotien.Text), Chuanhoa(txtSotien.Text), 0), _
                                    Chuanhoa(txtTygia.Text), _
                                    dTienhang, _
                                    0, _
                                    0, _
                                    DtpNgay.EditValue, IIf(Me.cmbLoai_xuat.EditValue = "XNB", "NNB", Me.cmbLoai_xuat.EditValue), _
                                    CbmKho.EditValue, _
                                    str_Guiyahoo, CmbNVBH.EditValue, _
                                    TxtGhichuBH.Text, IIf(RadioBHCT.Checked = True, True, False), _
                                    IIf(RadioBHKH.Checked = True, True, False), _
                                    IIf(IsNumeric(Me.cmbNgayTT.Text), Chuanhoa(Me.cmbNgayTT.Text), 0), _
                                    IIf(IsNumeric(txtQuyet_toan.Text), Chuanhoa(txtQuyet_toan.Text), 0), _
                                    dTongCP, _
                                    IIf(IsNumeric(TxtTienkhachdua.Text), Chuanhoa(TxtTienkhachdua.Text), 0), _
                                    IIf(IsNumeric(txtTientralai.Text), Chuanhoa(txtTientralai.Text), 0), _
                                    TxtNguoinhan.Text, cmbbanhang.EditValue, Txtdiachinhan.Text, TxtDienthoainhan.Text, _
                                    lngSoDu, lngIDSophieu, idKhachHang, _
                                    IIf(IsNumeric(txttienck.Text), Chuanhoa(txttienck.Text), 0), IIf(IsNumeric(txttienkm.Text), Chuanhoa(txttienkm.Text), 0), cmbvat.EditValue, _
                                    IIf(IsNumeric(txttienVAT.Text), Chuanhoa(txttienVAT.Text), 0), IIf(IsNumeric(txtNoCu.Text), Chuanhoa(txtNoCu.Text), 0), IIf(IsNumeric(Chuanhoa(txtTienTt.Text)), Chuanhoa(txtTienTt.Text), 0), _SoPhieuGoc, CnnKetoan)
            'insert bang detail
            dvCT = GridView1.DataSource
            dtCT = dvCT.Table
            ' Detail rows for the counterpart are written only when it received a non-zero ID.
            If Not dtCT Is Nothing AndAlso lngSoDu <> 0 Then
                For i = 0 To dtCT.Rows.Count - 1
                    ' Looks up the stock price of the product in the source warehouse CmbKhohang.
                    strSql = "select dongia from ton_kho where masp='" & Replace(Convert.ToString(dtCT.Rows(i).Item("Masp")), "'", "''") & "' and makho='" & Replace(Convert.ToString(CmbKhohang.EditValue), "'", "''") & "'"
                    Dim dtDonGia As New DataTable
                    dtDonGia = Load_DataTable(strSql, CnnKetoan)
                    ' A line priced 0 takes the source stock price as its cost when that price
                    ' exists. Otherwise its own price is used.
                    If dtCT.Rows(i).Item("dongia") = 0 AndAlso dtDonGia.Rows.Count > 0 Then
                        strSql = "INSERT INTO Chi_Tiet_PXN(IDSophieu,Masp,Soluong,Dongia,Khuyenmai,VAT,Thanhtien,giathanh) VALUES (" & lngSoDu & ",'" & Replace(Convert.ToString(dtCT.Rows(i).Item("Masp")), "'", "''") & "'," & dtCT.Rows(i).Item("Soluong") & "," & dtCT.Rows(i).Item("Dongia") & "," & IIf(dtCT.Rows(i).Item("Khuyenmai") = True, 1, 0) & "," & dtCT.Rows(i).Item("VAT") & "," & dtCT.Rows(i).Item("Thanhtien") & ",'" & dtDonGia.Rows(0).Item(0) & "')"
                    Else
                        strSql = "INSERT INTO Chi_Tiet_PXN(IDSophieu,Masp,Soluong,Dongia,Khuyenmai,VAT,Thanhtien,giathanh) VALUES (" & lngSoDu & ",'" & Replace(Convert.ToString(dtCT.Rows(i).Item("Masp")), "'", "''") & "'," & dtCT.Rows(i).Item("Soluong") & "," & dtCT.Rows(i).Item("Dongia") & "," & IIf(dtCT.Rows(i).Item("Khuyenmai") = True, 1, 0) & "," & dtCT.Rows(i).Item("VAT") & "," & dtCT.Rows(i).Item("Thanhtien") & ",'" & dtCT.Rows(i).Item("dongia") & "')"
                    End If
                    Command_Exc(strSql, CnnKetoan)

                    ' The stock price in CbmKho is updated only when the source warehouse had a
                    ' price row. A line priced 0 copies the source price.
                    If dtDonGia.Rows.Count > 0 Then
                        If dtCT.Rows(i).Item("dongia") = 0 Then
                            strSql = "Update ton_kho set dongia='" & dtDonGia.Rows(0).Item(0) & "',Ngay='" & Me.DtpNgay.DateTime & "' where masp='" & Replace(Convert.ToString(dtCT.Rows(i).Item("Masp")), "'", "''") & "' and makho='" & Replace(Convert.ToString(CbmKho.EditValue), "'", "''") & "' and (cast(convert(char(10),Ngay,101)as datetime)<='" & Me.DtpNgay.DateTime & "' or Ngay is NULL)"
                        Else
                            strSql = "Update ton_kho set dongia='" & dtCT.Rows(i).Item("Dongia") & "',Ngay='" & Me.DtpNgay.DateTime & "' where masp='" & Replace(Convert.ToString(dtCT.Rows(i).Item("Masp")), "'", "''") & "' and makho='" & Replace(Convert.ToString(CbmKho.EditValue), "'", "''") & "' and (cast(convert(char(10),Ngay,101)as datetime)<='" & Me.DtpNgay.DateTime & "' or Ngay is NULL)"
                        End If

                        Command_Exc(strSql, CnnKetoan)
                    End If
                Next
            End If
        End If


        ' Cost prices are recomputed for the ID returned in lngIDSophieuXNB, using the chosen
        ' voucher type.
        objXNK.Tinh_Gia_Thanh(lngIDSophieuXNB, Me.cmbLoai_xuat.EditValue)
        ' Runs only on the first save of the server day, as found at the start.
        If bln_DauKy = True Then Call Voncodinh()

        Call Pre_CTPXNLLoad()
        ' Save stays disabled after the insert; it is re-enabled through the form's other actions.
        Me.btnCap_nhat.Enabled = False
        ' The day-first date pattern is restored, while the culture itself stays en-US.
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
    End Sub

#End Region


End Class
