Imports DevExpress.XtraEditors.Repository
''' <summary>
''' Edits the component list of one product, held as rows of tblSanPhamLapRap keyed by MaSanPham.
''' Load_Data binds those rows to the grid, grid edits stay in the DataTable as row states, and
''' btnCap_nhat_Click sends them to the database through SaveEntry and then reloads.
''' </summary>
Public Class CauHinhLapRap
    Public Id As Integer = 0
    ''' <summary>
    ''' Chooses between INSERT and UPDATA in btnCap_nhat_Click; btnSua_Click sets it to False.
    ''' </summary>
    Public flag As Boolean = False
    Public MaSanPham As String

    Private Sub CauHinhLapRap_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Opened without a product (from the menu), the user picks it here.
        cmbSanPham.Properties.ReadOnly = MaSanPham <> ""
        LookUpEditNhanVien.Properties.ReadOnly = True
        ' Form_Initial must run first: it binds the lookups and sets the login user as the
        ' employee, which Load_Data may then replace with the employee stored on the saved rows.
        Call Form_Initial()
        Call Load_Data()
    End Sub

    Private Sub Form_Initial()
        ' Fills the employee lookup from Nguoi_su_dung; the next line preselects the logged-in
        ' username.
        Call MdlCommon.Load_ComboBox("SELECT Username,Hoten From Nguoi_su_dung ", LookUpEditNhanVien, MdlCommon.CnnKetoan, False)
        LookUpEditNhanVien.EditValue = MdlCommon.clsLoginObj.strUsername
        'load data cho sản phẩm
        Dim tbldata As DataTable = DataAccess.Data.GetDataset("SELECT MaSp,TenSp,Donvt,ISNULL(BH,'')as [BH] FROM San_Pham where ISNULL(finish,0)=0", CommandType.Text, Nothing, Nothing).Tables(0)
        cmbSanPham.Properties.DataSource = tbldata
        cmbSanPham.Properties.ValueMember = "MaSp"
        cmbSanPham.Properties.DisplayMember = "TenSp"
        cmbSanPham.EditValue = MaSanPham

        RepositoryItemSearchLookUpEdit1.DataSource = tbldata
        RepositoryItemSearchLookUpEdit1.DisplayMember = "TenSp"
        RepositoryItemSearchLookUpEdit1.ValueMember = "MaSp"

        ' Same MaSp key, but shown as Donvt, so a cell holding a product code shows that product's
        ' unit.
        RepositoryItemLookUpEditSanPham.DataSource = tbldata
        RepositoryItemLookUpEditSanPham.ValueMember = "MaSp"
        RepositoryItemLookUpEditSanPham.DisplayMember = "Donvt"
    End Sub

    Private Sub Load_Data()
        Dim dt As DataTable
        ' ROW_NUMBER gives each row a display number STT from 1 in Id order; STT is never written
        ' back.
        Dim sql As String = "SELECT ROW_NUMBER() OVER(ORDER BY Id ASC) AS STT,* FROM tblSanPhamLapRap WHERE MaSanPham=@masp"
        dt = DataAccess.Data.GetDataset(sql, CommandType.Text, _
                              New List(Of String)(New String() {"masp"}), _
                              New List(Of Object)(New Object() {MaSanPham})).Tables(0)
        If dt Is Nothing = False Then
            ' SaveEntry later reads this same DataTable back from GridControl1.DataSource and
            ' relies on its row states.
            GridControl1.DataSource = dt
            If dt.Rows.Count > 0 Then
                ' The employee stored on the first row replaces the login user, and every save
                ' writes LookUpEditNhanVien.EditValue to all rows.
                LookUpEditNhanVien.EditValue = dt.Rows(0)("IdNhanVien")
                btnXoa.Enabled = True
                btnSua.Enabled = True
                btnThoat.Enabled = True
                btnCap_nhat.Enabled = False
            Else
                btnXoa.Enabled = False
                btnSua.Enabled = False
                btnThoat.Enabled = True
            End If
        End If
    End Sub


    ''' <summary>
    ''' Each failing check shows its own message, so both messages can appear before False is
    ''' returned.
    ''' </summary>
    Private Function kiemtra() As Boolean
        kiemtra = True
        If GridView1.RowCount = 1 Then
            kiemtra = False
            MessageBox.Show("Bạn chưa chọn linh kiện")
        End If
        If cmbSanPham.EditValue.ToString = "" Then
            kiemtra = False
            MessageBox.Show("Bạn chưa chọn sản phẩm")
        End If
    End Function

    Private Sub INSERT()
        ' Only the short date pattern is set back after saving; the culture stays the en-US object
        ' assigned here.
        Dim culture As System.Globalization.CultureInfo = New System.Globalization.CultureInfo("en-US")
        System.Windows.Forms.Application.CurrentCulture = culture
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        Call SaveEntry()
        Call Ctrl_Enable(Me, Kieu.Capnhat)
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
    End Sub

    Private Sub UPDATA()
        Dim culture As System.Globalization.CultureInfo = New System.Globalization.CultureInfo("en-US")
        System.Windows.Forms.Application.CurrentCulture = culture
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        Call SaveEntry()
        Call Ctrl_Enable(Me, Kieu.Capnhat)
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
    End Sub

