' Prepares a warehouse voucher form when it opens and supplies balance lookups for it. The Load
' handler sets the server date, then calls Form_Initial to fill every combo and lookup from
' CnnKetoan and either load an existing voucher or fetch a new number. It then calls Load_Data and
' sets titles and control states. Those states depend on IDPhieuxuat, blnLoaiphieu, the profit,
' debt and delete flags, and the chosen voucher type. Laycongno and Laycongno_dv compute a
' partner's balance before DtpNgay, and Layhanno_dv reads a unit's limit. load_kho binds the
' product lookups through a stored procedure.
Imports Accounts.Common
Imports System.Data.SqlClient
Partial Public Class frmPhieuXN
    Inherits frm_base

    Private Sub frmPhieuXN_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The quantity column takes its number format from GetFormatNumber, so quantities display
        ' with the shared application-wide pattern.
        GridView1.Columns("Soluong").DisplayFormat.FormatString = GetFormatNumber()
        btnInCongNo.Visible=_HthiCongNo
        ' Admin status comes from either the group name, compared case-insensitively through
        ' ToLower, or the Quyenadmin flag.
        Dim donviphanquyen As Boolean = clsLoginObj.strGroup.ToLower() = "admin" Or clsLoginObj.Quyenadmin
        If donviphanquyen = False Then
            ' For non-admins, the column at index 2 is removed by position. Reordering the view's
            ' columns therefore changes which column gets hidden.
            RepositoryItemCustomSearchLookUpEdit1View.Columns.RemoveAt(2)
        End If
        ' The date must be set before Form_Initial, because load_kho inside it reads
        ' DtpNgay.DateTime to pick the stock snapshot.
        Me.DtpNgay.DateTime = NgaySVr()
        DtpNgay.Enabled = False
        txtQuyet_toan.Enabled = False
        CbmKho.EditValue = "AAA"

        ' Form_Initial fills the combos and, for an existing voucher, runs Pre_CTPXNLLoad. That is
        ' why it runs before Load_Data and before any code below that reads
        ' cmbLoai_xuat.EditValue.
        Form_Initial()

        Load_Data()

        ' Every control state assigned after this call overrides whatever Ctrl_QuyenForm set for
        ' the same controls.
        Ctrl_QuyenForm(Me)
        If blnLoaiphieu Then
            'PHIẾU NHẬP KHO
            Label14.Text = "PHIẾU NHẬP KHO"
            btnInVat.Text = "In VAT"
        Else
            'PHIẾU XUẤT KHO
            Label14.Text = "PHIẾU XUẤT KHO"
            btnInVat.Text = "In tổng"
        End If

        txtGhichu.Enabled = True
        Label9.Enabled = True
        btnBoxoa.Visible = False
        ' A non-zero IDPhieuxuat means an existing voucher is being opened. Zero means a new
        ' voucher is being entered.
        If IDPhieuxuat <> 0 Then
            btnThem.Enabled = False
            btnIn.Enabled = True
            btnInCongNo.Enabled = True
            btninsrl.Enabled = True
            btnIndaily.Enabled = True
            btnInVat.Enabled = True

            GroupBH.Enabled = False
            GroupBox1.Enabled = True
            btnsuaBH.Enabled = True
            btnThoat.Enabled = True

            DtpNgay.Enabled = True
            grdDinh_khoan.Enabled = True
            btnInBill.Enabled = True
            btninsrl.Enabled = True
            ' In profit view the totals are shown and nearly every action is disabled, leaving
            ' btngiamoi as the main action. With the "###,###" format, 1234567 displays as
            ' "1,234,567", while 0 displays as an empty string.
            If plai Or view_lai Then
                LblDS.Visible = True
                LblDS1.Visible = True
                LblDS1.Text = Format(Doanhso, "###,###")
                lblVon.Visible = True
                lblvon1.Visible = True
                lblvon1.Text = Format(von, "###,###")
                lbllai.Visible = True
                lbllai1.Visible = True
                lbllai1.Text = Format(lai, "###,###")
                btngiamoi.Visible = True
                btngiamoi.Enabled = True
                btnCap_nhat.Enabled = False
                btnHuy.Enabled = False
                btnSua.Enabled = False
                btnIn.Enabled = False
                btnInCongNo.Enabled = False
                btninsrl.Enabled = False
                btnIndaily.Enabled = False
                btnInVat.Enabled = False
                btnThem.Enabled = False
                btnXoa.Enabled = False
                grdDinh_khoan.Enabled = True
                LblDS.Enabled = True
                LblDS1.Enabled = True
                lblVon.Enabled = True
                lblvon1.Enabled = True
                lbllai.Enabled = True
                lbllai1.Enabled = True
                btnInBill.Enabled = False
                btninsrl.Enabled = False
            End If
            ' Debt view applies the same lockdown as profit view, but also disables grdDinh_khoan.
            ' Because it runs second, it wins whenever both flags are set.
            If congno Then
                btngiamoi.Visible = True
                btngiamoi.Enabled = True
                btnCap_nhat.Enabled = False
                btnHuy.Enabled = False
                btnSua.Enabled = False
                btnIn.Enabled = False
                btnInCongNo.Enabled = False
                btninsrl.Enabled = False
                btnIndaily.Enabled = False
                btnInVat.Enabled = False
                btnThem.Enabled = False
                btnXoa.Enabled = False
                grdDinh_khoan.Enabled = False
                btnInBill.Enabled = False
                btninsrl.Enabled = False
            End If
            If cmbLoai_xuat.EditValue = "XBL" Then
                [BackColor] = System.Drawing.Color.Wheat
            End If
            ' Check_giamoi stays usable only on receipt vouchers. On issue vouchers it is hidden.
            If blnLoaiphieu Then Check_giamoi.Enabled = True Else Check_giamoi.Visible = False
        Else
            ' For a new voucher, Ctrl_Enable in add mode sets the base states. Edit and delete are
            ' then switched off because nothing is saved yet.
            Ctrl_Enable(Me, Kieu.Them)
            btnSua.Enabled = False
            btnXoa.Enabled = False

            btnsuaBH.Enabled = False
            GroupBH.Enabled = True
            GroupBox1.Enabled = False


            Check_giamoi.Visible = False
            GroupBox2.Enabled = True
            GroupBox4.Enabled = True
        End If
        ' Delete mode is applied after both branches, so it overrides their button and group
        ' states. It swaps btnXoa for btnBoxoa and locks all input groups.
        If blnDelete Then
            btnSua.Enabled = False
            btnXoa.Enabled = False
            Grhuy.Visible = True
            btnBoxoa.Visible = True
            btnBoxoa.Enabled = True
            btnXoa.Visible = False
            GroupBH.Enabled = False
            GroupBox1.Enabled = False
            GroupBox2.Enabled = False
            GroupBox4.Enabled = False
            grdDinh_khoan.Enabled = False
        End If

        stype = True
        Label14.Enabled = True
        GROUMAVACH.Enabled = True
        ' The title is rewritten last for internal (XNB) and retail (XBL) issue types, replacing
        ' the title set from blnLoaiphieu above.
        If cmbLoai_xuat.EditValue = "XNB" Then
            Label14.Text = "PHIẾU XUẤT KHO NỘI BỘ"
        End If
        If cmbLoai_xuat.EditValue = "XBL" Then
            ' Only a new retail voucher gets the preset unit and customer code "10". Existing
            ' vouchers keep their loaded values.
            If IDPhieuxuat = 0 Then
                scbodvi.EditValue = "10"
                scbokh.EditValue = "10"
            End If
            Label14.Text = "PHIẾU XUẤT KHO BÁN LẺ"
            txtMavach.Focus()
        End If
        ' SqlConnection1 reuses CnnKetoan's connection string, so both point at the same database.
        SqlConnection1.ConnectionString = CnnKetoan.ConnectionString
        btnbarcode.Enabled = True


        ' This final rule checks only Quyenadmin. It overrides the date enabling done above and
        ' the Quyensuangay check in Form_Initial.
        If clsLoginObj.Quyenadmin Then
            Me.DtpNgay.Enabled = True
        Else
            Me.DtpNgay.Enabled = False
        End If

        scbodvi.Focus()
    End Sub
    ''' <summary>
    ''' Fills every lookup source in a fixed order. The voucher-type combo is filled first. The
    ''' product lookups are then filled for the current date and warehouse, and finally the existing
    ''' voucher is loaded or a new number is assigned.
    ''' </summary>
    Private Sub Form_Initial()
        Dim clsOption As New clsOption
        Dim clsXNKho As New clsXNKho
        txtTygia.Text = "1"
        ' dtdv holds all units, while dtdv2 keeps only rows with khoano = 0 and finish = 0.
        ' Existing vouchers bind dtdv, so a unit that has since been filtered out still displays.
        dtdv = Load_DataTable("SELECT madv,tenvt,tendv,tel From Don_vi", CnnKetoan)
        dtdv2 = Load_DataTable("SELECT madv,tenvt,tendv,tel From Don_vi where khoano = 0 and finish=0 ", CnnKetoan)
        Load_ComboBox("SELECT Ma,Songay From Thoi_gian_TT order by Songay", Me.cmbNgayTT, CnnKetoan, False)
        Load_ComboBox("SELECT Mavat,Tenvat From tb_thuevat order by tenvat", Me.cmbvat, CnnKetoan, False)
        Me.cmbvat.EditValue = 0
        ' The form's Name selects the branch. The retail and internal forms fix the voucher type
        ' to XBL or XNB. Any other form lists Loai = 1 types for receipts or Loai = 0 types for
        ' issues.
        If Me.Name = "frmPhieuXBL" Then
            Load_ComboBox("SELECT MaXn,TenLoai From DM_Xuat_Nhap WHERE Loai= 0 ", Me.cmbLoai_xuat, CnnKetoan, False)
            Dim typedmxn As System.Data.DataTable = Load_DataTable("select Maxn from Dm_xuat_nhap where Maxn='XBL'", CnnKetoan)
            ' Rows(0) requires a DM_Xuat_Nhap row with Maxn 'XBL'. If the table has no such row,
            ' this line throws.
            Me.cmbLoai_xuat.EditValue = typedmxn.Rows(0)("Maxn")
            If IDPhieuxuat <> 0 Then
                Load_scbobox(dtdv, scbodvi, "madv", "tendv")
            Else
                Load_scbobox(dtdv2, scbodvi, "madv", "tendv")
            End If
        ElseIf Me.Name = "frmPhieuXNB" Then
            Load_ComboBox("SELECT MaXn,TenLoai From DM_Xuat_Nhap WHERE Loai= 0 ", Me.cmbLoai_xuat, CnnKetoan, False)
            Dim typedmxn As System.Data.DataTable = Load_DataTable("select Maxn from Dm_xuat_nhap where Maxn='XNB'", CnnKetoan)
            Me.cmbLoai_xuat.EditValue = typedmxn.Rows(0)("Maxn")
            If IDPhieuxuat <> 0 Then
                Load_scbobox(dtdv, scbodvi, "madv", "tendv")
            Else
                Load_scbobox(dtdv2, scbodvi, "madv", "tendv")
            End If
        ElseIf blnLoaiphieu = True Then
            If IDPhieuxuat <> 0 Then
                Load_ComboBox("SELECT MaXn,TenLoai From DM_Xuat_Nhap WHERE Loai= 1", Me.cmbLoai_xuat, CnnKetoan, False)
                Load_scbobox(dtdv, scbodvi, "madv", "tendv")
            Else
                Load_scbobox(dtdv2, scbodvi, "madv", "tendv")
                ' New receipts exclude NNB from the list, and new issues exclude XNB further down.
                ' Existing vouchers list every type of their kind so their saved type can still be
                ' shown.
                Load_ComboBox("SELECT MaXn,TenLoai From DM_Xuat_Nhap WHERE Loai= 1 AND MaXn <> 'NNB'", Me.cmbLoai_xuat, CnnKetoan, False)

                ' A default voucher type from clsOption is applied only when GetValue returns
                ' something. Otherwise the combo is left without a selection.
                Dim gt As Object = clsOption.GetValue(clsOption.NghiepVuXuatNhap, clsOption.NghiepVu, clsOption.NghiepVuNhap)
                If gt IsNot Nothing Then
                    Me.cmbLoai_xuat.EditValue = gt.ToString
                End If
            End If
        Else
            If IDPhieuxuat <> 0 Then
                Load_ComboBox("SELECT MaXn,TenLoai From DM_Xuat_Nhap WHERE Loai= 0 ", Me.cmbLoai_xuat, CnnKetoan, False)
                Load_scbobox(dtdv, scbodvi, "madv", "tendv")
            Else
                Load_scbobox(dtdv2, scbodvi, "madv", "tendv")
                Load_ComboBox("SELECT MaXn,TenLoai From DM_Xuat_Nhap WHERE Loai= 0 AND MaXn <> 'XNB' ", Me.cmbLoai_xuat, CnnKetoan, False)

                Dim gt As Object = clsOption.GetValue(clsOption.NghiepVuXuatNhap, clsOption.NghiepVu, clsOption.NghiepVuXuat)
                If gt IsNot Nothing Then
                    Me.cmbLoai_xuat.EditValue = gt.ToString
                End If
            End If
        End If
        Load_ComboBox("SELECT MaKho,TenKho From Kho_hang ", Me.CmbKhohang, CnnKetoan, False)
        Dim dtkh As New DataTable
        ' isnull on tel matters because concatenating NULL in SQL Server normally yields NULL.
        ' Without it, customers lacking a phone would get an empty display name.
        dtkh = Load_DataTable("SELECT makh,(tenkh+' - '+isnull(tel,'')) as tenkh,tel From Khach_hang", CnnKetoan)
        Load_scbobox(dtkh, scbokh, "makh", "tenkh")

        Load_ComboBox("SELECT Username,Hoten From Nguoi_su_dung ", Me.CmbNVBH, CnnKetoan, True)
        Me.CmbNVBH.EditValue = clsLoginObj.strUsername
        Load_ComboBox("SELECT Username,Hoten From Nguoi_su_dung", Me.cmbbanhang, CnnKetoan, True)
        If Me.Name = "frmPhieuXNB" Then
            Me.cmbbanhang.EditValue = clsLoginObj.strUsername
        Else
            cmbbanhang.EditValue = ""
        End If

        CmbKhohang.EditValue = clsLoginObj.strKhoMacDinh
        If clsLoginObj.Quyenadmin Or clsLoginObj.strGroup.ToUpper = "ADMIN" Then
            Me.CmbKhohang.Enabled = True
        Else
            Me.CmbKhohang.Enabled = False
        End If
        If clsLoginObj.Quyensuangay Or clsLoginObj.strGroup.ToUpper = "ADMIN" Then
            Me.DtpNgay.Enabled = True
        Else
            Me.DtpNgay.Enabled = False
        End If
        ' cmbbanhang ends up as the current user on every form, replacing the value chosen just
        ' above.
        Me.cmbbanhang.EditValue = clsLoginObj.strUsername
        ' The product lookups are loaded for the date and warehouse as they stand at this point,
        ' which is the server date and the user's default warehouse.
        load_kho(Me.DtpNgay.DateTime, Me.CmbKhohang.EditValue)
        If IDPhieuxuat <> 0 Then
            Me.Pre_CTPXNLLoad()
        Else
            Me.txtSophieu.Text = clsXNKho.Lay_So_phieu(blnLoaiphieu)
        End If
        Dim dt_Loaiphieu As New DataTable
        ' ID_Max becomes the highest IDphieuxn among loaiphieu = 1 vouchers. MAX over no rows
        ' returns one NULL row, which is mapped to 0.
        dt_Loaiphieu = Load_DataTable("select Max(IDphieuxn) from phieu_xuat_nhap where loaiphieu=1", CnnKetoan)
        If dt_Loaiphieu.Rows.Count > 0 Then
            If dt_Loaiphieu.Rows(0).Item(0) Is System.DBNull.Value = False Then
                ID_Max = dt_Loaiphieu.Rows(0).Item(0)
            Else
                ID_Max = 0
            End If
        Else
            ID_Max = 0
        End If
    End Sub
    ''' <summary>
    ''' Returns a customer's balance before DtpNgay.DateTime: opening balance plus issues and debt
    ''' payments, minus debt receipts and inputs. For example, opening 100, issues 500, payments 50,
    ''' receipts 300 and inputs 100 give 100 + 500 + 50 - 300 - 100 = 250.
    ''' </summary>
    Public Function Laycongno(ByVal strMakh As String, ByVal Data_ngaynhap As Date) As Double
        Dim dt As DataTable
        Dim culture As New System.Globalization.CultureInfo("en-US")
        ' The en-US culture with MM/dd/yyyy makes DtpNgay.DateTime render month-first when
        ' concatenated into the SQL text. The culture change stays in effect after this function
        ' returns.
        Application.CurrentCulture = culture
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        dt = New DataTable
        ' Single quotes are doubled before the code is embedded in the SQL. Only the first
        ' No_Ban_dau row counts here, unlike Laycongno_dv, which sums them.
        dt = Load_DataTable("Select Nobandau FROM No_Ban_dau WHERE Makh='" & Replace(strMakh, "'", "''") & "'", CnnKetoan)
        Dim strSql, strXuat, strThu, strNhap, strChi As String
        Dim congNo As Double
        If dt.Rows.Count > 0 Then congNo = Val(dt.Rows(0)("Nobandau"))
        ' Both branches build the same subqueries, so the result does not depend on blnLoaiphieu.
        ' Cancelled rows (huy = 1) are excluded, and the cutoff is strictly earlier than the form
        ' date.
        If Not blnLoaiphieu Then
            strXuat = "Select isnull((SELECT Sum(Quydoi)FROM Phieu_xuat_nhap b WHERE b.ngaylap < '" & DtpNgay.DateTime & "' and a.makh=b.makh and Loaiphieu=0 and huy=0 ),0)"
            ' Receipts count only debt-affecting categories (CongNo = 1) and leave out TBH, while
            ' payments include every CongNo = 1 category.
            strThu = "isnull((SELECT Sum(Quydoi)FROM Phieu_thu_chi b WHERE b.ngay < '" & DtpNgay.DateTime & "' and b.matc in (select MaTC from DM_Thu_Chi where CongNo=1 and MaTC<>'TBH') and a.makh=b.makh and Loaiphieu=1 and huy=0),0)"
            strNhap = "isnull((SELECT Sum(Quydoi)FROM Phieu_xuat_nhap b WHERE b.Ngaylap < '" & DtpNgay.DateTime & "' and a.makh=b.makh and Loaiphieu=1 and huy=0),0)"
            strChi = "isnull((SELECT Sum(Quydoi)FROM Phieu_thu_chi b WHERE b.ngay < '" & DtpNgay.DateTime & "' and b.matc in (select MaTC from DM_Thu_Chi where CongNo=1) and a.makh=b.makh and Loaiphieu=0 and huy=0 ),0)"
        Else
            strXuat = "Select isnull((SELECT Sum(Quydoi)FROM Phieu_xuat_nhap b WHERE b.ngaylap < '" & DtpNgay.DateTime & "' and a.makh=b.makh and Loaiphieu=0 and huy=0 ),0)"
            strThu = "isnull((SELECT Sum(Quydoi)FROM Phieu_thu_chi b WHERE b.ngay < '" & DtpNgay.DateTime & "' and b.matc in (select MaTC from DM_Thu_Chi where CongNo=1 and MaTC<>'TBH') and a.makh=b.makh and Loaiphieu=1 and huy=0),0)"
            strNhap = "isnull((SELECT Sum(Quydoi)FROM Phieu_xuat_nhap b WHERE b.ngaylap < '" & DtpNgay.DateTime & "' and a.makh=b.makh and Loaiphieu=1 and huy=0),0)"
            strChi = "isnull((SELECT Sum(Quydoi)FROM Phieu_thu_chi b WHERE b.ngay < '" & DtpNgay.DateTime & "' and b.matc in (select MaTC from DM_Thu_Chi where CongNo=1) and a.makh=b.makh and Loaiphieu=0 and huy=0 ),0)"
        End If
        ' The subqueries are correlated to alias a. If the customer is missing from Khach_hang, no
        ' row is returned and only the opening balance is returned.
        strSql = strXuat & "+" & strChi & "-" & strThu & "-" & strNhap & " as Tonno from khach_hang a Where a.Makh = '" & Replace(strMakh, "'", "''") & "'"
        dt = Load_DataTable(strSql, CnnKetoan)
        If dt.Rows.Count > 0 Then congNo += Val(dt.Rows(0)("Tonno"))
        If congNo <> 0 Then
            Return congNo
        Else
            Return 0
        End If
    End Function
    ''' <summary>
    ''' Works like Laycongno but is keyed by madv against Don_vi. Here the opening balances are
    ''' summed with isnull, so a unit with several or no No_Ban_dau rows still yields a single
    ''' number.
    ''' </summary>
    Public Function Laycongno_dv(ByVal strMadv As String, ByVal Data_ngaynhap As Date) As Double
        Dim dt As DataTable
        Dim culture As New System.Globalization.CultureInfo("en-US")
        Application.CurrentCulture = culture
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        dt = New DataTable
        dt = Load_DataTable("Select isnull(sum(Nobandau),0) as Nobandau FROM No_Ban_dau WHERE Madv='" & Replace(strMadv, "'", "''") & "'", CnnKetoan)
        Dim strSql, strXuat, strThu, strNhap, strChi As String
        Dim congNo As Double
        If dt.Rows.Count > 0 Then congNo = Val(dt.Rows(0)("Nobandau"))
        If Not blnLoaiphieu Then
            strXuat = "Select isnull((SELECT Sum(Quydoi)FROM Phieu_xuat_nhap b WHERE b.ngaylap < '" & DtpNgay.DateTime & "' and a.madv=b.madv and Loaiphieu=0 and huy=0 ),0)"
            strThu = "isnull((SELECT Sum(Quydoi)FROM Phieu_thu_chi b WHERE b.ngay < '" & DtpNgay.DateTime & "' and b.matc in (select MaTC from DM_Thu_Chi where CongNo=1 and MaTC<>'TBH') and a.madv=b.madv and Loaiphieu=1 and huy=0),0)"
            strNhap = "isnull((SELECT Sum(Quydoi)FROM Phieu_xuat_nhap b WHERE b.Ngaylap < '" & DtpNgay.DateTime & "' and a.madv=b.madv and Loaiphieu=1 and huy=0),0)"
            strChi = "isnull((SELECT Sum(Quydoi)FROM Phieu_thu_chi b WHERE b.ngay < '" & DtpNgay.DateTime & "' and b.matc in (select MaTC from DM_Thu_Chi where CongNo=1) and a.madv=b.madv and Loaiphieu=0 and huy=0 ),0)"
        Else
            strXuat = "Select isnull((SELECT Sum(Quydoi)FROM Phieu_xuat_nhap b WHERE b.ngaylap < '" & DtpNgay.DateTime & "' and a.madv=b.madv and Loaiphieu=0 and huy=0 ),0)"
            strThu = "isnull((SELECT Sum(Quydoi)FROM Phieu_thu_chi b WHERE b.ngay < '" & DtpNgay.DateTime & "' and b.matc in (select MaTC from DM_Thu_Chi where CongNo=1 and MaTC<>'TBH') and a.madv=b.madv and Loaiphieu=1 and huy=0),0)"
            strNhap = "isnull((SELECT Sum(Quydoi)FROM Phieu_xuat_nhap b WHERE b.ngaylap < '" & DtpNgay.DateTime & "' and a.madv=b.madv and Loaiphieu=1 and huy=0),0)"
            strChi = "isnull((SELECT Sum(Quydoi)FROM Phieu_thu_chi b WHERE b.ngay < '" & DtpNgay.DateTime & "' and b.matc in (select MaTC from DM_Thu_Chi where CongNo=1) and a.madv=b.madv and Loaiphieu=0 and huy=0 ),0)"
        End If
        strSql = strXuat & "+" & strChi & "-" & strThu & "-" & strNhap & " as Tonno from don_vi a Where a.Madv = '" & Replace(strMadv, "'", "''") & "'"
        dt = Load_DataTable(strSql, CnnKetoan)
        If dt.Rows.Count > 0 Then congNo += Val(dt.Rows(0)("Tonno"))
        If congNo <> 0 Then
            Return congNo
        Else
            Return 0
        End If
    End Function
    ''' <summary>
    ''' Returns the unit's debt limit from Don_vi. It returns 0 when the unit is missing or its
    ''' Hanmucno is NULL.
    ''' </summary>
    Public Function Layhanno_dv(ByVal strMadv As String) As Double
        Dim dt As DataTable
        Dim hanMuc As Double
        Dim culture As New System.Globalization.CultureInfo("en-US")
        Application.CurrentCulture = culture
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        dt = New DataTable
        dt = Load_DataTable("Select isnull(Hanmucno,0) as Hanmucno FROM Don_vi WHERE Madv='" & Replace(strMadv, "'", "''") & "'", CnnKetoan)
        If dt.Rows.Count > 0 Then hanMuc = Val(dt.Rows(0)("Hanmucno"))
        If hanMuc <> 0 Then
            Return hanMuc
        Else
            Return 0
        End If
    End Function
    Private Sub load_kho(ByVal ngay As Date, ByVal makho As String)
        Dim cmd As SqlCommand
        Dim da As SqlDataAdapter
        Dim dt As New DataTable
        cmd = New SqlCommand
        cmd.Connection = CnnKetoan
        Dim paraMakho, paraNgay As SqlParameter
        ' When frmState is true, sp_Loadsp is used. Otherwise receipts use sp_LoadspN, and issues
        ' use sp_LoadspX only when _TonKhoDuong is set, falling back to sp_LoadspN.
        If Not frmState Then
            If blnLoaiphieu Then
                cmd.CommandText = "sp_LoadspN"
            Else
                If _TonKhoDuong Then
                    cmd.CommandText = "sp_LoadspX"
                Else
                    cmd.CommandText = "sp_LoadspN"
                End If
            End If
        Else
            cmd.CommandText = "sp_Loadsp"
        End If
        cmd.CommandType = CommandType.StoredProcedure
        ' CommandTimeout is measured in seconds, so this allows the procedure to run for up to
        ' 10000 seconds.
        cmd.CommandTimeout = 10000
        paraNgay = New SqlParameter
        paraNgay.ParameterName = "@ngay"
        paraNgay.DbType = DbType.DateTime
        paraNgay.Direction = ParameterDirection.Input
        paraNgay.Value = ngay
        cmd.Parameters.Add(paraNgay)
        paraMakho = New SqlParameter
        paraMakho.ParameterName = "@makho"
        paraMakho.DbType = DbType.String
        paraMakho.Direction = ParameterDirection.Input
        paraMakho.Value = makho
        cmd.Parameters.Add(paraMakho)
        da = New SqlDataAdapter(cmd)
        da.Fill(dt)
        ' All six repository items share one DataTable instance, so every product lookup in the
        ' grid shows the same rows from this call.
        RepositoryItemLookUpEdit1.DataSource = dt
        RepositoryItemLookUpEdit2.DataSource = dt
        RepositoryItemLookUpEdit3.DataSource = dt
        RepositoryItemLookUpEdit4.DataSource = dt
        RepositoryItemLookUpEdit5.DataSource = dt
        RepositoryItemCustomSearchLookUpEdit1.DataSource = dt
    End Sub
End Class
