''' <summary>
''' Shows a stock summary per product (opening stock, quantity in, quantity out, closing stock) for
''' a date range, optionally narrowed to one warehouse and one product group, and marks rows at or
''' below their minimum stock in red. Load sets number formats, the culture, the default dates and
''' the two lookups, then runs Thongke, which fills the shared dt table that feeds the grid. The
''' warehouse code used by that last query is kept in makhoDaXem, and btnin_Click later uses it to
''' write each listed row's unit price back to Ton_kho. Double-clicking a row opens the stock card
''' for that product, and Export previews the grid with a printed header.
''' </summary>
Public Class FRM_TKTONKHO_XN
    Dim dt As DataTable
    Dim dtv As DataView
    ''' <summary>
    ''' Set by Thongke from the warehouse combo, so the price update in btnin_Click hits the
    ''' warehouse the grid was loaded for even if the combo has changed since.
    ''' </summary>
    Private makhoDaXem As String = ""
    Friend WithEvents ContextMenuStrip1 As New ContextMenuStrip

    Private Sub btnthoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnthoat.Click
        Me.Close()
    End Sub

    Private Sub FRM_TKTONKHO_XN_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.GridView1.Columns("tondauky").DisplayFormat.FormatString = MdlCommon.GetFormatNumber()
        Me.GridView1.Columns("soluongn").DisplayFormat.FormatString = MdlCommon.GetFormatNumber()
        Me.GridView1.Columns("soluongx").DisplayFormat.FormatString = MdlCommon.GetFormatNumber()
        Me.GridView1.Columns("toncuoi").DisplayFormat.FormatString = MdlCommon.GetFormatNumber()

        ' Switches the culture for the current UI thread to en-US with a month-first short date
        ' before the date editors are filled, so dates are shown and parsed the same way
        ' everywhere after this form loads.
        Dim rw_us As System.Globalization.CultureInfo
        rw_us = New System.Globalization.CultureInfo("en-US")
        System.Windows.Forms.Application.CurrentCulture = rw_us
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"

        ' Xule ngauf nay 
        Me.Date_tungay.DateTime = MdlCommon.Startdate(MdlCommon.NgaySVr)
        Me.Date_denngay.DateTime = MdlCommon.Enddate(MdlCommon.NgaySVr)

        ' Both combos are filled before Thongke runs, because it reads their EditValue to build
        ' its parameters.
        MdlCommon.Load_ComboBox("Select makho,Tenkho from kho_hang", cmbkho, MdlCommon.CnnKetoan, False)
        MdlCommon.Load_ComboBox("Select manhom,Tennhom from nhom_SP", cmbnhom, MdlCommon.CnnKetoan, False)
        Call Thongke()
        Call InitFilter()
    End Sub
    Private Sub Thongke()

        Dim ds As New DataSet
        ' The check box picks between two stored procedures that take the same four parameters. An
        ' empty combo is sent as an empty string.
        If CheckEdit1.Checked Then
            ds = DataAccess.Data.GetDataset("sp_tinhtonkho_giamoi", CommandType.StoredProcedure, _
                                New List(Of String)(New String() {"tungay", "denngay", "makho", "manhom"}), _
                                New List(Of Object)(New Object() {Date_tungay.DateTime, Me.Date_denngay.DateTime, IIf(cmbkho.EditValue = Nothing, "", Me.cmbkho.EditValue), _
                                IIf(cmbnhom.EditValue = Nothing, "", cmbnhom.EditValue)}))
        Else
            ds = DataAccess.Data.GetDataset("sp_tinhtonkho_TB", CommandType.StoredProcedure, _
                                New List(Of String)(New String() {"tungay", "denngay", "makho", "manhom"}), _
                                New List(Of Object)(New Object() {Date_tungay.DateTime, Me.Date_denngay.DateTime, IIf(Me.cmbkho.EditValue = Nothing, "", Me.cmbkho.EditValue), _
                                IIf(cmbnhom.EditValue = Nothing, "", cmbnhom.EditValue)}))
        End If

        dt = ds.Tables(0)
        ' Concatenating with an empty string turns a Nothing EditValue into "", which the update
        ' in btnin_Click treats as all warehouses.
        makhoDaXem = Me.cmbkho.EditValue & ""
        ' loai is computed on the client and read by GridView1_RowStyle. It is 0 when the minimum
        ' stock is at least the closing stock, otherwise 1. For example, sltoithieu 10 and toncuoi
        ' 8 give 0 and a red row, while sltoithieu 10 and toncuoi 12 give 1. A row with no minimum
        ' set always gets 1.
        dt.Columns.Add("loai")

        For i = 0 To dt.Rows.Count - 1
            If dt.Rows.Count > 0 Then
                If Not dt.Rows(i)("sltoithieu") Is DBNull.Value Then
                    If dt.Rows(i)("sltoithieu") >= dt.Rows(i)("toncuoi") Then
                        dt.Rows(i)("loai") = 0
                    Else
                        dt.Rows(i)("loai") = 1
                    End If
                Else
                    dt.Rows(i)("loai") = 1
                End If
            End If
        Next

        Me.DataGrid1.DataSource = dt

    End Sub
    Private Sub Thongke2()
        Dim Cmd As New SqlClient.SqlCommand
        Cmd.Connection = CnnKetoan
        Cmd.CommandText = "sp_tinhtonkho"
        Cmd.CommandType = CommandType.StoredProcedure
        Cmd.CommandTimeout = 10000
        dt = New DataTable
        Dim Adapter As SqlClient.SqlDataAdapter

        Dim MngayHientai As New SqlClient.SqlParameter
        MngayHientai.ParameterName = "@tungay"
        MngayHientai.DbType = DbType.DateTime
        MngayHientai.Direction = ParameterDirection.Input
        MngayHientai.Value = Me.Date_tungay.DateTime
        Cmd.Parameters.Add(MngayHientai)

        Dim denngay As New SqlClient.SqlParameter
        denngay.ParameterName = "@denngay"
        denngay.DbType = DbType.DateTime
        denngay.Direction = ParameterDirection.Input
        denngay.Value = Me.Date_denngay.DateTime
        Cmd.Parameters.Add(denngay)

        Dim ngay As New SqlClient.SqlParameter
        ngay.ParameterName = "@makho"
        ngay.DbType = DbType.String
        ngay.Direction = ParameterDirection.Input
        If Me.cmbkho.EditValue = "" Then
            ngay.Value = ""
        Else
            ngay.Value = Me.cmbkho.EditValue
        End If
        Cmd.Parameters.Add(ngay)

        Dim thangcham As New SqlClient.SqlParameter
        thangcham.ParameterName = "@manhom"
        thangcham.DbType = DbType.String
        thangcham.Direction = ParameterDirection.Input
        If Me.cmbnhom.EditValue = "" Then
            thangcham.Value = ""
        Else
            thangcham.Value = Me.cmbnhom.EditValue
        End If
        Cmd.Parameters.Add(thangcham)

        Adapter = New SqlClient.SqlDataAdapter(Cmd)
        Adapter.Fill(dt)
        Me.DataGrid1.DataSource = dt
    End Sub

    Private Sub btnXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXem.Click
        Call Thongke()

    End Sub

    Private Sub cmbkho_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbkho.KeyDown
        ' Delete clears the warehouse filter. Thongke then sends an empty string for it.
        If e.KeyCode = Keys.Delete Then Me.cmbkho.EditValue = ""
    End Sub

    Private Sub cmbnhom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbnhom.KeyDown
        If e.KeyCode = Keys.Delete Then Me.cmbnhom.EditValue = ""
    End Sub

    Private Sub DataGrid1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.DoubleClick
        Dim frm As New frmTheKho

        frm.StartPosition = FormStartPosition.CenterScreen

        ' The product code is set only when the focused row has one. Otherwise frmTheKho keeps its
        ' own default for strMasp.
        If Not IsDBNull(Me.GridView1.GetRowCellValue(Me.GridView1.FocusedRowHandle, "Masp")) Then frm.strMasp = CStr(Me.GridView1.GetRowCellValue(Me.GridView1.FocusedRowHandle, "Masp"))

        'đổi ngày
        frm.DenNgay = Me.Date_denngay.DateTime.Date
        frm.TuNgay = Me.Date_tungay.DateTime.Date
        frm.strMakho = Me.cmbkho.EditValue

        ' If a stock card owned by this form is already open, it is only brought to the front and
        ' the new instance is dropped. The open window keeps the product and dates it was opened
        ' with.
        Dim x As Form

        For Each x In Me.OwnedForms
            If x.Name = frm.Name Then

                x.Activate()
                Exit Sub

            End If
        Next
        Me.AddOwnedForm(frm)
        frm.Show()

    End Sub

    ''' <summary>
    ''' Despite the button's name, this writes prices rather than printing. It walks every data row
    ''' the view currently shows, so column filters limit which products get updated. For example, a
    ''' view filtered down to 3 rows sends 3 UPDATE statements.
    ''' </summary>
    Private Sub btnin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnin.Click
        Dim dgia As Double = 0
        For i As Integer = 0 To Me.GridView1.DataRowCount - 1
            dgia = 0
            ' A missing dongian is written as a price of 0.
            If Not Me.GridView1.GetDataRow(i)("dongian") Is DBNull.Value Then
                dgia = Me.GridView1.GetDataRow(i)("dongian")

            End If
            ' With no warehouse chosen the list covers them all, and so does the update.
            Dim str As String = "Update Ton_kho SET dongia = @dongia, ngay = @ngay WHERE " & _
                           " masp = @masp AND (makho = @makho OR @makho = '') "
            Dim cmdUpdate As New SqlClient.SqlCommand(str, CnnKetoan)
            cmdUpdate.Parameters.AddWithValue("@dongia", dgia)
            ' The update date comes from the server date helper, matching how the default range is
            ' built on load.
            cmdUpdate.Parameters.AddWithValue("@ngay", NgaySVr())
            cmdUpdate.Parameters.AddWithValue("@masp", Convert.ToString(Me.GridView1.GetDataRow(i)("masp")))
            cmdUpdate.Parameters.AddWithValue("@makho", makhoDaXem)
            ' The connection is opened only if it was closed, and the Finally block closes it only
            ' in that case. The shared CnnKetoan connection is left in the state it was in before,
            ' even when the update throws.
            Dim closeAfter As Boolean = (CnnKetoan.State = ConnectionState.Closed)
            If closeAfter Then CnnKetoan.Open()
            Try
                cmdUpdate.ExecuteNonQuery()
            Finally
                If closeAfter Then CnnKetoan.Close()
            End Try
        Next
        MsgBox("Đã cập nhật xong!")

    End Sub
    Private Sub Xetngay()

        Dim dtb As DataTable
        dtb = Load_DataTable("select * from ket_chuyen", CnnKetoan)
        Dim Ngayket As Date
        Ngayket = dtb.Rows(0).Item("ngayketchuyen")
        If Me.Date_denngay.Text = "" Or Me.Date_denngay.DateTime.Date < Ngayket.Date Then
            Me.Date_denngay.DateTime = Ngayket.Date
        End If
    End Sub

    Private Sub FRM_TKTONKHO_XN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Ctrl+P runs the price update and Ctrl+F4 closes the form. Ctrl+Shift+V reloads the data.
        ' Each shortcut only runs while its button is enabled.
        If e.Control And e.KeyCode = Keys.P Then
            If Me.btnin.Enabled = True Then Call Me.btnin_Click(sender, e)
        ElseIf e.Control And e.KeyCode = Keys.F4 Then
            If Me.btnthoat.Enabled = True Then Call Me.btnthoat_Click(sender, e)
        ElseIf e.Control And e.Shift And e.KeyCode = Keys.V Then
            If Me.btnXem.Enabled = True Then Call Me.btnXem_Click(sender, e)
        End If

    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        ' The grid is wrapped in a printable link on A4 portrait paper. The header is drawn by
        ' Link_CreateMarginalHeaderArea each time the document is built, and the result is shown
        ' as a preview rather than sent to a printer.
        Dim link As New DevExpress.XtraPrinting.PrintableComponentLink(New DevExpress.XtraPrinting.PrintingSystem())
        link.Component = Me.DataGrid1
        AddHandler link.CreateMarginalHeaderArea, AddressOf Link_CreateMarginalHeaderArea

        link.PaperKind = System.Drawing.Printing.PaperKind.A4
        link.Landscape = False
        link.CreateDocument()
        link.ShowPreview()
    End Sub

    ''' <summary>
    ''' Draws the title centred at 17 pt and the date range on a second brick aligned to the bottom
    ''' of the header area. The dates are forced to day-first format whatever culture Load has set.
    ''' </summary>
    Public Sub Link_CreateMarginalHeaderArea(ByVal sender As Object, ByVal e As DevExpress.XtraPrinting.CreateAreaEventArgs)
        Dim brick() As DevExpress.XtraPrinting.PageInfoBrick
        brick = New DevExpress.XtraPrinting.PageInfoBrick(1) {}


        brick(0) = e.Graph.DrawPageInfo(DevExpress.XtraPrinting.PageInfo.None, "THỐNG KÊ TỒN KHO", Color.Black, New RectangleF(0, 0, 500, 35), DevExpress.XtraPrinting.BorderSide.None)
        brick(1) = e.Graph.DrawPageInfo(DevExpress.XtraPrinting.PageInfo.None, "Từ ngày " & Me.Date_tungay.DateTime.ToString("dd/MM/yyyy") & " đến ngày " & Me.Date_denngay.DateTime.ToString("dd/MM/yyyy"), Color.Black, New RectangleF(0, 0, 100, 20), DevExpress.XtraPrinting.BorderSide.None)


        brick(0).LineAlignment = DevExpress.XtraPrinting.BrickAlignment.Center
        brick(0).Alignment = DevExpress.XtraPrinting.BrickAlignment.Center
        brick(0).AutoWidth = True
        brick(0).Font = New Font("Arial", 17)
        brick(1).LineAlignment = DevExpress.XtraPrinting.BrickAlignment.Far
        brick(1).Alignment = DevExpress.XtraPrinting.BrickAlignment.Center
        brick(1).AutoWidth = True

    End Sub
    Private Sub InitFilter()
        Me.GridView1.Columns("toncuoi").FilterInfo = New DevExpress.XtraGrid.Columns.ColumnFilterInfo(CType(1, DevExpress.XtraGrid.Columns.ColumnFilterType), Nothing, "[toncuoi]<> 0")
        Me.GridView1.Columns("toncuoi").FilterInfo = New DevExpress.XtraGrid.Columns.ColumnFilterInfo(CType(1, DevExpress.XtraGrid.Columns.ColumnFilterType), Nothing, "[toncuoi]= 0")
        Me.GridView1.Columns("toncuoi").FilterInfo = New DevExpress.XtraGrid.Columns.ColumnFilterInfo(CType(1, DevExpress.XtraGrid.Columns.ColumnFilterType), Nothing, "[toncuoi]< 0")
        Me.GridView1.Columns("toncuoi").FilterInfo = New DevExpress.XtraGrid.Columns.ColumnFilterInfo(CType(1, DevExpress.XtraGrid.Columns.ColumnFilterType), Nothing, "[toncuoi]> 0")
        Me.GridView1.Columns("toncuoi").FilterInfo = New DevExpress.XtraGrid.Columns.ColumnFilterInfo(CType(1, DevExpress.XtraGrid.Columns.ColumnFilterType), Nothing, Nothing)
    End Sub

    Private Sub btnXem_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnXem.MouseDown
        ' Only a right click rebuilds the menu. Clearing it first keeps the single item from being
        ' added again on each click. Assigning the new item to the WithEvents field is what
        ' connects it to ViewToolStripItem_Click.
        If e.Button = Windows.Forms.MouseButtons.Right Then

            Me.ContextMenuStrip1.Items.Clear()
            Me.ViewToolStripItem = Me.ContextMenuStrip1.Items.Add("Lấy giá mới vào kho")
            Me.btnXem.ContextMenuStrip = Me.ContextMenuStrip1

        End If

    End Sub
    Friend WithEvents ViewToolStripItem As System.Windows.Forms.ToolStripItem

    Private Sub ViewToolStripItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewToolStripItem.Click

        ' A new price window is opened on every click, with no check for one already open.
        Dim frm As New FRM_TKTONKHO_GIAMOI
        frm.Show()
    End Sub

    Private Sub GridView1_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GridView1.RowStyle
        ' Negative handles are not data rows, so GetDataRow would have no row to return for them.
        ' Only real rows are coloured.
        If e.RowHandle > -1 Then
            ' loai is set in Thongke. A value of 0 means the closing stock is at or below the
            ' minimum.
            If Me.GridView1.GetDataRow(e.RowHandle)("loai") = 0 Then
                e.Appearance.ForeColor = Color.Red
            End If
        End If
    End Sub

End Class
