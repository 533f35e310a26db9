<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBackupCSDL
    Inherits frm_base

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtFile = New System.Windows.Forms.TextBox()
        Me.btnChon = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSaoLuu = New DevExpress.XtraEditors.SimpleButton()
        Me.btnThoat = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Tệp sao lưu"
        Me.txtFile.Location = New System.Drawing.Point(80, 16)
        Me.txtFile.Name = "txtFile"
        Me.txtFile.Size = New System.Drawing.Size(360, 20)
        Me.txtFile.TabIndex = 0
        Me.btnChon.Location = New System.Drawing.Point(446, 14)
        Me.btnChon.Name = "btnChon"
        Me.btnChon.Size = New System.Drawing.Size(30, 23)
        Me.btnChon.TabIndex = 1
        Me.btnChon.Text = "..."
        Me.btnSaoLuu.Image = My.Resources.Resources.disk
        Me.btnSaoLuu.Location = New System.Drawing.Point(310, 50)
        Me.btnSaoLuu.Name = "btnSaoLuu"
        Me.btnSaoLuu.Size = New System.Drawing.Size(80, 34)
        Me.btnSaoLuu.TabIndex = 2
        Me.btnSaoLuu.Text = "&Sao lưu"
        Me.btnThoat.Image = My.Resources.Resources.Exit11
        Me.btnThoat.Location = New System.Drawing.Point(396, 50)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Size = New System.Drawing.Size(80, 34)
        Me.btnThoat.TabIndex = 3
        Me.btnThoat.Text = "&Thoát"
        Me.ClientSize = New System.Drawing.Size(488, 96)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtFile)
        Me.Controls.Add(Me.btnChon)
        Me.Controls.Add(Me.btnSaoLuu)
        Me.Controls.Add(Me.btnThoat)
        Me.Name = "frmBackupCSDL"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SAO LƯU DỮ LIỆU"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFile As System.Windows.Forms.TextBox
    Friend WithEvents btnChon As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSaoLuu As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnThoat As DevExpress.XtraEditors.SimpleButton
End Class
