Imports DevExpress.XtraPrinting
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Partial Public Class frmPhieuXN
    Inherits Accounts.frm_base

    'khai bao cac bien va su kien

    'bien to chuc truyen lien ket du lieu chi tiet phieu xuat

    'bien dung phuc vu cho toi muc kiem tra xem loai phieu la hang hay ban


    ' to chuc chuc nang copy du lieu

#Region "Goi su kien cap nhat cong no"
    'thuc hien hanh vu update tong cong no
    Function UpdateTongCongNo() As Integer
        ' Builds a command on the shared CnnKetoan connection, works out the customer's running
        ' debt as of the voucher date, and stores it in TongCongNo of the voucher row whose
        ' IDPhieuxn is IDPhieuxuat. It always returns 0.
        Dim Cmd As New SqlClient.SqlCommand
        Dim Thue_suat As Double
        Cmd.Connection = CnnKetoan
        Thue_suat = 0
        Dim TienCK As Double
        Dim TienTT As Double
        ' Amounts are read only when the text is numeric; otherwise they stay 0, so an empty
        ' txtQuyet_toan or txtTienTt counts as zero.
        If IsNumeric(txtQuyet_toan.Text) = True Then
            Thue_suat = CType(txtQuyet_toan.Text, Double)
        End If
        If IsNumeric(txtTienTt.Text) = True Then
            TienTT = CType(txtTienTt.Text, Double)
        End If
        'cập nhật dữ liệu vào bảng phiếu :
        If blnLoaiphieu = False Then
            'lấy công nợ nhảy lên lấy bằng ngày phiếu thu :
            _TongCongNo = Laycongno(scbokh.EditValue, DtpNgay.DateTime.Date) + Thue_suat - TienTT
        Else
            _TongCongNo = Laycongno(scbokh.EditValue, DtpNgay.DateTime.Date) - (Thue_suat - TienTT)
        End If

        ' The value written below is the balance Laycongno returns for the selected customer on
        ' the voucher day, with the time part dropped by .Date.
        _TongCongNo = Laycongno(scbokh.EditValue, DtpNgay.DateTime.Date)

        Cmd.CommandText = "update phieu_xuat_nhap set TongCongNo=" & _TongCongNo & " where IDPhieuxn=" & Me.IDPhieuxuat
        ' The connection is opened only when it is Closed or Broken, and it is left open
        ' afterwards for later calls.
        If CnnKetoan.State = ConnectionState.Broken Or CnnKetoan.State = ConnectionState.Closed Then
            CnnKetoan.Open()
        End If
        Cmd.ExecuteNonQuery()
        Return 0
    End Function


#End Region

