' Edits one assembly slip stored in tblPhieuLapRap, together with its component rows in
' tblPhieuLapRapChiTiet, which are shown in GridView1. On load the form fills its pickers and
' reads the header and detail rows for Id, where 0 means a new slip. It then sets which buttons
' work, and a finished slip becomes read-only. The flag field decides whether saving inserts or
' updates the header; either way SaveEntry then writes the grid's pending row changes with Id as
' the parent key, and the grid is reloaded. Picking a product in insert mode fills the grid from
' that product's stored component list, and finishing hands Id to a stored procedure.
Imports DataAccess

Public Class PhieuLapRapUI
    ''' <summary>
    ''' True while the form is in insert mode (new slip or btnThem) and False after btnSua;
    ''' btnCap_nhat_Click uses it to choose INSERT or UPDATA, and cmbSanPham_EditValueChanged only
    ''' rebuilds the grid when it is True.
    ''' </summary>
    Public flag As Boolean
    ''' <summary>
    ''' Key of the slip being edited; 0 marks a new slip. SaveEntry and the finish, delete and
    ''' serial actions all use it as the slip's key, so after an insert it must hold the new
    ''' identity before detail rows are written.
    ''' </summary>
    Public Id As Integer = 0
    ''' <summary>
    ''' Loaded from the stored header in Load_Data; when True the load code locks editing and
    ''' disables btnHoanThanh.
    ''' </summary>
    Public IsHoanThanh As Boolean
    ''' <summary>
    ''' Order matters: Form_Initial binds the lookup data sources before Load_Data assigns their
    ''' EditValues, and button states are set last so they reflect IsHoanThanh as just read from the
    ''' database.
    ''' </summary>
    Private Sub PhieuLapRapUI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.DateEditNgayLap.DateTime = NgaySVr()
        DateEditNgayLap.Enabled = False
        txtSoPhieu.Properties.ReadOnly = True
        LookUpEditNhanVien.Properties.ReadOnly = True

        Form_Initial()
        ' Runs even for a new slip; with Id 0 no header row is found, but the empty detail table
        ' still gives the grid its columns.
        Load_Data()
        Ctrl_QuyenForm(Me)
        If Id <> 0 Then
            Me.btnThem.Enabled = False
            Me.btnThoat.Enabled = True
            Me.DateEditNgayLap.Enabled = True
            ' A finished slip cannot be edited, deleted or saved, and hiding the new-item row
            ' stops components being added in the grid.
            If IsHoanThanh = True Then
                Me.btnSua.Enabled = False
                Me.btnXoa.Enabled = False
                Me.btnCap_nhat.Enabled = False
                GridView1.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.None

                Me.btnThoat.Enabled = True
            End If
            btnHoanThanh.Enabled = Not (IsHoanThanh)
        Else
            Ctrl_Enable(Me, Kieu.Them)
            ' The number shown here is provisional; btnCap_nhat_Click calls Lay_So again just
            ' before inserting.
            txtSoPhieu.Text = Lay_So()

            Me.btnSua.Enabled = False
            Me.btnXoa.Enabled = False
            GroupBox2.Enabled = True
            flag = True
            btnHoanThanh.Enabled = False
        End If
    End Sub
    Private Sub Form_Initial()
        Load_ComboBox("SELECT Username,Hoten From Nguoi_su_dung ", Me.LookUpEditNhanVien, CnnKetoan, False)
        ' Defaults the employee to the logged-in user; Load_Data overwrites this with the stored
        ' employee when an existing slip is opened.
        LookUpEditNhanVien.EditValue = clsLoginObj.strUsername

        ' One warehouse table feeds both the product warehouse and the component warehouse
        ' pickers; only the product warehouse gets a default value.
        Dim dt As DataTable = DataAccess.Data.GetDataset("SELECT MaKho,TenKho From Kho_hang", CommandType.Text, Nothing, Nothing).Tables(0)
        'Load kho sp
        cmbKhoSanPham.Properties.DataSource = dt
        cmbKhoSanPham.Properties.ValueMember = "MaKho"
        cmbKhoSanPham.Properties.DisplayMember = "TenKho"
        cmbKhoSanPham.EditValue = clsLoginObj.strKhoMacDinh
        'Load kho LK
        cmbKhoLinhKien.Properties.DataSource = dt
        cmbKhoLinhKien.Properties.ValueMember = "MaKho"
        cmbKhoLinhKien.Properties.DisplayMember = "TenKho"
        ' Products with finish null or 0 feed the product picker, the component picker and the
        ' unit column alike. TonCuoi, the closing stock of all warehouses, shows in the component list.
        Dim dt2 As DataTable = DataAccess.Data.GetDataset("SELECT MaSp,TenSp,Donvt,ISNULL(BH,'')as [BH],ISNULL((SELECT SUM(Toncuoi) FROM Ton_kho WHERE Ton_kho.Masp=San_Pham.MaSp),0) as [TonCuoi] FROM San_Pham where ISNULL(finish,0)=0", CommandType.Text, Nothing, Nothing).Tables(0)
        cmbSanPham.Properties.DataSource = dt2
        cmbSanPham.Properties.ValueMember = "MaSp"
        cmbSanPham.Properties.DisplayMember = "TenSp"
        RepositoryItemSearchLookUpEdit1.DataSource = dt2
        RepositoryItemSearchLookUpEdit1.DisplayMember = "TenSp"
        RepositoryItemSearchLookUpEdit1.ValueMember = "MaSp"
        RepositoryItemLookUpEditSanPham.DataSource = dt2
        RepositoryItemLookUpEditSanPham.ValueMember = "MaSp"
        RepositoryItemLookUpEditSanPham.DisplayMember = "Donvt"
    End Sub

    Private Sub Load_Data()
        Dim dt As DataTable = DataAccess.Data.GetDataset("SELECT Ngaylap ,IdNhanVien ,MaSanPham ,Serial ,GhiChu ,IsHoanThanh ,IsHuy ,SoPhieu,IdKhoSanPham,IdKhoLinhKien FROM tblPhieuLapRap WHERE Id=@Id" _
                                                         , CommandType.Text, New List(Of String)(New String() {"Id"}), New List(Of Object)(New Object() {Id})).Tables(0)
        ' With no matching header row the controls keep the defaults set in the load code and
        ' Form_Initial.
        If dt.Rows.Count > 0 Then
            DateEditNgayLap.EditValue = dt.Rows(0)("NgayLap")
            txtSoPhieu.Text = dt.Rows(0)("sophieu")
            cmbSanPham.EditValue = dt.Rows(0)("MaSanPham")
            LookUpEditNhanVien.EditValue = dt.Rows(0)("IdNhanVien")
            txtGhichu.EditValue = dt.Rows(0)("GhiChu")
            txtSerial.EditValue = dt.Rows(0)("Serial")
            IsHoanThanh = dt.Rows(0)("IsHoanThanh")
            cmbKhoSanPham.EditValue = dt.Rows(0)("IdKhoSanPham")
            cmbKhoLinhKien.EditValue = dt.Rows(0)("IdKhoLinhKien")
        End If
        ' STT is a 1-based display sequence ordered by Id, worked out at read time rather than
        ' stored.
        Dim dt2 As DataTable = DataAccess.Data.GetDataset("SELECT ROW_NUMBER() OVER(ORDER BY Id ASC) AS STT,* FROM tblPhieuLapRapChiTiet WHERE IdPhieuLapRap=@Id" _
                                                         , CommandType.Text, New List(Of String)(New String() {"Id"}), New List(Of Object)(New Object() {Id})).Tables(0)
        GridControl1.DataSource = dt2

    End Sub
    ''' <summary>
    ''' Runs both checks, so both messages can appear together. A grid RowCount of 1 is treated as
    ''' having only the new-item row, that is, no components.
    ''' </summary>
    Private Function kiemtra() As Boolean
        kiemtra = True
        If GridView1.RowCount = 1 Then
            kiemtra = False
            MessageBox.Show("Bạn chưa chọn linh kiện")
        End If

        If cmbSanPham.EditValue Is Nothing OrElse cmbSanPham.EditValue.ToString = "" Then
            kiemtra = False
            MessageBox.Show("Bạn chưa chọn sản phẩm")
        End If
    End Function

    Public Sub FormClear()
        DateEditNgayLap.DateTime = NgaySVr()
    End Sub

    ''' <summary>
    ''' Next slip number is the largest stored SoPhieu plus one, for example 41 gives 42; with no
    ''' slips, or a NULL maximum, it returns 1.
    ''' </summary>
    Public Function Lay_So() As Integer
        Dim tb As New DataTable
        tb = Load_DataTable("SELECT Max(Sophieu)as Sophieu FROM tblPhieuLapRap", CnnKetoan)
        If tb.Rows.Count > 0 And Not IsDBNull(tb.Rows(0)("Sophieu")) Then
            Return tb.Rows(0)("Sophieu") + 1
        Else
            Return 1
        End If
    End Function

#Region "Data binding"
    Private Sub INSERT()

        ' The culture is switched to en-US with a month-first date pattern while the database call
        ' runs; afterwards only ShortDatePattern is set back to dd/MM/yyyy, so the culture stays
        ' en-US.
        Dim ci As New System.Globalization.CultureInfo("en-US")
        System.Windows.Forms.Application.CurrentCulture = ci
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"

        Dim kq As Integer
        ' A new slip is always saved as not finished and not cancelled. The trailing "Id", Me.Id
        ' pair is for the identity selected into @Id, which SaveEntry then uses as IdPhieuLapRap
        ' for the detail rows.
        kq = DataAccess.Data.ExecuteNonQuery("insert into tblPhieuLapRap(SoPhieu,NgayLap,IdNhanVien,GhiChu,IsHoanThanh,MaSanPham,Serial,IsHuy,IdKhoSanPham,IdKhoLinhKien)values(@sophieu,@ngay,@idnhanvien,@ghichu,@IsHoanThanh,@MaSanPham,@Serial,@Ishuy,@IdKhoSanPham,@IdKhoLinhKien) SELECT @Id= @@IDENTITY" _
                                             , CommandType.Text, New List(Of String)(New String() {"sophieu", "ngay", "idnhanvien", "ghichu", "IsHoanThanh", "MaSanPham", "Serial", "Ishuy", "IdKhoSanPham", "IdKhoLinhKien"}) _
                                             , New List(Of Object)(New Object() {txtSoPhieu.Text, DateEditNgayLap.EditValue, LookUpEditNhanVien.EditValue, txtGhichu.Text, False, cmbSanPham.EditValue, txtSerial.EditValue, _
                                                                                 False, cmbKhoSanPham.EditValue, cmbKhoLinhKien.EditValue}) _
                                             , "Id", Me.Id)
        ' Detail rows are written only after the header insert reports affected rows, so
        ' components are never saved without a header.
        If kq > 0 Then
            SaveEntry()
            Ctrl_Enable(Me, Kieu.Capnhat)
        End If
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
    End Sub
    Private Sub UPDATA()
        Dim ci As New System.Globalization.CultureInfo("en-US")
        System.Windows.Forms.Application.CurrentCulture = ci
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        Dim kq As Integer
        ' SoPhieu, NgayLap, IsHoanThanh and IsHuy are not changed by an update; only the employee,
        ' note, product, serial and the two warehouses are.
        kq = DataAccess.Data.ExecuteNonQuery("update tblPhieuLapRap set IdNhanVien=@idnhanvien,GhiChu=@ghichu,MaSanPham=@MaSanPham,Serial=@Serial,IdKhoSanPham=@IdKhoSanPham,IdKhoLinhKien=@IdKhoLinhKien WHERE Id=@id" _
                                             , CommandType.Text, New List(Of String)(New String() {"idnhanvien", "ghichu", "MaSanPham", "Serial", "IdKhoSanPham", "IdKhoLinhKien", "id"}) _
                                             , New List(Of Object)(New Object() {LookUpEditNhanVien.EditValue, txtGhichu.Text, cmbSanPham.EditValue, txtSerial.EditValue, cmbKhoSanPham.EditValue, cmbKhoLinhKien.EditValue, Id}))
        If kq > 0 Then
            Me.SaveEntry()
            Ctrl_Enable(Me, Kieu.Capnhat)
        End If
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
    End Sub

#Region "Save grid"
    ''' <summary>
    ''' Sends the grid table's pending changes row by row (modified rows, then deleted, then added)
    ''' and then calls AcceptChanges so the same changes are not sent again on the next save.
    ''' </summary>
    Private Sub SaveEntry()
        Dim dta As New DataTable
        dta = GridControl1.DataSource
        If Not dta Is Nothing = True Then
            If Not dta.GetChanges(DataRowState.Modified) Is Nothing = True Then
                For Each r As DataRow In dta.GetChanges(DataRowState.Modified).Rows
                    UpdateEntry(r)
                Next
            End If
            If Not dta.GetChanges(DataRowState.Deleted) Is Nothing Then
                For Each r As DataRow In dta.GetChanges(DataRowState.Deleted).Rows
                    DeleteEntry(r)
                Next
            End If
            If Not dta.GetChanges(DataRowState.Added) Is Nothing = True Then
                For Each r As DataRow In dta.GetChanges(DataRowState.Added).Rows
                    AddNewEntry(r)
                Next
            End If
            ' Without this, a second save would replay every update, delete and insert.
            dta.AcceptChanges()
        End If

    End Sub

    Private Sub UpdateEntry(ByVal row As DataRow)
        DataAccess.Data.ExecuteNonQuery("update tblPhieuLapRapChiTiet set IdLinhKien=@IdLinhKien,SoLuong=@soluong,BaoHanh=@BaoHanh,Serial=@Serial WHERE Id=@id" _
                                             , CommandType.Text, New List(Of String)(New String() {"IdLinhKien", "soluong", "BaoHanh", "Serial", "id"}) _
                                             , New List(Of Object)(New Object() {row("IdLinhKien"), row("SoLuong"), row("BaoHanh"), row("Serial"), row("Id")}))
    End Sub
    Private Sub DeleteEntry(ByVal row As DataRow)
        Dim idChiTiet As Integer
        ' A deleted DataRow's current values cannot be read, so the key comes from its Original
        ' version.
        idChiTiet = CInt(CStr(row("Id", DataRowVersion.Original)))
        Dim kq As Integer
        kq = DataAccess.Data.ExecuteNonQuery("Delete from tblPhieuLapRapChiTiet where Id=@id" _
                                             , CommandType.Text, New List(Of String)(New String() {"id"}) _
                                             , New List(Of Object)(New Object() {idChiTiet}))
    End Sub
    Private Sub AddNewEntry(ByVal row As DataRow)
        Dim newId As Integer
        Dim kq As Integer
        ' Each new component row is linked to the slip through Id, so this needs a nonzero Id from
        ' INSERT or Load_Data.
        kq = DataAccess.Data.ExecuteNonQuery("INSERT INTO tblPhieuLapRapChiTiet(IdPhieuLapRap,IdLinhKien,SoLuong,BaoHanh,Serial) values(@IdPhieuLapRap,@IdLinhKien,@soluong,@BaoHanh,@Serial) SELECT @Id= @@IDENTITY" _
                                             , CommandType.Text, New List(Of String)(New String() {"IdLinhKien", "soluong", "BaoHanh", "Serial", "IdPhieuLapRap"}) _
                                             , New List(Of Object)(New Object() {row("IdLinhKien"), row("SoLuong"), row("BaoHanh"), row("Serial"), Id}) _
                                             , "Id", newId)
        ' Writes the database identity back into the row passed in; btnCap_nhat_Click reloads the
        ' grid from the database after saving anyway.
        row("Id") = newId
    End Sub
#End Region
#End Region
    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Cancelling only sets IsHuy=1; the slip and its component rows stay in the tables.
    ''' </summary>
    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        Dim ci As New System.Globalization.CultureInfo("en-US")
        System.Windows.Forms.Application.CurrentCulture = ci
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        If MsgBox("Bạn có thật sự muốn xoá không?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Dim kq As Integer
            kq = DataAccess.Data.ExecuteNonQuery("Update tblPhieuLapRap set IsHuy=1 where Id=@id" _
                                                 , CommandType.Text, New List(Of String)(New String() {"id"}) _
                                                 , New List(Of Object)(New Object() {Id}))
        End If
        ' These buttons are disabled whether or not the user confirmed.
        btnXoa.Enabled = False
        btnSua.Enabled = False
        btnThem.Enabled = False
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
    End Sub

    ''' <summary>
    ''' Switches to update mode: the slip number and date stay locked because UPDATA does not write
    ''' them, and finishing is blocked until the edit is saved.
    ''' </summary>
    Private Sub btnSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click
        Ctrl_Enable(Me, Kieu.Sua)
        GroupBox2.Enabled = True
        txtSoPhieu.Enabled = False
        DateEditNgayLap.Enabled = False
        flag = False
        btnHoanThanh.Enabled = False
    End Sub

    Private Sub btnThem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click
        Ctrl_Enable(Me, Kieu.Them)
        flag = True
        FormClear()
    End Sub
    Private Sub btnCap_nhat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCap_nhat.Click
        If kiemtra() = False Then
            Exit Sub
        End If
        ' In insert mode the slip number is taken again at save time, so the stored SoPhieu is the
        ' current maximum plus one rather than the value shown at load.
        If flag = True Then
            txtSoPhieu.Text = Lay_So()
            INSERT()
        Else
            UPDATA()
        End If
        'load lai luoi chi tiet
        Me.GridControl1.DataSource = DataAccess.Data.GetDataset("SELECT ROW_NUMBER() OVER(ORDER BY Id ASC) AS STT,* FROM tblPhieuLapRapChiTiet WHERE IdPhieuLapRap=@Id" _
                                                         , CommandType.Text, New List(Of String)(New String() {"Id"}), New List(Of Object)(New Object() {Id})).Tables(0)
        ' Finishing is allowed only after at least one successful pass through save, since the
        ' stored procedure works on the saved slip.
        btnHoanThanh.Enabled = True
    End Sub
    Private Sub cmbSanPham_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSanPham.EditValueChanged
        If flag = False Then
            Exit Sub
        End If
        If cmbSanPham.EditValue Is Nothing Then
            Exit Sub
        Else
            ' Clears the component rows but keeps the last row (the new-item row counted in
            ' RowCount), so a new product choice replaces rather than adds to the list.
            While GridView1.RowCount >= 2
                GridView1.DeleteRow(0)
            End While
            Dim dt As DataTable = DataAccess.Data.GetDataset("Select IdLinhKien, SoLuong, BaoHanh, GhiChu from tblSanPhamLapRap where [MaSanPham]=@MaSanPham", CommandType.Text _
                                                             , New List(Of String)(New String() {"MaSanPham"}), New List(Of Object)(New Object() {cmbSanPham.EditValue})).Tables(0)
            ' Each template component is appended at the old RowCount - 1 handle. With only the
            ' new-item row, the first component gets handle 0 and STT 1; the next one sees
            ' RowCount 2, so it gets handle 1 and STT 2.
            If Not dt Is Nothing And dt.Rows.Count > 0 Then
                Dim maxrow As Integer
                Dim dr As DataRow
                For Each r As DataRow In dt.Rows
                    maxrow = GridView1.RowCount - 1
                    GridView1.AddNewRow()
                    GridView1.UpdateCurrentRow()
                    dr = GridView1.GetDataRow(maxrow)
                    dr(collinhkien.FieldName) = r(collinhkien.FieldName)
                    dr("Soluong") = r("Soluong")
                    dr("Serial") = ""
                    dr("BaoHanh") = r("BaoHanh")
                    ' Id 0 marks these as unsaved rows; SaveEntry inserts them as Added rows, and
                    ' the database then assigns real keys.
                    dr("Id") = 0
                    dr("STT") = maxrow + 1
                    GridView1.UpdateCurrentRow()
                Next
            End If
        End If

    End Sub

    Private Sub btnCreateSerial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateSerial.Click
        ' A GUID string has 36 characters; removing its 4 dashes leaves 32 hex digits, and the
        ' first 12 of these, uppercased, become the serial.
        Dim serial As String = Guid.NewGuid.ToString()
        serial = serial.Replace("-", "")
        serial = serial.Substring(0, 12)
        txtSerial.EditValue = serial.ToUpper()
    End Sub

    ''' <summary>
    ''' Rejects a component equal to the slip's product; the match ignores case and surrounding
    ''' spaces, so "ab1 " matches "AB1".
    ''' </summary>
    Private Sub GridView1_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView1.CellValueChanged
        If e.Column.FieldName = "IdLinhKien" Then
            Dim row As DataRow = GridView1.GetDataRow(e.RowHandle)
            Dim dt As New DataTable
            dt = cmbSanPham.Properties.DataSource


            Dim Masanpham As String = row(collinhkien.FieldName)
            If Convert.ToString(cmbSanPham.EditValue).Trim.ToUpper = Masanpham.Trim.ToUpper Then
                MessageBox.Show("Linh kiện không được trùng với sản phẩm")
                ' The offending row is removed from the grid instead of keeping the rejected
                ' value.
                GridView1.DeleteRow(e.RowHandle)
            Else
                Exit Sub
            End If
        End If
    End Sub

    Private Sub RepositoryItemButtonSerial_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonSerial.ButtonClick
        Dim drFocus As DataRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)
        If drFocus IsNot Nothing Then
            ' Received serials of the component are picked as for an issue, under the slip's Id
            ' negated so that they never meet a stock voucher's.
            Dim ser As New frm_nhapserial
            ser.StartPosition = FormStartPosition.CenterScreen
            ser.IDPhieuxuat = -Id
            ser.Masp = drFocus("IdLinhKien").ToString
            ' The picker is told how many serials to pick from the row's quantity; a quantity that
            ' does not parse as an integer throws here.
            ser.soluong = CInt(drFocus("SoLuong").ToString)

            ser.ShowDialog()
            ' An empty result from the picker leaves the row's Serial unchanged and clears its
            ' Ghichu.
            If Not ser.Serial = "" Then
                drFocus("Serial") = ser.Serial
            Else
                drFocus("Ghichu") = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Finishing needs both warehouses and a product serial. Each failed check sets the date
    ''' pattern back before leaving, because the exits skip the reset at the end.
    ''' </summary>
    Private Sub btnHoanThanh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHoanThanh.Click
        Dim ci As New System.Globalization.CultureInfo("en-US")
        System.Windows.Forms.Application.CurrentCulture = ci
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        Dim err As Integer = If(Not cmbKhoSanPham.EditValue Is Nothing AndAlso Not cmbKhoSanPham.EditValue.ToString.Trim.Length = 0, 0, 1)
        If err = 1 Then
            MsgBox("Bạn phải chọn kho sản phẩm")
            System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
            Exit Sub
        End If
        err = If(Not cmbKhoLinhKien.EditValue Is Nothing AndAlso Not cmbKhoLinhKien.EditValue.ToString.Trim.Length = 0, 0, 1)
        If err = 1 Then
            MsgBox("Bạn phải chọn kho linh kiện")
            System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
            Exit Sub
        End If
        If txtSerial.Text.Trim.Length = 0 Then
            MsgBox("Bạn phải gán Serial cho sản phẩm")
            System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
            Exit Sub
        End If
        If MsgBox("Bạn muốn kết thúc lắp ráp? Khi kết thúc bạn không sửa được phiếu nữa." & vbCrLf & _
                  " Bạn cần kiểm tra lại các thông tin SẢN PHẨM, SERIAL...", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' The finishing work for slip Id is done inside proc_HoanThanhLapRap. Afterwards the
            ' form disables editing, and on the next load IsHoanThanh locks the form completely.
            DataAccess.Data.ExecuteNonQuery("proc_HoanThanhLapRap" _
                                                , CommandType.StoredProcedure, New List(Of String)(New String() {"IdPhieuLapRap"}) _
                                                , New List(Of Object)(New Object() {Id}))
            btnXoa.Enabled = False
            btnSua.Enabled = False
            btnThem.Enabled = False
            btnHoanThanh.Enabled = False
        End If

        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
    End Sub
End Class
