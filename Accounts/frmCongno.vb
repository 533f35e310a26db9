' Shows each partner's debt balance as of a chosen date. Load_Data runs the stored procedure
' sp_Tonno into dtbCongno. When a balance filter applies, it copies the matching rows into
' dtbSelect, binds the grid to whichever table is in use, and sums the totals into form fields.
' The print button reads those fields and tables, so every reload must pass through Load_Data. The
' radio buttons choose which of three partner tables, loaded once at startup, fills the partner
' combo. Handlers switch the application culture to en-US while they work and afterwards restore
' only the dd/MM/yyyy short date pattern.
Imports System.Data.SqlClient
Public Class frmCongno

    ''' <summary>
    ''' Holds the full procedure result for the life of the form. Load_Data clears and refills it on
    ''' each run, so the same table object keeps its columns.
    ''' </summary>
    Private dtbCongno As DataTable = New DataTable
    ''' <summary>
    ''' A schema copy of dtbCongno that Load_Data rebuilds on every run. It holds only the rows that
    ''' pass the filter, and it is the grid and report source whenever strFilter is not empty.
    ''' </summary>
    Private dtbSelect As DataTable
    Private dtvCongno As DataView
    Private foundClick As Boolean = True
    ''' <summary>
    ''' Row count and the three totals from the last Load_Data run. They are reset at its start and
    ''' passed to the report by btnIn_Click_1.
    ''' </summary>
    Private m As Int16
    Private Tongno, Tongtra, Tongton As Double
    ''' <summary>
    ''' The filter left by the last Load_Data run. btnIn_Click_1 reads it to choose between
    ''' dtbSelect and dtbCongno, matching what the grid shows.
    ''' </summary>
    Dim strFilter As String
    ''' <summary>
    ''' Partner lists filled once in Load: dtdv holds loaikh=1, dtdv2 holds loaikh=0 and dtdv1 holds
    ''' all partners. The radio handlers only rebind them, so later changes to Don_vi are not seen.
    ''' </summary>
    Dim dtdv, dtdv2, dtdv1 As New DataTable

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frmCongno_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lookup for cmbLoai. IDs 1 to 5 are the values that Load_Data maps to balance filters.
        Dim dtLoai As New DataTable
        Dim rowLoai(4) As DataRow
        Dim colIDloai As DataColumn = New DataColumn
        colIDloai.ColumnName = "ID"
        colIDloai.AllowDBNull = True
        colIDloai.DataType = Type.GetType("System.Double")
        dtLoai.Columns.Add(colIDloai)

        Dim colLoai As DataColumn = New DataColumn
        colLoai.ColumnName = "Điều kiện lọc"
        colLoai.AllowDBNull = True
        colLoai.DataType = Type.GetType("System.String")
        dtLoai.Columns.Add(colLoai)

        ' Each row is added first and then filled through Rows(index), which is the same row. The
        ' "1" in row 0 is stored as 1 because the column type is Double.
        rowLoai(0) = dtLoai.NewRow
        dtLoai.Rows.Add(rowLoai(0))
        dtLoai.Rows(0).Item(0) = "1"
        dtLoai.Rows(0).Item(1) = "Dương"

        rowLoai(1) = dtLoai.NewRow
        dtLoai.Rows.Add(rowLoai(1))
        dtLoai.Rows(1).Item(0) = 2
        dtLoai.Rows(1).Item(1) = "Âm"


        rowLoai(2) = dtLoai.NewRow
        dtLoai.Rows.Add(rowLoai(2))
        dtLoai.Rows(2).Item(0) = 3
        dtLoai.Rows(2).Item(1) = "Bằng không"


        rowLoai(3) = dtLoai.NewRow
        dtLoai.Rows.Add(rowLoai(3))
        dtLoai.Rows(3).Item(0) = 4
        dtLoai.Rows(3).Item(1) = "Tất cả"

        rowLoai(4) = dtLoai.NewRow
        dtLoai.Rows.Add(rowLoai(4))
        dtLoai.Rows(4).Item(0) = 5
        dtLoai.Rows(4).Item(1) = "Khác không"

        Load_ComboBox("SELECT Macap,Tencap From Tb_cap_khachhang ", cmbCapkh, CnnKetoan, False)
        dtdv = Load_DataTable("SELECT madv,tenvt,tendv,tel From Don_vi where loaikh=1", CnnKetoan)
        dtdv2 = Load_DataTable("SELECT madv,tenvt,tendv,tel From Don_vi where loaikh=0", CnnKetoan)
        dtdv1 = Load_DataTable("SELECT madv,tenvt,tendv,tel From Don_vi", CnnKetoan)
        ' Uses the same radio rule as the three CheckedChanged handlers, so the first partner list
        ' matches the starting radio state.
        If Rad_dv.Checked = True Then
            Load_scbobox(dtdv, scbodvi, "madv", "tendv")
        ElseIf Rad_kh.Checked = True Then
            Load_scbobox(dtdv2, scbodvi, "madv", "tendv")
        Else
            Load_scbobox(dtdv1, scbodvi, "madv", "tendv")
        End If

        ' With no partner selected, Load_Data sends "" for @Madv.
        scbodvi.EditValue = ""
        cmbLoai.Properties.DataSource = dtLoai
        cmbLoai.Properties.ValueMember = dtLoai.Columns(0).ColumnName
        cmbLoai.Properties.DisplayMember = dtLoai.Columns(1).ColumnName

        ' The first load skips Xetngay, so the starting date is not raised to the ket_chuyen date.
        dtpNgay.DateTime = NgaySVr()
        Load_Data()
        ' Load_Data leaves the culture as en-US. This puts the short pattern back to dd/MM/yyyy,
        ' as Load_Data itself does at its end.
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
        ' This hides loai from the grid and the export, but the field stays in the table for
        ' RowStyle. Me.colloai: the local colLoai of this Sub is a DataColumn.
        GridView1.Columns.Remove(Me.colloai)
    End Sub
    ''' <summary>
    ''' Order matters: the totals are reset, the procedure is run, strFilter is chosen from cmbLoai,
    ''' rows are copied and summed, and then the text boxes are written.
    ''' </summary>
    Private Sub Load_Data()
        ' Xử lý định dạng date


        Dim usCulture As New System.Globalization.CultureInfo("en-US")
        ' The culture stays en-US after this method; only the short date pattern is restored at
        ' its end.
        System.Windows.Forms.Application.CurrentCulture = usCulture
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern() = "MM/dd/yyyy"

        ' us culture.
        Tongno = 0
        ' Resetting the totals stops repeated loads from adding onto the previous results.
        Tongtra = 0
        Tongton = 0
        m = 0
        Dim dr As DataRow
        Dim i As Int16
        Dim mycm As New SqlCommand
        mycm.CommandText = "sp_Tonno"
        mycm.CommandType = CommandType.StoredProcedure
        mycm.Connection = CnnKetoan
        mycm.CommandTimeout = 1000000
        mycm.Parameters.Add("@denngay", SqlDbType.DateTime)
        mycm.Parameters("@denngay").Value = dtpNgay.DateTime
        mycm.Parameters.Add("@Madv", SqlDbType.NVarChar)
        ' A VB comparison of Nothing with "" is True, so an unset combo also sends "".
        mycm.Parameters("@Madv").Value = IIf(scbodvi.EditValue = "", "", scbodvi.EditValue)
        mycm.Parameters.Add("@Capkh", SqlDbType.Int)
        ' With no level chosen, 0 is sent.
        mycm.Parameters("@Capkh").Value = IIf(cmbCapkh.EditValue Is Nothing, 0, cmbCapkh.EditValue)
        mycm.Parameters.Add("@loaikh", SqlDbType.Bit)
        ' True, False and DBNull follow the same three-way split as the loaikh=1, loaikh=0 and
        ' all-partner lists.
        If Rad_dv.Checked = True Then
            mycm.Parameters("@loaikh").Value = True
        ElseIf Rad_kh.Checked = True Then
            mycm.Parameters("@loaikh").Value = False
        Else
            mycm.Parameters("@loaikh").Value = DBNull.Value
        End If

        ' Clear keeps the columns from the previous Fill, so Fill adds rows into the existing
        ' schema.
        dtbCongno.Clear()
        Dim da As New SqlDataAdapter(mycm)
        da.Fill(dtbCongno)
        dtbSelect = dtbCongno.Clone
        dtbSelect.Rows.Clear()
        ' An empty balance filter (first load, or cleared with F2 or Delete) goes back to 1
        ' (positive balances) before the rows are filtered, so the combo and the grid agree.
        If cmbLoai.EditValue Is Nothing OrElse cmbLoai.EditValue.ToString() = "" Then cmbLoai.EditValue = 1
        ' Maps 1 to Tonno>0, 2 to Tonno<0, 3 to Tonno=0, 4 to no filter and 5 to Tonno<>0. Any
        ' other value leaves strFilter as it was on the last run.
        If cmbLoai.EditValue = 1 Then
            strFilter = "Tonno>0"
        ElseIf cmbLoai.EditValue = 2 Then
            strFilter = "Tonno<0"
        ElseIf cmbLoai.EditValue = 3 Then
            strFilter = "Tonno=0"
        ElseIf cmbLoai.EditValue = 4 Then
            strFilter = ""
        ElseIf cmbLoai.EditValue = 5 Then
            strFilter = "Tonno<>0"
        End If

        If strFilter <> "" Then

            ' Select returns the matches sorted by Madv descending. ImportRow copies them into
            ' dtbSelect, so the grid works on copies, not on dtbCongno rows.
            Dim foundRows As System.Data.DataRow() = dtbCongno.Select(strFilter, "Madv Desc")
            Dim temp As System.Data.DataRow
            For Each temp In foundRows
                dr = temp
                dtbSelect.ImportRow(CType(dr, System.Data.DataRow))
            Next ' Tinh giá tri tong ton no
            grdCong_no.DataSource = dtbSelect
            dtvCongno = dtbSelect.DefaultView
            ' The sums run over the bound table. For example, rows with Tonno 500 and -200 under
            ' filter 4 give Tongton 300 and m 2.
            For i = 0 To dtbSelect.Rows.Count - 1
                Tongno = Tongno + dtbSelect.Rows(i).Item("Tongno")
                Tongtra = Tongtra + dtbSelect.Rows(i).Item("Tongtra")
                Tongton = Tongton + dtbSelect.Rows(i).Item("Tonno")
                m = m + 1
            Next

        Else
            grdCong_no.DataSource = dtbCongno
            dtvCongno = dtbCongno.DefaultView
            For i = 0 To dtbCongno.Rows.Count - 1
                Tongno = Tongno + dtbCongno.Rows(i).Item("Tongno")
                Tongtra = Tongtra + dtbCongno.Rows(i).Item("Tongtra")
                Tongton = Tongton + dtbCongno.Rows(i).Item("Tonno")
                m = m + 1
            Next
        End If
        ' The "###,###" format groups thousands, so 1234567 shows as 1,234,567. A total of 0 shows
        ' as an empty box.
        TextTongno.Text = Format(Val(Tongno), "###,###")
        TextTongtra.Text = Format(Val(Tongtra), "###,###")
        TextTonno.Text = Format(Val(Tongton), "###,###")
        TextTongKH.Text = m
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern() = "dd/MM/yyyy"
    End Sub
    Private Sub btnClose_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Reloads first so the report receives fresh totals and tables. The header fields come from
    ''' the first row of Ten_menu_baocao, which must have at least one row.
    ''' </summary>
    Private Sub btnIn_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIn.Click
        Xetngay()
        Load_Data()

        Dim usCulture As New System.Globalization.CultureInfo("en-US")
        System.Windows.Forms.Application.CurrentCulture = usCulture
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern() = "MM/dd/yyyy"
        ' us culture.
        Dim frm As New frmShowReport
        Dim dtb As DataTable
        dtb = Load_DataTable("Select * from Ten_menu_baocao", CnnKetoan)
        frm.strMadv = dtb.Rows(0)("Tenct")
        frm.strMakh = dtb.Rows(0)("Diachi")
        frm.Paraval1 = dtb.Rows(0)("Tel")
        frm.Paraval2 = dtb.Rows(0)("Web")
        frm.strBC = frmShowReport.TenBc.CongNo
        If strFilter <> "" Then
            ' Uses the same test as Load_Data, so the report prints exactly the rows shown in the
            ' grid.
            frm.dtb = dtbSelect
        Else
            frm.dtb = dtbCongno
        End If
        ' The titles swap under the same rule as the captions in btnXem_Click, keeping the report
        ' labels in step with the grid.
        If Rad_dv.Checked = True Then
            frm.title1 = "Tổng trả"
            frm.title2 = "Tổng nợ"
        Else
            frm.title1 = "Tổng nợ"
            frm.title2 = "Tổng trả"
        End If
        frm.DoanhSo = Tongno
        frm.fNobandau = Tongtra

        frm.Paraval3 = Tongton
        frm.Dngay = dtpNgay.EditValue
        frm.Paraval4 = m

        frm.Show()
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern() = "dd/MM/yyyy"
    End Sub
    ''' <summary>
    ''' Opens the detail screen for the focused grid row. TuNgay is the first day of the month of
    ''' dtpNgay, so 15/03 gives 01/03.
    ''' </summary>
    Private Sub grdCong_no_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdCong_no.DoubleClick
        Dim usCulture As New System.Globalization.CultureInfo("en-US")
        System.Windows.Forms.Application.CurrentCulture = usCulture
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern() = "MM/dd/yyyy"
        ' us culture.
        Dim frm As New frmcongno_TH_Donvi
        frm.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        frm.Top = 50
        frm.Left = 215
        frm.ncc = Rad_dv.Checked
        Dim dataR As DataRowView
        dataR = GridView1.GetRow(GridView1.FocusedRowHandle)
        ' When no row is focused, nothing opens and only the date pattern is reset.
        If Not dataR Is Nothing Then
            If GridView1.FocusedRowHandle <> -999999 Then
                If Not dataR.IsNew Then
                    frm.strMadv = dataR("Madv")
                    frm.Ngay = dtpNgay.DateTime
                    frm.TuNgay = New Date(dtpNgay.DateTime.Year, dtpNgay.DateTime.Month, 1)
                End If
            End If

            Dim f As Form
            For Each f In Me.OwnedForms
                If f.Name = frm.Name Then
                    f.Activate()
                    ' The short date pattern is reset before leaving. The new frm is dropped and
                    ' the open detail screen keeps its old partner.
                    System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern() = "dd/MM/yyyy"
                    Exit Sub
                End If
            Next

            ' Ownership lets the loop above find this screen on the next double-click, so only one
            ' of its kind stays open.
            Me.AddOwnedForm(frm)
            frm.Show()
        End If
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern() = "dd/MM/yyyy"
    End Sub
    ''' <summary>
    ''' Reloads, then swaps the grid captions and labels by the Rad_dv state, under the same rule
    ''' btnIn_Click_1 uses for the report titles.
    ''' </summary>
    Private Sub btnXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXem.Click
        Xetngay()
        Load_Data()
        If Rad_dv.Checked = True Then
            GridColumn3.Caption = "Tổng trả"
            GridColumn4.Caption = "Tổng nợ"
            Label6.Text = "Tổng trả"
            Label5.Text = "Tổng nợ"
        Else
            GridColumn3.Caption = "Tổng nợ"
            GridColumn4.Caption = "Tổng trả"
            Label6.Text = "Tổng nợ"
            Label5.Text = "Tổng trả"
        End If

    End Sub
    Private Sub cmbdon_vi_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbdon_vi.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Delete Then cmbdon_vi.EditValue = ""
    End Sub

    Private Sub dtpNgay_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpNgay.KeyDown
        ' Clearing the date makes Xetngay, on the next reload, set it to the ket_chuyen date.
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Delete Then dtpNgay.EditValue = ""
    End Sub

    Private Sub cmbLoai_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbLoai.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Delete Then cmbLoai.EditValue = ""
    End Sub

    ''' <summary>
    ''' Enter reloads and then moves focus along the chain dtpNgay, cmbLoai, cmbdon_vi, btnXem.
    ''' </summary>
    Private Sub cmbLoai_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbLoai.KeyUp
        If e.KeyCode = Keys.Enter Then
            Xetngay()
            Load_Data()
            cmbdon_vi.Focus()
        End If
    End Sub

    Private Sub dtpNgay_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpNgay.KeyUp
        If e.KeyCode = Keys.Enter Then
            cmbLoai.Focus()
            Xetngay()
            Load_Data()
        End If
    End Sub
    ''' <summary>
    ''' Reads ngayketchuyen from the first ket_chuyen row, which must exist. An empty date, or a
    ''' date before it, is raised to it. For example, if ngayketchuyen is 1 January and the picker
    ''' shows 15 December of the year before, the picker becomes 1 January.
    ''' </summary>
    Private Sub Xetngay()
        Dim dtb As DataTable
        Dim ngayketchuyen As Date
        dtb = Load_DataTable("select * from ket_chuyen", CnnKetoan)
        ngayketchuyen = dtb.Rows(0).Item("ngayketchuyen")
        If dtpNgay.Text = "" Or dtpNgay.DateTime.Date < ngayketchuyen.Date Then dtpNgay.DateTime = ngayketchuyen.Date
    End Sub
    Private Sub cmbdon_vi_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbdon_vi.KeyUp
        If e.KeyCode = Keys.Enter Then
            Xetngay()
            Load_Data()
            btnXem.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Rows whose loai is above 0 are drawn in red. The handle test skips negative handles, which
    ''' point to no data row. loai stays in the table after its grid column is removed in Load.
    ''' </summary>
    Private Sub GridView1_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GridView1.RowStyle
        If e.RowHandle > -1 Then
            If GridView1.GetDataRow(e.RowHandle).Item("loai") > 0 Then
                e.Appearance.ForeColor = Color.Red
            End If
        End If

    End Sub
    Private Sub frmCongno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' In VB, = binds tighter than And, so each test is Control And (KeyCode = key). A shortcut
        ' runs its handler only when that button is enabled.
        If e.Control And e.KeyCode = Keys.P Then
            If btnIn.Enabled Then btnIn_Click_1(sender, e)
        ElseIf e.Control And e.KeyCode = Keys.F4 Then
            If btnClose.Enabled Then btnClose_Click_1(sender, e)
        ElseIf e.Control And e.Shift And e.KeyCode = Keys.V Then
            If btnXem.Enabled Then btnXem_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Previews the grid as it is displayed, on landscape A4, so the loai column removed in Load is
    ''' left out.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Dim link As New DevExpress.XtraPrinting.PrintableComponentLink(New DevExpress.XtraPrinting.PrintingSystem)
        link.Component = grdCong_no
        link.PaperKind = System.Drawing.Printing.PaperKind.A4
        link.Landscape = True
        link.CreateDocument()
        link.ShowPreview()
    End Sub

    ''' <summary>
    ''' The three radio handlers are identical, and the combo list depends only on which radio is
    ''' checked when a handler runs. The current scbodvi selection is not cleared.
    ''' </summary>
    Private Sub Rad_all_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rad_all.CheckedChanged
        If Rad_dv.Checked = True Then
            Load_scbobox(dtdv, scbodvi, "madv", "tendv")
        ElseIf Rad_kh.Checked = True Then
            Load_scbobox(dtdv2, scbodvi, "madv", "tendv")
        Else
            Load_scbobox(dtdv1, scbodvi, "madv", "tendv")
        End If
    End Sub

    Private Sub Rad_kh_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rad_kh.CheckedChanged
        If Rad_dv.Checked = True Then
            Load_scbobox(dtdv, scbodvi, "madv", "tendv")
        ElseIf Rad_kh.Checked = True Then
            Load_scbobox(dtdv2, scbodvi, "madv", "tendv")
        Else
            Load_scbobox(dtdv1, scbodvi, "madv", "tendv")
        End If
    End Sub

    Private Sub Rad_dv_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rad_dv.CheckedChanged
        If Rad_dv.Checked = True Then
            Load_scbobox(dtdv, scbodvi, "madv", "tendv")
        ElseIf Rad_kh.Checked = True Then
            Load_scbobox(dtdv2, scbodvi, "madv", "tendv")
        Else
            Load_scbobox(dtdv1, scbodvi, "madv", "tendv")
        End If
    End Sub

    Private Sub scbodvi_UpdateDisplayFilter(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.DisplayFilterEventArgs) Handles scbodvi.UpdateDisplayFilter
        If e.FilterText <> String.Empty Then
            ' Chr(34) is a double quote, so typing ab becomes "ab". Empty text is left as it is.
            e.FilterText = Chr(34) + e.FilterText + Chr(34)
        End If
    End Sub

End Class
