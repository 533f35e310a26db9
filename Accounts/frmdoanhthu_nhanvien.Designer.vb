Partial Class frmdoanhthu_nhanvien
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

    Friend WithEvents Data_doanhso As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtp_tungay As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtp_denngay As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbphong As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents cmbnhanvien As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtDoanhso As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Txtlai As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txttyle As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnXem As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnIn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtvon As DevExpress.XtraEditors.TextEdit

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.dtp_tungay = New DevExpress.XtraEditors.DateEdit
        Me.dtp_denngay = New DevExpress.XtraEditors.DateEdit
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbphong = New DevExpress.XtraEditors.LookUpEdit
        Me.cmbnhanvien = New DevExpress.XtraEditors.LookUpEdit
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtvon = New DevExpress.XtraEditors.TextEdit
        Me.txttyle = New DevExpress.XtraEditors.TextEdit
        Me.Txtlai = New DevExpress.XtraEditors.TextEdit
        Me.TxtDoanhso = New DevExpress.XtraEditors.TextEdit
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnXem = New DevExpress.XtraEditors.SimpleButton
        Me.btnIn = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
        Me.Data_doanhso = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn
        CType(Me.dtp_tungay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtp_tungay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtp_denngay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtp_denngay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbphong.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbnhanvien.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.txtvon.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txttyle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtlai.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDoanhso.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.Data_doanhso, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(20, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Từ ngày"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(20, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 17)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Đến ngày"
        '
        'dtp_tungay
        '
        Me.dtp_tungay.EditValue = New Date(2006, 1, 20, 0, 0, 0, 0)
        Me.dtp_tungay.Location = New System.Drawing.Point(100, 22)
        Me.dtp_tungay.Name = "dtp_tungay"
        Me.dtp_tungay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtp_tungay.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.dtp_tungay.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.[DateTime]
        Me.dtp_tungay.Properties.EditFormat.FormatString = "dd/MM/yyyy"
        Me.dtp_tungay.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.[DateTime]
        Me.dtp_tungay.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.dtp_tungay.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtp_tungay.Size = New System.Drawing.Size(160, 20)
        Me.dtp_tungay.TabIndex = 2
        '
        'dtp_denngay
        '
        Me.dtp_denngay.EditValue = New Date(2006, 1, 20, 0, 0, 0, 0)
        Me.dtp_denngay.Location = New System.Drawing.Point(100, 48)
        Me.dtp_denngay.Name = "dtp_denngay"
        Me.dtp_denngay.Properties.AutoHeight = False
        Me.dtp_denngay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtp_denngay.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.dtp_denngay.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.[DateTime]
        Me.dtp_denngay.Properties.EditFormat.FormatString = "dd/MM/yyyy"
        Me.dtp_denngay.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.[DateTime]
        Me.dtp_denngay.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.dtp_denngay.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtp_denngay.Size = New System.Drawing.Size(160, 19)
        Me.dtp_denngay.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(20, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 17)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Phòng ban"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(20, 101)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 17)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Nhân viên"
        '
        'cmbphong
        '
        Me.cmbphong.Location = New System.Drawing.Point(100, 74)
        Me.cmbphong.Name = "cmbphong"
        Me.cmbphong.Properties.AutoHeight = False
        Me.cmbphong.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbphong.Properties.NullText = ""
        Me.cmbphong.Size = New System.Drawing.Size(160, 19)
        Me.cmbphong.TabIndex = 6
        '
        'cmbnhanvien
        '
        Me.cmbnhanvien.Location = New System.Drawing.Point(100, 100)
        Me.cmbnhanvien.Name = "cmbnhanvien"
        Me.cmbnhanvien.Properties.AutoHeight = False
        Me.cmbnhanvien.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbnhanvien.Properties.NullText = ""
        Me.cmbnhanvien.Size = New System.Drawing.Size(160, 19)
        Me.cmbnhanvien.TabIndex = 7
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtvon)
        Me.GroupBox1.Controls.Add(Me.txttyle)
        Me.GroupBox1.Controls.Add(Me.Txtlai)
        Me.GroupBox1.Controls.Add(Me.TxtDoanhso)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Location = New System.Drawing.Point(288, 9)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(232, 136)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Tổng hợp"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(16, 50)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(68, 17)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Tổng vốn"
        '
        'txtvon
        '
        Me.txtvon.EditValue = ""
        Me.txtvon.Location = New System.Drawing.Point(88, 47)
        Me.txtvon.Name = "txtvon"
        Me.txtvon.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtvon.Size = New System.Drawing.Size(128, 20)
        Me.txtvon.TabIndex = 7
        '
        'txttyle
        '
        Me.txttyle.EditValue = ""
        Me.txttyle.Location = New System.Drawing.Point(88, 99)
        Me.txttyle.Name = "txttyle"
        Me.txttyle.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txttyle.Size = New System.Drawing.Size(128, 20)
        Me.txttyle.TabIndex = 6
        '
        'Txtlai
        '
        Me.Txtlai.EditValue = ""
        Me.Txtlai.Location = New System.Drawing.Point(88, 73)
        Me.Txtlai.Name = "Txtlai"
        Me.Txtlai.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Txtlai.Size = New System.Drawing.Size(128, 20)
        Me.Txtlai.TabIndex = 5
        '
        'TxtDoanhso
        '
        Me.TxtDoanhso.EditValue = ""
        Me.TxtDoanhso.Location = New System.Drawing.Point(88, 22)
        Me.TxtDoanhso.Name = "TxtDoanhso"
        Me.TxtDoanhso.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtDoanhso.Size = New System.Drawing.Size(128, 20)
        Me.TxtDoanhso.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(16, 75)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(27, 17)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Lãi"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(16, 101)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(39, 17)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Tỷ lệ"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(16, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 17)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Doanh số"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.dtp_tungay)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.dtp_denngay)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.cmbnhanvien)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.cmbphong)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 9)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(270, 136)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Điều kiện"
        '
        'btnXem
        '
        Me.btnXem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnXem.Image = My.Resources.Resources.magnifier_zoom
        Me.btnXem.Location = New System.Drawing.Point(268, 398)
        Me.btnXem.Name = "btnXem"
        Me.btnXem.Size = New System.Drawing.Size(80, 33)
        Me.btnXem.TabIndex = 11
        Me.btnXem.Text = "&Xem"
        '
        'btnIn
        '
        Me.btnIn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnIn.Image = My.Resources.Resources.printer
        Me.btnIn.Location = New System.Drawing.Point(354, 398)
        Me.btnIn.Name = "btnIn"
        Me.btnIn.Size = New System.Drawing.Size(80, 33)
        Me.btnIn.TabIndex = 12
        Me.btnIn.Text = "&In"
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton3.Image = My.Resources.Resources.Exit11
        Me.SimpleButton3.Location = New System.Drawing.Point(440, 398)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(80, 33)
        Me.SimpleButton3.TabIndex = 13
        Me.SimpleButton3.Text = "&Thoát"
        '
        'Data_doanhso
        '
        Me.Data_doanhso.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Data_doanhso.Location = New System.Drawing.Point(12, 152)
        Me.Data_doanhso.MainView = Me.GridView1
        Me.Data_doanhso.Name = "Data_doanhso"
        Me.Data_doanhso.Size = New System.Drawing.Size(508, 240)
        Me.Data_doanhso.TabIndex = 14
        Me.Data_doanhso.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn4, Me.GridColumn5})
        Me.GridView1.GridControl = Me.Data_doanhso
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Họ tên"
        Me.GridColumn1.FieldName = "hoten"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        Me.GridColumn1.Width = 182
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Doanh số"
        Me.GridColumn2.DisplayFormat.FormatString = "###,###"
        Me.GridColumn2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn2.FieldName = "doanhso"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        Me.GridColumn2.Width = 77
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Giá vốn"
        Me.GridColumn3.DisplayFormat.FormatString = "###,###"
        Me.GridColumn3.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn3.FieldName = "giavon"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 2
        Me.GridColumn3.Width = 77
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Lãi"
        Me.GridColumn4.DisplayFormat.FormatString = "###,###"
        Me.GridColumn4.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn4.FieldName = "lai"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 3
        Me.GridColumn4.Width = 77
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "Tỷ lệ"
        Me.GridColumn5.DisplayFormat.FormatString = "###,###"
        Me.GridColumn5.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn5.FieldName = "tyle"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 4
        Me.GridColumn5.Width = 77
        '
        'Appearance
        '
        Me.Appearance.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Appearance.Options.UseBackColor = True
        '
        'frmdoanhthu_nhanvien
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(534, 441)
        Me.Controls.Add(Me.Data_doanhso)
        Me.Controls.Add(Me.SimpleButton3)
        Me.Controls.Add(Me.btnIn)
        Me.Controls.Add(Me.btnXem)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Name = "frmdoanhthu_nhanvien"
        Me.ShowIcon = False
        Me.Text = "Doanh thu của nhân viên công ty"
        CType(Me.dtp_tungay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtp_tungay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtp_denngay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtp_denngay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbphong.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbnhanvien.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.txtvon.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txttyle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtlai.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDoanhso.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.Data_doanhso, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
