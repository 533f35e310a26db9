' Manages customer support tickets: the upper group edits one ticket stored in Tb_phieuhotro, and
' the grid lists rows of View_hotro for a date range and optional filters. Each entry combo has a
' "2" twin filled from the same lookup table, and the twins only narrow the list in Thongke. Flag
' chooses between Insert and Update when btnCap_nhat saves, and click_ decides whether a grid
' click copies the focused row into the editing fields. Thongke sets an en-US culture with a
' month-first short date. The Load handler runs it before any save, and the SQL built later
' depends on that because it joins dates in as text.
Imports DevExpress.XtraPrinting
Imports Accounts.MdlCommon
Imports System.Drawing.Printing
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Globalization
Public Class Frm_hotrokh
    Inherits frm_base

    ''' <summary>
    ''' Insert or update mode for btnCap_nhat: True only between btnThem and a save or cancel. False
    ''' means the save updates the row whose sophieu is in txtSophieu.
    ''' </summary>
    Private Flag As Boolean = False
#Region "Khai bao"
    ''' <summary>
    ''' Starts True, so grid clicks load rows as soon as the form opens. btnSua leaves it True, so
    ''' clicking another row while editing replaces the fields, including the sophieu key that the
    ''' update uses.
    ''' </summary>
    Private click_ As Boolean = True
#End Region

    ''' <summary>
    ''' Fills every entry combo and its filter twin from the same query, so both show the same
    ''' codes. This must run before Thongke, which reads the filter combos.
    ''' </summary>
    Private Sub loadcombobox()
        'Mã đơn vi
        cmbDonvi.Properties.DataSource = MdlCommon.Load_DataTable("Select Madv,Tenvt,Tendv from Don_vi order by Tendv", CnnKetoan)
        cmbDonvi.Properties.DisplayMember = "Tendv"
        cmbDonvi.Properties.ValueMember = "Madv"
        'Nhân viên
        MdlCommon.Load_ComboBox("Select Username,Hoten from Nguoi_su_dung order by Hoten", cmbnhanvien, CnnKetoan, False)
        'hỗ trợ cho phân tích
        MdlCommon.Load_ComboBox("Select Madv,Tenvt,Tendv from Don_vi order by Tendv", cmbDonvi2, CnnKetoan, False)
        MdlCommon.Load_ComboBox("Select Username,Hoten from Nguoi_su_dung order by Hoten", cmbnhanvien2, CnnKetoan, False)

        'Dịch vu
        MdlCommon.Load_ComboBox("Select Ma,Ten from Tb_Dichvu order by Ten", cmbdichvu, CnnKetoan, False)
        MdlCommon.Load_ComboBox("Select Ma,Ten from Tb_Dichvu order by Ten", cmbdichvu2, CnnKetoan, False)
        'Lĩnh vực
        MdlCommon.Load_ComboBox("Select Ma,Ten from Tb_Linhvuc order by Ten", cmblinhvuc, CnnKetoan, False)
        MdlCommon.Load_ComboBox("Select Ma,Ten from Tb_Linhvuc order by Ten", cmblinhvuc2, CnnKetoan, False)
        'mức ưu tiên

        MdlCommon.Load_ComboBox("Select Ma,Ten from Tb_Mucuutien order by Ten", cmbuutien, CnnKetoan, False)
        MdlCommon.Load_ComboBox("Select Ma,Ten from Tb_Mucuutien order by Ten", cmbuutien2, CnnKetoan, False)
        'trạng thái
        MdlCommon.Load_ComboBox("Select Ma,Ten from Tb_Trangthai order by Ma", cmbtrangthai, CnnKetoan, False)
        MdlCommon.Load_ComboBox("Select Ma,Ten from Tb_Trangthai order by Ma", cmbtrangthai2, CnnKetoan, False)


        cmbsanpham.Properties.DataSource = MdlCommon.Load_DataTable("Select Masp,Tensp from San_pham order by Tensp", CnnKetoan)
        cmbsanpham.Properties.DisplayMember = "Tensp"
        cmbsanpham.Properties.ValueMember = "Masp"


        ' Preselects code "10" for lĩnh vực and trạng thái. xoadl never clears these two, so they
        ' keep their value from one new ticket to the next.
        cmblinhvuc.EditValue = "10"

        cmbtrangthai.EditValue = "10"

    End Sub

    ''' <summary>
    ''' Turns a value into text that can sit inside a quoted SQL literal. Nothing becomes an empty
    ''' string, and each single quote is doubled, so O'Brien becomes O''Brien.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function

    ''' <summary>
    ''' Loads every ticket from Date3 onward, with no upper date and none of the filters. After a
    ''' delete, the grid can therefore show more rows than Thongke would.
    ''' </summary>
    Private Sub loaddata_to_grid()

        Dim dt As New DataTable

        Dim sqlgrid As String = "SELECT * FROM [View_hotro]"
        sqlgrid = sqlgrid & "  where Ngay1 >='" & Date3.DateTime & "' order by sophieu"

        dt = Load_DataTable(sqlgrid, CnnKetoan)
        grdDetail.DataSource = dt

    End Sub

    ''' <summary>
    ''' Next ticket number is the numeric maximum of sophieu plus one, so a highest value of 1042
    ''' gives 1043. When the table is empty, MAX returns NULL and numbering starts at 1000.
    ''' </summary>
    Public Function Lay_ma() As Integer
        Dim dt As New DataTable
        Dim sql As String
        sql = "SELECT Max(cast(sophieu as int))as sophieu FROM Tb_phieuhotro "
        dt = Load_DataTable(sql, CnnKetoan)
        If dt.Rows.Count > 0 And IsDBNull(dt.Rows(0)("sophieu")) = False Then
            Return dt.Rows(0)("sophieu") + 1
        Else
            Return 1000
        End If
    End Function
    ''' <summary>
    ''' Enables the ticket group only while Flag is True (adding).
    ''' </summary>
    Private Sub deactive_control()
        If Flag = False Then
            GroupBox1.Enabled = False
        Else : GroupBox1.Enabled = True
        End If
    End Sub
    Private Sub enabel_ctr()
        GroupBox1.Enabled = True
    End Sub
    ''' <summary>
    ''' Checks every required field instead of stopping at the first gap, so all missing fields get
    ''' a blinking error icon at once. It returns False if any of them is empty.
    ''' </summary>
    Private Function kiemtra() As Boolean
        Dim tt As Boolean = True

        If txtSophieu.Text.Trim = "" Then
            tt = False
            Error1.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            Error1.SetError(txtSophieu, "Không để trống số phiếu!")
            Error1.SetIconAlignment(txtSophieu, ErrorIconAlignment.MiddleRight)
        End If
        ' With these loose comparisons, VB treats an unset EditValue (Nothing) as equal to "", so
        ' a cleared combo fails the check too.
        If cmbDonvi.EditValue = "" Then
            tt = False
            Error1.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            Error1.SetError(cmbDonvi, "Chưa chọn khách hàng!")
            Error1.SetIconAlignment(cmbDonvi, ErrorIconAlignment.MiddleRight)
        End If

        If cmbnhanvien.EditValue = "" Then
            tt = False
            Error1.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            Error1.SetError(cmbnhanvien, "Chưa chọn nhân viên hỗ trợ!")
            Error1.SetIconAlignment(cmbnhanvien, ErrorIconAlignment.MiddleRight)
        End If
        If cmbsanpham.EditValue = "" Then
            tt = False
            Error1.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            Error1.SetError(cmbsanpham, "Chưa chọn sản phẩm hỗ trợ!")
            Error1.SetIconAlignment(cmbsanpham, ErrorIconAlignment.MiddleRight)
        End If

        If cmbtrangthai.EditValue = "" Then
            tt = False
            Error1.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            Error1.SetError(cmbtrangthai, "Không để trống!")
            Error1.SetIconAlignment(cmbtrangthai, ErrorIconAlignment.MiddleRight)
        End If
        If cmbuutien.EditValue = "" Then
            tt = False
            Error1.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            Error1.SetError(cmbuutien, "Không để trống!")
            Error1.SetIconAlignment(cmbuutien, ErrorIconAlignment.MiddleRight)
        End If
        If cmblinhvuc.EditValue = "" Then
            tt = False
            Error1.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            Error1.SetError(cmblinhvuc, "Không để trống!")
            Error1.SetIconAlignment(cmblinhvuc, ErrorIconAlignment.MiddleRight)
        End If
        If cmbdichvu.EditValue = "" Then
            tt = False
            Error1.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            Error1.SetError(cmbdichvu, "Không để trống!")
            Error1.SetIconAlignment(cmbdichvu, ErrorIconAlignment.MiddleRight)
        End If

        Return tt
    End Function

    ''' <summary>
    ''' The default range runs from Monday of the current week to the following Saturday. Filter
    ''' combos are loaded before Thongke runs, and the en-US culture that Thongke sets stays in
    ''' force for later saves.
    ''' </summary>
    Private Sub Frm_hotrokh_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ngay As String = ""
        ' The weekday name is taken from the client's Date.Today, the same date the arithmetic
        ' below uses. The enum name is English whatever the session or client language is.
        ngay = Date.Today.DayOfWeek.ToString()

        ' Each case steps back to Monday. On a Wednesday the offset is -2. On a Sunday it is -6,
        ' so Date4 becomes the Saturday before today and today's tickets fall outside the default
        ' range.
        Select Case ngay
            Case "Monday" : Date3.DateTime = Date.Today
            Case "Tuesday" : Date3.DateTime = Date.Today.AddDays(-1)
            Case "Wednesday" : Date3.DateTime = Date.Today.AddDays(-2)
            Case "Thursday" : Date3.DateTime = Date.Today.AddDays(-3)
            Case "Friday" : Date3.DateTime = Date.Today.AddDays(-4)
            Case "Saturday" : Date3.DateTime = Date.Today.AddDays(-5)
            Case "Sunday" : Date3.DateTime = Date.Today.AddDays(-6)
        End Select
        date1.DateTime = Today.Date
        Date2.DateTime = Today.Date
        ' Monday plus 5 days gives Saturday, the inclusive end date used by the BETWEEN in
        ' Thongke.
        Date4.DateTime = Date3.DateTime.AddDays(5)
        loadcombobox()
        Thongke()
        Ctrl_QuyenForm(Me)
        GroupBox2.Enabled = True
        grdDetail.Enabled = True
    End Sub

