' Shows goods issued and received over a date range in two grids, filtered by optional combo
' selections. On load it fills the filter combos, sets both dates from NgaySVr and calls loaddata.
' loaddata runs Xuat and then nhap; each one fetches rows through a stored procedure, sums the
' quantity and amount columns into total boxes, and binds the table to its grid. Both fetches
' switch the application culture to en-US with a month-first short date while they work, then
' switch the pattern back to day-first. Double-clicking a row opens or activates an owned
' frmTheKho_HANGNGAY form, and the two print buttons preview a grid with a header drawn by a
' handler.
Imports DevExpress.XtraPrinting
Imports System.Drawing.Printing

Public Class FRM_QLNHAPXUATHANGNGAY
    ''' <summary>
    ''' Table bound to GridControl2, the issue grid; each Xuat call replaces it.
    ''' </summary>
    Dim dtbxuat As New DataTable
    Private Sub FRM_QLNHAPXUATHANGNGAY_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both grids show Soluong with the shared number format that GetFormatNumber returns.
        GridView1.Columns("Soluong").DisplayFormat.FormatString = GetFormatNumber()
        GridView2.Columns("Soluong").DisplayFormat.FormatString = GetFormatNumber()
        ' Both bounds start at the same NgaySVr value, so the first load covers a single-day
        ' range.
        date_tungay.DateTime = NgaySVr()
        Date_denngay.DateTime = NgaySVr()
        Load_ComboBox("Select Manhom,Tennhom from nhom_sp order by tennhom ", CmbManhom, CnnKetoan, False)
        Load_ComboBox("SELECT Username,Hoten From Nguoi_su_dung order by Hoten", cmbNguoimuaban, CnnKetoan, True)
        Load_ComboBox("SELECT Madv,tenvt,Tendv From Don_vi order by tenvt,Tendv", cmbDon_vi, CnnKetoan, False)
        Load_ComboBox("SELECT MaXn,Tenloai From DM_Xuat_nhap order by Tenloai", cmb_LoaiXN, CnnKetoan, False)
        date_tungay.Enabled = True
        Date_denngay.Enabled = True
        ' The filter combos have no selection yet, so the fetches send "" for every filter on this
        ' first load.
        loaddata()
    End Sub
    ''' <summary>
    ''' Runs Xuat first and then nhap; both read the same date and filter controls, so one click
    ''' refreshes both grids consistently.
    ''' </summary>
    Sub loaddata()

        Xuat()
        Nhap()

    End Sub
    ''' <summary>
    ''' Table bound to GridControl1, the receipt grid; each nhap call replaces it.
    ''' </summary>
    Private dtb As New DataTable
    Private Sub nhap()
        Dim LinPhu As Integer
        Dim giatri, ThanhtienN As Double
        Dim soluongN As Integer
        Dim culture As New System.Globalization.CultureInfo("en-US")
        ' The application culture becomes a new en-US instance; the pattern line below changes
        ' that instance. Only the pattern is set back at the end, so the culture stays en-US with
        ' a day-first short date.
        System.Windows.Forms.Application.CurrentCulture = culture
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        ' The old table is emptied before the variable is pointed at the new table from
        ' GetDataTable.
        dtb.Clear()


        ' True goes to @Loai, so this grid gets the rows for Loai = 1.
        dtb = GetDataTable(True)
        LinPhu = 0
        Dim soluongN_Tong As Integer = 0
        Dim ThanhtienN_TOng As Double = 0
        For I As Integer = 0 To dtb.Rows.Count - 1
            ' Soluong adds into an Integer and Thanhtien into a Double; for example, rows with
            ' Soluong 3 and 5 give a total of 8.
            soluongN_Tong += dtb.Rows.Item(I)("Soluong")
            ThanhtienN_TOng += dtb.Rows.Item(I)("Thanhtien")
            ' LinPhu counts the rows, so txtTongsoN shows the line count, not a quantity.
            LinPhu = LinPhu + 1
        Next


        ' Under en-US, "###,###" turns 1234567 into "1,234,567" and rounds 1234.6 to "1,235". A
        ' total of zero gives an empty box rather than "0".
        txtTongsoN.Text = Format(LinPhu, "###,###")
        txtTongsoluongN.Text = Format(soluongN_Tong, "###,###")
        TxtThanhtiennhap.Text = Format(ThanhtienN_TOng, "###,###")
        GridControl1.DataSource = dtb
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
    End Sub

    ''' <summary>
    ''' Works like nhap for the issue grid, fetching through GetDataTableX and filling the X total
    ''' boxes and GridControl2.
    ''' </summary>
    Private Sub Xuat()
        Dim LinPhu As Integer, giatri, ThanhtienN As Double
        Dim soluongN As Integer
        Dim culture As New System.Globalization.CultureInfo("en-US")
        System.Windows.Forms.Application.CurrentCulture = culture
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"

        dtbxuat.Clear()


        dtbxuat = GetDataTableX()
        LinPhu = 0

        Dim SLX As Integer = 0
        Dim ThanhtienX As Double = 0
        For I As Integer = 0 To dtbxuat.Rows.Count - 1
            SLX += dtbxuat.Rows.Item(I)("Soluong")
            ThanhtienX += dtbxuat.Rows.Item(I)("Thanhtien")
            LinPhu = LinPhu + 1
        Next


        txtTongsoX.Text = Format(LinPhu, "###,###")
        txtTongsoluongX.Text = Format(SLX, "###,###")
        TxtThanhtienxuat.Text = Format(ThanhtienX, "###,###")
        GridControl2.DataSource = dtbxuat
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
    End Sub

    Function GetDataTable(ByVal loai As Boolean) As DataTable
        Dim culture As New System.Globalization.CultureInfo("en-US")
        System.Windows.Forms.Application.CurrentCulture = culture
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        Dim sCon As New SqlClient.SqlCommand
        Dim sAda As SqlClient.SqlDataAdapter
        Dim sTab As DataTable
        sCon.CommandText = "sp_TkXuatNhapSp"
        sCon.CommandType = CommandType.StoredProcedure
        sCon.Connection = CnnKetoan
        sCon.Parameters.Add("@tungay", SqlDbType.DateTime)
        sCon.Parameters("@tungay").Value = date_tungay.DateTime
        sCon.Parameters.Add("@denngay", SqlDbType.DateTime)
        sCon.Parameters("@denngay").Value = Date_denngay.DateTime
        sCon.Parameters.Add("@Loai", SqlDbType.Bit)
        sCon.Parameters("@Loai").Value = loai
        sCon.Parameters.Add("@Nhomsp", SqlDbType.NVarChar)
        ' In VB, "" = Nothing is True, so a combo that is empty or cleared to "" by its KeyUp
        ' handler sends "". IIf evaluates both branches before it picks one.
        sCon.Parameters("@Nhomsp").Value = IIf(CmbManhom.EditValue = Nothing, "", CmbManhom.EditValue)
        sCon.Parameters.Add("@Nhanvien", SqlDbType.NVarChar)
        sCon.Parameters("@Nhanvien").Value = IIf(cmbNguoimuaban.EditValue = Nothing, "", cmbNguoimuaban.EditValue)
        sCon.Parameters.Add("@MaXN", SqlDbType.NVarChar)
        sCon.Parameters("@MaXN").Value = IIf(cmb_LoaiXN.EditValue = Nothing, "", cmb_LoaiXN.EditValue)
        sCon.Parameters.Add("@donvi", SqlDbType.NVarChar)
        sCon.Parameters("@donvi").Value = IIf(cmbDon_vi.EditValue = Nothing, "", cmbDon_vi.EditValue)
        sCon.Parameters.Add("@Makh", SqlDbType.NVarChar)
        sCon.Parameters("@Makh").Value = IIf(cmbKhach_hang.EditValue = Nothing, "", cmbKhach_hang.EditValue)

        ' Only this query sends the _TenNhom_TenSp flag; GetDataTableX does not.
        sCon.Parameters.Add("@TenNhom_TenSp", SqlDbType.Bit)
        sCon.Parameters("@TenNhom_TenSp").Value = _TenNhom_TenSp

        sTab = New DataTable
        sAda = New SqlClient.SqlDataAdapter(sCon)
        sAda.Fill(sTab)
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
        Return sTab
    End Function
    Function GetDataTableX() As DataTable

        Dim culture As New System.Globalization.CultureInfo("en-US")
        System.Windows.Forms.Application.CurrentCulture = culture
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        Dim sCon As New SqlClient.SqlCommand
        Dim sAda As SqlClient.SqlDataAdapter
        Dim sTab As DataTable
        sCon.CommandText = "sp_TkXuatSp_Donvi"
        sCon.CommandType = CommandType.StoredProcedure
        sCon.Connection = CnnKetoan
        sCon.Parameters.Add("@tungay", SqlDbType.DateTime)
        sCon.Parameters("@tungay").Value = date_tungay.DateTime
        sCon.Parameters.Add("@denngay", SqlDbType.DateTime)
        sCon.Parameters("@denngay").Value = Date_denngay.DateTime
        sCon.Parameters.Add("@Nhomsp", SqlDbType.NVarChar)
        sCon.Parameters("@Nhomsp").Value = IIf(CmbManhom.EditValue = Nothing, "", CmbManhom.EditValue)
        sCon.Parameters.Add("@Nhanvien", SqlDbType.NVarChar)
        sCon.Parameters("@Nhanvien").Value = IIf(cmbNguoimuaban.EditValue = Nothing, "", cmbNguoimuaban.EditValue)
        sCon.Parameters.Add("@MaXN", SqlDbType.NVarChar)
        sCon.Parameters("@MaXN").Value = IIf(cmb_LoaiXN.EditValue = Nothing, "", cmb_LoaiXN.EditValue)
        sCon.Parameters.Add("@donvi", SqlDbType.NVarChar)
        sCon.Parameters("@donvi").Value = IIf(cmbDon_vi.EditValue = Nothing, "", cmbDon_vi.EditValue)
        sCon.Parameters.Add("@Makh", SqlDbType.NVarChar)
        sCon.Parameters("@Makh").Value = IIf(cmbKhach_hang.EditValue = Nothing, "", cmbKhach_hang.EditValue)
        sTab = New DataTable
        sAda = New SqlClient.SqlDataAdapter(sCon)
        sAda.Fill(sTab)
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
        Return sTab
    End Function
    ''' <summary>
    ''' Reloads both grids with the current dates and filters.
    ''' </summary>
    Private Sub BtnXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnXem.Click
        loaddata()
    End Sub

    Private Sub CmbManhom_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbManhom.KeyUp
        ' F2 or Delete clears the filter to "", which the fetches then send as an empty string.
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Delete Then
            CmbManhom.EditValue = ""
        End If
    End Sub

    Private Sub cmbNguoimuaban_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbNguoimuaban.KeyUp
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Delete Then
            cmbNguoimuaban.EditValue = ""
        End If
    End Sub

    Private Sub cmbDon_vi_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDon_vi.EditValueChanged
        ' The customer list follows the selected unit. Appending "" turns Nothing into an empty
        ' string, and doubling single quotes keeps the N'...' literal intact, so clearing the unit
        ' reloads the list with Madv = N''.
        Load_ComboBox("SELECT Makh,TenKh From Khach_hang where Madv =N'" & (cmbDon_vi.EditValue & "").Replace("'", "''") & "'", cmbKhach_hang, CnnKetoan, False)
    End Sub


    Private Sub cmb_LoaiXN_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_LoaiXN.KeyUp
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Delete Then
            cmb_LoaiXN.EditValue = ""
        End If
    End Sub


    Private Sub cmbDon_vi_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbDon_vi.KeyUp
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Delete Then
            cmbDon_vi.EditValue = ""
        End If
    End Sub

    Private Sub cmbKhach_hang_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKhach_hang.KeyUp
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Delete Then
            cmbKhach_hang.EditValue = ""
        End If
    End Sub

    ''' <summary>
    ''' Previews the issue grid on landscape A4 with the title header that
    ''' Link_CreateMarginalHeaderArea draws.
    ''' </summary>
    Private Sub btnInTKXuat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInTKXuat.Click
        Dim link As DevExpress.XtraPrinting.PrintableComponentLink = New DevExpress.XtraPrinting.PrintableComponentLink(New DevExpress.XtraPrinting.PrintingSystem())
        link.Component = GridControl2
        AddHandler link.CreateMarginalHeaderArea, AddressOf Link_CreateMarginalHeaderArea
        link.PaperKind = PaperKind.A4
        link.Landscape = True
        link.CreateDocument()
        link.ShowPreview()

    End Sub

    ''' <summary>
    ''' Draws two bricks in the page header: a centred 17-point title and, below it, the date range.
    ''' The dates are formatted explicitly as dd/MM/yyyy, so the printed range does not depend on
    ''' the current culture.
    ''' </summary>
    Public Sub Link_CreateMarginalHeaderArea(ByVal sender As Object, ByVal e As DevExpress.XtraPrinting.CreateAreaEventArgs)
        Dim pageInfoBrick() As DevExpress.XtraPrinting.PageInfoBrick = New DevExpress.XtraPrinting.PageInfoBrick(1) {}
        pageInfoBrick(0) = e.Graph.DrawPageInfo(DevExpress.XtraPrinting.PageInfo.None, "THỐNG KÊ XUẤT HÀNG", Color.DarkBlue, New RectangleF(0, 0, 500, 35), DevExpress.XtraPrinting.BorderSide.None)
        pageInfoBrick(1) = e.Graph.DrawPageInfo(DevExpress.XtraPrinting.PageInfo.None, "Từ ngày " & CDate(date_tungay.DateTime).ToString("dd/MM/yyyy") & " đến ngày " & CDate(Date_denngay.DateTime).ToString("dd/MM/yyyy") & "", Color.DarkBlue, New RectangleF(0, 0, 100, 20), DevExpress.XtraPrinting.BorderSide.None)
        With pageInfoBrick(0)
            .LineAlignment = DevExpress.XtraPrinting.BrickAlignment.Center
            .Alignment = DevExpress.XtraPrinting.BrickAlignment.Center
            .AutoWidth = True
            .Font = New System.Drawing.Font("Arial", 17)
        End With
        With pageInfoBrick(1)
            .LineAlignment = DevExpress.XtraPrinting.BrickAlignment.Far
            .Alignment = DevExpress.XtraPrinting.BrickAlignment.Center
            .AutoWidth = True
        End With
    End Sub

    Private Sub GridControl1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridControl1.DoubleClick
        Dim rowCur As DataRowView
        Dim frm As New frmTheKho_HANGNGAY
        ' Reads the focused row as a DataRowView. strMasp is set only when a row object exists and
        ' the handle is not -999999; otherwise the form opens without a product code.
        rowCur = CType(GridView1.GetRow(GridView1.FocusedRowHandle), DataRowView)
        If rowCur IsNot Nothing Then
            If GridView1.FocusedRowHandle <> -999999 Then
                frm.strMasp = rowCur.Item("Masp")
            End If

        End If
        ' DenNgay gets only the date part of the end bound, while TuNgay gets the raw EditValue of
        ' the start control.
        frm.DenNgay = Date_denngay.DateTime.Date
        frm.TuNgay = date_tungay.EditValue
        ' Loaiphieu is 1 for the receipt grid, which is filled with @Loai True; the issue grid
        ' handler below sets 0.
        frm.Loaiphieu = 1

        ' If an owned form with the same Name is already open, it is only activated. The new frm
        ' with this row's values is never shown, so the open form keeps its earlier product and
        ' dates.
        For Each f As Form In Me.OwnedForms()
            If f.Name = frm.Name Then
                f.Activate()
                Return
            End If
        Next
        AddOwnedForm(frm)
        frm.Show()
    End Sub

    Private Sub GridControl2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridControl2.DoubleClick
        Dim rowCur As DataRowView
        Dim frm As New frmTheKho_HANGNGAY
        ' Same flow as GridControl1_DoubleClick, but reads GridView2 and sets Loaiphieu to 0.
        rowCur = CType(GridView2.GetRow(GridView2.FocusedRowHandle), DataRowView)
        If rowCur IsNot Nothing Then
            If GridView2.FocusedRowHandle <> -999999 Then
                frm.strMasp = rowCur.Item("Masp")
            End If

        End If
        frm.DenNgay = Date_denngay.DateTime.Date
        frm.TuNgay = date_tungay.EditValue
        frm.Loaiphieu = 0

        For Each f As Form In Me.OwnedForms()
            If f.Name = frm.Name Then
                f.Activate()
                Return
            End If
        Next
        AddOwnedForm(frm)
        frm.Show()
    End Sub

    Private Sub FRM_QLNHAPXUATHANGNGAY_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Ctrl+F4 closes the form. Ctrl+Shift+V reloads the data, but only while BtnXem is
        ' enabled.
        If e.Control And e.KeyCode = Keys.F4 Then
            Me.Close()
        ElseIf e.Control And e.Shift And e.KeyCode = Keys.V Then
            If BtnXem.Enabled = True Then
                BtnXem_Click(sender, e)
            End If
        End If
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Previews the receipt grid on portrait A4 with the header from
    ''' Link_CreateMarginalHeaderArea2.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Dim link As DevExpress.XtraPrinting.PrintableComponentLink = New DevExpress.XtraPrinting.PrintableComponentLink(New DevExpress.XtraPrinting.PrintingSystem())
        link.Component = GridControl1
        AddHandler link.CreateMarginalHeaderArea, AddressOf Link_CreateMarginalHeaderArea2

        link.PaperKind = PaperKind.A4
        link.Landscape = False
        link.CreateDocument()
        link.ShowPreview()
    End Sub

    ''' <summary>
    ''' Builds the same two-brick layout as Link_CreateMarginalHeaderArea, with the receipt title in
    ''' place of the issue title.
    ''' </summary>
    Public Sub Link_CreateMarginalHeaderArea2(ByVal sender As Object, ByVal e As DevExpress.XtraPrinting.CreateAreaEventArgs)
        Dim pageInfoBrick() As DevExpress.XtraPrinting.PageInfoBrick = New DevExpress.XtraPrinting.PageInfoBrick(1) {}
        pageInfoBrick(0) = e.Graph.DrawPageInfo(DevExpress.XtraPrinting.PageInfo.None, "THỐNG KÊ NHẬP HÀNG", Color.DarkBlue, New RectangleF(0, 0, 500, 35), DevExpress.XtraPrinting.BorderSide.None)
        pageInfoBrick(1) = e.Graph.DrawPageInfo(DevExpress.XtraPrinting.PageInfo.None, "Từ ngày " & CDate(date_tungay.DateTime).ToString("dd/MM/yyyy") & " đến ngày " & CDate(Date_denngay.DateTime).ToString("dd/MM/yyyy") & "", Color.DarkBlue, New RectangleF(0, 0, 100, 20), DevExpress.XtraPrinting.BorderSide.None)
        With pageInfoBrick(0)
            .LineAlignment = DevExpress.XtraPrinting.BrickAlignment.Center
            .Alignment = DevExpress.XtraPrinting.BrickAlignment.Center
            .AutoWidth = True
            .Font = New System.Drawing.Font("Arial", 17)
        End With
        With pageInfoBrick(1)
            .LineAlignment = DevExpress.XtraPrinting.BrickAlignment.Far
            .Alignment = DevExpress.XtraPrinting.BrickAlignment.Center
            .AutoWidth = True
        End With
    End Sub


End Class
