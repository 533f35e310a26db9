<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNhomSP_ThemNhanh
    Inherits frm_base

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ErrPro = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Grb = New System.Windows.Forms.GroupBox()
        Me.txtMaNhom = New System.Windows.Forms.TextBox()
        Me.txtTenNhom = New System.Windows.Forms.TextBox()
        Me.TxtMota = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnThem = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCap_nhat = New DevExpress.XtraEditors.SimpleButton()
        Me.btnThoat = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.ErrPro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Grb.SuspendLayout()
        Me.SuspendLayout()
        Me.ErrPro.ContainerControl = Me
        Me.ErrPro.BlinkStyle = ErrorBlinkStyle.AlwaysBlink
        '
        'Grb
        '
        Me.Grb.Controls.Add(Me.Label1)
        Me.Grb.Controls.Add(Me.txtMaNhom)
        Me.Grb.Controls.Add(Me.Label2)
        Me.Grb.Controls.Add(Me.txtTenNhom)
        Me.Grb.Controls.Add(Me.Label3)
        Me.Grb.Controls.Add(Me.TxtMota)
        Me.Grb.Location = New System.Drawing.Point(12, 12)
        Me.Grb.Name = "Grb"
        Me.Grb.Size = New System.Drawing.Size(420, 104)
        Me.Grb.TabIndex = 0
        Me.Grb.TabStop = False
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Mã nhóm (*)"
        Me.txtMaNhom.Location = New System.Drawing.Point(110, 20)
        Me.txtMaNhom.Name = "txtMaNhom"
        Me.txtMaNhom.Size = New System.Drawing.Size(290, 20)
        Me.txtMaNhom.TabIndex = 1
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Tên nhóm (*)"
        Me.txtTenNhom.Location = New System.Drawing.Point(110, 46)
        Me.txtTenNhom.Name = "txtTenNhom"
        Me.txtTenNhom.Size = New System.Drawing.Size(290, 20)
        Me.txtTenNhom.TabIndex = 2
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Mô tả"
        Me.TxtMota.Location = New System.Drawing.Point(110, 72)
        Me.TxtMota.Name = "TxtMota"
        Me.TxtMota.Size = New System.Drawing.Size(290, 20)
        Me.TxtMota.TabIndex = 3
        '
        'btnThem: hidden, it carries the add right of frmNhomSP
        '
        Me.btnThem.Name = "btnThem"
        Me.btnThem.Visible = False
        Me.btnCap_nhat.Image = My.Resources.Resources.disk
        Me.btnCap_nhat.Location = New System.Drawing.Point(266, 124)
        Me.btnCap_nhat.Name = "btnCap_nhat"
        Me.btnCap_nhat.Size = New System.Drawing.Size(80, 34)
        Me.btnCap_nhat.TabIndex = 1
        Me.btnCap_nhat.Text = "&Lưu"
        Me.btnThoat.Image = My.Resources.Resources.Exit11
        Me.btnThoat.Location = New System.Drawing.Point(352, 124)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Size = New System.Drawing.Size(80, 34)
        Me.btnThoat.TabIndex = 2
        Me.btnThoat.Text = "&Thoát"
        '
        'frmNhomSP_ThemNhanh
        '
        Me.ClientSize = New System.Drawing.Size(444, 170)
        Me.Controls.Add(Me.Grb)
        Me.Controls.Add(Me.btnThem)
        Me.Controls.Add(Me.btnCap_nhat)
        Me.Controls.Add(Me.btnThoat)
        Me.Name = "frmNhomSP_ThemNhanh"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "THÊM NHANH NHÓM SẢN PHẨM"
        CType(Me.ErrPro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Grb.ResumeLayout(False)
        Me.Grb.PerformLayout()
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents ErrPro As System.Windows.Forms.ErrorProvider
    Friend WithEvents Grb As System.Windows.Forms.GroupBox
    Friend WithEvents txtMaNhom As System.Windows.Forms.TextBox
    Friend WithEvents txtTenNhom As System.Windows.Forms.TextBox
    Friend WithEvents TxtMota As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnThem As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCap_nhat As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnThoat As DevExpress.XtraEditors.SimpleButton
End Class
