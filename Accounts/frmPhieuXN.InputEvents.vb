' Handles keyboard, mouse and button events on the voucher form: barcode entry, warehouse
' selection, date checks, voucher restoring, totals and printing. A barcode typed into txtMavach
' goes through laytenvt, which calls a stored procedure and fills the shared fields mavt and tenvt
' and the price box. Kiemtramasp then decides between myUpdaterow and myaddRow, and laythongtin
' copies the found product into the display boxes. The mouse handlers share the blnsp flag.
' Handlers that touch dates switch Application.CurrentCulture to en-US with an MM/dd/yyyy short
' date pattern, and afterwards restore only the pattern to dd/MM/yyyy, so the culture stays en-US.
Imports System.Data.SqlClient
Imports System.Globalization

Partial Public Class frmPhieuXN
    Inherits Accounts.frm_base

    ''' <summary>
    ''' F3 opens frmThemKhoHang as a modal dialog, and F2 or Delete clears the choice. Enter moves
    ''' on to CbmKho when the voucher type is XNB, otherwise to txtTygia.
    ''' </summary>
    Private Sub CmbKhohang_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbKhohang.KeyUp
        If e.KeyCode = Keys.F3 Then
            Dim mypopup As New frmThemKhoHang
            mypopup.ShowDialog()
            If mypopup.Key = True Then
                ' The list is reloaded before EditValue is set, so the newly added IDmoi exists
                ' among the combo's items.
                Load_ComboBox("SELECT MaKho,TenKho From Kho_hang order by Tenkho", CmbKhohang, CnnKetoan, False)
                Me.CmbKhohang.EditValue = mypopup.IDmoi
            End If

        ElseIf e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Delete Then
            Me.CmbKhohang.EditValue = ""
        ElseIf e.KeyCode = Keys.Enter Then
            If Me.cmbLoai_xuat.EditValue = "XNB" Then
                Me.CbmKho.Focus()
            Else
                Me.txtTygia.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Second warehouse box, used on the XNB path. F2 or Delete clears it, and Enter continues to
    ''' txtTygia, as on the other branch.
    ''' </summary>
    Private Sub CbmKho_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CbmKho.KeyUp
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Delete Then
            Me.CbmKho.EditValue = ""
        ElseIf e.KeyCode = Keys.Enter Then
            Me.txtTygia.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Opens a second, non-modal instance of this form for the same IDPhieuxuat, with plai False
    ''' and view_lai and frmState True, and with editing disabled.
    ''' </summary>
    Private Sub btngiamoi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btngiamoi.Click
        Dim mypopup As New frmPhieuXN
        mypopup.StartPosition = FormStartPosition.CenterScreen
        mypopup.plai = False
        mypopup.view_lai = True
        mypopup.frmState = True
        mypopup.IDPhieuxuat = IDPhieuxuat
        mypopup.Name = Me.Name
        mypopup.Text = Me.Text
        mypopup.blnLoaiphieu = blnLoaiphieu
        mypopup.btnSua.Enabled = False
        mypopup.Show()
    End Sub
    ''' <summary>
    ''' Totals the giatriconlai value of every Tai_san_co_dinh row dated up to the server date and
    ''' writes the sum into Hach_toan_von_DN.Voncodinh for today's row. giatriconlai is
    ''' Nguyengia*Soluong minus the GTkhauhao of the ChitietKH row with the highest ID for that Mats
    ''' and Ngaytrich up to today, and it drops to 0 when below Nguyengia*Soluong*TyleKH/100.
    ''' Example: Nguyengia 1000, Soluong 2, TyleKH 10 gives a threshold of 200, so GTkhauhao 1850
    ''' gives 0 and 1500 gives 500.
    ''' </summary>
    Private Sub Voncodinh()
        Dim i As Integer
        Dim dt As DataTable
        Dim sws As String
        Dim vonhientai As Double = 0
        Dim MYNOVA As New CultureInfo("en-US")
        ' Dates are concatenated into the SQL text, so the culture and pattern are set first to
        ' render them as MM/dd/yyyy.
        Application.CurrentCulture = MYNOVA
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        dt = New DataTable
        sws = " Select a.ID,a.Mats,a.Noisx,a.Noisudung,a.Sonamsd,a.Tents,a.Ngay,a.Soluong,a.Nguyengia," & _
            "Cast(a.Tylekh/100 as varchar)+'/T' as Tylekhauhao,(SELECT GTkhauhao FROM ChitietKH WHERE ID =(SELECT MAX(ID) FROM ChitietKH b WHERE b.Mats = a.MaTS AND b.Ngaytrich <='" & NgaySVr().Date & "')) as GiatriKh," & _
            "Case When a.Nguyengia*a.Soluong - (SELECT GTkhauhao FROM ChitietKH WHERE ID =(SELECT MAX(ID) FROM ChitietKH b WHERE b.Mats = a.MaTS AND b.Ngaytrich <='" & NgaySVr().Date & "'))" & _
            " < a.Nguyengia*a.Soluong*a.TyleKH/100 then 0 else a.Nguyengia*a.Soluong - (SELECT GTkhauhao FROM ChitietKH WHERE ID =(SELECT MAX(ID) FROM ChitietKH b WHERE b.Mats = a.MaTS AND b.Ngaytrich <='" & NgaySVr().Date & "')) end as giatriconlai,Ngaykhhet " & _
            "from Tai_san_co_dinh a WHERE a.Ngay <='" & NgaySVr() & "'"
        dt = Load_DataTable(sws, CnnKetoan)
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                ' An asset with no ChitietKH row yields NULL in the subtraction and is skipped
                ' here instead of adding zero.
                If Not IsDBNull(dt.Rows(i)("Giatriconlai")) Then
                    vonhientai = vonhientai + dt.Rows(i)("Giatriconlai")
                End If
            Next
        End If
        ' Style 101 of Convert gives mm/dd/yyyy, the same shape as the Format call, so rows match
        ' by calendar day regardless of time. Under en-US the total is written with a '.' decimal
        ' separator.
        sws = "Update Hach_toan_von_DN set Voncodinh =" & vonhientai & " where Convert(char(10),Ngay,101) ='" & Format(NgaySVr(), "MM/dd/yyyy") & "'"
        Command_Exc(sws, CnnKetoan)
        ' Only the short date pattern is restored; CurrentCulture remains en-US.
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
    End Sub
    ''' <summary>
    ''' Each of these mouse-down handlers clears blnsp, while GridView1_MouseDown sets it, so the
    ''' flag records whether the last click landed in the grid.
    ''' </summary>
    Private Sub cmbDonvi_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        blnsp = False
    End Sub
    Private Sub cmbMakh_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        blnsp = False
    End Sub
    Private Sub CmbNVBH_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CmbNVBH.MouseDown
        blnsp = False
    End Sub
    Private Sub cmbLoai_xuat_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmbLoai_xuat.MouseDown
        blnsp = False
    End Sub

    Private Sub CmbKhohang_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CmbKhohang.MouseDown
        blnsp = False
    End Sub
    Private Sub txtGhichu_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        blnsp = False
    End Sub
    Private Sub txtTygia_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtTygia.MouseDown
        blnsp = False
    End Sub

    ''' <summary>
    ''' Sets blnsp for grid clicks. A click on a column filter button is marked unhandled so the
    ''' grid's own filter dropdown still opens.
    ''' </summary>
    Private Sub GridView1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridView1.MouseDown
        blnsp = True
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = DirectCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        Dim hi As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo = view.CalcHitInfo(e.Location)
        If (hi.HitTest = DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitTest.ColumnFilterButton) Then
            DevExpress.Utils.DXMouseEventArgs.GetMouseArgs(e).Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Clamps the chosen date. An empty date becomes the server date, a future date becomes the
    ''' server date, and a date before ngayketchuyen becomes ngayketchuyen. The checks run in that
    ''' order, so a reset date is still checked against ngayketchuyen. ket_chuyen must hold at least
    ''' one row, and only its first row is used.
    ''' </summary>
    Private Sub DtpNgay_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DtpNgay.LostFocus
        Dim MYNOVA As New CultureInfo("en-US")
        Application.CurrentCulture = MYNOVA
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        Dim ngayket As DateTime
        Dim dt As DataTable
        dt = Load_DataTable("select * from ket_chuyen", CnnKetoan)
        ngayket = CDate(dt.Rows(0)("ngayketchuyen"))
        If DtpNgay.Text = "" Then
            MsgBox("Chú ý! Bạn chưa chọn ngày")
            DtpNgay.DateTime = NgaySVr()
        End If
        If DtpNgay.DateTime.Date > NgaySVr() Then
            MsgBox("Chú ý! Bạn chọn đã chọn ngày lớn hơn ngày hiện tại")
            DtpNgay.DateTime = NgaySVr()
        End If
        If DtpNgay.DateTime.Date < ngayket.Date Then
            MsgBox("Chú ý! Bạn chọn ngày nhỏ hơn ngày kết chuyển")
            DtpNgay.DateTime = ngayket.Date
        End If
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
    End Sub
    ''' <summary>
    ''' After a Yes answer, clears Huy on this voucher and logs the restore through LicsuPhieuXN.
    ''' For the XNB and NNB types, the paired voucher is not restored here, which is why the user is
    ''' warned. It then resets controls and buttons and hides Grhuy.
    ''' </summary>
    Private Sub btnBoxoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBoxoa.Click
        Dim MYNOVA As New CultureInfo("en-US")
        Application.CurrentCulture = MYNOVA
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        If MsgBox("Bạn có muốn phục hồi phiếu này không??", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Dim sws As String
            Dim Xuatxuly As Boolean
            Dim rowview As DataRowView
            Dim i As Short
            Dim mduyet As String
            Dim Bl As Boolean

            Xuatxuly = False

            sws = "UPDATE Phieu_Xuat_Nhap SET Huy=0 WHERE IDPhieuXn=" & Me.IDPhieuxuat & ""
            Command_Exc(sws, CnnKetoan)
            ' GhichuLSXN must be set before LicsuPhieuXN is called, because the call reads it as
            ' the history note.
            GhichuLSXN = "Khôi phục phiếu"
            LicsuPhieuXN()

            If Me.cmbLoai_xuat.EditValue = "XNB" Or Me.cmbLoai_xuat.EditValue = "NNB" Then
                MsgBox("Bạn cần phải phục hồi phiếu xuất nhập nội bộ tương ứng, nếu không sẽ lệch kho!")
            End If

            MsgBox("Phiếu hiện tại đã được phục hồi")
            Ctrl_Enable(Me, Kieu.Huy)

            ' When sky is False, the print buttons and btnThoat are enabled and btnThem is
            ' disabled. Otherwise only btnSua and btnXoa are disabled on top of Ctrl_Enable's
            ' state.
            If sky = False Then
                Me.btnThem.Enabled = False
                Me.btnIn.Enabled = True
                Me.btnInCongNo.Enabled = True
                Me.btninsrl.Enabled = True
                Me.btnIndaily.Enabled = True
                Me.btnInVat.Enabled = True
                Me.btnThoat.Enabled = True
                Me.btnInBill.Enabled = True

            Else
                Me.btnSua.Enabled = False
                Me.btnXoa.Enabled = False

            End If

            Me.Grhuy.Visible = False
        End If
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
    End Sub

    ''' <summary>
    ''' Enter chain: RadioBHCT goes to TxtGhichuBH, which goes to btnCap_nhat.
    ''' </summary>
    Private Sub RadioBHCT_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBHCT.KeyUp
        If e.KeyCode = Keys.Enter Then
            Me.TxtGhichuBH.Focus()
        End If
    End Sub

    Private Sub TxtGhichuBH_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtGhichuBH.KeyUp
        If e.KeyCode = Keys.Enter Then
            Me.btnCap_nhat.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Unlocks the GroupBH fields and the update button for editing.
    ''' </summary>
    Private Sub btnsuaBH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsuaBH.Click
        Me.GroupBH.Enabled = True
        Me.btnCap_nhat.Enabled = True
    End Sub


    Private Sub cmbNgayTT_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbNgayTT.KeyUp
        ' Key code 13 is Enter. Focus moves to the accounting-entry grid, and blnsp is set as if
        ' the grid had been clicked.
        If e.KeyCode = 13 Then
            Me.grdDinh_khoan.Focus()
            blnsp = True
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the amount into txtSotienVnd and recomputes txtQuyet_toan as the amount minus
    ''' txttienck minus txttienkm plus txttienVAT. Commas are stripped first because Val stops at
    ''' the first non-numeric character. Example: 1,000,000 - 50,000 - 0 + 95,000 = 1,045,000. With
    ''' format ###,### a zero result shows as an empty box.
    ''' </summary>
    Private Sub txtSotien_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSotien.EditValueChanged
        If IsNumeric(Me.txtSotien.Text) Then
            Me.txtSotienVnd.Text = Replace(Me.txtSotien.Text, ",", "")
            Me.txtSotienVnd.Text = Format(Val(txtSotienVnd.Text), "###,###")

            Me.txtQuyet_toan.Text = Val(Replace(Me.txtSotien.Text, ",", "")) - Val(Replace(Me.txttienck.Text, ",", "")) - Val(Replace(Me.txttienkm.Text, ",", "")) + Val(Replace(Me.txttienVAT.Text, ",", ""))
            Me.txtQuyet_toan.Text = Format(Val(txtQuyet_toan.Text), "###,###")
        End If
    End Sub

    ''' <summary>
    ''' Printing is delegated to clsFrmPhieuXN.Print_daily, which receives this form.
    ''' </summary>
    Private Sub btnIndaily_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIndaily.Click
        Dim mfrm As New clsFrmPhieuXN
        mfrm.Print_daily(Me)
        mfrm = Nothing
    End Sub

    ''' <summary>
    ''' Handles btnInVat despite the method name, and prints with the "tn" mode of InAn.
    ''' </summary>
    Private Sub Btn_InKle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInVat.Click
        InAn("tn")
    End Sub

    ''' <summary>
    ''' Looks up a product by barcode. It sets mavt and tenvt and, for vouchers where blnLoaiphieu
    ''' is False, fills TxtMaVach_dongia with a price. On no match it sets mavt to "".
    ''' </summary>
    Private Sub laytenvt(ByVal mavach As String)
        Dim i As Int16 = 0

        ' i is never advanced, so the loop keeps testing the first character and drops it while it
        ' is "0", always keeping the last character. Example: "000123" becomes "123", and "0000"
        ' becomes "0".
        While i < mavach.Length - 1
            If mavach.Substring(i, 1) = "0" Then
                mavach = mavach.Substring(1)
            Else
                Exit While
            End If
        End While

        Dim dt As New DataTable
        Dim Cmd As New SqlCommand
        Cmd.Connection = CnnKetoan
        ' With frmState False, the procedure is sp_LoadspX_mv only when blnLoaiphieu is False and
        ' _TonKhoDuong is True, otherwise sp_LoadspN_mv. With frmState True it is sp_Loadsp_mv.
        If frmState = False Then
            If Me.blnLoaiphieu = True Then
                Cmd.CommandText = "sp_LoadspN_mv"
            ElseIf _TonKhoDuong = True Then
                Cmd.CommandText = "sp_LoadspX_mv"
            Else
                Cmd.CommandText = "sp_LoadspN_mv"
            End If
        Else
            Cmd.CommandText = "sp_Loadsp_mv"
        End If
        Cmd.CommandType = CommandType.StoredProcedure
        Cmd.CommandTimeout = 10000
        Dim pram As SqlParameter
        Dim dta As SqlDataAdapter
        Dim dt_sp As DataTable
        dt_sp = New DataTable
        Dim Param_ngay As New SqlParameter
        Param_ngay.ParameterName = "@ngay"
        Param_ngay.DbType = DbType.DateTime
        Param_ngay.Direction = ParameterDirection.Input
        Param_ngay.Value = Me.DtpNgay.DateTime
        Cmd.Parameters.Add(Param_ngay)

        Dim param_makho As New SqlParameter
        param_makho.ParameterName = "@makho"
        param_makho.DbType = DbType.String
        param_makho.Direction = ParameterDirection.Input
        param_makho.Value = Me.CmbKhohang.EditValue
        Cmd.Parameters.Add(param_makho)

        Dim pr_mv As New SqlParameter
        pr_mv.ParameterName = "@mv"
        pr_mv.DbType = DbType.String
        pr_mv.Direction = ParameterDirection.Input
        pr_mv.Value = mavach
        Cmd.Parameters.Add(pr_mv)

        dta = New SqlDataAdapter(Cmd)
        dta.Fill(dt)

        If dt IsNot Nothing And dt.Rows.Count > 0 Then
            mavt = dt.Rows(0)("Masp")
            tenvt = dt.Rows(0)("Tensp")
            ' For XBL vouchers the plain chech_gia price is used. Otherwise, Capkh of the selected
            ' unit in don_vi picks a price function for levels 1 to 7, and any other value falls
            ' back to chech_gia. When no unit is selected, no price is set.
            If Me.blnLoaiphieu = False Then
                If Me.cmbLoai_xuat.EditValue = "XBL" Then
                    TxtMaVach_dongia.Text = chech_gia(mavt, 0)
                Else
                    Dim dt_capdonvi As New DataTable
                    Dim str_capdonvi As String
                    ' Single quotes in the unit code are doubled so the value stays inside the SQL
                    ' string literal.
                    str_capdonvi = "Select Capkh from don_vi Where madv = '" & Replace(Me.scbodvi.EditValue & "", "'", "''") & "'"
                    If Me.scbodvi.EditValue <> "" Then
                        dt_capdonvi = Load_DataTable(str_capdonvi, CnnKetoan)
                        If dt_capdonvi.Rows.Count > 0 Then
                            If dt_capdonvi.Rows(0)("Capkh") = 1 Then
                                TxtMaVach_dongia.Text = chech_gia_Congty1(mavt, 0)
                            ElseIf dt_capdonvi.Rows(0)("Capkh") = 2 Then
                                TxtMaVach_dongia.Text = chech_gia_congty2(mavt, 0)
                            ElseIf dt_capdonvi.Rows(0)("Capkh") = 3 Then
                                TxtMaVach_dongia.Text = chech_gia_congty3(mavt, 0)
                            ElseIf dt_capdonvi.Rows(0)("Capkh") = 4 Then
                                TxtMaVach_dongia.Text = chech_gia_congty4(mavt, 0)
                            ElseIf dt_capdonvi.Rows(0)("Capkh") = 5 Then
                                TxtMaVach_dongia.Text = chech_gia_congty5(mavt, 0)
                            ElseIf dt_capdonvi.Rows(0)("Capkh") = 6 Then
                                TxtMaVach_dongia.Text = chech_gia_Dailynoithanh(mavt, 0)
                            ElseIf dt_capdonvi.Rows(0)("Capkh") = 7 Then
                                TxtMaVach_dongia.Text = chech_gia_dailytinh(mavt, 0)
                            Else
                                TxtMaVach_dongia.Text = chech_gia(mavt, 0)
                            End If
                        Else
                            MsgBox("Bạn cần chọn đơn vị trước", MsgBoxStyle.Critical, "BRATEREL...")
                        End If
                    End If
                End If
            End If
        Else
            ' Only mavt is cleared, so tenvt keeps the previous product's name.
            mavt = ""
        End If

    End Sub

    Private Sub laythongtin()
        TxtMaVach_Masp.Text = mavt
        TxtMaVach_Tensp.Text = tenvt

    End Sub

    Private Sub myaddRow()
        GridView1.AddNewRow()
    End Sub
    ''' <summary>
    ''' Adds the typed quantity to the row at index i and recomputes Thanhtien as Soluong*Dongia
    ''' less Trietkhau percent. Example: 2 plus 3 gives 5, and at Dongia 10000 with Trietkhau 10
    ''' that is 50000 - 5000 = 45000. Int16 conversion limits quantities to 32767.
    ''' </summary>
    Private Sub myUpdaterow(ByVal i As Int16)
        Dim myrow As DataRow
        myrow = GridView1.GetDataRow(i)
        myrow("SOLUONG") = Convert.ToInt16(myrow("SOLUONG")) + Convert.ToInt16(TxtMaVach_Solg.Text)
        myrow("Thanhtien") = myrow("Soluong") * myrow("Dongia") - (myrow("Soluong") * myrow("Dongia") * myrow("Trietkhau") / 100)
        GridView1.UpdateCurrentRow()
        TongUSD()
    End Sub
    ''' <summary>
    ''' Returns True and sets j to the index of the first row whose Masp matches. j is left
    ''' untouched when there is no match. The function has no declared type, so it returns Object.
    ''' </summary>
    Private Function Kiemtramasp(ByVal masp As String, ByRef j As Int16)
        Dim i As Int16
        Dim Myrow As DataRow
        Dim tt As Boolean
        tt = False
        ' The range stops at RowCount-2, so the grid's last row is never compared.
        For i = 0 To GridView1.RowCount - 2
            Myrow = GridView1.GetDataRow(i)
            If Myrow("Masp") = masp Then
                tt = True
                j = i
                Exit For
            End If
        Next
        Kiemtramasp = tt
    End Function
    ''' <summary>
    ''' Sums Soluong over all matching rows in the same range that Kiemtramasp scans.
    ''' </summary>
    Private Function SLXuat(ByVal masp As String) As Double
        Dim i As Int16
        Dim Myrow As DataRow
        Dim slx As Double
        slx = 0
        For i = 0 To GridView1.RowCount - 2
            Myrow = GridView1.GetDataRow(i)
            If Myrow("Masp") = masp Then
                slx = slx + Myrow("Soluong")
            End If
        Next
        SLXuat = slx
    End Function

    Private Sub txtMavach_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMavach.KeyUp
        Dim i As Int16
        ' On Enter, a scan that is already in the grid adds its quantity to the existing row, and
        ' a new scan adds a row. In both cases the quantity box is reset to 1 and focus returns to
        ' txtMavach for the next scan.
        If e.KeyCode = Keys.Enter Then
            laytenvt(txtMavach.Text)
            If mavt <> "" Then
                Dim dd As Boolean
                dd = Kiemtramasp(mavt, i)
                'nếu ko có thì add thêm vào
                If dd = True Then
                    myUpdaterow(i)
                Else
                    myaddRow()
                End If
                Me.GridView1.FocusedRowHandle = Me.GridView1.RowCount
                laythongtin()
                TongUSD()
            Else
                MsgBox("NHẬP LẠI MÃ SẢN PHẨM(MÃ SẢN PHẨM KHÔNG ĐÚNG HOẶC SẢN PHẨM ĐÃ HẾT)")
            End If
            txtMavach.Text = ""
            TxtMaVach_Solg.Text = "1"
            txtMavach.Focus()
        End If

        ' Numpad plus or minus, or Shift with the main-keyboard plus or minus keys, changes the
        ' pending quantity by one. There is no lower bound, so it can reach zero or below.
        If e.KeyCode = Keys.Add Then
            TxtMaVach_Solg.Text = Convert.ToInt16(TxtMaVach_Solg.Text) + 1
        End If
        If e.KeyCode = Keys.Subtract Then
            TxtMaVach_Solg.Text = Convert.ToInt16(TxtMaVach_Solg.Text) - 1
        End If
        If e.Shift Then
            If e.KeyCode = Keys.Oemplus Then
                TxtMaVach_Solg.Text = Convert.ToInt16(TxtMaVach_Solg.Text) + 1
            End If
            If e.KeyCode = Keys.OemMinus Then
                TxtMaVach_Solg.Text = Convert.ToInt16(TxtMaVach_Solg.Text) - 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Typing is limited to digits and control keys such as Backspace, so the box cannot take a
    ''' minus sign by keyboard.
    ''' </summary>
    Private Sub TxtMaVach_Solg_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtMaVach_Solg.KeyPress
        If Char.IsDigit(e.KeyChar) = False And Char.IsControl(e.KeyChar) = False Then
            e.Handled = True
        End If
    End Sub
End Class
