<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PhieuLapRapUI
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PhieuLapRapUI))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmbKhoLinhKien = New DevExpress.XtraEditors.LookUpEdit()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbKhoSanPham = New DevExpress.XtraEditors.LookUpEdit()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnCreateSerial = New DevExpress.XtraEditors.SimpleButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtSerial = New DevExpress.XtraEditors.TextEdit()
        Me.DateEditNgayLap = New DevExpress.XtraEditors.DateEdit()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtSoPhieu = New DevExpress.XtraEditors.TextEdit()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtGhichu = New DevExpress.XtraEditors.MemoEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbSanPham = New DevExpress.XtraEditors.LookUpEdit()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colStt = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.collinhkien = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemSearchLookUpEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemSearchLookUpEdit()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colmasp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.coltensp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTonCuoi = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDvt = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemLookUpEditSanPham = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.colSoluong = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemSpinEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit()
        Me.colBaoHanh = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSerial = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemButtonSerial = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.RepositoryItemButtonEditLichTiem = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.RepositoryItemButtonEditPhieuTiem = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.LookUpEditNhanVien = New DevExpress.XtraEditors.LookUpEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.btnThoat = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCap_nhat = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSua = New DevExpress.XtraEditors.SimpleButton()
        Me.btnXoa = New DevExpress.XtraEditors.SimpleButton()
        Me.btnThem = New DevExpress.XtraEditors.SimpleButton()
        Me.btnHoanThanh = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupBox2.SuspendLayout()
        CType(Me.cmbKhoLinhKien.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbKhoSanPham.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSerial.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEditNgayLap.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEditNgayLap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSoPhieu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGhichu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSanPham.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemSearchLookUpEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemLookUpEditSanPham, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemSpinEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonSerial, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEditLichTiem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEditPhieuTiem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LookUpEditNhanVien.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmbKhoLinhKien)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.cmbKhoSanPham)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.btnCreateSerial)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.txtSerial)
        Me.GroupBox2.Controls.Add(Me.DateEditNgayLap)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtSoPhieu)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txtGhichu)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.cmbSanPham)
        Me.GroupBox2.Controls.Add(Me.GridControl1)
        Me.GroupBox2.Controls.Add(Me.LookUpEditNhanVien)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(0, 43)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(834, 425)
        Me.GroupBox2.TabIndex = 76
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Thông tin"
        '
        'cmbKhoLinhKien
        '
        Me.cmbKhoLinhKien.Location = New System.Drawing.Point(95, 103)
        Me.cmbKhoLinhKien.Name = "cmbKhoLinhKien"
        Me.cmbKhoLinhKien.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbKhoLinhKien.Properties.NullText = "Chọn kho linh kiện..."
        Me.cmbKhoLinhKien.Size = New System.Drawing.Size(203, 20)
        Me.cmbKhoLinhKien.TabIndex = 91
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(11, 104)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(78, 15)
        Me.Label9.TabIndex = 90
        Me.Label9.Text = "Kho linh kiện"
        '
        'cmbKhoSanPham
        '
        Me.cmbKhoSanPham.Location = New System.Drawing.Point(95, 77)
        Me.cmbKhoSanPham.Name = "cmbKhoSanPham"
        Me.cmbKhoSanPham.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbKhoSanPham.Properties.NullText = "Chọn kho san phẩm..."
        Me.cmbKhoSanPham.Size = New System.Drawing.Size(203, 20)
        Me.cmbKhoSanPham.TabIndex = 89
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(2, 79)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(87, 15)
        Me.Label8.TabIndex = 88
        Me.Label8.Text = "Kho sản phẩm"
        '
        'btnCreateSerial
        '
        Me.btnCreateSerial.Location = New System.Drawing.Point(316, 50)
        Me.btnCreateSerial.Name = "btnCreateSerial"
        Me.btnCreateSerial.Size = New System.Drawing.Size(89, 20)
        Me.btnCreateSerial.TabIndex = 87
        Me.btnCreateSerial.Text = "Tạo &Serial"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(50, 51)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(39, 15)
        Me.Label7.TabIndex = 86
        Me.Label7.Text = "Serial"
        '
        'txtSerial
        '
        Me.txtSerial.EditValue = ""
        Me.txtSerial.Location = New System.Drawing.Point(95, 50)
        Me.txtSerial.Name = "txtSerial"
        Me.txtSerial.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtSerial.Properties.Appearance.Options.UseBackColor = True
        Me.txtSerial.Properties.AutoHeight = False
        Me.txtSerial.Properties.ReadOnly = True
        Me.txtSerial.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtSerial.Size = New System.Drawing.Size(203, 20)
        Me.txtSerial.TabIndex = 85
        Me.txtSerial.Tag = "Sophieu"
        '
        'DateEditNgayLap
        '
        Me.DateEditNgayLap.EditValue = New Date(2005, 4, 5, 0, 0, 0, 0)
        Me.DateEditNgayLap.Enabled = False
        Me.DateEditNgayLap.Location = New System.Drawing.Point(741, 45)
        Me.DateEditNgayLap.Name = "DateEditNgayLap"
        Me.DateEditNgayLap.Properties.AutoHeight = False
        Me.DateEditNgayLap.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateEditNgayLap.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.DateEditNgayLap.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DateEditNgayLap.Properties.EditFormat.FormatString = "dd/MM/yyyy"
        Me.DateEditNgayLap.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DateEditNgayLap.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.DateEditNgayLap.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.DateEditNgayLap.Size = New System.Drawing.Size(83, 20)
        Me.DateEditNgayLap.TabIndex = 84
        Me.DateEditNgayLap.Tag = "Ngay"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(657, 46)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 15)
        Me.Label4.TabIndex = 83
        Me.Label4.Text = "Ngày lắp ráp"
        '
        'txtSoPhieu
        '
        Me.txtSoPhieu.EditValue = ""
        Me.txtSoPhieu.Location = New System.Drawing.Point(741, 18)
        Me.txtSoPhieu.Name = "txtSoPhieu"
        Me.txtSoPhieu.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtSoPhieu.Properties.Appearance.Options.UseBackColor = True
        Me.txtSoPhieu.Properties.AutoHeight = False
        Me.txtSoPhieu.Properties.ReadOnly = True
        Me.txtSoPhieu.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtSoPhieu.Size = New System.Drawing.Size(83, 20)
        Me.txtSoPhieu.TabIndex = 82
        Me.txtSoPhieu.Tag = "Sophieu"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(663, 19)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 15)
        Me.Label6.TabIndex = 81
        Me.Label6.Text = "Số phiếu (*)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(513, 78)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 15)
        Me.Label3.TabIndex = 80
        Me.Label3.Text = "Ghi chú"
        '
        'txtGhichu
        '
        Me.txtGhichu.Location = New System.Drawing.Point(568, 77)
        Me.txtGhichu.Name = "txtGhichu"
        Me.txtGhichu.Size = New System.Drawing.Size(256, 46)
        Me.txtGhichu.TabIndex = 79
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(6, 135)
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
        Me.Label2.Location = New System.Drawing.Point(25, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 15)
        Me.Label2.TabIndex = 77
        Me.Label2.Text = "Sản phẩm"
        '
        'cmbSanPham
        '
        Me.cmbSanPham.EditValue = ""
        Me.cmbSanPham.Location = New System.Drawing.Point(95, 20)
        Me.cmbSanPham.Name = "cmbSanPham"
        Me.cmbSanPham.Properties.AutoHeight = False
        Me.cmbSanPham.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSanPham.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbSanPham.Size = New System.Drawing.Size(310, 24)
        Me.cmbSanPham.TabIndex = 75
        '
        'GridControl1
        '
        Me.GridControl1.Location = New System.Drawing.Point(7, 155)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemSpinEdit1, Me.RepositoryItemLookUpEditSanPham, Me.RepositoryItemButtonEditLichTiem, Me.RepositoryItemButtonEditPhieuTiem, Me.RepositoryItemSearchLookUpEdit1, Me.RepositoryItemButtonSerial})
        Me.GridControl1.Size = New System.Drawing.Size(818, 231)
        Me.GridControl1.TabIndex = 10
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colStt, Me.collinhkien, Me.colDvt, Me.colSoluong, Me.colBaoHanh, Me.colSerial, Me.GridColumn1})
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
        Me.colStt.Width = 43
        '
        'collinhkien
        '
        Me.collinhkien.Caption = "Linh kiện"
        Me.collinhkien.ColumnEdit = Me.RepositoryItemSearchLookUpEdit1
        Me.collinhkien.FieldName = "IdLinhKien"
        Me.collinhkien.Name = "collinhkien"
        Me.collinhkien.Visible = True
        Me.collinhkien.VisibleIndex = 1
        Me.collinhkien.Width = 253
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
        Me.colTonCuoi.Caption = "Tồn cuối"
        Me.colTonCuoi.FieldName = "TonCuoi"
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
        Me.colDvt.Width = 53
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
        Me.colSoluong.Width = 53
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
        Me.colBaoHanh.Width = 103
        '
        'colSerial
        '
        Me.colSerial.Caption = "Serial"
        Me.colSerial.FieldName = "Serial"
        Me.colSerial.Name = "colSerial"
        Me.colSerial.Visible = True
        Me.colSerial.VisibleIndex = 5
        Me.colSerial.Width = 203
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Chọn..."
        Me.GridColumn1.ColumnEdit = Me.RepositoryItemButtonSerial
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 6
        Me.GridColumn1.Width = 51
        '
        'RepositoryItemButtonSerial
        '
        Me.RepositoryItemButtonSerial.AutoHeight = False
        Me.RepositoryItemButtonSerial.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis)})
        Me.RepositoryItemButtonSerial.Name = "RepositoryItemButtonSerial"
        Me.RepositoryItemButtonSerial.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'RepositoryItemButtonEditLichTiem
        '
        Me.RepositoryItemButtonEditLichTiem.AutoHeight = False
        Me.RepositoryItemButtonEditLichTiem.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis)})
        Me.RepositoryItemButtonEditLichTiem.Name = "RepositoryItemButtonEditLichTiem"
        Me.RepositoryItemButtonEditLichTiem.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'RepositoryItemButtonEditPhieuTiem
        '
        Me.RepositoryItemButtonEditPhieuTiem.AutoHeight = False
        Me.RepositoryItemButtonEditPhieuTiem.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis)})
        Me.RepositoryItemButtonEditPhieuTiem.Name = "RepositoryItemButtonEditPhieuTiem"
        Me.RepositoryItemButtonEditPhieuTiem.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'LookUpEditNhanVien
        '
        Me.LookUpEditNhanVien.Location = New System.Drawing.Point(597, 392)
        Me.LookUpEditNhanVien.Name = "LookUpEditNhanVien"
        Me.LookUpEditNhanVien.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.LookUpEditNhanVien.Properties.Appearance.Options.UseBackColor = True
        Me.LookUpEditNhanVien.Properties.AutoHeight = False
        Me.LookUpEditNhanVien.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LookUpEditNhanVien.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Username", "Username"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Hoten", 30, "Tên nhân viên")})
        Me.LookUpEditNhanVien.Properties.NullText = ""
        Me.LookUpEditNhanVien.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.LookUpEditNhanVien.Size = New System.Drawing.Size(228, 20)
        Me.LookUpEditNhanVien.TabIndex = 9
        Me.LookUpEditNhanVien.Tag = "Nguoinhap"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(528, 394)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(62, 15)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Nhân viên"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label14.Font = New System.Drawing.Font("Times New Roman", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(0, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(834, 40)
        Me.Label14.TabIndex = 77
        Me.Label14.Text = "PHIẾU LẮP RÁP"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnThoat
        '
        Me.btnThoat.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThoat.Image = My.Resources.Resources.Exit11
        Me.btnThoat.Location = New System.Drawing.Point(732, 481)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Size = New System.Drawing.Size(93, 35)
        Me.btnThoat.TabIndex = 85
        Me.btnThoat.Text = "&Thoát" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Ctrl + F4)"
        '
        'btnCap_nhat
        '
        Me.btnCap_nhat.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCap_nhat.Image = My.Resources.Resources.disk
        Me.btnCap_nhat.Location = New System.Drawing.Point(617, 481)
        Me.btnCap_nhat.Name = "btnCap_nhat"
        Me.btnCap_nhat.Size = New System.Drawing.Size(109, 35)
        Me.btnCap_nhat.TabIndex = 82
        Me.btnCap_nhat.Text = "&Lưu" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Ctrl + S)"
        Me.btnCap_nhat.ToolTipIconType = CType(8, DevExpress.Utils.ToolTipIconType)
        '
        'btnSua
        '
        Me.btnSua.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSua.Image = CType(resources.GetObject("btnSua.Image"), System.Drawing.Image)
        Me.btnSua.Location = New System.Drawing.Point(385, 481)
        Me.btnSua.Name = "btnSua"
        Me.btnSua.Size = New System.Drawing.Size(91, 35)
        Me.btnSua.TabIndex = 87
        Me.btnSua.Text = "&Sửa" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Ctrl + E)"
        '
        'btnXoa
        '
        Me.btnXoa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnXoa.Image = My.Resources.Resources.Delete1
        Me.btnXoa.Location = New System.Drawing.Point(482, 481)
        Me.btnXoa.Name = "btnXoa"
        Me.btnXoa.Size = New System.Drawing.Size(91, 35)
        Me.btnXoa.TabIndex = 88
        Me.btnXoa.Text = "&Xoá" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Ctrl + D)"
        '
        'btnThem
        '
        Me.btnThem.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThem.Image = CType(resources.GetObject("btnThem.Image"), System.Drawing.Image)
        Me.btnThem.Location = New System.Drawing.Point(271, 481)
        Me.btnThem.Name = "btnThem"
        Me.btnThem.Size = New System.Drawing.Size(108, 35)
        Me.btnThem.TabIndex = 86
        Me.btnThem.Text = "&Nhập mới" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Ctrl + N)"
        '
        'btnHoanThanh
        '
        Me.btnHoanThanh.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHoanThanh.Location = New System.Drawing.Point(7, 481)
        Me.btnHoanThanh.Name = "btnHoanThanh"
        Me.btnHoanThanh.Size = New System.Drawing.Size(154, 35)
        Me.btnHoanThanh.TabIndex = 89
        Me.btnHoanThanh.Text = "&Hoàn thành lắp ráp"
        Me.btnHoanThanh.ToolTipIconType = CType(8, DevExpress.Utils.ToolTipIconType)
        '
        'PhieuLapRapUI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(834, 522)
        Me.Controls.Add(Me.btnHoanThanh)
        Me.Controls.Add(Me.btnSua)
        Me.Controls.Add(Me.btnXoa)
        Me.Controls.Add(Me.btnThem)
        Me.Controls.Add(Me.btnThoat)
        Me.Controls.Add(Me.btnCap_nhat)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.GroupBox2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "PhieuLapRapUI"
        Me.Text = "Phiếu lắp ráp"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.cmbKhoLinhKien.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbKhoSanPham.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSerial.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEditNgayLap.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEditNgayLap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSoPhieu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGhichu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSanPham.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSearchLookUpEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEditSanPham, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSpinEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonSerial, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEditLichTiem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEditPhieuTiem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LookUpEditNhanVien.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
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
    Friend WithEvents colSerial As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemButtonEditLichTiem As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RepositoryItemButtonEditPhieuTiem As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents LookUpEditNhanVien As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btnThoat As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCap_nhat As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSua As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnXoa As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnThem As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtGhichu As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents DateEditNgayLap As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtSoPhieu As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnHoanThanh As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtSerial As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnCreateSerial As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbKhoLinhKien As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmbKhoSanPham As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemButtonSerial As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
End Class
