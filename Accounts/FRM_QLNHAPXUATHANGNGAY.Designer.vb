<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRM_QLNHAPXUATHANGNGAY
    Inherits frm_base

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
    Friend WithEvents btnThoat As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtTongsoluongN As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn12 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn13 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn13 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridControl2 = New DevExpress.XtraGrid.GridControl
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.date_tungay = New DevExpress.XtraEditors.DateEdit
        Me.Label6 = New System.Windows.Forms.Label
        Me.Date_denngay = New DevExpress.XtraEditors.DateEdit
        Me.Label1 = New System.Windows.Forms.Label
        Me.BtnXem = New DevExpress.XtraEditors.SimpleButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtTongsoN = New DevExpress.XtraEditors.TextEdit
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtTongsoluongX = New DevExpress.XtraEditors.TextEdit
        Me.txtTongsoX = New DevExpress.XtraEditors.TextEdit
        Me.Label7 = New System.Windows.Forms.Label
        Me.CmbManhom = New DevExpress.XtraEditors.LookUpEdit
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.cmbNguoimuaban = New DevExpress.XtraEditors.LookUpEdit
        Me.TxtThanhtienxuat = New DevExpress.XtraEditors.TextEdit
        Me.TxtThanhtiennhap = New DevExpress.XtraEditors.TextEdit
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmb_LoaiXN = New DevExpress.XtraEditors.LookUpEdit
        Me.cmbKhach_hang = New DevExpress.XtraEditors.LookUpEdit
        Me.Label8 = New System.Windows.Forms.Label
        Me.cmbDon_vi = New DevExpress.XtraEditors.LookUpEdit
        Me.Label11 = New System.Windows.Forms.Label
        Me.btnInTKXuat = New DevExpress.XtraEditors.SimpleButton
        Me.btnThoat = New DevExpress.XtraEditors.SimpleButton
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtTongsoluongN = New DevExpress.XtraEditors.TextEdit
        Me.Label12 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date_tungay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date_tungay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Date_denngay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Date_denngay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTongsoN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTongsoluongX.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTongsoX.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbManhom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbNguoimuaban.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtThanhtienxuat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtThanhtiennhap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmb_LoaiXN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbKhach_hang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDon_vi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.txtTongsoluongN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl1.Location = New System.Drawing.Point(10, 127)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(426, 437)
        Me.GridControl1.TabIndex = 0
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn8, Me.GridColumn13})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.GroupCount = 1
        Me.GridView1.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Soluong", Nothing, "(Tổng SL: {0:###,###})"), New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Thanhtien", Nothing, "(Tổng tiền: {0:###,###})")})
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowFooter = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.GridColumn2, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Mã SP"
        Me.GridColumn1.FieldName = "masp"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        Me.GridColumn1.Width = 67
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "SP"
        Me.GridColumn2.FieldName = "tensp"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.SummaryItem.DisplayFormat = "Tổng SP:{0:###,###}"
        Me.GridColumn2.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        Me.GridColumn2.Width = 224
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "SL nhập"
        Me.GridColumn3.DisplayFormat.FormatString = "###,###"
        Me.GridColumn3.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn3.FieldName = "Soluong"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.SummaryItem.DisplayFormat = "{0:###,###}"
        Me.GridColumn3.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 2
        Me.GridColumn3.Width = 53
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "T.Tiền"
        Me.GridColumn8.DisplayFormat.FormatString = "###,###"
        Me.GridColumn8.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn8.FieldName = "Thanhtien"
        Me.GridColumn8.ImageAlignment = System.Drawing.StringAlignment.Far
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.SummaryItem.DisplayFormat = "{0:###,###}"
        Me.GridColumn8.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 3
        Me.GridColumn8.Width = 88
        '
        'GridColumn13
        '
        Me.GridColumn13.Caption = "Đơn vị"
        Me.GridColumn13.FieldName = "tendv"
        Me.GridColumn13.Name = "GridColumn13"
        Me.GridColumn13.Visible = True
        Me.GridColumn13.VisibleIndex = 1
        Me.GridColumn13.Width = 200
        '
        'GridControl2
        '
        Me.GridControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl2.Location = New System.Drawing.Point(442, 127)
        Me.GridControl2.MainView = Me.GridView2
        Me.GridControl2.Name = "GridControl2"
        Me.GridControl2.Size = New System.Drawing.Size(632, 437)
        Me.GridControl2.TabIndex = 0
        Me.GridControl2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn11, Me.GridColumn12, Me.GridColumn4, Me.GridColumn5, Me.GridColumn6, Me.GridColumn10, Me.GridColumn7, Me.GridColumn9})
        Me.GridView2.GridControl = Me.GridControl2
        Me.GridView2.GroupCount = 1
        Me.GridView2.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Soluong", Nothing, "(Tổng SL: {0:###,###})"), New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Thanhtien", Nothing, " (Tổng tiền: {0:###,###})"), New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "tienvon", Nothing, " (Tổng vốn: {0:###,###})"), New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "lai", Nothing, " (Tổng lãi: {0:###,###})")})
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsBehavior.Editable = False
        Me.GridView2.OptionsView.ShowAutoFilterRow = True
        Me.GridView2.OptionsView.ShowFooter = True
        Me.GridView2.OptionsView.ShowGroupPanel = False
        Me.GridView2.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.GridColumn5, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "Madv"
        Me.GridColumn11.FieldName = "Madv"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 0
        '
        'GridColumn12
        '
        Me.GridColumn12.Caption = "Đơn vị"
        Me.GridColumn12.FieldName = "tendv"
        Me.GridColumn12.Name = "GridColumn12"
        Me.GridColumn12.Visible = True
        Me.GridColumn12.VisibleIndex = 1
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Mã SP"
        Me.GridColumn4.FieldName = "masp"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 2
        Me.GridColumn4.Width = 53
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "SP"
        Me.GridColumn5.FieldName = "tensp"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.SummaryItem.DisplayFormat = "Tổng SP:{0:###,###}"
        Me.GridColumn5.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 3
        Me.GridColumn5.Width = 255
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "SL xuất"
        Me.GridColumn6.DisplayFormat.FormatString = "###,###"
        Me.GridColumn6.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn6.FieldName = "Soluong"
        Me.GridColumn6.ImageAlignment = System.Drawing.StringAlignment.Far
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.SummaryItem.DisplayFormat = "{0:###,###}"
        Me.GridColumn6.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 3
        Me.GridColumn6.Width = 55
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "T.Tiền"
        Me.GridColumn10.DisplayFormat.FormatString = "###,###"
        Me.GridColumn10.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn10.FieldName = "Thanhtien"
        Me.GridColumn10.ImageAlignment = System.Drawing.StringAlignment.Far
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.SummaryItem.DisplayFormat = "{0:###,###}"
        Me.GridColumn10.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 4
        Me.GridColumn10.Width = 81
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "Tiền vốn"
        Me.GridColumn7.DisplayFormat.FormatString = "###,###"
        Me.GridColumn7.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn7.FieldName = "tienvon"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.SummaryItem.DisplayFormat = "{0:###,###}"
        Me.GridColumn7.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 5
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "Lãi"
        Me.GridColumn9.DisplayFormat.FormatString = "###,###"
        Me.GridColumn9.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn9.FieldName = "lai"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.SummaryItem.DisplayFormat = "{0:###,###}"
        Me.GridColumn9.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 6
        '
        'date_tungay
        '
        Me.date_tungay.EditValue = New Date(2005, 4, 5, 0, 0, 0, 0)
        Me.date_tungay.Location = New System.Drawing.Point(96, 16)
        Me.date_tungay.Name = "date_tungay"
        Me.date_tungay.Properties.AutoHeight = False
        Me.date_tungay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.date_tungay.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.date_tungay.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.date_tungay.Properties.EditFormat.FormatString = "dd/MM/yyyy"
        Me.date_tungay.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.date_tungay.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.date_tungay.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.date_tungay.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.date_tungay.Size = New System.Drawing.Size(100, 20)
        Me.date_tungay.TabIndex = 44
        Me.date_tungay.Tag = "Ngaynhanmay"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(24, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(52, 15)
        Me.Label6.TabIndex = 46
        Me.Label6.Text = "Từ ngày"
        '
        'Date_denngay
        '
        Me.Date_denngay.EditValue = New Date(2005, 4, 5, 0, 0, 0, 0)
        Me.Date_denngay.Location = New System.Drawing.Point(280, 16)
        Me.Date_denngay.Name = "Date_denngay"
        Me.Date_denngay.Properties.AutoHeight = False
        Me.Date_denngay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Date_denngay.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.Date_denngay.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.Date_denngay.Properties.EditFormat.FormatString = "dd/MM/yyyy"
        Me.Date_denngay.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.Date_denngay.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.Date_denngay.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.Date_denngay.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Date_denngay.Size = New System.Drawing.Size(100, 20)
        Me.Date_denngay.TabIndex = 43
        Me.Date_denngay.Tag = "Ngaynhanmay"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(208, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(59, 15)
        Me.Label1.TabIndex = 45
        Me.Label1.Text = "Đến ngày"
        '
        'BtnXem
        '
        Me.BtnXem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnXem.Image = My.Resources.Resources.magnifier_zoom
        Me.BtnXem.Location = New System.Drawing.Point(903, 577)
        Me.BtnXem.Name = "BtnXem"
        Me.BtnXem.Size = New System.Drawing.Size(85, 30)
        Me.BtnXem.TabIndex = 47
        Me.BtnXem.Text = "&Xem"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(166, 93)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(105, 18)
        Me.Label2.TabIndex = 48
        Me.Label2.Text = "NHẬP HÀNG"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(653, 93)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(103, 18)
        Me.Label3.TabIndex = 48
        Me.Label3.Text = "XUẤT HÀNG"
        '
        'txtTongsoN
        '
        Me.txtTongsoN.EditValue = ""
        Me.txtTongsoN.Location = New System.Drawing.Point(73, 14)
        Me.txtTongsoN.Name = "txtTongsoN"
        Me.txtTongsoN.Properties.ReadOnly = True
        Me.txtTongsoN.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTongsoN.Size = New System.Drawing.Size(50, 20)
        Me.txtTongsoN.TabIndex = 49
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(6, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(61, 16)
        Me.Label5.TabIndex = 50
        Me.Label5.Text = "Tổng SP"
        '
        'txtTongsoluongX
        '
        Me.txtTongsoluongX.EditValue = ""
        Me.txtTongsoluongX.Location = New System.Drawing.Point(214, 14)
        Me.txtTongsoluongX.Name = "txtTongsoluongX"
        Me.txtTongsoluongX.Properties.ReadOnly = True
        Me.txtTongsoluongX.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTongsoluongX.Size = New System.Drawing.Size(50, 20)
        Me.txtTongsoluongX.TabIndex = 49
        '
        'txtTongsoX
        '
        Me.txtTongsoX.EditValue = ""
        Me.txtTongsoX.Location = New System.Drawing.Point(73, 14)
        Me.txtTongsoX.Name = "txtTongsoX"
        Me.txtTongsoX.Properties.ReadOnly = True
        Me.txtTongsoX.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTongsoX.Size = New System.Drawing.Size(50, 20)
        Me.txtTongsoX.TabIndex = 49
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(6, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.Size = New System.Drawing.Size(61, 16)
        Me.Label7.TabIndex = 50
        Me.Label7.Text = "Tổng SP"
        '
        'CmbManhom
        '
        Me.CmbManhom.AllowDrop = True
        Me.CmbManhom.Location = New System.Drawing.Point(96, 39)
        Me.CmbManhom.Name = "CmbManhom"
        Me.CmbManhom.Properties.AutoHeight = False
        Me.CmbManhom.Properties.AutoSearchColumnIndex = 1
        Me.CmbManhom.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CmbManhom.Properties.NullText = ""
        Me.CmbManhom.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.CmbManhom.Size = New System.Drawing.Size(284, 20)
        Me.CmbManhom.TabIndex = 51
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(24, 41)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 15)
        Me.Label9.TabIndex = 52
        Me.Label9.Text = "Nhóm SP:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(24, 64)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(65, 15)
        Me.Label10.TabIndex = 52
        Me.Label10.Text = "Nhân viên:"
        '
        'cmbNguoimuaban
        '
        Me.cmbNguoimuaban.AllowDrop = True
        Me.cmbNguoimuaban.Location = New System.Drawing.Point(96, 62)
        Me.cmbNguoimuaban.Name = "cmbNguoimuaban"
        Me.cmbNguoimuaban.Properties.AutoHeight = False
        Me.cmbNguoimuaban.Properties.AutoSearchColumnIndex = 1
        Me.cmbNguoimuaban.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbNguoimuaban.Properties.NullText = ""
        Me.cmbNguoimuaban.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbNguoimuaban.Size = New System.Drawing.Size(284, 20)
        Me.cmbNguoimuaban.TabIndex = 51
        '
        'TxtThanhtienxuat
        '
        Me.TxtThanhtienxuat.EditValue = ""
        Me.TxtThanhtienxuat.Location = New System.Drawing.Point(353, 14)
        Me.TxtThanhtienxuat.Name = "TxtThanhtienxuat"
        Me.TxtThanhtienxuat.Properties.ReadOnly = True
        Me.TxtThanhtienxuat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtThanhtienxuat.Size = New System.Drawing.Size(96, 20)
        Me.TxtThanhtienxuat.TabIndex = 49
        '
        'TxtThanhtiennhap
        '
        Me.TxtThanhtiennhap.EditValue = ""
        Me.TxtThanhtiennhap.Location = New System.Drawing.Point(361, 14)
        Me.TxtThanhtiennhap.Name = "TxtThanhtiennhap"
        Me.TxtThanhtiennhap.Properties.ReadOnly = True
        Me.TxtThanhtiennhap.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtThanhtiennhap.Size = New System.Drawing.Size(88, 20)
        Me.TxtThanhtiennhap.TabIndex = 49
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(464, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 15)
        Me.Label4.TabIndex = 56
        Me.Label4.Text = "Loại X/N"
        '
        'cmb_LoaiXN
        '
        Me.cmb_LoaiXN.Location = New System.Drawing.Point(523, 17)
        Me.cmb_LoaiXN.Name = "cmb_LoaiXN"
        Me.cmb_LoaiXN.Properties.AutoSearchColumnIndex = 1
        Me.cmb_LoaiXN.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmb_LoaiXN.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("MaXn", 70, "Mã Xuất nhập "), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Tenloai", 180, "Tên Loại")})
        Me.cmb_LoaiXN.Properties.NullText = ""
        Me.cmb_LoaiXN.Properties.PopupWidth = 250
        Me.cmb_LoaiXN.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmb_LoaiXN.Size = New System.Drawing.Size(304, 20)
        Me.cmb_LoaiXN.TabIndex = 53
        '
        'cmbKhach_hang
        '
        Me.cmbKhach_hang.Location = New System.Drawing.Point(523, 61)
        Me.cmbKhach_hang.Name = "cmbKhach_hang"
        Me.cmbKhach_hang.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbKhach_hang.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Makh", 70, "Mã khách hàng"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("TenKh", 180, "Tên khách hàng")})
        Me.cmbKhach_hang.Properties.NullText = ""
        Me.cmbKhach_hang.Properties.PopupWidth = 250
        Me.cmbKhach_hang.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbKhach_hang.Size = New System.Drawing.Size(304, 20)
        Me.cmbKhach_hang.TabIndex = 55
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(476, 41)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(43, 15)
        Me.Label8.TabIndex = 57
        Me.Label8.Text = "Đơn vị"
        '
        'cmbDon_vi
        '
        Me.cmbDon_vi.Location = New System.Drawing.Point(523, 39)
        Me.cmbDon_vi.Name = "cmbDon_vi"
        Me.cmbDon_vi.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDon_vi.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Madv", "Mã đơn vị", 10, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Default), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("tenvt", 70, "Tên vt "), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Tendv", 180, "Tên đơn vị")})
        Me.cmbDon_vi.Properties.NullText = ""
        Me.cmbDon_vi.Properties.PopupWidth = 250
        Me.cmbDon_vi.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbDon_vi.Size = New System.Drawing.Size(304, 20)
        Me.cmbDon_vi.TabIndex = 54
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(447, 64)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(72, 15)
        Me.Label11.TabIndex = 58
        Me.Label11.Text = "Khách hàng"
        '
        'btnInTKXuat
        '
        Me.btnInTKXuat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInTKXuat.Image = My.Resources.Resources.forward
        Me.btnInTKXuat.Location = New System.Drawing.Point(795, 577)
        Me.btnInTKXuat.Name = "btnInTKXuat"
        Me.btnInTKXuat.Size = New System.Drawing.Size(102, 30)
        Me.btnInTKXuat.TabIndex = 59
        Me.btnInTKXuat.Text = "&Xuất dữ liệu"
        '
        'btnThoat
        '
        Me.btnThoat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThoat.Image = My.Resources.Resources.Exit11
        Me.btnThoat.Location = New System.Drawing.Point(994, 576)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Size = New System.Drawing.Size(80, 32)
        Me.btnThoat.TabIndex = 60
        Me.btnThoat.Text = "&Thoát"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(291, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label13.Size = New System.Drawing.Size(64, 16)
        Me.Label13.TabIndex = 62
        Me.Label13.Text = "Tổng tiền"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(283, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label14.Size = New System.Drawing.Size(64, 16)
        Me.Label14.TabIndex = 64
        Me.Label14.Text = "Tổng tiền"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(149, 16)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label15.Size = New System.Drawing.Size(59, 16)
        Me.Label15.TabIndex = 63
        Me.Label15.Text = "Tổng SL"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.TxtThanhtiennhap)
        Me.GroupBox1.Controls.Add(Me.txtTongsoluongN)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.txtTongsoN)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 532)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(455, 40)
        Me.GroupBox1.TabIndex = 65
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Visible = False
        '
        'txtTongsoluongN
        '
        Me.txtTongsoluongN.EditValue = ""
        Me.txtTongsoluongN.Location = New System.Drawing.Point(213, 14)
        Me.txtTongsoluongN.Name = "txtTongsoluongN"
        Me.txtTongsoluongN.Properties.ReadOnly = True
        Me.txtTongsoluongN.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTongsoluongN.Size = New System.Drawing.Size(50, 20)
        Me.txtTongsoluongN.TabIndex = 49
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(151, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label12.Size = New System.Drawing.Size(59, 16)
        Me.Label12.TabIndex = 61
        Me.Label12.Text = "Tổng SL"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.TxtThanhtienxuat)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.txtTongsoX)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.txtTongsoluongX)
        Me.GroupBox2.Location = New System.Drawing.Point(442, 530)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(455, 40)
        Me.GroupBox2.TabIndex = 66
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Visible = False
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton1.Image = My.Resources.Resources.forward
        Me.SimpleButton1.Location = New System.Drawing.Point(334, 572)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(102, 30)
        Me.SimpleButton1.TabIndex = 67
        Me.SimpleButton1.Text = "&Xuất dữ liệu"
        '
        'FRM_QLNHAPXUATHANGNGAY
        '
        Me.Appearance.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1088, 622)
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.GridControl2)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnThoat)
        Me.Controls.Add(Me.btnInTKXuat)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmb_LoaiXN)
        Me.Controls.Add(Me.cmbKhach_hang)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cmbDon_vi)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.CmbManhom)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.BtnXem)
        Me.Controls.Add(Me.date_tungay)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Date_denngay)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.cmbNguoimuaban)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "FRM_QLNHAPXUATHANGNGAY"
        Me.Text = "TỔNG HỢP XUẤT LINH KIỆN THEO NGÀY"
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date_tungay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date_tungay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Date_denngay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Date_denngay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTongsoN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTongsoluongX.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTongsoX.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbManhom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNguoimuaban.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtThanhtienxuat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtThanhtiennhap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmb_LoaiXN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbKhach_hang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDon_vi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.txtTongsoluongN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridControl2 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents date_tungay As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Date_denngay As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnXem As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtTongsoN As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtTongsoluongX As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTongsoX As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CmbManhom As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbNguoimuaban As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TxtThanhtienxuat As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TxtThanhtiennhap As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmb_LoaiXN As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents cmbKhach_hang As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbDon_vi As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnInTKXuat As DevExpress.XtraEditors.SimpleButton
End Class
