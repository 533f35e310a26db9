<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDonVi_ThemNhanh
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
        Me.chkcopy = New System.Windows.Forms.CheckBox
        Me.chk_ncc = New DevExpress.XtraEditors.CheckEdit
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtTenvt = New System.Windows.Forms.TextBox
        Me.TxtEmail = New System.Windows.Forms.TextBox
        Me.TxtTel = New System.Windows.Forms.TextBox
        Me.TxtDiaChi = New System.Windows.Forms.TextBox
        Me.txtTen = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtMa = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.cmbCapkh = New DevExpress.XtraEditors.LookUpEdit
        Me.btnCap_nhat = New DevExpress.XtraEditors.SimpleButton
        Me.btnThoat = New DevExpress.XtraEditors.SimpleButton
        Me.ErrPro = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.btnThem = New DevExpress.XtraEditors.SimpleButton
        Me.Label12 = New System.Windows.Forms.Label
        Me.DtpNgay = New DevExpress.XtraEditors.DateEdit
        Me.Grb.SuspendLayout()
        CType(Me.chk_ncc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCapkh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrPro, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtpNgay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtpNgay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Grb
        '
        Me.Grb.Controls.Add(Me.Label12)
        Me.Grb.Controls.Add(Me.DtpNgay)
        Me.Grb.Controls.Add(Me.chkcopy)
        Me.Grb.Controls.Add(Me.chk_ncc)
        Me.Grb.Controls.Add(Me.Label7)
        Me.Grb.Controls.Add(Me.txtTenvt)
        Me.Grb.Controls.Add(Me.TxtEmail)
        Me.Grb.Controls.Add(Me.TxtTel)
        Me.Grb.Controls.Add(Me.TxtDiaChi)
        Me.Grb.Controls.Add(Me.txtTen)
        Me.Grb.Controls.Add(Me.Label6)
        Me.Grb.Controls.Add(Me.Label4)
        Me.Grb.Controls.Add(Me.Label1)
        Me.Grb.Controls.Add(Me.Label3)
        Me.Grb.Controls.Add(Me.Label2)
        Me.Grb.Controls.Add(Me.txtMa)
        Me.Grb.Controls.Add(Me.Label9)
        Me.Grb.Controls.Add(Me.cmbCapkh)
        Me.Grb.Location = New System.Drawing.Point(12, 12)
        Me.Grb.Name = "Grb"
        Me.Grb.Size = New System.Drawing.Size(460, 247)
        Me.Grb.TabIndex = 0
        Me.Grb.TabStop = False
        '
        'chkcopy
        '
        Me.chkcopy.AutoSize = True
        Me.chkcopy.Checked = True
        Me.chkcopy.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkcopy.Location = New System.Drawing.Point(243, 213)
        Me.chkcopy.Name = "chkcopy"
        Me.chkcopy.Size = New System.Drawing.Size(170, 17)
        Me.chkcopy.TabIndex = 25
        Me.chkcopy.Text = "Lấy đơn vị làm người giao dịch"
        '
        'chk_ncc
        '
        Me.chk_ncc.Location = New System.Drawing.Point(116, 210)
        Me.chk_ncc.Name = "chk_ncc"
        Me.chk_ncc.Properties.Caption = "Nhà cung cấp"
        Me.chk_ncc.Size = New System.Drawing.Size(94, 19)
        Me.chk_ncc.TabIndex = 20
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(171, 28)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(81, 15)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Tên viết tắt (*)"
        '
        'txtTenvt
        '
        Me.txtTenvt.Location = New System.Drawing.Point(257, 25)
        Me.txtTenvt.Name = "txtTenvt"
        Me.txtTenvt.Size = New System.Drawing.Size(180, 20)
        Me.txtTenvt.TabIndex = 3
        '
        'TxtEmail
        '
        Me.TxtEmail.Location = New System.Drawing.Point(117, 125)
        Me.TxtEmail.Name = "TxtEmail"
        Me.TxtEmail.Size = New System.Drawing.Size(320, 20)
        Me.TxtEmail.TabIndex = 11
        '
        'TxtTel
        '
        Me.TxtTel.Location = New System.Drawing.Point(117, 100)
        Me.TxtTel.Name = "TxtTel"
        Me.TxtTel.Size = New System.Drawing.Size(320, 20)
        Me.TxtTel.TabIndex = 9
        '
        'TxtDiaChi
        '
        Me.TxtDiaChi.Location = New System.Drawing.Point(117, 75)
        Me.TxtDiaChi.Name = "TxtDiaChi"
        Me.TxtDiaChi.Size = New System.Drawing.Size(320, 20)
        Me.TxtDiaChi.TabIndex = 7
        '
        'txtTen
        '
        Me.txtTen.Location = New System.Drawing.Point(117, 50)
        Me.txtTen.Name = "txtTen"
        Me.txtTen.Size = New System.Drawing.Size(320, 20)
        Me.txtTen.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(24, 128)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(68, 14)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Mã số thuế"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(24, 103)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 14)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Điện thoại"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(24, 78)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 14)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Địa chỉ"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(24, 53)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 14)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Tên đơn vị (*)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(24, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 14)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Mã đơn vị"
        '
        'txtMa
        '
        Me.txtMa.Enabled = False
        Me.txtMa.Location = New System.Drawing.Point(117, 25)
        Me.txtMa.Name = "txtMa"
        Me.txtMa.Size = New System.Drawing.Size(50, 20)
        Me.txtMa.TabIndex = 1
        Me.txtMa.Text = "00"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(24, 154)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(46, 14)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "Cấp KH"
        '
        'cmbCapkh
        '
        Me.cmbCapkh.Location = New System.Drawing.Point(117, 150)
        Me.cmbCapkh.Name = "cmbCapkh"
        Me.cmbCapkh.Properties.AutoHeight = False
        Me.cmbCapkh.Properties.AutoSearchColumnIndex = 1
        Me.cmbCapkh.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCapkh.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Macap", "Mã cấp", 30, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Default), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Tencap", 70, "Tên cấp")})
        Me.cmbCapkh.Properties.NullText = ""
        Me.cmbCapkh.Properties.PopupWidth = 200
        Me.cmbCapkh.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbCapkh.Size = New System.Drawing.Size(320, 22)
        Me.cmbCapkh.TabIndex = 13
        '
        'btnCap_nhat
        '
        Me.btnCap_nhat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCap_nhat.Image = My.Resources.Resources.disk
        Me.btnCap_nhat.Location = New System.Drawing.Point(306, 265)
        Me.btnCap_nhat.Name = "btnCap_nhat"
        Me.btnCap_nhat.Size = New System.Drawing.Size(80, 32)
        Me.btnCap_nhat.TabIndex = 1
        Me.btnCap_nhat.Text = "&Lưu"
        '
        'btnThoat
        '
        Me.btnThoat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThoat.Image = My.Resources.Resources.Exit11
        Me.btnThoat.Location = New System.Drawing.Point(392, 265)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Size = New System.Drawing.Size(80, 32)
        Me.btnThoat.TabIndex = 2
        Me.btnThoat.Text = "&Thoát "
        '
        'ErrPro
        '
        Me.ErrPro.ContainerControl = Me
        '
        'btnThem
        '
        Me.btnThem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThem.Image = My.Resources.Resources.Add1
        Me.btnThem.Location = New System.Drawing.Point(220, 265)
        Me.btnThem.Name = "btnThem"
        Me.btnThem.Size = New System.Drawing.Size(80, 32)
        Me.btnThem.TabIndex = 4
        Me.btnThem.Text = "&Thêm"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(25, 185)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(89, 14)
        Me.Label12.TabIndex = 28
        Me.Label12.Text = "Ngày thành lập"
        '
        'DtpNgay
        '
        Me.DtpNgay.EditValue = Nothing
        Me.DtpNgay.Location = New System.Drawing.Point(118, 178)
        Me.DtpNgay.Name = "DtpNgay"
        Me.DtpNgay.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpNgay.Properties.Appearance.Options.UseFont = True
        Me.DtpNgay.Properties.AutoHeight = False
        Me.DtpNgay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DtpNgay.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.DtpNgay.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DtpNgay.Properties.EditFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
        Me.DtpNgay.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DtpNgay.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.DtpNgay.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.DtpNgay.Size = New System.Drawing.Size(136, 24)
        Me.DtpNgay.TabIndex = 27
        Me.DtpNgay.Tag = "Ngay"
        '
        'frmDonVi_ThemNhanh
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(484, 309)
        Me.Controls.Add(Me.btnThem)
        Me.Controls.Add(Me.btnCap_nhat)
        Me.Controls.Add(Me.Grb)
        Me.Controls.Add(Me.btnThoat)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmDonVi_ThemNhanh"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DANH MỤC ĐƠN VỊ GIAO DỊCH"
        Me.Grb.ResumeLayout(False)
        Me.Grb.PerformLayout()
        CType(Me.chk_ncc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCapkh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrPro, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtpNgay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtpNgay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Grb As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtTenvt As System.Windows.Forms.TextBox
    Friend WithEvents TxtEmail As System.Windows.Forms.TextBox
    Friend WithEvents TxtTel As System.Windows.Forms.TextBox
    Friend WithEvents TxtDiaChi As System.Windows.Forms.TextBox
    Friend WithEvents txtTen As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtMa As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmbCapkh As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents btnCap_nhat As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnThoat As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ErrPro As System.Windows.Forms.ErrorProvider
    Friend WithEvents btnThem As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chk_ncc As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkcopy As System.Windows.Forms.CheckBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents DtpNgay As DevExpress.XtraEditors.DateEdit
End Class
