Partial Class FRM_BAOGIA_B
    Inherits frm_base

#Region "Windows Form Designer generated code"
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRM_BAOGIA_B))
        Me.btnSua = New DevExpress.XtraEditors.SimpleButton
        Me.btnThoat = New DevExpress.XtraEditors.SimpleButton
        Me.Grb = New System.Windows.Forms.GroupBox
        Me.lblTenDv = New DevExpress.XtraEditors.TextEdit
        Me.cmbLoaitiente = New DevExpress.XtraEditors.LookUpEdit
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtthanhtoan = New DevExpress.XtraEditors.TextEdit
        Me.txtghichu = New DevExpress.XtraEditors.TextEdit
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtgiaohang = New DevExpress.XtraEditors.TextEdit
        Me.cmbMakh = New DevExpress.XtraEditors.LookUpEdit
        Me.dtpNgayhieuluc = New DevExpress.XtraEditors.DateEdit
        Me.cmbLoaithue = New DevExpress.XtraEditors.LookUpEdit
        Me.CmbNVBH = New DevExpress.XtraEditors.LookUpEdit
        Me.cmbDonvi = New DevExpress.XtraEditors.LookUpEdit
        Me.txtxuatxu = New DevExpress.XtraEditors.TextEdit
        Me.txtSophieu = New DevExpress.XtraEditors.TextEdit
        Me.DtpNgay = New DevExpress.XtraEditors.DateEdit
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txttinhtrangbaogia = New DevExpress.XtraEditors.TextEdit
        Me.txttongthanhtien = New DevExpress.XtraEditors.TextEdit
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtTienhang = New DevExpress.XtraEditors.TextEdit
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtchiphivanchuyen = New DevExpress.XtraEditors.TextEdit
        Me.cmbchienluoc = New DevExpress.XtraEditors.LookUpEdit
        Me.LabTendv = New System.Windows.Forms.Label
        Me.txtSophieuBGgoc = New DevExpress.XtraEditors.TextEdit
        Me.btnThem = New DevExpress.XtraEditors.SimpleButton
        Me.btnCap_nhat = New DevExpress.XtraEditors.SimpleButton
        Me.btnHuy = New DevExpress.XtraEditors.SimpleButton
        Me.btnINdonvi = New DevExpress.XtraEditors.SimpleButton
        Me.colMasp = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colTensp = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ColKhyuenmai = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colDongia = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colSTT = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colSoluong = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colThanhtien = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colVAT = New DevExpress.XtraGrid.Columns.GridColumn
        Me.btnXoa = New DevExpress.XtraEditors.SimpleButton
        Me.SqlDataAdapter1 = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand
        Me.btnsuamoi = New DevExpress.XtraEditors.SimpleButton
        Me.ErrPro = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.grdDinh_khoan = New DevExpress.XtraGrid.GridControl
        Me.DataSet_BAOGIA1 = New Accounts.DataSet_BAOGIA
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemLookUpEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemSearchLookUpEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemSearchLookUpEdit
        Me.RepositoryItemSearchLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemLookUpEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemLookUpEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.RepositoryItemLookUpEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.Grb.SuspendLayout()
        CType(Me.lblTenDv.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbLoaitiente.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtthanhtoan.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtghichu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtgiaohang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbMakh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpNgayhieuluc.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpNgayhieuluc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbLoaithue.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbNVBH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDonvi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtxuatxu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSophieu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtpNgay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtpNgay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txttinhtrangbaogia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txttongthanhtien.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTienhang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtchiphivanchuyen.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbchienluoc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSophieuBGgoc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrPro, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdDinh_khoan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet_BAOGIA1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemSearchLookUpEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemSearchLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemLookUpEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemLookUpEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemLookUpEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnSua
        '
        Me.btnSua.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSua.Image = My.Resources.Resources.Edit
        Me.btnSua.Location = New System.Drawing.Point(651, 568)
        Me.btnSua.Name = "btnSua"
        Me.btnSua.Size = New System.Drawing.Size(88, 32)
        Me.btnSua.TabIndex = 6
        Me.btnSua.Text = "&Sửa"
        '
        'btnThoat
        '
        Me.btnThoat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThoat.Image = My.Resources.Resources.Exit11
        Me.btnThoat.Location = New System.Drawing.Point(837, 568)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Size = New System.Drawing.Size(88, 32)
        Me.btnThoat.TabIndex = 8
        Me.btnThoat.Text = "&Thoát"
        '
        'Grb
        '
        Me.Grb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grb.Controls.Add(Me.lblTenDv)
        Me.Grb.Controls.Add(Me.cmbLoaitiente)
        Me.Grb.Controls.Add(Me.Label12)
        Me.Grb.Controls.Add(Me.txtthanhtoan)
        Me.Grb.Controls.Add(Me.txtghichu)
        Me.Grb.Controls.Add(Me.Label13)
        Me.Grb.Controls.Add(Me.Label9)
        Me.Grb.Controls.Add(Me.txtgiaohang)
        Me.Grb.Controls.Add(Me.cmbMakh)
        Me.Grb.Controls.Add(Me.dtpNgayhieuluc)
        Me.Grb.Controls.Add(Me.cmbLoaithue)
        Me.Grb.Controls.Add(Me.CmbNVBH)
        Me.Grb.Controls.Add(Me.cmbDonvi)
        Me.Grb.Controls.Add(Me.txtxuatxu)
        Me.Grb.Controls.Add(Me.txtSophieu)
        Me.Grb.Controls.Add(Me.DtpNgay)
        Me.Grb.Controls.Add(Me.Label7)
        Me.Grb.Controls.Add(Me.Label4)
        Me.Grb.Controls.Add(Me.txttinhtrangbaogia)
        Me.Grb.Controls.Add(Me.txttongthanhtien)
        Me.Grb.Controls.Add(Me.Label10)
        Me.Grb.Controls.Add(Me.Label11)
        Me.Grb.Controls.Add(Me.txtTienhang)
        Me.Grb.Controls.Add(Me.Label17)
        Me.Grb.Controls.Add(Me.Label16)
        Me.Grb.Controls.Add(Me.Label2)
        Me.Grb.Controls.Add(Me.Label1)
        Me.Grb.Controls.Add(Me.Label5)
        Me.Grb.Controls.Add(Me.Label6)
        Me.Grb.Controls.Add(Me.Label8)
        Me.Grb.Location = New System.Drawing.Point(12, 51)
        Me.Grb.Name = "Grb"
        Me.Grb.Size = New System.Drawing.Size(910, 222)
        Me.Grb.TabIndex = 0
        Me.Grb.TabStop = False
        '
        'lblTenDv
        '
        Me.lblTenDv.EditValue = ""
        Me.lblTenDv.Enabled = False
        Me.lblTenDv.Location = New System.Drawing.Point(231, 24)
        Me.lblTenDv.Name = "lblTenDv"
        Me.lblTenDv.Properties.AutoHeight = False
        Me.lblTenDv.Size = New System.Drawing.Size(265, 24)
        Me.lblTenDv.TabIndex = 36
        Me.lblTenDv.Tag = "XUATXU"
        '
        'cmbLoaitiente
        '
        Me.cmbLoaitiente.Location = New System.Drawing.Point(132, 159)
        Me.cmbLoaitiente.Name = "cmbLoaitiente"
        Me.cmbLoaitiente.Properties.AutoHeight = False
        Me.cmbLoaitiente.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLoaitiente.Properties.NullText = ""
        Me.cmbLoaitiente.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbLoaitiente.Size = New System.Drawing.Size(396, 24)
        Me.cmbLoaitiente.TabIndex = 5
        Me.cmbLoaitiente.Tag = "MATIENTE"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(604, 133)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(125, 22)
        Me.Label12.TabIndex = 35
        Me.Label12.Text = "Y/M:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtthanhtoan
        '
        Me.txtthanhtoan.EditValue = ""
        Me.txtthanhtoan.Location = New System.Drawing.Point(737, 132)
        Me.txtthanhtoan.Name = "txtthanhtoan"
        Me.txtthanhtoan.Properties.AutoHeight = False
        Me.txtthanhtoan.Size = New System.Drawing.Size(143, 24)
        Me.txtthanhtoan.TabIndex = 10
        Me.txtthanhtoan.Tag = "GHICHU"
        '
        'txtghichu
        '
        Me.txtghichu.EditValue = ""
        Me.txtghichu.Location = New System.Drawing.Point(737, 105)
        Me.txtghichu.Name = "txtghichu"
        Me.txtghichu.Properties.AutoHeight = False
        Me.txtghichu.Size = New System.Drawing.Size(143, 24)
        Me.txtghichu.TabIndex = 10
        Me.txtghichu.Tag = "GHICHU"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(26, 79)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(100, 22)
        Me.Label13.TabIndex = 34
        Me.Label13.Text = "Điện thoại:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(26, 107)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 21)
        Me.Label9.TabIndex = 33
        Me.Label9.Text = "Địa chỉ:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtgiaohang
        '
        Me.txtgiaohang.EditValue = ""
        Me.txtgiaohang.Location = New System.Drawing.Point(132, 78)
        Me.txtgiaohang.Name = "txtgiaohang"
        Me.txtgiaohang.Properties.AutoHeight = False
        Me.txtgiaohang.Size = New System.Drawing.Size(396, 24)
        Me.txtgiaohang.TabIndex = 2
        Me.txtgiaohang.Tag = "GIAOHANG"
        '
        'cmbMakh
        '
        Me.cmbMakh.AllowDrop = True
        Me.cmbMakh.Location = New System.Drawing.Point(132, 51)
        Me.cmbMakh.Name = "cmbMakh"
        Me.cmbMakh.Properties.AutoHeight = False
        Me.cmbMakh.Properties.AutoSearchColumnIndex = 1
        Me.cmbMakh.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus)})
        Me.cmbMakh.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Makh", 10, "Mã"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("TenKh", "Tên khách hàng")})
        Me.cmbMakh.Properties.NullText = ""
        Me.cmbMakh.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbMakh.Size = New System.Drawing.Size(396, 24)
        Me.cmbMakh.TabIndex = 4
        Me.cmbMakh.Tag = "Makh"
        '
        'dtpNgayhieuluc
        '
        Me.dtpNgayhieuluc.EditValue = New Date(2005, 4, 5, 0, 0, 0, 0)
        Me.dtpNgayhieuluc.Location = New System.Drawing.Point(685, 288)
        Me.dtpNgayhieuluc.Name = "dtpNgayhieuluc"
        Me.dtpNgayhieuluc.Properties.AutoHeight = False
        Me.dtpNgayhieuluc.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpNgayhieuluc.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.dtpNgayhieuluc.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtpNgayhieuluc.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.dtpNgayhieuluc.Size = New System.Drawing.Size(176, 24)
        Me.dtpNgayhieuluc.TabIndex = 10
        Me.dtpNgayhieuluc.Tag = "NGAYHIEULUC"
        Me.dtpNgayhieuluc.Visible = False
        '
        'cmbLoaithue
        '
        Me.cmbLoaithue.AllowDrop = True
        Me.cmbLoaithue.Location = New System.Drawing.Point(132, 186)
        Me.cmbLoaithue.Name = "cmbLoaithue"
        Me.cmbLoaithue.Properties.AutoHeight = False
        Me.cmbLoaithue.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLoaithue.Properties.NullText = ""
        Me.cmbLoaithue.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbLoaithue.Size = New System.Drawing.Size(396, 24)
        Me.cmbLoaithue.TabIndex = 6
        Me.cmbLoaithue.Tag = "MATHUE"
        '
        'CmbNVBH
        '
        Me.CmbNVBH.Location = New System.Drawing.Point(737, 78)
        Me.CmbNVBH.Name = "CmbNVBH"
        Me.CmbNVBH.Properties.AutoHeight = False
        Me.CmbNVBH.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CmbNVBH.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Username", "Username"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Hoten", 30, "Tên nhân viên")})
        Me.CmbNVBH.Properties.NullText = ""
        Me.CmbNVBH.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.CmbNVBH.Size = New System.Drawing.Size(143, 24)
        Me.CmbNVBH.TabIndex = 9
        Me.CmbNVBH.Tag = "NGUOILAP"
        '
        'cmbDonvi
        '
        Me.cmbDonvi.AllowDrop = True
        Me.cmbDonvi.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmbDonvi.Location = New System.Drawing.Point(132, 24)
        Me.cmbDonvi.Name = "cmbDonvi"
        Me.cmbDonvi.Properties.AutoHeight = False
        Me.cmbDonvi.Properties.AutoSearchColumnIndex = 1
        Me.cmbDonvi.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus)})
        Me.cmbDonvi.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Madv", "Mã", 20, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("tenvt", 50, "Tên VT"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Tendv", 200, "Tên đơn vị")})
        Me.cmbDonvi.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.cmbDonvi.Properties.NullText = ""
        Me.cmbDonvi.Properties.PopupWidth = 300
        Me.cmbDonvi.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbDonvi.Size = New System.Drawing.Size(396, 24)
        Me.cmbDonvi.TabIndex = 3
        Me.cmbDonvi.Tag = "Madv"
        '
        'txtxuatxu
        '
        Me.txtxuatxu.EditValue = ""
        Me.txtxuatxu.Location = New System.Drawing.Point(132, 105)
        Me.txtxuatxu.Name = "txtxuatxu"
        Me.txtxuatxu.Properties.AutoHeight = False
        Me.txtxuatxu.Size = New System.Drawing.Size(396, 24)
        Me.txtxuatxu.TabIndex = 3
        Me.txtxuatxu.Tag = "XUATXU"
        '
        'txtSophieu
        '
        Me.txtSophieu.EditValue = ""
        Me.txtSophieu.Enabled = False
        Me.txtSophieu.Location = New System.Drawing.Point(737, 24)
        Me.txtSophieu.Name = "txtSophieu"
        Me.txtSophieu.Properties.AutoHeight = False
        Me.txtSophieu.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtSophieu.Size = New System.Drawing.Size(143, 24)
        Me.txtSophieu.TabIndex = 7
        Me.txtSophieu.Tag = "Sophieu"
        '
        'DtpNgay
        '
        Me.DtpNgay.EditValue = New Date(2005, 4, 5, 0, 0, 0, 0)
        Me.DtpNgay.Location = New System.Drawing.Point(737, 51)
        Me.DtpNgay.Name = "DtpNgay"
        Me.DtpNgay.Properties.AutoHeight = False
        Me.DtpNgay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DtpNgay.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.DtpNgay.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DtpNgay.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.DtpNgay.Size = New System.Drawing.Size(143, 24)
        Me.DtpNgay.TabIndex = 8
        Me.DtpNgay.Tag = "NGAY"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(604, 28)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(64, 16)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Số phiếu:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(604, 55)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 16)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Ngày lập:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txttinhtrangbaogia
        '
        Me.txttinhtrangbaogia.EditValue = ""
        Me.txttinhtrangbaogia.Location = New System.Drawing.Point(132, 134)
        Me.txttinhtrangbaogia.Name = "txttinhtrangbaogia"
        Me.txttinhtrangbaogia.Size = New System.Drawing.Size(396, 20)
        Me.txttinhtrangbaogia.TabIndex = 4
        Me.txttinhtrangbaogia.Tag = "TINHTRANGBG"
        '
        'txttongthanhtien
        '
        Me.txttongthanhtien.EditValue = ""
        Me.txttongthanhtien.Location = New System.Drawing.Point(737, 186)
        Me.txttongthanhtien.Name = "txttongthanhtien"
        Me.txttongthanhtien.Properties.AutoHeight = False
        Me.txttongthanhtien.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txttongthanhtien.Size = New System.Drawing.Size(143, 24)
        Me.txttongthanhtien.TabIndex = 13
        Me.txttongthanhtien.Tag = "TONGTIEN"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(604, 187)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(128, 22)
        Me.Label10.TabIndex = 29
        Me.Label10.Text = "Tổng tiền:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(604, 106)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(125, 22)
        Me.Label11.TabIndex = 29
        Me.Label11.Text = "Điện thoại:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTienhang
        '
        Me.txtTienhang.EditValue = ""
        Me.txtTienhang.Location = New System.Drawing.Point(737, 159)
        Me.txtTienhang.Name = "txtTienhang"
        Me.txtTienhang.Properties.AutoHeight = False
        Me.txtTienhang.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTienhang.Size = New System.Drawing.Size(143, 24)
        Me.txtTienhang.TabIndex = 12
        Me.txtTienhang.Tag = "TIENHANG"
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(604, 160)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(128, 22)
        Me.Label17.TabIndex = 29
        Me.Label17.Text = "Tổng tiền hàng:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(604, 79)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(100, 22)
        Me.Label16.TabIndex = 29
        Me.Label16.Text = "Người lập BG:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(26, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 22)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "Khách hàng (*)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(26, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 22)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "Đơn vị (*)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(26, 161)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 21)
        Me.Label5.TabIndex = 29
        Me.Label5.Text = "Loại tiền tệ:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(26, 188)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 21)
        Me.Label6.TabIndex = 29
        Me.Label6.Text = "Loại thuế:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(26, 134)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 21)
        Me.Label8.TabIndex = 29
        Me.Label8.Text = "E -mail:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.Font = New System.Drawing.Font("Times New Roman", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(934, 48)
        Me.Label3.TabIndex = 36
        Me.Label3.Text = "LẬP BÁO GIÁ"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtchiphivanchuyen
        '
        Me.txtchiphivanchuyen.EditValue = ""
        Me.txtchiphivanchuyen.Location = New System.Drawing.Point(939, 181)
        Me.txtchiphivanchuyen.Name = "txtchiphivanchuyen"
        Me.txtchiphivanchuyen.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtchiphivanchuyen.Size = New System.Drawing.Size(10, 20)
        Me.txtchiphivanchuyen.TabIndex = 12
        Me.txtchiphivanchuyen.Tag = "CHIPHIVANCHUYEN"
        Me.txtchiphivanchuyen.Visible = False
        '
        'cmbchienluoc
        '
        Me.cmbchienluoc.Location = New System.Drawing.Point(949, 44)
        Me.cmbchienluoc.Name = "cmbchienluoc"
        Me.cmbchienluoc.Properties.AutoHeight = False
        Me.cmbchienluoc.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbchienluoc.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Sophieu", "Mã"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Tencl", 65, "Chiến dịch")})
        Me.cmbchienluoc.Properties.NullText = ""
        Me.cmbchienluoc.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbchienluoc.Size = New System.Drawing.Size(10, 24)
        Me.cmbchienluoc.TabIndex = 1
        Me.cmbchienluoc.Tag = "Macl"
        Me.cmbchienluoc.Visible = False
        '
        'LabTendv
        '
        Me.LabTendv.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabTendv.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabTendv.ForeColor = System.Drawing.Color.Red
        Me.LabTendv.Location = New System.Drawing.Point(915, -12)
        Me.LabTendv.Name = "LabTendv"
        Me.LabTendv.Size = New System.Drawing.Size(10, 26)
        Me.LabTendv.TabIndex = 31
        Me.LabTendv.Visible = False
        '
        'txtSophieuBGgoc
        '
        Me.txtSophieuBGgoc.EditValue = ""
        Me.txtSophieuBGgoc.Location = New System.Drawing.Point(949, 152)
        Me.txtSophieuBGgoc.Name = "txtSophieuBGgoc"
        Me.txtSophieuBGgoc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtSophieuBGgoc.Size = New System.Drawing.Size(250, 20)
        Me.txtSophieuBGgoc.TabIndex = 7
        Me.txtSophieuBGgoc.Tag = "SOPHIEUBGGOC"
        '
        'btnThem
        '
        Me.btnThem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThem.Image = My.Resources.Resources.Add1
        Me.btnThem.Location = New System.Drawing.Point(279, 568)
        Me.btnThem.Name = "btnThem"
        Me.btnThem.Size = New System.Drawing.Size(88, 32)
        Me.btnThem.TabIndex = 4
        Me.btnThem.Text = "&Thêm"
        '
        'btnCap_nhat
        '
        Me.btnCap_nhat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCap_nhat.Image = My.Resources.Resources.disk
        Me.btnCap_nhat.Location = New System.Drawing.Point(372, 568)
        Me.btnCap_nhat.Name = "btnCap_nhat"
        Me.btnCap_nhat.Size = New System.Drawing.Size(88, 32)
        Me.btnCap_nhat.TabIndex = 2
        Me.btnCap_nhat.Text = "&Cập nhật"
        '
        'btnHuy
        '
        Me.btnHuy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHuy.Image = My.Resources.Resources.cross
        Me.btnHuy.Location = New System.Drawing.Point(558, 568)
        Me.btnHuy.Name = "btnHuy"
        Me.btnHuy.Size = New System.Drawing.Size(88, 32)
        Me.btnHuy.TabIndex = 5
        Me.btnHuy.Text = "&Hủy"
        '
        'btnINdonvi
        '
        Me.btnINdonvi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnINdonvi.Image = My.Resources.Resources.printer
        Me.btnINdonvi.Location = New System.Drawing.Point(465, 568)
        Me.btnINdonvi.Name = "btnINdonvi"
        Me.btnINdonvi.Size = New System.Drawing.Size(88, 32)
        Me.btnINdonvi.TabIndex = 3
        Me.btnINdonvi.Text = "In"
        '
        'colMasp
        '
        Me.colMasp.Caption = "Mã SP"
        Me.colMasp.FieldName = "Masp"
        Me.colMasp.Name = "colMasp"
        Me.colMasp.Visible = True
        Me.colMasp.VisibleIndex = 1
        Me.colMasp.Width = 90
        '
        'colTensp
        '
        Me.colTensp.Caption = "Tên sản phẩm"
        Me.colTensp.FieldName = "Masp"
        Me.colTensp.Name = "colTensp"
        Me.colTensp.Visible = True
        Me.colTensp.VisibleIndex = 2
        Me.colTensp.Width = 233
        '
        'ColKhyuenmai
        '
        Me.ColKhyuenmai.Caption = "KM"
        Me.ColKhyuenmai.FieldName = "KhuyenMai"
        Me.ColKhyuenmai.Name = "ColKhyuenmai"
        Me.ColKhyuenmai.Visible = True
        Me.ColKhyuenmai.VisibleIndex = 8
        Me.ColKhyuenmai.Width = 35
        '
        'colDongia
        '
        Me.colDongia.Caption = "Đơn giá"
        Me.colDongia.DisplayFormat.FormatString = "###,###"
        Me.colDongia.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colDongia.FieldName = "Dongia"
        Me.colDongia.Name = "colDongia"
        Me.colDongia.Visible = True
        Me.colDongia.VisibleIndex = 6
        Me.colDongia.Width = 86
        '
        'colSTT
        '
        Me.colSTT.Caption = "STT"
        Me.colSTT.FieldName = "STT"
        Me.colSTT.Name = "colSTT"
        Me.colSTT.Visible = True
        Me.colSTT.VisibleIndex = 0
        Me.colSTT.Width = 41
        '
        'colSoluong
        '
        Me.colSoluong.Caption = "S.lượng"
        Me.colSoluong.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colSoluong.FieldName = "Soluong"
        Me.colSoluong.Name = "colSoluong"
        Me.colSoluong.Visible = True
        Me.colSoluong.VisibleIndex = 5
        Me.colSoluong.Width = 62
        '
        'colThanhtien
        '
        Me.colThanhtien.Caption = "Thành tiền"
        Me.colThanhtien.DisplayFormat.FormatString = "###,#00"
        Me.colThanhtien.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colThanhtien.FieldName = "Thanhtien"
        Me.colThanhtien.Name = "colThanhtien"
        Me.colThanhtien.Visible = True
        Me.colThanhtien.VisibleIndex = 9
        Me.colThanhtien.Width = 125
        '
        'colVAT
        '
        Me.colVAT.Caption = "VAT"
        Me.colVAT.FieldName = "VAT"
        Me.colVAT.Name = "colVAT"
        Me.colVAT.Visible = True
        Me.colVAT.VisibleIndex = 7
        Me.colVAT.Width = 37
        '
        'btnXoa
        '
        Me.btnXoa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnXoa.Image = My.Resources.Resources.Delete1
        Me.btnXoa.Location = New System.Drawing.Point(744, 568)
        Me.btnXoa.Name = "btnXoa"
        Me.btnXoa.Size = New System.Drawing.Size(88, 32)
        Me.btnXoa.TabIndex = 7
        Me.btnXoa.Text = "&Xoá"
        '
        'SqlDataAdapter1
        '
        Me.SqlDataAdapter1.DeleteCommand = Me.SqlDeleteCommand1
        Me.SqlDataAdapter1.InsertCommand = Me.SqlInsertCommand1
        Me.SqlDataAdapter1.SelectCommand = Me.SqlSelectCommand1
        Me.SqlDataAdapter1.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "CHI_TIET_BAO_GIA", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("SOPHIEU", "SOPHIEU"), New System.Data.Common.DataColumnMapping("MASP", "MASP"), New System.Data.Common.DataColumnMapping("SOLUONG", "SOLUONG"), New System.Data.Common.DataColumnMapping("DONGIA", "DONGIA"), New System.Data.Common.DataColumnMapping("THANHTIEN", "THANHTIEN"), New System.Data.Common.DataColumnMapping("VAT", "VAT"), New System.Data.Common.DataColumnMapping("STT", "STT")})})
        Me.SqlDataAdapter1.UpdateCommand = Me.SqlUpdateCommand1
        '
        'SqlDeleteCommand1
        '
        Me.SqlDeleteCommand1.CommandText = resources.GetString("SqlDeleteCommand1.CommandText")
        Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_ID", System.Data.SqlDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DONGIA", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DONGIA", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MASP", System.Data.SqlDbType.NVarChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MASP", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_SOLUONG", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SOLUONG", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_SOPHIEU", System.Data.SqlDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SOPHIEU", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_STT", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "STT", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_THANHTIEN", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "THANHTIEN", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_VAT", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "VAT", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = "workstation id=SERVER;packet size=4096;user id=SA;data source=SERVER;persist sec" & _
            "urity info=False;initial catalog=ketoan"
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'SqlInsertCommand1
        '
        Me.SqlInsertCommand1.CommandText = resources.GetString("SqlInsertCommand1.CommandText")
        Me.SqlInsertCommand1.Connection = Me.SqlConnection1
        Me.SqlInsertCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@SOPHIEU", System.Data.SqlDbType.BigInt, 8, "SOPHIEU"), New System.Data.SqlClient.SqlParameter("@MASP", System.Data.SqlDbType.NVarChar, 30, "MASP"), New System.Data.SqlClient.SqlParameter("@SOLUONG", System.Data.SqlDbType.Float, 8, "SOLUONG"), New System.Data.SqlClient.SqlParameter("@DONGIA", System.Data.SqlDbType.Float, 8, "DONGIA"), New System.Data.SqlClient.SqlParameter("@THANHTIEN", System.Data.SqlDbType.Float, 8, "THANHTIEN"), New System.Data.SqlClient.SqlParameter("@VAT", System.Data.SqlDbType.Float, 8, "VAT"), New System.Data.SqlClient.SqlParameter("@STT", System.Data.SqlDbType.Int, 4, "STT")})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "SELECT ID, SOPHIEU, MASP, SOLUONG, DONGIA, THANHTIEN, VAT, STT FROM CHI_TIET_BAO_" & _
            "GIA"
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'SqlUpdateCommand1
        '
        Me.SqlUpdateCommand1.CommandText = resources.GetString("SqlUpdateCommand1.CommandText")
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@SOPHIEU", System.Data.SqlDbType.BigInt, 8, "SOPHIEU"), New System.Data.SqlClient.SqlParameter("@MASP", System.Data.SqlDbType.NVarChar, 30, "MASP"), New System.Data.SqlClient.SqlParameter("@SOLUONG", System.Data.SqlDbType.Float, 8, "SOLUONG"), New System.Data.SqlClient.SqlParameter("@DONGIA", System.Data.SqlDbType.Float, 8, "DONGIA"), New System.Data.SqlClient.SqlParameter("@THANHTIEN", System.Data.SqlDbType.Float, 8, "THANHTIEN"), New System.Data.SqlClient.SqlParameter("@VAT", System.Data.SqlDbType.Float, 8, "VAT"), New System.Data.SqlClient.SqlParameter("@STT", System.Data.SqlDbType.Int, 4, "STT"), New System.Data.SqlClient.SqlParameter("@Original_ID", System.Data.SqlDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DONGIA", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DONGIA", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MASP", System.Data.SqlDbType.NVarChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MASP", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_SOLUONG", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SOLUONG", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_SOPHIEU", System.Data.SqlDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SOPHIEU", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_STT", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "STT", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_THANHTIEN", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "THANHTIEN", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_VAT", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "VAT", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@ID", System.Data.SqlDbType.BigInt, 8, "ID")})
        '
        'btnsuamoi
        '
        Me.btnsuamoi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnsuamoi.Location = New System.Drawing.Point(154, 569)
        Me.btnsuamoi.Name = "btnsuamoi"
        Me.btnsuamoi.Size = New System.Drawing.Size(88, 32)
        Me.btnsuamoi.TabIndex = 8
        Me.btnsuamoi.Text = "&Sửa mới"
        Me.btnsuamoi.Visible = False
        '
        'ErrPro
        '
        Me.ErrPro.ContainerControl = Me
        '
        'grdDinh_khoan
        '
        Me.grdDinh_khoan.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdDinh_khoan.DataSource = Me.DataSet_BAOGIA1.CHI_TIET_BAO_GIA
        Me.grdDinh_khoan.Location = New System.Drawing.Point(12, 279)
        Me.grdDinh_khoan.MainView = Me.GridView1
        Me.grdDinh_khoan.Name = "grdDinh_khoan"
        Me.grdDinh_khoan.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemComboBox1, Me.RepositoryItemLookUpEdit1, Me.RepositoryItemLookUpEdit2, Me.RepositoryItemLookUpEdit3, Me.RepositoryItemLookUpEdit4, Me.RepositoryItemSearchLookUpEdit1})
        Me.grdDinh_khoan.Size = New System.Drawing.Size(913, 283)
        Me.grdDinh_khoan.TabIndex = 1
        Me.grdDinh_khoan.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'DataSet_BAOGIA1
        '
        Me.DataSet_BAOGIA1.DataSetName = "DataSet_BAOGIA"
        Me.DataSet_BAOGIA1.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn8, Me.GridColumn4, Me.GridColumn6, Me.GridColumn7, Me.GridColumn5, Me.GridColumn10})
        Me.GridView1.GridControl = Me.grdDinh_khoan
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "STT"
        Me.GridColumn1.FieldName = "STT"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.AllowEdit = False
        Me.GridColumn1.OptionsColumn.AllowFocus = False
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        Me.GridColumn1.Width = 44
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Mã SP"
        Me.GridColumn2.ColumnEdit = Me.RepositoryItemLookUpEdit1
        Me.GridColumn2.FieldName = "MASP"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        Me.GridColumn2.Width = 68
        '
        'RepositoryItemLookUpEdit1
        '
        Me.RepositoryItemLookUpEdit1.AutoHeight = False
        Me.RepositoryItemLookUpEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus)})
        Me.RepositoryItemLookUpEdit1.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("masp", 10, "Mã SP"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("tensp", 25, "Tên SP")})
        Me.RepositoryItemLookUpEdit1.DisplayMember = "masp"
        Me.RepositoryItemLookUpEdit1.Name = "RepositoryItemLookUpEdit1"
        Me.RepositoryItemLookUpEdit1.NullText = ""
        Me.RepositoryItemLookUpEdit1.PopupWidth = 350
        Me.RepositoryItemLookUpEdit1.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.RepositoryItemLookUpEdit1.ValueMember = "masp"
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Tên sản phẩm"
        Me.GridColumn3.ColumnEdit = Me.RepositoryItemSearchLookUpEdit1
        Me.GridColumn3.FieldName = "MASP"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 2
        Me.GridColumn3.Width = 351
        '
        'RepositoryItemSearchLookUpEdit1
        '
        Me.RepositoryItemSearchLookUpEdit1.AutoHeight = False
        Me.RepositoryItemSearchLookUpEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemSearchLookUpEdit1.DisplayMember = "tensp"
        Me.RepositoryItemSearchLookUpEdit1.Name = "RepositoryItemSearchLookUpEdit1"
        Me.RepositoryItemSearchLookUpEdit1.NullText = "..."
        Me.RepositoryItemSearchLookUpEdit1.NullValuePrompt = "....."
        Me.RepositoryItemSearchLookUpEdit1.PopupFormSize = New System.Drawing.Size(400, 250)
        Me.RepositoryItemSearchLookUpEdit1.ShowClearButton = False
        Me.RepositoryItemSearchLookUpEdit1.ShowFooter = False
        Me.RepositoryItemSearchLookUpEdit1.ValueMember = "masp"
        Me.RepositoryItemSearchLookUpEdit1.View = Me.RepositoryItemSearchLookUpEdit1View
        '
        'RepositoryItemSearchLookUpEdit1View
        '
        Me.RepositoryItemSearchLookUpEdit1View.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn9, Me.GridColumn11})
        Me.RepositoryItemSearchLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.RepositoryItemSearchLookUpEdit1View.Name = "RepositoryItemSearchLookUpEdit1View"
        Me.RepositoryItemSearchLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.RepositoryItemSearchLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "Mã"
        Me.GridColumn9.FieldName = "masp"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 0
        Me.GridColumn9.Width = 110
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "Tên sản phẩm"
        Me.GridColumn11.FieldName = "tensp"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 1
        Me.GridColumn11.Width = 388
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "Mã số chi tiết"
        Me.GridColumn8.ColumnEdit = Me.RepositoryItemLookUpEdit4
        Me.GridColumn8.FieldName = "MASP"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 3
        '
        'RepositoryItemLookUpEdit4
        '
        Me.RepositoryItemLookUpEdit4.AutoHeight = False
        Me.RepositoryItemLookUpEdit4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemLookUpEdit4.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("masp", "Mã SP"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("tensp", 70, "Tên SP"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("MAHANGHOA", 50, "Mã HH")})
        Me.RepositoryItemLookUpEdit4.DisplayMember = "MAHANGHOA"
        Me.RepositoryItemLookUpEdit4.Name = "RepositoryItemLookUpEdit4"
        Me.RepositoryItemLookUpEdit4.NullText = ""
        Me.RepositoryItemLookUpEdit4.ValueMember = "masp"
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "ĐVT"
        Me.GridColumn4.ColumnEdit = Me.RepositoryItemLookUpEdit3
        Me.GridColumn4.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn4.FieldName = "MASP"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.AllowEdit = False
        Me.GridColumn4.OptionsColumn.AllowFocus = False
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 4
        Me.GridColumn4.Width = 37
        '
        'RepositoryItemLookUpEdit3
        '
        Me.RepositoryItemLookUpEdit3.AutoHeight = False
        Me.RepositoryItemLookUpEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemLookUpEdit3.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("masp", "Mã SP"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("tensp", "Tên SP"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("DonVT", "ĐVT")})
        Me.RepositoryItemLookUpEdit3.DisplayMember = "DonVT"
        Me.RepositoryItemLookUpEdit3.Name = "RepositoryItemLookUpEdit3"
        Me.RepositoryItemLookUpEdit3.NullText = ""
        Me.RepositoryItemLookUpEdit3.ValueMember = "masp"
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "S.lượng"
        Me.GridColumn6.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn6.FieldName = "SOLUONG"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 5
        Me.GridColumn6.Width = 57
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "Đơn giá"
        Me.GridColumn7.DisplayFormat.FormatString = "###,###"
        Me.GridColumn7.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn7.FieldName = "DONGIA"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 6
        Me.GridColumn7.Width = 81
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "VAT"
        Me.GridColumn5.FieldName = "VAT"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 7
        Me.GridColumn5.Width = 33
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "Thành tiền"
        Me.GridColumn10.DisplayFormat.FormatString = "###,#00"
        Me.GridColumn10.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn10.FieldName = "THANHTIEN"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 8
        Me.GridColumn10.Width = 96
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.AutoHeight = False
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        '
        'RepositoryItemLookUpEdit2
        '
        Me.RepositoryItemLookUpEdit2.AutoHeight = False
        Me.RepositoryItemLookUpEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemLookUpEdit2.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("masp", 60, "Mã SP"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("tensp", 350, "Tên SP")})
        Me.RepositoryItemLookUpEdit2.DisplayMember = "tensp"
        Me.RepositoryItemLookUpEdit2.Name = "RepositoryItemLookUpEdit2"
        Me.RepositoryItemLookUpEdit2.NullText = ""
        Me.RepositoryItemLookUpEdit2.PopupWidth = 400
        Me.RepositoryItemLookUpEdit2.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.RepositoryItemLookUpEdit2.ValueMember = "masp"
        '
        'Appearance
        '
        Me.Appearance.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Appearance.Options.UseBackColor = True
        '
        'FRM_BAOGIA_B
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(934, 612)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LabTendv)
        Me.Controls.Add(Me.cmbchienluoc)
        Me.Controls.Add(Me.btnXoa)
        Me.Controls.Add(Me.grdDinh_khoan)
        Me.Controls.Add(Me.btnSua)
        Me.Controls.Add(Me.btnThoat)
        Me.Controls.Add(Me.Grb)
        Me.Controls.Add(Me.btnThem)
        Me.Controls.Add(Me.btnCap_nhat)
        Me.Controls.Add(Me.btnHuy)
        Me.Controls.Add(Me.btnINdonvi)
        Me.Controls.Add(Me.btnsuamoi)
        Me.Controls.Add(Me.txtSophieuBGgoc)
        Me.Controls.Add(Me.txtchiphivanchuyen)
        Me.KeyPreview = True
        Me.Name = "FRM_BAOGIA_B"
        Me.Text = "PHIẾU BÁO GIÁ"
        Me.Grb.ResumeLayout(False)
        Me.Grb.PerformLayout()
        CType(Me.lblTenDv.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbLoaitiente.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtthanhtoan.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtghichu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtgiaohang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbMakh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpNgayhieuluc.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpNgayhieuluc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbLoaithue.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbNVBH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDonvi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtxuatxu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSophieu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtpNgay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtpNgay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txttinhtrangbaogia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txttongthanhtien.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTienhang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtchiphivanchuyen.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbchienluoc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSophieuBGgoc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrPro, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdDinh_khoan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet_BAOGIA1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSearchLookUpEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSearchLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
