Partial Class frmBarcode
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBarcode))
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.picBarcode = New System.Windows.Forms.PictureBox
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.STT = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Chon = New DevExpress.XtraGrid.Columns.GridColumn
        Me.sanpham = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Mavach = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Sl = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Dg = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Label16 = New System.Windows.Forms.Label
        Me.cmbnhomsp2 = New DevExpress.XtraEditors.LookUpEdit
        Me.chkTenNhomTenSp = New System.Windows.Forms.CheckBox
        Me.ErrPro = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.btnxem = New DevExpress.XtraEditors.SimpleButton
        Me.btnXemTruoc = New DevExpress.XtraEditors.SimpleButton
        Me.btnIn = New DevExpress.XtraEditors.SimpleButton
        Me.btnThoat = New DevExpress.XtraEditors.SimpleButton
        Me.chkMayInMacDinh = New System.Windows.Forms.CheckBox
        Me.tabTuyChon = New DevExpress.XtraTab.XtraTabControl
        Me.tabpg108 = New DevExpress.XtraTab.XtraTabPage
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.lblDiaChi = New System.Windows.Forms.Label
        Me.lblDienThoai = New System.Windows.Forms.Label
        Me.txtDiaChi = New System.Windows.Forms.TextBox
        Me.txtDienThoai = New System.Windows.Forms.TextBox
        Me.tabpgTichHop = New DevExpress.XtraTab.XtraTabPage
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.txtBarcode13 = New System.Windows.Forms.TextBox
        Me.txtBarcode = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.btnClear = New DevExpress.XtraEditors.SimpleButton
        Me.chkClearSauKhiIn = New System.Windows.Forms.CheckBox
        Me.chkThemNhieuMaSp = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtSlTempIn = New System.Windows.Forms.TextBox
        Me.GridControl2 = New DevExpress.XtraGrid.GridControl
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.rdoMaVach = New System.Windows.Forms.RadioButton
        Me.rdoBarcode = New System.Windows.Forms.RadioButton
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtThanhTien = New System.Windows.Forms.TextBox
        Me.txtKhoiLuong = New System.Windows.Forms.TextBox
        Me.txtDonGia = New System.Windows.Forms.TextBox
        Me.txtTenSp = New System.Windows.Forms.TextBox
        Me.txtMaSp = New System.Windows.Forms.TextBox
        Me.chkVietHoa = New System.Windows.Forms.CheckBox
        Me.txttenDN = New System.Windows.Forms.TextBox
        Me.CheckBoxDN = New System.Windows.Forms.CheckBox
        Me.cmbLoaiMaVach = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Cmbcao = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Cobtyle = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Cmbrong = New System.Windows.Forms.ComboBox
        Me.lnkHuongDan = New System.Windows.Forms.LinkLabel
        Me.txtSoPhieu = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.Label12 = New System.Windows.Forms.Label
        Me.CheckBoxgia = New System.Windows.Forms.CheckBox
        Me.txtGiua2Temp = New DevExpress.XtraEditors.TextEdit
        Me.txtLeTren = New DevExpress.XtraEditors.TextEdit
        Me.txtLeTrai = New DevExpress.XtraEditors.TextEdit
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtDong2 = New DevExpress.XtraEditors.TextEdit
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtDong1 = New DevExpress.XtraEditors.TextEdit
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.btnLuuCaiDat = New System.Windows.Forms.Button
        Me.chk_nhom = New System.Windows.Forms.CheckBox
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBarcode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbnhomsp2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrPro, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabTuyChon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabTuyChon.SuspendLayout()
        Me.tabpg108.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        Me.tabpgTichHop.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGiua2Temp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLeTren.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLeTrai.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDong2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDong1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        '
        'picBarcode
        '
        Me.picBarcode.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picBarcode.BackColor = System.Drawing.SystemColors.Control
        Me.picBarcode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picBarcode.Location = New System.Drawing.Point(602, 373)
        Me.picBarcode.Name = "picBarcode"
        Me.picBarcode.Size = New System.Drawing.Size(380, 126)
        Me.picBarcode.TabIndex = 29
        Me.picBarcode.TabStop = False
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GridControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridControl1.Location = New System.Drawing.Point(12, 129)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(584, 370)
        Me.GridControl1.TabIndex = 4
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView1.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridView1.Appearance.Row.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView1.Appearance.Row.Options.UseFont = True
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.STT, Me.Chon, Me.sanpham, Me.Mavach, Me.Sl, Me.Dg, Me.GridColumn1, Me.GridColumn2, Me.GridColumn6})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'STT
        '
        Me.STT.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.STT.AppearanceCell.Options.UseFont = True
        Me.STT.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.STT.AppearanceHeader.Options.UseFont = True
        Me.STT.Caption = "Stt"
        Me.STT.FieldName = "STT"
        Me.STT.Name = "STT"
        Me.STT.OptionsColumn.AllowEdit = False
        Me.STT.OptionsColumn.AllowFocus = False
        Me.STT.Width = 33
        '
        'Chon
        '
        Me.Chon.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.Chon.AppearanceCell.Options.UseFont = True
        Me.Chon.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.Chon.AppearanceHeader.Options.UseFont = True
        Me.Chon.Caption = "Chọn"
        Me.Chon.FieldName = "Chon"
        Me.Chon.Name = "Chon"
        Me.Chon.Visible = True
        Me.Chon.VisibleIndex = 0
        Me.Chon.Width = 38
        '
        'sanpham
        '
        Me.sanpham.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.sanpham.AppearanceCell.Options.UseFont = True
        Me.sanpham.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.sanpham.AppearanceHeader.Options.UseFont = True
        Me.sanpham.Caption = "Sản phẩm"
        Me.sanpham.FieldName = "Tensp"
        Me.sanpham.Name = "sanpham"
        Me.sanpham.OptionsColumn.AllowEdit = False
        Me.sanpham.OptionsColumn.AllowFocus = False
        Me.sanpham.Visible = True
        Me.sanpham.VisibleIndex = 4
        Me.sanpham.Width = 198
        '
        'Mavach
        '
        Me.Mavach.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.Mavach.AppearanceCell.Options.UseFont = True
        Me.Mavach.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.Mavach.AppearanceHeader.Options.UseFont = True
        Me.Mavach.Caption = "Mã vạch"
        Me.Mavach.FieldName = "Mavach"
        Me.Mavach.Name = "Mavach"
        Me.Mavach.OptionsColumn.AllowEdit = False
        Me.Mavach.OptionsColumn.AllowFocus = False
        Me.Mavach.Visible = True
        Me.Mavach.VisibleIndex = 3
        Me.Mavach.Width = 67
        '
        'Sl
        '
        Me.Sl.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.Sl.AppearanceCell.Options.UseFont = True
        Me.Sl.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.Sl.AppearanceHeader.Options.UseFont = True
        Me.Sl.Caption = "SL"
        Me.Sl.FieldName = "SoLuong"
        Me.Sl.Name = "Sl"
        Me.Sl.Visible = True
        Me.Sl.VisibleIndex = 5
        Me.Sl.Width = 47
        '
        'Dg
        '
        Me.Dg.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.Dg.AppearanceCell.Options.UseFont = True
        Me.Dg.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.Dg.AppearanceHeader.Options.UseFont = True
        Me.Dg.Caption = "Giá"
        Me.Dg.DisplayFormat.FormatString = "###,###"
        Me.Dg.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Dg.FieldName = "Dongia"
        Me.Dg.Name = "Dg"
        Me.Dg.Visible = True
        Me.Dg.VisibleIndex = 6
        Me.Dg.Width = 95
        '
        'GridColumn1
        '
        Me.GridColumn1.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridColumn1.AppearanceCell.Options.UseFont = True
        Me.GridColumn1.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridColumn1.AppearanceHeader.Options.UseFont = True
        Me.GridColumn1.Caption = "Mã"
        Me.GridColumn1.FieldName = "Masp"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.AllowEdit = False
        Me.GridColumn1.OptionsColumn.AllowFocus = False
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 1
        Me.GridColumn1.Width = 44
        '
        'GridColumn2
        '
        Me.GridColumn2.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridColumn2.AppearanceCell.Options.UseFont = True
        Me.GridColumn2.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridColumn2.AppearanceHeader.Options.UseFont = True
        Me.GridColumn2.Caption = "Barcode"
        Me.GridColumn2.FieldName = "Barcode"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.AllowEdit = False
        Me.GridColumn2.OptionsColumn.AllowFocus = False
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 2
        Me.GridColumn2.Width = 77
        '
        'GridColumn6
        '
        Me.GridColumn6.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridColumn6.AppearanceCell.Options.UseFont = True
        Me.GridColumn6.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridColumn6.AppearanceHeader.Options.UseFont = True
        Me.GridColumn6.Caption = "Tên nhóm"
        Me.GridColumn6.FieldName = "TenNhom"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.OptionsColumn.AllowEdit = False
        Me.GridColumn6.OptionsColumn.AllowFocus = False
        Me.GridColumn6.Width = 78
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(12, 71)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(65, 16)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Nhóm SP"
        '
        'cmbnhomsp2
        '
        Me.cmbnhomsp2.Location = New System.Drawing.Point(109, 68)
        Me.cmbnhomsp2.Name = "cmbnhomsp2"
        Me.cmbnhomsp2.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbnhomsp2.Properties.Appearance.Options.UseFont = True
        Me.cmbnhomsp2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbnhomsp2.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Tennhom", "Nhóm sp")})
        Me.cmbnhomsp2.Properties.NullText = ""
        Me.cmbnhomsp2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbnhomsp2.Size = New System.Drawing.Size(369, 22)
        Me.cmbnhomsp2.TabIndex = 1
        '
        'chkTenNhomTenSp
        '
        Me.chkTenNhomTenSp.AutoSize = True
        Me.chkTenNhomTenSp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTenNhomTenSp.Location = New System.Drawing.Point(409, 103)
        Me.chkTenNhomTenSp.Name = "chkTenNhomTenSp"
        Me.chkTenNhomTenSp.Size = New System.Drawing.Size(182, 20)
        Me.chkTenNhomTenSp.TabIndex = 3
        Me.chkTenNhomTenSp.Text = "Tên nhóm && tên sản phẩm"
        Me.chkTenNhomTenSp.Visible = False
        '
        'ErrPro
        '
        Me.ErrPro.ContainerControl = Me
        '
        'btnxem
        '
        Me.btnxem.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnxem.Appearance.Options.UseFont = True
        Me.btnxem.Image = My.Resources.Resources.magnifier_zoom
        Me.btnxem.Location = New System.Drawing.Point(484, 63)
        Me.btnxem.Name = "btnxem"
        Me.btnxem.Size = New System.Drawing.Size(107, 35)
        Me.btnxem.TabIndex = 2
        Me.btnxem.Text = "Xem"
        '
        'btnXemTruoc
        '
        Me.btnXemTruoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnXemTruoc.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnXemTruoc.Appearance.Options.UseFont = True
        Me.btnXemTruoc.Location = New System.Drawing.Point(649, 505)
        Me.btnXemTruoc.Name = "btnXemTruoc"
        Me.btnXemTruoc.Size = New System.Drawing.Size(107, 35)
        Me.btnXemTruoc.TabIndex = 6
        Me.btnXemTruoc.Text = "Xem trước"
        '
        'btnIn
        '
        Me.btnIn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnIn.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIn.Appearance.Options.UseFont = True
        Me.btnIn.Image = My.Resources.Resources.printer
        Me.btnIn.Location = New System.Drawing.Point(762, 505)
        Me.btnIn.Name = "btnIn"
        Me.btnIn.Size = New System.Drawing.Size(107, 35)
        Me.btnIn.TabIndex = 7
        Me.btnIn.Text = "In mã vạch"
        '
        'btnThoat
        '
        Me.btnThoat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThoat.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnThoat.Appearance.Options.UseFont = True
        Me.btnThoat.Image = My.Resources.Resources.Exit11
        Me.btnThoat.Location = New System.Drawing.Point(875, 505)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Size = New System.Drawing.Size(107, 35)
        Me.btnThoat.TabIndex = 8
        Me.btnThoat.Text = "Thoát "
        '
        'chkMayInMacDinh
        '
        Me.chkMayInMacDinh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkMayInMacDinh.AutoSize = True
        Me.chkMayInMacDinh.Checked = True
        Me.chkMayInMacDinh.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMayInMacDinh.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMayInMacDinh.Location = New System.Drawing.Point(13, 505)
        Me.chkMayInMacDinh.Name = "chkMayInMacDinh"
        Me.chkMayInMacDinh.Size = New System.Drawing.Size(123, 20)
        Me.chkMayInMacDinh.TabIndex = 30
        Me.chkMayInMacDinh.Text = "Máy in mặc định"
        '
        'tabTuyChon
        '
        Me.tabTuyChon.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabTuyChon.Location = New System.Drawing.Point(602, 12)
        Me.tabTuyChon.Name = "tabTuyChon"
        Me.tabTuyChon.SelectedTabPage = Me.tabpg108
        Me.tabTuyChon.ShowTabHeader = DevExpress.Utils.DefaultBoolean.[False]
        Me.tabTuyChon.Size = New System.Drawing.Size(380, 355)
        Me.tabTuyChon.TabIndex = 31
        Me.tabTuyChon.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabpg108, Me.tabpgTichHop})
        '
        'tabpg108
        '
        Me.tabpg108.Controls.Add(Me.PanelControl1)
        Me.tabpg108.Name = "tabpg108"
        Me.tabpg108.Size = New System.Drawing.Size(374, 349)
        Me.tabpg108.Text = "108"
        '
        'PanelControl1
        '
        Me.PanelControl1.Appearance.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.PanelControl1.Appearance.Options.UseBackColor = True
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.lblDiaChi)
        Me.PanelControl1.Controls.Add(Me.lblDienThoai)
        Me.PanelControl1.Controls.Add(Me.txtDiaChi)
        Me.PanelControl1.Controls.Add(Me.txtDienThoai)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(374, 349)
        Me.PanelControl1.TabIndex = 0
        '
        'lblDiaChi
        '
        Me.lblDiaChi.AutoSize = True
        Me.lblDiaChi.Location = New System.Drawing.Point(14, 126)
        Me.lblDiaChi.Name = "lblDiaChi"
        Me.lblDiaChi.Size = New System.Drawing.Size(48, 16)
        Me.lblDiaChi.TabIndex = 66
        Me.lblDiaChi.Text = "Địa chỉ"
        '
        'lblDienThoai
        '
        Me.lblDienThoai.AutoSize = True
        Me.lblDienThoai.Location = New System.Drawing.Point(14, 98)
        Me.lblDienThoai.Name = "lblDienThoai"
        Me.lblDienThoai.Size = New System.Drawing.Size(67, 16)
        Me.lblDienThoai.TabIndex = 66
        Me.lblDienThoai.Text = "Điện thoại"
        '
        'txtDiaChi
        '
        Me.txtDiaChi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiaChi.Location = New System.Drawing.Point(112, 123)
        Me.txtDiaChi.Name = "txtDiaChi"
        Me.txtDiaChi.Size = New System.Drawing.Size(248, 22)
        Me.txtDiaChi.TabIndex = 65
        '
        'txtDienThoai
        '
        Me.txtDienThoai.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDienThoai.Location = New System.Drawing.Point(112, 95)
        Me.txtDienThoai.Name = "txtDienThoai"
        Me.txtDienThoai.Size = New System.Drawing.Size(248, 22)
        Me.txtDienThoai.TabIndex = 65
        '
        'tabpgTichHop
        '
        Me.tabpgTichHop.Controls.Add(Me.PanelControl2)
        Me.tabpgTichHop.Name = "tabpgTichHop"
        Me.tabpgTichHop.Size = New System.Drawing.Size(374, 349)
        Me.tabpgTichHop.Text = "TichHop"
        '
        'PanelControl2
        '
        Me.PanelControl2.Appearance.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.PanelControl2.Appearance.Options.UseBackColor = True
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.txtBarcode13)
        Me.PanelControl2.Controls.Add(Me.txtBarcode)
        Me.PanelControl2.Controls.Add(Me.TextBox1)
        Me.PanelControl2.Controls.Add(Me.btnClear)
        Me.PanelControl2.Controls.Add(Me.chkClearSauKhiIn)
        Me.PanelControl2.Controls.Add(Me.chkThemNhieuMaSp)
        Me.PanelControl2.Controls.Add(Me.Label3)
        Me.PanelControl2.Controls.Add(Me.Label7)
        Me.PanelControl2.Controls.Add(Me.txtSlTempIn)
        Me.PanelControl2.Controls.Add(Me.GridControl2)
        Me.PanelControl2.Controls.Add(Me.rdoMaVach)
        Me.PanelControl2.Controls.Add(Me.rdoBarcode)
        Me.PanelControl2.Controls.Add(Me.Label5)
        Me.PanelControl2.Controls.Add(Me.Label4)
        Me.PanelControl2.Controls.Add(Me.Label2)
        Me.PanelControl2.Controls.Add(Me.Label1)
        Me.PanelControl2.Controls.Add(Me.txtThanhTien)
        Me.PanelControl2.Controls.Add(Me.txtKhoiLuong)
        Me.PanelControl2.Controls.Add(Me.txtDonGia)
        Me.PanelControl2.Controls.Add(Me.txtTenSp)
        Me.PanelControl2.Controls.Add(Me.txtMaSp)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl2.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(374, 349)
        Me.PanelControl2.TabIndex = 1
        '
        'txtBarcode13
        '
        Me.txtBarcode13.Location = New System.Drawing.Point(225, 171)
        Me.txtBarcode13.Name = "txtBarcode13"
        Me.txtBarcode13.ReadOnly = True
        Me.txtBarcode13.Size = New System.Drawing.Size(135, 22)
        Me.txtBarcode13.TabIndex = 93
        '
        'txtBarcode
        '
        Me.txtBarcode.Location = New System.Drawing.Point(112, 171)
        Me.txtBarcode.Name = "txtBarcode"
        Me.txtBarcode.ReadOnly = True
        Me.txtBarcode.Size = New System.Drawing.Size(98, 22)
        Me.txtBarcode.TabIndex = 88
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox1.Font = New System.Drawing.Font("Wingdings 3", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(208, 171)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(20, 22)
        Me.TextBox1.TabIndex = 92
        Me.TextBox1.Text = "a"
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear.Appearance.Options.UseFont = True
        Me.btnClear.Image = My.Resources.Resources.Delete1
        Me.btnClear.Location = New System.Drawing.Point(16, 289)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(70, 28)
        Me.btnClear.TabIndex = 91
        Me.btnClear.Text = "Clear"
        '
        'chkClearSauKhiIn
        '
        Me.chkClearSauKhiIn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkClearSauKhiIn.AutoSize = True
        Me.chkClearSauKhiIn.Checked = True
        Me.chkClearSauKhiIn.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkClearSauKhiIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkClearSauKhiIn.Location = New System.Drawing.Point(243, 322)
        Me.chkClearSauKhiIn.Name = "chkClearSauKhiIn"
        Me.chkClearSauKhiIn.Size = New System.Drawing.Size(117, 20)
        Me.chkClearSauKhiIn.TabIndex = 90
        Me.chkClearSauKhiIn.Text = "Clear sau khi in"
        '
        'chkThemNhieuMaSp
        '
        Me.chkThemNhieuMaSp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkThemNhieuMaSp.AutoSize = True
        Me.chkThemNhieuMaSp.Checked = True
        Me.chkThemNhieuMaSp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkThemNhieuMaSp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkThemNhieuMaSp.Location = New System.Drawing.Point(16, 322)
        Me.chkThemNhieuMaSp.Name = "chkThemNhieuMaSp"
        Me.chkThemNhieuMaSp.Size = New System.Drawing.Size(181, 20)
        Me.chkThemNhieuMaSp.TabIndex = 89
        Me.chkThemNhieuMaSp.Text = "Thêm nhiều mã sản phẩm"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(185, 122)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 16)
        Me.Label3.TabIndex = 75
        Me.Label3.Text = "Đơn giá"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(16, 148)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 16)
        Me.Label7.TabIndex = 73
        Me.Label7.Text = "SL temp in"
        '
        'txtSlTempIn
        '
        Me.txtSlTempIn.Location = New System.Drawing.Point(112, 145)
        Me.txtSlTempIn.Name = "txtSlTempIn"
        Me.txtSlTempIn.Size = New System.Drawing.Size(65, 22)
        Me.txtSlTempIn.TabIndex = 74
        '
        'GridControl2
        '
        Me.GridControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GridControl2.Location = New System.Drawing.Point(16, 197)
        Me.GridControl2.MainView = Me.GridView2
        Me.GridControl2.Name = "GridControl2"
        Me.GridControl2.Size = New System.Drawing.Size(344, 120)
        Me.GridControl2.TabIndex = 85
        Me.GridControl2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn3, Me.GridColumn4, Me.GridColumn5, Me.GridColumn7})
        Me.GridView2.GridControl = Me.GridControl2
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsView.ShowFooter = True
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "SL tem"
        Me.GridColumn3.DisplayFormat.FormatString = "###,###"
        Me.GridColumn3.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn3.FieldName = "SlTemp"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 1
        Me.GridColumn3.Width = 41
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Khối lượng"
        Me.GridColumn4.DisplayFormat.FormatString = "###,###.###"
        Me.GridColumn4.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn4.FieldName = "KhoiLuong"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.AllowEdit = False
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 2
        Me.GridColumn4.Width = 59
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "Thành tiền"
        Me.GridColumn5.DisplayFormat.FormatString = "###,###.###"
        Me.GridColumn5.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn5.FieldName = "ThanhTien"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.OptionsColumn.AllowEdit = False
        Me.GridColumn5.SummaryItem.DisplayFormat = "Sl temp: {0}"
        Me.GridColumn5.SummaryItem.FieldName = "SlTemp"
        Me.GridColumn5.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 3
        Me.GridColumn5.Width = 78
        '
        'GridColumn7
        '
        Me.GridColumn7.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridColumn7.AppearanceCell.Options.UseFont = True
        Me.GridColumn7.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridColumn7.AppearanceHeader.Options.UseFont = True
        Me.GridColumn7.Caption = "Tên SP"
        Me.GridColumn7.FieldName = "TenSp"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.OptionsColumn.AllowEdit = False
        Me.GridColumn7.OptionsColumn.AllowFocus = False
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 0
        Me.GridColumn7.Width = 148
        '
        'rdoMaVach
        '
        Me.rdoMaVach.AutoSize = True
        Me.rdoMaVach.Location = New System.Drawing.Point(112, 172)
        Me.rdoMaVach.Name = "rdoMaVach"
        Me.rdoMaVach.Size = New System.Drawing.Size(77, 20)
        Me.rdoMaVach.TabIndex = 87
        Me.rdoMaVach.Text = "Mã vạch"
        Me.rdoMaVach.UseVisualStyleBackColor = True
        Me.rdoMaVach.Visible = False
        '
        'rdoBarcode
        '
        Me.rdoBarcode.AutoSize = True
        Me.rdoBarcode.Checked = True
        Me.rdoBarcode.Location = New System.Drawing.Point(16, 172)
        Me.rdoBarcode.Name = "rdoBarcode"
        Me.rdoBarcode.Size = New System.Drawing.Size(78, 20)
        Me.rdoBarcode.TabIndex = 86
        Me.rdoBarcode.TabStop = True
        Me.rdoBarcode.Text = "Barcode"
        Me.rdoBarcode.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(185, 148)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 16)
        Me.Label5.TabIndex = 77
        Me.Label5.Text = "Thành tiền"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(16, 122)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 16)
        Me.Label4.TabIndex = 71
        Me.Label4.Text = "Khối lượng"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 16)
        Me.Label2.TabIndex = 69
        Me.Label2.Text = "Tên SP"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 70)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 16)
        Me.Label1.TabIndex = 66
        Me.Label1.Text = "Mã SP"
        '
        'txtThanhTien
        '
        Me.txtThanhTien.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtThanhTien.Location = New System.Drawing.Point(261, 145)
        Me.txtThanhTien.Name = "txtThanhTien"
        Me.txtThanhTien.ReadOnly = True
        Me.txtThanhTien.Size = New System.Drawing.Size(99, 22)
        Me.txtThanhTien.TabIndex = 78
        '
        'txtKhoiLuong
        '
        Me.txtKhoiLuong.Location = New System.Drawing.Point(112, 119)
        Me.txtKhoiLuong.Name = "txtKhoiLuong"
        Me.txtKhoiLuong.Size = New System.Drawing.Size(65, 22)
        Me.txtKhoiLuong.TabIndex = 72
        '
        'txtDonGia
        '
        Me.txtDonGia.Location = New System.Drawing.Point(261, 119)
        Me.txtDonGia.Name = "txtDonGia"
        Me.txtDonGia.ReadOnly = True
        Me.txtDonGia.Size = New System.Drawing.Size(99, 22)
        Me.txtDonGia.TabIndex = 76
        '
        'txtTenSp
        '
        Me.txtTenSp.Location = New System.Drawing.Point(112, 93)
        Me.txtTenSp.Name = "txtTenSp"
        Me.txtTenSp.ReadOnly = True
        Me.txtTenSp.Size = New System.Drawing.Size(248, 22)
        Me.txtTenSp.TabIndex = 70
        '
        'txtMaSp
        '
        Me.txtMaSp.Location = New System.Drawing.Point(112, 67)
        Me.txtMaSp.Name = "txtMaSp"
        Me.txtMaSp.ReadOnly = True
        Me.txtMaSp.Size = New System.Drawing.Size(65, 22)
        Me.txtMaSp.TabIndex = 67
        '
        'chkVietHoa
        '
        Me.chkVietHoa.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkVietHoa.AutoSize = True
        Me.chkVietHoa.Checked = True
        Me.chkVietHoa.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVietHoa.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVietHoa.Location = New System.Drawing.Point(791, 82)
        Me.chkVietHoa.Name = "chkVietHoa"
        Me.chkVietHoa.Size = New System.Drawing.Size(159, 20)
        Me.chkVietHoa.TabIndex = 68
        Me.chkVietHoa.Text = "Viết hoa tên sản phẩm"
        '
        'txttenDN
        '
        Me.txttenDN.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txttenDN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txttenDN.Location = New System.Drawing.Point(715, 54)
        Me.txttenDN.Name = "txttenDN"
        Me.txttenDN.Size = New System.Drawing.Size(248, 22)
        Me.txttenDN.TabIndex = 65
        '
        'CheckBoxDN
        '
        Me.CheckBoxDN.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBoxDN.AutoSize = True
        Me.CheckBoxDN.Checked = True
        Me.CheckBoxDN.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxDN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxDN.Location = New System.Drawing.Point(622, 56)
        Me.CheckBoxDN.Name = "CheckBoxDN"
        Me.CheckBoxDN.Size = New System.Drawing.Size(97, 20)
        Me.CheckBoxDN.TabIndex = 64
        Me.CheckBoxDN.Text = "Tên công ty"
        '
        'cmbLoaiMaVach
        '
        Me.cmbLoaiMaVach.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbLoaiMaVach.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLoaiMaVach.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLoaiMaVach.FormattingEnabled = True
        Me.cmbLoaiMaVach.Items.AddRange(New Object() {"Tomy 108", "Tomy 145", "Tem chuyên dụng (2 tem)", "Tem chuyên dụng (3 tem)", "Tem chữ T", "Tem tích hợp khối lượng", "Tem chuyên dụng (2 tem khổ lớn)"})
        Me.cmbLoaiMaVach.Location = New System.Drawing.Point(716, 25)
        Me.cmbLoaiMaVach.Name = "cmbLoaiMaVach"
        Me.cmbLoaiMaVach.Size = New System.Drawing.Size(248, 24)
        Me.cmbLoaiMaVach.TabIndex = 32
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(617, 29)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 16)
        Me.Label8.TabIndex = 66
        Me.Label8.Text = "Loại mã vạch"
        '
        'Cmbcao
        '
        Me.Cmbcao.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmbcao.Location = New System.Drawing.Point(457, 505)
        Me.Cmbcao.Name = "Cmbcao"
        Me.Cmbcao.Size = New System.Drawing.Size(44, 24)
        Me.Cmbcao.TabIndex = 82
        Me.Cmbcao.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(504, 505)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 16)
        Me.Label6.TabIndex = 83
        Me.Label6.Text = "Tỷ lệ"
        Me.Label6.Visible = False
        '
        'Cobtyle
        '
        Me.Cobtyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cobtyle.Location = New System.Drawing.Point(553, 505)
        Me.Cobtyle.Name = "Cobtyle"
        Me.Cobtyle.Size = New System.Drawing.Size(44, 24)
        Me.Cobtyle.TabIndex = 84
        Me.Cobtyle.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(320, 505)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 16)
        Me.Label9.TabIndex = 79
        Me.Label9.Text = "rong"
        Me.Label9.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(418, 505)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(31, 16)
        Me.Label10.TabIndex = 81
        Me.Label10.Text = "cao"
        Me.Label10.Visible = False
        '
        'Cmbrong
        '
        Me.Cmbrong.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmbrong.Location = New System.Drawing.Point(361, 502)
        Me.Cmbrong.Name = "Cmbrong"
        Me.Cmbrong.Size = New System.Drawing.Size(44, 24)
        Me.Cmbrong.TabIndex = 80
        Me.Cmbrong.Visible = False
        '
        'lnkHuongDan
        '
        Me.lnkHuongDan.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkHuongDan.AutoSize = True
        Me.lnkHuongDan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkHuongDan.Location = New System.Drawing.Point(12, 528)
        Me.lnkHuongDan.Name = "lnkHuongDan"
        Me.lnkHuongDan.Size = New System.Drawing.Size(183, 16)
        Me.lnkHuongDan.TabIndex = 85
        Me.lnkHuongDan.TabStop = True
        Me.lnkHuongDan.Text = "Hướng dẫn cài đặt máy in"
        '
        'txtSoPhieu
        '
        Me.txtSoPhieu.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSoPhieu.Location = New System.Drawing.Point(109, 96)
        Me.txtSoPhieu.Name = "txtSoPhieu"
        Me.txtSoPhieu.Size = New System.Drawing.Size(141, 22)
        Me.txtSoPhieu.TabIndex = 65
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(9, 99)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(94, 16)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Số phiếu nhập"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TextEdit1)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.CheckBoxgia)
        Me.GroupBox2.Controls.Add(Me.txtGiua2Temp)
        Me.GroupBox2.Controls.Add(Me.txtLeTren)
        Me.GroupBox2.Controls.Add(Me.txtLeTrai)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.txtDong2)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.txtDong1)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.btnLuuCaiDat)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(577, 52)
        Me.GroupBox2.TabIndex = 86
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Tem in"
        '
        'TextEdit1
        '
        Me.TextEdit1.EditValue = ""
        Me.TextEdit1.Location = New System.Drawing.Point(69, 61)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit1.Properties.Appearance.Options.UseFont = True
        Me.TextEdit1.Size = New System.Drawing.Size(342, 22)
        Me.TextEdit1.TabIndex = 7
        Me.TextEdit1.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(6, 19)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(44, 16)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Lề trái"
        '
        'CheckBoxgia
        '
        Me.CheckBoxgia.AutoSize = True
        Me.CheckBoxgia.Checked = True
        Me.CheckBoxgia.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxgia.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxgia.Location = New System.Drawing.Point(388, 19)
        Me.CheckBoxgia.Name = "CheckBoxgia"
        Me.CheckBoxgia.Size = New System.Drawing.Size(73, 20)
        Me.CheckBoxgia.TabIndex = 11
        Me.CheckBoxgia.Text = "Đơn giá"
        Me.CheckBoxgia.Visible = False
        '
        'txtGiua2Temp
        '
        Me.txtGiua2Temp.EditValue = ""
        Me.txtGiua2Temp.Location = New System.Drawing.Point(318, 15)
        Me.txtGiua2Temp.Name = "txtGiua2Temp"
        Me.txtGiua2Temp.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGiua2Temp.Properties.Appearance.Options.UseFont = True
        Me.txtGiua2Temp.Size = New System.Drawing.Size(64, 22)
        Me.txtGiua2Temp.TabIndex = 5
        '
        'txtLeTren
        '
        Me.txtLeTren.EditValue = ""
        Me.txtLeTren.Location = New System.Drawing.Point(174, 16)
        Me.txtLeTren.Name = "txtLeTren"
        Me.txtLeTren.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLeTren.Properties.Appearance.Options.UseFont = True
        Me.txtLeTren.Size = New System.Drawing.Size(64, 22)
        Me.txtLeTren.TabIndex = 3
        '
        'txtLeTrai
        '
        Me.txtLeTrai.EditValue = ""
        Me.txtLeTrai.Location = New System.Drawing.Point(56, 16)
        Me.txtLeTrai.Name = "txtLeTrai"
        Me.txtLeTrai.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLeTrai.Properties.Appearance.Options.UseFont = True
        Me.txtLeTrai.Size = New System.Drawing.Size(64, 22)
        Me.txtLeTrai.TabIndex = 1
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(6, 67)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(51, 16)
        Me.Label14.TabIndex = 9
        Me.Label14.Text = "Dòng 1"
        Me.Label14.Visible = False
        '
        'txtDong2
        '
        Me.txtDong2.EditValue = ""
        Me.txtDong2.Location = New System.Drawing.Point(342, 64)
        Me.txtDong2.Name = "txtDong2"
        Me.txtDong2.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDong2.Properties.Appearance.Options.UseFont = True
        Me.txtDong2.Size = New System.Drawing.Size(229, 22)
        Me.txtDong2.TabIndex = 13
        Me.txtDong2.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(285, 67)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(51, 16)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = "Dòng 2"
        Me.Label15.Visible = False
        '
        'txtDong1
        '
        Me.txtDong1.EditValue = ""
        Me.txtDong1.Location = New System.Drawing.Point(69, 64)
        Me.txtDong1.Name = "txtDong1"
        Me.txtDong1.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDong1.Properties.Appearance.Options.UseFont = True
        Me.txtDong1.Size = New System.Drawing.Size(202, 22)
        Me.txtDong1.TabIndex = 10
        Me.txtDong1.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(124, 18)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(48, 16)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "Lề trên"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(243, 18)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(71, 16)
        Me.Label18.TabIndex = 4
        Me.Label18.Text = "Giữa 2 tem"
        '
        'btnLuuCaiDat
        '
        Me.btnLuuCaiDat.BackColor = System.Drawing.Color.AliceBlue
        Me.btnLuuCaiDat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLuuCaiDat.Image = My.Resources.Resources.disk
        Me.btnLuuCaiDat.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLuuCaiDat.Location = New System.Drawing.Point(470, 14)
        Me.btnLuuCaiDat.Name = "btnLuuCaiDat"
        Me.btnLuuCaiDat.Size = New System.Drawing.Size(103, 30)
        Me.btnLuuCaiDat.TabIndex = 20
        Me.btnLuuCaiDat.Text = "Lưu cài đặt"
        Me.btnLuuCaiDat.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLuuCaiDat.UseVisualStyleBackColor = False
        '
        'chk_nhom
        '
        Me.chk_nhom.AutoSize = True
        Me.chk_nhom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_nhom.Location = New System.Drawing.Point(275, 102)
        Me.chk_nhom.Name = "chk_nhom"
        Me.chk_nhom.Size = New System.Drawing.Size(124, 20)
        Me.chk_nhom.TabIndex = 87
        Me.chk_nhom.Text = "Chỉ lấy tên nhóm"
        '
        'frmBarcode
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(994, 552)
        Me.Controls.Add(Me.chk_nhom)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.chkVietHoa)
        Me.Controls.Add(Me.txtSoPhieu)
        Me.Controls.Add(Me.txttenDN)
        Me.Controls.Add(Me.CheckBoxDN)
        Me.Controls.Add(Me.lnkHuongDan)
        Me.Controls.Add(Me.cmbLoaiMaVach)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.tabTuyChon)
        Me.Controls.Add(Me.chkMayInMacDinh)
        Me.Controls.Add(Me.btnThoat)
        Me.Controls.Add(Me.btnXemTruoc)
        Me.Controls.Add(Me.btnIn)
        Me.Controls.Add(Me.btnxem)
        Me.Controls.Add(Me.picBarcode)
        Me.Controls.Add(Me.chkTenNhomTenSp)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.cmbnhomsp2)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Cmbrong)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Cobtyle)
        Me.Controls.Add(Me.Cmbcao)
        Me.Controls.Add(Me.Label6)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmBarcode"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "In mã vạch tích hợp khối lượng"
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBarcode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbnhomsp2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrPro, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabTuyChon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabTuyChon.ResumeLayout(False)
        Me.tabpg108.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        Me.tabpgTichHop.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGiua2Temp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLeTren.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLeTrai.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDong2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDong1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
