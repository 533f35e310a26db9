' Shows a stock summary per product over a date range, optionally narrowed to one warehouse and
' one product group, and lets the user write the listed unit prices back into Ton_kho. Loading the
' form sets the culture and the date range and fills both pickers. It then runs Thongke, which
' calls one of two stored procedures and binds the first result table to the grid through the
' shared dt field. Thongke also records the warehouse it queried in makhoDaXem. The price update
' reads both dt and that code, so it acts on the last loaded list rather than on the current
' picker values.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrintingLinks
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Public Class FRM_TKTONKHOBANHANG
    Inherits frm_base
    ''' <summary>
    ''' Last loaded result table; each Thongke call replaces it, and the price update reads it row
    ''' by row.
    ''' </summary>
    Dim dt As DataTable

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub btnthoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnthoat.Click
        Me.Close()
    End Sub
    Private dtv As DataView
    ''' <summary>
    ''' Warehouse code the current dt was queried with, or "" when no warehouse was chosen. It is
    ''' kept apart from cmbkho so that a later change in the picker does not change which rows the
    ''' update touches.
    ''' </summary>
    Private makhoDaXem As String = ""
    Private Sub FRM_TKTONKHO_XN_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Applies the shared number format to the four quantity columns, which must exist in the
        ' grid under these names.
        GridView1.Columns("tondauky").DisplayFormat.FormatString = MdlCommon.GetFormatNumber()
        GridView1.Columns("soluongn").DisplayFormat.FormatString = MdlCommon.GetFormatNumber()
        GridView1.Columns("soluongx").DisplayFormat.FormatString = MdlCommon.GetFormatNumber()
        GridView1.Columns("toncuoi").DisplayFormat.FormatString = MdlCommon.GetFormatNumber()

        ' Switches the application culture to en-US with an MM/dd/yyyy short date before the date
        ' editors are set, so they show dates in that pattern.
        Dim cul As New System.Globalization.CultureInfo("en-US")
        System.Windows.Forms.Application.CurrentCulture = cul
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        ' The default range runs from Startdate to Enddate of the server's date, not the local
        ' clock.
        Date_tungay.DateTime = MdlCommon.Startdate(MdlCommon.NgaySVr())
        Date_denngay.DateTime = MdlCommon.Enddate(MdlCommon.NgaySVr())
        ' Both pickers are filled before Thongke, so its first query reads their initial values.
        MdlCommon.Load_ComboBox("Select makho,Tenkho from kho_hang", cmbkho, MdlCommon.CnnKetoan, False)
        MdlCommon.Load_ComboBox("Select manhom,Tennhom from nhom_SP", cmbnhom, MdlCommon.CnnKetoan, False)

        ' Thongke runs before InitFilter, so the filter is set on the freshly bound data.
        Thongke()
        InitFilter()

    End Sub

    ''' <summary>
    ''' Runs sp_tinhtonkho_giamoi when CheckEdit1 is ticked and sp_tinhtonkho_TB otherwise, with the
    ''' same four inputs. An unselected picker is sent as "", so no warehouse with group G1 passes
    ''' makho "" and manhom "G1".
    ''' </summary>
    Private Sub Thongke()

        Dim ds As New DataSet
        If CheckEdit1.Checked = True Then

            ds = DataAccess.Data.GetDataset("sp_tinhtonkho_giamoi", CommandType.StoredProcedure, New List(Of String)(New String() {"tungay", "denngay", "makho", "manhom"}), New List(Of Object)(New Object() {Date_tungay.DateTime, Date_denngay.DateTime, IIf(cmbkho.EditValue = Nothing, "", cmbkho.EditValue), IIf(cmbnhom.EditValue = Nothing, "", cmbnhom.EditValue)}))

        Else

            ds = DataAccess.Data.GetDataset("sp_tinhtonkho_TB", CommandType.StoredProcedure, New List(Of String)(New String() {"tungay", "denngay", "makho", "manhom"}), New List(Of Object)(New Object() {Date_tungay.DateTime, Date_denngay.DateTime, IIf(cmbkho.EditValue = Nothing, "", cmbkho.EditValue), IIf(cmbnhom.EditValue = Nothing, "", cmbnhom.EditValue)}))

        End If

        ' Only the first result table is used, and grid columns such as tondauky and toncuoi read
        ' their values from it by field name.
        dt = ds.Tables(0)
        ' Appending "" turns a Nothing EditValue into "", so makhoDaXem never holds Nothing.
        makhoDaXem = cmbkho.EditValue & ""
        DataGrid1.DataSource = dt

    End Sub
    ''' <summary>
    ''' Fills dt directly from sp_tinhtonkho on CnnKetoan with the same four inputs, typed as
    ''' DateTime and String, and binds the grid. CommandTimeout is counted in seconds.
    ''' </summary>
    Private Sub Thongke2()
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = CnnKetoan
        cmd.CommandText = "sp_tinhtonkho"
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandTimeout = 10000

        dt = New DataTable
        Dim da As SqlClient.SqlDataAdapter
        Dim tungay As New SqlClient.SqlParameter
        tungay.ParameterName = "@tungay"
        tungay.DbType = DbType.DateTime
        tungay.Direction = ParameterDirection.Input
        tungay.Value = Date_tungay.DateTime
        cmd.Parameters.Add(tungay)

        Dim denngay As New SqlClient.SqlParameter
        denngay.ParameterName = "@denngay"
        denngay.DbType = DbType.DateTime
        denngay.Direction = ParameterDirection.Input
        denngay.Value = Date_denngay.DateTime
        cmd.Parameters.Add(denngay)

        Dim makho As New SqlClient.SqlParameter
        makho.ParameterName = "@makho"
        makho.DbType = DbType.String
        makho.Direction = ParameterDirection.Input
        If cmbkho.EditValue = "" Then
            makho.Value = ""
        Else
            makho.Value = cmbkho.EditValue
        End If
        cmd.Parameters.Add(makho)

        Dim manhom As New SqlClient.SqlParameter
        manhom.ParameterName = "@manhom"
        manhom.DbType = DbType.String
        manhom.Direction = ParameterDirection.Input
        If cmbnhom.EditValue = "" Then
            manhom.Value = ""
        Else
            manhom.Value = cmbnhom.EditValue
        End If
        cmd.Parameters.Add(manhom)

        da = New SqlClient.SqlDataAdapter(cmd)
        da.Fill(dt)
        DataGrid1.DataSource = dt

    End Sub
    Private Sub btnXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXem.Click
        Thongke()
    End Sub
    ''' <summary>
    ''' Delete clears the picker to "", which the next Thongke passes as an empty makho; cmbnhom
    ''' below works the same way for manhom.
    ''' </summary>
    Private Sub cmbkho_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbkho.KeyDown
        If e.KeyCode = Keys.Delete Then
            cmbkho.EditValue = ""
        End If
    End Sub
    Private Sub cmbnhom_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbnhom.KeyDown
        If e.KeyCode = Keys.Delete Then
            cmbnhom.EditValue = ""
        End If

    End Sub

    ''' <summary>
    ''' Opens a stock card for the focused product over the current dates and warehouse. A row whose
    ''' Masp is DBNull leaves strMasp unset.
    ''' </summary>
    Private Sub DataGrid1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGrid1.DoubleClick
        Dim f As New frmTheKho
        f.StartPosition = FormStartPosition.CenterScreen
        If IsDBNull(GridView1.GetRowCellValue(GridView1.FocusedRowHandle, "Masp")) = False Then
            f.strMasp = CType(GridView1.GetRowCellValue(GridView1.FocusedRowHandle, "Masp"), String)
        End If
        f.DenNgay = Date_denngay.DateTime.Date
        f.TuNgay = Date_tungay.DateTime.Date
        f.strMakho = cmbkho.EditValue
        ' If an owned form with the same Name is already open, it is brought forward and the new
        ' form is dropped with the values just set, so the open card keeps its earlier product.
        For Each child As Form In Me.OwnedForms
            If child.Name = f.Name Then
                child.Activate()

                Exit Sub
            End If
        Next
        ' Owning the card places it in OwnedForms, where the check above finds it next time.
        Me.AddOwnedForm(f)
        f.Show()

    End Sub

    ''' <summary>
    ''' Writes each listed row's dongian into Ton_kho.dongia for its masp and stamps the server
    ''' date; a DBNull price is written as 0. For example, a row with masp "A" and dongian 12.5,
    ''' loaded for warehouse "K1", sets dongia 12.5 on A's row in K1. Each row runs its own command,
    ''' so a failure partway leaves the earlier rows updated.
    ''' </summary>
    Private Sub btnin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnin.Click
        Dim i As Integer
        Dim ua As DataTable
        Dim dg As Double = 0
        Dim strsql As String
        For i = 0 To dt.Rows.Count - 1
            dg = 0
            If IsDBNull(dt.Rows(i).Item("dongian")) = False Then
                dg = dt.Rows(i).Item("dongian")
            End If

            strsql = "Update Ton_kho SET dongia = @dongia,ngay = @ngay WHERE  masp = @masp AND (makho = @makho OR @makho = '') "

            Using cmdUpdate As New SqlClient.SqlCommand(strsql, CnnKetoan)
                cmdUpdate.Parameters.AddWithValue("@dongia", dg)
                cmdUpdate.Parameters.AddWithValue("@ngay", MdlCommon.NgaySVr())
                cmdUpdate.Parameters.AddWithValue("@masp", CStr(dt.Rows(i).Item("masp") & ""))
                ' The update is scoped to the warehouse the list was loaded for. With none, "" is sent
                ' and every warehouse's row of the product is updated, as the list covers them all.
                cmdUpdate.Parameters.AddWithValue("@makho", makhoDaXem)
                ' The shared connection is opened only if it was closed, and Finally closes it
                ' again. An already open connection stays open for other code.
                Dim wasClosed As Boolean = (CnnKetoan.State = ConnectionState.Closed)
                If wasClosed Then CnnKetoan.Open()
                Try
                    cmdUpdate.ExecuteNonQuery()
                Finally
                    If wasClosed Then CnnKetoan.Close()
                End Try
            End Using

        Next
        MsgBox("Đã cập nhật xong!")

    End Sub


    ''' <summary>
    ''' Reads ngayketchuyen from the first ket_chuyen row and raises the end date to it when the end
    ''' date is blank or earlier. An end date of day 15 against day 31 of the same month becomes day
    ''' 31. An empty ket_chuyen makes Rows(0) throw.
    ''' </summary>
    Private Sub Xetngay()
        Dim tb As DataTable = MdlCommon.Load_DataTable("select * from ket_chuyen", MdlCommon.CnnKetoan)
        Dim ngay_kt As Date = tb.Rows(0).Item("ngayketchuyen")
        If Date_denngay.Text = "" Or Date_denngay.DateTime.Date < ngay_kt.Date Then
            Date_denngay.DateTime = ngay_kt.Date
        End If
    End Sub

    ''' <summary>
    ''' Ctrl+P runs the price update, Ctrl+F4 closes the form and Ctrl+Shift+V reloads the list.
    ''' Each shortcut acts only while its button is enabled, so disabling a button also disables its
    ''' shortcut.
    ''' </summary>
    Private Sub FRM_TKTONKHO_XN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.Control = True And e.KeyCode = Keys.P Then
            If btnin.Enabled = True Then
                btnin_Click(sender, e)
            End If
        ElseIf e.Control = True And e.KeyCode = Keys.F4 Then
            If btnthoat.Enabled = True Then
                btnthoat_Click(sender, e)
            End If
        ElseIf e.Control = True And e.Shift = True And e.KeyCode = Keys.V Then
            If btnXem.Enabled = True Then
                btnXem_Click(sender, e)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds a print preview of the grid on A4 portrait paper. The header handler is attached
    ''' before CreateDocument builds the pages, so every page gets the title.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Dim pls As PrintableComponentLink
        pls = New PrintableComponentLink(New PrintingSystem)
        pls.Component = DataGrid1
        AddHandler pls.CreateMarginalHeaderArea, AddressOf Link_CreateMarginalHeaderArea
        pls.PaperKind = System.Drawing.Printing.PaperKind.A4
        pls.Landscape = False
        pls.CreateDocument()
        pls.ShowPreview()
    End Sub

    ''' <summary>
    ''' Draws the title in Arial 17, centred in a 500 by 35 area, and the date range bottom-aligned
    ''' in a 100 by 20 area; AutoWidth lets each brick widen to fit its text. The dates are
    ''' formatted dd/MM/yyyy explicitly, whatever pattern was set at load.
    ''' </summary>
    Public Sub Link_CreateMarginalHeaderArea(ByVal sender As Object, ByVal e As DevExpress.XtraPrinting.CreateAreaEventArgs)
        Dim pib() As PageInfoBrick
        ReDim pib(1)
        pib(0) = e.Graph.DrawPageInfo(PageInfo.None, "THỐNG KÊ TỒN KHO", Color.Black, New RectangleF(0, 0, 500, 35), BorderSide.None)
        pib(1) = e.Graph.DrawPageInfo(PageInfo.None, "Từ ngày " & Date_tungay.DateTime.ToString("dd/MM/yyyy") & " đến ngày " & Date_denngay.DateTime.ToString("dd/MM/yyyy") & "", Color.Black, New RectangleF(0, 0, 100, 20), BorderSide.None)
        With pib(0)
            .LineAlignment = BrickAlignment.Center
            .Alignment = BrickAlignment.Center
            .AutoWidth = True
            CType(pib(0), TextBrick).Font = New Font("Arial", 17)
        End With
        With pib(1)
            .LineAlignment = BrickAlignment.Far
            .Alignment = BrickAlignment.Center
            .AutoWidth = True
        End With
    End Sub

    ''' <summary>
    ''' Each assignment replaces the column's previous filter, so the column is left with the last
    ''' one, whose criteria are Nothing.
    ''' </summary>
    Private Sub InitFilter()
        GridView1.Columns("toncuoi").FilterInfo = New DevExpress.XtraGrid.Columns.ColumnFilterInfo(DevExpress.XtraGrid.Columns.ColumnFilterType.Custom, Nothing, "[toncuoi]<> 0")
        GridView1.Columns("toncuoi").FilterInfo = New DevExpress.XtraGrid.Columns.ColumnFilterInfo(DevExpress.XtraGrid.Columns.ColumnFilterType.Custom, Nothing, "[toncuoi]= 0")
        GridView1.Columns("toncuoi").FilterInfo = New DevExpress.XtraGrid.Columns.ColumnFilterInfo(DevExpress.XtraGrid.Columns.ColumnFilterType.Custom, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' A right-click rebuilds the menu with a single item, and clearing it first stops the menu
    ''' from growing on each click. Because ViewToolStripItem is declared WithEvents, assigning the
    ''' new item moves the Click handler onto it.
    ''' </summary>
    Private Sub btnXem_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnXem.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Items.Clear()
            ViewToolStripItem = ContextMenuStrip1.Items.Add("Lấy giá mới vào kho")
            btnXem.ContextMenuStrip = ContextMenuStrip1
        End If
    End Sub

    Friend WithEvents ContextMenuStrip1 As New ContextMenuStrip
    Friend WithEvents ViewToolStripItem As ToolStripItem
    ''' <summary>
    ''' Each click opens a new modeless FRM_TKTONKHO_GIAMOI without checking for one already open.
    ''' </summary>
    Private Sub ViewToolStripItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ViewToolStripItem.Click
        Dim f1 As New FRM_TKTONKHO_GIAMOI
        f1.Show()
    End Sub
End Class
