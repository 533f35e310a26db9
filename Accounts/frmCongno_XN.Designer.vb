<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCongno_XN
    Inherits Accounts.frm_base

    'Form overrides dispose to clean up the component list.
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtbtungay = New DevExpress.XtraEditors.DateEdit()
        Me.cmbkh = New DevExpress.XtraEditors.LookUpEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Rad_all = New System.Windows.Forms.RadioButton()
        Me.Rad_kh = New System.Windows.Forms.RadioButton()
        Me.Rad_dv = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtpNgay = New DevExpress.XtraEditors.DateEdit()
        Me.cmbdon_vi = New DevExpress.XtraEditors.LookUpEdit()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnXem = New DevExpress.XtraEditors.SimpleButton()
        Me.btnIn = New DevExpress.XtraEditors.SimpleButton()
        Me.grdCong_no = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn13 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn14 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn15 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn16 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn17 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton()
        Me.btnExport = New DevExpress.XtraEditors.SimpleButton()
        Me.chkXemTheoNhom = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dtbtungay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtbtungay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbkh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpNgay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpNgay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbdon_vi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdCong_no, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.dtbtungay)
        Me.GroupBox1.Controls.Add(Me.cmbkh)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Rad_all)
        Me.GroupBox1.Controls.Add(Me.Rad_kh)
        Me.GroupBox1.Controls.Add(Me.Rad_dv)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.dtpNgay)
        Me.GroupBox1.Controls.Add(Me.cmbdon_vi)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1133, 109)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Điều kiện lọc"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(224, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 16)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Đến ngày"
        '
        'dtbtungay
        '
        Me.dtbtungay.EditValue = New Date(2005, 5, 11, 0, 0, 0, 0)
        Me.dtbtungay.Location = New System.Drawing.Point(121, 29)
        Me.dtbtungay.Name = "dtbtungay"
        Me.dtbtungay.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.dtbtungay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtbtungay.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.dtbtungay.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtbtungay.Properties.EditFormat.FormatString = "dd/MM/yyyy"
        Me.dtbtungay.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtbtungay.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.dtbtungay.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtbtungay.Size = New System.Drawing.Size(97, 20)
        Me.dtbtungay.TabIndex = 13
        '
        'cmbkh
        '
        Me.cmbkh.Location = New System.Drawing.Point(121, 80)
        Me.cmbkh.Name = "cmbkh"
        Me.cmbkh.Properties.AutoSearchColumnIndex = 1
        Me.cmbkh.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbkh.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("MaKh", 5, "Mã"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("TenKh", 180, "Tên KH")})
        Me.cmbkh.Properties.DisplayMember = "TenKh"
        Me.cmbkh.Properties.NullText = ""
        Me.cmbkh.Properties.PopupWidth = 250
        Me.cmbkh.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbkh.Properties.ValueMember = "madv"
        Me.cmbkh.Size = New System.Drawing.Size(282, 20)
        Me.cmbkh.TabIndex = 12
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(18, 82)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(93, 16)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Chọn người GD"
        '
        'Rad_all
        '
        Me.Rad_all.AutoSize = True
        Me.Rad_all.Checked = True
        Me.Rad_all.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rad_all.Location = New System.Drawing.Point(453, 73)
        Me.Rad_all.Name = "Rad_all"
        Me.Rad_all.Size = New System.Drawing.Size(62, 20)
        Me.Rad_all.TabIndex = 10
        Me.Rad_all.TabStop = True
        Me.Rad_all.Text = "Tất cả"
        Me.Rad_all.UseVisualStyleBackColor = True
        '
        'Rad_kh
        '
        Me.Rad_kh.AutoSize = True
        Me.Rad_kh.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rad_kh.Location = New System.Drawing.Point(453, 47)
        Me.Rad_kh.Name = "Rad_kh"
        Me.Rad_kh.Size = New System.Drawing.Size(92, 20)
        Me.Rad_kh.TabIndex = 9
        Me.Rad_kh.Text = "Khách hàng"
        Me.Rad_kh.UseVisualStyleBackColor = True
        '
        'Rad_dv
        '
        Me.Rad_dv.AutoSize = True
        Me.Rad_dv.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rad_dv.Location = New System.Drawing.Point(453, 21)
        Me.Rad_dv.Name = "Rad_dv"
        Me.Rad_dv.Size = New System.Drawing.Size(103, 20)
        Me.Rad_dv.TabIndex = 8
        Me.Rad_dv.Text = "Nhà cung cấp"
        Me.Rad_dv.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(18, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Từ ngày"
        '
        'dtpNgay
        '
        Me.dtpNgay.EditValue = New Date(2005, 5, 11, 0, 0, 0, 0)
        Me.dtpNgay.Location = New System.Drawing.Point(306, 29)
        Me.dtpNgay.Name = "dtpNgay"
        Me.dtpNgay.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.dtpNgay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpNgay.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.dtpNgay.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtpNgay.Properties.EditFormat.FormatString = "dd/MM/yyyy"
        Me.dtpNgay.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtpNgay.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.dtpNgay.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpNgay.Size = New System.Drawing.Size(97, 20)
        Me.dtpNgay.TabIndex = 1
        '
        'cmbdon_vi
        '
        Me.cmbdon_vi.Location = New System.Drawing.Point(121, 54)
        Me.cmbdon_vi.Name = "cmbdon_vi"
        Me.cmbdon_vi.Properties.AutoSearchColumnIndex = 1
        Me.cmbdon_vi.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbdon_vi.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Madv", "Mã đơn vị", 5, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("tenvt", 80, "Tên VT"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Tendv", 180, "Tên đơn vị")})
        Me.cmbdon_vi.Properties.DisplayMember = "tendv"
        Me.cmbdon_vi.Properties.NullText = ""
        Me.cmbdon_vi.Properties.PopupWidth = 250
        Me.cmbdon_vi.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbdon_vi.Properties.ValueMember = "madv"
        Me.cmbdon_vi.Size = New System.Drawing.Size(282, 20)
        Me.cmbdon_vi.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(18, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(79, 16)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Chọn đơn vị "
        '
        'btnXem
        '
        Me.btnXem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnXem.Image = My.Resources.magnifier_zoom
        Me.btnXem.Location = New System.Drawing.Point(861, 617)
        Me.btnXem.Name = "btnXem"
        Me.btnXem.Size = New System.Drawing.Size(90, 32)
        Me.btnXem.TabIndex = 3
        Me.btnXem.Text = "&Xem "
        '
        'btnIn
        '
        Me.btnIn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnIn.Image = My.Resources.printer
        Me.btnIn.Location = New System.Drawing.Point(958, 617)
        Me.btnIn.Name = "btnIn"
        Me.btnIn.Size = New System.Drawing.Size(90, 32)
        Me.btnIn.TabIndex = 4
        Me.btnIn.Text = "&In"
        '
        'grdCong_no
        '
        Me.grdCong_no.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdCong_no.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdCong_no.Location = New System.Drawing.Point(12, 132)
        Me.grdCong_no.MainView = Me.GridView1
        Me.grdCong_no.Name = "grdCong_no"
        Me.grdCong_no.Size = New System.Drawing.Size(1133, 479)
        Me.grdCong_no.TabIndex = 2
        Me.grdCong_no.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn8, Me.GridColumn6, Me.GridColumn3, Me.GridColumn4, Me.GridColumn5, Me.GridColumn7, Me.GridColumn9, Me.GridColumn10, Me.GridColumn12, Me.GridColumn13, Me.GridColumn14, Me.GridColumn15, Me.GridColumn16, Me.GridColumn17})
        Me.GridView1.GridControl = Me.grdCong_no
        Me.GridView1.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "tienno", Nothing, "(Tổng cộng={0:###,###})")})
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsSelection.MultiSelect = True
        Me.GridView1.OptionsView.AllowCellMerge = True
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowFooter = True
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "ID XN"
        Me.GridColumn8.FieldName = "IDPhieuXn"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.OptionsColumn.AllowEdit = False
        Me.GridColumn8.OptionsColumn.AllowFocus = False
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 1
        Me.GridColumn8.Width = 63
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "Mã ĐV"
        Me.GridColumn6.FieldName = "Madv"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.OptionsColumn.AllowEdit = False
        Me.GridColumn6.OptionsColumn.AllowFocus = False
        Me.GridColumn6.OptionsColumn.ReadOnly = True
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 0
        Me.GridColumn6.Width = 50
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Thành tiền"
        Me.GridColumn3.DisplayFormat.FormatString = "###,###"
        Me.GridColumn3.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn3.FieldName = "Thanhtien"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.AllowEdit = False
        Me.GridColumn3.OptionsColumn.AllowFocus = False
        Me.GridColumn3.OptionsColumn.ReadOnly = True
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 4
        Me.GridColumn3.Width = 134
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Nợ quá hạn"
        Me.GridColumn4.DisplayFormat.FormatString = "###,###"
        Me.GridColumn4.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn4.FieldName = "noquahan"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.AllowEdit = False
        Me.GridColumn4.OptionsColumn.AllowFocus = False
        Me.GridColumn4.OptionsColumn.ReadOnly = True
        Me.GridColumn4.SummaryItem.DisplayFormat = "{0:###,###}"
        Me.GridColumn4.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 5
        Me.GridColumn4.Width = 82
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "Đã thanh toán"
        Me.GridColumn5.DisplayFormat.FormatString = "###,###"
        Me.GridColumn5.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn5.FieldName = "TienDaTT"
        Me.GridColumn5.GroupFormat.FormatString = "{0:###,###}"
        Me.GridColumn5.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.OptionsColumn.AllowEdit = False
        Me.GridColumn5.OptionsColumn.AllowFocus = False
        Me.GridColumn5.OptionsColumn.ReadOnly = True
        Me.GridColumn5.SummaryItem.DisplayFormat = "{0:###,###}"
        Me.GridColumn5.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 6
        Me.GridColumn5.Width = 90
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "Thời hạn"
        Me.GridColumn7.FieldName = "Ngaytt"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.OptionsColumn.AllowEdit = False
        Me.GridColumn7.OptionsColumn.AllowFocus = False
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 7
        Me.GridColumn7.Width = 68
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "Số phiếu"
        Me.GridColumn9.FieldName = "Sophieu"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.OptionsColumn.AllowEdit = False
        Me.GridColumn9.OptionsColumn.AllowFocus = False
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 2
        Me.GridColumn9.Width = 62
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "Ngày Xuất hàng"
        Me.GridColumn10.FieldName = "NgayXN"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.OptionsColumn.AllowEdit = False
        Me.GridColumn10.OptionsColumn.AllowFocus = False
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 3
        Me.GridColumn10.Width = 93
        '
        'GridColumn12
        '
        Me.GridColumn12.Caption = "Ngày đến hạn"
        Me.GridColumn12.FieldName = "Ngaydenhan"
        Me.GridColumn12.Name = "GridColumn12"
        Me.GridColumn12.OptionsColumn.AllowEdit = False
        Me.GridColumn12.OptionsColumn.AllowFocus = False
        Me.GridColumn12.Visible = True
        Me.GridColumn12.VisibleIndex = 8
        Me.GridColumn12.Width = 78
        '
        'GridColumn13
        '
        Me.GridColumn13.Caption = "Ngày thanh toán"
        Me.GridColumn13.FieldName = "NgayDukienTT"
        Me.GridColumn13.Name = "GridColumn13"
        Me.GridColumn13.OptionsColumn.AllowEdit = False
        Me.GridColumn13.OptionsColumn.AllowFocus = False
        Me.GridColumn13.Visible = True
        Me.GridColumn13.VisibleIndex = 9
        Me.GridColumn13.Width = 91
        '
        'GridColumn14
        '
        Me.GridColumn14.Caption = "Số ngày QH"
        Me.GridColumn14.FieldName = "ngayqh"
        Me.GridColumn14.Name = "GridColumn14"
        Me.GridColumn14.OptionsColumn.AllowEdit = False
        Me.GridColumn14.OptionsColumn.AllowFocus = False
        Me.GridColumn14.Visible = True
        Me.GridColumn14.VisibleIndex = 10
        Me.GridColumn14.Width = 66
        '
        'GridColumn15
        '
        Me.GridColumn15.Caption = "Nợ chưa đến hạn"
        Me.GridColumn15.DisplayFormat.FormatString = "###,###"
        Me.GridColumn15.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn15.FieldName = "nochuadenhan"
        Me.GridColumn15.Name = "GridColumn15"
        Me.GridColumn15.OptionsColumn.AllowEdit = False
        Me.GridColumn15.OptionsColumn.AllowFocus = False
        Me.GridColumn15.SummaryItem.DisplayFormat = "{0:###,###}"
        Me.GridColumn15.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Me.GridColumn15.Visible = True
        Me.GridColumn15.VisibleIndex = 11
        Me.GridColumn15.Width = 102
        '
        'GridColumn16
        '
        Me.GridColumn16.Caption = "Tiền phạt"
        Me.GridColumn16.DisplayFormat.FormatString = "###,###"
        Me.GridColumn16.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn16.FieldName = "tienphat"
        Me.GridColumn16.Name = "GridColumn16"
        Me.GridColumn16.OptionsColumn.AllowEdit = False
        Me.GridColumn16.OptionsColumn.AllowFocus = False
        Me.GridColumn16.SummaryItem.DisplayFormat = "{0:###,###}"
        Me.GridColumn16.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Me.GridColumn16.Visible = True
        Me.GridColumn16.VisibleIndex = 12
        Me.GridColumn16.Width = 81
        '
        'GridColumn17
        '
        Me.GridColumn17.Caption = "Lãi xuất"
        Me.GridColumn17.FieldName = "laixuat"
        Me.GridColumn17.Name = "GridColumn17"
        Me.GridColumn17.OptionsColumn.AllowEdit = False
        Me.GridColumn17.OptionsColumn.AllowFocus = False
        Me.GridColumn17.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Max
        Me.GridColumn17.Visible = True
        Me.GridColumn17.VisibleIndex = 13
        Me.GridColumn17.Width = 55
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Image = My.Resources.Exit11
        Me.btnClose.Location = New System.Drawing.Point(1055, 617)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(90, 32)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "&Thoát"
        '
        'btnExport
        '
        Me.btnExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExport.Image = My.Resources.forward
        Me.btnExport.Location = New System.Drawing.Point(738, 617)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(117, 32)
        Me.btnExport.TabIndex = 9
        Me.btnExport.Text = "&Xuất dữ liệu"
        '
        'chkXemTheoNhom
        '
        Me.chkXemTheoNhom.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkXemTheoNhom.AutoSize = True
        Me.chkXemTheoNhom.Checked = True
        Me.chkXemTheoNhom.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkXemTheoNhom.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkXemTheoNhom.Location = New System.Drawing.Point(12, 629)
        Me.chkXemTheoNhom.Name = "chkXemTheoNhom"
        Me.chkXemTheoNhom.Size = New System.Drawing.Size(119, 20)
        Me.chkXemTheoNhom.TabIndex = 19
        Me.chkXemTheoNhom.Text = "Allow CellMerge"
        Me.chkXemTheoNhom.UseVisualStyleBackColor = True
        '
        'frmCongno_XN
        '
        Me.AllowDrop = True
        Me.Appearance.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1157, 661)
        Me.Controls.Add(Me.chkXemTheoNhom)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.grdCong_no)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnXem)
        Me.Controls.Add(Me.btnIn)
        Me.KeyPreview = True
        Me.Name = "frmCongno_XN"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "THỐNG KÊ CÔNG NỢ"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dtbtungay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtbtungay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbkh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpNgay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpNgay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbdon_vi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdCong_no, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpNgay As DevExpress.XtraEditors.DateEdit
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents grdCong_no As DevExpress.XtraGrid.GridControl
    Friend WithEvents cmbdon_vi As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnIn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnXem As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnExport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Rad_all As System.Windows.Forms.RadioButton
    Friend WithEvents Rad_kh As System.Windows.Forms.RadioButton
    Friend WithEvents Rad_dv As System.Windows.Forms.RadioButton
    Friend WithEvents cmbkh As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtbtungay As DevExpress.XtraEditors.DateEdit
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn12 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn13 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn14 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn15 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn16 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn17 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents chkXemTheoNhom As System.Windows.Forms.CheckBox
End Class