#Region "Cac ham"
    ''' <summary>
    ''' Sends pending grid changes in this order: updates, then deletes, then inserts. AcceptChanges
    ''' runs only after every statement succeeds, so an exception leaves all row states pending.
    ''' </summary>
    Private Sub SaveEntry()
        Dim mTb As New DataTable
        mTb = GridControl1.DataSource

        If Not mTb Is Nothing Then
            ' GetChanges returns Nothing when no row has that state, hence each check.
            If Not mTb.GetChanges(DataRowState.Modified) Is Nothing Then
                For Each mRow As DataRow In mTb.GetChanges(DataRowState.Modified).Rows
                    UpdateEntry(mRow)
                Next
            End If
            If Not mTb.GetChanges(DataRowState.Deleted) Is Nothing Then
                For Each mRow As DataRow In mTb.GetChanges(DataRowState.Deleted).Rows
                    DeleteEntry(mRow)
                Next
            End If
            If Not mTb.GetChanges(DataRowState.Added) Is Nothing Then
                For Each mRow As DataRow In mTb.GetChanges(DataRowState.Added).Rows
                    AddNewEntry(mRow)
                Next
            End If
            mTb.AcceptChanges()
        End If
    End Sub

    Private Sub UpdateEntry(ByVal row As DataRow)
        Dim sqlcmd As String
        ' Rows are matched by Id; the employee comes from the form, not from the row.
        sqlcmd = "update tblSanPhamLapRap set IdLinhKien=@IdLinhKien,SoLuong=@soluong,GhiChu=@ghichu,BaoHanh=@BaoHanh,IdNhanVien=@IdNhanVien WHERE Id=@id"
        DataAccess.Data.ExecuteNonQuery(sqlcmd, CommandType.Text, _
                                       New List(Of String)(New String() {"IdLinhKien", "soluong", "ghichu", "BaoHanh", "IdNhanVien", "id"}), _
                                       New List(Of Object)(New Object() {row("IdLinhKien"), row("SoLuong"), row("GhiChu"), row("BaoHanh"), LookUpEditNhanVien.EditValue, row("Id")}))
    End Sub

    Private Sub DeleteEntry(ByVal row As DataRow)
        Dim id As Integer
        ' A deleted row only exposes its Original version; reading the current value would throw.
        id = CStr(row("Id", DataRowVersion.Original))
        DataAccess.Data.ExecuteNonQuery("Delete from tblSanPhamLapRap where Id=@id", CommandType.Text, _
                                        New List(Of String)(New String() {"id"}), _
                                        New List(Of Object)(New Object() {id}))
    End Sub

    Private Sub AddNewEntry(ByVal row As DataRow)
        Dim sqlcmd As String
        ' MaSanPham comes from the picker. The new row's real Id reaches the grid through the
        ' Load_Data reload in btnCap_nhat_Click.
        sqlcmd = "INSERT INTO tblSanPhamLapRap(MaSanPham,IdLinhKien,SoLuong,GhiChu,BaoHanh,IdNhanVien) values(@masp,@IdLinhKien,@soluong,@ghichu,@BaoHanh,@IdNhanVien) SELECT @Id= @@IDENTITY"
        DataAccess.Data.ExecuteNonQuery(sqlcmd, CommandType.Text, _
                                        New List(Of String)(New String() {"masp", "IdLinhKien", "soluong", "ghichu", "BaoHanh", "IdNhanVien", "id"}), _
                                        New List(Of Object)(New Object() {cmbSanPham.EditValue, row("IdLinhKien"), row("SoLuong"), row("GhiChu"), row("BaoHanh"), LookUpEditNhanVien.EditValue, row("Id")}))
    End Sub
