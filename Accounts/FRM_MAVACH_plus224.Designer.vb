<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRM_MAVACH_plus224
    Inherits Accounts.frm_base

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRM_MAVACH_plus224))
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Cobtyle = New System.Windows.Forms.ComboBox()
        Me.CheckBoxgia = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Cmbrong = New System.Windows.Forms.ComboBox()
        Me.Cmbcao = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txttenDN = New System.Windows.Forms.TextBox()
        Me.CheckBoxDN = New System.Windows.Forms.CheckBox()
        Me.picBarcode = New System.Windows.Forms.PictureBox()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.STT = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Chon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.sanpham = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Mavach = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Sl = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Dg = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cmbnhomsp2 = New DevExpress.XtraEditors.LookUpEdit()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Txtdonhang = New DevExpress.XtraEditors.TextEdit()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnxem = New DevExpress.XtraEditors.SimpleButton()
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnThoat = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBarcode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbnhomsp2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtdonhang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(20, 90)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 23)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Tỷ lệ"
        '
        'Cobtyle
        '
        Me.Cobtyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cobtyle.Location = New System.Drawing.Point(142, 89)
        Me.Cobtyle.Name = "Cobtyle"
        Me.Cobtyle.Size = New System.Drawing.Size(220, 24)
        Me.Cobtyle.TabIndex = 7
        '
        'CheckBoxgia
        '
        Me.CheckBoxgia.Checked = True
        Me.CheckBoxgia.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxgia.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxgia.Location = New System.Drawing.Point(424, 39)
        Me.CheckBoxgia.Name = "CheckBoxgia"
        Me.CheckBoxgia.Size = New System.Drawing.Size(81, 24)
        Me.CheckBoxgia.TabIndex = 10
        Me.CheckBoxgia.Text = "Đơn giá"
        Me.CheckBoxgia.Visible = False
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(20, 40)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 23)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "Chiều rộng"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(20, 65)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 23)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "Chiều cao"
        '
        'Cmbrong
        '
        Me.Cmbrong.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmbrong.Location = New System.Drawing.Point(142, 39)
        Me.Cmbrong.Name = "Cmbrong"
        Me.Cmbrong.Size = New System.Drawing.Size(220, 24)
        Me.Cmbrong.TabIndex = 17
        '
        'Cmbcao
        '
        Me.Cmbcao.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmbcao.Location = New System.Drawing.Point(142, 64)
        Me.Cmbcao.Name = "Cmbcao"
        Me.Cmbcao.Size = New System.Drawing.Size(220, 24)
        Me.Cmbcao.TabIndex = 17
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(20, 19)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(120, 16)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "Tên doanh nghiệp"
        '
        'txttenDN
        '
        Me.txttenDN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txttenDN.Location = New System.Drawing.Point(142, 16)
        Me.txttenDN.Name = "txttenDN"
        Me.txttenDN.Size = New System.Drawing.Size(220, 22)
        Me.txttenDN.TabIndex = 19
        '
        'CheckBoxDN
        '
        Me.CheckBoxDN.Checked = True
        Me.CheckBoxDN.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxDN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxDN.Location = New System.Drawing.Point(368, 19)
        Me.CheckBoxDN.Name = "CheckBoxDN"
        Me.CheckBoxDN.Size = New System.Drawing.Size(32, 16)
        Me.CheckBoxDN.TabIndex = 20
        '
        'picBarcode
        '
        Me.picBarcode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picBarcode.BackColor = System.Drawing.SystemColors.Control
        Me.picBarcode.Location = New System.Drawing.Point(12, 132)
        Me.picBarcode.Name = "picBarcode"
        Me.picBarcode.Size = New System.Drawing.Size(421, 427)
        Me.picBarcode.TabIndex = 29
        Me.picBarcode.TabStop = False
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridControl1.Location = New System.Drawing.Point(439, 132)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(487, 427)
        Me.GridControl1.TabIndex = 30
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView1.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridView1.Appearance.Row.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView1.Appearance.Row.Options.UseFont = True
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.STT, Me.Chon, Me.sanpham, Me.Mavach, Me.Sl, Me.Dg})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'STT
        '
        Me.STT.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.STT.AppearanceCell.Options.UseFont = True
        Me.STT.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.STT.AppearanceHeader.Options.UseFont = True
        Me.STT.Caption = "STT"
        Me.STT.FieldName = "STT"
        Me.STT.Name = "STT"
        Me.STT.OptionsColumn.AllowEdit = False
        Me.STT.OptionsColumn.AllowFocus = False
        Me.STT.Width = 34
        '
        'Chon
        '
        Me.Chon.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.Chon.AppearanceCell.Options.UseFont = True
        Me.Chon.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.Chon.AppearanceHeader.Options.UseFont = True
        Me.Chon.Caption = "Chọn"
        Me.Chon.ColumnEdit = Me.RepositoryItemCheckEdit1
        Me.Chon.FieldName = "TT"
        Me.Chon.Name = "Chon"
        Me.Chon.Visible = True
        Me.Chon.VisibleIndex = 0
        Me.Chon.Width = 39
        '
        'sanpham
        '
        Me.sanpham.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.sanpham.AppearanceCell.Options.UseFont = True
        Me.sanpham.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.sanpham.AppearanceHeader.Options.UseFont = True
        Me.sanpham.Caption = "Sản phẩm"
        Me.sanpham.FieldName = "Tensp"
        Me.sanpham.Name = "sanpham"
        Me.sanpham.OptionsColumn.AllowEdit = False
        Me.sanpham.OptionsColumn.AllowFocus = False
        Me.sanpham.Visible = True
        Me.sanpham.VisibleIndex = 1
        Me.sanpham.Width = 250
        '
        'Mavach
        '
        Me.Mavach.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.Mavach.AppearanceCell.Options.UseFont = True
        Me.Mavach.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.Mavach.AppearanceHeader.Options.UseFont = True
        Me.Mavach.Caption = "Mã vạch"
        Me.Mavach.FieldName = "Mavach"
        Me.Mavach.Name = "Mavach"
        Me.Mavach.OptionsColumn.AllowEdit = False
        Me.Mavach.OptionsColumn.AllowFocus = False
        Me.Mavach.Visible = True
        Me.Mavach.VisibleIndex = 4
        Me.Mavach.Width = 69
        '
        'Sl
        '
        Me.Sl.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.Sl.AppearanceCell.Options.UseFont = True
        Me.Sl.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.Sl.AppearanceHeader.Options.UseFont = True
        Me.Sl.Caption = "SL"
        Me.Sl.FieldName = "Soluong"
        Me.Sl.Name = "Sl"
        Me.Sl.Visible = True
        Me.Sl.VisibleIndex = 2
        Me.Sl.Width = 32
        '
        'Dg
        '
        Me.Dg.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.Dg.AppearanceCell.Options.UseFont = True
        Me.Dg.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.Dg.AppearanceHeader.Options.UseFont = True
        Me.Dg.Caption = "Giá"
        Me.Dg.DisplayFormat.FormatString = "###,###"
        Me.Dg.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Dg.FieldName = "Dongia"
        Me.Dg.Name = "Dg"
        Me.Dg.Visible = True
        Me.Dg.VisibleIndex = 3
        Me.Dg.Width = 79
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(60, 45)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(84, 23)
        Me.Label16.TabIndex = 31
        Me.Label16.Text = "Nhóm SP:"
        '
        'cmbnhomsp2
        '
        Me.cmbnhomsp2.Location = New System.Drawing.Point(177, 41)
        Me.cmbnhomsp2.Name = "cmbnhomsp2"
        Me.cmbnhomsp2.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbnhomsp2.Properties.Appearance.Options.UseFont = True
        Me.cmbnhomsp2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.cmbnhomsp2.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Tennhom", "Nhóm sp")})
        Me.cmbnhomsp2.Properties.NullText = ""
        Me.cmbnhomsp2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbnhomsp2.Size = New System.Drawing.Size(250, 22)
        Me.cmbnhomsp2.TabIndex = 32
        '
        'CheckBox1
        '
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(177, 69)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(96, 24)
        Me.CheckBox1.TabIndex = 33
        Me.CheckBox1.Text = "Chọn tất cả"
        '
        'Txtdonhang
        '
        Me.Txtdonhang.EditValue = ""
        Me.Txtdonhang.Location = New System.Drawing.Point(238, 131)
        Me.Txtdonhang.Name = "Txtdonhang"
        Me.Txtdonhang.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtdonhang.Properties.Appearance.Options.UseFont = True
        Me.Txtdonhang.Size = New System.Drawing.Size(114, 22)
        Me.Txtdonhang.TabIndex = 36
        Me.Txtdonhang.Visible = False
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(121, 131)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(89, 23)
        Me.Label17.TabIndex = 37
        Me.Label17.Text = "Đơn hàng:"
        Me.Label17.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Cmbcao)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Cobtyle)
        Me.GroupBox1.Controls.Add(Me.CheckBoxgia)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Cmbrong)
        Me.GroupBox1.Controls.Add(Me.CheckBoxDN)
        Me.GroupBox1.Controls.Add(Me.txttenDN)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(421, 124)
        Me.GroupBox1.TabIndex = 39
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.cmbnhomsp2)
        Me.GroupBox2.Controls.Add(Me.CheckBox1)
        Me.GroupBox2.Controls.Add(Me.Txtdonhang)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Location = New System.Drawing.Point(439, 2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(487, 124)
        Me.GroupBox2.TabIndex = 40
        Me.GroupBox2.TabStop = False
        '
        'btnxem
        '
        Me.btnxem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnxem.Image = My.Resources.Resources.magnifier_zoom
        Me.btnxem.Location = New System.Drawing.Point(506, 565)
        Me.btnxem.Name = "btnxem"
        Me.btnxem.Size = New System.Drawing.Size(100, 35)
        Me.btnxem.TabIndex = 44
        Me.btnxem.Text = "Xem"
        Me.btnxem.Visible = False
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Image = My.Resources.Resources.forward
        Me.Button1.Location = New System.Drawing.Point(612, 565)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(102, 35)
        Me.Button1.TabIndex = 43
        Me.Button1.Text = "Tạo mã vạch"
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Image = My.Resources.Resources.printer
        Me.Button2.Location = New System.Drawing.Point(720, 565)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(100, 35)
        Me.Button2.TabIndex = 41
        Me.Button2.Text = "In mã vạch"
        '
        'btnThoat
        '
        Me.btnThoat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThoat.Image = My.Resources.Resources.Exit11
        Me.btnThoat.Location = New System.Drawing.Point(826, 565)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Size = New System.Drawing.Size(100, 35)
        Me.btnThoat.TabIndex = 42
        Me.btnThoat.Text = "&Thoát" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Ctrl + F4)"
        '
        'FRM_MAVACH_plus224
        '
        Me.Appearance.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(934, 612)
        Me.Controls.Add(Me.btnxem)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.btnThoat)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.picBarcode)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "FRM_MAVACH_plus224"
        Me.Text = "Tạo Mã Vạch - E13"
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBarcode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbnhomsp2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtdonhang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Cobtyle As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxgia As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Cmbrong As System.Windows.Forms.ComboBox
    Friend WithEvents Cmbcao As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txttenDN As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxDN As System.Windows.Forms.CheckBox
    Friend WithEvents picBarcode As System.Windows.Forms.PictureBox
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents STT As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents sanpham As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Mavach As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Sl As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Chon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cmbnhomsp2 As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Dg As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Txtdonhang As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnxem As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnThoat As DevExpress.XtraEditors.SimpleButton
End Class
