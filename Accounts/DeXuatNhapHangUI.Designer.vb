Partial Class DeXuatNhapHangUI
    Inherits frm_base

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DeXuatNhapHangUI))
        Me.btnHuy = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSua = New DevExpress.XtraEditors.SimpleButton()
        Me.btnXoa = New DevExpress.XtraEditors.SimpleButton()
        Me.btnThoat = New DevExpress.XtraEditors.SimpleButton()
        Me.ErrPro = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.txtcc = New DevExpress.XtraEditors.TextEdit()
        Me.CmbNVBH = New DevExpress.XtraEditors.LookUpEdit()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtTygia = New DevExpress.XtraEditors.TextEdit()
        Me.DtpNgay = New DevExpress.XtraEditors.DateEdit()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnThem = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCap_nhat = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupBH = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TxtGhichuBH = New System.Windows.Forms.TextBox()
        Me.RadioBHKH = New System.Windows.Forms.RadioButton()
        Me.RadioBHCT = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnsuaBH = New DevExpress.XtraEditors.SimpleButton()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.btnbarcode = New DevExpress.XtraEditors.SimpleButton()
        Me.MemoEdit1 = New DevExpress.XtraEditors.MemoEdit()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.checkBoxThanhToan = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.spinThanhTien = New DevExpress.XtraEditors.SpinEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbNhaCungCap = New DevExpress.XtraEditors.LookUpEdit()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colsanpham = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemSearchLookUpEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemSearchLookUpEdit()
        Me.RepositoryItemSearchLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colmasp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.coltensp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTonCuoi = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDvt = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemLookUpEditSanPham = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.colSoluong = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemSpinEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit()
        Me.colDonGia = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colThanhTien = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colThongtin = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemButtonEditLichTiem = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.RepositoryItemButtonEditPhieuTiem = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.DateEditNgayLap = New DevExpress.XtraEditors.DateEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtSoPhieu = New DevExpress.XtraEditors.TextEdit()
        Me.LookUpEditNhanVien = New DevExpress.XtraEditors.LookUpEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtGhichu = New DevExpress.XtraEditors.MemoEdit()
        Me.btnNhanhang = New DevExpress.XtraEditors.SimpleButton()
        Me.colStt = New DevExpress.XtraGrid.Columns.GridColumn()
        CType(Me.ErrPro, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbNVBH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTygia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtpNgay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtpNgay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBH.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.MemoEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.spinThanhTien.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbNhaCungCap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemSearchLookUpEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemSearchLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemLookUpEditSanPham, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemSpinEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEditLichTiem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEditPhieuTiem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEditNgayLap.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEditNgayLap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSoPhieu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LookUpEditNhanVien.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGhichu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnHuy
        '
        Me.btnHuy.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHuy.Image = My.Resources.Resources.cross
        Me.btnHuy.Location = New System.Drawing.Point(364, 463)
        Me.btnHuy.Name = "btnHuy"
        Me.btnHuy.Size = New System.Drawing.Size(91, 35)
        Me.btnHuy.TabIndex = 14
        Me.btnHuy.Text = "&Bỏ qua" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Ctrl + U)"
        '
        'btnSua
        '
        Me.btnSua.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSua.Image = CType(resources.GetObject("btnSua.Image"), System.Drawing.Image)
        Me.btnSua.Location = New System.Drawing.Point(461, 463)
        Me.btnSua.Name = "btnSua"
        Me.btnSua.Size = New System.Drawing.Size(91, 35)
        Me.btnSua.TabIndex = 15
        Me.btnSua.Text = "&Sửa" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Ctrl + E)"
        '
        'btnXoa
        '
        Me.btnXoa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnXoa.Image = My.Resources.Resources.Delete1
        Me.btnXoa.Location = New System.Drawing.Point(558, 463)
        Me.btnXoa.Name = "btnXoa"
        Me.btnXoa.Size = New System.Drawing.Size(91, 35)
        Me.btnXoa.TabIndex = 16
        Me.btnXoa.Text = "&Xoá" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Ctrl + D)"
        '
        'btnThoat
        '
        Me.btnThoat.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThoat.Image = My.Resources.Resources.Exit11
        Me.btnThoat.Location = New System.Drawing.Point(655, 463)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Size = New System.Drawing.Size(93, 35)
        Me.btnThoat.TabIndex = 17
        Me.btnThoat.Text = "&Thoát" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Ctrl + F4)"
        '
        'ErrPro
        '
        Me.ErrPro.ContainerControl = Me
        '
        'txtcc
        '
        Me.txtcc.EditValue = ""
        Me.txtcc.Location = New System.Drawing.Point(520, 19)
        Me.txtcc.Name = "txtcc"
        Me.txtcc.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtcc.Properties.Appearance.Options.UseBackColor = True
        Me.txtcc.Properties.AutoHeight = False
        Me.txtcc.Properties.ReadOnly = True
        Me.txtcc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtcc.Size = New System.Drawing.Size(116, 20)
        Me.txtcc.TabIndex = 1
        Me.txtcc.Tag = "Sophieu"
        '
        'CmbNVBH
        '
        Me.CmbNVBH.Location = New System.Drawing.Point(448, 447)
        Me.CmbNVBH.Name = "CmbNVBH"
        Me.CmbNVBH.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.CmbNVBH.Properties.Appearance.Options.UseBackColor = True
        Me.CmbNVBH.Properties.AutoHeight = False
        Me.CmbNVBH.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CmbNVBH.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Username", "Username"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Hoten", 30, "Tên nhân viên")})
        Me.CmbNVBH.Properties.NullText = ""
        Me.CmbNVBH.Properties.ReadOnly = True
        Me.CmbNVBH.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.CmbNVBH.Size = New System.Drawing.Size(230, 20)
        Me.CmbNVBH.TabIndex = 9
        Me.CmbNVBH.Tag = "Nguoinhap"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(361, 450)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(62, 15)
        Me.Label16.TabIndex = 8
        Me.Label16.Text = "Nhân viên"
        '
        'txtTygia
        '
        Me.txtTygia.EditValue = "1"
        Me.txtTygia.Location = New System.Drawing.Point(1045, 12)
        Me.txtTygia.Name = "txtTygia"
        Me.txtTygia.Properties.AutoHeight = False
        Me.txtTygia.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTygia.Size = New System.Drawing.Size(112, 20)
        Me.txtTygia.TabIndex = 10
        Me.txtTygia.Tag = "Tygia"
        Me.txtTygia.Visible = False
        '
        'DtpNgay
        '
        Me.DtpNgay.EditValue = New Date(2005, 4, 5, 0, 0, 0, 0)
        Me.DtpNgay.Enabled = False
        Me.DtpNgay.Location = New System.Drawing.Point(219, 19)
        Me.DtpNgay.Name = "DtpNgay"
        Me.DtpNgay.Properties.AutoHeight = False
        Me.DtpNgay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DtpNgay.Properties.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
        Me.DtpNgay.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DtpNgay.Properties.EditFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
        Me.DtpNgay.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DtpNgay.Properties.Mask.EditMask = "dd/MM/yyyy HH:mm:ss"
        Me.DtpNgay.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.DtpNgay.Size = New System.Drawing.Size(272, 20)
        Me.DtpNgay.TabIndex = 3
        Me.DtpNgay.Tag = "Ngay"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(12, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 15)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Số (*)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(177, 21)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 15)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Ngày"
        '
        'btnThem
        '
        Me.btnThem.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThem.Image = CType(resources.GetObject("btnThem.Image"), System.Drawing.Image)
        Me.btnThem.Location = New System.Drawing.Point(267, 463)
        Me.btnThem.Name = "btnThem"
        Me.btnThem.Size = New System.Drawing.Size(91, 35)
        Me.btnThem.TabIndex = 13
        Me.btnThem.Text = "&Nhập mới" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Ctrl + N)"
        '
        'btnCap_nhat
        '
        Me.btnCap_nhat.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCap_nhat.Image = My.Resources.Resources.disk
        Me.btnCap_nhat.Location = New System.Drawing.Point(170, 463)
        Me.btnCap_nhat.Name = "btnCap_nhat"
        Me.btnCap_nhat.Size = New System.Drawing.Size(91, 35)
        Me.btnCap_nhat.TabIndex = 12
        Me.btnCap_nhat.Text = "&Lưu" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Ctrl + S)"
        Me.btnCap_nhat.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Warning
        '
        'GroupBH
        '
        Me.GroupBH.BackColor = System.Drawing.Color.BurlyWood
        Me.GroupBH.Controls.Add(Me.Label13)
        Me.GroupBH.Controls.Add(Me.TxtGhichuBH)
        Me.GroupBH.Controls.Add(Me.RadioBHKH)
        Me.GroupBH.Controls.Add(Me.RadioBHCT)
        Me.GroupBH.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBH.Location = New System.Drawing.Point(-8, 773)
        Me.GroupBH.Name = "GroupBH"
        Me.GroupBH.Size = New System.Drawing.Size(776, 15)
        Me.GroupBH.TabIndex = 66
        Me.GroupBH.TabStop = False
        Me.GroupBH.Text = "Bảo hành"
        Me.GroupBH.Visible = False
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(136, 26)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(56, 17)
        Me.Label13.TabIndex = 3
        Me.Label13.Text = "Ghi chú"
        '
        'TxtGhichuBH
        '
        Me.TxtGhichuBH.Location = New System.Drawing.Point(208, 26)
        Me.TxtGhichuBH.Name = "TxtGhichuBH"
        Me.TxtGhichuBH.Size = New System.Drawing.Size(312, 23)
        Me.TxtGhichuBH.TabIndex = 14
        '
        'RadioBHKH
        '
        Me.RadioBHKH.Location = New System.Drawing.Point(8, 52)
        Me.RadioBHKH.Name = "RadioBHKH"
        Me.RadioBHKH.Size = New System.Drawing.Size(96, 26)
        Me.RadioBHKH.TabIndex = 13
        Me.RadioBHKH.Text = "Tại nhà KH"
        '
        'RadioBHCT
        '
        Me.RadioBHCT.Checked = True
        Me.RadioBHCT.Location = New System.Drawing.Point(8, 17)
        Me.RadioBHCT.Name = "RadioBHCT"
        Me.RadioBHCT.Size = New System.Drawing.Size(120, 26)
        Me.RadioBHCT.TabIndex = 12
        Me.RadioBHCT.TabStop = True
        Me.RadioBHCT.Text = "Tại cửa hàng"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.BurlyWood
        Me.GroupBox1.Controls.Add(Me.btnsuaBH)
        Me.GroupBox1.Location = New System.Drawing.Point(562, 740)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(72, 11)
        Me.GroupBox1.TabIndex = 67
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Visible = False
        '
        'btnsuaBH
        '
        Me.btnsuaBH.Location = New System.Drawing.Point(4, 52)
        Me.btnsuaBH.Name = "btnsuaBH"
        Me.btnsuaBH.Size = New System.Drawing.Size(64, 26)
        Me.btnsuaBH.TabIndex = 24
        Me.btnsuaBH.Text = "Sửa BH"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label14.Font = New System.Drawing.Font("Times New Roman", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(0, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(753, 43)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "ĐỀ XUẤT NHẬP HÀNG"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnbarcode
        '
        Me.btnbarcode.Enabled = False
        Me.btnbarcode.Location = New System.Drawing.Point(933, 670)
        Me.btnbarcode.Name = "btnbarcode"
        Me.btnbarcode.Size = New System.Drawing.Size(104, 52)
        Me.btnbarcode.TabIndex = 73
        Me.btnbarcode.Text = "Nhập mã &vạch"
        Me.btnbarcode.Visible = False
        '
        'MemoEdit1
        '
        Me.MemoEdit1.Location = New System.Drawing.Point(7, 55)
        Me.MemoEdit1.Name = "MemoEdit1"
        Me.MemoEdit1.Size = New System.Drawing.Size(671, 383)
        Me.MemoEdit1.TabIndex = 74
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.checkBoxThanhToan)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.spinThanhTien)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.cmbNhaCungCap)
        Me.GroupBox2.Controls.Add(Me.GridControl1)
        Me.GroupBox2.Controls.Add(Me.DateEditNgayLap)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.txtSoPhieu)
        Me.GroupBox2.Controls.Add(Me.LookUpEditNhanVien)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txtGhichu)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(5, 46)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(743, 412)
        Me.GroupBox2.TabIndex = 74
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Thông tin"
        '
        'checkBoxThanhToan
        '
        Me.checkBoxThanhToan.AutoSize = True
        Me.checkBoxThanhToan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.checkBoxThanhToan.ForeColor = System.Drawing.Color.Navy
        Me.checkBoxThanhToan.Location = New System.Drawing.Point(500, 79)
        Me.checkBoxThanhToan.Name = "checkBoxThanhToan"
        Me.checkBoxThanhToan.Size = New System.Drawing.Size(98, 19)
        Me.checkBoxThanhToan.TabIndex = 76
        Me.checkBoxThanhToan.Text = "Thanh toán"
        Me.checkBoxThanhToan.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(37, 57)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 15)
        Me.Label3.TabIndex = 78
        Me.Label3.Text = "Ghi chú"
        '
        'spinThanhTien
        '
        Me.spinThanhTien.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spinThanhTien.Location = New System.Drawing.Point(603, 77)
        Me.spinThanhTien.Name = "spinThanhTien"
        Me.spinThanhTien.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.spinThanhTien.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spinThanhTien.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.spinThanhTien.Properties.Appearance.Options.UseBackColor = True
        Me.spinThanhTien.Properties.Appearance.Options.UseFont = True
        Me.spinThanhTien.Properties.Appearance.Options.UseForeColor = True
        Me.spinThanhTien.Properties.AutoHeight = False
        Me.spinThanhTien.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.spinThanhTien.Properties.DisplayFormat.FormatString = "###,###"
        Me.spinThanhTien.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.spinThanhTien.Properties.EditFormat.FormatString = "###,###"
        Me.spinThanhTien.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.spinThanhTien.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Buffered
        Me.spinThanhTien.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None
        Me.spinThanhTien.Size = New System.Drawing.Size(131, 23)
        Me.spinThanhTien.TabIndex = 75
        Me.spinThanhTien.Tag = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(3, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 15)
        Me.Label2.TabIndex = 77
        Me.Label2.Text = "Nhà cung cấp"
        '
        'cmbNhaCungCap
        '
        Me.cmbNhaCungCap.EditValue = ""
        Me.cmbNhaCungCap.Location = New System.Drawing.Point(92, 21)
        Me.cmbNhaCungCap.Name = "cmbNhaCungCap"
        Me.cmbNhaCungCap.Properties.AutoHeight = False
        Me.cmbNhaCungCap.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbNhaCungCap.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbNhaCungCap.Size = New System.Drawing.Size(287, 24)
        Me.cmbNhaCungCap.TabIndex = 75
        '
        'GridControl1
        '
        Me.GridControl1.Location = New System.Drawing.Point(7, 108)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemSpinEdit1, Me.RepositoryItemLookUpEditSanPham, Me.RepositoryItemButtonEditLichTiem, Me.RepositoryItemButtonEditPhieuTiem, Me.RepositoryItemSearchLookUpEdit1})
        Me.GridControl1.Size = New System.Drawing.Size(736, 271)
        Me.GridControl1.TabIndex = 10
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colStt, Me.colsanpham, Me.colDvt, Me.colSoluong, Me.colDonGia, Me.colThanhTien, Me.colThongtin})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'colsanpham
        '
        Me.colsanpham.Caption = "Hàng hóa"
        Me.colsanpham.ColumnEdit = Me.RepositoryItemSearchLookUpEdit1
        Me.colsanpham.FieldName = "MaSanPham"
        Me.colsanpham.Name = "colsanpham"
        Me.colsanpham.Visible = True
        Me.colsanpham.VisibleIndex = 1
        Me.colsanpham.Width = 347
        '
        'RepositoryItemSearchLookUpEdit1
        '
        Me.RepositoryItemSearchLookUpEdit1.AutoHeight = False
        Me.RepositoryItemSearchLookUpEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemSearchLookUpEdit1.Name = "RepositoryItemSearchLookUpEdit1"
        Me.RepositoryItemSearchLookUpEdit1.NullText = "Chọn hàng hóa..."
        Me.RepositoryItemSearchLookUpEdit1.View = Me.RepositoryItemSearchLookUpEdit1View
        '
        'RepositoryItemSearchLookUpEdit1View
        '
        Me.RepositoryItemSearchLookUpEdit1View.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colmasp, Me.coltensp, Me.colTonCuoi})
        Me.RepositoryItemSearchLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.RepositoryItemSearchLookUpEdit1View.Name = "RepositoryItemSearchLookUpEdit1View"
        Me.RepositoryItemSearchLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.RepositoryItemSearchLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'colmasp
        '
        Me.colmasp.Caption = "Mã hàng hóa"
        Me.colmasp.FieldName = "Mahanghoa"
        Me.colmasp.Name = "colmasp"
        Me.colmasp.Visible = True
        Me.colmasp.VisibleIndex = 0
        '
        'coltensp
        '
        Me.coltensp.Caption = "Hàng hóa"
        Me.coltensp.FieldName = "tensp"
        Me.coltensp.Name = "coltensp"
        Me.coltensp.Visible = True
        Me.coltensp.VisibleIndex = 1
        Me.coltensp.Width = 150
        '
        'colTonCuoi
        '
        Me.colTonCuoi.Caption = "Tồn cuối"
        Me.colTonCuoi.FieldName = "toncuoi"
        Me.colTonCuoi.Name = "colTonCuoi"
        Me.colTonCuoi.Visible = True
        Me.colTonCuoi.VisibleIndex = 2
        '
        'colDvt
        '
        Me.colDvt.Caption = "Đvt"
        Me.colDvt.ColumnEdit = Me.RepositoryItemLookUpEditSanPham
        Me.colDvt.FieldName = "MaSanPham"
        Me.colDvt.Name = "colDvt"
        Me.colDvt.Visible = True
        Me.colDvt.VisibleIndex = 2
        Me.colDvt.Width = 71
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
        Me.colSoluong.Width = 79
        '
        'RepositoryItemSpinEdit1
        '
        Me.RepositoryItemSpinEdit1.AutoHeight = False
        Me.RepositoryItemSpinEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemSpinEdit1.Name = "RepositoryItemSpinEdit1"
        '
        'colDonGia
        '
        Me.colDonGia.Caption = "Đơn giá"
        Me.colDonGia.DisplayFormat.FormatString = "###,###"
        Me.colDonGia.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colDonGia.FieldName = "DonGia"
        Me.colDonGia.Name = "colDonGia"
        Me.colDonGia.Width = 60
        '
        'colThanhTien
        '
        Me.colThanhTien.Caption = "Thành tiền"
        Me.colThanhTien.DisplayFormat.FormatString = "###,###"
        Me.colThanhTien.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colThanhTien.FieldName = "ThanhTien"
        Me.colThanhTien.Name = "colThanhTien"
        Me.colThanhTien.SummaryItem.DisplayFormat = "{0:###,###}"
        Me.colThanhTien.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Me.colThanhTien.Width = 67
        '
        'colThongtin
        '
        Me.colThongtin.Caption = "Ghi chú"
        Me.colThongtin.FieldName = "GhiChu"
        Me.colThongtin.Name = "colThongtin"
        Me.colThongtin.Visible = True
        Me.colThongtin.VisibleIndex = 4
        Me.colThongtin.Width = 170
        '
        'RepositoryItemButtonEditLichTiem
        '
        Me.RepositoryItemButtonEditLichTiem.AutoHeight = False
        Me.RepositoryItemButtonEditLichTiem.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis)})
        Me.RepositoryItemButtonEditLichTiem.Name = "RepositoryItemButtonEditLichTiem"
        Me.RepositoryItemButtonEditLichTiem.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'RepositoryItemButtonEditPhieuTiem
        '
        Me.RepositoryItemButtonEditPhieuTiem.AutoHeight = False
        Me.RepositoryItemButtonEditPhieuTiem.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis)})
        Me.RepositoryItemButtonEditPhieuTiem.Name = "RepositoryItemButtonEditPhieuTiem"
        Me.RepositoryItemButtonEditPhieuTiem.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'DateEditNgayLap
        '
        Me.DateEditNgayLap.EditValue = New Date(2005, 4, 5, 0, 0, 0, 0)
        Me.DateEditNgayLap.Enabled = False
        Me.DateEditNgayLap.Location = New System.Drawing.Point(651, 43)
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
        Me.DateEditNgayLap.TabIndex = 3
        Me.DateEditNgayLap.Tag = "Ngay"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(567, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 15)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Ngày đề xuất"
        '
        'txtSoPhieu
        '
        Me.txtSoPhieu.EditValue = ""
        Me.txtSoPhieu.Location = New System.Drawing.Point(651, 16)
        Me.txtSoPhieu.Name = "txtSoPhieu"
        Me.txtSoPhieu.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtSoPhieu.Properties.Appearance.Options.UseBackColor = True
        Me.txtSoPhieu.Properties.AutoHeight = False
        Me.txtSoPhieu.Properties.ReadOnly = True
        Me.txtSoPhieu.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtSoPhieu.Size = New System.Drawing.Size(83, 20)
        Me.txtSoPhieu.TabIndex = 1
        Me.txtSoPhieu.Tag = "Sophieu"
        '
        'LookUpEditNhanVien
        '
        Me.LookUpEditNhanVien.Location = New System.Drawing.Point(520, 384)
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
        Me.Label5.Location = New System.Drawing.Point(451, 386)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(62, 15)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Nhân viên"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(573, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 15)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Số phiếu (*)"
        '
        'txtGhichu
        '
        Me.txtGhichu.Location = New System.Drawing.Point(92, 53)
        Me.txtGhichu.Name = "txtGhichu"
        Me.txtGhichu.Size = New System.Drawing.Size(287, 49)
        Me.txtGhichu.TabIndex = 76
        '
        'btnNhanhang
        '
        Me.btnNhanhang.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNhanhang.Image = My.Resources.Resources.data24
        Me.btnNhanhang.Location = New System.Drawing.Point(5, 463)
        Me.btnNhanhang.Name = "btnNhanhang"
        Me.btnNhanhang.Size = New System.Drawing.Size(115, 35)
        Me.btnNhanhang.TabIndex = 75
        Me.btnNhanhang.Text = "Nhận &hàng"
        Me.btnNhanhang.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Warning
        '
        'colStt
        '
        Me.colStt.Caption = "TT"
        Me.colStt.FieldName = "STT"
        Me.colStt.Name = "colStt"
        Me.colStt.Visible = True
        Me.colStt.VisibleIndex = 0
        Me.colStt.Width = 51
        '
        'DeXuatNhapHangUI
        '
        Me.Appearance.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(753, 504)
        Me.Controls.Add(Me.btnNhanhang)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnbarcode)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBH)
        Me.Controls.Add(Me.btnSua)
        Me.Controls.Add(Me.btnXoa)
        Me.Controls.Add(Me.btnThoat)
        Me.Controls.Add(Me.txtTygia)
        Me.Controls.Add(Me.btnThem)
        Me.Controls.Add(Me.btnCap_nhat)
        Me.Controls.Add(Me.btnHuy)
        Me.Controls.Add(Me.Label14)
        Me.KeyPreview = True
        Me.Name = "DeXuatNhapHangUI"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Đề xuất"
        CType(Me.ErrPro, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbNVBH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTygia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtpNgay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtpNgay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBH.ResumeLayout(False)
        Me.GroupBH.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.MemoEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.spinThanhTien.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNhaCungCap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSearchLookUpEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSearchLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEditSanPham, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSpinEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEditLichTiem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEditPhieuTiem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEditNgayLap.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEditNgayLap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSoPhieu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LookUpEditNhanVien.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGhichu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MemoEdit1 As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DateEditNgayLap As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSoPhieu As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LookUpEditNhanVien As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colsanpham As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemLookUpEditSanPham As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents colDvt As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSoluong As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemSpinEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
    Friend WithEvents colDonGia As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colThanhTien As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colThongtin As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemButtonEditLichTiem As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RepositoryItemButtonEditPhieuTiem As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbNhaCungCap As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents checkBoxThanhToan As System.Windows.Forms.CheckBox
    Friend WithEvents spinThanhTien As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents RepositoryItemSearchLookUpEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemSearchLookUpEdit
    Friend WithEvents RepositoryItemSearchLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colmasp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents coltensp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTonCuoi As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents txtGhichu As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents btnNhanhang As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents colStt As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnHuy As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSua As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnXoa As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnThoat As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ErrPro As System.Windows.Forms.ErrorProvider
    Friend WithEvents txtcc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CmbNVBH As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtTygia As DevExpress.XtraEditors.TextEdit
    Friend WithEvents DtpNgay As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnThem As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCap_nhat As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TxtGhichuBH As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents RadioBHCT As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBHKH As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBH As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnsuaBH As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btnbarcode As DevExpress.XtraEditors.SimpleButton

End Class
