<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRM_TK_XUATHANG_DONVI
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.STT = New DevExpress.XtraGrid.Columns.GridColumn
        Me.MaSp = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Sanpham = New DevExpress.XtraGrid.Columns.GridColumn
        Me.DVT = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Soluongban = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Thanhtien = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.cmbDon_vi = New DevExpress.XtraEditors.LookUpEdit
        Me.Label1 = New System.Windows.Forms.Label
        Me.Date2 = New DevExpress.XtraEditors.DateEdit
        Me.Date1 = New DevExpress.XtraEditors.DateEdit
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
        Me.btnXem = New DevExpress.XtraEditors.SimpleButton
        Me.btnthoat = New DevExpress.XtraEditors.SimpleButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblten = New System.Windows.Forms.Label
        Me.btnExport = New DevExpress.XtraEditors.SimpleButton
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDon_vi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Date2.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Date2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Date1.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Date1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl1.Location = New System.Drawing.Point(8, 103)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(718, 409)
        Me.GridControl1.TabIndex = 11
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.STT, Me.MaSp, Me.GridColumn1, Me.Sanpham, Me.DVT, Me.Soluongban, Me.Thanhtien, Me.GridColumn2, Me.GridColumn3})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'STT
        '
        Me.STT.Caption = "STT"
        Me.STT.FieldName = "STT"
        Me.STT.Name = "STT"
        Me.STT.Visible = True
        Me.STT.VisibleIndex = 0
        Me.STT.Width = 29
        '
        'MaSp
        '
        Me.MaSp.Caption = "ID"
        Me.MaSp.FieldName = "MaSp"
        Me.MaSp.Name = "MaSp"
        Me.MaSp.Visible = True
        Me.MaSp.VisibleIndex = 1
        Me.MaSp.Width = 45
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Mã hàng"
        Me.GridColumn1.FieldName = "Mahanghoa"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 2
        Me.GridColumn1.Width = 70
        '
        'Sanpham
        '
        Me.Sanpham.Caption = "Sản phẩm"
        Me.Sanpham.FieldName = "Sanpham"
        Me.Sanpham.Name = "Sanpham"
        Me.Sanpham.Visible = True
        Me.Sanpham.VisibleIndex = 3
        Me.Sanpham.Width = 263
        '
        'DVT
        '
        Me.DVT.Caption = "ĐVT"
        Me.DVT.FieldName = "DVT"
        Me.DVT.Name = "DVT"
        Me.DVT.Visible = True
        Me.DVT.VisibleIndex = 4
        Me.DVT.Width = 45
        '
        'Soluongban
        '
        Me.Soluongban.Caption = "SL"
        Me.Soluongban.DisplayFormat.FormatString = "###,###"
        Me.Soluongban.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Soluongban.FieldName = "Soluong"
        Me.Soluongban.Name = "Soluongban"
        Me.Soluongban.Visible = True
        Me.Soluongban.VisibleIndex = 5
        Me.Soluongban.Width = 38
        '
        'Thanhtien
        '
        Me.Thanhtien.Caption = "Thành tiền"
        Me.Thanhtien.DisplayFormat.FormatString = "###,###"
        Me.Thanhtien.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Thanhtien.FieldName = "Thanhtien"
        Me.Thanhtien.Name = "Thanhtien"
        Me.Thanhtien.Visible = True
        Me.Thanhtien.VisibleIndex = 6
        Me.Thanhtien.Width = 72
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Chiết khấu"
        Me.GridColumn2.DisplayFormat.FormatString = "###,###"
        Me.GridColumn2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn2.FieldName = "Chietkhau"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 7
        Me.GridColumn2.Width = 60
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Thực thu"
        Me.GridColumn3.DisplayFormat.FormatString = "###,###"
        Me.GridColumn3.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn3.FieldName = "Thucthu"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 8
        Me.GridColumn3.Width = 78
        '
        'cmbDon_vi
        '
        Me.cmbDon_vi.Location = New System.Drawing.Point(99, 77)
        Me.cmbDon_vi.Name = "cmbDon_vi"
        Me.cmbDon_vi.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDon_vi.Properties.NullText = ""
        Me.cmbDon_vi.Properties.PopupWidth = 350
        Me.cmbDon_vi.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbDon_vi.Size = New System.Drawing.Size(288, 20)
        Me.cmbDon_vi.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(19, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 17)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Từ ngày"
        '
        'Date2
        '
        Me.Date2.EditValue = New Date(2010, 5, 7, 0, 0, 0, 0)
        Me.Date2.Location = New System.Drawing.Point(291, 52)
        Me.Date2.Name = "Date2"
        Me.Date2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Date2.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.Date2.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.Date2.Properties.EditFormat.FormatString = "dd/MM/yyyy"
        Me.Date2.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.Date2.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.Date2.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.Date2.Size = New System.Drawing.Size(96, 20)
        Me.Date2.TabIndex = 4
        '
        'Date1
        '
        Me.Date1.EditValue = New Date(2010, 5, 7, 0, 0, 0, 0)
        Me.Date1.Location = New System.Drawing.Point(99, 52)
        Me.Date1.Name = "Date1"
        Me.Date1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Date1.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.Date1.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.Date1.Properties.EditFormat.FormatString = "dd/MM/yyyy"
        Me.Date1.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.Date1.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.Date1.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.Date1.Size = New System.Drawing.Size(96, 20)
        Me.Date1.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(203, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 17)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Đến ngày"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(19, 77)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 17)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Đơn vị:"
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton3.Image = My.Resources.printer
        Me.SimpleButton3.Location = New System.Drawing.Point(554, 518)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(85, 32)
        Me.SimpleButton3.TabIndex = 9
        Me.SimpleButton3.Text = "&IN TK"
        '
        'btnXem
        '
        Me.btnXem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnXem.Image = My.Resources.magnifier_zoom
        Me.btnXem.Location = New System.Drawing.Point(467, 518)
        Me.btnXem.Name = "btnXem"
        Me.btnXem.Size = New System.Drawing.Size(85, 32)
        Me.btnXem.TabIndex = 8
        Me.btnXem.Text = "&Xem"
        '
        'btnthoat
        '
        Me.btnthoat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnthoat.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnthoat.Image = My.Resources.Exit11
        Me.btnthoat.Location = New System.Drawing.Point(641, 518)
        Me.btnthoat.Name = "btnthoat"
        Me.btnthoat.Size = New System.Drawing.Size(85, 32)
        Me.btnthoat.TabIndex = 10
        Me.btnthoat.Text = "&Thoát"
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.Font = New System.Drawing.Font("Times New Roman", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(734, 49)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "THỐNG KÊ XUẤT HÀNG THEO ĐƠN VỊ"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblten
        '
        Me.lblten.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblten.ForeColor = System.Drawing.Color.Blue
        Me.lblten.Location = New System.Drawing.Point(393, 71)
        Me.lblten.Name = "lblten"
        Me.lblten.Size = New System.Drawing.Size(415, 25)
        Me.lblten.TabIndex = 7
        '
        'btnExport
        '
        Me.btnExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExport.Image = My.Resources.forward
        Me.btnExport.Location = New System.Drawing.Point(376, 518)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(85, 32)
        Me.btnExport.TabIndex = 12
        Me.btnExport.Text = "&Excel"
        '
        'FRM_TK_XUATHANG_DONVI
        '
        Me.AcceptButton = Me.btnXem
        Me.Appearance.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.CancelButton = Me.btnthoat
        Me.ClientSize = New System.Drawing.Size(734, 562)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.cmbDon_vi)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Date2)
        Me.Controls.Add(Me.Date1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.SimpleButton3)
        Me.Controls.Add(Me.btnXem)
        Me.Controls.Add(Me.btnthoat)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblten)
        Me.KeyPreview = True
        Me.Name = "FRM_TK_XUATHANG_DONVI"
        Me.Text = "THỐNG KÊ XUẤT HÀNG THEO ĐƠN VỊ"
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDon_vi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Date2.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Date2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Date1.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Date1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents MaSp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Sanpham As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Soluongban As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Thanhtien As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmbDon_vi As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Date2 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Date1 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnXem As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnthoat As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents STT As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents DVT As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents lblten As System.Windows.Forms.Label
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents btnExport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
End Class
