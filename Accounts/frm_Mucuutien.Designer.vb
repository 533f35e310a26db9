Partial Class frm_Mucuutien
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

    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ErrPro As System.Windows.Forms.ErrorProvider
	Friend WithEvents btnThoat As DevExpress.XtraEditors.SimpleButton
	Friend WithEvents btnThem As DevExpress.XtraEditors.SimpleButton
	Friend WithEvents btnHuy As DevExpress.XtraEditors.SimpleButton
	Friend WithEvents btnSua As DevExpress.XtraEditors.SimpleButton
	Friend WithEvents btnXoa As DevExpress.XtraEditors.SimpleButton
	Friend WithEvents Grb As System.Windows.Forms.GroupBox
	Friend WithEvents btnCap_nhat As DevExpress.XtraEditors.SimpleButton
	Friend WithEvents Lsv As System.Windows.Forms.DataGrid
	Friend WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
	Friend WithEvents ColId As System.Windows.Forms.DataGridTextBoxColumn
	Friend WithEvents txtTen As System.Windows.Forms.TextBox
	Friend WithEvents txtMa As System.Windows.Forms.TextBox
	Friend WithEvents ColMa As System.Windows.Forms.DataGridTextBoxColumn
	Friend WithEvents ColTen As System.Windows.Forms.DataGridTextBoxColumn

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Grb = New System.Windows.Forms.GroupBox
        Me.txtTen = New System.Windows.Forms.TextBox
        Me.txtMa = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.ErrPro = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.btnThoat = New DevExpress.XtraEditors.SimpleButton
        Me.btnThem = New DevExpress.XtraEditors.SimpleButton
        Me.btnCap_nhat = New DevExpress.XtraEditors.SimpleButton
        Me.btnHuy = New DevExpress.XtraEditors.SimpleButton
        Me.btnSua = New DevExpress.XtraEditors.SimpleButton
        Me.btnXoa = New DevExpress.XtraEditors.SimpleButton
        Me.Lsv = New System.Windows.Forms.DataGrid
        Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle
        Me.ColMa = New System.Windows.Forms.DataGridTextBoxColumn
        Me.ColTen = New System.Windows.Forms.DataGridTextBoxColumn
        Me.ColId = New System.Windows.Forms.DataGridTextBoxColumn
        Me.Grb.SuspendLayout()
        CType(Me.ErrPro, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lsv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Grb
        '
        Me.Grb.Controls.Add(Me.txtTen)
        Me.Grb.Controls.Add(Me.txtMa)
        Me.Grb.Controls.Add(Me.Label2)
        Me.Grb.Controls.Add(Me.Label3)
        Me.Grb.Location = New System.Drawing.Point(2, 4)
        Me.Grb.Name = "Grb"
        Me.Grb.Size = New System.Drawing.Size(286, 82)
        Me.Grb.TabIndex = 0
        Me.Grb.TabStop = False
        '
        'txtTen
        '
        Me.txtTen.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTen.Location = New System.Drawing.Point(56, 43)
        Me.txtTen.Name = "txtTen"
        Me.txtTen.Size = New System.Drawing.Size(216, 23)
        Me.txtTen.TabIndex = 2
        '
        'txtMa
        '
        Me.txtMa.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMa.Location = New System.Drawing.Point(56, 17)
        Me.txtMa.Name = "txtMa"
        Me.txtMa.Size = New System.Drawing.Size(128, 23)
        Me.txtMa.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(20, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 17)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Mã:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 17)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Tên:"
        '
        'ErrPro
        '
        Me.ErrPro.ContainerControl = Me
        '
        'btnThoat
        '
        Me.btnThoat.Location = New System.Drawing.Point(296, 224)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Size = New System.Drawing.Size(88, 34)
        Me.btnThoat.TabIndex = 6
        Me.btnThoat.Text = "&Thoát "
        '
        'btnThem
        '
        Me.btnThem.Location = New System.Drawing.Point(296, 9)
        Me.btnThem.Name = "btnThem"
        Me.btnThem.Size = New System.Drawing.Size(88, 34)
        Me.btnThem.TabIndex = 0
        Me.btnThem.Text = "&Nhập mới "
        '
        'btnCap_nhat
        '
        Me.btnCap_nhat.Location = New System.Drawing.Point(296, 52)
        Me.btnCap_nhat.Name = "btnCap_nhat"
        Me.btnCap_nhat.Size = New System.Drawing.Size(88, 34)
        Me.btnCap_nhat.TabIndex = 4
        Me.btnCap_nhat.Text = "&Cập nhật "
        '
        'btnHuy
        '
        Me.btnHuy.Location = New System.Drawing.Point(296, 95)
        Me.btnHuy.Name = "btnHuy"
        Me.btnHuy.Size = New System.Drawing.Size(88, 34)
        Me.btnHuy.TabIndex = 5
        Me.btnHuy.Text = "&Bỏ qua "
        '
        'btnSua
        '
        Me.btnSua.Location = New System.Drawing.Point(296, 138)
        Me.btnSua.Name = "btnSua"
        Me.btnSua.Size = New System.Drawing.Size(88, 34)
        Me.btnSua.TabIndex = 7
        Me.btnSua.Text = "&Sửa "
        '
        'btnXoa
        '
        Me.btnXoa.Location = New System.Drawing.Point(296, 181)
        Me.btnXoa.Name = "btnXoa"
        Me.btnXoa.Size = New System.Drawing.Size(88, 34)
        Me.btnXoa.TabIndex = 8
        Me.btnXoa.Text = "&Xoá "
        '
        'Lsv
        '
        Me.Lsv.CaptionVisible = False
        Me.Lsv.DataMember = ""
        Me.Lsv.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.Lsv.Location = New System.Drawing.Point(3, 86)
        Me.Lsv.Name = "Lsv"
        Me.Lsv.Size = New System.Drawing.Size(285, 172)
        Me.Lsv.TabIndex = 7
        Me.Lsv.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.DataGridTableStyle1})
        '
        'DataGridTableStyle1
        '
        Me.DataGridTableStyle1.DataGrid = Me.Lsv
        Me.DataGridTableStyle1.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.ColMa, Me.ColTen, Me.ColId})
        Me.DataGridTableStyle1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        '
        'ColMa
        '
        Me.ColMa.Format = ""
        Me.ColMa.FormatInfo = Nothing
        Me.ColMa.HeaderText = "Mã"
        Me.ColMa.MappingName = "Ma"
        Me.ColMa.NullText = ""
        Me.ColMa.Width = 60
        '
        'ColTen
        '
        Me.ColTen.Format = ""
        Me.ColTen.FormatInfo = Nothing
        Me.ColTen.HeaderText = "Mức ưu tiên"
        Me.ColTen.MappingName = "Ten"
        Me.ColTen.NullText = ""
        Me.ColTen.Width = 185
        '
        'ColId
        '
        Me.ColId.Format = ""
        Me.ColId.FormatInfo = Nothing
        Me.ColId.MappingName = "Id"
        Me.ColId.NullText = ""
        Me.ColId.Width = 0
        '
        'Appearance
        '
        Me.Appearance.BackColor = System.Drawing.Color.AliceBlue
        Me.Appearance.Options.UseBackColor = True
        '
        'frm_Mucuutien
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(392, 270)
        Me.Controls.Add(Me.Lsv)
        Me.Controls.Add(Me.btnThoat)
        Me.Controls.Add(Me.Grb)
        Me.Controls.Add(Me.btnThem)
        Me.Controls.Add(Me.btnCap_nhat)
        Me.Controls.Add(Me.btnHuy)
        Me.Controls.Add(Me.btnSua)
        Me.Controls.Add(Me.btnXoa)
        Me.MaximizeBox = False
        Me.Name = "frm_Mucuutien"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Mức độ ưu tiên"
        Me.Grb.ResumeLayout(False)
        Me.Grb.PerformLayout()
        CType(Me.ErrPro, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lsv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
