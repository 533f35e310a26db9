<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSanPham_ThemNhanh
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
        Me.Grb = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Txtmota = New System.Windows.Forms.TextBox
        Me.Txtmavach = New System.Windows.Forms.TextBox
        Me.CmbManhom = New DevExpress.XtraEditors.LookUpEdit
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtMahanghoa = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtDonVT = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtTensp = New System.Windows.Forms.TextBox
        Me.cmbBaohanh = New DevExpress.XtraEditors.LookUpEdit
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtMasp = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnThoat = New DevExpress.XtraEditors.SimpleButton
        Me.btnCap_nhat = New DevExpress.XtraEditors.SimpleButton
        Me.Errpro = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.btnThem = New DevExpress.XtraEditors.SimpleButton
        Me.Grb.SuspendLayout()
        CType(Me.CmbManhom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBaohanh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Errpro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Grb
        '
        Me.Grb.Controls.Add(Me.Label6)
        Me.Grb.Controls.Add(Me.Txtmota)
        Me.Grb.Controls.Add(Me.Txtmavach)
        Me.Grb.Controls.Add(Me.CmbManhom)
        Me.Grb.Controls.Add(Me.Label7)
        Me.Grb.Controls.Add(Me.txtMahanghoa)
        Me.Grb.Controls.Add(Me.Label9)
        Me.Grb.Controls.Add(Me.TxtDonVT)
        Me.Grb.Controls.Add(Me.Label1)
        Me.Grb.Controls.Add(Me.TxtTensp)
        Me.Grb.Controls.Add(Me.cmbBaohanh)
        Me.Grb.Controls.Add(Me.Label5)
        Me.Grb.Controls.Add(Me.Label4)
        Me.Grb.Controls.Add(Me.Label3)
        Me.Grb.Controls.Add(Me.TxtMasp)
        Me.Grb.Controls.Add(Me.Label2)
        Me.Grb.Location = New System.Drawing.Point(12, 12)
        Me.Grb.Name = "Grb"
        Me.Grb.Size = New System.Drawing.Size(447, 189)
        Me.Grb.TabIndex = 1
        Me.Grb.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(23, 151)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 16)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "Mô tả"
        '
        'Txtmota
        '
        Me.Txtmota.AllowDrop = True
        Me.Txtmota.CausesValidation = False
        Me.Txtmota.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtmota.ForeColor = System.Drawing.Color.Black
        Me.Txtmota.Location = New System.Drawing.Point(109, 149)
        Me.Txtmota.Multiline = True
        Me.Txtmota.Name = "Txtmota"
        Me.Txtmota.Size = New System.Drawing.Size(300, 20)
        Me.Txtmota.TabIndex = 20
        '
        'Txtmavach
        '
        Me.Txtmavach.Location = New System.Drawing.Point(253, 123)
        Me.Txtmavach.Name = "Txtmavach"
        Me.Txtmavach.Size = New System.Drawing.Size(156, 20)
        Me.Txtmavach.TabIndex = 10
        '
        'CmbManhom
        '
        Me.CmbManhom.AllowDrop = True
        Me.CmbManhom.Location = New System.Drawing.Point(109, 19)
        Me.CmbManhom.Name = "CmbManhom"
        Me.CmbManhom.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbManhom.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CmbManhom.Properties.Appearance.Options.UseFont = True
        Me.CmbManhom.Properties.Appearance.Options.UseForeColor = True
        Me.CmbManhom.Properties.AutoHeight = False
        Me.CmbManhom.Properties.AutoSearchColumnIndex = 1
        Me.CmbManhom.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CmbManhom.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Manhom", 45, "Mã nhóm"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Tennhom", 75, "Tên nhóm")})
        Me.CmbManhom.Properties.NullText = ""
        Me.CmbManhom.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.CmbManhom.Size = New System.Drawing.Size(300, 20)
        Me.CmbManhom.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(181, 47)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(66, 16)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Mã SP (*)"
        '
        'txtMahanghoa
        '
        Me.txtMahanghoa.AllowDrop = True
        Me.txtMahanghoa.CausesValidation = False
        Me.txtMahanghoa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMahanghoa.ForeColor = System.Drawing.Color.Black
        Me.txtMahanghoa.Location = New System.Drawing.Point(253, 45)
        Me.txtMahanghoa.Multiline = True
        Me.txtMahanghoa.Name = "txtMahanghoa"
        Me.txtMahanghoa.Size = New System.Drawing.Size(156, 20)
        Me.txtMahanghoa.TabIndex = 8
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(185, 125)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(55, 16)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "Mã vạch"
        '
        'TxtDonVT
        '
        Me.TxtDonVT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDonVT.ForeColor = System.Drawing.Color.Black
        Me.TxtDonVT.Location = New System.Drawing.Point(109, 97)
        Me.TxtDonVT.Multiline = True
        Me.TxtDonVT.Name = "TxtDonVT"
        Me.TxtDonVT.Size = New System.Drawing.Size(300, 20)
        Me.TxtDonVT.TabIndex = 12
        Me.TxtDonVT.WordWrap = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Enabled = False
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(23, 125)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 16)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Bảo hành"
        '
        'TxtTensp
        '
        Me.TxtTensp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTensp.ForeColor = System.Drawing.Color.Black
        Me.TxtTensp.Location = New System.Drawing.Point(109, 71)
        Me.TxtTensp.Multiline = True
        Me.TxtTensp.Name = "TxtTensp"
        Me.TxtTensp.Size = New System.Drawing.Size(300, 20)
        Me.TxtTensp.TabIndex = 6
        '
        'cmbBaohanh
        '
        Me.cmbBaohanh.AllowDrop = True
        Me.cmbBaohanh.Location = New System.Drawing.Point(109, 123)
        Me.cmbBaohanh.Name = "cmbBaohanh"
        Me.cmbBaohanh.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBaohanh.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.cmbBaohanh.Properties.Appearance.Options.UseFont = True
        Me.cmbBaohanh.Properties.Appearance.Options.UseForeColor = True
        Me.cmbBaohanh.Properties.AutoHeight = False
        Me.cmbBaohanh.Properties.AutoSearchColumnIndex = 1
        Me.cmbBaohanh.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBaohanh.Properties.NullText = ""
        Me.cmbBaohanh.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbBaohanh.Size = New System.Drawing.Size(66, 20)
        Me.cmbBaohanh.TabIndex = 18
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(23, 99)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 16)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Đơn vị tính"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(23, 73)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 16)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Tên SP (*)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(23, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 16)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Nhóm SP (*)"
        '
        'TxtMasp
        '
        Me.TxtMasp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMasp.ForeColor = System.Drawing.Color.Black
        Me.TxtMasp.Location = New System.Drawing.Point(109, 45)
        Me.TxtMasp.Multiline = True
        Me.TxtMasp.Name = "TxtMasp"
        Me.TxtMasp.ReadOnly = True
        Me.TxtMasp.Size = New System.Drawing.Size(66, 20)
        Me.TxtMasp.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(23, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 17)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "ID (*)"
        '
        'btnThoat
        '
        Me.btnThoat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThoat.Image = My.Resources.Resources.Exit11
        Me.btnThoat.Location = New System.Drawing.Point(379, 218)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Size = New System.Drawing.Size(80, 32)
        Me.btnThoat.TabIndex = 20
        Me.btnThoat.Text = "&Thoát "
        '
        'btnCap_nhat
        '
        Me.btnCap_nhat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCap_nhat.Image = My.Resources.Resources.disk
        Me.btnCap_nhat.Location = New System.Drawing.Point(293, 218)
        Me.btnCap_nhat.Name = "btnCap_nhat"
        Me.btnCap_nhat.Size = New System.Drawing.Size(80, 32)
        Me.btnCap_nhat.TabIndex = 19
        Me.btnCap_nhat.Text = "&Lưu"
        '
        'Errpro
        '
        Me.Errpro.ContainerControl = Me
        '
        'btnThem
        '
        Me.btnThem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThem.Image = My.Resources.Resources.Add1
        Me.btnThem.Location = New System.Drawing.Point(207, 218)
        Me.btnThem.Name = "btnThem"
        Me.btnThem.Size = New System.Drawing.Size(80, 32)
        Me.btnThem.TabIndex = 21
        Me.btnThem.Text = "&Thêm"
        '
        'frmSanPham_ThemNhanh
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(484, 262)
        Me.Controls.Add(Me.btnThem)
        Me.Controls.Add(Me.btnThoat)
        Me.Controls.Add(Me.btnCap_nhat)
        Me.Controls.Add(Me.Grb)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.Name = "frmSanPham_ThemNhanh"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DANH MỤC SẢN PHẨM"
        Me.Grb.ResumeLayout(False)
        Me.Grb.PerformLayout()
        CType(Me.CmbManhom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBaohanh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Errpro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Grb As System.Windows.Forms.GroupBox
    Friend WithEvents Txtmavach As System.Windows.Forms.TextBox
    Friend WithEvents CmbManhom As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtMahanghoa As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtDonVT As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtTensp As System.Windows.Forms.TextBox
    Friend WithEvents cmbBaohanh As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtMasp As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnThoat As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCap_nhat As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Txtmota As System.Windows.Forms.TextBox
    Friend WithEvents Errpro As System.Windows.Forms.ErrorProvider
    Friend WithEvents btnThem As DevExpress.XtraEditors.SimpleButton
End Class
