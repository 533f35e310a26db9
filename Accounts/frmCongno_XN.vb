''' <summary>
''' Shows the result of the stored procedure sp_thongkenolai in a grid, filtered by a date range, a
''' unit chosen in cmbdon_vi and a customer chosen in cmbkh. The radio buttons decide which units
''' the unit combo offers, and picking a unit reloads the customer combo with that unit's customers.
''' The Xem button, Enter in the unit combo and Ctrl+Shift+V all call Xetngay to clamp the end date
''' and then call Load_Data. Load_Data and the double-click handler switch the application culture
''' to en-US with a month-first date pattern while they run. They then put back only the day-first
''' pattern, so the culture stays en-US afterwards. Double-clicking a row opens frmPhieuXN for that
''' row, or brings forward an owned form of the same Name.
''' </summary>
Public Class frmCongno_XN
    ''' <summary>
    ''' Created once and reused: Load_Data clears and refills this same table, so the grid keeps one
    ''' data source.
    ''' </summary>
    Dim dtbCongno As New DataTable
    Dim dtbSelect As DataTable
    Dim dtvCongno As DataView
    Dim foundClick As Boolean = True
    Dim m As Short
    Dim Tongno As Double
    Dim Tongtra As Double
    Dim Tongton As Double
    Dim strFilter As String
    ''' <summary>
    ''' The unit combo query depends on the radio buttons: loaikh=1 under Rad_dv, loaikh=0 under
    ''' Rad_kh, otherwise no filter. Both combos start as "" so the first load is not narrowed to
    ''' one unit or customer. The default range runs from seven days before the server date to the
    ''' server date.
    ''' </summary>
    Private Sub frmCongno_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Rad_dv.Checked Then
            Call Load_ComboBox("SELECT Madv,tenvt,Tendv From Don_vi where loaikh=1", cmbdon_vi, CnnKetoan, False)
        ElseIf Rad_kh.Checked Then
            Call Load_ComboBox("SELECT Madv,tenvt,Tendv From Don_vi where loaikh=0", cmbdon_vi, CnnKetoan, False)
        Else
            Call Load_ComboBox("SELECT Madv,tenvt,Tendv From Don_vi ", cmbdon_vi, CnnKetoan, False)
        End If
        cmbdon_vi.EditValue = ""
        cmbkh.EditValue = ""
        dtbtungay.DateTime = NgaySVr.AddDays(-7)
        dtpNgay.DateTime = NgaySVr()
        Call Load_Data()
        ' Load_Data already restores this pattern; the culture object itself remains the en-US one
        ' set there.
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
    End Sub
    Private Sub Load_Data()
        Dim Cmd As New SqlClient.SqlCommand
        Dim daCongno As SqlClient.SqlDataAdapter

        ' The culture switch wraps the fill, and the day-first pattern is restored at the end of
        ' the method.
        Dim cultureinfo As System.Globalization.CultureInfo = New System.Globalization.CultureInfo("en-US")
        Application.CurrentCulture = cultureinfo
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        Cmd.CommandText = "sp_thongkenolai"
        Cmd.CommandType = CommandType.StoredProcedure
        Cmd.Connection = CnnKetoan
        Cmd.Parameters.Add("@tungay", SqlDbType.DateTime)
        Cmd.Parameters.Item("@tungay").Value = dtbtungay.DateTime
        Cmd.Parameters.Add("@denngay", SqlDbType.DateTime)
        Cmd.Parameters.Item("@denngay").Value = dtpNgay.DateTime
        Cmd.Parameters.Add("@Madv", SqlDbType.NVarChar)
        ' An empty combo is sent as an empty string rather than DBNull, so the procedure receives
        ' "" for an unselected unit or customer.
        Cmd.Parameters.Item("@Madv").Value = IIf(cmbdon_vi.EditValue = "", "", cmbdon_vi.EditValue)
        Cmd.Parameters.Add("@makh", SqlDbType.NVarChar)
        Cmd.Parameters.Item("@makh").Value = IIf(cmbkh.EditValue = "", "", cmbkh.EditValue)
        ' Clear drops the old rows but keeps the columns, so the grid binding stays valid across
        ' reloads.
        dtbCongno.Clear()
        daCongno = New SqlClient.SqlDataAdapter(Cmd)
        daCongno.Fill(dtbCongno)
        grdCong_no.DataSource = dtbCongno
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
    End Sub
    Private Sub btnClose_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub grdCong_no_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdCong_no.DoubleClick
        Dim NewCS_Gia As frmPhieuXN
        Dim tmp As Form
        Dim DataR As DataRowView
        Dim cultureinfo As System.Globalization.CultureInfo = New System.Globalization.CultureInfo("en-US")
        Application.CurrentCulture = cultureinfo
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        NewCS_Gia = New frmPhieuXN
        NewCS_Gia.blnType = False
        NewCS_Gia.frmState = True
        ' The row is used only when it exists, its handle is not -999999 and it is not a new row;
        ' otherwise the form opens with none of the settings below.
        DataR = GridView1.GetRow(GridView1.FocusedRowHandle())
        NewCS_Gia.StartPosition = FormStartPosition.CenterScreen
        If Not DataR Is Nothing Then
            If GridView1.FocusedRowHandle <> -999999 Then
                If DataR.IsNew = False Then
                    ' The ID is appended with a trailing comma to whatever IDPhieuxuat already
                    ' holds.
                    NewCS_Gia.IDPhieuxuat &= DataR.Item("IDPhieuXN") & ","
                    ' LoaiPhieu picks the form's Name, title and blnLoaiphieu. Both branches
                    ' disable the same three controls.
                    If DataR.Item("LoaiPhieu") = True Then
                        NewCS_Gia.Name = "frmPhieuN"
                        NewCS_Gia.Text = "Phiếu nhập kho"
                        NewCS_Gia.blnLoaiphieu = True
                        NewCS_Gia.CmbKhohang.Enabled = False
                        NewCS_Gia.GroupBH.Enabled = False
                        NewCS_Gia.txtGhichu.Enabled = False
                    Else
                        NewCS_Gia.Name = "frmPhieuX"
                        NewCS_Gia.Text = "Phiếu xuất kho"
                        NewCS_Gia.blnLoaiphieu = False
                        NewCS_Gia.CmbKhohang.Enabled = False
                        NewCS_Gia.GroupBH.Enabled = False
                        NewCS_Gia.txtGhichu.Enabled = False
                    End If

                End If
            End If
        End If
        ' The Name set above is the key for reuse. If an owned form already has it, that form is
        ' activated and the new instance is dropped without being shown.
        For Each tmp In Me.OwnedForms
            If tmp.Name = NewCS_Gia.Name Then
                tmp.Activate()
                System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
                Exit Sub
            End If
        Next
        Me.AddOwnedForm(NewCS_Gia)
        NewCS_Gia.Show()
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
    End Sub

    ''' <summary>
    ''' Clamps the end date before querying, so the query never runs with an empty end date or one
    ''' before the stored date.
    ''' </summary>
    Private Sub btnXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXem.Click
        Call Xetngay()
        Call Load_Data()
    End Sub

    Private Sub cmbdon_vi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbdon_vi.KeyDown
        ' Key codes 113 (F2) and 46 (Delete) clear the selection. A cleared unit makes Load_Data
        ' send an empty unit code.
        If e.KeyCode = 113 Or e.KeyCode = 46 Then
            cmbdon_vi.EditValue = ""
        End If
    End Sub

    Private Sub dtpNgay_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpNgay.KeyDown
        If e.KeyCode = 113 Or e.KeyCode = 46 Then
            ' A cleared end date is later replaced by Xetngay with the stored date.
            dtpNgay.EditValue = ""
        End If
    End Sub
    ''' <summary>
    ''' Reads ngayketchuyen from the first row of ket_chuyen, so that table must hold at least one
    ''' row. An empty end date, or one earlier than that date, is set to that date; a later end date
    ''' is kept.
    ''' </summary>
    Private Sub Xetngay()
        Dim Dtb As DataTable
        Dtb = Load_DataTable("select * from ket_chuyen", CnnKetoan)
        Dim A As Date = Dtb.Rows(0).Item("ngayketchuyen")
        If dtpNgay.Text = "" Or dtpNgay.DateTime.Date < A.Date Then
            dtpNgay.DateTime = A.Date
        End If
    End Sub
    ''' <summary>
    ''' Enter behaves like the Xem button and then moves focus to that button.
    ''' </summary>
    Private Sub cmbdon_vi_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbdon_vi.KeyUp
        If e.KeyCode = Keys.Enter Then
            Call Xetngay()
            Call Load_Data()
            btnXem.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Only rows with non-negative handles are checked, so group and other special rows are
    ''' skipped. Any row whose noquahan is not zero is drawn in red.
    ''' </summary>
    Private Sub GridView1_RowCellStyle(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView1.RowCellStyle
        If e.RowHandle > -1 Then
            If GridView1.GetDataRow(e.RowHandle).Item("noquahan") <> 0 Then
                e.Appearance.ForeColor = Color.Red
            End If
        End If
    End Sub

    Private Sub GridView1_RowStyle(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GridView1.RowStyle

    End Sub

    ''' <summary>
    ''' The shortcuts act only while the matching button is enabled. The first test has no Shift
    ''' check, so Ctrl+Shift+F4 also closes the form.
    ''' </summary>
    Private Sub frmCongno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.Control And e.KeyCode = Keys.F4 Then
            If btnClose.Enabled = True Then
                btnClose_Click_1(sender, e)
            End If
            Exit Sub
        ElseIf e.Control And e.Shift And e.KeyCode = Keys.V Then
            If btnXem.Enabled = True Then
                btnXem_Click(sender, e)
            End If
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' All three radio handlers apply the same selection as the Load handler. Switching buttons
    ''' raises CheckedChanged on both the old and the new button, so the unit list can load twice.
    ''' </summary>
    Private Sub Rad_all_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Rad_all.CheckedChanged
        If Rad_dv.Checked Then
            Call Load_ComboBox("SELECT Madv,tenvt,Tendv From Don_vi where loaikh=1", cmbdon_vi, CnnKetoan, False)
        ElseIf Rad_kh.Checked Then
            Call Load_ComboBox("SELECT Madv,tenvt,Tendv From Don_vi where loaikh=0", cmbdon_vi, CnnKetoan, False)
        Else
            Call Load_ComboBox("SELECT Madv,tenvt,Tendv From Don_vi", cmbdon_vi, CnnKetoan, False)
        End If
    End Sub
    Private Sub Rad_kh_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Rad_kh.CheckedChanged
        If Rad_dv.Checked Then
            Call Load_ComboBox("SELECT Madv,tenvt,Tendv From Don_vi where loaikh=1", cmbdon_vi, CnnKetoan, False)
        ElseIf Rad_kh.Checked Then
            Call Load_ComboBox("SELECT Madv,tenvt,Tendv From Don_vi where loaikh=0", cmbdon_vi, CnnKetoan, False)
        Else
            Call Load_ComboBox("SELECT Madv,tenvt,Tendv From Don_vi ", cmbdon_vi, CnnKetoan, False)
        End If
    End Sub
    Private Sub Rad_dv_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Rad_dv.CheckedChanged
        If Rad_dv.Checked Then
            Call Load_ComboBox("SELECT Madv,tenvt,Tendv From Don_vi where loaikh=1", cmbdon_vi, CnnKetoan, False)
        ElseIf Rad_kh.Checked Then
            Call Load_ComboBox("SELECT Madv,tenvt,Tendv From Don_vi where loaikh=0", cmbdon_vi, CnnKetoan, False)
        Else
            Call Load_ComboBox("SELECT Madv,tenvt,Tendv From Don_vi", cmbdon_vi, CnnKetoan, False)
        End If
    End Sub

    ''' <summary>
    ''' Loads the customers of the chosen unit, with apostrophes doubled inside the quoted code.
    ''' Clearing the unit leaves the previous customer list in place.
    ''' </summary>
    Private Sub cmbdon_vi_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbdon_vi.EditValueChanged
        If cmbdon_vi.EditValue <> "" Then
            Call Load_ComboBox("SELECT MaKh,TenKh From khach_hang where madv='" & Replace(cmbdon_vi.EditValue.ToString(), "'", "''") & "'", cmbkh, CnnKetoan, False)
        End If
    End Sub

    ''' <summary>
    ''' Builds a print document of the grid on A4 landscape and opens it in the preview window.
    ''' </summary>
    Private Sub btnExport_Click(sender As System.Object, e As System.EventArgs) Handles btnExport.Click
        Dim realComps As DevExpress.XtraPrinting.PrintableComponentLink
        realComps = New DevExpress.XtraPrinting.PrintableComponentLink(New DevExpress.XtraPrinting.PrintingSystem)

        realComps.Component = Me.grdCong_no
        realComps.PaperKind = Drawing.Printing.PaperKind.A4
        realComps.Landscape = True
        realComps.CreateDocument()
        realComps.ShowPreview()
    End Sub

    ''' <summary>
    ''' When checked, the grid merges adjacent cells that hold equal values.
    ''' </summary>
    Private Sub chkXemTheoNhom_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkXemTheoNhom.CheckedChanged
        GridView1.OptionsView.AllowCellMerge = chkXemTheoNhom.Checked
    End Sub
End Class