#Region "Khai báo nút lệnh"
    ''' <summary>
    ''' Clears the customer, staff, product, priority and service selections and both text boxes.
    ''' trạng thái, lĩnh vực, date and phone fields are left as they are.
    ''' </summary>
    Private Sub xoadl()
        cmbnhanvien.EditValue = ""
        'mã sản phẩm
        cmbsanpham.EditValue = ""
        'mức ưu tiên
        cmbuutien.EditValue = ""
        'mã dịch vụ
        cmbdichvu.EditValue = ""
        'mã đơn vị
        cmbDonvi.EditValue = ""
        RichMota.Text = ""
        Richykienkh.Text = ""

    End Sub

#End Region

    ''' <summary>
    ''' Switches to insert mode. It blanks the ticket fields and proposes the next number from
    ''' Lay_ma, which is assigned as text to txtSophieu.
    ''' </summary>
    Private Sub btnThem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click
        Flag = True
        ' While this is False, clicking the grid does not overwrite the fields being typed. Hủy
        ' and Ghi set it back to True.
        click_ = False
        xoadl()
        Clear_Control(GroupBox1)
        GroupBox1.Enabled = True
        txtSophieu.Text = Lay_ma()
        Ctrl_Enable(Me, Kieu.Them)
    End Sub

    ''' <summary>
    ''' Saves only when kiemtra passes. Flag then decides between Insert and an Update keyed by
    ''' sophieu. Afterwards the grid is reloaded through Thongke, both modes are reset, and the
    ''' error icons are cleared.
    ''' </summary>
    Private Sub btnCap_nhat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCap_nhat.Click
        If kiemtra() = False Then Exit Sub
        Dim Sql As String
        If Flag = True Then
            Sql = "Insert into Tb_phieuhotro([sophieu],[madv],[manv],[masp],[ma_UT],[ma_TT],[ma_DV],[ma_LV],[ngay1],[ngay2],[ykienKh],[mota],[DienThoai]) "
            Sql = Sql & " values('" & txtSophieu.Text.Replace("'", "''") & "','" & SqlText(cmbDonvi.EditValue) & "','" & SqlText(cmbnhanvien.EditValue) & "','" & SqlText(cmbsanpham.EditValue) & "',"
            Sql = Sql & "'" & SqlText(cmbuutien.EditValue) & "','" & SqlText(cmbtrangthai.EditValue) & "','" & SqlText(cmbdichvu.EditValue) & "','" & SqlText(cmblinhvuc.EditValue) & "',"
            ' The N prefix keeps Vietnamese text in the comment, description and phone fields as
            ' Unicode. Dates are cut to midnight and turned into text by the current culture,
            ' which Thongke has set to month-first.
            Sql = Sql & "'" & date1.DateTime.Date & "' ,'" & Date2.DateTime.Date & "',N'" & Richykienkh.Text.Replace("'", "''") & "',N'" & RichMota.Text.Replace("'", "''") & "',N'" & txtDienThoai.Text.Replace("'", "''") & "') "

        Else
            ' The Where clause matches on the trimmed sophieu, while the Insert above stores the
            ' text untrimmed.
            Sql = "Update Tb_phieuhotro set madv='" & SqlText(cmbDonvi.EditValue) & "',manv ='" & SqlText(cmbnhanvien.EditValue) & "',masp='" & SqlText(cmbsanpham.EditValue) & "',"
            Sql = Sql & "ma_UT='" & SqlText(cmbuutien.EditValue) & "',ma_TT='" & SqlText(cmbtrangthai.EditValue) & "',ma_DV='" & SqlText(cmbdichvu.EditValue) & "',ma_LV='" & SqlText(cmblinhvuc.EditValue) & "',"
            Sql = Sql & "ngay1='" & date1.DateTime.Date & "' ,ngay2='" & Date2.DateTime.Date & "',ykienKh=N'" & Richykienkh.Text.Replace("'", "''") & "',mota=N'" & RichMota.Text.Replace("'", "''") & "',DienThoai=N'" & txtDienThoai.Text.Replace("'", "''") & "' Where sophieu='" & txtSophieu.Text.Trim.Replace("'", "''") & "'"

        End If
        Command_Exc(Sql, CnnKetoan)
        Thongke()
        Ctrl_Enable(Me, Kieu.Capnhat)
        Flag = False
        click_ = True
        Error1.Clear()
        GroupBox2.Enabled = True
        grdDetail.Enabled = True
    End Sub

    ''' <summary>
    ''' Leaves any mode, turns grid clicks back on and clears the editable fields without saving
    ''' anything.
    ''' </summary>
    Private Sub btnHuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHuy.Click
        Flag = False
        click_ = True
        xoadl()
        Ctrl_Enable(Me, Kieu.Huy)
        GroupBox2.Enabled = True
        grdDetail.Enabled = True
        GroupBox1.Enabled = True
    End Sub

    ''' <summary>
    ''' A non-empty customer is taken as the sign that a ticket is loaded. Setting Flag False makes
    ''' the next save an Update.
    ''' </summary>
    Private Sub btnSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click
        If cmbDonvi.EditValue = "" Then
            MsgBox("Chưa chọn đối tượng để sửa")
        Else
            Flag = False
            GroupBox1.Enabled = True
            Ctrl_Enable(Me, Kieu.Sua)
        End If
    End Sub

    ''' <summary>
    ''' Deletes the ticket whose number is in txtSophieu after a Yes/No confirmation, then refreshes
    ''' the grid with loaddata_to_grid rather than Thongke.
    ''' </summary>
    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        Dim sqlDel As String
        Dim Ret As Integer
        If cmbDonvi.EditValue = "" Then
            MsgBox("Chưa chọn đối tượng để xóa!")
        Else
            Try
                sqlDel = "Delete FROM [Tb_phieuhotro] Where sophieu='" & txtSophieu.Text.Trim.Replace("'", "''") & "'"
                Ret = MsgBox("Bạn có chắc chắn muốn xóa không?", MsgBoxStyle.YesNo, "Thông báo")
                ' 6 is the value MsgBox returns for Yes. Any other answer skips the delete.
                If Ret = 6 Then
                    Command_Exc(sqlDel, CnnKetoan)
                    Clear_Control(GroupBox1)
                    loaddata_to_grid()
                End If
            Catch ex As Exception
                MessageBox.Show("Có lỗi khi xóa dữ liệu!", "Thông báo", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try
        End If
        ' Runs whatever the answer was, so the fields are cleared even when the user picks No or
        ' an error is caught.
        xoadl()


    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

#Region "thống kê"

    ''' <summary>
    ''' Builds the list query from the Date3–Date4 range, which BETWEEN includes at both ends, then
    ''' adds one equality condition for each filter combo that is not empty. The filters are
    ''' combined with AND, and the rows are ordered by sophieu.
    ''' </summary>
    Private Sub thongke()
        Dim dt As New DataTable
        ' Replaces the thread culture with en-US and a month-first short date. Dates joined into
        ' SQL text here and in btnCap_nhat then come out month-first, whatever the machine's
        ' regional settings are.
        Dim IC As CultureInfo = New CultureInfo("en-US")
        Application.CurrentCulture = IC
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"

        Dim sq As String = "SELECT * FROM [View_hotro]"
        sq = sq & " where [ngay1]  between '" & Date3.DateTime.Date & "' and '" & Date4.DateTime.Date & "'"
        If cmbDonvi2.EditValue <> "" Then sq = sq & " and madv='" & SqlText(cmbDonvi2.EditValue) & "'"
        If cmbnhanvien2.EditValue <> "" Then sq = sq & " and Manv='" & SqlText(cmbnhanvien2.EditValue) & "'"
        ' The service filter tests the displayed Text, while the other filters test EditValue.
        If cmbdichvu2.Text <> "" Then sq = sq & " and ma_dv='" & SqlText(cmbdichvu2.EditValue) & "'"
        If cmblinhvuc2.EditValue <> "" Then sq = sq & " and Ma_lv='" & SqlText(cmblinhvuc2.EditValue) & "'"
        If cmbtrangthai2.EditValue <> "" Then sq = sq & " and ma_tt='" & SqlText(cmbtrangthai2.EditValue) & "'"
        If cmbuutien2.EditValue <> "" Then sq = sq & " and Ma_ut='" & SqlText(cmbuutien2.EditValue) & "'"
        sq = sq & " order by sophieu"
        dt = Load_DataTable(sq, CnnKetoan)
        grdDetail.DataSource = dt
    End Sub
    ''' <summary>
    ''' Copies the focused row's columns into the editing fields, but only while click_ is True. It
    ''' sets the same culture as Thongke first.
    ''' </summary>
    Private Sub GridView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.Click
        Dim IC As CultureInfo = New CultureInfo("en-US")
        Application.CurrentCulture = IC
        Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        If click_ = True Then
            Dim dkv As DataRowView
            ' GetRow returns Nothing when no row has focus, for example on an empty grid, and the
            ' check below skips the copy in that case.
            dkv = CType(GridView1.GetRow(GridView1.FocusedRowHandle), DataRowView)
            If (Not (dkv Is Nothing)) Then
                txtSophieu.Text = dkv("sophieu")
                cmbDonvi.EditValue = dkv("madv")
                cmbnhanvien.EditValue = dkv("manv")
                cmbsanpham.EditValue = dkv("masp")
                cmbtrangthai.EditValue = dkv("ma_tt")
                cmbuutien.EditValue = dkv("ma_ut")
                cmblinhvuc.EditValue = dkv("ma_lv")
                cmbdichvu.EditValue = dkv("ma_dv")
                Richykienkh.Text = dkv("ykienkh")
                RichMota.Text = dkv("mota")
                txtDienThoai.Text = dkv("dienthoai")
                date1.DateTime = dkv("ngay1")
                Date2.DateTime = dkv("ngay2")
            End If
        End If
    End Sub

    Private Sub btnxem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnxem.Click
        Thongke()
    End Sub

    ''' <summary>
    ''' In every filter combo's KeyUp handler, Delete clears that filter and Enter reruns Thongke
    ''' with the current filters.
    ''' </summary>
    Private Sub cmbDonvi2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbDonvi2.KeyUp
        If e.KeyCode = Keys.Delete Then
            cmbDonvi2.EditValue = ""
        End If
        If e.KeyCode = Keys.Enter Then
            Thongke()
        End If
    End Sub
    Private Sub cmbnhanvien2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbnhanvien2.KeyUp
        If e.KeyCode = Keys.Delete Then
            cmbnhanvien2.EditValue = ""
        End If
        If e.KeyCode = Keys.Enter Then
            Thongke()
        End If

    End Sub

    Private Sub cmbtrangthai2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbtrangthai2.KeyUp
        If e.KeyCode = Keys.Delete Then
            cmbtrangthai2.EditValue = ""
        End If
        If e.KeyCode = Keys.Enter Then
            Thongke()
        End If
    End Sub
    Private Sub cmbuutien2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbuutien2.KeyUp
        If e.KeyCode = Keys.Delete Then
            cmbuutien2.EditValue = ""
        End If
        If e.KeyCode = Keys.Enter Then
            Thongke()
        End If
    End Sub
    Private Sub cmblinhvuc2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmblinhvuc2.KeyUp
        If e.KeyCode = Keys.Delete Then
            cmblinhvuc2.EditValue = ""
        End If
        If e.KeyCode = Keys.Enter Then
            Thongke()
        End If
    End Sub
    Private Sub cmbdichvu2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbdichvu2.KeyUp
        If e.KeyCode = Keys.Delete Then
            cmbdichvu2.EditValue = ""
        End If
        If e.KeyCode = Keys.Enter Then
            Thongke()
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Clears the customer error icon and shows the selected customer's name in Labtenkh. The code
    ''' is expected to come from the Don_vi list, so the lookup returns a row.
    ''' </summary>
    Private Sub cmbDonvi_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Error1.SetError(cmbDonvi, "")
        If (cmbDonvi.EditValue <> "") Then
            Dim sql As String
            Dim dt As New DataTable
            sql = "select Tendv from don_vi where madv='" & SqlText(Me.cmbDonvi.EditValue) & "'"
            dt = Load_DataTable(sql, CnnKetoan)
            Labtenkh.Text = dt.Rows(0)(0)
        Else
            Labtenkh.Text = ""
        End If
    End Sub

    Private Sub cmbsanpham_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Error1.SetError(cmbsanpham, "")
    End Sub

    Private Sub cmbnhanvien_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbnhanvien.EditValueChanged
        Error1.SetError(cmbnhanvien, "")
    End Sub

    Private Sub cmbuutien_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbuutien.EditValueChanged
        Error1.SetError(cmbuutien, "")
    End Sub

    Private Sub cmbdichvu_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbdichvu.EditValueChanged
        Error1.SetError(cmbdichvu, "")
    End Sub

    ''' <summary>
    ''' Builds a fresh print link on each click, so the header handler is attached only once per
    ''' document. It then shows an A4 landscape preview of the grid.
    ''' </summary>
    Private Sub btnexcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnexcel.Click
        Dim link As New PrintableComponentLink(New PrintingSystem())
        link.Component = grdDetail


        AddHandler link.CreateMarginalHeaderArea, AddressOf Link_CreateMarginalHeaderArea

        link.PaperKind = PaperKind.A4
        link.Landscape = True
        link.CreateDocument()

        link.ShowPreview()
    End Sub
    ''' <summary>
    ''' Draws the preview's page header with two text bricks: the report title in 17-point Arial and
    ''' the date range.
    ''' </summary>
    Public Sub Link_CreateMarginalHeaderArea(ByVal sender As Object, ByVal e As CreateAreaEventArgs)
        Dim pageInfoBrick(1) As PageInfoBrick

        pageInfoBrick(0) = e.Graph.DrawPageInfo(PageInfo.None, "TỔNG HỢP HỖ TRỢ KHÁCH HÀNG", Color.Black, New RectangleF(0, 0, 500, 35), BorderSide.None)
        ' The range is formatted explicitly as dd/MM/yyyy, so the header shows day-first even
        ' though Thongke set the culture to month-first.
        pageInfoBrick(1) = e.Graph.DrawPageInfo(PageInfo.None, "Từ ngày " & Date3.DateTime.ToString("dd/MM/yyyy") & " đến ngày " & Date4.DateTime.ToString("dd/MM/yyyy") & "", Color.Black, New RectangleF(0, 0, 100, 20), BorderSide.None)

        With pageInfoBrick(0)
            .LineAlignment = BrickAlignment.Center
            .Alignment = BrickAlignment.Center
            .AutoWidth = True
            CType(pageInfoBrick(0), TextBrick).Font = New Font("Arial", 17)
        End With
        With pageInfoBrick(1)
            ' Far aligns this brick to the bottom of the header area, which places the date range
            ' below the vertically centred title. Both bricks are centred horizontally.
            .LineAlignment = BrickAlignment.Far
            .Alignment = BrickAlignment.Center
            .AutoWidth = True
        End With

    End Sub
End Class
