<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTheKho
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
    Friend WithEvents GrdTheKho As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Group1 = New System.Windows.Forms.GroupBox()
        Me.LblTensp = New System.Windows.Forms.Label()
        Me.LblMasp = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dtpDenngay = New DevExpress.XtraEditors.DateEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtpTungay = New DevExpress.XtraEditors.DateEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbKhohang = New DevExpress.XtraEditors.LookUpEdit()
        Me.btnXem = New DevExpress.XtraEditors.SimpleButton()
        Me.btninthekho = New DevExpress.XtraEditors.SimpleButton()
        Me.btnThoat = New DevExpress.XtraEditors.SimpleButton()
        Me.Group2 = New System.Windows.Forms.GroupBox()
        Me.Txttondau = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtTongton = New System.Windows.Forms.TextBox()
        Me.TxtTongxuat = New System.Windows.Forms.TextBox()
        Me.TxtTongnhap = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GrdTheKho = New DevExpress.XtraGrid.GridControl()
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
        Me.Group1.SuspendLayout()
        CType(Me.dtpDenngay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpDenngay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpTungay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpTungay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbKhohang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group2.SuspendLayout()
        CType(Me.GrdTheKho, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Group1
        '
        Me.Group1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group1.Controls.Add(Me.LblTensp)
        Me.Group1.Controls.Add(Me.LblMasp)
        Me.Group1.Controls.Add(Me.Label5)
        Me.Group1.Controls.Add(Me.Label1)
        Me.Group1.Controls.Add(Me.Label4)
        Me.Group1.Controls.Add(Me.dtpDenngay)
        Me.Group1.Controls.Add(Me.Label3)
        Me.Group1.Controls.Add(Me.dtpTungay)
        Me.Group1.Controls.Add(Me.Label2)
        Me.Group1.Controls.Add(Me.cmbKhohang)
        Me.Group1.Location = New System.Drawing.Point(12, 12)
        Me.Group1.Name = "Group1"
        Me.Group1.Size = New System.Drawing.Size(559, 170)
        Me.Group1.TabIndex = 1
        Me.Group1.TabStop = False
        '
        'LblTensp
        '
        Me.LblTensp.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTensp.ForeColor = System.Drawing.Color.Red
        Me.LblTensp.Location = New System.Drawing.Point(84, 55)
        Me.LblTensp.Name = "LblTensp"
        Me.LblTensp.Size = New System.Drawing.Size(248, 17)
        Me.LblTensp.TabIndex = 17
        '
        'LblMasp
        '
        Me.LblMasp.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMasp.ForeColor = System.Drawing.Color.Red
        Me.LblMasp.Location = New System.Drawing.Point(84, 23)
        Me.LblMasp.Name = "LblMasp"
        Me.LblMasp.Size = New System.Drawing.Size(96, 17)
        Me.LblMasp.TabIndex = 16
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(20, 55)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 17)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Tên SP:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(20, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 17)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Mã SP:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(20, 138)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 17)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Đến ngày"
        '
        'dtpDenngay
        '
        Me.dtpDenngay.EditValue = New Date(2005, 4, 29, 0, 0, 0, 0)
        Me.dtpDenngay.Location = New System.Drawing.Point(108, 138)
        Me.dtpDenngay.Name = "dtpDenngay"
        Me.dtpDenngay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpDenngay.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.dtpDenngay.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtpDenngay.Properties.EditFormat.FormatString = "dd/MM/yyyy"
        Me.dtpDenngay.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtpDenngay.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.dtpDenngay.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpDenngay.Size = New System.Drawing.Size(151, 20)
        Me.dtpDenngay.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(20, 112)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 17)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Từ ngày"
        '
        'dtpTungay
        '
        Me.dtpTungay.EditValue = New Date(2005, 4, 29, 0, 0, 0, 0)
        Me.dtpTungay.Location = New System.Drawing.Point(108, 112)
        Me.dtpTungay.Name = "dtpTungay"
        Me.dtpTungay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpTungay.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.dtpTungay.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtpTungay.Properties.EditFormat.FormatString = "dd/MM/yyyy"
        Me.dtpTungay.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtpTungay.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.dtpTungay.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtpTungay.Size = New System.Drawing.Size(151, 20)
        Me.dtpTungay.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(20, 86)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 17)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Kho hàng"
        '
        'cmbKhohang
        '
        Me.cmbKhohang.Location = New System.Drawing.Point(108, 86)
        Me.cmbKhohang.Name = "cmbKhohang"
        Me.cmbKhohang.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbKhohang.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("MaKho", 80, "Mã kho"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("TenKho", 170, "Tên kho")})
        Me.cmbKhohang.Properties.NullText = ""
        Me.cmbKhohang.Properties.PopupWidth = 250
        Me.cmbKhohang.Size = New System.Drawing.Size(151, 20)
        Me.cmbKhohang.TabIndex = 1
        '
        'btnXem
        '
        Me.btnXem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnXem.Image = My.Resources.magnifier_zoom
        Me.btnXem.Location = New System.Drawing.Point(557, 520)
        Me.btnXem.Name = "btnXem"
        Me.btnXem.Size = New System.Drawing.Size(80, 30)
        Me.btnXem.TabIndex = 19
        Me.btnXem.Text = "&Xem"
        '
        'btninthekho
        '
        Me.btninthekho.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btninthekho.Image = My.Resources.printer
        Me.btninthekho.Location = New System.Drawing.Point(643, 520)
        Me.btninthekho.Name = "btninthekho"
        Me.btninthekho.Size = New System.Drawing.Size(80, 30)
        Me.btninthekho.TabIndex = 4
        Me.btninthekho.Text = "&In"
        '
        'btnThoat
        '
        Me.btnThoat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThoat.Image = My.Resources.Exit11
        Me.btnThoat.Location = New System.Drawing.Point(729, 520)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Size = New System.Drawing.Size(80, 30)
        Me.btnThoat.TabIndex = 5
        Me.btnThoat.Text = "&Thoát"
        '
        'Group2
        '
        Me.Group2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group2.Controls.Add(Me.Txttondau)
        Me.Group2.Controls.Add(Me.Label11)
        Me.Group2.Controls.Add(Me.TxtTongton)
        Me.Group2.Controls.Add(Me.TxtTongxuat)
        Me.Group2.Controls.Add(Me.TxtTongnhap)
        Me.Group2.Controls.Add(Me.Label9)
        Me.Group2.Controls.Add(Me.Label8)
        Me.Group2.Controls.Add(Me.Label7)
        Me.Group2.Location = New System.Drawing.Point(577, 12)
        Me.Group2.Name = "Group2"
        Me.Group2.Size = New System.Drawing.Size(232, 170)
        Me.Group2.TabIndex = 2
        Me.Group2.TabStop = False
        '
        'Txttondau
        '
        Me.Txttondau.Location = New System.Drawing.Point(105, 29)
        Me.Txttondau.Multiline = True
        Me.Txttondau.Name = "Txttondau"
        Me.Txttondau.ReadOnly = True
        Me.Txttondau.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Txttondau.Size = New System.Drawing.Size(111, 26)
        Me.Txttondau.TabIndex = 9
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(8, 33)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(80, 18)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "Tồn đầu kỳ"
        '
        'TxtTongton
        '
        Me.TxtTongton.Location = New System.Drawing.Point(105, 118)
        Me.TxtTongton.Multiline = True
        Me.TxtTongton.Name = "TxtTongton"
        Me.TxtTongton.ReadOnly = True
        Me.TxtTongton.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtTongton.Size = New System.Drawing.Size(111, 26)
        Me.TxtTongton.TabIndex = 6
        '
        'TxtTongxuat
        '
        Me.TxtTongxuat.Location = New System.Drawing.Point(105, 85)
        Me.TxtTongxuat.Multiline = True
        Me.TxtTongxuat.Name = "TxtTongxuat"
        Me.TxtTongxuat.ReadOnly = True
        Me.TxtTongxuat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtTongxuat.Size = New System.Drawing.Size(111, 26)
        Me.TxtTongxuat.TabIndex = 5
        '
        'TxtTongnhap
        '
        Me.TxtTongnhap.Location = New System.Drawing.Point(105, 57)
        Me.TxtTongnhap.Multiline = True
        Me.TxtTongnhap.Name = "TxtTongnhap"
        Me.TxtTongnhap.ReadOnly = True
        Me.TxtTongnhap.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtTongnhap.Size = New System.Drawing.Size(111, 26)
        Me.TxtTongnhap.TabIndex = 4
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(8, 123)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(53, 17)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "SL  tồn"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(8, 90)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(71, 17)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Tổng xuất"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(8, 62)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 17)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Tổng nhập"
        '
        'GrdTheKho
        '
        Me.GrdTheKho.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrdTheKho.Location = New System.Drawing.Point(12, 188)
        Me.GrdTheKho.MainView = Me.GridView1
        Me.GrdTheKho.Name = "GrdTheKho"
        Me.GrdTheKho.Size = New System.Drawing.Size(797, 326)
        Me.GrdTheKho.TabIndex = 20
        Me.GrdTheKho.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn4, Me.GridColumn5, Me.GridColumn6, Me.GridColumn7, Me.GridColumn8, Me.GridColumn9})
        Me.GridView1.GridControl = Me.GrdTheKho
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "IDPhieuXN"
        Me.GridColumn1.FieldName = "IDPhieuXN"
        Me.GridColumn1.Name = "GridColumn1"
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Ngày"
        Me.GridColumn2.FieldName = "Ngay"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Lý do"
        Me.GridColumn3.FieldName = "MaXN"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 2
        Me.GridColumn3.Width = 62
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Số phiếu"
        Me.GridColumn4.FieldName = "Sophieu"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 0
        Me.GridColumn4.Width = 68
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "Đơn vị"
        Me.GridColumn5.FieldName = "TenDv"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 3
        Me.GridColumn5.Width = 152
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "Người GD"
        Me.GridColumn6.FieldName = "TenKh"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 4
        Me.GridColumn6.Width = 142
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "Mã kho"
        Me.GridColumn7.FieldName = "Makho"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 5
        Me.GridColumn7.Width = 59
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "Nhập"
        Me.GridColumn8.DisplayFormat.FormatString = "###,###.##"
        Me.GridColumn8.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn8.FieldName = "SLnhap"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 6
        Me.GridColumn8.Width = 69
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "Xuất"
        Me.GridColumn9.DisplayFormat.FormatString = "###,###.##"
        Me.GridColumn9.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn9.FieldName = "SLxuat"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 7
        Me.GridColumn9.Width = 65
        '
        'frmTheKho
        '
        Me.Appearance.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(821, 562)
        Me.Controls.Add(Me.GrdTheKho)
        Me.Controls.Add(Me.btnXem)
        Me.Controls.Add(Me.Group2)
        Me.Controls.Add(Me.btninthekho)
        Me.Controls.Add(Me.Group1)
        Me.Controls.Add(Me.btnThoat)
        Me.KeyPreview = True
        Me.Name = "frmTheKho"
        Me.Text = "THẺ KHO HÀNG"
        Me.Group1.ResumeLayout(False)
        Me.Group1.PerformLayout()
        CType(Me.dtpDenngay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpDenngay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpTungay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpTungay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbKhohang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group2.ResumeLayout(False)
        Me.Group2.PerformLayout()
        CType(Me.GrdTheKho, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Group1 As System.Windows.Forms.GroupBox
    Friend WithEvents Group2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtpDenngay As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbKhohang As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LblMasp As System.Windows.Forms.Label
    Friend WithEvents LblTensp As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtTongnhap As System.Windows.Forms.TextBox
    Friend WithEvents TxtTongxuat As System.Windows.Forms.TextBox
    Friend WithEvents TxtTongton As System.Windows.Forms.TextBox
    Friend WithEvents btnThoat As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtpTungay As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Txttondau As System.Windows.Forms.TextBox
    Friend WithEvents btninthekho As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnXem As DevExpress.XtraEditors.SimpleButton
End Class
