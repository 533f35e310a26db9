<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDangNhap
    Inherits frm_base

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.txtUsername = New DevExpress.XtraEditors.TextEdit
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.btnDangNhap = New DevExpress.XtraEditors.SimpleButton
        Me.btnThoat = New DevExpress.XtraEditors.SimpleButton
        Me.SuspendLayout()
        Me.LabelControl1.Location = New System.Drawing.Point(20, 23)
        Me.LabelControl1.Text = "Tên đăng nhập"
        Me.LabelControl2.Location = New System.Drawing.Point(20, 55)
        Me.LabelControl2.Text = "Mật khẩu"
        Me.txtUsername.Location = New System.Drawing.Point(120, 20)
        Me.txtUsername.Size = New System.Drawing.Size(180, 20)
        Me.txtUsername.TabIndex = 0
        Me.txtPassword.Location = New System.Drawing.Point(120, 52)
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(180, 20)
        Me.txtPassword.TabIndex = 1
        Me.btnDangNhap.Location = New System.Drawing.Point(120, 88)
        Me.btnDangNhap.Size = New System.Drawing.Size(85, 25)
        Me.btnDangNhap.TabIndex = 2
        Me.btnDangNhap.Text = "Đăng nhập"
        Me.btnThoat.Location = New System.Drawing.Point(215, 88)
        Me.btnThoat.Size = New System.Drawing.Size(85, 25)
        Me.btnThoat.TabIndex = 3
        Me.btnThoat.Text = "Thoát"
        Me.AcceptButton = Me.btnDangNhap
        Me.CancelButton = Me.btnThoat
        Me.ClientSize = New System.Drawing.Size(330, 130)
        Me.Controls.Add(Me.btnThoat)
        Me.Controls.Add(Me.btnDangNhap)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.txtUsername)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDangNhap"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Đăng nhập"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtUsername As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents btnDangNhap As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnThoat As DevExpress.XtraEditors.SimpleButton
End Class
