<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_BHthongtinsanpham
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

    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents stt As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents sophieu As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ngay As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents masp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents tensp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents tendv As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents tenkh As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents barcode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents txtmavach As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtbh As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtttsp As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtdonvi As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtghichu As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents txtnguoigd As DevExpress.XtraEditors.TextEdit
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.stt = New DevExpress.XtraGrid.Columns.GridColumn
        Me.sophieu = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ngay = New DevExpress.XtraGrid.Columns.GridColumn
        Me.masp = New DevExpress.XtraGrid.Columns.GridColumn
        Me.tensp = New DevExpress.XtraGrid.Columns.GridColumn
        Me.tendv = New DevExpress.XtraGrid.Columns.GridColumn
        Me.tenkh = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.barcode = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.txtmavach = New DevExpress.XtraEditors.TextEdit
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.txtbh = New DevExpress.XtraEditors.TextEdit
        Me.txtttsp = New DevExpress.XtraEditors.TextEdit
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtnguoigd = New DevExpress.XtraEditors.TextEdit
        Me.txtghichu = New DevExpress.XtraEditors.TextEdit
        Me.txtdonvi = New DevExpress.XtraEditors.TextEdit
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtmavach.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtbh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtttsp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.txtnguoigd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtghichu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtdonvi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl1.Location = New System.Drawing.Point(0, 123)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(928, 431)
        Me.GridControl1.TabIndex = 5
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.stt, Me.sophieu, Me.ngay, Me.masp, Me.tensp, Me.tendv, Me.tenkh, Me.GridColumn1, Me.GridColumn2, Me.barcode, Me.GridColumn5, Me.GridColumn3, Me.GridColumn4})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsView.ShowFooter = True
        '
        'stt
        '
        Me.stt.Caption = "STT"
        Me.stt.FieldName = "stt"
        Me.stt.Name = "stt"
        Me.stt.OptionsColumn.AllowEdit = False
        Me.stt.OptionsColumn.AllowFocus = False
        Me.stt.Visible = True
        Me.stt.VisibleIndex = 0
        Me.stt.Width = 40
        '
        'sophieu
        '
        Me.sophieu.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sophieu.AppearanceCell.Options.UseFont = True
        Me.sophieu.Caption = "Số phiếu"
        Me.sophieu.FieldName = "Sophieu"
        Me.sophieu.Name = "sophieu"
        Me.sophieu.OptionsColumn.AllowEdit = False
        Me.sophieu.OptionsColumn.AllowFocus = False
        Me.sophieu.Visible = True
        Me.sophieu.VisibleIndex = 1
        Me.sophieu.Width = 173
        '
        'ngay
        '
        Me.ngay.Caption = "Ngày"
        Me.ngay.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.ngay.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.ngay.FieldName = "ngay"
        Me.ngay.Name = "ngay"
        Me.ngay.OptionsColumn.AllowEdit = False
        Me.ngay.OptionsColumn.AllowFocus = False
        Me.ngay.Visible = True
        Me.ngay.VisibleIndex = 2
        Me.ngay.Width = 84
        '
        'masp
        '
        Me.masp.Caption = "Mã sp"
        Me.masp.FieldName = "masp"
        Me.masp.Name = "masp"
        Me.masp.OptionsColumn.AllowEdit = False
        Me.masp.OptionsColumn.AllowFocus = False
        Me.masp.Visible = True
        Me.masp.VisibleIndex = 5
        Me.masp.Width = 74
        '
        'tensp
        '
        Me.tensp.Caption = "Tên sp"
        Me.tensp.FieldName = "tensp"
        Me.tensp.Name = "tensp"
        Me.tensp.OptionsColumn.AllowEdit = False
        Me.tensp.OptionsColumn.AllowFocus = False
        Me.tensp.Visible = True
        Me.tensp.VisibleIndex = 8
        Me.tensp.Width = 144
        '
        'tendv
        '
        Me.tendv.Caption = "Đơn vị"
        Me.tendv.FieldName = "tendv"
        Me.tendv.Name = "tendv"
        Me.tendv.OptionsColumn.AllowEdit = False
        Me.tendv.OptionsColumn.AllowFocus = False
        Me.tendv.Visible = True
        Me.tendv.VisibleIndex = 9
        Me.tendv.Width = 126
        '
        'tenkh
        '
        Me.tenkh.Caption = "Người giao dịch"
        Me.tenkh.FieldName = "tenkh"
        Me.tenkh.Name = "tenkh"
        Me.tenkh.OptionsColumn.AllowEdit = False
        Me.tenkh.OptionsColumn.AllowFocus = False
        Me.tenkh.Visible = True
        Me.tenkh.VisibleIndex = 10
        Me.tenkh.Width = 114
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Địa chỉ"
        Me.GridColumn1.FieldName = "DiaChi"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.AllowEdit = False
        Me.GridColumn1.OptionsColumn.AllowFocus = False
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 11
        Me.GridColumn1.Width = 69
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Điện thoại"
        Me.GridColumn2.FieldName = "Tel"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.AllowEdit = False
        Me.GridColumn2.OptionsColumn.AllowFocus = False
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 12
        '
        'barcode
        '
        Me.barcode.Caption = "Serial"
        Me.barcode.FieldName = "serial"
        Me.barcode.Name = "barcode"
        Me.barcode.OptionsColumn.AllowEdit = False
        Me.barcode.OptionsColumn.AllowFocus = False
        Me.barcode.Visible = True
        Me.barcode.VisibleIndex = 6
        Me.barcode.Width = 74
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "Serial mới"
        Me.GridColumn5.FieldName = "serialnew"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.OptionsColumn.AllowEdit = False
        Me.GridColumn5.OptionsColumn.AllowFocus = False
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 7
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Bảo hành"
        Me.GridColumn3.FieldName = "thoihan"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.AllowEdit = False
        Me.GridColumn3.OptionsColumn.AllowFocus = False
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 3
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Hạn bảo hành"
        Me.GridColumn4.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.GridColumn4.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn4.FieldName = "Ngay2"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.AllowEdit = False
        Me.GridColumn4.OptionsColumn.AllowFocus = False
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 4
        '
        'txtmavach
        '
        Me.txtmavach.EditValue = ""
        Me.txtmavach.Location = New System.Drawing.Point(540, 23)
        Me.txtmavach.Name = "txtmavach"
        Me.txtmavach.Size = New System.Drawing.Size(350, 20)
        Me.txtmavach.TabIndex = 0
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton1.Location = New System.Drawing.Point(676, 76)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(104, 35)
        Me.SimpleButton1.TabIndex = 3
        Me.SimpleButton1.Text = "&Xem"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton2.Location = New System.Drawing.Point(786, 76)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(104, 35)
        Me.SimpleButton2.TabIndex = 4
        Me.SimpleButton2.Text = "&Thoát"
        '
        'txtbh
        '
        Me.txtbh.EditValue = ""
        Me.txtbh.Location = New System.Drawing.Point(136, 168)
        Me.txtbh.Name = "txtbh"
        Me.txtbh.Properties.ReadOnly = True
        Me.txtbh.Size = New System.Drawing.Size(537, 20)
        Me.txtbh.TabIndex = 2
        '
        'txtttsp
        '
        Me.txtttsp.EditValue = ""
        Me.txtttsp.Location = New System.Drawing.Point(136, 142)
        Me.txtttsp.Name = "txtttsp"
        Me.txtttsp.Properties.ReadOnly = True
        Me.txtttsp.Size = New System.Drawing.Size(537, 20)
        Me.txtttsp.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(467, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 16)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Serial"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(8, 168)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 17)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Thông tin bảo hành"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(8, 142)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(128, 17)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Thông tin sản phẩm"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.txtnguoigd)
        Me.GroupBox1.Controls.Add(Me.txtghichu)
        Me.GroupBox1.Controls.Add(Me.SimpleButton1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtdonvi)
        Me.GroupBox1.Controls.Add(Me.SimpleButton2)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtmavach)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox1.Location = New System.Drawing.Point(16, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(896, 117)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Khách hàng"
        '
        'txtnguoigd
        '
        Me.txtnguoigd.EditValue = ""
        Me.txtnguoigd.Location = New System.Drawing.Point(120, 50)
        Me.txtnguoigd.Name = "txtnguoigd"
        Me.txtnguoigd.Size = New System.Drawing.Size(326, 20)
        Me.txtnguoigd.TabIndex = 5
        '
        'txtghichu
        '
        Me.txtghichu.EditValue = ""
        Me.txtghichu.Location = New System.Drawing.Point(120, 76)
        Me.txtghichu.Name = "txtghichu"
        Me.txtghichu.Size = New System.Drawing.Size(326, 20)
        Me.txtghichu.TabIndex = 4
        '
        'txtdonvi
        '
        Me.txtdonvi.EditValue = ""
        Me.txtdonvi.Location = New System.Drawing.Point(120, 23)
        Me.txtdonvi.Name = "txtdonvi"
        Me.txtdonvi.Size = New System.Drawing.Size(326, 20)
        Me.txtdonvi.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 51)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(102, 16)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Người giao dịch"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(45, 79)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(67, 16)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Điện thoại"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(67, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 16)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Đơn vi"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Appearance
        '
        Me.Appearance.BackColor = System.Drawing.Color.AliceBlue
        Me.Appearance.Options.UseBackColor = True
        '
        'frm_BHthongtinsanpham
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(928, 554)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtbh)
        Me.Controls.Add(Me.txtttsp)
        Me.Controls.Add(Me.Label3)
        Me.Name = "frm_BHthongtinsanpham"
        Me.Text = "Thông tin sản phẩm"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtmavach.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtbh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtttsp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.txtnguoigd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtghichu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtdonvi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