#Region "khai bao cac su kien chinh "
    ''' <summary>
    ''' Writes one tracking row into tbphieuxn for the current voucher: its number, its kind, unit,
    ''' customer, payment days, creation date, settled amount, amount paid, remaining debt and
    ''' current debt.
    ''' </summary>
    Private Sub Phieutheodoino()

        Dim MyCulture As System.Globalization.CultureInfo
        ' Khai bao bien
        Dim thuchi As String
        ' Set default culture.
        MyCulture = New System.Globalization.CultureInfo("en-US")
        ' Switches the current thread to en-US with MM/dd/yyyy short dates, so dates and numbers
        ' placed in the SQL text use that layout. The change stays in place after this method
        ' returns.
        Application.CurrentCulture = MyCulture
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        thuchi = "INSERT INTO [tbphieuxn]([IDPhieuxn],[Sophieu],[Loaiphieu],[Madv],[Makh],[Ngaytt],[NgayLap],[Quydoi],[TienTt],[tienNo],[TongCongNo],sothuchi)"
        ' Loaiphieu is 1 when blnLoaiphieu is True, otherwise 0. Ngaytt falls back to 0 when
        ' cmbNgayTT is not numeric. tienNo is the settled amount minus the paid amount, for
        ' example 1000000 - 400000 = 600000. sothuchi is always 0.
        thuchi = thuchi & " VALUES(" & Me.IDPhieuxuat & ",'" & Replace(txtSophieu.Text, "'", "''") & "', " & IIf(blnLoaiphieu = True, 1, 0) & ",'" & Replace(scbodvi.EditValue & "", "'", "''") & "','" & Replace(scbokh.EditValue & "", "'", "''") & "','" & IIf(IsNumeric(cmbNgayTT.Text), cmbNgayTT.Text, 0) & "','" & NgaySVr() & "','" & Chuanhoa(txtQuyet_toan.Text) & "','" & Chuanhoa(txtTienTt.Text) & "','" & (CDbl(Chuanhoa(txtQuyet_toan.Text)) - CDbl(Chuanhoa(txtTienTt.Text))) & "','" & Chuanhoa(txtConNo.Text) & "',0)"
        Command_Exc(thuchi, CnnKetoan)
    End Sub
    'chuc nang nhap serial
    Private Sub RepositoryItemButtonEdit1_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit1.ButtonClick
        ' Serials can be entered only once the voucher has an ID, so the dialog can tie them to
        ' IDPhieuxuat.
        If IDPhieuxuat <> 0 Then
            If Not GridView1.GetRow(GridView1.FocusedRowHandle) Is Nothing Then
                Dim frm As New frm_nhapserial
                frm.StartPosition = FormStartPosition.CenterScreen
                frm.IDPhieuxuat = IDPhieuxuat
                frm.b_loai = blnLoaiphieu
                frm.Masp = GridView1.GetRowCellValue(GridView1.FocusedRowHandle, "Masp").ToString
                ' CDbl throws when the focused row's quantity is empty or not numeric.
                frm.soluong = CDbl(GridView1.GetRowCellValue(GridView1.FocusedRowHandle, "Soluong").ToString)
                frm.ShowDialog()

                Dim r As DataRow
                r = GridView1.GetDataRow(GridView1.FocusedRowHandle)
                ' After the modal dialog closes, its Serial text replaces the row's Ghichu, or
                ' clears it when nothing was returned. The change is only in the grid's DataTable
                ' until SaveEntry sends it.
                If frm.Serial <> "" Then
                    r("Ghichu") = frm.Serial
                Else
                    r("Ghichu") = ""
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Sends pending grid edits to chi_tiet_pxn in a fixed order: modified rows, then deleted rows,
    ''' then added rows. DataSource must be a DataTable, and with none there is nothing to do.
    ''' </summary>
    Private Sub SaveEntry()
        Dim dt As New DataTable
        dt = grdDinh_khoan.DataSource
        If dt Is Nothing Then Exit Sub
#Region "capnhat"
        Dim row As DataRow
        ' GetChanges returns Nothing when no row is in the given state, which is why each block
        ' checks it first.
        If dt.GetChanges(DataRowState.Modified) Is Nothing = False Then
            For Each row In dt.GetChanges(DataRowState.Modified).Rows
                UpdateEntry(row)
            Next
        End If
#End Region
#Region "xoa"
        ' multiple rows may have been deleted (dependent of the DataViewRowState)
        If dt.GetChanges(DataRowState.Deleted) Is Nothing = False Then
            For Each row In dt.GetChanges(DataRowState.Deleted).Rows
                DeleteEntry(row)
            Next
        End If
#End Region

#Region "them"
        ' multiple rows may be added (dependent of the DataViewRowState) 
        If dt.GetChanges(DataRowState.Added) Is Nothing = False Then
            For Each row In dt.GetChanges(DataRowState.Added).Rows
                AddNewEntry(row)

            Next
        End If

#End Region

        ' Marks every row as unchanged, so a second call sends nothing again. If any command above
        ' throws, this line is not reached and all rows stay pending.
        dt.AcceptChanges()
    End Sub
    ''' <summary>
    ''' Every value is passed as a string, and &amp; "" turns DBNull into an empty string. The row
    ''' is matched by its ID.
    ''' </summary>
    Private Sub UpdateEntry(ByVal row As DataRow)

        Dim Cmd As New SqlClient.SqlCommand
        Cmd.CommandText = "update chi_tiet_pxn set " & _
                                        "Masp=@Masp," & _
                                        "Soluong=@Soluong," & _
                                        "Dongia=@Dongia," & _
                                        "VAT=@VAT," & _
                                        "KhuyenMai=@KhuyenMai," & _
                                        "Thanhtien=@Thanhtien," & _
                                        "Trietkhau=@Trietkhau," & _
                                        "STT=@STT," & _
                                        "BH=@BH," & _
                                        "Ghichu=@Ghichu " & _
                                        " where ID=@ID"
        Cmd.Parameters.AddWithValue("@Masp", row("Masp") & "")
        Cmd.Parameters.AddWithValue("@Soluong", row("Soluong") & "")
        Cmd.Parameters.AddWithValue("@Dongia", row("Dongia") & "")
        Cmd.Parameters.AddWithValue("@VAT", row("VAT") & "")
        Cmd.Parameters.AddWithValue("@KhuyenMai", row("KhuyenMai") & "")
        Cmd.Parameters.AddWithValue("@Thanhtien", row("Thanhtien") & "")
        Cmd.Parameters.AddWithValue("@Trietkhau", row("Trietkhau") & "")
        Cmd.Parameters.AddWithValue("@STT", row("STT") & "")
        Cmd.Parameters.AddWithValue("@BH", row("BH") & "")
        Cmd.Parameters.AddWithValue("@Ghichu", row("Ghichu") & "")
        Cmd.Parameters.AddWithValue("@ID", row("ID") & "")
        ThucHienLenh(Cmd)

    End Sub

    Private Sub DeleteEntry(ByVal row As DataRow)

        Dim Cmd As New SqlClient.SqlCommand
        Cmd.CommandText = "delete from chi_tiet_pxn Where ID=@ID"
        ' A deleted row's current values cannot be read, so the ID is taken from the Original
        ' version.
        Cmd.Parameters.AddWithValue("@ID", row("ID", DataRowVersion.Original) & "")
        ThucHienLenh(Cmd)
    End Sub
    ''' <summary>
    ''' Links each new detail row to the voucher through IDSophieu = IDPhieuxuat, so the voucher
    ''' must already have its ID. No ID is sent for the detail row itself.
    ''' </summary>
    Private Sub AddNewEntry(ByVal row As DataRow)
        Dim Cmd As New SqlClient.SqlCommand
        Cmd.CommandText = "INSERT INTO [chi_tiet_pxn](IDSophieu,Masp,Soluong,Dongia,VAT,KhuyenMai,Thanhtien,STT,Trietkhau,BH,Ghichu) " & _
                                 "values(@IDSophieu,@Masp,@Soluong,@Dongia,@VAT,@KhuyenMai,@Thanhtien,@STT,@Trietkhau,@BH,@Ghichu)"
        Cmd.Parameters.AddWithValue("@IDSophieu", Me.IDPhieuxuat.ToString())
        Cmd.Parameters.AddWithValue("@Masp", row("Masp") & "")
        Cmd.Parameters.AddWithValue("@Soluong", row("Soluong") & "")
        Cmd.Parameters.AddWithValue("@Dongia", row("Dongia") & "")
        Cmd.Parameters.AddWithValue("@VAT", row("VAT") & "")
        Cmd.Parameters.AddWithValue("@KhuyenMai", row("Khuyenmai") & "")
        Cmd.Parameters.AddWithValue("@Thanhtien", row("Thanhtien") & "")
        Cmd.Parameters.AddWithValue("@STT", row("STT") & "")
        Cmd.Parameters.AddWithValue("@Trietkhau", row("Trietkhau") & "")
        Cmd.Parameters.AddWithValue("@BH", row("BH") & "")
        Cmd.Parameters.AddWithValue("@Ghichu", row("Ghichu") & "")
        ThucHienLenh(Cmd)
    End Sub

    ''' <summary>
    ''' The shared executor for the three detail commands. It uses CnnKetoan with the same
    ''' open-if-Closed-or-Broken rule as UpdateTongCongNo.
    ''' </summary>
    Private Sub ThucHienLenh(ByVal Cmd As SqlClient.SqlCommand)
        Cmd.Connection = CnnKetoan
        If CnnKetoan.State = ConnectionState.Broken Or CnnKetoan.State = ConnectionState.Closed Then
            CnnKetoan.Open()
        End If
        Cmd.ExecuteNonQuery()
    End Sub

    'thu tuc cua đơn vị
    Private Sub scbodvi_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles scbodvi.ButtonClick
        ' Only the Glyph button opens quick add. After a code comes back, the unit list is
        ' reloaded first so the new code is in the list when it is selected.
        If e.Button.Kind = ButtonPredefines.Glyph Then
            Dim frm As New frmDonVi_ThemNhanh
            Dim r_table As New DataTable
            Dim Sql As String
            frm.ShowDialog()
            If frm._MaDonVi.Trim <> "" Then
                r_table = New DataTable
                Sql = "Select madv,tenvt,tendv,tel from don_vi where khoano=0 and finish=0"
                r_table = Load_DataTable(Sql, CnnKetoan)
                Load_scbobox(r_table, scbodvi, "madv", "tendv")
                scbodvi.EditValue = frm._MaDonVi
            End If
        End If
    End Sub

    Private Sub scbodvi_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles scbodvi.EditValueChanged
        ' Refills the customer list with the chosen unit's customers, each shown as name and
        ' phone.
        If scbodvi.EditValue <> "" Then
            ErrPro.SetError(scbodvi, "")

            Dim r_table As New DataTable

            r_table = Load_DataTable("SELECT makh,(tenkh+' - '+isnull(tel,'')) as tenkh,tel From Khach_hang where madv='" & Replace(scbodvi.EditValue & "", "'", "''") & "' order by tenkh ASC", CnnKetoan)
            Load_scbobox(r_table, scbokh, "makh", "tenkh")
            ' Only for a voucher not yet saved, the first customer is preselected (or none). When
            ' blnLoaiphieu is False, the unit's credit limit is also checked against its debt at
            ' the voucher date.
            If Me.IDPhieuxuat = 0 Then
                If r_table.Rows.Count > 0 Then
                    scbokh.EditValue = IIf(r_table.Rows(0)(0) Is DBNull.Value = False, r_table.Rows(0)(0), "")
                Else
                    scbokh.EditValue = ""
                End If
                If blnLoaiphieu = False Then
                    ' For example, a limit of 50,000,000 against a debt of 60,000,000 triggers the
                    ' prompt.
                    If Layhanno_dv(scbodvi.EditValue) < Laycongno_dv(scbodvi.EditValue, DtpNgay.DateTime) Then
                        If MsgBox("Đơn vị bạn chọn đã vượt hạn mức nợ (" & Format(Layhanno_dv(scbodvi.EditValue), "###,###") & ") cho phép. Bạn có muốn tiếp tục?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                        Else
                            ' Answering No clears both pickers. Clearing scbodvi raises this
                            ' handler again with an empty value, which skips all the work.
                            scbodvi.EditValue = ""
                            scbokh.EditValue = ""
                            Exit Sub
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    'thu tuc cua khách hàng 
    Private Sub scbokh_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles scbokh.ButtonClick
        If e.Button.Kind = ButtonPredefines.Glyph Then
            Dim frm As New frmKhachHang_ThemNhanh
            ' Passes the current unit to the quick-add dialog. After a new customer is returned,
            ' the list is reloaded for that unit, or for all customers when no unit is set.
            If scbodvi.EditValue <> "" Then frm._MaDonVi = scbodvi.EditValue
            frm.ShowDialog()
            Dim r_table As New DataTable
            Dim r_table1 As New DataTable
            If frm._MaKhachHang.Trim <> "" Then
                If scbodvi.EditValue <> "" Then
                    r_table = Load_DataTable("SELECT makh,(tenkh+' - '+isnull(tel,'')) as tenkh,tel From Khach_hang WHERE Madv='" & Replace(scbodvi.EditValue & "", "'", "''") & "' order by tenkh ASC", CnnKetoan)
                    Load_scbobox(r_table, scbokh, "makh", "tenkh")
                Else
                    r_table1 = Load_DataTable("SELECT makh,(tenkh+' - '+isnull(tel,'')) as tenkh,tel From Khach_hang order by tenkh ASC", CnnKetoan)
                    Load_scbobox(r_table1, scbokh, "makh", "tenkh")
                End If
                scbokh.EditValue = frm._MaKhachHang
            End If
        End If
    End Sub

    Private Sub scbokh_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles scbokh.EditValueChanged
        Dim r_table As New DataTable
        If scbokh.EditValue <> "" Then
            ErrPro.SetError(scbokh, "")
            r_table = Load_DataTable("SELECT isnull(Dia_chi,'') as Dia_chi From Khach_hang WHERE Makh='" & Replace(scbokh.EditValue & "", "'", "''") & "'", CnnKetoan)
            If r_table.Rows.Count > 0 Then
                If r_table.Rows(0)("Dia_chi") Is DBNull.Value = False Then
                    Labdiachi.Text = r_table.Rows(0)("Dia_chi")
                Else
                    Labdiachi.Text = ""
                End If
            End If
        Else
            Labdiachi.Text = ""
        End If
        ' Shows the customer's debt at the voucher date. With the "###,###" format, a debt of 0
        ' shows as empty and 1234567 shows as 1,234,567 under en-US.
        txtNoCu.Text = Format(Laycongno(scbokh.EditValue, DtpNgay.DateTime.Date), "###,###")

    End Sub

    Private Sub scbodvi_UpdateDisplayFilter(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.DisplayFilterEventArgs) Handles scbodvi.UpdateDisplayFilter
        ' Wraps the typed text in double quotes so the search treats it as one phrase, spaces
        ' included.
        If e.FilterText <> String.Empty Then
            e.FilterText = """" + e.FilterText + """"
        End If
    End Sub

    Private Sub scbokh_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles scbokh.KeyUp
        ' Enter moves focus on to the voucher-type picker.
        If e.KeyCode = Keys.Enter Then
            cmbLoai_xuat.Focus()
        End If
    End Sub
    Private Sub scbokh_UpdateDisplayFilter(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.DisplayFilterEventArgs) Handles scbokh.UpdateDisplayFilter
        If e.FilterText <> String.Empty Then
            e.FilterText = """" + e.FilterText + """"
        End If
    End Sub
    Private Sub RepositoryItemCustomSearchLookUpEdit1_UpdateDisplayFilter(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.DisplayFilterEventArgs) Handles RepositoryItemCustomSearchLookUpEdit1.UpdateDisplayFilter
        If e.FilterText <> String.Empty Then
            e.FilterText = """" + e.FilterText + """"
        End If
    End Sub


#End Region

#Region "khai bao su kien cho phan copy du lieu"


    ''' <summary>
    ''' Copies the cell chosen by the last right-click, using the rowHandle and column saved in
    ''' GridView1_PopupMenuShowing. It copies the formatted display text, not the raw value.
    ''' </summary>
    Private Sub Mycopy()
        'copy du lieu vao bang clip
        Dim r As DataRow
        Dim value As Object
        'kiem tra xem neu co dong du lieu duoc chon thi moi thuc hien thu tuc
        r = GridView1.GetDataRow(rowHandle)
        If r Is Nothing Then
            Exit Sub
        End If

        value = GridView1.GetRowCellDisplayText(rowHandle, column)

        'copy du lieu vao bang clip
        Clipboard.Clear()
        ' True keeps the data on the clipboard after the application exits.
        Clipboard.SetDataObject(value, True)
    End Sub
    Private Sub BarButtonItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        Mycopy()
    End Sub

    Private Sub GridView1_PopupMenuShowing(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles GridView1.PopupMenuShowing
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = sender
        Dim info As GridHitInfo = view.CalcHitInfo(e.Point)

        ' The menu appears only over a data cell. That row is focused and its handle and column
        ' are saved first, so Mycopy acts on the clicked cell.
        If info.InRowCell Then
            rowHandle = info.RowHandle
            view.FocusedRowHandle = info.RowHandle
            column = info.Column
            PopupMenu1.ShowPopup(Me.BarManager1, view.GridControl.PointToScreen(e.Point))
        End If
    End Sub


#End Region

    Private Sub RepositoryItemButtonEdit2_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit2.ButtonClick
        ' Deletes the focused row only when blnsp is set.
        If blnsp = True Then
            Dim Dr As DataRowView = CType(GridView1.GetRow(GridView1.FocusedRowHandle), DataRowView)
            If Not Dr Is Nothing Then
                Dr.Delete()
            End If

            ' For a voucher not yet saved, STT is renumbered from 1 for every row but the last.
            ' For example, with three rows left, the first two get 1 and 2.
            If IDPhieuxuat = 0 Then
                For i As Short = 0 To GridView1.RowCount - 2
                    Dr = CType(GridView1.GetRow(i), DataRowView)
                    Dr.Item("STT") = i + 1
                Next
            End If
            ' Commits the current row edit before TongUSD recalculates the totals.
            GridView1.UpdateCurrentRow()
            'Tính lại tổng tiền
            TongUSD()
        End If
    End Sub


    Private Sub btninsrl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btninsrl.Click
        ' Handles the btninsrl button, which btnCap_nhat_Click enables once a voucher is saved and
        ' Nhapmoi disables for a new one.
        InSrl()
    End Sub

End Class
