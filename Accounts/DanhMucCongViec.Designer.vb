<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DanhMucCongViec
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
        Me.components = New System.ComponentModel.Container
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GrbCongViec = New DevExpress.XtraEditors.GroupControl
        Me.chkKetThuc = New DevExpress.XtraEditors.CheckEdit
        Me.dtDenNgay = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.dtTuNgay = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.dtNgayLap = New DevExpress.XtraEditors.DateEdit
        Me.labelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.cmbNvLap = New DevExpress.XtraEditors.LookUpEdit
        Me.labelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.txtTieuDe = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.txtId = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.txtMaCv = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.grbThongKe = New DevExpress.XtraEditors.GroupControl
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.txtTongPhieu = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.rdoChuaKetThuc = New System.Windows.Forms.RadioButton
        Me.rdoAll = New System.Windows.Forms.RadioButton
        Me.rdoKetThuc = New System.Windows.Forms.RadioButton
        Me.dtTkDenNgay = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.cmbNguoiLap = New DevExpress.XtraEditors.LookUpEdit
        Me.dtTkTuNgay = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.btnIn = New DevExpress.XtraEditors.SimpleButton
        Me.btnXem = New DevExpress.XtraEditors.SimpleButton
        Me.btnLuu = New DevExpress.XtraEditors.SimpleButton
        Me.btnSua = New DevExpress.XtraEditors.SimpleButton
        Me.btnNhapMoi = New DevExpress.XtraEditors.SimpleButton
        Me.btnKetThuc = New DevExpress.XtraEditors.SimpleButton
        Me.btnThoat = New DevExpress.XtraEditors.SimpleButton
        Me.btnBoQua = New DevExpress.XtraEditors.SimpleButton
        Me.btnXoa = New DevExpress.XtraEditors.SimpleButton
        Me.ErrPro = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ricNoiDung = New System.Windows.Forms.RichTextBox
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrbCongViec, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrbCongViec.SuspendLayout()
        CType(Me.chkKetThuc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDenNgay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDenNgay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtTuNgay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtTuNgay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtNgayLap.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtNgayLap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbNvLap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTieuDe.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtId.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaCv.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grbThongKe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbThongKe.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.txtTongPhieu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.dtTkDenNgay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtTkDenNgay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbNguoiLap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtTkTuNgay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtTkTuNgay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrPro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl1.Location = New System.Drawing.Point(5, 138)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(646, 309)
        Me.GridControl1.TabIndex = 1
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn4, Me.GridColumn5, Me.GridColumn6, Me.GridColumn7, Me.GridColumn8, Me.GridColumn9})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Id"
        Me.GridColumn1.FieldName = "IdCongViec"
        Me.GridColumn1.Name = "GridColumn1"
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Mã Cv"
        Me.GridColumn2.FieldName = "MaCongViec"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 0
        Me.GridColumn2.Width = 44
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Nv lập"
        Me.GridColumn3.FieldName = "NguoiLap"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 1
        Me.GridColumn3.Width = 101
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Ngày lập"
        Me.GridColumn4.FieldName = "NgayLap"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 2
        Me.GridColumn4.Width = 74
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "Từ ngày"
        Me.GridColumn5.FieldName = "TuNgay"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 3
        Me.GridColumn5.Width = 71
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "Đến ngày"
        Me.GridColumn6.FieldName = "Denngay"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 4
        Me.GridColumn6.Width = 74
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "Tiêu đề"
        Me.GridColumn7.FieldName = "TieuDe"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 5
        Me.GridColumn7.Width = 132
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "Nội dung"
        Me.GridColumn8.FieldName = "NoiDung"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 6
        Me.GridColumn8.Width = 82
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "Kết thúc"
        Me.GridColumn9.FieldName = "KetThuc"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 7
        Me.GridColumn9.Width = 50
        '
        'GrbCongViec
        '
        Me.GrbCongViec.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GrbCongViec.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrbCongViec.AppearanceCaption.Options.UseFont = True
        Me.GrbCongViec.Controls.Add(Me.ricNoiDung)
        Me.GrbCongViec.Controls.Add(Me.chkKetThuc)
        Me.GrbCongViec.Controls.Add(Me.dtDenNgay)
        Me.GrbCongViec.Controls.Add(Me.LabelControl6)
        Me.GrbCongViec.Controls.Add(Me.dtTuNgay)
        Me.GrbCongViec.Controls.Add(Me.LabelControl4)
        Me.GrbCongViec.Controls.Add(Me.dtNgayLap)
        Me.GrbCongViec.Controls.Add(Me.labelControl3)
        Me.GrbCongViec.Controls.Add(Me.cmbNvLap)
        Me.GrbCongViec.Controls.Add(Me.labelControl5)
        Me.GrbCongViec.Controls.Add(Me.LabelControl2)
        Me.GrbCongViec.Controls.Add(Me.txtTieuDe)
        Me.GrbCongViec.Controls.Add(Me.LabelControl7)
        Me.GrbCongViec.Controls.Add(Me.txtId)
        Me.GrbCongViec.Controls.Add(Me.LabelControl11)
        Me.GrbCongViec.Controls.Add(Me.txtMaCv)
        Me.GrbCongViec.Controls.Add(Me.LabelControl1)
        Me.GrbCongViec.Location = New System.Drawing.Point(6, 12)
        Me.GrbCongViec.Name = "GrbCongViec"
        Me.GrbCongViec.Size = New System.Drawing.Size(264, 452)
        Me.GrbCongViec.TabIndex = 0
        Me.GrbCongViec.Text = "Công việc"
        '
        'chkKetThuc
        '
        Me.chkKetThuc.Location = New System.Drawing.Point(83, 177)
        Me.chkKetThuc.Name = "chkKetThuc"
        Me.chkKetThuc.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkKetThuc.Properties.Appearance.Options.UseFont = True
        Me.chkKetThuc.Properties.Caption = "Hoàn thành"
        Me.chkKetThuc.Size = New System.Drawing.Size(79, 19)
        Me.chkKetThuc.TabIndex = 16
        Me.chkKetThuc.Visible = False
        '
        'dtDenNgay
        '
        Me.dtDenNgay.AllowDrop = True
        Me.dtDenNgay.EditValue = Nothing
        Me.dtDenNgay.Location = New System.Drawing.Point(60, 128)
        Me.dtDenNgay.Name = "dtDenNgay"
        Me.dtDenNgay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtDenNgay.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtDenNgay.Size = New System.Drawing.Size(194, 20)
        Me.dtDenNgay.TabIndex = 9
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(8, 132)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(47, 13)
        Me.LabelControl6.TabIndex = 8
        Me.LabelControl6.Text = "Đến ngày"
        '
        'dtTuNgay
        '
        Me.dtTuNgay.AllowDrop = True
        Me.dtTuNgay.EditValue = Nothing
        Me.dtTuNgay.Location = New System.Drawing.Point(60, 104)
        Me.dtTuNgay.Name = "dtTuNgay"
        Me.dtTuNgay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtTuNgay.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtTuNgay.Size = New System.Drawing.Size(194, 20)
        Me.dtTuNgay.TabIndex = 7
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(8, 108)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl4.TabIndex = 6
        Me.LabelControl4.Text = "Từ ngày"
        '
        'dtNgayLap
        '
        Me.dtNgayLap.AllowDrop = True
        Me.dtNgayLap.EditValue = Nothing
        Me.dtNgayLap.Location = New System.Drawing.Point(60, 80)
        Me.dtNgayLap.Name = "dtNgayLap"
        Me.dtNgayLap.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtNgayLap.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtNgayLap.Size = New System.Drawing.Size(194, 20)
        Me.dtNgayLap.TabIndex = 5
        '
        'labelControl3
        '
        Me.labelControl3.Location = New System.Drawing.Point(8, 84)
        Me.labelControl3.Name = "labelControl3"
        Me.labelControl3.Size = New System.Drawing.Size(42, 13)
        Me.labelControl3.TabIndex = 4
        Me.labelControl3.Text = "Ngày lập"
        '
        'cmbNvLap
        '
        Me.cmbNvLap.Location = New System.Drawing.Point(60, 56)
        Me.cmbNvLap.Name = "cmbNvLap"
        Me.cmbNvLap.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbNvLap.Properties.NullText = ""
        Me.cmbNvLap.Properties.ReadOnly = True
        Me.cmbNvLap.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbNvLap.Size = New System.Drawing.Size(194, 20)
        Me.cmbNvLap.TabIndex = 3
        '
        'labelControl5
        '
        Me.labelControl5.Location = New System.Drawing.Point(8, 60)
        Me.labelControl5.Name = "labelControl5"
        Me.labelControl5.Size = New System.Drawing.Size(30, 13)
        Me.labelControl5.TabIndex = 2
        Me.labelControl5.Text = "NV lập"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(8, 180)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(42, 13)
        Me.LabelControl2.TabIndex = 12
        Me.LabelControl2.Text = "Nội dung"
        '
        'txtTieuDe
        '
        Me.txtTieuDe.Location = New System.Drawing.Point(60, 152)
        Me.txtTieuDe.Name = "txtTieuDe"
        Me.txtTieuDe.Size = New System.Drawing.Size(194, 20)
        Me.txtTieuDe.TabIndex = 11
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(8, 156)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(35, 13)
        Me.LabelControl7.TabIndex = 10
        Me.LabelControl7.Text = "Tiêu đề"
        '
        'txtId
        '
        Me.txtId.Location = New System.Drawing.Point(184, 176)
        Me.txtId.Name = "txtId"
        Me.txtId.Properties.ReadOnly = True
        Me.txtId.Size = New System.Drawing.Size(70, 20)
        Me.txtId.TabIndex = 14
        Me.txtId.Visible = False
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl11.Location = New System.Drawing.Point(168, 180)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(12, 13)
        Me.LabelControl11.TabIndex = 13
        Me.LabelControl11.Text = "Id"
        Me.LabelControl11.Visible = False
        '
        'txtMaCv
        '
        Me.txtMaCv.Location = New System.Drawing.Point(60, 32)
        Me.txtMaCv.Name = "txtMaCv"
        Me.txtMaCv.Properties.ReadOnly = True
        Me.txtMaCv.Size = New System.Drawing.Size(194, 20)
        Me.txtMaCv.TabIndex = 1
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(8, 36)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(30, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Mã CV"
        '
        'grbThongKe
        '
        Me.grbThongKe.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbThongKe.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbThongKe.AppearanceCaption.Options.UseFont = True
        Me.grbThongKe.Controls.Add(Me.PanelControl2)
        Me.grbThongKe.Controls.Add(Me.PanelControl1)
        Me.grbThongKe.Controls.Add(Me.GridControl1)
        Me.grbThongKe.Location = New System.Drawing.Point(271, 12)
        Me.grbThongKe.Name = "grbThongKe"
        Me.grbThongKe.Size = New System.Drawing.Size(660, 452)
        Me.grbThongKe.TabIndex = 1
        Me.grbThongKe.Text = "Thống kê"
        '
        'PanelControl2
        '
        Me.PanelControl2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelControl2.Controls.Add(Me.txtTongPhieu)
        Me.PanelControl2.Controls.Add(Me.LabelControl13)
        Me.PanelControl2.Location = New System.Drawing.Point(431, 25)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(220, 107)
        Me.PanelControl2.TabIndex = 2
        '
        'txtTongPhieu
        '
        Me.txtTongPhieu.Location = New System.Drawing.Point(86, 38)
        Me.txtTongPhieu.Name = "txtTongPhieu"
        Me.txtTongPhieu.Properties.ReadOnly = True
        Me.txtTongPhieu.Size = New System.Drawing.Size(117, 20)
        Me.txtTongPhieu.TabIndex = 1
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(18, 42)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl13.TabIndex = 0
        Me.LabelControl13.Text = "Tổng phiếu"
        '
        'PanelControl1
        '
        Me.PanelControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelControl1.Controls.Add(Me.rdoChuaKetThuc)
        Me.PanelControl1.Controls.Add(Me.rdoAll)
        Me.PanelControl1.Controls.Add(Me.rdoKetThuc)
        Me.PanelControl1.Controls.Add(Me.dtTkDenNgay)
        Me.PanelControl1.Controls.Add(Me.LabelControl12)
        Me.PanelControl1.Controls.Add(Me.LabelControl10)
        Me.PanelControl1.Controls.Add(Me.cmbNguoiLap)
        Me.PanelControl1.Controls.Add(Me.dtTkTuNgay)
        Me.PanelControl1.Controls.Add(Me.LabelControl9)
        Me.PanelControl1.Controls.Add(Me.LabelControl8)
        Me.PanelControl1.Location = New System.Drawing.Point(5, 25)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(420, 107)
        Me.PanelControl1.TabIndex = 0
        '
        'rdoChuaKetThuc
        '
        Me.rdoChuaKetThuc.AutoSize = True
        Me.rdoChuaKetThuc.Location = New System.Drawing.Point(229, 82)
        Me.rdoChuaKetThuc.Name = "rdoChuaKetThuc"
        Me.rdoChuaKetThuc.Size = New System.Drawing.Size(92, 17)
        Me.rdoChuaKetThuc.TabIndex = 2
        Me.rdoChuaKetThuc.Text = "Chưa kết thúc"
        '
        'rdoAll
        '
        Me.rdoAll.AutoSize = True
        Me.rdoAll.Checked = True
        Me.rdoAll.Location = New System.Drawing.Point(78, 82)
        Me.rdoAll.Name = "rdoAll"
        Me.rdoAll.Size = New System.Drawing.Size(36, 17)
        Me.rdoAll.TabIndex = 0
        Me.rdoAll.TabStop = True
        Me.rdoAll.Text = "All"
        '
        'rdoKetThuc
        '
        Me.rdoKetThuc.AutoSize = True
        Me.rdoKetThuc.Location = New System.Drawing.Point(139, 82)
        Me.rdoKetThuc.Name = "rdoKetThuc"
        Me.rdoKetThuc.Size = New System.Drawing.Size(65, 17)
        Me.rdoKetThuc.TabIndex = 1
        Me.rdoKetThuc.Text = "Kết thúc"
        '
        'dtTkDenNgay
        '
        Me.dtTkDenNgay.AllowDrop = True
        Me.dtTkDenNgay.EditValue = Nothing
        Me.dtTkDenNgay.Location = New System.Drawing.Point(78, 56)
        Me.dtTkDenNgay.Name = "dtTkDenNgay"
        Me.dtTkDenNgay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtTkDenNgay.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtTkDenNgay.Size = New System.Drawing.Size(244, 20)
        Me.dtTkDenNgay.TabIndex = 5
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(17, 84)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(49, 13)
        Me.LabelControl12.TabIndex = 4
        Me.LabelControl12.Text = "Tình trạng"
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(17, 60)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(47, 13)
        Me.LabelControl10.TabIndex = 4
        Me.LabelControl10.Text = "Đến ngày"
        '
        'cmbNguoiLap
        '
        Me.cmbNguoiLap.Location = New System.Drawing.Point(78, 7)
        Me.cmbNguoiLap.Name = "cmbNguoiLap"
        Me.cmbNguoiLap.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbNguoiLap.Properties.NullText = ""
        Me.cmbNguoiLap.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbNguoiLap.Size = New System.Drawing.Size(244, 20)
        Me.cmbNguoiLap.TabIndex = 1
        '
        'dtTkTuNgay
        '
        Me.dtTkTuNgay.AllowDrop = True
        Me.dtTkTuNgay.EditValue = Nothing
        Me.dtTkTuNgay.Location = New System.Drawing.Point(78, 31)
        Me.dtTkTuNgay.Name = "dtTkTuNgay"
        Me.dtTkTuNgay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtTkTuNgay.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtTkTuNgay.Size = New System.Drawing.Size(244, 20)
        Me.dtTkTuNgay.TabIndex = 3
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(17, 35)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl9.TabIndex = 2
        Me.LabelControl9.Text = "Từ ngày"
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(17, 11)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(45, 13)
        Me.LabelControl8.TabIndex = 0
        Me.LabelControl8.Text = "Người lập"
        '
        'btnIn
        '
        Me.btnIn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnIn.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIn.Appearance.Options.UseFont = True
        Me.btnIn.Image = My.Resources.Resources.printer
        Me.btnIn.Location = New System.Drawing.Point(73, 470)
        Me.btnIn.Name = "btnIn"
        Me.btnIn.Size = New System.Drawing.Size(90, 30)
        Me.btnIn.TabIndex = 2
        Me.btnIn.Text = "In"
        Me.btnIn.Visible = False
        '
        'btnXem
        '
        Me.btnXem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnXem.Image = My.Resources.Resources.magnifier_zoom
        Me.btnXem.Location = New System.Drawing.Point(169, 470)
        Me.btnXem.Name = "btnXem"
        Me.btnXem.Size = New System.Drawing.Size(90, 30)
        Me.btnXem.TabIndex = 3
        Me.btnXem.Text = "Xem"
        '
        'btnLuu
        '
        Me.btnLuu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLuu.Image = My.Resources.Resources.disk
        Me.btnLuu.Location = New System.Drawing.Point(361, 470)
        Me.btnLuu.Name = "btnLuu"
        Me.btnLuu.Size = New System.Drawing.Size(90, 30)
        Me.btnLuu.TabIndex = 5
        Me.btnLuu.Text = "Lưu"
        '
        'btnSua
        '
        Me.btnSua.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSua.Image = My.Resources.Resources.Edit
        Me.btnSua.Location = New System.Drawing.Point(457, 470)
        Me.btnSua.Name = "btnSua"
        Me.btnSua.Size = New System.Drawing.Size(90, 30)
        Me.btnSua.TabIndex = 6
        Me.btnSua.Text = "Sửa"
        '
        'btnNhapMoi
        '
        Me.btnNhapMoi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNhapMoi.Image = My.Resources.Resources.Add1
        Me.btnNhapMoi.Location = New System.Drawing.Point(265, 470)
        Me.btnNhapMoi.Name = "btnNhapMoi"
        Me.btnNhapMoi.Size = New System.Drawing.Size(90, 30)
        Me.btnNhapMoi.TabIndex = 4
        Me.btnNhapMoi.Text = "Nhập mới"
        '
        'btnKetThuc
        '
        Me.btnKetThuc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnKetThuc.Location = New System.Drawing.Point(745, 470)
        Me.btnKetThuc.Name = "btnKetThuc"
        Me.btnKetThuc.Size = New System.Drawing.Size(90, 30)
        Me.btnKetThuc.TabIndex = 9
        Me.btnKetThuc.Text = "Kết thúc"
        '
        'btnThoat
        '
        Me.btnThoat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThoat.Image = My.Resources.Resources.Exit11
        Me.btnThoat.Location = New System.Drawing.Point(841, 470)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Size = New System.Drawing.Size(90, 30)
        Me.btnThoat.TabIndex = 10
        Me.btnThoat.Text = "Thoát"
        '
        'btnBoQua
        '
        Me.btnBoQua.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBoQua.Image = My.Resources.Resources.cross
        Me.btnBoQua.Location = New System.Drawing.Point(649, 470)
        Me.btnBoQua.Name = "btnBoQua"
        Me.btnBoQua.Size = New System.Drawing.Size(90, 30)
        Me.btnBoQua.TabIndex = 8
        Me.btnBoQua.Text = "Bỏ qua"
        '
        'btnXoa
        '
        Me.btnXoa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnXoa.Image = My.Resources.Resources.Delete1
        Me.btnXoa.Location = New System.Drawing.Point(553, 470)
        Me.btnXoa.Name = "btnXoa"
        Me.btnXoa.Size = New System.Drawing.Size(90, 30)
        Me.btnXoa.TabIndex = 7
        Me.btnXoa.Text = "Xóa"
        '
        'ErrPro
        '
        Me.ErrPro.ContainerControl = Me
        '
        'ricNoiDung
        '
        Me.ricNoiDung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ricNoiDung.Location = New System.Drawing.Point(8, 202)
        Me.ricNoiDung.Name = "ricNoiDung"
        Me.ricNoiDung.Size = New System.Drawing.Size(251, 245)
        Me.ricNoiDung.TabIndex = 17
        Me.ricNoiDung.Text = ""
        '
        'DanhMucCongViec
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(934, 512)
        Me.Controls.Add(Me.btnIn)
        Me.Controls.Add(Me.grbThongKe)
        Me.Controls.Add(Me.btnXem)
        Me.Controls.Add(Me.GrbCongViec)
        Me.Controls.Add(Me.btnLuu)
        Me.Controls.Add(Me.btnBoQua)
        Me.Controls.Add(Me.btnSua)
        Me.Controls.Add(Me.btnXoa)
        Me.Controls.Add(Me.btnNhapMoi)
        Me.Controls.Add(Me.btnKetThuc)
        Me.Controls.Add(Me.btnThoat)
        Me.Name = "DanhMucCongViec"
        Me.Text = "Danh Mục Công Việc"
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrbCongViec, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrbCongViec.ResumeLayout(False)
        Me.GrbCongViec.PerformLayout()
        CType(Me.chkKetThuc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDenNgay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDenNgay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtTuNgay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtTuNgay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtNgayLap.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtNgayLap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNvLap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTieuDe.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtId.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaCv.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grbThongKe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbThongKe.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.txtTongPhieu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.dtTkDenNgay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtTkDenNgay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNguoiLap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtTkTuNgay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtTkTuNgay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrPro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GrbCongViec As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grbThongKe As DevExpress.XtraEditors.GroupControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Private WithEvents btnIn As DevExpress.XtraEditors.SimpleButton
    Private WithEvents btnXem As DevExpress.XtraEditors.SimpleButton
    Private WithEvents btnLuu As DevExpress.XtraEditors.SimpleButton
    Private WithEvents btnSua As DevExpress.XtraEditors.SimpleButton
    Private WithEvents btnNhapMoi As DevExpress.XtraEditors.SimpleButton
    Private WithEvents btnKetThuc As DevExpress.XtraEditors.SimpleButton
    Private WithEvents btnThoat As DevExpress.XtraEditors.SimpleButton
    Private WithEvents btnBoQua As DevExpress.XtraEditors.SimpleButton
    Private WithEvents btnXoa As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtMaCv As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Private WithEvents cmbNvLap As DevExpress.XtraEditors.LookUpEdit
    Private WithEvents labelControl5 As DevExpress.XtraEditors.LabelControl
    Private WithEvents dtDenNgay As DevExpress.XtraEditors.DateEdit
    Private WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Private WithEvents dtTuNgay As DevExpress.XtraEditors.DateEdit
    Private WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Private WithEvents dtNgayLap As DevExpress.XtraEditors.DateEdit
    Private WithEvents labelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTieuDe As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Private WithEvents dtTkDenNgay As DevExpress.XtraEditors.DateEdit
    Friend WithEvents rdoAll As System.Windows.Forms.RadioButton
    Friend WithEvents rdoChuaKetThuc As System.Windows.Forms.RadioButton
    Friend WithEvents rdoKetThuc As System.Windows.Forms.RadioButton
    Private WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Private WithEvents cmbNguoiLap As DevExpress.XtraEditors.LookUpEdit
    Private WithEvents dtTkTuNgay As DevExpress.XtraEditors.DateEdit
    Private WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Private WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ErrPro As System.Windows.Forms.ErrorProvider
    Friend WithEvents txtId As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents chkKetThuc As DevExpress.XtraEditors.CheckEdit
    Private WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtTongPhieu As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ricNoiDung As System.Windows.Forms.RichTextBox
End Class
