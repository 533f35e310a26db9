<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCapNhatTSCD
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

    Friend WithEvents txtMats As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTents As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtNguyengia As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtKhauhao As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtGiatriKh As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtGiatriCL As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtGhichu As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtSoluong As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ErrPro As System.Windows.Forms.ErrorProvider
    Friend WithEvents ErrorPro As System.Windows.Forms.ErrorProvider
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents dtpNgaymua As DevExpress.XtraEditors.DateEdit
    Friend WithEvents cmbPhongban As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents btnThoat As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnThem As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCap_nhat As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnHuy As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSua As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnXoa As DevExpress.XtraEditors.SimpleButton
	Friend WithEvents Grb As System.Windows.Forms.GroupBox
	
	
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Me.Grb = New System.Windows.Forms.GroupBox
    Me.cmbPhongban = New DevExpress.XtraEditors.LookUpEdit
    Me.dtpNgaymua = New DevExpress.XtraEditors.DateEdit
    Me.Label12 = New System.Windows.Forms.Label
    Me.TxtSoluong = New DevExpress.XtraEditors.TextEdit
    Me.Label11 = New System.Windows.Forms.Label
    Me.Label10 = New System.Windows.Forms.Label
    Me.txtsothang = New DevExpress.XtraEditors.TextEdit
    Me.Label9 = New System.Windows.Forms.Label
    Me.Label8 = New System.Windows.Forms.Label
    Me.Label7 = New System.Windows.Forms.Label
    Me.Label6 = New System.Windows.Forms.Label
    Me.Label5 = New System.Windows.Forms.Label
    Me.Label4 = New System.Windows.Forms.Label
    Me.Label2 = New System.Windows.Forms.Label
    Me.Label1 = New System.Windows.Forms.Label
    Me.txtGhichu = New DevExpress.XtraEditors.TextEdit
    Me.txtGiatriCL = New DevExpress.XtraEditors.TextEdit
    Me.txtGiatriKh = New DevExpress.XtraEditors.TextEdit
    Me.txtKhauhao = New DevExpress.XtraEditors.TextEdit
    Me.txtNguyengia = New DevExpress.XtraEditors.TextEdit
    Me.txtTents = New DevExpress.XtraEditors.TextEdit
    Me.txtMats = New DevExpress.XtraEditors.TextEdit
    Me.btnThoat = New DevExpress.XtraEditors.SimpleButton
    Me.ErrPro = New System.Windows.Forms.ErrorProvider(Me.components)
    Me.ErrorPro = New System.Windows.Forms.ErrorProvider(Me.components)
    Me.btnThem = New DevExpress.XtraEditors.SimpleButton
    Me.btnCap_nhat = New DevExpress.XtraEditors.SimpleButton
    Me.btnHuy = New DevExpress.XtraEditors.SimpleButton
    Me.btnSua = New DevExpress.XtraEditors.SimpleButton
    Me.btnXoa = New DevExpress.XtraEditors.SimpleButton
    Me.Grb.SuspendLayout()
    CType(Me.cmbPhongban.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.dtpNgaymua.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.dtpNgaymua.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.TxtSoluong.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtsothang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtGhichu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtGiatriCL.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtGiatriKh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtKhauhao.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtNguyengia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtTents.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtMats.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ErrPro, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ErrorPro, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'Grb
    '
    Me.Grb.Controls.Add(Me.cmbPhongban)
    Me.Grb.Controls.Add(Me.dtpNgaymua)
    Me.Grb.Controls.Add(Me.Label12)
    Me.Grb.Controls.Add(Me.TxtSoluong)
    Me.Grb.Controls.Add(Me.Label11)
    Me.Grb.Controls.Add(Me.Label10)
    Me.Grb.Controls.Add(Me.txtsothang)
    Me.Grb.Controls.Add(Me.Label9)
    Me.Grb.Controls.Add(Me.Label8)
    Me.Grb.Controls.Add(Me.Label7)
    Me.Grb.Controls.Add(Me.Label6)
    Me.Grb.Controls.Add(Me.Label5)
    Me.Grb.Controls.Add(Me.Label4)
    Me.Grb.Controls.Add(Me.Label2)
    Me.Grb.Controls.Add(Me.Label1)
    Me.Grb.Controls.Add(Me.txtGhichu)
    Me.Grb.Controls.Add(Me.txtGiatriCL)
    Me.Grb.Controls.Add(Me.txtGiatriKh)
    Me.Grb.Controls.Add(Me.txtKhauhao)
    Me.Grb.Controls.Add(Me.txtNguyengia)
    Me.Grb.Controls.Add(Me.txtTents)
    Me.Grb.Controls.Add(Me.txtMats)
    Me.Grb.Location = New System.Drawing.Point(8, 0)
    Me.Grb.Name = "Grb"
    Me.Grb.Size = New System.Drawing.Size(480, 258)
    Me.Grb.TabIndex = 0
    Me.Grb.TabStop = False
    '
    'cmbPhongban
    '
    Me.cmbPhongban.AllowDrop = True
    Me.cmbPhongban.Location = New System.Drawing.Point(360, 86)
    Me.cmbPhongban.Name = "cmbPhongban"
    Me.cmbPhongban.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.cmbPhongban.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("MaPhong", 15, "Mã phòng"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("TenPhong", 25, "Tên phòng")})
    Me.cmbPhongban.Properties.DisplayMember = "TenPhong"
    Me.cmbPhongban.Properties.NullText = ""
    Me.cmbPhongban.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
    Me.cmbPhongban.Properties.ValueMember = "MaPhong"
    Me.cmbPhongban.Size = New System.Drawing.Size(112, 20)
    Me.cmbPhongban.TabIndex = 7
    '
    'dtpNgaymua
    '
    Me.dtpNgaymua.AllowDrop = True
    Me.dtpNgaymua.EditValue = New Date(2005, 5, 14, 0, 0, 0, 0)
    Me.dtpNgaymua.Location = New System.Drawing.Point(104, 86)
    Me.dtpNgaymua.Name = "dtpNgaymua"
    Me.dtpNgaymua.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    Me.dtpNgaymua.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
    Me.dtpNgaymua.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
    Me.dtpNgaymua.Properties.EditFormat.FormatString = "dd/MM/yyyy"
    Me.dtpNgaymua.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
    Me.dtpNgaymua.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
    Me.dtpNgaymua.Size = New System.Drawing.Size(104, 20)
    Me.dtpNgaymua.TabIndex = 5
    '
    'Label12
    '
    Me.Label12.AutoSize = True
    Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label12.Location = New System.Drawing.Point(8, 86)
    Me.Label12.Name = "Label12"
    Me.Label12.Size = New System.Drawing.Size(70, 16)
    Me.Label12.TabIndex = 4
    Me.Label12.Text = "Ngày mua"
    '
    'TxtSoluong
    '
    Me.TxtSoluong.EditValue = "1"
    Me.TxtSoluong.Location = New System.Drawing.Point(360, 121)
    Me.TxtSoluong.Name = "TxtSoluong"
    Me.TxtSoluong.Size = New System.Drawing.Size(112, 20)
    Me.TxtSoluong.TabIndex = 11
    '
    'Label11
    '
    Me.Label11.AutoSize = True
    Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label11.Location = New System.Drawing.Point(264, 121)
    Me.Label11.Name = "Label11"
    Me.Label11.Size = New System.Drawing.Size(61, 16)
    Me.Label11.TabIndex = 10
    Me.Label11.Text = "Số lượng"
    '
    'Label10
    '
    Me.Label10.AutoSize = True
    Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label10.Location = New System.Drawing.Point(264, 155)
    Me.Label10.Name = "Label10"
    Me.Label10.Size = New System.Drawing.Size(91, 16)
    Me.Label10.TabIndex = 14
    Me.Label10.Text = "KH theo tháng"
    '
    'txtsothang
    '
    Me.txtsothang.EditValue = ""
    Me.txtsothang.Location = New System.Drawing.Point(360, 155)
    Me.txtsothang.Name = "txtsothang"
    Me.txtsothang.Size = New System.Drawing.Size(112, 20)
    Me.txtsothang.TabIndex = 15
    '
    'Label9
    '
    Me.Label9.AutoSize = True
    Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label9.Location = New System.Drawing.Point(8, 224)
    Me.Label9.Name = "Label9"
    Me.Label9.Size = New System.Drawing.Size(52, 16)
    Me.Label9.TabIndex = 20
    Me.Label9.Text = "Ghi chú"
    '
    'Label8
    '
    Me.Label8.AutoSize = True
    Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label8.Location = New System.Drawing.Point(8, 190)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(84, 16)
    Me.Label8.TabIndex = 16
    Me.Label8.Text = "Giá trị còn lại"
    '
    'Label7
    '
    Me.Label7.AutoSize = True
    Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label7.Location = New System.Drawing.Point(264, 190)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(82, 16)
    Me.Label7.TabIndex = 18
    Me.Label7.Text = "Giá trị đã KH"
    '
    'Label6
    '
    Me.Label6.AutoSize = True
    Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label6.Location = New System.Drawing.Point(8, 155)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(72, 16)
    Me.Label6.TabIndex = 12
    Me.Label6.Text = "Tỷ lệ KH/T"
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label5.Location = New System.Drawing.Point(8, 121)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(77, 16)
    Me.Label5.TabIndex = 8
    Me.Label5.Text = "Nguyên giá"
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label4.Location = New System.Drawing.Point(264, 86)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(88, 16)
    Me.Label4.TabIndex = 6
    Me.Label4.Text = "P. Sử dụng (*)"
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label2.Location = New System.Drawing.Point(8, 52)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(90, 16)
    Me.Label2.TabIndex = 2
    Me.Label2.Text = "Tên tài sản (*)"
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.Location = New System.Drawing.Point(8, 17)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(85, 16)
    Me.Label1.TabIndex = 0
    Me.Label1.Text = "Mã tài sản (*)"
    '
    'txtGhichu
    '
    Me.txtGhichu.EditValue = ""
    Me.txtGhichu.Location = New System.Drawing.Point(104, 224)
    Me.txtGhichu.Name = "txtGhichu"
    Me.txtGhichu.Size = New System.Drawing.Size(368, 20)
    Me.txtGhichu.TabIndex = 21
    '
    'txtGiatriCL
    '
    Me.txtGiatriCL.EditValue = ""
    Me.txtGiatriCL.Location = New System.Drawing.Point(104, 190)
    Me.txtGiatriCL.Name = "txtGiatriCL"
    Me.txtGiatriCL.Size = New System.Drawing.Size(104, 20)
    Me.txtGiatriCL.TabIndex = 17
    '
    'txtGiatriKh
    '
    Me.txtGiatriKh.EditValue = ""
    Me.txtGiatriKh.Location = New System.Drawing.Point(360, 190)
    Me.txtGiatriKh.Name = "txtGiatriKh"
    Me.txtGiatriKh.Size = New System.Drawing.Size(112, 20)
    Me.txtGiatriKh.TabIndex = 19
    '
    'txtKhauhao
    '
    Me.txtKhauhao.EditValue = ""
    Me.txtKhauhao.Location = New System.Drawing.Point(104, 155)
    Me.txtKhauhao.Name = "txtKhauhao"
    Me.txtKhauhao.Size = New System.Drawing.Size(104, 20)
    Me.txtKhauhao.TabIndex = 13
    '
    'txtNguyengia
    '
    Me.txtNguyengia.EditValue = ""
    Me.txtNguyengia.Location = New System.Drawing.Point(104, 121)
    Me.txtNguyengia.Name = "txtNguyengia"
    Me.txtNguyengia.Size = New System.Drawing.Size(104, 20)
    Me.txtNguyengia.TabIndex = 9
    '
    'txtTents
    '
    Me.txtTents.EditValue = ""
    Me.txtTents.Location = New System.Drawing.Point(104, 52)
    Me.txtTents.Name = "txtTents"
    Me.txtTents.Size = New System.Drawing.Size(368, 20)
    Me.txtTents.TabIndex = 3
    '
    'txtMats
    '
    Me.txtMats.EditValue = ""
    Me.txtMats.Location = New System.Drawing.Point(104, 17)
    Me.txtMats.Name = "txtMats"
    Me.txtMats.Size = New System.Drawing.Size(104, 20)
    Me.txtMats.TabIndex = 1
    '
    'btnThoat
    '
    Me.btnThoat.Image = Global.Accounts.My.Resources.Resources.Exit11
    Me.btnThoat.Location = New System.Drawing.Point(413, 268)
    Me.btnThoat.Name = "btnThoat"
    Me.btnThoat.Size = New System.Drawing.Size(80, 32)
    Me.btnThoat.TabIndex = 6
    Me.btnThoat.Text = "&Thoát "
    '
    'ErrPro
    '
    Me.ErrPro.ContainerControl = Me
    '
    'ErrorPro
    '
    Me.ErrorPro.ContainerControl = Me
    '
    'btnThem
    '
    Me.btnThem.Image = Global.Accounts.My.Resources.Resources.Add1
    Me.btnThem.Location = New System.Drawing.Point(3, 268)
    Me.btnThem.Name = "btnThem"
    Me.btnThem.Size = New System.Drawing.Size(80, 32)
    Me.btnThem.TabIndex = 1
    Me.btnThem.Text = "&Thêm"
    '
    'btnCap_nhat
    '
    Me.btnCap_nhat.Image = Global.Accounts.My.Resources.Resources.disk
    Me.btnCap_nhat.Location = New System.Drawing.Point(85, 268)
    Me.btnCap_nhat.Name = "btnCap_nhat"
    Me.btnCap_nhat.Size = New System.Drawing.Size(80, 32)
    Me.btnCap_nhat.TabIndex = 2
    Me.btnCap_nhat.Text = "&Lưu"
    '
    'btnHuy
    '
    Me.btnHuy.Image = Global.Accounts.My.Resources.Resources.cross
    Me.btnHuy.Location = New System.Drawing.Point(167, 268)
    Me.btnHuy.Name = "btnHuy"
    Me.btnHuy.Size = New System.Drawing.Size(80, 32)
    Me.btnHuy.TabIndex = 3
    Me.btnHuy.Text = "&Hủy"
    '
    'btnSua
    '
    Me.btnSua.Image = Global.Accounts.My.Resources.Resources.Edit
    Me.btnSua.Location = New System.Drawing.Point(249, 268)
    Me.btnSua.Name = "btnSua"
    Me.btnSua.Size = New System.Drawing.Size(80, 32)
    Me.btnSua.TabIndex = 4
    Me.btnSua.Text = "&Sửa"
    '
    'btnXoa
    '
    Me.btnXoa.Image = Global.Accounts.My.Resources.Resources.Delete1
    Me.btnXoa.Location = New System.Drawing.Point(331, 268)
    Me.btnXoa.Name = "btnXoa"
    Me.btnXoa.Size = New System.Drawing.Size(80, 32)
    Me.btnXoa.TabIndex = 5
    Me.btnXoa.Text = "&Xoá "
    '
    'Appearance
    '
    Me.Appearance.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
    Me.Appearance.Options.UseBackColor = True
    '
    'frmCapNhatTSCD
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.ClientSize = New System.Drawing.Size(496, 309)
    Me.Controls.Add(Me.btnThem)
    Me.Controls.Add(Me.btnCap_nhat)
    Me.Controls.Add(Me.btnHuy)
    Me.Controls.Add(Me.btnSua)
    Me.Controls.Add(Me.btnXoa)
    Me.Controls.Add(Me.Grb)
    Me.Controls.Add(Me.btnThoat)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.KeyPreview = True
    Me.MaximizeBox = False
    Me.Name = "frmCapNhatTSCD"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "CẬP NHẬT TÀI SẢN CỐ ĐỊNH"
    Me.Grb.ResumeLayout(False)
    Me.Grb.PerformLayout()
    CType(Me.cmbPhongban.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.dtpNgaymua.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.dtpNgaymua.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.TxtSoluong.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtsothang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtGhichu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtGiatriCL.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtGiatriKh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtKhauhao.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtNguyengia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtTents.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtMats.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ErrPro, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ErrorPro, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents txtsothang As DevExpress.XtraEditors.TextEdit

End Class
