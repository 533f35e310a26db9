<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRM_MAVACH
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

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Cobtyle As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxgia As System.Windows.Forms.CheckBox
    Friend WithEvents Cmbrong As System.Windows.Forms.ComboBox
    Friend WithEvents Cmbcao As System.Windows.Forms.ComboBox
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
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cmbnhomsp2 As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Dg As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Txtdonhang As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnthoat As System.Windows.Forms.Button
    Friend WithEvents btnxem As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRM_MAVACH))
        Me.Cobtyle = New System.Windows.Forms.ComboBox
        Me.CheckBoxgia = New System.Windows.Forms.CheckBox
        Me.Cmbrong = New System.Windows.Forms.ComboBox
        Me.Cmbcao = New System.Windows.Forms.ComboBox
        Me.txttenDN = New System.Windows.Forms.TextBox
        Me.CheckBoxDN = New System.Windows.Forms.CheckBox
        Me.picBarcode = New System.Windows.Forms.PictureBox
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.STT = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Chon = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.sanpham = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Mavach = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Sl = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Dg = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Label16 = New System.Windows.Forms.Label
        Me.cmbnhomsp2 = New DevExpress.XtraEditors.LookUpEdit
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Txtdonhang = New DevExpress.XtraEditors.TextEdit
        Me.Label17 = New System.Windows.Forms.Label
        Me.btnxem = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnthoat = New System.Windows.Forms.Button
        CType(Me.picBarcode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbnhomsp2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtdonhang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Cobtyle
        '
        Me.Cobtyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cobtyle.Location = New System.Drawing.Point(371, 87)
        Me.Cobtyle.Name = "Cobtyle"
        Me.Cobtyle.Size = New System.Drawing.Size(10, 24)
        Me.Cobtyle.TabIndex = 10
        Me.Cobtyle.Visible = False
        '
        'CheckBoxgia
        '
        Me.CheckBoxgia.AutoSize = True
        Me.CheckBoxgia.Checked = True
        Me.CheckBoxgia.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxgia.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxgia.Location = New System.Drawing.Point(19, 89)
        Me.CheckBoxgia.Name = "CheckBoxgia"
        Me.CheckBoxgia.Size = New System.Drawing.Size(73, 20)
        Me.CheckBoxgia.TabIndex = 6
        Me.CheckBoxgia.Text = "Đơn giá"
        '
        'Cmbrong
        '
        Me.Cmbrong.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmbrong.Location = New System.Drawing.Point(371, 38)
        Me.Cmbrong.Name = "Cmbrong"
        Me.Cmbrong.Size = New System.Drawing.Size(10, 24)
        Me.Cmbrong.TabIndex = 8
        Me.Cmbrong.Visible = False
        '
        'Cmbcao
        '
        Me.Cmbcao.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmbcao.Location = New System.Drawing.Point(371, 64)
        Me.Cmbcao.Name = "Cmbcao"
        Me.Cmbcao.Size = New System.Drawing.Size(10, 24)
        Me.Cmbcao.TabIndex = 9
        Me.Cmbcao.Visible = False
        '
        'txttenDN
        '
        Me.txttenDN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txttenDN.Location = New System.Drawing.Point(129, 18)
        Me.txttenDN.Name = "txttenDN"
        Me.txttenDN.Size = New System.Drawing.Size(136, 20)
        Me.txttenDN.TabIndex = 1
        Me.txttenDN.Text = "DEMO"
        '
        'CheckBoxDN
        '
        Me.CheckBoxDN.AutoSize = True
        Me.CheckBoxDN.Checked = True
        Me.CheckBoxDN.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxDN.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxDN.Location = New System.Drawing.Point(19, 17)
        Me.CheckBoxDN.Name = "CheckBoxDN"
        Me.CheckBoxDN.Size = New System.Drawing.Size(104, 22)
        Me.CheckBoxDN.TabIndex = 0
        Me.CheckBoxDN.Text = "Tên công ty"
        '
        'picBarcode
        '
        Me.picBarcode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picBarcode.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.picBarcode.Location = New System.Drawing.Point(12, 136)
        Me.picBarcode.Name = "picBarcode"
        Me.picBarcode.Size = New System.Drawing.Size(392, 424)
        Me.picBarcode.TabIndex = 29
        Me.picBarcode.TabStop = False
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl1.Location = New System.Drawing.Point(408, 136)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit1})
        Me.GridControl1.Size = New System.Drawing.Size(514, 424)
        Me.GridControl1.TabIndex = 6
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.STT, Me.Chon, Me.sanpham, Me.Mavach, Me.Sl, Me.Dg})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'STT
        '
        Me.STT.Caption = "STT"
        Me.STT.FieldName = "STT"
        Me.STT.Name = "STT"
        Me.STT.OptionsColumn.AllowEdit = False
        Me.STT.OptionsColumn.AllowFocus = False
        Me.STT.Visible = True
        Me.STT.VisibleIndex = 0
        Me.STT.Width = 27
        '
        'Chon
        '
        Me.Chon.Caption = "Chọn"
        Me.Chon.ColumnEdit = Me.RepositoryItemCheckEdit1
        Me.Chon.FieldName = "TT"
        Me.Chon.Name = "Chon"
        Me.Chon.Visible = True
        Me.Chon.VisibleIndex = 1
        Me.Chon.Width = 34
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        '
        'sanpham
        '
        Me.sanpham.Caption = "Sản phẩm"
        Me.sanpham.FieldName = "Tensp"
        Me.sanpham.Name = "sanpham"
        Me.sanpham.OptionsColumn.AllowEdit = False
        Me.sanpham.OptionsColumn.AllowFocus = False
        Me.sanpham.Visible = True
        Me.sanpham.VisibleIndex = 2
        Me.sanpham.Width = 227
        '
        'Mavach
        '
        Me.Mavach.Caption = "Mã vạch"
        Me.Mavach.FieldName = "Mavach"
        Me.Mavach.Name = "Mavach"
        Me.Mavach.OptionsColumn.AllowEdit = False
        Me.Mavach.OptionsColumn.AllowFocus = False
        Me.Mavach.Visible = True
        Me.Mavach.VisibleIndex = 3
        Me.Mavach.Width = 83
        '
        'Sl
        '
        Me.Sl.Caption = "SL"
        Me.Sl.FieldName = "Soluong"
        Me.Sl.Name = "Sl"
        Me.Sl.Visible = True
        Me.Sl.VisibleIndex = 4
        Me.Sl.Width = 55
        '
        'Dg
        '
        Me.Dg.Caption = "Giá"
        Me.Dg.DisplayFormat.FormatString = "###,###"
        Me.Dg.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Dg.FieldName = "Dongia"
        Me.Dg.Name = "Dg"
        Me.Dg.Visible = True
        Me.Dg.VisibleIndex = 5
        Me.Dg.Width = 86
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(19, 45)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(65, 16)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "Nhóm SP"
        '
        'cmbnhomsp2
        '
        Me.cmbnhomsp2.Location = New System.Drawing.Point(129, 43)
        Me.cmbnhomsp2.Name = "cmbnhomsp2"
        Me.cmbnhomsp2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbnhomsp2.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Tennhom", "Nhóm sp")})
        Me.cmbnhomsp2.Properties.NullText = ""
        Me.cmbnhomsp2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbnhomsp2.Size = New System.Drawing.Size(136, 20)
        Me.cmbnhomsp2.TabIndex = 3
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(410, 104)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(96, 26)
        Me.CheckBox1.TabIndex = 2
        Me.CheckBox1.Text = "Chọn tất cả"
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(659, 566)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(83, 34)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "&Tạo"
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.BackColor = System.Drawing.SystemColors.Control
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(748, 566)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(83, 34)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "&In"
        Me.Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Txtdonhang
        '
        Me.Txtdonhang.EditValue = ""
        Me.Txtdonhang.Location = New System.Drawing.Point(129, 65)
        Me.Txtdonhang.Name = "Txtdonhang"
        Me.Txtdonhang.Size = New System.Drawing.Size(136, 20)
        Me.Txtdonhang.TabIndex = 5
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(19, 67)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(65, 16)
        Me.Label17.TabIndex = 4
        Me.Label17.Text = "Đơn hàng"
        '
        'btnxem
        '
        Me.btnxem.BackColor = System.Drawing.SystemColors.Control
        Me.btnxem.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnxem.Image = My.Resources.Resources.magnifier_zoom
        Me.btnxem.Location = New System.Drawing.Point(271, 75)
        Me.btnxem.Name = "btnxem"
        Me.btnxem.Size = New System.Drawing.Size(83, 34)
        Me.btnxem.TabIndex = 7
        Me.btnxem.Text = "&Xem"
        Me.btnxem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnxem.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnxem)
        Me.GroupBox1.Controls.Add(Me.Txtdonhang)
        Me.GroupBox1.Controls.Add(Me.txttenDN)
        Me.GroupBox1.Controls.Add(Me.cmbnhomsp2)
        Me.GroupBox1.Controls.Add(Me.Cmbcao)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Cobtyle)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.CheckBoxgia)
        Me.GroupBox1.Controls.Add(Me.Cmbrong)
        Me.GroupBox1.Controls.Add(Me.CheckBoxDN)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(392, 118)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(560, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(209, 31)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "TẠO MÃ VẠCH"
        '
        'btnthoat
        '
        Me.btnthoat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnthoat.BackColor = System.Drawing.SystemColors.Control
        Me.btnthoat.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnthoat.Image = My.Resources.Resources.Exit11
        Me.btnthoat.Location = New System.Drawing.Point(837, 566)
        Me.btnthoat.Name = "btnthoat"
        Me.btnthoat.Size = New System.Drawing.Size(83, 34)
        Me.btnthoat.TabIndex = 5
        Me.btnthoat.Text = "&Thoát"
        Me.btnthoat.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnthoat.UseVisualStyleBackColor = False
        '
        'FRM_MAVACH
        '
        Me.AcceptButton = Me.btnxem
        Me.Appearance.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(934, 612)
        Me.Controls.Add(Me.btnthoat)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.picBarcode)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Button1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "FRM_MAVACH"
        Me.Text = "TẠO MÃ VẠCH"
        CType(Me.picBarcode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbnhomsp2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtdonhang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
