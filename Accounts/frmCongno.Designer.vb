Partial Class frmCongno
    Inherits frm_base

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtpNgay As DevExpress.XtraEditors.DateEdit
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents grdCong_no As DevExpress.XtraGrid.GridControl
    Friend WithEvents cmbdon_vi As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnIn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextTongno As System.Windows.Forms.TextBox
    Friend WithEvents TextTongtra As System.Windows.Forms.TextBox
    Friend WithEvents TextTonno As System.Windows.Forms.TextBox
    Friend WithEvents TextTongKH As System.Windows.Forms.TextBox
    Friend WithEvents btnXem As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmbLoai As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents colghno As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colloai As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmbCapkh As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents btnExport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Rad_all As System.Windows.Forms.RadioButton
    Friend WithEvents Rad_kh As System.Windows.Forms.RadioButton
    Friend WithEvents Rad_dv As System.Windows.Forms.RadioButton
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents scbodvi As Accounts.CustomSearchLookUpEdit
    Friend WithEvents SearchLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn27 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn28 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn29 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn30 As DevExpress.XtraGrid.Columns.GridColumn
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.scbodvi = New Accounts.CustomSearchLookUpEdit
        Me.SearchLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn27 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn28 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn29 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn30 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Rad_all = New System.Windows.Forms.RadioButton
        Me.Rad_kh = New System.Windows.Forms.RadioButton
        Me.Rad_dv = New System.Windows.Forms.RadioButton
        Me.Label9 = New System.Windows.Forms.Label
        Me.cmbCapkh = New DevExpress.XtraEditors.LookUpEdit
        Me.cmbLoai = New DevExpress.XtraEditors.LookUpEdit
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtpNgay = New DevExpress.XtraEditors.DateEdit
        Me.cmbdon_vi = New DevExpress.XtraEditors.LookUpEdit
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnXem = New DevExpress.XtraEditors.SimpleButton
        Me.btnIn = New DevExpress.XtraEditors.SimpleButton
        Me.grdCong_no = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colghno = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colloai = New DevExpress.XtraGrid.Columns.GridColumn
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.TextTongtra = New System.Windows.Forms.TextBox
        Me.TextTongno = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.TextTonno = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TextTongKH = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.btnExport = New DevExpress.XtraEditors.SimpleButton
        Me.GroupBox1.SuspendLayout()
        CType(Me.scbodvi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCapkh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbLoai.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpNgay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpNgay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbdon_vi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdCong_no, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.scbodvi)
        Me.GroupBox1.Controls.Add(Me.Rad_all)
        Me.GroupBox1.Controls.Add(Me.Rad_kh)
        Me.GroupBox1.Controls.Add(Me.Rad_dv)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.cmbCapkh)
        Me.GroupBox1.Controls.Add(Me.cmbLoai)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.dtpNgay)
        Me.GroupBox1.Controls.Add(Me.cmbdon_vi)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(601, 146)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Điều kiện lọc"
        '
        'scbodvi
        '
        Me.scbodvi.EditValue = ""
        Me.scbodvi.Location = New System.Drawing.Point(121, 84)
        Me.scbodvi.Name = "scbodvi"
        Me.scbodvi.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.scbodvi.Properties.NullText = ""
        Me.scbodvi.Properties.View = Me.SearchLookUpEdit1View
        Me.scbodvi.Size = New System.Drawing.Size(351, 20)
        Me.scbodvi.TabIndex = 28
        '
        'SearchLookUpEdit1View
        '
        Me.SearchLookUpEdit1View.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn27, Me.GridColumn28, Me.GridColumn29, Me.GridColumn30})
        Me.SearchLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.SearchLookUpEdit1View.Name = "SearchLookUpEdit1View"
        Me.SearchLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SearchLookUpEdit1View.OptionsView.ShowAutoFilterRow = True
        Me.SearchLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'GridColumn27
        '
        Me.GridColumn27.Caption = "Mã Đv"
        Me.GridColumn27.FieldName = "madv"
        Me.GridColumn27.Name = "GridColumn27"
        Me.GridColumn27.Visible = True
        Me.GridColumn27.VisibleIndex = 0
        '
        'GridColumn28
        '
        Me.GridColumn28.Caption = "Tên VT"
        Me.GridColumn28.FieldName = "tenvt"
        Me.GridColumn28.Name = "GridColumn28"
        Me.GridColumn28.Visible = True
        Me.GridColumn28.VisibleIndex = 1
        '
        'GridColumn29
        '
        Me.GridColumn29.Caption = "Tên Đv"
        Me.GridColumn29.FieldName = "tendv"
        Me.GridColumn29.Name = "GridColumn29"
        Me.GridColumn29.Visible = True
        Me.GridColumn29.VisibleIndex = 2
        '
        'GridColumn30
        '
        Me.GridColumn30.Caption = "Điện thoại"
        Me.GridColumn30.FieldName = "tel"
        Me.GridColumn30.Name = "GridColumn30"
        Me.GridColumn30.Visible = True
        Me.GridColumn30.VisibleIndex = 3
        '
        'Rad_all
        '
        Me.Rad_all.AutoSize = True
        Me.Rad_all.Checked = True
        Me.Rad_all.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rad_all.Location = New System.Drawing.Point(487, 98)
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
        Me.Rad_kh.Location = New System.Drawing.Point(487, 72)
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
        Me.Rad_dv.Location = New System.Drawing.Point(487, 46)
        Me.Rad_dv.Name = "Rad_dv"
        Me.Rad_dv.Size = New System.Drawing.Size(103, 20)
        Me.Rad_dv.TabIndex = 8
        Me.Rad_dv.Text = "Nhà cung cấp"
        Me.Rad_dv.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(18, 122)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(94, 14)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Cấp khách hàng"
        Me.Label9.Visible = False
        '
        'cmbCapkh
        '
        Me.cmbCapkh.Location = New System.Drawing.Point(121, 118)
        Me.cmbCapkh.Name = "cmbCapkh"
        Me.cmbCapkh.Properties.AutoHeight = False
        Me.cmbCapkh.Properties.AutoSearchColumnIndex = 1
        Me.cmbCapkh.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCapkh.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Macap", "Mã cấp", 30, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Default), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Tencap", 70, "Tên cấp")})
        Me.cmbCapkh.Properties.NullText = ""
        Me.cmbCapkh.Properties.PopupWidth = 200
        Me.cmbCapkh.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbCapkh.Size = New System.Drawing.Size(351, 22)
        Me.cmbCapkh.TabIndex = 5
        Me.cmbCapkh.Visible = False
        '
        'cmbLoai
        '
        Me.cmbLoai.Location = New System.Drawing.Point(121, 51)
        Me.cmbLoai.Name = "cmbLoai"
        Me.cmbLoai.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLoai.Properties.NullText = ""
        Me.cmbLoai.Size = New System.Drawing.Size(351, 20)
        Me.cmbLoai.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(18, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Chọn tồn nợ"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(18, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Tính đến ngày"
        '
        'dtpNgay
        '
        Me.dtpNgay.EditValue = New Date(2005, 5, 11, 0, 0, 0, 0)
        Me.dtpNgay.Location = New System.Drawing.Point(121, 28)
        Me.dtpNgay.Name = "dtpNgay"
        Me.dtpNgay.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.dtpNgay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpNgay.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.dtpNgay.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtpNgay.Properties.EditFormat.FormatString = "dd/MM/yyyy"
        Me.dtpNgay.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtpNgay.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.dtpNgay.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.dtpNgay.Size = New System.Drawing.Size(155, 20)
        Me.dtpNgay.TabIndex = 1
        '
        'cmbdon_vi
        '
        Me.cmbdon_vi.Location = New System.Drawing.Point(121, 84)
        Me.cmbdon_vi.Name = "cmbdon_vi"
        Me.cmbdon_vi.Properties.AutoSearchColumnIndex = 1
        Me.cmbdon_vi.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbdon_vi.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Madv", "Mã đơn vị", 5, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Default), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("tenvt", 80, "Tên VT"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Tendv", 180, "Tên đơn vị")})
        Me.cmbdon_vi.Properties.DisplayMember = "tendv"
        Me.cmbdon_vi.Properties.NullText = ""
        Me.cmbdon_vi.Properties.PopupWidth = 250
        Me.cmbdon_vi.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbdon_vi.Properties.ValueMember = "madv"
        Me.cmbdon_vi.Size = New System.Drawing.Size(167, 20)
        Me.cmbdon_vi.TabIndex = 7
        Me.cmbdon_vi.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(18, 86)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(79, 16)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Chọn đơn vị "
        '
        'btnXem
        '
        Me.btnXem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnXem.Image = My.Resources.Resources.magnifier_zoom
        Me.btnXem.Location = New System.Drawing.Point(638, 568)
        Me.btnXem.Name = "btnXem"
        Me.btnXem.Size = New System.Drawing.Size(90, 32)
        Me.btnXem.TabIndex = 3
        Me.btnXem.Text = "&Xem "
        '
        'btnIn
        '
        Me.btnIn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnIn.Image = My.Resources.Resources.printer
        Me.btnIn.Location = New System.Drawing.Point(735, 568)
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
        Me.grdCong_no.Location = New System.Drawing.Point(12, 161)
        Me.grdCong_no.MainView = Me.GridView1
        Me.grdCong_no.Name = "grdCong_no"
        Me.grdCong_no.Size = New System.Drawing.Size(910, 401)
        Me.grdCong_no.TabIndex = 2
        Me.grdCong_no.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn6, Me.GridColumn2, Me.GridColumn1, Me.GridColumn7, Me.GridColumn3, Me.GridColumn4, Me.GridColumn5, Me.colghno, Me.colloai})
        Me.GridView1.GridControl = Me.grdCong_no
        Me.GridView1.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Tonno", Nothing, "")})
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsSelection.MultiSelect = True
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.GridColumn2, DevExpress.Data.ColumnSortOrder.Ascending)})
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
        Me.GridColumn6.Width = 57
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Tên ĐV viết tắt"
        Me.GridColumn2.FieldName = "Tenvt"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.AllowEdit = False
        Me.GridColumn2.OptionsColumn.AllowFocus = False
        Me.GridColumn2.OptionsColumn.ReadOnly = True
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        Me.GridColumn2.Width = 85
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Tên ĐV đầy đủ"
        Me.GridColumn1.FieldName = "TenDv"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.AllowEdit = False
        Me.GridColumn1.OptionsColumn.AllowFocus = False
        Me.GridColumn1.OptionsColumn.ReadOnly = True
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 2
        Me.GridColumn1.Width = 257
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "Điện thoại"
        Me.GridColumn7.FieldName = "Tel"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.OptionsColumn.AllowEdit = False
        Me.GridColumn7.OptionsColumn.AllowFocus = False
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 3
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Tổng nợ"
        Me.GridColumn3.DisplayFormat.FormatString = "###,###"
        Me.GridColumn3.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn3.FieldName = "Tongno"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.AllowEdit = False
        Me.GridColumn3.OptionsColumn.AllowFocus = False
        Me.GridColumn3.OptionsColumn.ReadOnly = True
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 4
        Me.GridColumn3.Width = 84
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Tổng trả"
        Me.GridColumn4.DisplayFormat.FormatString = "###,###"
        Me.GridColumn4.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn4.FieldName = "Tongtra"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.AllowEdit = False
        Me.GridColumn4.OptionsColumn.AllowFocus = False
        Me.GridColumn4.OptionsColumn.ReadOnly = True
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 5
        Me.GridColumn4.Width = 84
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "Tồn nợ"
        Me.GridColumn5.DisplayFormat.FormatString = "###,###"
        Me.GridColumn5.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn5.FieldName = "Tonno"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.OptionsColumn.AllowEdit = False
        Me.GridColumn5.OptionsColumn.AllowFocus = False
        Me.GridColumn5.OptionsColumn.ReadOnly = True
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 6
        Me.GridColumn5.Width = 91
        '
        'colghno
        '
        Me.colghno.Caption = "Hạn mức nợ"
        Me.colghno.DisplayFormat.FormatString = "###,###"
        Me.colghno.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colghno.FieldName = "Hanmucno"
        Me.colghno.Name = "colghno"
        Me.colghno.OptionsColumn.AllowEdit = False
        Me.colghno.OptionsColumn.AllowFocus = False
        Me.colghno.OptionsColumn.ReadOnly = True
        Me.colghno.Visible = True
        Me.colghno.VisibleIndex = 7
        '
        'colloai
        '
        Me.colloai.Caption = "loai"
        Me.colloai.FieldName = "loai"
        Me.colloai.Name = "colloai"
        Me.colloai.OptionsColumn.AllowEdit = False
        Me.colloai.OptionsColumn.AllowFocus = False
        Me.colloai.OptionsColumn.ReadOnly = True
        Me.colloai.Visible = True
        Me.colloai.VisibleIndex = 8
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Image = My.Resources.Resources.Exit11
        Me.btnClose.Location = New System.Drawing.Point(832, 568)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(90, 32)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "&Thoát"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.TextTongtra)
        Me.GroupBox2.Controls.Add(Me.TextTongno)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.TextTonno)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.TextTongKH)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(619, 9)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(303, 146)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Thông tin tổng hợp"
        '
        'TextTongtra
        '
        Me.TextTongtra.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextTongtra.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextTongtra.Location = New System.Drawing.Point(131, 50)
        Me.TextTongtra.Name = "TextTongtra"
        Me.TextTongtra.ReadOnly = True
        Me.TextTongtra.Size = New System.Drawing.Size(136, 22)
        Me.TextTongtra.TabIndex = 3
        Me.TextTongtra.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextTongno
        '
        Me.TextTongno.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextTongno.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextTongno.Location = New System.Drawing.Point(131, 24)
        Me.TextTongno.Name = "TextTongno"
        Me.TextTongno.ReadOnly = True
        Me.TextTongno.Size = New System.Drawing.Size(136, 22)
        Me.TextTongno.TabIndex = 1
        Me.TextTongno.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(35, 50)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(62, 16)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Tổng trả"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(35, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 16)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Tổng nợ"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(35, 86)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(54, 16)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Tồn nợ"
        '
        'TextTonno
        '
        Me.TextTonno.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextTonno.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextTonno.Location = New System.Drawing.Point(131, 86)
        Me.TextTonno.Name = "TextTonno"
        Me.TextTonno.ReadOnly = True
        Me.TextTonno.Size = New System.Drawing.Size(136, 22)
        Me.TextTonno.TabIndex = 6
        Me.TextTonno.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(35, 112)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(82, 16)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Tổng số KH"
        '
        'TextTongKH
        '
        Me.TextTongKH.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextTongKH.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextTongKH.Location = New System.Drawing.Point(131, 112)
        Me.TextTongKH.Name = "TextTongKH"
        Me.TextTongKH.ReadOnly = True
        Me.TextTongKH.Size = New System.Drawing.Size(136, 22)
        Me.TextTongKH.TabIndex = 8
        Me.TextTongKH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox3
        '
        Me.GroupBox3.Location = New System.Drawing.Point(35, 71)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(232, 9)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        '
        'btnExport
        '
        Me.btnExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExport.Image = My.Resources.Resources.forward
        Me.btnExport.Location = New System.Drawing.Point(528, 568)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(104, 32)
        Me.btnExport.TabIndex = 9
        Me.btnExport.Text = "&Xuất dữ liệu"
        '
        'frmCongno
        '
        Me.AllowDrop = True
        Me.Appearance.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(934, 612)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.grdCong_no)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnXem)
        Me.Controls.Add(Me.btnIn)
        Me.KeyPreview = True
        Me.Name = "frmCongno"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "THỐNG KÊ CÔNG NỢ"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.scbodvi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCapkh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbLoai.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpNgay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpNgay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbdon_vi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdCong_no, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
