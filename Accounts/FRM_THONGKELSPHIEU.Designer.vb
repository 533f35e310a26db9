<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRM_THONGKELSPHIEU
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtsophieu = New System.Windows.Forms.TextBox()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Sophieu = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Nguoilap = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Ngaylap = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Loaiphieu = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Ghichu = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SophieuLS = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.SimpleButton_Close = New DevExpress.XtraEditors.SimpleButton()
        Me.btnxem = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(734, 50)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "THỐNG KÊ LỊCH SỬ PHIẾU"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(12, 61)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 16)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Số phiếu"
        '
        'txtsophieu
        '
        Me.txtsophieu.Location = New System.Drawing.Point(84, 59)
        Me.txtsophieu.Name = "txtsophieu"
        Me.txtsophieu.Size = New System.Drawing.Size(136, 21)
        Me.txtsophieu.TabIndex = 2
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl1.Location = New System.Drawing.Point(15, 91)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(710, 423)
        Me.GridControl1.TabIndex = 6
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Sophieu, Me.Nguoilap, Me.Ngaylap, Me.Loaiphieu, Me.Ghichu, Me.SophieuLS})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'Sophieu
        '
        Me.Sophieu.Caption = "Số phiếu"
        Me.Sophieu.FieldName = "Sophieu"
        Me.Sophieu.MinWidth = 10
        Me.Sophieu.Name = "Sophieu"
        Me.Sophieu.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowOnlyInEditor
        Me.Sophieu.Visible = True
        Me.Sophieu.VisibleIndex = 0
        Me.Sophieu.Width = 90
        '
        'Nguoilap
        '
        Me.Nguoilap.Caption = "Người sửa"
        Me.Nguoilap.FieldName = "Nguoinhap"
        Me.Nguoilap.Name = "Nguoilap"
        Me.Nguoilap.Visible = True
        Me.Nguoilap.VisibleIndex = 1
        Me.Nguoilap.Width = 110
        '
        'Ngaylap
        '
        Me.Ngaylap.Caption = "Ngày sửa phiếu"
        Me.Ngaylap.DisplayFormat.FormatString = "dd/MM/yyyy hh:mm:ss tt"
        Me.Ngaylap.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.Ngaylap.FieldName = "Ngay"
        Me.Ngaylap.Name = "Ngaylap"
        Me.Ngaylap.Visible = True
        Me.Ngaylap.VisibleIndex = 2
        Me.Ngaylap.Width = 273
        '
        'Loaiphieu
        '
        Me.Loaiphieu.Caption = "Loại phiếu"
        Me.Loaiphieu.FieldName = "Loaiphieu"
        Me.Loaiphieu.Name = "Loaiphieu"
        Me.Loaiphieu.Visible = True
        Me.Loaiphieu.VisibleIndex = 3
        Me.Loaiphieu.Width = 69
        '
        'Ghichu
        '
        Me.Ghichu.Caption = "Ghi chú"
        Me.Ghichu.FieldName = "Ghichu"
        Me.Ghichu.Name = "Ghichu"
        Me.Ghichu.Visible = True
        Me.Ghichu.VisibleIndex = 4
        '
        'SophieuLS
        '
        Me.SophieuLS.Caption = "Số phiếu LS"
        Me.SophieuLS.FieldName = "SophieuLS"
        Me.SophieuLS.MinWidth = 10
        Me.SophieuLS.Name = "SophieuLS"
        Me.SophieuLS.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowOnlyInEditor
        Me.SophieuLS.Visible = True
        Me.SophieuLS.VisibleIndex = 5
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton1.Location = New System.Drawing.Point(267, 61)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(90, 18)
        Me.RadioButton1.TabIndex = 3
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Xuất - Nhập"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton2.Location = New System.Drawing.Point(378, 61)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(75, 18)
        Me.RadioButton2.TabIndex = 4
        Me.RadioButton2.Text = "Thu - Chi"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'SimpleButton_Close
        '
        Me.SimpleButton_Close.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton_Close.Image = My.Resources.Exit11
        Me.SimpleButton_Close.Location = New System.Drawing.Point(637, 520)
        Me.SimpleButton_Close.Name = "SimpleButton_Close"
        Me.SimpleButton_Close.Size = New System.Drawing.Size(85, 30)
        Me.SimpleButton_Close.TabIndex = 7
        Me.SimpleButton_Close.Text = "&Thoát"
        '
        'btnxem
        '
        Me.btnxem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnxem.Image = My.Resources.magnifier_zoom
        Me.btnxem.Location = New System.Drawing.Point(546, 520)
        Me.btnxem.Name = "btnxem"
        Me.btnxem.Size = New System.Drawing.Size(85, 30)
        Me.btnxem.TabIndex = 8
        Me.btnxem.Text = "&Xem"
        '
        'FRM_THONGKELSPHIEU
        '
        Me.Appearance.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(734, 562)
        Me.Controls.Add(Me.btnxem)
        Me.Controls.Add(Me.SimpleButton_Close)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.txtsophieu)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.KeyPreview = True
        Me.Name = "FRM_THONGKELSPHIEU"
        Me.Text = "THỐNG KÊ LỊCH SỬ LÀM PHIẾU"
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtsophieu As System.Windows.Forms.TextBox
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Nguoilap As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Ngaylap As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Loaiphieu As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Ghichu As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Sophieu As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents SimpleButton_Close As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnxem As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SophieuLS As DevExpress.XtraGrid.Columns.GridColumn
End Class
