<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmThongKeDoanhThu
    Inherits Accounts.frm_base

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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmbCapKh = New DevExpress.XtraEditors.LookUpEdit
        Me.btnThoat = New DevExpress.XtraEditors.SimpleButton
        Me.dtDenNgay = New DevExpress.XtraEditors.DateEdit
        Me.dtTuNgay = New DevExpress.XtraEditors.DateEdit
        Me.btnXem = New DevExpress.XtraEditors.SimpleButton
        Me.rdoNvBanHang = New DevExpress.XtraEditors.CheckEdit
        Me.rdoNhomKhachHang = New DevExpress.XtraEditors.CheckEdit
        Me.rdoPhieuNhap = New DevExpress.XtraEditors.CheckEdit
        Me.rdoPhieuXuat = New DevExpress.XtraEditors.CheckEdit
        Me.rdoDonVi = New DevExpress.XtraEditors.CheckEdit
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtSlPhieu = New System.Windows.Forms.TextBox
        Me.txtTongCong = New System.Windows.Forms.TextBox
        Me.GroupBox1.SuspendLayout()
        CType(Me.cmbCapKh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDenNgay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDenNgay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtTuNgay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtTuNgay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdoNvBanHang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdoNhomKhachHang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdoPhieuNhap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdoPhieuXuat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdoDonVi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.cmbCapKh)
        Me.GroupBox1.Controls.Add(Me.btnThoat)
        Me.GroupBox1.Controls.Add(Me.dtDenNgay)
        Me.GroupBox1.Controls.Add(Me.dtTuNgay)
        Me.GroupBox1.Controls.Add(Me.btnXem)
        Me.GroupBox1.Controls.Add(Me.rdoNvBanHang)
        Me.GroupBox1.Controls.Add(Me.rdoNhomKhachHang)
        Me.GroupBox1.Controls.Add(Me.rdoPhieuNhap)
        Me.GroupBox1.Controls.Add(Me.rdoPhieuXuat)
        Me.GroupBox1.Controls.Add(Me.rdoDonVi)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(643, 130)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'cmbCapKh
        '
        Me.cmbCapKh.Location = New System.Drawing.Point(452, 46)
        Me.cmbCapKh.Name = "cmbCapKh"
        Me.cmbCapKh.Properties.AutoHeight = False
        Me.cmbCapKh.Properties.AutoSearchColumnIndex = 1
        Me.cmbCapKh.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCapKh.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Macap", "Mã nhóm", 30, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Default), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Tencap", 70, "Tên nhóm")})
        Me.cmbCapKh.Properties.NullText = ""
        Me.cmbCapKh.Properties.PopupWidth = 200
        Me.cmbCapKh.Properties.ReadOnly = True
        Me.cmbCapKh.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbCapKh.Size = New System.Drawing.Size(166, 22)
        Me.cmbCapKh.TabIndex = 15
        '
        'btnThoat
        '
        Me.btnThoat.Image = My.Resources.Resources.Exit11
        Me.btnThoat.Location = New System.Drawing.Point(538, 91)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Size = New System.Drawing.Size(80, 30)
        Me.btnThoat.TabIndex = 12
        Me.btnThoat.Text = "&Thoát"
        '
        'dtDenNgay
        '
        Me.dtDenNgay.EditValue = New Date(2017, 12, 14, 16, 44, 42, 707)
        Me.dtDenNgay.Location = New System.Drawing.Point(108, 47)
        Me.dtDenNgay.Name = "dtDenNgay"
        Me.dtDenNgay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtDenNgay.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.dtDenNgay.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtDenNgay.Properties.EditFormat.FormatString = "dd/MM/yyyy"
        Me.dtDenNgay.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtDenNgay.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.dtDenNgay.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.dtDenNgay.Size = New System.Drawing.Size(154, 20)
        Me.dtDenNgay.TabIndex = 5
        '
        'dtTuNgay
        '
        Me.dtTuNgay.EditValue = New Date(2017, 12, 14, 16, 44, 35, 323)
        Me.dtTuNgay.Location = New System.Drawing.Point(108, 23)
        Me.dtTuNgay.Name = "dtTuNgay"
        Me.dtTuNgay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtTuNgay.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.dtTuNgay.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtTuNgay.Properties.EditFormat.FormatString = "dd/MM/yyyy"
        Me.dtTuNgay.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtTuNgay.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.dtTuNgay.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.dtTuNgay.Size = New System.Drawing.Size(154, 20)
        Me.dtTuNgay.TabIndex = 5
        '
        'btnXem
        '
        Me.btnXem.Image = My.Resources.Resources.magnifier_zoom
        Me.btnXem.Location = New System.Drawing.Point(452, 91)
        Me.btnXem.Name = "btnXem"
        Me.btnXem.Size = New System.Drawing.Size(80, 30)
        Me.btnXem.TabIndex = 4
        Me.btnXem.Text = "Xem"
        '
        'rdoNvBanHang
        '
        Me.rdoNvBanHang.Location = New System.Drawing.Point(338, 102)
        Me.rdoNvBanHang.Name = "rdoNvBanHang"
        Me.rdoNvBanHang.Properties.AutoWidth = True
        Me.rdoNvBanHang.Properties.Caption = "Nv bán hàng"
        Me.rdoNvBanHang.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.rdoNvBanHang.Properties.RadioGroupIndex = 1
        Me.rdoNvBanHang.Size = New System.Drawing.Size(84, 19)
        Me.rdoNvBanHang.TabIndex = 2
        Me.rdoNvBanHang.TabStop = False
        '
        'rdoNhomKhachHang
        '
        Me.rdoNhomKhachHang.EditValue = True
        Me.rdoNhomKhachHang.Location = New System.Drawing.Point(338, 48)
        Me.rdoNhomKhachHang.Name = "rdoNhomKhachHang"
        Me.rdoNhomKhachHang.Properties.AutoWidth = True
        Me.rdoNhomKhachHang.Properties.Caption = "Nhóm khách hàng"
        Me.rdoNhomKhachHang.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.rdoNhomKhachHang.Properties.RadioGroupIndex = 1
        Me.rdoNhomKhachHang.Size = New System.Drawing.Size(108, 19)
        Me.rdoNhomKhachHang.TabIndex = 2
        '
        'rdoPhieuNhap
        '
        Me.rdoPhieuNhap.Location = New System.Drawing.Point(186, 75)
        Me.rdoPhieuNhap.Name = "rdoPhieuNhap"
        Me.rdoPhieuNhap.Properties.AutoWidth = True
        Me.rdoPhieuNhap.Properties.Caption = "Phiếu nhập"
        Me.rdoPhieuNhap.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.rdoPhieuNhap.Properties.RadioGroupIndex = 0
        Me.rdoPhieuNhap.Size = New System.Drawing.Size(76, 19)
        Me.rdoPhieuNhap.TabIndex = 2
        Me.rdoPhieuNhap.TabStop = False
        '
        'rdoPhieuXuat
        '
        Me.rdoPhieuXuat.EditValue = True
        Me.rdoPhieuXuat.Location = New System.Drawing.Point(106, 75)
        Me.rdoPhieuXuat.Name = "rdoPhieuXuat"
        Me.rdoPhieuXuat.Properties.AutoWidth = True
        Me.rdoPhieuXuat.Properties.Caption = "Phiếu xuất"
        Me.rdoPhieuXuat.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.rdoPhieuXuat.Properties.RadioGroupIndex = 0
        Me.rdoPhieuXuat.Size = New System.Drawing.Size(74, 19)
        Me.rdoPhieuXuat.TabIndex = 2
        '
        'rdoDonVi
        '
        Me.rdoDonVi.Location = New System.Drawing.Point(339, 75)
        Me.rdoDonVi.Name = "rdoDonVi"
        Me.rdoDonVi.Properties.AutoWidth = True
        Me.rdoDonVi.Properties.Caption = "Đơn vị"
        Me.rdoDonVi.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.rdoDonVi.Properties.RadioGroupIndex = 1
        Me.rdoDonVi.Size = New System.Drawing.Size(54, 19)
        Me.rdoDonVi.TabIndex = 2
        Me.rdoDonVi.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(338, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Loại thống kê"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(24, 78)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Loại phiếu"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(24, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Đến ngày"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(24, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Từ ngày"
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl1.Location = New System.Drawing.Point(12, 139)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(860, 411)
        Me.GridControl1.TabIndex = 1
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txtSlPhieu)
        Me.GroupBox2.Controls.Add(Me.txtTongCong)
        Me.GroupBox2.Location = New System.Drawing.Point(661, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(211, 130)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(17, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(49, 13)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "Số lượng"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(17, 75)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 13)
        Me.Label6.TabIndex = 27
        Me.Label6.Text = "Tổng cộng"
        '
        'txtSlPhieu
        '
        Me.txtSlPhieu.Enabled = False
        Me.txtSlPhieu.Location = New System.Drawing.Point(85, 44)
        Me.txtSlPhieu.Name = "txtSlPhieu"
        Me.txtSlPhieu.Size = New System.Drawing.Size(109, 21)
        Me.txtSlPhieu.TabIndex = 24
        '
        'txtTongCong
        '
        Me.txtTongCong.Enabled = False
        Me.txtTongCong.Location = New System.Drawing.Point(85, 71)
        Me.txtTongCong.Name = "txtTongCong"
        Me.txtTongCong.Size = New System.Drawing.Size(109, 21)
        Me.txtTongCong.TabIndex = 25
        '
        'Appearance
        '
        Me.Appearance.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Appearance.Options.UseBackColor = True
        '
        'frmThongKeDoanhThu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 562)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmThongKeDoanhThu"
        Me.Text = "Thống kê tỉ lệ doanh thu"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.cmbCapKh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDenNgay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDenNgay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtTuNgay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtTuNgay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdoNvBanHang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdoNhomKhachHang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdoPhieuNhap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdoPhieuXuat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdoDonVi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoNvBanHang As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents rdoNhomKhachHang As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents rdoDonVi As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents rdoPhieuNhap As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents rdoPhieuXuat As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnXem As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents dtDenNgay As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtTuNgay As DevExpress.XtraEditors.DateEdit
    Friend WithEvents btnThoat As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmbCapKh As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtSlPhieu As System.Windows.Forms.TextBox
    Friend WithEvents txtTongCong As System.Windows.Forms.TextBox
End Class
