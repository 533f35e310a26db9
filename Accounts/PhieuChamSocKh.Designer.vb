<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PhieuChamSocKh
    '''<summary>
    '''Required designer variable.
    '''</summary>
    Private components As System.ComponentModel.IContainer

    '''<summary>
    '''Clean up any resources being used.
    '''</summary>
    '''<param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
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

    '''<summary>
    '''Required method for Designer support - do not modify
    '''the contents of this method with the code editor.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.btnThoat = New DevExpress.XtraEditors.SimpleButton
        Me.btnThem = New DevExpress.XtraEditors.SimpleButton
        Me.btnCap_nhat = New DevExpress.XtraEditors.SimpleButton
        Me.btnHuy = New DevExpress.XtraEditors.SimpleButton
        Me.btnSua = New DevExpress.XtraEditors.SimpleButton
        Me.btnXoa = New DevExpress.XtraEditors.SimpleButton
        Me.grbThongTinPhieu = New DevExpress.XtraEditors.GroupControl
        Me.dtNgayCsoc = New DevExpress.XtraEditors.DateEdit
        Me.dtNgayLap = New DevExpress.XtraEditors.DateEdit
        Me.labelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.cmbCongViec = New DevExpress.XtraEditors.LookUpEdit
        Me.cmbNvLap = New DevExpress.XtraEditors.LookUpEdit
        Me.labelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.cmbKhachHang = New DevExpress.XtraEditors.LookUpEdit
        Me.cmbDonVi = New DevExpress.XtraEditors.LookUpEdit
        Me.labelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.labelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.txtHoanThanh = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.txtSoPhieu = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.ErrPro = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.grbNoiDungKetQua = New DevExpress.XtraEditors.GroupControl
        Me.ricNoiDung = New System.Windows.Forms.RichTextBox
        Me.ricKetQua = New System.Windows.Forms.RichTextBox
        CType(Me.grbThongTinPhieu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbThongTinPhieu.SuspendLayout()
        CType(Me.dtNgayCsoc.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtNgayCsoc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtNgayLap.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtNgayLap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCongViec.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbNvLap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbKhachHang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDonVi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHoanThanh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSoPhieu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrPro, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grbNoiDungKetQua, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbNoiDungKetQua.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnThoat
        '
        Me.btnThoat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThoat.Image = Global.Accounts.My.Resources.Resources.Exit11
        Me.btnThoat.Location = New System.Drawing.Point(592, 468)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Size = New System.Drawing.Size(80, 32)
        Me.btnThoat.TabIndex = 7
        Me.btnThoat.Text = "&Thoát "
        '
        'btnThem
        '
        Me.btnThem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThem.Image = Global.Accounts.My.Resources.Resources.Add1
        Me.btnThem.Location = New System.Drawing.Point(162, 468)
        Me.btnThem.Name = "btnThem"
        Me.btnThem.Size = New System.Drawing.Size(80, 32)
        Me.btnThem.TabIndex = 2
        Me.btnThem.Text = "&Thêm"
        '
        'btnCap_nhat
        '
        Me.btnCap_nhat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCap_nhat.Image = Global.Accounts.My.Resources.Resources.disk
        Me.btnCap_nhat.Location = New System.Drawing.Point(248, 468)
        Me.btnCap_nhat.Name = "btnCap_nhat"
        Me.btnCap_nhat.Size = New System.Drawing.Size(80, 32)
        Me.btnCap_nhat.TabIndex = 3
        Me.btnCap_nhat.Text = "&Lưu"
        '
        'btnHuy
        '
        Me.btnHuy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHuy.Image = Global.Accounts.My.Resources.Resources.cross
        Me.btnHuy.Location = New System.Drawing.Point(334, 468)
        Me.btnHuy.Name = "btnHuy"
        Me.btnHuy.Size = New System.Drawing.Size(80, 32)
        Me.btnHuy.TabIndex = 4
        Me.btnHuy.Text = "&Hủy"
        '
        'btnSua
        '
        Me.btnSua.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSua.Image = Global.Accounts.My.Resources.Resources.Edit
        Me.btnSua.Location = New System.Drawing.Point(420, 468)
        Me.btnSua.Name = "btnSua"
        Me.btnSua.Size = New System.Drawing.Size(80, 32)
        Me.btnSua.TabIndex = 5
        Me.btnSua.Text = "&Sửa "
        '
        'btnXoa
        '
        Me.btnXoa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnXoa.Image = Global.Accounts.My.Resources.Resources.Delete1
        Me.btnXoa.Location = New System.Drawing.Point(506, 468)
        Me.btnXoa.Name = "btnXoa"
        Me.btnXoa.Size = New System.Drawing.Size(80, 32)
        Me.btnXoa.TabIndex = 6
        Me.btnXoa.Text = "&Xoá "
        '
        'grbThongTinPhieu
        '
        Me.grbThongTinPhieu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbThongTinPhieu.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbThongTinPhieu.AppearanceCaption.Options.UseFont = True
        Me.grbThongTinPhieu.Controls.Add(Me.dtNgayCsoc)
        Me.grbThongTinPhieu.Controls.Add(Me.dtNgayLap)
        Me.grbThongTinPhieu.Controls.Add(Me.labelControl3)
        Me.grbThongTinPhieu.Controls.Add(Me.LabelControl4)
        Me.grbThongTinPhieu.Controls.Add(Me.cmbCongViec)
        Me.grbThongTinPhieu.Controls.Add(Me.cmbNvLap)
        Me.grbThongTinPhieu.Controls.Add(Me.labelControl5)
        Me.grbThongTinPhieu.Controls.Add(Me.cmbKhachHang)
        Me.grbThongTinPhieu.Controls.Add(Me.cmbDonVi)
        Me.grbThongTinPhieu.Controls.Add(Me.labelControl8)
        Me.grbThongTinPhieu.Controls.Add(Me.LabelControl10)
        Me.grbThongTinPhieu.Controls.Add(Me.labelControl7)
        Me.grbThongTinPhieu.Controls.Add(Me.txtHoanThanh)
        Me.grbThongTinPhieu.Controls.Add(Me.LabelControl6)
        Me.grbThongTinPhieu.Controls.Add(Me.txtSoPhieu)
        Me.grbThongTinPhieu.Controls.Add(Me.LabelControl1)
        Me.grbThongTinPhieu.Location = New System.Drawing.Point(12, 12)
        Me.grbThongTinPhieu.Name = "grbThongTinPhieu"
        Me.grbThongTinPhieu.Size = New System.Drawing.Size(660, 130)
        Me.grbThongTinPhieu.TabIndex = 0
        Me.grbThongTinPhieu.Text = "Thông tin phiếu"
        '
        'dtNgayCsoc
        '
        Me.dtNgayCsoc.AllowDrop = True
        Me.dtNgayCsoc.EditValue = Nothing
        Me.dtNgayCsoc.Location = New System.Drawing.Point(540, 73)
        Me.dtNgayCsoc.Name = "dtNgayCsoc"
        Me.dtNgayCsoc.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtNgayCsoc.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.dtNgayCsoc.Size = New System.Drawing.Size(100, 20)
        Me.dtNgayCsoc.TabIndex = 13
        '
        'dtNgayLap
        '
        Me.dtNgayLap.EditValue = Nothing
        Me.dtNgayLap.Location = New System.Drawing.Point(540, 49)
        Me.dtNgayLap.Name = "dtNgayLap"
        Me.dtNgayLap.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtNgayLap.Properties.ReadOnly = True
        Me.dtNgayLap.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.dtNgayLap.Size = New System.Drawing.Size(100, 20)
        Me.dtNgayLap.TabIndex = 11
        '
        'labelControl3
        '
        Me.labelControl3.Location = New System.Drawing.Point(453, 77)
        Me.labelControl3.Name = "labelControl3"
        Me.labelControl3.Size = New System.Drawing.Size(51, 13)
        Me.labelControl3.TabIndex = 12
        Me.labelControl3.Text = "Ngày Csoc"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(453, 53)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(42, 13)
        Me.LabelControl4.TabIndex = 10
        Me.LabelControl4.Text = "Ngày lập"
        '
        'cmbCongViec
        '
        Me.cmbCongViec.Location = New System.Drawing.Point(87, 100)
        Me.cmbCongViec.Name = "cmbCongViec"
        Me.cmbCongViec.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCongViec.Properties.NullText = ""
        Me.cmbCongViec.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbCongViec.Size = New System.Drawing.Size(300, 20)
        Me.cmbCongViec.TabIndex = 7
        '
        'cmbNvLap
        '
        Me.cmbNvLap.Location = New System.Drawing.Point(87, 28)
        Me.cmbNvLap.Name = "cmbNvLap"
        Me.cmbNvLap.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbNvLap.Properties.NullText = ""
        Me.cmbNvLap.Properties.ReadOnly = True
        Me.cmbNvLap.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbNvLap.Size = New System.Drawing.Size(300, 20)
        Me.cmbNvLap.TabIndex = 1
        '
        'labelControl5
        '
        Me.labelControl5.Location = New System.Drawing.Point(20, 32)
        Me.labelControl5.Name = "labelControl5"
        Me.labelControl5.Size = New System.Drawing.Size(30, 13)
        Me.labelControl5.TabIndex = 0
        Me.labelControl5.Text = "NV lập"
        '
        'cmbKhachHang
        '
        Me.cmbKhachHang.Location = New System.Drawing.Point(87, 76)
        Me.cmbKhachHang.Name = "cmbKhachHang"
        Me.cmbKhachHang.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbKhachHang.Properties.NullText = ""
        Me.cmbKhachHang.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbKhachHang.Size = New System.Drawing.Size(300, 20)
        Me.cmbKhachHang.TabIndex = 5
        '
        'cmbDonVi
        '
        Me.cmbDonVi.Location = New System.Drawing.Point(87, 52)
        Me.cmbDonVi.Name = "cmbDonVi"
        Me.cmbDonVi.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDonVi.Properties.NullText = ""
        Me.cmbDonVi.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbDonVi.Size = New System.Drawing.Size(300, 20)
        Me.cmbDonVi.TabIndex = 3
        '
        'labelControl8
        '
        Me.labelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline)
        Me.labelControl8.Location = New System.Drawing.Point(20, 56)
        Me.labelControl8.Name = "labelControl8"
        Me.labelControl8.Size = New System.Drawing.Size(31, 13)
        Me.labelControl8.TabIndex = 2
        Me.labelControl8.Text = "Đơn vị"
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline)
        Me.LabelControl10.Location = New System.Drawing.Point(20, 104)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(47, 13)
        Me.LabelControl10.TabIndex = 6
        Me.LabelControl10.Text = "Công việc"
        '
        'labelControl7
        '
        Me.labelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline)
        Me.labelControl7.Location = New System.Drawing.Point(20, 80)
        Me.labelControl7.Name = "labelControl7"
        Me.labelControl7.Size = New System.Drawing.Size(56, 13)
        Me.labelControl7.TabIndex = 4
        Me.labelControl7.Text = "Khách hàng"
        '
        'txtHoanThanh
        '
        Me.txtHoanThanh.Location = New System.Drawing.Point(540, 97)
        Me.txtHoanThanh.Name = "txtHoanThanh"
        Me.txtHoanThanh.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtHoanThanh.Size = New System.Drawing.Size(100, 20)
        Me.txtHoanThanh.TabIndex = 15
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline)
        Me.LabelControl6.Location = New System.Drawing.Point(453, 101)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(70, 13)
        Me.LabelControl6.TabIndex = 14
        Me.LabelControl6.Text = "% Hoàn thành"
        '
        'txtSoPhieu
        '
        Me.txtSoPhieu.Location = New System.Drawing.Point(540, 25)
        Me.txtSoPhieu.Name = "txtSoPhieu"
        Me.txtSoPhieu.Properties.ReadOnly = True
        Me.txtSoPhieu.Size = New System.Drawing.Size(100, 20)
        Me.txtSoPhieu.TabIndex = 9
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(453, 29)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(41, 13)
        Me.LabelControl1.TabIndex = 8
        Me.LabelControl1.Text = "Số phiếu"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Location = New System.Drawing.Point(8, 25)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(83, 13)
        Me.LabelControl2.TabIndex = 0
        Me.LabelControl2.Text = "Nội dung làm việc"
        '
        'LabelControl9
        '
        Me.LabelControl9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl9.Location = New System.Drawing.Point(8, 196)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl9.TabIndex = 2
        Me.LabelControl9.Text = "Kết quả"
        '
        'ErrPro
        '
        Me.ErrPro.ContainerControl = Me
        '
        'grbNoiDungKetQua
        '
        Me.grbNoiDungKetQua.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbNoiDungKetQua.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbNoiDungKetQua.AppearanceCaption.Options.UseFont = True
        Me.grbNoiDungKetQua.Controls.Add(Me.ricKetQua)
        Me.grbNoiDungKetQua.Controls.Add(Me.ricNoiDung)
        Me.grbNoiDungKetQua.Controls.Add(Me.LabelControl2)
        Me.grbNoiDungKetQua.Controls.Add(Me.LabelControl9)
        Me.grbNoiDungKetQua.Location = New System.Drawing.Point(12, 148)
        Me.grbNoiDungKetQua.Name = "grbNoiDungKetQua"
        Me.grbNoiDungKetQua.Size = New System.Drawing.Size(660, 314)
        Me.grbNoiDungKetQua.TabIndex = 1
        Me.grbNoiDungKetQua.Text = "Nội dung, kết quả"
        '
        'ricNoiDung
        '
        Me.ricNoiDung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ricNoiDung.Location = New System.Drawing.Point(5, 44)
        Me.ricNoiDung.Name = "ricNoiDung"
        Me.ricNoiDung.Size = New System.Drawing.Size(647, 146)
        Me.ricNoiDung.TabIndex = 18
        Me.ricNoiDung.Text = ""
        '
        'ricKetQua
        '
        Me.ricKetQua.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ricKetQua.Location = New System.Drawing.Point(8, 215)
        Me.ricKetQua.Name = "ricKetQua"
        Me.ricKetQua.Size = New System.Drawing.Size(647, 87)
        Me.ricKetQua.TabIndex = 19
        Me.ricKetQua.Text = ""
        '
        'PhieuChamSocKh
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(684, 512)
        Me.Controls.Add(Me.grbNoiDungKetQua)
        Me.Controls.Add(Me.grbThongTinPhieu)
        Me.Controls.Add(Me.btnThoat)
        Me.Controls.Add(Me.btnThem)
        Me.Controls.Add(Me.btnCap_nhat)
        Me.Controls.Add(Me.btnHuy)
        Me.Controls.Add(Me.btnSua)
        Me.Controls.Add(Me.btnXoa)
        Me.Name = "PhieuChamSocKh"
        Me.Text = "Phiếu Chăm Sóc Khách Hàng"
        CType(Me.grbThongTinPhieu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbThongTinPhieu.ResumeLayout(False)
        Me.grbThongTinPhieu.PerformLayout()
        CType(Me.dtNgayCsoc.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtNgayCsoc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtNgayLap.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtNgayLap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCongViec.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNvLap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbKhachHang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDonVi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHoanThanh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSoPhieu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrPro, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grbNoiDungKetQua, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbNoiDungKetQua.ResumeLayout(False)
        Me.grbNoiDungKetQua.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnThoat As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnThem As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCap_nhat As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnHuy As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSua As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnXoa As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents grbThongTinPhieu As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtSoPhieu As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Private WithEvents cmbKhachHang As DevExpress.XtraEditors.LookUpEdit
    Private WithEvents cmbDonVi As DevExpress.XtraEditors.LookUpEdit
    Private WithEvents labelControl8 As DevExpress.XtraEditors.LabelControl
    Private WithEvents labelControl7 As DevExpress.XtraEditors.LabelControl
    Private WithEvents cmbCongViec As DevExpress.XtraEditors.LookUpEdit
    Private WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Private WithEvents cmbNvLap As DevExpress.XtraEditors.LookUpEdit
    Private WithEvents labelControl5 As DevExpress.XtraEditors.LabelControl
    Private WithEvents dtNgayCsoc As DevExpress.XtraEditors.DateEdit
    Private WithEvents dtNgayLap As DevExpress.XtraEditors.DateEdit
    Private WithEvents labelControl3 As DevExpress.XtraEditors.LabelControl
    Private WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtHoanThanh As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Private WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Private WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ErrPro As System.Windows.Forms.ErrorProvider
    Friend WithEvents grbNoiDungKetQua As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ricKetQua As System.Windows.Forms.RichTextBox
    Friend WithEvents ricNoiDung As System.Windows.Forms.RichTextBox
End Class
