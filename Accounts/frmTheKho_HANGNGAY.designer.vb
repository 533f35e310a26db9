<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTheKho_HANGNGAY
    Inherits frm_base

    'Descriptionm bao thanh phan overrides lop co so de don dep thanh phan.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Group1 = New System.Windows.Forms.GroupBox
        Me.LblTensp = New System.Windows.Forms.Label
        Me.LblMasp = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.dtpDenngay = New DevExpress.XtraEditors.DateEdit
        Me.Label3 = New System.Windows.Forms.Label
        Me.dtpTungay = New DevExpress.XtraEditors.DateEdit
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbKhohang = New DevExpress.XtraEditors.LookUpEdit
        Me.btnXem = New DevExpress.XtraEditors.SimpleButton
        Me.Label10 = New System.Windows.Forms.Label
        Me.btninthekho = New DevExpress.XtraEditors.SimpleButton
        Me.btnThoat = New DevExpress.XtraEditors.SimpleButton
        Me.Group2 = New System.Windows.Forms.GroupBox
        Me.Txttondau = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtTongton = New System.Windows.Forms.TextBox
        Me.TxtTongxuat = New System.Windows.Forms.TextBox
        Me.TxtTongnhap = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.GrdTheKho = New DevExpress.XtraGrid.GridControl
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
        Me.Group1.Location = New System.Drawing.Point(12, 7)
        Me.Group1.Name = "Group1"
        Me.Group1.Size = New System.Drawing.Size(448, 163)
        Me.Group1.TabIndex = 1
        Me.Group1.TabStop = False
        '
        'LblTensp
        '
        Me.LblTensp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblTensp.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTensp.ForeColor = System.Drawing.Color.Red
        Me.LblTensp.Location = New System.Drawing.Point(72, 41)
        Me.LblTensp.Name = "LblTensp"
        Me.LblTensp.Size = New System.Drawing.Size(256, 17)
        Me.LblTensp.TabIndex = 17
        '
        'LblMasp
        '
        Me.LblMasp.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMasp.ForeColor = System.Drawing.Color.Red
        Me.LblMasp.Location = New System.Drawing.Point(72, 17)
        Me.LblMasp.Name = "LblMasp"
        Me.LblMasp.Size = New System.Drawing.Size(256, 17)
        Me.LblMasp.TabIndex = 16
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 42)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 17)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Tên SP:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 17)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Mã SP:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 117)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 17)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Đến ngày"
        '
        'dtpDenngay
        '
        Me.dtpDenngay.EditValue = New Date(2005, 4, 29, 0, 0, 0, 0)
        Me.dtpDenngay.Location = New System.Drawing.Point(96, 115)
        Me.dtpDenngay.Name = "dtpDenngay"
        Me.dtpDenngay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpDenngay.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.dtpDenngay.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtpDenngay.Properties.EditFormat.FormatString = "dd/MM/yyyy"
        Me.dtpDenngay.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtpDenngay.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.dtpDenngay.Size = New System.Drawing.Size(112, 20)
        Me.dtpDenngay.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 92)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 17)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Từ ngày"
        '
        'dtpTungay
        '
        Me.dtpTungay.EditValue = New Date(2005, 4, 29, 0, 0, 0, 0)
        Me.dtpTungay.Location = New System.Drawing.Point(96, 91)
        Me.dtpTungay.Name = "dtpTungay"
        Me.dtpTungay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtpTungay.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.dtpTungay.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtpTungay.Properties.EditFormat.FormatString = "dd/MM/yyyy"
        Me.dtpTungay.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtpTungay.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.dtpTungay.Size = New System.Drawing.Size(112, 20)
        Me.dtpTungay.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 17)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Kho hàng"
        '
        'cmbKhohang
        '
        Me.cmbKhohang.Location = New System.Drawing.Point(96, 66)
        Me.cmbKhohang.Name = "cmbKhohang"
        Me.cmbKhohang.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbKhohang.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("MaKho", 80, "Mã kho"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("TenKho", 170, "Tên kho")})
        Me.cmbKhohang.Properties.NullText = ""
        Me.cmbKhohang.Properties.PopupWidth = 250
        Me.cmbKhohang.Size = New System.Drawing.Size(112, 20)
        Me.cmbKhohang.TabIndex = 1
        '
        'btnXem
        '
        Me.btnXem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnXem.Image = My.Resources.magnifier_zoom
        Me.btnXem.Location = New System.Drawing.Point(470, 525)
        Me.btnXem.Name = "btnXem"
        Me.btnXem.Size = New System.Drawing.Size(80, 25)
        Me.btnXem.TabIndex = 19
        Me.btnXem.Text = "&Xem"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.Location = New System.Drawing.Point(12, 179)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(179, 13)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Kích đúp vào bản ghi để xem chi tiết"
        '
        'btninthekho
        '
        Me.btninthekho.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btninthekho.Image = My.Resources.printer
        Me.btninthekho.Location = New System.Drawing.Point(556, 525)
        Me.btninthekho.Name = "btninthekho"
        Me.btninthekho.Size = New System.Drawing.Size(80, 25)
        Me.btninthekho.TabIndex = 4
        Me.btninthekho.Text = "&In"
        '
        'btnThoat
        '
        Me.btnThoat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThoat.Image = My.Resources.Exit11
        Me.btnThoat.Location = New System.Drawing.Point(642, 524)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Size = New System.Drawing.Size(80, 26)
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
        Me.Group2.Font = New System.Drawing.Font("Times New Roman", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Group2.ForeColor = System.Drawing.Color.Red
        Me.Group2.Location = New System.Drawing.Point(466, 7)
        Me.Group2.Name = "Group2"
        Me.Group2.Size = New System.Drawing.Size(256, 163)
        Me.Group2.TabIndex = 2
        Me.Group2.TabStop = False
        Me.Group2.Text = "Tổng"
        '
        'Txttondau
        '
        Me.Txttondau.Location = New System.Drawing.Point(109, 28)
        Me.Txttondau.Multiline = True
        Me.Txttondau.Name = "Txttondau"
        Me.Txttondau.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Txttondau.Size = New System.Drawing.Size(120, 22)
        Me.Txttondau.TabIndex = 9
        Me.Txttondau.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(27, 30)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(75, 17)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "Tồn đầu kỳ"
        Me.Label11.Visible = False
        '
        'TxtTongton
        '
        Me.TxtTongton.Location = New System.Drawing.Point(109, 124)
        Me.TxtTongton.Multiline = True
        Me.TxtTongton.Name = "TxtTongton"
        Me.TxtTongton.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtTongton.Size = New System.Drawing.Size(120, 22)
        Me.TxtTongton.TabIndex = 6
        Me.TxtTongton.Visible = False
        '
        'TxtTongxuat
        '
        Me.TxtTongxuat.Location = New System.Drawing.Point(109, 92)
        Me.TxtTongxuat.Multiline = True
        Me.TxtTongxuat.Name = "TxtTongxuat"
        Me.TxtTongxuat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtTongxuat.Size = New System.Drawing.Size(120, 22)
        Me.TxtTongxuat.TabIndex = 5
        '
        'TxtTongnhap
        '
        Me.TxtTongnhap.Location = New System.Drawing.Point(109, 60)
        Me.TxtTongnhap.Multiline = True
        Me.TxtTongnhap.Name = "TxtTongnhap"
        Me.TxtTongnhap.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtTongnhap.Size = New System.Drawing.Size(120, 22)
        Me.TxtTongnhap.TabIndex = 4
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(27, 126)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(57, 17)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "SL  tồn :"
        Me.Label9.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(27, 95)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(74, 17)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Tổng xuất :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(27, 62)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 17)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Tổng nhập :"
        '
        'GrdTheKho
        '
        Me.GrdTheKho.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrdTheKho.Location = New System.Drawing.Point(12, 198)
        Me.GrdTheKho.MainView = Me.GridView1
        Me.GrdTheKho.Name = "GrdTheKho"
        Me.GrdTheKho.Size = New System.Drawing.Size(710, 321)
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
        Me.GridColumn2.VisibleIndex = 0
        Me.GridColumn2.Width = 73
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Hoá đơn"
        Me.GridColumn3.FieldName = "Sophieu"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 1
        Me.GridColumn3.Width = 65
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Lý do"
        Me.GridColumn4.FieldName = "MaXN"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 2
        Me.GridColumn4.Width = 65
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "Đơn vị"
        Me.GridColumn5.FieldName = "TenDv"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 3
        Me.GridColumn5.Width = 148
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "Người GD"
        Me.GridColumn6.FieldName = "TenKh"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 4
        Me.GridColumn6.Width = 130
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "Mã kho"
        Me.GridColumn7.FieldName = "Makho"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 5
        Me.GridColumn7.Width = 63
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "Nhập"
        Me.GridColumn8.DisplayFormat.FormatString = "###,###"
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
        Me.GridColumn9.DisplayFormat.FormatString = "###,###"
        Me.GridColumn9.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn9.FieldName = "SLxuat"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 7
        Me.GridColumn9.Width = 79
        '
        'frmTheKho_HANGNGAY
        '
        Me.Appearance.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(734, 562)
        Me.Controls.Add(Me.GrdTheKho)
        Me.Controls.Add(Me.btnXem)
        Me.Controls.Add(Me.Group2)
        Me.Controls.Add(Me.btninthekho)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Group1)
        Me.Controls.Add(Me.btnThoat)
        Me.MinimizeBox = False
        Me.Name = "frmTheKho_HANGNGAY"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "THẺ KHO HÀNG NGÀY"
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
        Me.PerformLayout()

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
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Txttondau As System.Windows.Forms.TextBox
    Friend WithEvents btninthekho As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnXem As DevExpress.XtraEditors.SimpleButton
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
End Class
