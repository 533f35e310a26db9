' Lists customers whose birthdays are near and prints that list. Loading the form and clicking the
' view button both run Thongke, which passes the two picker dates to the sp_Thongtinkh stored
' procedure, numbers the rows, and sets a loai flag on each customer whose next birthday is 0 to 3
' days after the server date. The grid's row style handler reads that flag to shade those rows.
' The print button previews the grid with a header built from the same picker dates.
Imports System.Data.SqlClient

Public Class Frm_TKngaysinh
    ''' <summary>
    ''' Result table, rebuilt on each Thongke run and bound to GridControl1; the row style handler
    ''' reads its loai column through the grid.
    ''' </summary>
    Dim dt As DataTable

    Private Sub Frm_TKngaysinh_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles MyBase.Load
        ' Starts with a one-week window beginning at the server date.
        Dtptungay.DateTime = NgaySVr()
        Dtpdenngay.DateTime = NgaySVr().AddDays(7)
        Thongke()
    End Sub
    Private Sub Thongke()
        ' Date text and parsing below run under en-US with MM/dd/yyyy. The short date pattern is
        ' set back to dd/MM/yyyy at the end of the method, while the culture stays en-US.
        Dim culture As New Globalization.CultureInfo("en-US")
        Application.CurrentCulture = culture
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        Dim sp As New SqlCommand
        dt = New DataTable
        Dim parPermisions As SqlParameter
        Dim nam1 As String
        Dim nam2 As String

        Try
            ' Substring throws when a picker's text is shorter than four characters, and both
            ' pickers then fall back to today.
            nam1 = Dtptungay.Text.Substring(4)

            nam2 = Dtpdenngay.Text.Substring(4)
        Catch ex As Exception
            Dtptungay.DateTime = Date.Today
            Dtpdenngay.DateTime = Date.Today
        End Try


        ' A reversed range collapses to the single end date, so the procedure always receives a
        ' start date no later than the end date.
        If (Dtpdenngay.DateTime < Dtptungay.DateTime) Then Dtptungay.DateTime = Dtpdenngay.DateTime
        sp.Connection = CnnKetoan
        sp.CommandText = "sp_Thongtinkh"
        sp.CommandType = CommandType.StoredProcedure
        parPermisions = New SqlParameter
        parPermisions.ParameterName = "@Tungay"
        parPermisions.DbType = DbType.DateTime
        parPermisions.Direction = ParameterDirection.Input
        parPermisions.Value = Dtptungay.DateTime
        sp.Parameters.Add(parPermisions)

        parPermisions = New SqlParameter
        parPermisions.ParameterName = "@Denngay"
        parPermisions.DbType = DbType.DateTime
        parPermisions.Direction = ParameterDirection.Input
        parPermisions.Value = Dtpdenngay.DateTime
        sp.Parameters.Add(parPermisions)


        Dim da As New SqlDataAdapter(sp)
        da.Fill(dt)
        ' STT and loai are added after Fill and hold the 1-based row number and the birthday flag.
        dt.Columns.Add("STT")
        dt.Columns.Add("loai")
        Dim r As Integer
        For r = 0 To dt.Rows.Count - 1 Step 1
            dt.Rows(r)("STT") = r + 1
            '_______________kiểm tra ngày sinh
            Dim index As Short
            Dim dau As Short
            Dim cuoi As Short
            ' Rows with no birth date leave loai as DBNull, which the row style handler skips.
            If (Not dt.Rows(r)("Ngaysinh") Is DBNull.Value) Then

                ' The birth date's text is split on slashes, with part 0 as the month and part 1
                ' as the day; for a date column this matches the MM/dd/yyyy pattern set above.
                index = CShort(dt.Rows(r)("Ngaysinh").ToString.Split("/")(1))
                dau = CShort(dt.Rows(r)("Ngaysinh").ToString.Split("/")(0))
                Dim Ngay As Date = NgaySVr()
                ' A 29 February birthday becomes 28 February in non-leap years, so the Date
                ' constructor does not throw.
                If dau = 2 And index = 29 And Not Date.IsLeapYear(Ngay.Year) Then index = 28
                Dim ngaysinhKH As Date = New Date(Ngay.Year, dau, index)
                ' cuoi is the number of days from the server date to the next birthday (next year's
                ' once this year's has passed). For
                ' example, today 10/03 and birthday 12/03 give 2, so the row is marked 1.
                cuoi = DateDiff(DateInterval.Day, NgaySVr(), ngaysinhKH)
                ' With a server date of 30/12, a 02/01 birthday first gives a negative count, then
                ' 3 against next year's date, so the row gets loai 1.
                If cuoi < 0 Then cuoi = DateDiff(DateInterval.Day, NgaySVr(), ngaysinhKH.AddYears(1))

                If cuoi <= 3 And cuoi >= 0 Then

                    dt.Rows(r)("loai") = 1

                Else
                    dt.Rows(r)("loai") = 0

                End If


            End If
        Next
        GridControl1.DataSource = dt
        Dim i As Integer
        i = GridView1.TopRowIndex
        i = i + dt.Rows.Count
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
    End Sub

    Private Sub Btnxem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnxem.Click
        Thongke()
    End Sub

    Private Sub BtnIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnIn.Click
        ' The header handler is attached before CreateDocument so that it runs while the preview
        ' pages are built.
        Dim ptl As New DevExpress.XtraPrinting.PrintableComponentLink(New DevExpress.XtraPrinting.PrintingSystem())
        ptl.Component = GridControl1
        AddHandler ptl.CreateMarginalHeaderArea, New DevExpress.XtraPrinting.CreateAreaEventHandler(AddressOf Me.Link_CreateMarginalHeaderArea)

        ptl.PaperKind = System.Drawing.Printing.PaperKind.A4
        ptl.Landscape = True
        ptl.CreateDocument()
        ptl.ShowPreview()
    End Sub
    ''' <summary>
    ''' Both bricks share the 0,0 origin. The title is centred, and the day/month range is pushed to
    ''' the bottom by its Far line alignment.
    ''' </summary>
    Public Sub Link_CreateMarginalHeaderArea(ByVal sender As Object, ByVal e As DevExpress.XtraPrinting.CreateAreaEventArgs)

        Dim pageInfoBrick() As DevExpress.XtraPrinting.PageInfoBrick
        ReDim pageInfoBrick(1)
        pageInfoBrick(0) = e.Graph.DrawPageInfo(DevExpress.XtraPrinting.PageInfo.None, "THỐNG KÊ NGÀY SINH KHÁCH HÀNG", Color.Black, New RectangleF(0, 0, 500, 35), DevExpress.XtraPrinting.BorderSide.None)
        pageInfoBrick(1) = e.Graph.DrawPageInfo(DevExpress.XtraPrinting.PageInfo.None, "Từ ngày " + Dtptungay.DateTime.ToString("dd/MM") + " đến ngày " + Dtpdenngay.DateTime.ToString("dd/MM") + "", Color.Black, New RectangleF(0, 0, 100, 20), DevExpress.XtraPrinting.BorderSide.None)
        pageInfoBrick(0).LineAlignment = DevExpress.XtraPrinting.BrickAlignment.Center
        pageInfoBrick(0).Alignment = DevExpress.XtraPrinting.BrickAlignment.Center
        pageInfoBrick(0).AutoWidth = True
        pageInfoBrick(0).Font = New Font("Arial", 17)
        pageInfoBrick(1).LineAlignment = DevExpress.XtraPrinting.BrickAlignment.Far
        pageInfoBrick(1).Alignment = DevExpress.XtraPrinting.BrickAlignment.Center
        pageInfoBrick(1).AutoWidth = True

    End Sub

    Private Sub Btnthoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnthoat.Click
        Me.Close()
    End Sub

    Private Sub GridView1_RowStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GridView1.RowStyle
        Dim View As DevExpress.XtraGrid.Views.Grid.GridView = sender
        ' Negative handles belong to group or filter rows, which have no loai cell.
        If e.RowHandle >= 0 Then
            Dim loaiText As String = View.GetRowCellDisplayText(e.RowHandle, View.Columns("loai"))
            ' Rows without a birth date show an empty loai, which CShort cannot convert.
            If loaiText <> "" Then
                Dim soluong As Short = CShort(loaiText)

                ' Only rows flagged 1, with a birthday within three days, get the
                ' salmon-to-seashell shading.
                If soluong = 1 Then
                    e.Appearance.BackColor = Color.Salmon
                    e.Appearance.BackColor2 = Color.SeaShell
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Public field of the delegate type declared below; this class neither sets nor calls it.
    ''' </summary>
    Public CloseForm As CloseTabPage
    Public Delegate Function CloseTabPage() As Integer
End Class