#End Region

    Private Sub cmbSanPham_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSanPham.EditValueChanged
        ' When the product changes, the grid's DataSource is replaced, so unsaved grid edits for
        ' the previous product are dropped.
        If cmbSanPham.Properties.ReadOnly OrElse cmbSanPham.EditValue Is Nothing OrElse cmbSanPham.EditValue.ToString = "" Then Exit Sub
        MaSanPham = cmbSanPham.EditValue.ToString
        Load_Data()
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        Dim culture As System.Globalization.CultureInfo = New System.Globalization.CultureInfo("en-US")
        System.Windows.Forms.Application.CurrentCulture = culture
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "MM/dd/yyyy"
        If MsgBox("Bạn có thật sự muốn xoá không?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' Deletes every row of the product in one statement, whatever the grid shows, then
            ' closes the form; answering No changes nothing.
            DataAccess.Data.ExecuteNonQuery("Delete from tblSanPhamLapRap where MaSanPham=@masp", CommandType.Text, _
                                            New List(Of String)(New String() {"masp"}), _
                                            New List(Of Object)(New Object() {cmbSanPham.EditValue}))
            Me.Close()
        End If
        System.Windows.Forms.Application.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
    End Sub

    Private Sub btnSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click
        ' With flag False, the next save goes through UPDATA.
        Call Ctrl_Enable(Me, Kieu.Sua)
        GroupBox2.Enabled = True
        flag = False
    End Sub

    Private Sub btnHuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Validate, save, then reload so STT is renumbered and new rows get their database Ids. A
    ''' failed check exits before the buttons are re-enabled.
    ''' </summary>
    Private Sub btnCap_nhat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCap_nhat.Click
        If kiemtra() = True Then
            If flag Then
                Call INSERT()
            Else : Call UPDATA()
            End If
            Call Load_Data()
        Else : Exit Sub
        End If
        btnSua.Enabled = True
        btnThoat.Enabled = True
    End Sub

    Private Sub GridView1_InitNewRow(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.InitNewRowEventArgs) Handles GridView1.InitNewRow
        Dim rowView As DataRow = GridView1.GetDataRow(e.RowHandle)
        ' New rows start with quantity 1, and STT is Rows.Count + 1; for example, a count of 3
        ' gives STT 4. The zero branch gives the same value as the formula.
        rowView("SoLuong") = 1
        If rowView.Table.Rows.Count = 0 Then
            rowView("STT") = 1
        Else
            rowView("STT") = rowView.Table.Rows.Count + 1
        End If
    End Sub

    Private Sub GridView1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyDown
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        Dim focusedRowHandle As Integer = view.FocusedRowHandle
        If e.KeyCode = Keys.Delete Then
            ' Negative handles, such as the new-item row, are skipped. Deleting a loaded row marks
            ' it Deleted so SaveEntry sends a DELETE; an added row is simply dropped.
            If focusedRowHandle > -1 Then
                GridView1.DeleteRow(focusedRowHandle)
            End If
        End If

    End Sub

    Private Sub GridView1_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView1.CellValueChanged
        If e.Column.FieldName = "IdLinhKien" Then
            Dim rowView As DataRow = GridView1.GetDataRow(e.RowHandle)
            Dim dt As New DataTable
            dt = cmbSanPham.Properties.DataSource
            Dim masplmm As String = rowView(collinhkien.FieldName).ToString()
            ' The comparison ignores case and surrounding spaces, so " sp01" matches "SP01"; the
            ' offending row is removed at once.
            If MaSanPham.Trim.ToUpper = masplmm.Trim.ToUpper Then
                MessageBox.Show("Linh kiện không được trùng với sản phẩm")
                GridView1.DeleteRow(e.RowHandle)
                Exit Sub
            End If
            ' Single quotes are doubled to keep the DataTable.Select filter valid, e.g. A'B
            ' becomes MaSp='A''B'.
            Dim dr() As DataRow = dt.Select("MaSp='" & masplmm.Replace("'", "''") & "'")
            If dr.Length > 0 Then
                ' Warranty text is BH plus " tháng"; an empty BH gives just " tháng".
                rowView(colBaoHanh.FieldName) = dr(0)("BH") + " tháng"
            End If
        End If
    End Sub

End Class
