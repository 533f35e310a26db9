Imports System.Data.OleDb
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Utils
Imports BarcodeLib

Partial Public Class FRM_BAOGIA_B
    Inherits frm_base

#Region "Phieu bao gia noi dung chuan"
    ''' <summary>
    ''' Fills the lookups, sets the defaults (tax code 0, currency VND) and loads quote SoPhieu. A
    ''' SoPhieu of 0 means no saved quote, so editing is turned on and btnThem_Click is run to start
    ''' a new one.
    ''' </summary>
    Private Sub FRM_BAOGIA_LAPBAOGIA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Load_ComboBox("SELECT Username,Hoten From Nguoi_su_dung order by Hoten", CmbNVBH, CnnKetoan, True)
        CmbNVBH.EditValue = clsLoginObj.strUsername
        Call Load_ComboBox("SELECT MAVAT,TENVAT From TB_THUEVAT order by TENVAT", cmbLoaithue, CnnKetoan, False)
        Call Load_ComboBox("SELECT MaTiente,TenTiente FROM Tien_Te ORDER BY MaTiente", cmbLoaitiente, CnnKetoan, False)
        Call Load_ComboBox("SELECT Madv,tenvt,Tendv From Don_vi order by tenvt,Tendv", cmbDonvi, CnnKetoan, False)
        cmbLoaithue.EditValue = 0
        cmbLoaitiente.EditValue = "VND"
        Dim SQLstr1 As String
        ' When _TenNhom_TenSp is True, the shown product name is the group name, a space and the
        ' product name. For example, group "A" and product "B" show as "A B".
        SQLstr1 = _
            "select san_pham.masp,san_pham.MAHANGHOA," & _
            IIf(_TenNhom_TenSp, "nhom_sp.Tennhom + ' ' +", "") & _
            " san_pham.tensp as tensp,san_pham.donvt as DonVT  from san_pham inner join nhom_sp on san_pham.manhom=nhom_sp.manhom order by san_pham.tensp "
        ' One DataTable feeds all five grid editors, so every product column offers the same rows.
        Dim dtHangHoa As DataTable = Load_DataTable(SQLstr1, CnnKetoan)
        RepositoryItemLookUpEdit1.DataSource = dtHangHoa
        RepositoryItemLookUpEdit2.DataSource = dtHangHoa
        RepositoryItemLookUpEdit3.DataSource = dtHangHoa
        RepositoryItemLookUpEdit4.DataSource = dtHangHoa
        Me.RepositoryItemSearchLookUpEdit1.DataSource = dtHangHoa

        Call LoadData()
        If SoPhieu <> 0 Then
            Call Ctrl_QuyenForm(Me)
            btnINdonvi.Enabled = True
        Else : btnsuamoi.Enabled = True
            btnThem_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' The next quote number is the highest stored Sophieu plus 1, so a maximum of 1042 gives 1043.
    ''' When BAO_GIA has no rows, Max returns null and numbering starts at 1000. The number is only
    ''' read here; btnCap_nhat_Click takes it right before its insert.
    ''' </summary>
    Public Function Lay_So_phieu() As Integer
        Dim dt As New DataTable
        dt = Load_DataTable("SELECT Max(Sophieu)as Sophieu FROM BAO_GIA", CnnKetoan)
        If dt.Rows.Count > 0 And Not IsDBNull(dt.Rows(0)("Sophieu")) Then
            Return dt.Rows(0)("Sophieu") + 1
        Else
            Return 1000
        End If
    End Function

    ''' <summary>
    ''' Every check runs even after one fails, so each empty required field gets its own blinking
    ''' error icon in a single pass. The method returns False if any field is empty.
    ''' </summary>
    Private Function kiemtra() As Boolean
        Dim bRet As Boolean = True
        If txtSophieu.Text.Trim = "" Then
            bRet = False
            ErrPro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            ErrPro.SetError(txtSophieu, "Không để trống số phiếu!")
            ErrPro.SetIconAlignment(txtSophieu, ErrorIconAlignment.MiddleRight)
        End If
        ' A Nothing EditValue also compares equal to "" in VB, so an unselected lookup counts as
        ' empty.
        If cmbDonvi.EditValue = "" Then
            bRet = False
            ErrPro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            ErrPro.SetError(cmbDonvi, "Bạn chưa nhập đơn vị!")
            ErrPro.SetIconAlignment(cmbDonvi, ErrorIconAlignment.MiddleRight)
        End If
        If cmbMakh.EditValue = "" Then
            bRet = False
            ErrPro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            ErrPro.SetError(cmbMakh, "Bạn chưa nhập khách hàng!")
            ErrPro.SetIconAlignment(cmbMakh, ErrorIconAlignment.MiddleRight)
        End If

        Return bRet
    End Function

    ''' <summary>
    ''' When the product changes, the unit price is replaced by that product's stock price.
    ''' THANHTIEN is quantity times price plus VAT percent of that. For example, SOLUONG 2, DONGIA
    ''' 100 and VAT 10 give 200 + 20 = 220; a null or 0 VAT gives 200. GetUSDTotal runs after every
    ''' cell change.
    ''' </summary>
    Private Sub GridView1_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView1.CellValueChanged
        Dim dr As DataRow = GridView1.GetDataRow(e.RowHandle.ToString)

        If e.Column.FieldName = "MASP" Then
            dr("Dongia") = chech_gia(dr("Masp"), dr("Dongia"))
        End If

        If e.Column.FieldName = "MASP" Or e.Column.FieldName = "SOLUONG" Or e.Column.FieldName = "DONGIA" Or e.Column.FieldName = "VAT" Then
            ' If quantity or price is not numeric, THANHTIEN keeps its previous value.
            If IsNumeric(dr("SOLUONG")) And IsNumeric(dr("DONGIA")) Then
                dr("THANHTIEN") = (dr("SOLUONG") * dr("DONGIA")) + If(Not IsDBNull(dr("VAT")) AndAlso dr("VAT") <> 0, ((dr("SOLUONG") * dr("DONGIA")) * (dr("VAT") / 100)), 0)
            End If
            GridView1.UpdateCurrentRow()
        End If

        Call GetUSDTotal()
    End Sub

    ''' <summary>
    ''' Returns the highest Giabankhachle over the product's Ton_kho rows. The isnull around Max
    ''' turns a product with no stock rows into a price of 0.
    ''' </summary>
    Private Function chech_gia(ByVal Masp As String, ByVal Giaban As String) As Double
        Dim sql As String = "Select isnull(Max(Giabankhachle),0) as Giabankhachle from Ton_kho WHERE Masp =N'" & SqlText(Masp) & "'"
        Dim dt As DataTable = Load_DataTable(sql, CnnKetoan)
        If dt.Rows.Count > 0 Then
            Return dt.Rows(0)("Giabankhachle")

        Else
            MsgBox("Sản phẩm này hiện không còn tồn kho", MsgBoxStyle.Critical)
        End If

    End Function

    ''' <summary>
    ''' Doubles single quotes so the value stays inside a SQL string literal, so a'b becomes a''b.
    ''' Appending "" turns Nothing into "".
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return Replace(value & "", "'", "''")
    End Function

    ''' <summary>
    ''' Copies the BAO_GIA header row for SoPhieu into the controls. When no row matches, the
    ''' controls keep their current values. The lines are reloaded by CTPXFill in either case.
    ''' </summary>
    Private Sub LoadData()
        Dim dt As DataTable
        Dim SQL As String
        SQL = "SELECT * FROM BAO_GIA WHERE SoPhieu=" & SoPhieu & ""
        dt = Load_DataTable(SQL, CnnKetoan)
        If dt.Rows.Count > 0 Then
            cmbDonvi.EditValue = dt.Rows(0)("MADV")
            cmbMakh.EditValue = dt.Rows(0)("MAKH")
            DtpNgay.EditValue = dt.Rows(0)("NGAY")
            dtpNgayhieuluc.EditValue = dt.Rows(0)("NGAYHIEULUC")
            txtSophieu.Text = dt.Rows(0)("SOPHIEU")
            CmbNVBH.EditValue = dt.Rows(0)("NGUOILAP")
            cmbLoaitiente.EditValue = dt.Rows(0)("MATIENTE")
            cmbLoaithue.EditValue = dt.Rows(0)("MATHUE")
            txttinhtrangbaogia.Text = dt.Rows(0)("TINHTRANGBG")
            txtxuatxu.Text = dt.Rows(0)("XUATXU")
            txtgiaohang.Text = dt.Rows(0)("GIAOHANG")
            txtchiphivanchuyen.Text = dt.Rows(0)("CHIPHIVANCHUYEN")
            txtTienhang.Text = dt.Rows(0)("TIENHANG")
            txttongthanhtien.Text = dt.Rows(0)("TONGTIEN")
            txtghichu.Text = dt.Rows(0)("GHICHU")
            txtthanhtoan.Text = dt.Rows(0)("THANHTOAN")
            btnINdonvi.Enabled = True
        End If
        Call CTPXFill()
    End Sub

    ''' <summary>
    ''' Points all four adapter commands at CnnKetoan, so the later SqlDataAdapter1.Update in
    ''' btnCap_nhat_Click uses the same connection. Lines are filled in STT order, and the grid is
    ''' bound to the table's default view, which btnCap_nhat_Click reads back through
    ''' GridView1.DataSource.
    ''' </summary>
    Private Sub CTPXFill()
        Dim i As Int16 = 1
        Me.DataSet_BAOGIA1.Clear()
        dtvCTPXN = Nothing

        Dim SQL As String = "SELECT * FROM CHI_TIET_BAO_GIA WHERE SoPhieu =" & SoPhieu & " order by STT "
        SqlDataAdapter1.SelectCommand.CommandText = SQL
        SqlDataAdapter1.SelectCommand.Connection = CnnKetoan
        SqlDataAdapter1.InsertCommand.Connection = CnnKetoan
        SqlDataAdapter1.UpdateCommand.Connection = CnnKetoan
        SqlDataAdapter1.DeleteCommand.Connection = CnnKetoan
        Me.DataSet_BAOGIA1.Tables.Clear()
        Me.SqlDataAdapter1.Fill(Me.DataSet_BAOGIA1)
        dtvCTPXN = Me.DataSet_BAOGIA1.Tables(0).DefaultView
        grdDinh_khoan.DataSource = dtvCTPXN

    End Sub
    Private Sub btnInBG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub
#End Region

#Region "Buttun Click"
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        cmbDonvi.Enabled = True
        cmbMakh.Enabled = True
        DtpNgay.Enabled = True
        dtpNgayhieuluc.Enabled = True
        txtSophieu.Enabled = True
    End Sub
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    ''' <summary>
    ''' Sets the application culture to en-US with a MM/dd/yyyy short date, so dates concatenated
    ''' into the SQL are month-first; the culture stays changed afterwards. The order of steps is:
    ''' validate, write the header, set SoPhieu from the text box, stamp the lines with it, then
    ''' save the lines.
    ''' </summary>
    Private Sub btnCap_nhat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCap_nhat.Click
        Dim CultureInfo As New System.Globalization.CultureInfo("en-US")
        System.Windows.Forms.Application.CurrentCulture = CultureInfo
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"

        Dim dt As New DataTable
        Dim dv As New DataView
        Dim strSQL As String
        If Kiemtra() = True Then
            If Action = True Then
                ' The new number goes into the text box first, because both the INSERT and the
                ' SoPhieu assignment below read it from there.
                txtSophieu.Text = Lay_So_phieu()
                strSQL = "INSERT INTO BAO_GIA(SOPHIEU,NGUOILAP,MAKH,NGAY,GIOLAPPHIEU,NGAYHIEULUC,MADV,MATIENTE,MATHUE,SOPHIEUBGGOC,TINHTRANGBG,TIENHANG,CHIPHIVANCHUYEN,TONGTIEN,GHICHU,GIAOHANG,XUATXU,THANHTOAN,Macl)" & _
                         "VALUES(" & txtSophieu.Text & ",'" & SqlText(CmbNVBH.EditValue) & "',N'" & SqlText(cmbMakh.EditValue) & "','" & DtpNgay.DateTime.Date & "','" & DtpNgay.EditValue & "','" & dtpNgayhieuluc.DateTime.Date & "',N'" & SqlText(cmbDonvi.EditValue) & "','" & SqlText(cmbLoaitiente.EditValue) & "','" & SqlText(cmbLoaithue.EditValue) & "','0',N'" & SqlText(txttinhtrangbaogia.Text) & "','" & Chuanhoa(txtTienhang.Text) & "','" & Chuanhoa(txtchiphivanchuyen.Text) & "','" & Chuanhoa(txttongthanhtien.Text) & "',N'" & SqlText(txtghichu.Text) & "',N'" & SqlText(txtgiaohang.Text) & "',N'" & SqlText(txtxuatxu.Text) & "',N'" & SqlText(txtthanhtoan.Text) & "','0')"


            Else
                ' SET writes the number in the text box, while WHERE matches the SoPhieu that was
                ' loaded. A changed number therefore renumbers the existing header.
                strSQL = "UPDATE BAO_GIA SET  sophieu='" & SqlText(txtSophieu.Text) & "',NGUOILAP='" & SqlText(CmbNVBH.EditValue) & "',MAKH=N'" & SqlText(cmbMakh.EditValue) & "',NGAY='" & DtpNgay.DateTime.Date & "',GIOLAPPHIEU='" & DtpNgay.EditValue & "',NGAYHIEULUC='" & dtpNgayhieuluc.DateTime.Date & "',MADV=N'" & SqlText(cmbDonvi.EditValue) & "',MATIENTE ='" & SqlText(cmbLoaitiente.EditValue) & "',macl='0',MATHUE ='" & SqlText(cmbLoaithue.EditValue) & "',SOPHIEUBGGOC ='" & SqlText(txtSophieuBGgoc.Text) & "',TINHTRANGBG =N'" & SqlText(txttinhtrangbaogia.Text) & "',TIENHANG = '" & Chuanhoa(txtTienhang.Text) & "',CHIPHIVANCHUYEN ='" & Chuanhoa(txtchiphivanchuyen.Text) & "',TONGTIEN ='" & Chuanhoa(txttongthanhtien.Text) & "',GHICHU =N'" & SqlText(txtghichu.Text) & "',GIAOHANG =N'" & SqlText(txtgiaohang.Text) & "',XUATXU =N'" & SqlText(txtxuatxu.Text) & "',THANHTOAN =N'" & SqlText(txtthanhtoan.Text) & "' WHERE SOPHIEU = '" & SqlText(SoPhieu) & "' "

            End If
            Command_Exc(strSQL, cnnKetoan)
            SoPhieu = txtSophieu.Text

            ' Lines are saved only when a non-zero number was taken from the text box.
            If SoPhieu <> 0 Then
                dv = GridView1.DataSource
                dt = dv.Table
                If Not dt Is Nothing Then
                    For i As Int16 = 0 To dt.Rows.Count - 1
                        ' DataRowState values are Detached 1, Unchanged 2, Added 4, Deleted 8 and
                        ' Modified 16. So only Detached, Unchanged and Added rows pass this test
                        ' and get the number; setting it on an Unchanged row makes that row
                        ' Modified.
                        If dt.Rows(i).RowState < DataRowState.Deleted Then
                            dt.Rows(i).Item("Sophieu") = SoPhieu
                        End If
                    Next

                    ' With suaphieu False, the adapter applies the added, changed and deleted rows
                    ' through its own commands. Otherwise each non-deleted row is inserted as a
                    ' new line with hand-built SQL, and deleted rows are skipped.
                    If suaphieu = False Then
                        SqlDataAdapter1.Update(dt)
                    Else
                        For Each DR As DataRow In dt.Rows
                            If DR.RowState <> DataRowState.Deleted Then
                                strSQL = "INSERT INTO [CHI_TIET_BAO_GIA]([SOPHIEU],[MASP],[SOLUONG],[DONGIA],[THANHTIEN],[VAT],[STT])VALUES('"
                                strSQL = strSQL & SoPhieu & "','" & SqlText(DR.Item("masp")) & "','" & DR.Item("soluong") & "','" & DR.Item("dongia") & "','" & DR.Item("thanhtien") & "','" & DR.Item("vat") & "','" & DR.Item("stt") & "')"
                                Command_Exc(strSQL, cnnKetoan)
                            End If
                        Next

                    End If


                End If

            End If
            Call Ctrl_Enable(Me, Kieu.Capnhat)
        End If
        btnINdonvi.Enabled = True
    End Sub
    ''' <summary>
    ''' Opens the quote report with the quote number, validity date, unit and customer names and the
    ''' total in words. Commas are removed before splitting on ".", so "1,234,567.50" gives
    ''' "1234567" and "50", and only the integer part goes to DoiSo.
    ''' </summary>
    Private Sub btnINdonvi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnINdonvi.Click
        Dim strString As String
        Dim frm_View As New frmShowReport
        frm_View.Paraval1 = txtSophieu.Text
        frm_View.Ngay = dtpNgayhieuluc.EditValue
        strString = Replace(txttongthanhtien.Text, ",", "")

        Dim strDau(2) As String
        strDau = Split(strString, ".", -1, CompareMethod.Text)
        If UBound(strDau) > 0 Then
            ' The last four characters of the DoiSo text are cut off and "đồng" is added in their
            ' place.
            frm_View.Bangchu = Mid(DoiSo(strDau(0)), 1, Len(DoiSo(strDau(0))) - 4) & "đồng"
        Else
            ' A total of "0" or an empty total gives no words at all.
            If strString = "0" Or strString = "" Then
                frm_View.Bangchu = ""
            Else
                ' With no "." in the string, strDau(0) equals strString, so both DoiSo calls
                ' return text of the same length.
                frm_View.Bangchu = Mid(DoiSo(strString), 1, Len(DoiSo(strDau(0))) - 4) & "đồng"
            End If

        End If
        ' The names come from the lookup's own data rows, such as the Tendv column loaded from
        ' Don_vi.
        frm_View.donvi = cmbDonvi.Properties.GetDataSourceRowByKeyValue(cmbDonvi.EditValue)("tendv")
        frm_View.Paraval2 = cmbMakh.Properties.GetDataSourceRowByKeyValue(cmbMakh.EditValue)("tenkh")
        frm_View.strBC = frmShowReport.TenBc.PhieuBaogia
        frm_View.Show()

    End Sub

#End Region

#Region "Xu ly button xuat phieu"

    ''' <summary>
    ''' Resets only the header fields, and the money boxes get 0 rather than empty text. The line
    ''' grid is left as it is.
    ''' </summary>
    Private Sub Clear_Form()
        txtghichu.Text = ""
        txtgiaohang.Text = ""
        cmbMakh.EditValue = ""
        cmbDonvi.EditValue = ""
        txtSophieuBGgoc.Text = ""
        txtthanhtoan.Text = ""
        txtTienhang.Text = 0
        txttinhtrangbaogia.Text = ""
        txttongthanhtien.Text = 0
        txtxuatxu.Text = ""
    End Sub

#End Region

End Class
