Partial Class FRM_QLDTHANGNGAY
    Inherits frm_base

    'Overrides dispose to clean up the component list.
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
    Friend WithEvents txtThutienmat As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TxtChitienmat As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtthunganhang As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtchinganhang As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtXuatbanle As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtdoanhthuBaohanh As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTienlinhkienBH As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtLailinhkien As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txttiencong As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Grou_thuchi As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents date_tungay As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Date_denngay As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TxtNhaphang As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtdoanhthuBaohanh2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BtnXem As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtThutienmat = New DevExpress.XtraEditors.TextEdit
        Me.TxtChitienmat = New DevExpress.XtraEditors.TextEdit
        Me.txtthunganhang = New DevExpress.XtraEditors.TextEdit
        Me.txtchinganhang = New DevExpress.XtraEditors.TextEdit
        Me.TxtNhaphang = New DevExpress.XtraEditors.TextEdit
        Me.txtdoanhthuBaohanh = New DevExpress.XtraEditors.TextEdit
        Me.txtXuatbanle = New DevExpress.XtraEditors.TextEdit
        Me.txtTienlinhkienBH = New DevExpress.XtraEditors.TextEdit
        Me.txtLailinhkien = New DevExpress.XtraEditors.TextEdit
        Me.txttiencong = New DevExpress.XtraEditors.TextEdit
        Me.Grou_thuchi = New System.Windows.Forms.GroupBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtdoanhthuBaohanh2 = New DevExpress.XtraEditors.TextEdit
        Me.Label13 = New System.Windows.Forms.Label
        Me.date_tungay = New DevExpress.XtraEditors.DateEdit
        Me.Label6 = New System.Windows.Forms.Label
        Me.Date_denngay = New DevExpress.XtraEditors.DateEdit
        Me.Label1 = New System.Windows.Forms.Label
        Me.BtnXem = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        CType(Me.txtThutienmat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtChitienmat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtthunganhang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtchinganhang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtNhaphang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtdoanhthuBaohanh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtXuatbanle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTienlinhkienBH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLailinhkien.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txttiencong.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Grou_thuchi.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.txtdoanhthuBaohanh2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date_tungay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date_tungay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Date_denngay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Date_denngay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtThutienmat
        '
        Me.txtThutienmat.EditValue = ""
        Me.txtThutienmat.Location = New System.Drawing.Point(168, 26)
        Me.txtThutienmat.Name = "txtThutienmat"
        Me.txtThutienmat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtThutienmat.Size = New System.Drawing.Size(200, 20)
        Me.txtThutienmat.TabIndex = 1
        '
        'TxtChitienmat
        '
        Me.TxtChitienmat.EditValue = ""
        Me.TxtChitienmat.Location = New System.Drawing.Point(168, 60)
        Me.TxtChitienmat.Name = "TxtChitienmat"
        Me.TxtChitienmat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtChitienmat.Size = New System.Drawing.Size(200, 20)
        Me.TxtChitienmat.TabIndex = 4
        '
        'txtthunganhang
        '
        Me.txtthunganhang.EditValue = ""
        Me.txtthunganhang.Location = New System.Drawing.Point(168, 95)
        Me.txtthunganhang.Name = "txtthunganhang"
        Me.txtthunganhang.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtthunganhang.Size = New System.Drawing.Size(200, 20)
        Me.txtthunganhang.TabIndex = 7
        '
        'txtchinganhang
        '
        Me.txtchinganhang.EditValue = ""
        Me.txtchinganhang.Location = New System.Drawing.Point(168, 129)
        Me.txtchinganhang.Name = "txtchinganhang"
        Me.txtchinganhang.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtchinganhang.Size = New System.Drawing.Size(200, 20)
        Me.txtchinganhang.TabIndex = 10
        '
        'TxtNhaphang
        '
        Me.TxtNhaphang.EditValue = ""
        Me.TxtNhaphang.Location = New System.Drawing.Point(168, 26)
        Me.TxtNhaphang.Name = "TxtNhaphang"
        Me.TxtNhaphang.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtNhaphang.Size = New System.Drawing.Size(200, 20)
        Me.TxtNhaphang.TabIndex = 1
        '
        'txtdoanhthuBaohanh
        '
        Me.txtdoanhthuBaohanh.EditValue = ""
        Me.txtdoanhthuBaohanh.Location = New System.Drawing.Point(168, 146)
        Me.txtdoanhthuBaohanh.Name = "txtdoanhthuBaohanh"
        Me.txtdoanhthuBaohanh.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtdoanhthuBaohanh.Size = New System.Drawing.Size(200, 20)
        Me.txtdoanhthuBaohanh.TabIndex = 0
        '
        'txtXuatbanle
        '
        Me.txtXuatbanle.EditValue = ""
        Me.txtXuatbanle.Location = New System.Drawing.Point(168, 60)
        Me.txtXuatbanle.Name = "txtXuatbanle"
        Me.txtXuatbanle.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtXuatbanle.Size = New System.Drawing.Size(200, 20)
        Me.txtXuatbanle.TabIndex = 3
        '
        'txtTienlinhkienBH
        '
        Me.txtTienlinhkienBH.EditValue = ""
        Me.txtTienlinhkienBH.Location = New System.Drawing.Point(168, 60)
        Me.txtTienlinhkienBH.Name = "txtTienlinhkienBH"
        Me.txtTienlinhkienBH.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTienlinhkienBH.Size = New System.Drawing.Size(200, 20)
        Me.txtTienlinhkienBH.TabIndex = 0
        '
        'txtLailinhkien
        '
        Me.txtLailinhkien.EditValue = ""
        Me.txtLailinhkien.Location = New System.Drawing.Point(168, 95)
        Me.txtLailinhkien.Name = "txtLailinhkien"
        Me.txtLailinhkien.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtLailinhkien.Size = New System.Drawing.Size(200, 20)
        Me.txtLailinhkien.TabIndex = 0
        '
        'txttiencong
        '
        Me.txttiencong.EditValue = ""
        Me.txttiencong.Location = New System.Drawing.Point(168, 129)
        Me.txttiencong.Name = "txttiencong"
        Me.txttiencong.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txttiencong.Size = New System.Drawing.Size(200, 20)
        Me.txttiencong.TabIndex = 0
        '
        'Grou_thuchi
        '
        Me.Grou_thuchi.Controls.Add(Me.Label14)
        Me.Grou_thuchi.Controls.Add(Me.TxtChitienmat)
        Me.Grou_thuchi.Controls.Add(Me.txtThutienmat)
        Me.Grou_thuchi.Controls.Add(Me.txtthunganhang)
        Me.Grou_thuchi.Controls.Add(Me.txtchinganhang)
        Me.Grou_thuchi.Controls.Add(Me.Label2)
        Me.Grou_thuchi.Controls.Add(Me.Label3)
        Me.Grou_thuchi.Controls.Add(Me.Label4)
        Me.Grou_thuchi.Controls.Add(Me.Label5)
        Me.Grou_thuchi.Controls.Add(Me.Label15)
        Me.Grou_thuchi.Controls.Add(Me.Label16)
        Me.Grou_thuchi.Controls.Add(Me.Label17)
        Me.Grou_thuchi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grou_thuchi.ForeColor = System.Drawing.Color.Red
        Me.Grou_thuchi.Location = New System.Drawing.Point(16, 49)
        Me.Grou_thuchi.Name = "Grou_thuchi"
        Me.Grou_thuchi.Size = New System.Drawing.Size(416, 163)
        Me.Grou_thuchi.TabIndex = 5
        Me.Grou_thuchi.TabStop = False
        Me.Grou_thuchi.Text = "Thu chi hàng ngày"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(368, 26)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(39, 18)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "VNĐ"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(64, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(93, 18)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Thu tiền mặt:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(67, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 18)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Chi tiền mặt:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(70, 95)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(87, 18)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Thu tiền gửi:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(73, 129)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(84, 18)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Chi tiền gửi:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(368, 60)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(39, 18)
        Me.Label15.TabIndex = 5
        Me.Label15.Text = "VNĐ"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(368, 95)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(39, 18)
        Me.Label16.TabIndex = 8
        Me.Label16.Text = "VNĐ"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(368, 129)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(39, 18)
        Me.Label17.TabIndex = 11
        Me.Label17.Text = "VNĐ"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TxtNhaphang)
        Me.GroupBox2.Controls.Add(Me.txtXuatbanle)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Red
        Me.GroupBox2.Location = New System.Drawing.Point(16, 223)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(416, 93)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Xuất nhập hàng ngày"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(74, 26)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(83, 18)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Nhập hàng:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(51, 60)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(106, 18)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Xuất bán hàng:"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(56, 146)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(104, 26)
        Me.Label9.TabIndex = 42
        Me.Label9.Text = "DS bảo hành:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtTienlinhkienBH)
        Me.GroupBox3.Controls.Add(Me.txttiencong)
        Me.GroupBox3.Controls.Add(Me.txtLailinhkien)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.txtdoanhthuBaohanh2)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.txtdoanhthuBaohanh)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Red
        Me.GroupBox3.Location = New System.Drawing.Point(16, 388)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(416, 172)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Quản lý bảo hành"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(56, 60)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(104, 26)
        Me.Label10.TabIndex = 42
        Me.Label10.Text = "Tiền linh kiện:"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(64, 95)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(96, 26)
        Me.Label11.TabIndex = 42
        Me.Label11.Text = "Lãi linh kiện:"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(72, 129)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(80, 26)
        Me.Label12.TabIndex = 42
        Me.Label12.Text = "Tiền Công:"
        '
        'txtdoanhthuBaohanh2
        '
        Me.txtdoanhthuBaohanh2.EditValue = ""
        Me.txtdoanhthuBaohanh2.Location = New System.Drawing.Point(168, 26)
        Me.txtdoanhthuBaohanh2.Name = "txtdoanhthuBaohanh2"
        Me.txtdoanhthuBaohanh2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtdoanhthuBaohanh2.Size = New System.Drawing.Size(200, 20)
        Me.txtdoanhthuBaohanh2.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Blue
        Me.Label13.Location = New System.Drawing.Point(8, 26)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(152, 26)
        Me.Label13.TabIndex = 42
        Me.Label13.Text = "Doanh thu Bảo hành:"
        '
        'date_tungay
        '
        Me.date_tungay.EditValue = New Date(2005, 4, 5, 0, 0, 0, 0)
        Me.date_tungay.Location = New System.Drawing.Point(80, 17)
        Me.date_tungay.Name = "date_tungay"
        Me.date_tungay.Properties.AutoHeight = False
        Me.date_tungay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.date_tungay.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.date_tungay.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.date_tungay.Properties.EditFormat.FormatString = "dd/MM/yyyy"
        Me.date_tungay.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.date_tungay.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.date_tungay.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.date_tungay.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.date_tungay.Size = New System.Drawing.Size(108, 20)
        Me.date_tungay.TabIndex = 1
        Me.date_tungay.Tag = "Ngaynhanmay"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(16, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(57, 17)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Từ ngày"
        '
        'Date_denngay
        '
        Me.Date_denngay.EditValue = New Date(2005, 4, 5, 0, 0, 0, 0)
        Me.Date_denngay.Location = New System.Drawing.Point(288, 17)
        Me.Date_denngay.Name = "Date_denngay"
        Me.Date_denngay.Properties.AutoHeight = False
        Me.Date_denngay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Date_denngay.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.Date_denngay.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.Date_denngay.Properties.EditFormat.FormatString = "dd/MM/yyyy"
        Me.Date_denngay.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.Date_denngay.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.Date_denngay.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.Date_denngay.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Date_denngay.Size = New System.Drawing.Size(108, 20)
        Me.Date_denngay.TabIndex = 3
        Me.Date_denngay.Tag = "Ngaynhanmay"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(218, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(65, 17)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Đến ngày"
        '
        'BtnXem
        '
        Me.BtnXem.Image = My.Resources.Resources.magnifier_zoom
        Me.BtnXem.Location = New System.Drawing.Point(256, 328)
        Me.BtnXem.Name = "BtnXem"
        Me.BtnXem.Size = New System.Drawing.Size(85, 32)
        Me.BtnXem.TabIndex = 4
        Me.BtnXem.Text = "Xem"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Image = My.Resources.Resources.Exit11
        Me.SimpleButton1.Location = New System.Drawing.Point(347, 328)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(85, 32)
        Me.SimpleButton1.TabIndex = 9
        Me.SimpleButton1.Text = "&Thoát"
        '
        'Appearance
        '
        Me.Appearance.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Appearance.Options.UseBackColor = True
        '
        'FRM_QLDTHANGNGAY
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(447, 372)
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.BtnXem)
        Me.Controls.Add(Me.date_tungay)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Grou_thuchi)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Date_denngay)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(450, 400)
        Me.Name = "FRM_QLDTHANGNGAY"
        Me.Text = "QUẢN LÝ TỔNG HỢP HÀNG NGÀY"
        CType(Me.txtThutienmat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtChitienmat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtthunganhang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtchinganhang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtNhaphang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtdoanhthuBaohanh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtXuatbanle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTienlinhkienBH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLailinhkien.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txttiencong.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Grou_thuchi.ResumeLayout(False)
        Me.Grou_thuchi.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.txtdoanhthuBaohanh2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date_tungay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date_tungay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Date_denngay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Date_denngay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
