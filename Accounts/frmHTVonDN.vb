' Shows a dated breakdown of amounts from Hach_toan_von_DN in the lsvKetqua list and the Lsv grid,
' with each amount also divided by tygia. Loading the form reads the opening total from No_Ban_Dau
' and fetches tygia. It then runs CLsTinhlaivondoanhnghiep for each day from DateEdit1 up to the
' server date, and fills the list through the sp_HachToanVon procedure. After that first load
' Stype is True, and each change of DateEdit2 queries the table directly for that day, or for the
' last earlier row when that day has none. Nobandau and tygia are shared by the load path and the
' date-change path, and both go into every query made through Load_DataTableVon.
Imports System.Drawing.Printing
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.LookAndFeel
Imports DevExpress.Skins
Imports DevExpress.XtraGrid.Registrator
Imports DevExpress.Utils.Drawing


Public Class frmHTVonDN
    Public CloseForm As CloseTabPage
    ''' <summary>
    ''' Sum of No_Ban_Dau.Nobandau, read again on each load; the date-change queries add it to
    ''' Vonduno and to the totals.
    ''' </summary>
    Dim Nobandau As Double
    ''' <summary>
    ''' Shared table: it first holds the Nobandau sum, is then cleared and refilled by LoadData, and
    ''' is later replaced by the date-change queries; the grid Lsv is bound to it.
    ''' </summary>
    Dim dtb As DataTable
    ''' <summary>
    ''' False until the first load finishes; it gates the date-change handler and the setting of the
    ''' default dates.
    ''' </summary>
    Dim Stype As Boolean
    ''' <summary>
    ''' Divisor for every second-column figure; it starts at 1, and a failed fetch leaves the
    ''' previous value in place.
    ''' </summary>
    Dim tygia As Double = 1

    Public Delegate Function CloseTabPage() As Integer
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frmHTVonDN_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Short dates are month-first while the load reads dates and runs its queries; the pattern
        ' is set back to day-first near the end of this method.
        Dim ci As New System.Globalization.CultureInfo("en-US")
        System.Windows.Forms.Application.CurrentCulture = ci
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"

        ' The default range is the last 15 days up to the server date, set on the first load only.
        If Not Stype Then
            DateEdit1.DateTime = NgaySVr.AddDays(-15)
            DateEdit2.DateTime = NgaySVr
        End If
        ' SUM without GROUP BY returns one row, holding NULL when No_Ban_Dau is empty, so the NULL
        ' check gives Nobandau = 0 in that case.
        dtb = Load_DataTable("SELECT SUM(Nobandau) as Nobandau FROM No_Ban_Dau", CnnKetoan)
        If dtb.Rows.Count > 0 Then
            If Not IsDBNull(dtb.Rows(0).Item("Nobandau")) Then
                Nobandau = CDbl(dtb.Rows(0).Item("Nobandau"))
            Else
                Nobandau = 0
            End If
        Else : Nobandau = 0
        End If
        Ctrl_QuyenForm(Me)
        ' A failure to fetch tygia is shown to the user and the load goes on with the value tygia
        ' already held.
        Try
            tygia = CType(GetTyGiaUSDVND(), Double)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' The per-day pass of btnXoa_Click runs before LoadData reads the figures; it stops at
        ' once when Xetngay rejects the dates.
        Call btnXoa_Click(sender, e)

        LoadData()
        ' These enables come after Ctrl_QuyenForm, so they override whatever that call set on
        ' these controls.
        Label1.Enabled = True
        Label2.Enabled = True
        DateEdit1.Enabled = True
        DateEdit2.Enabled = True
        btnIn.Enabled = True
        SimpleButton2.Enabled = True
        GroupBox2.Enabled = True
        btnXem.Enabled = True
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
        ' Stype becomes True only here, so on the first load the DateEdit2 assignment above does
        ' not run the date-change query. A later load through btnXem keeps the chosen dates.
        Stype = True
        loadreports()
    End Sub
    ''' <summary>
    ''' The reports print their header from the one row of rpt_loadreports, which the company
    ''' information screen fills; the row is made when it is missing.
    ''' </summary>
    Private Sub loadreports()
        Command_Exc("IF NOT EXISTS (SELECT * FROM rpt_loadreports) INSERT INTO rpt_loadreports (vt) VALUES (NULL)", CnnKetoan)
    End Sub
    ''' <summary>
    ''' Runs sp_HachToanVon for the DateEdit2 date and writes the first row into seven fixed
    ''' lsvKetqua rows: four amounts, a blank row, their sum and tygia. The list must already hold
    ''' at least seven items. Nothing changes when the procedure returns no rows.
    ''' </summary>
    Private Sub LoadData()
        Dim cmd As New SqlClient.SqlCommand
        cmd.CommandText = "sp_HachToanVon"
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Connection = CnnKetoan
        cmd.Parameters.Add("@Ngay", SqlDbType.DateTime)
        cmd.Parameters("@Ngay").Value = DateEdit2.DateTime
        cmd.Parameters.Add("@tygia", SqlDbType.Float)
        cmd.Parameters("@tygia").Value = tygia
        ' Clear drops dtb's rows but keeps its columns, and Fill then adds the procedure's result.
        dtb.Clear()
        Dim da As New SqlClient.SqlDataAdapter(cmd)
        da.Fill(dtb)
        If dtb.Rows.Count > 0 Then
            Lsv.DataSource = dtb
            Dim dr As DataRow = dtb.Rows(0)
            ' Each item keeps only its first sub-item, so a repeated load replaces the two value
            ' columns instead of adding more.
            For Each it As ListViewItem In lsvKetqua.Items
                While it.SubItems.Count > 1 : it.SubItems.RemoveAt(1) : End While
            Next
            ' "###,###" has no zero placeholder, so a zero amount shows as blank; for example,
            ' 1234567 shows as 1,234,567.
            lsvKetqua.Items(0).SubItems.Add(Format(dr("Vonbangtien"), "###,###"))
            ' The second column is the amount divided by tygia, with two decimals; for example,
            ' 2,300,000 with tygia 23,000 shows 100.00.
            lsvKetqua.Items(0).SubItems.Add(Format(dr("Vonbangtien") / tygia, "###,###.00"))
            lsvKetqua.Items(1).SubItems.Add(Format(dr("Vonhangton"), "###,###"))
            lsvKetqua.Items(1).SubItems.Add(Format(dr("Vonhangton") / tygia, "###,###.00"))
            lsvKetqua.Items(2).SubItems.Add(Format(dr("Vonduno"), "###,###"))
            lsvKetqua.Items(2).SubItems.Add(Format(dr("Vonduno") / tygia, "###,###.00"))
            lsvKetqua.Items(3).SubItems.Add(Format(dr("Voncodinh"), "###,###"))
            lsvKetqua.Items(3).SubItems.Add(Format(dr("Voncodinh") / tygia, "###,###.00"))
            lsvKetqua.Items(4).SubItems.Add("")
            lsvKetqua.Items(4).SubItems.Add("")
            ' Row 5 is the sum of the four amounts; for example, 100 + 200 + 300 + 400 gives
            ' 1,000.
            lsvKetqua.Items(5).SubItems.Add(Format(dr("Voncodinh") + dr("Vonduno") + dr("Vonhangton") + dr("Vonbangtien"), "###,###"))
            lsvKetqua.Items(5).SubItems.Add(Format((dr("Voncodinh") + dr("Vonduno") + dr("Vonhangton") + dr("Vonbangtien")) / tygia, "###,###.00"))
            lsvKetqua.Items(6).SubItems.Add("")
            lsvKetqua.Items(6).SubItems.Add(Format(tygia, "###,###"))
        End If
    End Sub

    Private Function Load_DataTableVon(ByVal SQL As String, ByVal ngay As Date) As DataTable
        Dim cmd As New SqlClient.SqlCommand(SQL, CnnKetoan)
        cmd.Parameters.Add("@Nobandau", SqlDbType.Float).Value = Nobandau
        cmd.Parameters.Add("@tygia", SqlDbType.Float).Value = tygia
        cmd.Parameters.Add("@Ngay", SqlDbType.DateTime).Value = ngay.Date
        Dim dt As New DataTable
        Dim da As New SqlClient.SqlDataAdapter(cmd)
        da.Fill(dt)
        Return dt
    End Function

    Private Sub DateEdit2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateEdit2.EditValueChanged
        ' Before the first load ends, setting the default dates does nothing here.
        If Stype Then
            Dim SQL As String
            Dim dr As DataRow
            Dim ci As New System.Globalization.CultureInfo("en-US")
            System.Windows.Forms.Application.CurrentCulture = ci
            System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
            Try
                tygia = CType(GetTyGiaUSDVND(), Double)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            ' Runs only once LoadData has added the two value sub-items, because the writes below
            ' replace SubItems(1) and (2) rather than adding them.
            If lsvKetqua.Items(0).SubItems.Count > 1 Then
                ' Matches rows whose Ngay, cut to its date through style 101, equals the chosen
                ' day; @Nobandau is added to Vonduno and to both totals, VonUSD and VonVND.
                SQL = "Declare @Vonno float " + _
                    "SET @Vonno = @Nobandau " + _
                    "SELECT top 30 Vonbangtien,Vonhangton,Vonduno + @Vonno as Vonduno,Voncodinh,(@Vonno + Vonbangtien + Vonhangton + Vonduno + Voncodinh)/@tygia as VonUSD," + _
                    "@Vonno + Vonbangtien + Vonhangton + Vonduno + Voncodinh as VonVND,@tygia as Tygia, Convert(Char(10),Ngay,103) as Ngay1 " + _
                    "FROM Hach_toan_von_DN " + _
                    "WHERE cast(Convert(char(10),Ngay,101)as datetime) =@Ngay " + _
                    "order by ngay desc"
                ' dtb is replaced, so the grid shows only these rows.
                dtb = Load_DataTableVon(SQL, DateEdit2.DateTime)
                If dtb.Rows.Count > 0 Then
                    Lsv.DataSource = dtb
                    dr = dtb.Rows(0)
                    lsvKetqua.Items(0).SubItems(1).Text = Format(dr("Vonbangtien"), "###,###")
                    lsvKetqua.Items(0).SubItems(2).Text = Format(dr("Vonbangtien") / tygia, "###,###.00")
                    lsvKetqua.Items(1).SubItems(1).Text = Format(dr("Vonhangton"), "###,###")
                    lsvKetqua.Items(1).SubItems(2).Text = Format(dr("Vonhangton") / tygia, "###,###.00")
                    lsvKetqua.Items(2).SubItems(1).Text = Format(dr("Vonduno"), "###,###")
                    lsvKetqua.Items(2).SubItems(2).Text = Format(dr("Vonduno") / tygia, "###,###.00")
                    lsvKetqua.Items(3).SubItems(1).Text = Format(dr("Voncodinh"), "###,###")
                    lsvKetqua.Items(3).SubItems(2).Text = Format(dr("Voncodinh") / tygia, "###,###.00")
                    lsvKetqua.Items(4).SubItems(1).Text = ""
                    lsvKetqua.Items(4).SubItems(2).Text = ""
                    ' Vonduno here already includes Nobandau, so row 5 includes it too.
                    lsvKetqua.Items(5).SubItems(1).Text = Format(dr("Voncodinh") + dr("Vonduno") + dr("Vonhangton") + dr("Vonbangtien"), "###,###")
                    lsvKetqua.Items(5).SubItems(2).Text = Format((dr("Voncodinh") + dr("Vonduno") + dr("Vonhangton") + dr("Vonbangtien")) / tygia, "###,###.00")
                    lsvKetqua.Items(6).SubItems(1).Text = ""
                    lsvKetqua.Items(6).SubItems(2).Text = Format(tygia, "###,###.00")
                Else
                    ' With no row on that day, the query takes the single row with the highest ID
                    ' dated before it. Ngay1 uses style 101 here, where the first query uses 103.
                    SQL = "Declare @Vonno float " + _
                         "SET @Vonno = @Nobandau " + _
                         "SELECT top 30 Vonbangtien,Vonhangton,Vonduno + @Vonno as Vonduno,Voncodinh,(@Vonno + Vonbangtien + Vonhangton + Vonduno + Voncodinh)/ @tygia as VonUSD," + _
                         "(@Vonno + Vonbangtien + Vonhangton + Vonduno + Voncodinh) as VonVND,@tygia as Tygia, Convert(Char(10),Ngay,101) as Ngay1 " + _
                         "FROM Hach_toan_von_DN " + _
                         "WHERE ID = (SELECT MAX(ID) FROM Hach_toan_von_DN WHERE cast(Convert(char(10),Ngay,101)as datetime) <@Ngay) " + _
                         "order by ngay desc"
                    dtb = Load_DataTableVon(SQL, DateEdit2.DateTime)
                    ' When no earlier row exists either, the list and grid keep their previous
                    ' contents.
                    If dtb.Rows.Count > 0 Then
                        Lsv.DataSource = dtb
                        dr = dtb.Rows(0)
                        lsvKetqua.Items(0).SubItems(1).Text = Format(dr("Vonbangtien"), "###,###")
                        lsvKetqua.Items(0).SubItems(2).Text = Format(dr("Vonbangtien") / tygia, "###,###.00")
                        lsvKetqua.Items(1).SubItems(1).Text = Format(dr("Vonhangton"), "###,###")
                        lsvKetqua.Items(1).SubItems(2).Text = Format(dr("Vonhangton") / tygia, "###,###.00")
                        lsvKetqua.Items(2).SubItems(1).Text = Format(dr("Vonduno"), "###,###")
                        lsvKetqua.Items(2).SubItems(2).Text = Format(dr("Vonduno") / tygia, "###,###.00")
                        lsvKetqua.Items(3).SubItems(1).Text = Format(dr("Voncodinh"), "###,###")
                        lsvKetqua.Items(3).SubItems(2).Text = Format(dr("Voncodinh") / tygia, "###,###.00")
                        lsvKetqua.Items(4).SubItems(1).Text = ""
                        lsvKetqua.Items(4).SubItems(2).Text = ""
                        lsvKetqua.Items(5).SubItems(1).Text = Format(dr("Voncodinh") + dr("Vonduno") + dr("Vonhangton") + dr("Vonbangtien"), "###,###")
                        lsvKetqua.Items(5).SubItems(2).Text = Format((dr("Voncodinh") + dr("Vonduno") + dr("Vonhangton") + dr("Vonbangtien")) / tygia, "###,###.00")
                        lsvKetqua.Items(6).SubItems(1).Text = ""
                        lsvKetqua.Items(6).SubItems(2).Text = Format(tygia, "###,###.00")
                    End If
                End If
            End If
            System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
        End If
    End Sub


    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Checks in turn for an empty date, a start after the end, and a range over 365 days. Each
    ''' failing check shows a message, resets a date and sets the result to 1, and the checks after
    ''' it still run on the reset values. With no failure the result stays 0, the Int16 default.
    ''' </summary>
    Private Function Xetngay() As Int16
        If DateEdit1.Text = "" Then
            MsgBox("Chưa chọn ngày!")
            DateEdit1.DateTime = ngay_kc()
            Xetngay = 1
        End If
        If DateEdit2.Text = "" Then
            MsgBox("Chưa chọn ngày!")
            DateEdit2.DateTime = NgaySVr()
            Xetngay = 1
        End If
        If DateEdit1.DateTime.Date > DateEdit2.DateTime.Date Then
            MsgBox("Từ ngày không thể lớn hơn đến ngày!")
            DateEdit1.DateTime = ngay_kc()
            Xetngay = 1
        End If
        If DateDiff(DateInterval.Day, DateEdit1.DateTime, DateEdit2.DateTime) > 365 Then
            MsgBox("Bạn chọn khoảng thời gian quá dài!")
            ' For example, a DateEdit1 400 days before DateEdit2 becomes DateEdit2 minus 365 days.
            DateEdit1.DateTime = DateEdit2.DateTime.AddDays(-365)
            Xetngay = 1
        End If
    End Function

    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click

        If Xetngay() = 1 Then Exit Sub

        Dim ngay As Date = DateEdit1.DateTime
        Dim strSQL As String
        Dim dt As DataTable
        Dim i As Integer = 0
        ' songay counts the days from DateEdit1 to the server date, not to DateEdit2; for example,
        ' a DateEdit1 fifteen days back gives songay 15 and 16 passes, with i from 0 to 15.
        Dim songay As Integer = CInt(DateDiff(DateInterval.Day, DateEdit1.DateTime, NgaySVr))
        Dim ngaytinh As CLsTinhlaivondoanhnghiep
        Do While i <= songay
            strSQL = "Select * from Hach_toan_von_DN WHERE cast(convert(char(10),Ngay,101) as datetime)=@Ngay"
            dt = Load_DataTableVon(strSQL, ngay)
            ' Only days that already have a Hach_toan_von_DN row go to Ent_Capital_CanCulate; days
            ' without rows are skipped.
            If dt.Rows.Count > 0 Then
                ngaytinh = New CLsTinhlaivondoanhnghiep
                ngaytinh.Ent_Capital_CanCulate(ngay)
            End If
            i = i + 1
            ' Each pass rebuilds the day from DateEdit1 plus i rather than stepping on from the
            ' previous value.
            ngay = DateAdd(DateInterval.Day, i, (DateEdit1.DateTime))
        Loop
    End Sub

    Private Sub btnThem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click
        Dim tinhvon As New CLsTinhlaivondoanhnghiep
        MsgBox("Đã tính xong tồn kho ")

    End Sub

    Private Sub btnSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click

        Dim tinhvon As New CLsTinhlaivondoanhnghiep
        ' Runs Tinhlai_tonquycuoiky for the DateEdit2 date, and the message appears only after
        ' that call returns.
        tinhvon.Tinhlai_tonquycuoiky(DateEdit2.DateTime)
        MsgBox("Đã tính xong tồn quỹ  ")

    End Sub

    Private Sub btnIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIn.Click
        ' Builds a print preview of the Lsv grid on landscape A4 through a new DevExpress printing
        ' system.
        Dim link1 As New DevExpress.XtraPrinting.PrintableComponentLink(New DevExpress.XtraPrinting.PrintingSystem())
        link1.Component = Lsv
        link1.PaperKind = System.Drawing.Printing.PaperKind.A4
        link1.Landscape = True
        link1.CreateDocument()
        link1.ShowPreview()
    End Sub

    Private Sub btnXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXem.Click
        ' Reloads the whole form. Because Stype is already True, the chosen dates are kept, while
        ' the recalculation and LoadData run again.
        frmHTVonDN_Load(sender, e)
    End Sub
    Private Sub GridView1_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GridView1.RowStyle
        Dim View As New DevExpress.XtraGrid.Views.Grid.GridView()
        View = DirectCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)

        ' Negative handles are skipped, and odd handles get AliceBlue, so every second data row is
        ' shaded.
        If e.RowHandle >= 0 Then
            If e.RowHandle Mod 2 <> 0 Then e.Appearance.BackColor = Color.AliceBlue
        End If
    End Sub

    Private Sub frmHTVonDN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Ctrl+P prints, Ctrl+Shift+V reloads and Ctrl+F4 closes, each only while its button is
        ' enabled. Ctrl+P is tested first, so Ctrl+Shift+P also prints.
        If e.Control And e.KeyCode = Keys.P Then
            If btnIn.Enabled Then btnIn_Click(sender, e)
        ElseIf e.Control And e.Shift And e.KeyCode = Keys.V Then
            If btnXem.Enabled Then btnXem_Click(sender, e)
        ElseIf e.Control And e.KeyCode = Keys.F4 Then
            If SimpleButton2.Enabled Then SimpleButton2_Click(sender, e)
        End If
    End Sub
End Class
