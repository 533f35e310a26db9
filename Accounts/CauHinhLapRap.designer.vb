<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CauHinhLapRap
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CauHinhLapRap))
        Me.Label14 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbSanPham = New DevExpress.XtraEditors.LookUpEdit
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colStt = New DevExpress.XtraGrid.Columns.GridColumn
        Me.collinhkien = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemSearchLookUpEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemSearchLookUpEdit
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colmasp = New DevExpress.XtraGrid.Columns.GridColumn
        Me.coltensp = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colTonCuoi = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colDvt = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemLookUpEditSanPham = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.colSoluong = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemSpinEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
        Me.colBaoHanh = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colGhiChu = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemButtonEditLichTiem = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.RepositoryItemButtonEditPhieuTiem = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.LookUpEditNhanVien = New DevExpress.XtraEditors.LookUpEdit
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnSua = New DevExpress.XtraEditors.SimpleButton
        Me.btnXoa = New DevExpress.XtraEditors.SimpleButton
        Me.btnThoat = New DevExpress.XtraEditors.SimpleButton
        Me.btnCap_nhat = New DevExpress.XtraEditors.SimpleButton
        Me.GroupBox2.SuspendLayout()
        CType(Me.cmbSanPham.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemSearchLookUpEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemLookUpEditSanPham, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemSpinEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEditLichTiem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEditPhieuTiem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LookUpEditNhanVien.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label14.Font = New System.Drawing.Font("Times New Roman", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(0, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(757, 43)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "CẤU HÌNH LẮP RÁP"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.cmbSanPham)
        Me.GroupBox2.Controls.Add(Me.GridControl1)
        Me.GroupBox2.Controls.Add(Me.LookUpEditNhanVien)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(8, 38)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(743, 414)
        Me.GroupBox2.TabIndex = 75
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Thông tin"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(9, 81)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 15)
        Me.Label1.TabIndex = 78
        Me.Label1.Text = "Linh kiện lắp ráp"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(111, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 15)
        Me.Label2.TabIndex = 77
        Me.Label2.Text = "Sản phẩm"
        '
        'cmbSanPham
        '
        Me.cmbSanPham.EditValue = ""
        Me.cmbSanPham.Location = New System.Drawing.Point(181, 20)
        Me.cmbSanPham.Name = "cmbSanPham"
        Me.cmbSanPham.Properties.AutoHeight = False
        Me.cmbSanPham.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSanPham.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbSanPham.Size = New System.Drawing.Size(407, 24)
        Me.cmbSanPham.TabIndex = 75
        '
        'GridControl1
        '
        Me.GridControl1.Location = New System.Drawing.Point(7, 99)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemSpinEdit1, Me.RepositoryItemLookUpEditSanPham, Me.RepositoryItemButtonEditLichTiem, Me.RepositoryItemButtonEditPhieuTiem, Me.RepositoryItemSearchLookUpEdit1})
        Me.GridControl1.Size = New System.Drawing.Size(730, 272)
        Me.GridControl1.TabIndex = 10
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colStt, Me.collinhkien, Me.colDvt, Me.colSoluong, Me.colBaoHanh, Me.colGhiChu})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'colStt
        '
        Me.colStt.Caption = "TT"
        Me.colStt.FieldName = "STT"
        Me.colStt.Name = "colStt"
        Me.colStt.Visible = True
        Me.colStt.VisibleIndex = 0
        Me.colStt.Width = 45
        '
        'collinhkien
        '
        Me.collinhkien.Caption = "Linh kiện"
        Me.collinhkien.ColumnEdit = Me.RepositoryItemSearchLookUpEdit1
        Me.collinhkien.FieldName = "IdLinhKien"
        Me.collinhkien.Name = "collinhkien"
        Me.collinhkien.Visible = True
        Me.collinhkien.VisibleIndex = 1
        Me.collinhkien.Width = 263
        '
        'RepositoryItemSearchLookUpEdit1
        '
        Me.RepositoryItemSearchLookUpEdit1.AutoHeight = False
        Me.RepositoryItemSearchLookUpEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemSearchLookUpEdit1.Name = "RepositoryItemSearchLookUpEdit1"
        Me.RepositoryItemSearchLookUpEdit1.NullText = "Chọn linh kiện..."
        Me.RepositoryItemSearchLookUpEdit1.View = Me.GridView2
        '
        'GridView2
        '
        Me.GridView2.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colmasp, Me.coltensp, Me.colTonCuoi})
        Me.GridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'colmasp
        '
        Me.colmasp.Caption = "Mã hàng hóa"
        Me.colmasp.FieldName = "MaSp"
        Me.colmasp.Name = "colmasp"
        Me.colmasp.Visible = True
        Me.colmasp.VisibleIndex = 0
        '
        'coltensp
        '
        Me.coltensp.Caption = "Hàng hóa"
        Me.coltensp.FieldName = "TenSp"
        Me.coltensp.Name = "coltensp"
        Me.coltensp.Visible = True
        Me.coltensp.VisibleIndex = 1
        Me.coltensp.Width = 150
        '
        'colTonCuoi
        '
        Me.colTonCuoi.Caption = "Đvt"
        Me.colTonCuoi.FieldName = "Donvt"
        Me.colTonCuoi.Name = "colTonCuoi"
        Me.colTonCuoi.Visible = True
        Me.colTonCuoi.VisibleIndex = 2
        '
        'colDvt
        '
        Me.colDvt.Caption = "Đvt"
        Me.colDvt.ColumnEdit = Me.RepositoryItemLookUpEditSanPham
        Me.colDvt.FieldName = "IdLinhKien"
        Me.colDvt.Name = "colDvt"
        Me.colDvt.Visible = True
        Me.colDvt.VisibleIndex = 2
        Me.colDvt.Width = 55
        '
        'RepositoryItemLookUpEditSanPham
        '
        Me.RepositoryItemLookUpEditSanPham.AutoHeight = False
        Me.RepositoryItemLookUpEditSanPham.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemLookUpEditSanPham.Name = "RepositoryItemLookUpEditSanPham"
        Me.RepositoryItemLookUpEditSanPham.NullText = ""
        '
        'colSoluong
        '
        Me.colSoluong.Caption = "Số lượng"
        Me.colSoluong.ColumnEdit = Me.RepositoryItemSpinEdit1
        Me.colSoluong.DisplayFormat.FormatString = "###,###"
        Me.colSoluong.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colSoluong.FieldName = "SoLuong"
        Me.colSoluong.Name = "colSoluong"
        Me.colSoluong.SummaryItem.DisplayFormat = "{0:###,###}"
        Me.colSoluong.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Me.colSoluong.Visible = True
        Me.colSoluong.VisibleIndex = 3
        Me.colSoluong.Width = 55
        '
        'RepositoryItemSpinEdit1
        '
        Me.RepositoryItemSpinEdit1.AutoHeight = False
        Me.RepositoryItemSpinEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemSpinEdit1.Name = "RepositoryItemSpinEdit1"
        '
        'colBaoHanh
        '
        Me.colBaoHanh.Caption = "Bảo hành"
        Me.colBaoHanh.FieldName = "BaoHanh"
        Me.colBaoHanh.Name = "colBaoHanh"
        Me.colBaoHanh.Visible = True
        Me.colBaoHanh.VisibleIndex = 4
        Me.colBaoHanh.Width = 107
        '
        'colGhiChu
        '
        Me.colGhiChu.Caption = "Ghi chú"
        Me.colGhiChu.FieldName = "GhiChu"
        Me.colGhiChu.Name = "colGhiChu"
        Me.colGhiChu.Visible = True
        Me.colGhiChu.VisibleIndex = 5
        Me.colGhiChu.Width = 187
        '
        'RepositoryItemButtonEditLichTiem
        '
        Me.RepositoryItemButtonEditLichTiem.AutoHeight = False
        Me.RepositoryItemButtonEditLichTiem.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus)})
        Me.RepositoryItemButtonEditLichTiem.Name = "RepositoryItemButtonEditLichTiem"
        Me.RepositoryItemButtonEditLichTiem.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'RepositoryItemButtonEditPhieuTiem
        '
        Me.RepositoryItemButtonEditPhieuTiem.AutoHeight = False
        Me.RepositoryItemButtonEditPhieuTiem.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus)})
        Me.RepositoryItemButtonEditPhieuTiem.Name = "RepositoryItemButtonEditPhieuTiem"
        Me.RepositoryItemButtonEditPhieuTiem.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'LookUpEditNhanVien
        '
        Me.LookUpEditNhanVien.Location = New System.Drawing.Point(547, 377)
        Me.LookUpEditNhanVien.Name = "LookUpEditNhanVien"
        Me.LookUpEditNhanVien.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.LookUpEditNhanVien.Properties.Appearance.Options.UseBackColor = True
        Me.LookUpEditNhanVien.Properties.AutoHeight = False
        Me.LookUpEditNhanVien.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LookUpEditNhanVien.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Username", "Username"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Hoten", 30, "Tên nhân viên")})
        Me.LookUpEditNhanVien.Properties.NullText = ""
        Me.LookUpEditNhanVien.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.LookUpEditNhanVien.Size = New System.Drawing.Size(188, 20)
        Me.LookUpEditNhanVien.TabIndex = 9
        Me.LookUpEditNhanVien.Tag = "Nguoinhap"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(478, 379)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(62, 15)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Nhân viên"
        '
        'btnSua
        '
        Me.btnSua.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSua.Image = CType(resources.GetObject("btnSua.Image"), System.Drawing.Image)
        Me.btnSua.Location = New System.Drawing.Point(465, 458)
        Me.btnSua.Name = "btnSua"
        Me.btnSua.Size = New System.Drawing.Size(91, 35)
        Me.btnSua.TabIndex = 79
        Me.btnSua.Text = "&Sửa" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Ctrl + E)"
        '
        'btnXoa
        '
        Me.btnXoa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnXoa.Image = My.Resources.Resources.Delete1
        Me.btnXoa.Location = New System.Drawing.Point(562, 458)
        Me.btnXoa.Name = "btnXoa"
        Me.btnXoa.Size = New System.Drawing.Size(91, 35)
        Me.btnXoa.TabIndex = 80
        Me.btnXoa.Text = "&Xoá" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Ctrl + D)"
        '
        'btnThoat
        '
        Me.btnThoat.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThoat.Image = My.Resources.Resources.Exit11
        Me.btnThoat.Location = New System.Drawing.Point(659, 458)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Size = New System.Drawing.Size(93, 35)
        Me.btnThoat.TabIndex = 81
        Me.btnThoat.Text = "&Thoát" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Ctrl + F4)"
        '
        'btnCap_nhat
        '
        Me.btnCap_nhat.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCap_nhat.Image = My.Resources.Resources.disk
        Me.btnCap_nhat.Location = New System.Drawing.Point(8, 458)
        Me.btnCap_nhat.Name = "btnCap_nhat"
        Me.btnCap_nhat.Size = New System.Drawing.Size(91, 35)
        Me.btnCap_nhat.TabIndex = 76
        Me.btnCap_nhat.Text = "&Lưu" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Ctrl + S)"
        Me.btnCap_nhat.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Warning
        '
        'CauHinhLapRap
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(757, 499)
        Me.Controls.Add(Me.btnSua)
        Me.Controls.Add(Me.btnXoa)
        Me.Controls.Add(Me.btnThoat)
        Me.Controls.Add(Me.btnCap_nhat)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label14)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "CauHinhLapRap"
        Me.Text = "Cấu hình lắp ráp"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.cmbSanPham.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSearchLookUpEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEditSanPham, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSpinEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEditLichTiem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEditPhieuTiem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LookUpEditNhanVien.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbSanPham As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colStt As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents collinhkien As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemSearchLookUpEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemSearchLookUpEdit
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colmasp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents coltensp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTonCuoi As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDvt As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemLookUpEditSanPham As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents colSoluong As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemSpinEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
    Friend WithEvents colBaoHanh As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemButtonEditLichTiem As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RepositoryItemButtonEditPhieuTiem As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents btnSua As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnXoa As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnThoat As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCap_nhat As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LookUpEditNhanVien As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents colGhiChu As DevExpress.XtraGrid.Columns.GridColumn
End Class
