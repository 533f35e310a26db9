<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRM_TK_CHIETKHAU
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.STT = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Tenvt = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Donvi = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Khachhang = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Chietkhau = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbKhach_hang = New DevExpress.XtraEditors.LookUpEdit()
        Me.cmbDon_vi = New DevExpress.XtraEditors.LookUpEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Date2 = New DevExpress.XtraEditors.DateEdit()
        Me.Date1 = New DevExpress.XtraEditors.DateEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnXem = New DevExpress.XtraEditors.SimpleButton()
        Me.btnthoat = New DevExpress.XtraEditors.SimpleButton()
        Me.lblten = New System.Windows.Forms.Label()
        Me.btnExport = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbKhach_hang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.GridControl1.Location = New System.Drawing.Point(8, 123)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(718, 392)
        Me.GridControl1.TabIndex = 13
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.STT, Me.Tenvt, Me.Donvi, Me.Khachhang, Me.Chietkhau})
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
        Me.STT.Width = 37
        '
        'Tenvt
        '
        Me.Tenvt.Caption = "Tên VT"
        Me.Tenvt.FieldName = "Tenvt"
        Me.Tenvt.Name = "Tenvt"
        Me.Tenvt.Visible = True
        Me.Tenvt.VisibleIndex = 1
        Me.Tenvt.Width = 98
        '
        'Donvi
        '
        Me.Donvi.Caption = "Đơn vị"
        Me.Donvi.FieldName = "TenDv"
        Me.Donvi.Name = "Donvi"
        Me.Donvi.Visible = True
        Me.Donvi.VisibleIndex = 2
        Me.Donvi.Width = 346
        '
        'Khachhang
        '
        Me.Khachhang.Caption = "Khách hàng"
        Me.Khachhang.FieldName = "TenKh"
        Me.Khachhang.Name = "Khachhang"
        Me.Khachhang.Visible = True
        Me.Khachhang.VisibleIndex = 3
        Me.Khachhang.Width = 118
        '
        'Chietkhau
        '
        Me.Chietkhau.Caption = "Chiết khấu"
        Me.Chietkhau.DisplayFormat.FormatString = "###,###"
        Me.Chietkhau.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Chietkhau.FieldName = "Chietkhau"
        Me.Chietkhau.Name = "Chietkhau"
        Me.Chietkhau.Visible = True
        Me.Chietkhau.VisibleIndex = 4
        Me.Chietkhau.Width = 83
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(734, 31)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "THỐNG KÊ CHIẾT KHẤU"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbKhach_hang
        '
        Me.cmbKhach_hang.Location = New System.Drawing.Point(105, 95)
        Me.cmbKhach_hang.Name = "cmbKhach_hang"
        Me.cmbKhach_hang.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbKhach_hang.Properties.NullText = ""
        Me.cmbKhach_hang.Properties.PopupWidth = 250
        Me.cmbKhach_hang.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbKhach_hang.Size = New System.Drawing.Size(264, 20)
        Me.cmbKhach_hang.TabIndex = 8
        '
        'cmbDon_vi
        '
        Me.cmbDon_vi.Location = New System.Drawing.Point(105, 69)
        Me.cmbDon_vi.Name = "cmbDon_vi"
        Me.cmbDon_vi.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDon_vi.Properties.NullText = ""
        Me.cmbDon_vi.Properties.PopupWidth = 250
        Me.cmbDon_vi.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbDon_vi.Size = New System.Drawing.Size(264, 20)
        Me.cmbDon_vi.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(17, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 25)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Từ ngày"
        '
        'Date2
        '
        Me.Date2.EditValue = New Date(2010, 5, 7, 0, 0, 0, 0)
        Me.Date2.Location = New System.Drawing.Point(273, 41)
        Me.Date2.Name = "Date2"
        Me.Date2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Date2.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.Date2.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.Date2.Properties.EditFormat.FormatString = "dd/MM/yyyy"
        Me.Date2.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.Date2.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.Date2.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.Date2.Size = New System.Drawing.Size(96, 20)
        Me.Date2.TabIndex = 4
        '
        'Date1
        '
        Me.Date1.EditValue = New Date(2010, 5, 7, 0, 0, 0, 0)
        Me.Date1.Location = New System.Drawing.Point(105, 41)
        Me.Date1.Name = "Date1"
        Me.Date1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Date1.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.Date1.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.Date1.Properties.EditFormat.FormatString = "dd/MM/yyyy"
        Me.Date1.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.Date1.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.Date1.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.Date1.Size = New System.Drawing.Size(96, 20)
        Me.Date1.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(209, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 25)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Đến ngày"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(17, 69)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 25)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Đơn vị"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(17, 97)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 25)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Khách hàng"
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton3.Image = My.Resources.printer
        Me.SimpleButton3.Location = New System.Drawing.Point(570, 521)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(72, 33)
        Me.SimpleButton3.TabIndex = 11
        Me.SimpleButton3.Text = "&IN TK"
        '
        'btnXem
        '
        Me.btnXem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnXem.Image = My.Resources.magnifier_zoom
        Me.btnXem.Location = New System.Drawing.Point(490, 521)
        Me.btnXem.Name = "btnXem"
        Me.btnXem.Size = New System.Drawing.Size(72, 33)
        Me.btnXem.TabIndex = 10
        Me.btnXem.Text = "&Xem"
        '
        'btnthoat
        '
        Me.btnthoat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnthoat.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnthoat.Image = My.Resources.Exit11
        Me.btnthoat.Location = New System.Drawing.Point(650, 521)
        Me.btnthoat.Name = "btnthoat"
        Me.btnthoat.Size = New System.Drawing.Size(72, 33)
        Me.btnthoat.TabIndex = 12
        Me.btnthoat.Text = "&Thoát"
        '
        'lblten
        '
        Me.lblten.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblten.ForeColor = System.Drawing.Color.Blue
        Me.lblten.Location = New System.Drawing.Point(384, 90)
        Me.lblten.Name = "lblten"
        Me.lblten.Size = New System.Drawing.Size(320, 25)
        Me.lblten.TabIndex = 9
        '
        'btnExport
        '
        Me.btnExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExport.Image = My.Resources.forward
        Me.btnExport.Location = New System.Drawing.Point(412, 521)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(72, 33)
        Me.btnExport.TabIndex = 14
        Me.btnExport.Text = "&Excel"
        '
        'FRM_TK_CHIETKHAU
        '
        Me.AcceptButton = Me.btnXem
        Me.Appearance.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.CancelButton = Me.btnthoat
        Me.ClientSize = New System.Drawing.Size(734, 562)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.cmbKhach_hang)
        Me.Controls.Add(Me.cmbDon_vi)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Date2)
        Me.Controls.Add(Me.Date1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.SimpleButton3)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnXem)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.btnthoat)
        Me.Controls.Add(Me.lblten)
        Me.KeyPreview = True
        Me.Name = "FRM_TK_CHIETKHAU"
        Me.Text = "THỐNG KÊ CHIẾT KHẤU"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbKhach_hang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDon_vi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Date2.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Date2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Date1.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Date1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Khachhang As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Donvi As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Chietkhau As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents STT As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmbKhach_hang As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents cmbDon_vi As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Date2 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Date1 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnXem As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnthoat As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Tenvt As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents btnExport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblten As System.Windows.Forms.Label
End Class
