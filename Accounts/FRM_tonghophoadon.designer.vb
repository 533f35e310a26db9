<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRM_tonghophoadon
    Inherits Accounts.frm_base

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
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
        Me.CrystalReportViewer1 = New CrystalDecisions.Windows.Forms.CrystalReportViewer
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.dtpTu_ngay = New DevExpress.XtraEditors.DateEdit
        Me.dtpDen_ngay = New DevExpress.XtraEditors.DateEdit
        Me.Btnxem = New System.Windows.Forms.Button
        Me.Btnthoat = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnXuat = New System.Windows.Forms.RadioButton
        Me.rdoNhap = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtTongTien = New System.Windows.Forms.TextBox
        Me.txtTongSoPhieu = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmbDon_vi = New DevExpress.XtraEditors.LookUpEdit
        Me.Label7 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cmbKhach_hang = New DevExpress.XtraEditors.SearchLookUpEdit
        Me.SearchLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.cmbCapKhachHang = New DevExpress.XtraEditors.LookUpEdit
        Me.GroupHuy = New System.Windows.Forms.GroupBox
        Me.rdoHuy = New System.Windows.Forms.RadioButton
        Me.rdoKhongHuy = New System.Windows.Forms.RadioButton
        Me.rdoAll = New System.Windows.Forms.RadioButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.cmbnvlapphieu = New DevExpress.XtraEditors.LookUpEdit
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmbNvbh = New DevExpress.XtraEditors.LookUpEdit
        Me.cmbPhong = New DevExpress.XtraEditors.LookUpEdit
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.cmb_LoaiXN = New DevExpress.XtraEditors.LookUpEdit
        Me.Label10 = New System.Windows.Forms.Label
        Me.cmbKho_hang = New DevExpress.XtraEditors.LookUpEdit
        Me.Label9 = New System.Windows.Forms.Label
        CType(Me.dtpTu_ngay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpTu_ngay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDen_ngay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDen_ngay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.cmbDon_vi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.cmbKhach_hang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCapKhachHang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupHuy.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.cmbnvlapphieu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbNvbh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPhong.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmb_LoaiXN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbKho_hang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CrystalReportViewer1
        '
        Me.CrystalReportViewer1.ActiveViewIndex = -1
        Me.CrystalReportViewer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CrystalReportViewer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CrystalReportViewer1.DisplayGroupTree = False
        Me.CrystalReportViewer1.Location = New System.Drawing.Point(12, 161)
        Me.CrystalReportViewer1.Name = "CrystalReportViewer1"
        Me.CrystalReportViewer1.SelectionFormula = ""
        Me.CrystalReportViewer1.Size = New System.Drawing.Size(910, 439)
        Me.CrystalReportViewer1.TabIndex = 4
        Me.CrystalReportViewer1.ViewTimeSelectionFormula = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(183, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 16)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Đến ngày"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(18, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 16)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Từ ngày"
        '
        'dtpTu_ngay
        '
        Me.dtpTu_ngay.EditValue = New Date(2005, 4, 25, 0, 0, 0, 0)
        Me.dtpTu_ngay.Location = New System.Drawing.Point(82, 14)
        Me.dtpTu_ngay.Name = "dtpTu_ngay"
        Me.dtpTu_ngay.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTu_ngay.Properties.Appearance.Options.UseFont = True
        Me.dtpTu_ngay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpTu_ngay.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.dtpTu_ngay.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtpTu_ngay.Properties.EditFormat.FormatString = "dd/MM/yyyy"
        Me.dtpTu_ngay.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtpTu_ngay.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.dtpTu_ngay.Size = New System.Drawing.Size(95, 22)
        Me.dtpTu_ngay.TabIndex = 1
        '
        'dtpDen_ngay
        '
        Me.dtpDen_ngay.EditValue = New Date(2005, 4, 25, 0, 0, 0, 0)
        Me.dtpDen_ngay.Location = New System.Drawing.Point(247, 14)
        Me.dtpDen_ngay.Name = "dtpDen_ngay"
        Me.dtpDen_ngay.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDen_ngay.Properties.Appearance.Options.UseFont = True
        Me.dtpDen_ngay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpDen_ngay.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.dtpDen_ngay.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtpDen_ngay.Properties.EditFormat.FormatString = "dd/MM/yyyy"
        Me.dtpDen_ngay.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtpDen_ngay.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.dtpDen_ngay.Size = New System.Drawing.Size(95, 22)
        Me.dtpDen_ngay.TabIndex = 3
        '
        'Btnxem
        '
        Me.Btnxem.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btnxem.Image = My.Resources.magnifier_zoom
        Me.Btnxem.Location = New System.Drawing.Point(746, 123)
        Me.Btnxem.Name = "Btnxem"
        Me.Btnxem.Size = New System.Drawing.Size(85, 32)
        Me.Btnxem.TabIndex = 2
        Me.Btnxem.Text = "Xem"
        Me.Btnxem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'Btnthoat
        '
        Me.Btnthoat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btnthoat.Image = My.Resources.Exit11
        Me.Btnthoat.Location = New System.Drawing.Point(837, 123)
        Me.Btnthoat.Name = "Btnthoat"
        Me.Btnthoat.Size = New System.Drawing.Size(85, 32)
        Me.Btnthoat.TabIndex = 3
        Me.Btnthoat.Text = "Thoát"
        Me.Btnthoat.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(800, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(8, 34)
        Me.Label1.TabIndex = 11
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnXuat
        '
        Me.btnXuat.AutoSize = True
        Me.btnXuat.Checked = True
        Me.btnXuat.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnXuat.Location = New System.Drawing.Point(135, 10)
        Me.btnXuat.Name = "btnXuat"
        Me.btnXuat.Size = New System.Drawing.Size(107, 20)
        Me.btnXuat.TabIndex = 1
        Me.btnXuat.TabStop = True
        Me.btnXuat.Text = "Thống kê xuất"
        Me.btnXuat.UseVisualStyleBackColor = True
        '
        'rdoNhap
        '
        Me.rdoNhap.AutoSize = True
        Me.rdoNhap.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoNhap.Location = New System.Drawing.Point(18, 10)
        Me.rdoNhap.Name = "rdoNhap"
        Me.rdoNhap.Size = New System.Drawing.Size(111, 20)
        Me.rdoNhap.TabIndex = 0
        Me.rdoNhap.Text = "Thống kê nhập"
        Me.rdoNhap.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.txtTongTien)
        Me.GroupBox1.Controls.Add(Me.txtTongSoPhieu)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(666, 1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(256, 116)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Thông tin tổng hợp"
        '
        'txtTongTien
        '
        Me.txtTongTien.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTongTien.Location = New System.Drawing.Point(115, 69)
        Me.txtTongTien.Name = "txtTongTien"
        Me.txtTongTien.ReadOnly = True
        Me.txtTongTien.Size = New System.Drawing.Size(129, 23)
        Me.txtTongTien.TabIndex = 3
        '
        'txtTongSoPhieu
        '
        Me.txtTongSoPhieu.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTongSoPhieu.Location = New System.Drawing.Point(115, 42)
        Me.txtTongSoPhieu.Name = "txtTongSoPhieu"
        Me.txtTongSoPhieu.ReadOnly = True
        Me.txtTongSoPhieu.Size = New System.Drawing.Size(129, 23)
        Me.txtTongSoPhieu.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(13, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 16)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Tổng tiền"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(13, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(97, 16)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Tổng số phiếu"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(18, 65)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 14)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Đơn vị"
        '
        'cmbDon_vi
        '
        Me.cmbDon_vi.Location = New System.Drawing.Point(82, 62)
        Me.cmbDon_vi.Name = "cmbDon_vi"
        Me.cmbDon_vi.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDon_vi.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Madv", "Mã đơn vị", 10, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("tenvt", 70, "Tên vt "), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Tendv", 180, "Tên đơn vị")})
        Me.cmbDon_vi.Properties.NullText = ""
        Me.cmbDon_vi.Properties.PopupWidth = 250
        Me.cmbDon_vi.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbDon_vi.Size = New System.Drawing.Size(260, 20)
        Me.cmbDon_vi.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(18, 87)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(50, 14)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Đại diện"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.cmbKhach_hang)
        Me.GroupBox2.Controls.Add(Me.cmbCapKhachHang)
        Me.GroupBox2.Controls.Add(Me.GroupHuy)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me.cmbnvlapphieu)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.cmbNvbh)
        Me.GroupBox2.Controls.Add(Me.cmbPhong)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.dtpDen_ngay)
        Me.GroupBox2.Controls.Add(Me.cmb_LoaiXN)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.cmbKho_hang)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.cmbDon_vi)
        Me.GroupBox2.Controls.Add(Me.dtpTu_ngay)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 1)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(648, 154)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'cmbKhach_hang
        '
        Me.cmbKhach_hang.EditValue = ""
        Me.cmbKhach_hang.Location = New System.Drawing.Point(82, 84)
        Me.cmbKhach_hang.Name = "cmbKhach_hang"
        Me.cmbKhach_hang.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbKhach_hang.Properties.DisplayMember = "TenKh"
        Me.cmbKhach_hang.Properties.NullText = ""
        Me.cmbKhach_hang.Properties.PopupFormSize = New System.Drawing.Size(300, 350)
        Me.cmbKhach_hang.Properties.ValueMember = "Makh"
        Me.cmbKhach_hang.Properties.View = Me.SearchLookUpEdit1View
        Me.cmbKhach_hang.Size = New System.Drawing.Size(260, 20)
        Me.cmbKhach_hang.TabIndex = 9
        '
        'SearchLookUpEdit1View
        '
        Me.SearchLookUpEdit1View.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2})
        Me.SearchLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.SearchLookUpEdit1View.Name = "SearchLookUpEdit1View"
        Me.SearchLookUpEdit1View.OptionsFind.FindFilterColumns = "TenKh"
        Me.SearchLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SearchLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Mã"
        Me.GridColumn1.FieldName = "Makh"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        Me.GridColumn1.Width = 118
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Tên khách hàng"
        Me.GridColumn2.FieldName = "TenKh"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        Me.GridColumn2.Width = 380
        '
        'cmbCapKhachHang
        '
        Me.cmbCapKhachHang.Location = New System.Drawing.Point(82, 38)
        Me.cmbCapKhachHang.Name = "cmbCapKhachHang"
        Me.cmbCapKhachHang.Properties.AutoHeight = False
        Me.cmbCapKhachHang.Properties.AutoSearchColumnIndex = 1
        Me.cmbCapKhachHang.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCapKhachHang.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Macap", "Mã cấp", 30, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Tencap", 70, "Tên cấp")})
        Me.cmbCapKhachHang.Properties.NullText = ""
        Me.cmbCapKhachHang.Properties.PopupWidth = 200
        Me.cmbCapKhachHang.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbCapKhachHang.Size = New System.Drawing.Size(260, 22)
        Me.cmbCapKhachHang.TabIndex = 5
        '
        'GroupHuy
        '
        Me.GroupHuy.Controls.Add(Me.rdoHuy)
        Me.GroupHuy.Controls.Add(Me.rdoKhongHuy)
        Me.GroupHuy.Controls.Add(Me.rdoAll)
        Me.GroupHuy.Location = New System.Drawing.Point(370, 45)
        Me.GroupHuy.Name = "GroupHuy"
        Me.GroupHuy.Size = New System.Drawing.Size(260, 34)
        Me.GroupHuy.TabIndex = 21
        Me.GroupHuy.TabStop = False
        '
        'rdoHuy
        '
        Me.rdoHuy.AutoSize = True
        Me.rdoHuy.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoHuy.Location = New System.Drawing.Point(195, 10)
        Me.rdoHuy.Name = "rdoHuy"
        Me.rdoHuy.Size = New System.Drawing.Size(47, 20)
        Me.rdoHuy.TabIndex = 2
        Me.rdoHuy.Text = "Huỷ"
        '
        'rdoKhongHuy
        '
        Me.rdoKhongHuy.AutoSize = True
        Me.rdoKhongHuy.Checked = True
        Me.rdoKhongHuy.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoKhongHuy.Location = New System.Drawing.Point(84, 10)
        Me.rdoKhongHuy.Name = "rdoKhongHuy"
        Me.rdoKhongHuy.Size = New System.Drawing.Size(85, 20)
        Me.rdoKhongHuy.TabIndex = 1
        Me.rdoKhongHuy.TabStop = True
        Me.rdoKhongHuy.Text = "Không huỷ"
        '
        'rdoAll
        '
        Me.rdoAll.AutoSize = True
        Me.rdoAll.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoAll.Location = New System.Drawing.Point(18, 10)
        Me.rdoAll.Name = "rdoAll"
        Me.rdoAll.Size = New System.Drawing.Size(40, 20)
        Me.rdoAll.TabIndex = 0
        Me.rdoAll.Text = "All"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rdoNhap)
        Me.GroupBox3.Controls.Add(Me.btnXuat)
        Me.GroupBox3.Location = New System.Drawing.Point(370, 10)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(260, 34)
        Me.GroupBox3.TabIndex = 20
        Me.GroupBox3.TabStop = False
        '
        'cmbnvlapphieu
        '
        Me.cmbnvlapphieu.Location = New System.Drawing.Point(83, 128)
        Me.cmbnvlapphieu.Name = "cmbnvlapphieu"
        Me.cmbnvlapphieu.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbnvlapphieu.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Username", 40, "Mã"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Hoten", 120, "Họ tên")})
        Me.cmbnvlapphieu.Properties.NullText = ""
        Me.cmbnvlapphieu.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbnvlapphieu.Size = New System.Drawing.Size(259, 20)
        Me.cmbnvlapphieu.TabIndex = 13
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(18, 131)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(60, 14)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = "Lập phiếu"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(18, 109)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(41, 15)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "NVBH"
        '
        'cmbNvbh
        '
        Me.cmbNvbh.Location = New System.Drawing.Point(82, 106)
        Me.cmbNvbh.Name = "cmbNvbh"
        Me.cmbNvbh.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbNvbh.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Username", 80, "Username"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("HoTen", 80, "Họ và tên")})
        Me.cmbNvbh.Properties.NullText = ""
        Me.cmbNvbh.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbNvbh.Size = New System.Drawing.Size(260, 20)
        Me.cmbNvbh.TabIndex = 11
        '
        'cmbPhong
        '
        Me.cmbPhong.Location = New System.Drawing.Point(438, 106)
        Me.cmbPhong.Name = "cmbPhong"
        Me.cmbPhong.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPhong.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Maphong", 40, "Mã"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("TenPhong", 120, "Tên phòng")})
        Me.cmbPhong.Properties.NullText = ""
        Me.cmbPhong.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbPhong.Size = New System.Drawing.Size(192, 20)
        Me.cmbPhong.TabIndex = 17
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(365, 109)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(66, 14)
        Me.Label13.TabIndex = 16
        Me.Label13.Text = "Phòng ban"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(365, 131)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(52, 14)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Loại X/N"
        '
        'cmb_LoaiXN
        '
        Me.cmb_LoaiXN.Location = New System.Drawing.Point(438, 128)
        Me.cmb_LoaiXN.Name = "cmb_LoaiXN"
        Me.cmb_LoaiXN.Properties.AutoSearchColumnIndex = 1
        Me.cmb_LoaiXN.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmb_LoaiXN.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("MaXn", 70, "Mã Xuất nhập "), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Tenloai", 180, "Tên Loại")})
        Me.cmb_LoaiXN.Properties.NullText = ""
        Me.cmb_LoaiXN.Properties.PopupWidth = 250
        Me.cmb_LoaiXN.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmb_LoaiXN.Size = New System.Drawing.Size(192, 20)
        Me.cmb_LoaiXN.TabIndex = 19
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(18, 42)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(46, 14)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Cấp KH"
        '
        'cmbKho_hang
        '
        Me.cmbKho_hang.Location = New System.Drawing.Point(438, 84)
        Me.cmbKho_hang.Name = "cmbKho_hang"
        Me.cmbKho_hang.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbKho_hang.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("MaKho", "Mã kho"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("TenKho", "Tên kho")})
        Me.cmbKho_hang.Properties.NullText = ""
        Me.cmbKho_hang.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbKho_hang.Size = New System.Drawing.Size(192, 20)
        Me.cmbKho_hang.TabIndex = 15
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(365, 87)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 14)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Kho hàng"
        '
        'FRM_tonghophoadon
        '
        Me.Appearance.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(934, 612)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Btnthoat)
        Me.Controls.Add(Me.Btnxem)
        Me.Controls.Add(Me.CrystalReportViewer1)
        Me.Name = "FRM_tonghophoadon"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "BẢNG KÊ HÓA ĐƠN BÁN HÀNG"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.dtpTu_ngay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpTu_ngay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDen_ngay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDen_ngay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.cmbDon_vi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.cmbKhach_hang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCapKhachHang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupHuy.ResumeLayout(False)
        Me.GroupHuy.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.cmbnvlapphieu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNvbh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPhong.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmb_LoaiXN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbKho_hang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnXuat As System.Windows.Forms.RadioButton
    Friend WithEvents rdoNhap As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtTongTien As System.Windows.Forms.TextBox
    Friend WithEvents txtTongSoPhieu As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbDon_vi As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbPhong As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmb_LoaiXN As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents cmbKho_hang As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbnvlapphieu As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmbNvbh As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupHuy As System.Windows.Forms.GroupBox
    Friend WithEvents rdoHuy As System.Windows.Forms.RadioButton
    Friend WithEvents rdoKhongHuy As System.Windows.Forms.RadioButton
    Friend WithEvents rdoAll As System.Windows.Forms.RadioButton
    Friend WithEvents cmbCapKhachHang As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents cmbKhach_hang As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents SearchLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents CrystalReportViewer1 As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtpTu_ngay As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtpDen_ngay As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Btnxem As System.Windows.Forms.Button
    Friend WithEvents Btnthoat As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
