''' <summary>
''' Edits a single stock-purchase proposal: a header row in tblDeXuatNhapHang and its product lines
''' in tblDeXuatNhapHangChiTiet. On load, Form_Initial fills the lookups and Load_Data reads the
''' header and lines for Id into the controls and the grid. Saving checks the input with kiemtra.
''' The shared flag then chooses INSERT for a new header or UPDATA for an existing one. Either path
''' calls SaveEntry, which sends the grid's pending row changes before the grid is reloaded. Id,
''' flag and IsDaNhanHang are state shared across these handlers; Id must be set before the form
''' loads to open an existing proposal.
''' </summary>
Public Class DeXuatNhapHangUI
    Inherits frm_base
    ''' <summary>
    ''' True routes the next save to INSERT and a new number; False routes it to UPDATA. Load,
    ''' btnThem and btnSua set it.
    ''' </summary>
    Public flag As Boolean
    ''' <summary>
    ''' Header key. 0 means a new proposal: Load_Data then finds no header and binds an empty line
    ''' table. AddNewEntry uses this value as every new line's parent.
    ''' </summary>
    Public Id As Integer = 0
    ''' <summary>
    ''' Read from the header in Load_Data; when True the receive button is shown as done and
    ''' disabled.
    ''' </summary>
    Public IsDaNhanHang As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmBocao_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The product lookup in Form_Initial is queried by this date, so it runs on the server
        ' date even for an existing record whose own date Load_Data sets afterwards.
        Me.DateEditNgayLap.DateTime = MdlCommon.NgaySVr()
        Me.DateEditNgayLap.Enabled = False
        Me.txtSoPhieu.Properties.ReadOnly = True
        Me.spinThanhTien.Properties.ReadOnly = True
        Me.LookUpEditNhanVien.Properties.ReadOnly = True
        Me.btnNhanhang.Enabled = False
        Call Form_Initial()
        Call Load_Data()
        MdlCommon.Ctrl_QuyenForm(Me)
        ' These settings come after the common permission and enable helpers, so they override
        ' whatever button states those helpers set.
        If Id <> 0 Then
            Me.btnThem.Enabled = False
            Me.btnsuaBH.Enabled = True
            Me.btnThoat.Enabled = True
            Me.DateEditNgayLap.Enabled = True
        Else
            MdlCommon.Ctrl_Enable(Me, MdlCommon.Kieu.Them)
            Me.txtSoPhieu.Text = Lay_So()
            Me.btnSua.Enabled = False
            Me.btnXoa.Enabled = False
            Me.GroupBox2.Enabled = True
            flag = True
        End If
        If Me.checkBoxThanhToan.Checked Then
            Me.btnSua.Enabled = False
            Me.btnXoa.Enabled = False
            Me.btnCap_nhat.Enabled = False
            Me.cmbNhaCungCap.Properties.ReadOnly = True
            Me.spinThanhTien.Properties.ReadOnly = True
            Me.GridView1.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.None
            Me.btnThoat.Enabled = True
            Me.btnNhanhang.Enabled = Not IsDaNhanHang

            If IsDaNhanHang Then
                Me.btnNhanhang.Text = "Đã nhận hàng!"
            End If

        End If
    End Sub
    ''' <summary>
    ''' Both grid editors share one product table keyed on masp. One shows the product name (tensp)
    ''' and the other the unit (Donvt), so picking a product also fills the unit column.
    ''' </summary>
    Private Sub Form_Initial()
        MdlCommon.Load_ComboBox("SELECT Manv as Username,Hoten From tb_nhanvien", Me.LookUpEditNhanVien, MdlCommon.CnnKetoan, False)
        Call MdlCommon.Load_ComboBox("SELECT MaKh,TenKh,Tel FROM dbo.Khach_Hang WHERE ncc=1", cmbNhaCungCap, MdlCommon.CnnKetoan, False)          'load ncc 
        Dim params1 As New List(Of String)({"ngay"})
        Dim value1 As New List(Of Object)({DateEditNgayLap.DateTime.Date})

        Dim tbHangHoa As DataTable = DataAccess.Data.GetDataset("sp_LoadspDexuat", CommandType.StoredProcedure, params1, value1).Tables(0)   'tao nguon cho RepositoryItemSearchLookUpEdit1
        RepositoryItemSearchLookUpEdit1.DataSource = tbHangHoa
        RepositoryItemSearchLookUpEdit1.DisplayMember = "tensp"
        RepositoryItemSearchLookUpEdit1.ValueMember = "masp"

        Me.RepositoryItemLookUpEditSanPham.DataSource = tbHangHoa
        Me.RepositoryItemLookUpEditSanPham.ValueMember = "masp"
        Me.RepositoryItemLookUpEditSanPham.DisplayMember = "Donvt"
    End Sub
    ''' <summary>
    ''' Both queries use Id as a parameter, so an Id of 0 simply returns no rows. The ROW_NUMBER
    ''' column supplies the STT display order, which GridView1_InitNewRow continues for new lines.
    ''' </summary>
    Private Sub Load_Data()

        Dim query As String = "SELECT * FROM tblDeXuatNhapHang WHERE Id=@Id"
        Dim tb As DataTable = DataAccess.Data.GetDataset(query, CommandType.Text, New List(Of String)({"Id"}), New List(Of Object)({Id})).Tables(0)
        If tb.Rows.Count > 0 Then
            Me.DateEditNgayLap.EditValue = tb.Rows(0)("NgayLap")
            Me.txtSoPhieu.Text = tb.Rows(0)("sophieu")
            Me.Id = tb.Rows(0)("Id")
            Me.LookUpEditNhanVien.EditValue = tb.Rows(0)("IdNhanVien")
            Me.txtGhichu.EditValue = tb.Rows(0)("GhiChu")
            Me.checkBoxThanhToan.Checked = tb.Rows(0)("IsDaThanhToan")
            Me.spinThanhTien.Value = tb.Rows(0)("TongTien")
            Me.cmbNhaCungCap.EditValue = tb.Rows(0)("IdNhaCungCap")
            Me.IsDaNhanHang = tb.Rows(0)("IsDaNhanHang")
        End If
        Dim query_detail As String = "SELECT ROW_NUMBER() OVER(ORDER BY Id ASC) AS STT,* FROM tblDeXuatNhapHangChiTiet WHERE IdDeXuatNhapHang=@Id"
        Dim tb1 = DataAccess.Data.GetDataset(query_detail, CommandType.Text, New List(Of String)({"Id"}), New List(Of Object)({Id})).Tables(0)
        GridControl1.DataSource = tb1
    End Sub
    ''' <summary>
    ''' Both checks always run, so the goods message and the supplier error icon can appear
    ''' together. The result is True only if neither fails.
    ''' </summary>
    Private Function kiemtra() As Boolean
        Dim kq As Boolean = True

        If Me.GridView1.RowCount = 1 Then
            kq = False
            MessageBox.Show("Bạn chưa chọn hàng hóa")
        End If
        If Me.cmbNhaCungCap.EditValue.ToString = "" Then
            kq = False
            Me.ErrPro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
            Me.ErrPro.SetError(Me.cmbNhaCungCap, "Không để trống nhà cung cấp!")
            Me.ErrPro.SetIconAlignment(Me.cmbNhaCungCap, ErrorIconAlignment.MiddleRight)
        End If
        Return kq
    End Function

    ''' <summary>
    ''' Only the date is reset; the other header fields and the grid keep their current values.
    ''' </summary>
    Public Sub FormClear()
        Me.DateEditNgayLap.DateTime = MdlCommon.NgaySVr()
    End Sub
    ''' <summary>
    ''' Locks the number and date because the UPDATE in UPDATA writes neither column, so edits to
    ''' them would not be saved.
    ''' </summary>
    Private Sub btnSua_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSua.Click
        MdlCommon.Ctrl_Enable(Me, MdlCommon.Kieu.Sua)
        Me.GroupBox2.Enabled = True
        Me.txtSoPhieu.Enabled = False
        Me.DateEditNgayLap.Enabled = False
        flag = False
    End Sub
    Private Sub btnHuy_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnHuy.Click
        Me.ErrPro.Clear()
    End Sub
    Private Sub btnCap_nhat_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCap_nhat.Click
        Me.ErrPro.Clear()
        ' The number is computed again just before the insert, so a number taken by another
        ' proposal since the form opened is skipped. After either save, the lines are re-read so
        ' STT and Id come from the database.
        If kiemtra() Then
            If flag Then
                Me.txtSoPhieu.Text = Lay_So()
                INSERT()
            Else
                UPDATA()
            End If
            Me.GridControl1.DataSource = DataAccess.Data.GetDataset("SELECT ROW_NUMBER() OVER(ORDER BY Id ASC) AS STT,* FROM tblDeXuatNhapHangChiTiet WHERE IdDeXuatNhapHang=@Id", CommandType.Text, New List(Of String)({"Id"}), New List(Of Object)({Id})).Tables(0)
        Else
            Exit Sub
        End If

    End Sub
    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub
    Private Sub frmPhieuXN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Each shortcut fires only if its button is enabled, so the permission and state rules for
        ' the buttons also apply to the keyboard.
        If e.Control And e.KeyCode = Keys.U Then
            If Me.btnHuy.Enabled = True Then
                btnHuy_Click(sender, e)
            End If
        ElseIf e.Control And e.KeyCode = Keys.D Then
            If Me.btnXoa.Enabled = True Then
                btnXoa_Click(sender, e)
            End If
        ElseIf e.Control And e.KeyCode = Keys.E Then
            If Me.btnSua.Enabled = True Then
                btnSua_Click(sender, e)
            End If
        ElseIf e.Control And e.KeyCode = Keys.N Then
            If Me.btnThem.Enabled = True Then
                btnThem_Click(sender, e)
            End If
        ElseIf e.Control And e.KeyCode = Keys.S Then
            If Me.btnCap_nhat.Enabled = True Then
                btnCap_nhat_Click(sender, e)
            End If
        ElseIf e.Control And e.KeyCode = Keys.F4 Then
            If Me.btnThoat.Enabled = True Then
                btnThoat_Click(sender, e)
            End If
        End If
    End Sub
    Private Sub btnThem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnThem.Click
        Call Nhapmoi()
    End Sub
    Private Sub Nhapmoi()
        MdlCommon.Ctrl_Enable(Me, MdlCommon.Kieu.Them)
        flag = True
        Call FormClear()
    End Sub
    ''' <summary>
    ''' The culture is switched to en-US with a MM/dd/yyyy pattern around the write. Afterward only
    ''' the short date pattern goes back to dd/MM/yyyy, so the application culture stays en-US.
    ''' </summary>
    Private Sub INSERT()

        Dim cul As System.Globalization.CultureInfo = New System.Globalization.CultureInfo("en-US")
        System.Windows.Forms.Application.CurrentCulture = cul 'set gia tri trong chuong trinh
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        ' The batch sets @Id to the new identity, and Id is passed with it. AddNewEntry needs Id
        ' to hold the new header key by the time SaveEntry runs, or the lines would get the wrong
        ' parent.
        Dim query As String = "insert into tblDeXuatNhapHang(SoPhieu,NgayLap,IdNhaCungCap,IdNhanVien,GhiChu,IsDaThanhToan,TongTien,IdChiNhanh)values(@sophieu,@ngay,@nhacungcap,@idnhanvien,@ghichu,@thanhtoan,@tongtien,@idChiNhanh) SELECT @Id= @@IDENTITY"
        Dim params As New List(Of String)({"sophieu", "ngay", "nhacungcap", "idnhanvien", "ghichu", "thanhtoan", "tongtien", "idChiNhanh"})
        Dim values As New List(Of Object)({txtSoPhieu.Text, DateEditNgayLap.EditValue, cmbNhaCungCap.EditValue, LookUpEditNhanVien.EditValue, txtGhichu.Text, checkBoxThanhToan.Checked, spinThanhTien.Value, ""})
        Dim k As Integer = DataAccess.Data.ExecuteNonQuery(query, CommandType.Text, params, values, "Id", Id)
        ' Lines are written only when the header row was written, which keeps lines from being
        ' saved without a header.
        If k > 0 Then
            SaveEntry()
            MdlCommon.Ctrl_Enable(Me, MdlCommon.Kieu.Capnhat)
        End If

        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
    End Sub
    Private Sub UPDATA()

        Dim cul As System.Globalization.CultureInfo = New System.Globalization.CultureInfo("en-US")
        System.Windows.Forms.Application.CurrentCulture = cul 'set gia tri trong chuong trinh
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        ' Updates only supplier, employee, note, paid flag, total and update time. The number,
        ' creation date and receipt flag are left as stored.
        Dim query As String = "update tblDeXuatNhapHang set IdNhaCungCap=@nhacungcap,IdNhanVien=@idnhanvien,GhiChu=@ghichu,IsDaThanhToan=@thanhtoan,TongTien=@tongTien,NgayCapNhat=@ngayCapNhat WHERE Id=@id"
        Dim params As New List(Of String)({"nhacungcap", "idnhanvien", "ghichu", "thanhtoan", "tongtien", "ngayCapNhat", "id"})
        Dim values As New List(Of Object)({cmbNhaCungCap.EditValue, "", txtGhichu.Text, checkBoxThanhToan.Checked, spinThanhTien.Value, MdlCommon.NgaySVr(), Id})
        Dim k As Integer = DataAccess.Data.ExecuteNonQuery(query, CommandType.Text, params, values)
        If k > 0 Then
            SaveEntry()
            MdlCommon.Ctrl_Enable(Me, MdlCommon.Kieu.Capnhat)
        End If
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
    End Sub
    ''' <summary>
    ''' Reads the grid's bound table, sends modified, then deleted, then added rows, and finally
    ''' accepts all changes. AcceptChanges marks every row Unchanged, so pressing save again does
    ''' not resend the same edits.
    ''' </summary>
    Private Sub SaveEntry()

        Dim tb As New DataTable
        tb = Me.GridControl1.DataSource
        If tb Is Nothing Then Exit Sub

        Dim r As DataRow
        Dim r1 As DataRow
        Dim r2 As DataRow

        If tb.GetChanges(DataRowState.Modified) IsNot Nothing Then
            For Each r In tb.GetChanges(DataRowState.Modified).Rows
                UpdateEntry(r)
            Next
        End If

        If tb.GetChanges(DataRowState.Deleted) IsNot Nothing Then
            For Each r1 In tb.GetChanges(DataRowState.Deleted).Rows
                DeleteEntry(r1)
            Next
        End If

        If tb.GetChanges(DataRowState.Added) IsNot Nothing Then
            For Each r2 In tb.GetChanges(DataRowState.Added).Rows
                AddNewEntry(r2)
            Next
        End If

        'After done with the update
        tb.AcceptChanges()


    End Sub

    Private Sub UpdateEntry(ByVal row As DataRow)

        Dim query As String = "update tblDeXuatNhapHangChiTiet set MaSanPham=@masp,SoLuong=@soluong,GhiChu=@ghichu WHERE Id=@id"
        Dim params As New List(Of String)({"masp", "soluong", "ghichu", "id"})
        Dim values As New List(Of Object)({row("MaSanPham"), row("SoLuong"), row("GhiChu"), row("Id")})
        DataAccess.Data.ExecuteNonQuery(query, CommandType.Text, params, values)
    End Sub
    Private Sub DeleteEntry(ByVal row As DataRow)
        ' A deleted DataRow has no Current version, so the key must be read from the Original
        ' version; reading it the normal way would throw.
        Dim Id As Integer = CType(row("Id", DataRowVersion.Original), String)
        DataAccess.Data.ExecuteNonQuery("Delete from tblDeXuatNhapHangChiTiet where Id=@id", CommandType.Text, New List(Of String)({"id"}), New List(Of Object)({Id}))
    End Sub
    Private Sub AddNewEntry(ByVal row As DataRow)
        Dim query As String = "INSERT INTO tblDeXuatNhapHangChiTiet(IdDeXuatNhapHang,MaSanPham,SoLuong,GhiChu) values(@idDeXuat,@masp,@soluong,@ghichu) SELECT @Id= @@IDENTITY"
        Dim params As New List(Of String)({"masp", "soluong", "ghichu", "idDeXuat"})

        ' Values are matched to the names list by position, so they are added in the same order:
        ' masp, soluong, ghichu, idDeXuat.
        Dim values As New List(Of Object)
        values.Add(row("MaSanPham"))
        values.Add(row("SoLuong"))
        values.Add(row("GhiChu"))
        values.Add(Id)

        Dim id_a As Integer

        DataAccess.Data.ExecuteNonQuery(query, CommandType.Text, params, values, "Id", id_a)
        row("Id") = id_a

    End Sub
    Private Sub btnXoa_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnXoa.Click
        Dim cul As System.Globalization.CultureInfo = New System.Globalization.CultureInfo("en-US")
        System.Windows.Forms.Application.CurrentCulture = cul 'set gia tri trong chuong trinh
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        If MsgBox("Bạn có thật sự muốn xoá không?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            DataAccess.Data.ExecuteNonQuery("Update tblDeXuatNhapHang set IsDelete=1 where Id=@id", CommandType.Text, New List(Of String)({"id"}), New List(Of Object)({Id}))
        End If
        Me.btnXoa.Enabled = False
        Me.btnSua.Enabled = False
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
    End Sub
    ''' <summary>
    ''' Returns the highest stored number plus one, for example 42 when the maximum is 41. It
    ''' returns 1 when the table is empty or the maximum is NULL.
    ''' </summary>
    Public Function Lay_So() As Integer
        Dim tbs As New DataTable
        tbs = MdlCommon.Load_DataTable("SELECT Max(Sophieu)as Sophieu FROM tblDeXuatNhapHang", MdlCommon.CnnKetoan)

        If tbs.Rows.Count > 0 And Not IsDBNull(tbs.Rows(0)("Sophieu")) Then
            Return tbs.Rows(0)("Sophieu") + 1
        Else
            Return 1
        End If
    End Function
    Private Sub checkBoxThanhToan_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkBoxThanhToan.CheckedChanged
        ' The total can be edited only while the proposal is marked paid.
        Me.spinThanhTien.Properties.ReadOnly = Not Me.checkBoxThanhToan.Checked
    End Sub

    Private Sub btnNhanhang_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNhanhang.Click

        ' Only the receipt flag is changed. The button stays disabled afterward, matching what
        ' Load shows on the next open.
        If MsgBox("Bạn đã nhận hàng", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            DataAccess.Data.ExecuteNonQuery("Update tblDeXuatNhapHang set IsDaNhanHang=1 where Id=@id", CommandType.Text, New List(Of String)({"id"}), New List(Of Object)({Id}))
            Me.btnNhanhang.Enabled = False
        End If
    End Sub

    Private Sub GridView1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles GridView1.KeyDown
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView
        view = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        Dim irow As Integer
        irow = view.FocusedRowHandle
        If e.KeyCode = Keys.Delete Then
            ' Data rows have handles of 0 or more; negative handles are special rows such as the
            ' new-item row and are ignored. A deleted existing row becomes Deleted in the bound
            ' table, which is how SaveEntry finds it.
            If irow > -1 Then
                Me.GridView1.DeleteRow(irow)
            End If
        End If
    End Sub

    ''' <summary>
    ''' New lines default to quantity 0 and an empty note. STT continues the table's count: with 3
    ''' rows present it gets 4, and with none it gets 1.
    ''' </summary>
    Private Sub GridView1_InitNewRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.InitNewRowEventArgs) Handles GridView1.InitNewRow

        Dim row As DataRow = Me.GridView1.GetDataRow(e.RowHandle)

        row("SoLuong") = 0
        row("GhiChu") = ""

        If (row.Table.Rows.Count = 0) Then
            row("STT") = 1
        Else
            row("STT") = row.Table.Rows.Count + 1
        End If

    End Sub

End Class
