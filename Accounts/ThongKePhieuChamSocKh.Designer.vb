<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ThongKePhieuChamSocKh
    Inherits Accounts.frm_base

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
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.cmbTinhThanh = New DevExpress.XtraEditors.LookUpEdit()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmbDaiLy = New DevExpress.XtraEditors.LookUpEdit()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtSoPhieu = New DevExpress.XtraEditors.TextEdit()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtTuNgay = New DevExpress.XtraEditors.DateEdit()
        Me.dtDenNgay = New DevExpress.XtraEditors.DateEdit()
        Me.cmbCongViec = New DevExpress.XtraEditors.LookUpEdit()
        Me.cmbNvLap = New DevExpress.XtraEditors.LookUpEdit()
        Me.labelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbKhachHang = New DevExpress.XtraEditors.LookUpEdit()
        Me.cmbDonVi = New DevExpress.XtraEditors.LookUpEdit()
        Me.labelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.labelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.txtTongPhieu = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.btnThoat = New DevExpress.XtraEditors.SimpleButton()
        Me.btnIn = New DevExpress.XtraEditors.SimpleButton()
        Me.btnXem = New DevExpress.XtraEditors.SimpleButton()
        Me.chkAutoWidth = New System.Windows.Forms.CheckBox()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.cmbTinhThanh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDaiLy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSoPhieu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtTuNgay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtTuNgay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDenNgay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDenNgay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCongViec.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbNvLap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbKhachHang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDonVi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.txtTongPhieu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.cmbTinhThanh)
        Me.GroupControl1.Controls.Add(Me.Label14)
        Me.GroupControl1.Controls.Add(Me.cmbDaiLy)
        Me.GroupControl1.Controls.Add(Me.Label9)
        Me.GroupControl1.Controls.Add(Me.txtSoPhieu)
        Me.GroupControl1.Controls.Add(Me.Label11)
        Me.GroupControl1.Controls.Add(Me.Label4)
        Me.GroupControl1.Controls.Add(Me.Label3)
        Me.GroupControl1.Controls.Add(Me.dtTuNgay)
        Me.GroupControl1.Controls.Add(Me.dtDenNgay)
        Me.GroupControl1.Controls.Add(Me.cmbCongViec)
        Me.GroupControl1.Controls.Add(Me.cmbNvLap)
        Me.GroupControl1.Controls.Add(Me.labelControl5)
        Me.GroupControl1.Controls.Add(Me.cmbKhachHang)
        Me.GroupControl1.Controls.Add(Me.cmbDonVi)
        Me.GroupControl1.Controls.Add(Me.labelControl8)
        Me.GroupControl1.Controls.Add(Me.LabelControl10)
        Me.GroupControl1.Controls.Add(Me.labelControl7)
        Me.GroupControl1.Location = New System.Drawing.Point(12, 12)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(725, 136)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = "Điều kiện thống kê"
        '
        'cmbTinhThanh
        '
        Me.cmbTinhThanh.Location = New System.Drawing.Point(414, 105)
        Me.cmbTinhThanh.Name = "cmbTinhThanh"
        Me.cmbTinhThanh.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.cmbTinhThanh.Properties.Appearance.Options.UseFont = True
        Me.cmbTinhThanh.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbTinhThanh.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("MaTinhThanh", 60, "Mã"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("TenTinhThanh", 120, "Tên tỉnh thành")})
        Me.cmbTinhThanh.Properties.NullText = ""
        Me.cmbTinhThanh.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbTinhThanh.Size = New System.Drawing.Size(250, 19)
        Me.cmbTinhThanh.TabIndex = 17
        Me.cmbTinhThanh.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.Label14.Location = New System.Drawing.Point(350, 108)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(58, 13)
        Me.Label14.TabIndex = 16
        Me.Label14.Text = "Tỉnh thành"
        Me.Label14.Visible = False
        '
        'cmbDaiLy
        '
        Me.cmbDaiLy.Location = New System.Drawing.Point(414, 81)
        Me.cmbDaiLy.Name = "cmbDaiLy"
        Me.cmbDaiLy.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.cmbDaiLy.Properties.Appearance.Options.UseFont = True
        Me.cmbDaiLy.Properties.AutoSearchColumnIndex = 1
        Me.cmbDaiLy.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDaiLy.Properties.NullText = ""
        Me.cmbDaiLy.Properties.PopupWidth = 250
        Me.cmbDaiLy.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbDaiLy.Size = New System.Drawing.Size(250, 19)
        Me.cmbDaiLy.TabIndex = 15
        Me.cmbDaiLy.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.Label9.Location = New System.Drawing.Point(350, 84)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(34, 13)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Đại lý"
        Me.Label9.Visible = False
        '
        'txtSoPhieu
        '
        Me.txtSoPhieu.EditValue = ""
        Me.txtSoPhieu.Location = New System.Drawing.Point(69, 56)
        Me.txtSoPhieu.Name = "txtSoPhieu"
        Me.txtSoPhieu.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtSoPhieu.Size = New System.Drawing.Size(250, 20)
        Me.txtSoPhieu.TabIndex = 5
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(11, 60)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(48, 13)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "Số phiếu"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(162, 35)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 15)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Đến ngày"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(11, 36)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Từ ngày"
        '
        'dtTuNgay
        '
        Me.dtTuNgay.EditValue = New Date(2005, 4, 25, 0, 0, 0, 0)
        Me.dtTuNgay.Location = New System.Drawing.Point(69, 32)
        Me.dtTuNgay.Name = "dtTuNgay"
        Me.dtTuNgay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtTuNgay.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.dtTuNgay.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtTuNgay.Properties.EditFormat.FormatString = "dd/MM/yyyy"
        Me.dtTuNgay.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtTuNgay.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtTuNgay.Size = New System.Drawing.Size(90, 20)
        Me.dtTuNgay.TabIndex = 1
        '
        'dtDenNgay
        '
        Me.dtDenNgay.EditValue = New Date(2005, 4, 25, 0, 0, 0, 0)
        Me.dtDenNgay.Location = New System.Drawing.Point(226, 32)
        Me.dtDenNgay.Name = "dtDenNgay"
        Me.dtDenNgay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtDenNgay.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.dtDenNgay.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtDenNgay.Properties.EditFormat.FormatString = "dd/MM/yyyy"
        Me.dtDenNgay.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtDenNgay.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtDenNgay.Size = New System.Drawing.Size(93, 20)
        Me.dtDenNgay.TabIndex = 3
        '
        'cmbCongViec
        '
        Me.cmbCongViec.Location = New System.Drawing.Point(69, 104)
        Me.cmbCongViec.Name = "cmbCongViec"
        Me.cmbCongViec.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCongViec.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("MaCongViec", 60, "Mã"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("TieuDe", 160, "Tiêu đề"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("NgayLap", 80, "Ngày lập")})
        Me.cmbCongViec.Properties.NullText = ""
        Me.cmbCongViec.Properties.PopupWidth = 300
        Me.cmbCongViec.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbCongViec.Size = New System.Drawing.Size(250, 20)
        Me.cmbCongViec.TabIndex = 9
        '
        'cmbNvLap
        '
        Me.cmbNvLap.Location = New System.Drawing.Point(69, 80)
        Me.cmbNvLap.Name = "cmbNvLap"
        Me.cmbNvLap.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbNvLap.Properties.NullText = ""
        Me.cmbNvLap.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbNvLap.Size = New System.Drawing.Size(250, 20)
        Me.cmbNvLap.TabIndex = 7
        '
        'labelControl5
        '
        Me.labelControl5.Location = New System.Drawing.Point(11, 84)
        Me.labelControl5.Name = "labelControl5"
        Me.labelControl5.Size = New System.Drawing.Size(30, 13)
        Me.labelControl5.TabIndex = 6
        Me.labelControl5.Text = "NV lập"
        '
        'cmbKhachHang
        '
        Me.cmbKhachHang.Location = New System.Drawing.Point(414, 56)
        Me.cmbKhachHang.Name = "cmbKhachHang"
        Me.cmbKhachHang.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbKhachHang.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("MaKh", 60, "Mã"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("TenKh", 160, "Khách hàng"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Tel", 80, "Tel")})
        Me.cmbKhachHang.Properties.NullText = ""
        Me.cmbKhachHang.Properties.PopupWidth = 300
        Me.cmbKhachHang.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbKhachHang.Size = New System.Drawing.Size(250, 20)
        Me.cmbKhachHang.TabIndex = 13
        '
        'cmbDonVi
        '
        Me.cmbDonVi.Location = New System.Drawing.Point(414, 32)
        Me.cmbDonVi.Name = "cmbDonVi"
        Me.cmbDonVi.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDonVi.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Madv", "Mã", 20, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Tenvt", 60, "Tên vt"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("TenDv", 260, "Tên đơn vị")})
        Me.cmbDonVi.Properties.NullText = ""
        Me.cmbDonVi.Properties.PopupWidth = 300
        Me.cmbDonVi.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbDonVi.Size = New System.Drawing.Size(250, 20)
        Me.cmbDonVi.TabIndex = 11
        '
        'labelControl8
        '
        Me.labelControl8.Location = New System.Drawing.Point(350, 36)
        Me.labelControl8.Name = "labelControl8"
        Me.labelControl8.Size = New System.Drawing.Size(31, 13)
        Me.labelControl8.TabIndex = 10
        Me.labelControl8.Text = "Đơn vị"
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(11, 108)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(47, 13)
        Me.LabelControl10.TabIndex = 8
        Me.LabelControl10.Text = "Công việc"
        '
        'labelControl7
        '
        Me.labelControl7.Location = New System.Drawing.Point(350, 60)
        Me.labelControl7.Name = "labelControl7"
        Me.labelControl7.Size = New System.Drawing.Size(56, 13)
        Me.labelControl7.TabIndex = 12
        Me.labelControl7.Text = "Khách hàng"
        '
        'GroupControl2
        '
        Me.GroupControl2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl2.Appearance.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.GroupControl2.Appearance.Options.UseBackColor = True
        Me.GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl2.AppearanceCaption.Options.UseFont = True
        Me.GroupControl2.Controls.Add(Me.txtTongPhieu)
        Me.GroupControl2.Controls.Add(Me.LabelControl1)
        Me.GroupControl2.Location = New System.Drawing.Point(743, 12)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(229, 136)
        Me.GroupControl2.TabIndex = 1
        Me.GroupControl2.Text = "Thông tin khác"
        '
        'txtTongPhieu
        '
        Me.txtTongPhieu.Location = New System.Drawing.Point(88, 62)
        Me.txtTongPhieu.Name = "txtTongPhieu"
        Me.txtTongPhieu.Properties.ReadOnly = True
        Me.txtTongPhieu.Size = New System.Drawing.Size(121, 20)
        Me.txtTongPhieu.TabIndex = 1
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(25, 66)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Tổng phiếu"
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl1.Location = New System.Drawing.Point(12, 154)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(960, 360)
        Me.GridControl1.TabIndex = 2
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn4, Me.GridColumn5, Me.GridColumn6, Me.GridColumn7, Me.GridColumn8, Me.GridColumn9, Me.GridColumn10, Me.GridColumn11})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Số phiếu"
        Me.GridColumn1.FieldName = "MaPhieuChamSocKh"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        Me.GridColumn1.Width = 57
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Công việc"
        Me.GridColumn2.FieldName = "TieuDe"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        Me.GridColumn2.Width = 156
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Ngày lập"
        Me.GridColumn3.FieldName = "NgayLap"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 3
        Me.GridColumn3.Width = 74
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Ngày csoc"
        Me.GridColumn4.FieldName = "NgayChamSoc"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 4
        Me.GridColumn4.Width = 70
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "Tên đơn vị"
        Me.GridColumn5.FieldName = "TenDv"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 6
        Me.GridColumn5.Width = 174
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "Tên khách hàng"
        Me.GridColumn6.FieldName = "TenKh"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 7
        Me.GridColumn6.Width = 152
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "Người lập"
        Me.GridColumn7.FieldName = "Hoten"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 2
        Me.GridColumn7.Width = 89
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "Nội dung"
        Me.GridColumn8.FieldName = "NoiDung"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 9
        Me.GridColumn8.Width = 186
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "Kết quả"
        Me.GridColumn9.FieldName = "KetQua"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 10
        Me.GridColumn9.Width = 173
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "Hoàn thành"
        Me.GridColumn10.FieldName = "HoanThanh"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.OptionsColumn.ReadOnly = True
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 5
        Me.GridColumn10.Width = 64
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "Tel"
        Me.GridColumn11.FieldName = "Tel"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 8
        Me.GridColumn11.Width = 101
        '
        'btnThoat
        '
        Me.btnThoat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThoat.Image = Global.Accounts.My.Resources.Resources.Exit11
        Me.btnThoat.Location = New System.Drawing.Point(871, 520)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Size = New System.Drawing.Size(101, 30)
        Me.btnThoat.TabIndex = 5
        Me.btnThoat.Text = "&Thoát"
        '
        'btnIn
        '
        Me.btnIn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnIn.Image = Global.Accounts.My.Resources.Resources.printer
        Me.btnIn.Location = New System.Drawing.Point(764, 520)
        Me.btnIn.Name = "btnIn"
        Me.btnIn.Size = New System.Drawing.Size(101, 30)
        Me.btnIn.TabIndex = 4
        Me.btnIn.Text = "&In"
        '
        'btnXem
        '
        Me.btnXem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnXem.Image = Global.Accounts.My.Resources.Resources.magnifier_zoom
        Me.btnXem.Location = New System.Drawing.Point(657, 520)
        Me.btnXem.Name = "btnXem"
        Me.btnXem.Size = New System.Drawing.Size(101, 30)
        Me.btnXem.TabIndex = 3
        Me.btnXem.Text = "&Xem"
        '
        'chkAutoWidth
        '
        Me.chkAutoWidth.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkAutoWidth.AutoSize = True
        Me.chkAutoWidth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAutoWidth.ForeColor = System.Drawing.Color.Blue
        Me.chkAutoWidth.Location = New System.Drawing.Point(12, 520)
        Me.chkAutoWidth.Name = "chkAutoWidth"
        Me.chkAutoWidth.Size = New System.Drawing.Size(87, 20)
        Me.chkAutoWidth.TabIndex = 6
        Me.chkAutoWidth.Text = "Auto width"
        Me.chkAutoWidth.UseVisualStyleBackColor = True
        '
        'ThongKePhieuChamSocKh
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(984, 562)
        Me.Controls.Add(Me.chkAutoWidth)
        Me.Controls.Add(Me.btnThoat)
        Me.Controls.Add(Me.btnIn)
        Me.Controls.Add(Me.btnXem)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.GroupControl1)
        Me.Name = "ThongKePhieuChamSocKh"
        Me.Text = "Thống Kê Phiếu Chăm Sóc Khách Hàng"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.cmbTinhThanh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDaiLy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSoPhieu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtTuNgay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtTuNgay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDenNgay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDenNgay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCongViec.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNvLap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbKhachHang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDonVi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.txtTongPhieu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Private WithEvents cmbCongViec As DevExpress.XtraEditors.LookUpEdit
    Private WithEvents cmbNvLap As DevExpress.XtraEditors.LookUpEdit
    Private WithEvents labelControl5 As DevExpress.XtraEditors.LabelControl
    Private WithEvents cmbKhachHang As DevExpress.XtraEditors.LookUpEdit
    Private WithEvents cmbDonVi As DevExpress.XtraEditors.LookUpEdit
    Private WithEvents labelControl8 As DevExpress.XtraEditors.LabelControl
    Private WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Private WithEvents labelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSoPhieu As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtTuNgay As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtDenNgay As DevExpress.XtraEditors.DateEdit
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Private WithEvents txtTongPhieu As DevExpress.XtraEditors.TextEdit
    Private WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnThoat As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnIn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnXem As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents chkAutoWidth As System.Windows.Forms.CheckBox
    Friend WithEvents cmbTinhThanh As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmbDaiLy As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
End Class
