<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSanpham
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
    Friend WithEvents Txtmavach As System.Windows.Forms.TextBox
    Friend WithEvents Lsv As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents chkXemSP As System.Windows.Forms.CheckBox
    Friend WithEvents btnExports As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnImports As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Chk_nkd As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GridColumn12 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents RepositoryItemCheckEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents spnhap As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents spban As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents spton As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmbkho As DevExpress.XtraEditors.LookUpEdit
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Errpro As System.Windows.Forms.ErrorProvider
    Friend WithEvents btnThem As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCap_nhat As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSua As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnHuy As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnThoat As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnXoa As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Txtmota As System.Windows.Forms.TextBox
    Friend WithEvents TxtMasp As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtTensp As System.Windows.Forms.TextBox
    Friend WithEvents TxtDonVT As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmbManhom As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents cmbBaohanh As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtMahanghoa As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txttoithieu As System.Windows.Forms.TextBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.btnThem = New DevExpress.XtraEditors.SimpleButton
        Me.btnCap_nhat = New DevExpress.XtraEditors.SimpleButton
        Me.btnSua = New DevExpress.XtraEditors.SimpleButton
        Me.btnXoa = New DevExpress.XtraEditors.SimpleButton
        Me.btnHuy = New DevExpress.XtraEditors.SimpleButton
        Me.Errpro = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.btnThoat = New DevExpress.XtraEditors.SimpleButton
        Me.Txtmota = New System.Windows.Forms.TextBox
        Me.TxtMasp = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtTensp = New System.Windows.Forms.TextBox
        Me.TxtDonVT = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.spnhap = New DevExpress.XtraEditors.SpinEdit
        Me.spban = New DevExpress.XtraEditors.SpinEdit
        Me.spton = New DevExpress.XtraEditors.SpinEdit
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.cmbkho = New DevExpress.XtraEditors.LookUpEdit
        Me.Chk_nkd = New DevExpress.XtraEditors.CheckEdit
        Me.Txtmavach = New System.Windows.Forms.TextBox
        Me.CmbManhom = New DevExpress.XtraEditors.LookUpEdit
        Me.txttoithieu = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtMahanghoa = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbBaohanh = New DevExpress.XtraEditors.LookUpEdit
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Lsv = New DevExpress.XtraGrid.GridControl
        Me.RepositoryItemCheckEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.chkXemSP = New System.Windows.Forms.CheckBox
        Me.btnExports = New DevExpress.XtraEditors.SimpleButton
        Me.btnImports = New DevExpress.XtraEditors.SimpleButton
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Errpro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.spnhap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spban.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spton.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbkho.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chk_nkd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbManhom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBaohanh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lsv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        '
        'btnThem
        '
        Me.btnThem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThem.Image = My.Resources.Resources.Add1
        Me.btnThem.Location = New System.Drawing.Point(402, 568)
        Me.btnThem.Name = "btnThem"
        Me.btnThem.Size = New System.Drawing.Size(80, 32)
        Me.btnThem.TabIndex = 2
        Me.btnThem.Text = "&Thêm"
        '
        'btnCap_nhat
        '
        Me.btnCap_nhat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCap_nhat.Image = My.Resources.Resources.disk
        Me.btnCap_nhat.Location = New System.Drawing.Point(490, 568)
        Me.btnCap_nhat.Name = "btnCap_nhat"
        Me.btnCap_nhat.Size = New System.Drawing.Size(80, 32)
        Me.btnCap_nhat.TabIndex = 3
        Me.btnCap_nhat.Text = "&Lưu"
        '
        'btnSua
        '
        Me.btnSua.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSua.Image = My.Resources.Resources.Edit
        Me.btnSua.Location = New System.Drawing.Point(666, 568)
        Me.btnSua.Name = "btnSua"
        Me.btnSua.Size = New System.Drawing.Size(80, 32)
        Me.btnSua.TabIndex = 5
        Me.btnSua.Text = "&Sửa"
        '
        'btnXoa
        '
        Me.btnXoa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnXoa.Image = My.Resources.Resources.Delete1
        Me.btnXoa.Location = New System.Drawing.Point(754, 568)
        Me.btnXoa.Name = "btnXoa"
        Me.btnXoa.Size = New System.Drawing.Size(80, 32)
        Me.btnXoa.TabIndex = 6
        Me.btnXoa.Text = "&Xoá"
        '
        'btnHuy
        '
        Me.btnHuy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHuy.Image = My.Resources.Resources.cross
        Me.btnHuy.Location = New System.Drawing.Point(578, 568)
        Me.btnHuy.Name = "btnHuy"
        Me.btnHuy.Size = New System.Drawing.Size(80, 32)
        Me.btnHuy.TabIndex = 4
        Me.btnHuy.Text = "&Hủy"
        '
        'Errpro
        '
        Me.Errpro.ContainerControl = Me
        '
        'btnThoat
        '
        Me.btnThoat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThoat.Image = My.Resources.Resources.Exit11
        Me.btnThoat.Location = New System.Drawing.Point(842, 568)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Size = New System.Drawing.Size(80, 32)
        Me.btnThoat.TabIndex = 7
        Me.btnThoat.Text = "&Thoát "
        '
        'Txtmota
        '
        Me.Txtmota.AllowDrop = True
        Me.Txtmota.CausesValidation = False
        Me.Txtmota.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtmota.ForeColor = System.Drawing.Color.Black
        Me.Txtmota.Location = New System.Drawing.Point(109, 118)
        Me.Txtmota.Multiline = True
        Me.Txtmota.Name = "Txtmota"
        Me.Txtmota.Size = New System.Drawing.Size(795, 20)
        Me.Txtmota.TabIndex = 16
        '
        'TxtMasp
        '
        Me.TxtMasp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMasp.ForeColor = System.Drawing.Color.Black
        Me.TxtMasp.Location = New System.Drawing.Point(506, 22)
        Me.TxtMasp.Multiline = True
        Me.TxtMasp.Name = "TxtMasp"
        Me.TxtMasp.ReadOnly = True
        Me.TxtMasp.Size = New System.Drawing.Size(101, 20)
        Me.TxtMasp.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(420, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 17)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "ID (*)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(23, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 16)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Nhóm SP (*)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(23, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 16)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Tên SP (*)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(23, 96)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 16)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Đơn vị tính"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TxtTensp
        '
        Me.TxtTensp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTensp.ForeColor = System.Drawing.Color.Black
        Me.TxtTensp.Location = New System.Drawing.Point(109, 46)
        Me.TxtTensp.Multiline = True
        Me.TxtTensp.Name = "TxtTensp"
        Me.TxtTensp.Size = New System.Drawing.Size(564, 20)
        Me.TxtTensp.TabIndex = 6
        '
        'TxtDonVT
        '
        Me.TxtDonVT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDonVT.ForeColor = System.Drawing.Color.Black
        Me.TxtDonVT.Location = New System.Drawing.Point(109, 94)
        Me.TxtDonVT.Multiline = True
        Me.TxtDonVT.Name = "TxtDonVT"
        Me.TxtDonVT.Size = New System.Drawing.Size(300, 20)
        Me.TxtDonVT.TabIndex = 12
        Me.TxtDonVT.WordWrap = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(23, 120)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 16)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "Mô tả"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.spnhap)
        Me.GroupBox1.Controls.Add(Me.spban)
        Me.GroupBox1.Controls.Add(Me.spton)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.cmbkho)
        Me.GroupBox1.Controls.Add(Me.Chk_nkd)
        Me.GroupBox1.Controls.Add(Me.Txtmavach)
        Me.GroupBox1.Controls.Add(Me.CmbManhom)
        Me.GroupBox1.Controls.Add(Me.txttoithieu)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtMahanghoa)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.TxtDonVT)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TxtTensp)
        Me.GroupBox1.Controls.Add(Me.cmbBaohanh)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Txtmota)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.TxtMasp)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 11)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(910, 178)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'spnhap
        '
        Me.spnhap.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spnhap.Location = New System.Drawing.Point(770, 91)
        Me.spnhap.Name = "spnhap"
        Me.spnhap.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.spnhap.Properties.DisplayFormat.FormatString = "###,###,###,###.##"
        Me.spnhap.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.spnhap.Properties.EditFormat.FormatString = "###,###,###,###.##"
        Me.spnhap.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.spnhap.Properties.Mask.EditMask = "###,###,###,###.##"
        Me.spnhap.Size = New System.Drawing.Size(134, 20)
        Me.spnhap.TabIndex = 41
        '
        'spban
        '
        Me.spban.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spban.Location = New System.Drawing.Point(770, 70)
        Me.spban.Name = "spban"
        Me.spban.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.spban.Properties.DisplayFormat.FormatString = "###,###,###,###.##"
        Me.spban.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.spban.Properties.EditFormat.FormatString = "###,###,###,###.##"
        Me.spban.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.spban.Properties.Mask.EditMask = "###,###,###,###.##"
        Me.spban.Size = New System.Drawing.Size(134, 20)
        Me.spban.TabIndex = 42
        '
        'spton
        '
        Me.spton.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spton.Location = New System.Drawing.Point(770, 48)
        Me.spton.Name = "spton"
        Me.spton.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.spton.Properties.DisplayFormat.FormatString = "###,###,###,###.##"
        Me.spton.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.spton.Properties.EditFormat.FormatString = "###,###,###,###.##"
        Me.spton.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.spton.Properties.Mask.EditMask = "###,###,###,###.##"
        Me.spton.Size = New System.Drawing.Size(134, 20)
        Me.spton.TabIndex = 43
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(702, 96)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(62, 16)
        Me.Label15.TabIndex = 40
        Me.Label15.Text = "Giá nhập"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(702, 73)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(55, 16)
        Me.Label14.TabIndex = 39
        Me.Label14.Text = "Giá bán"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(702, 47)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(60, 16)
        Me.Label13.TabIndex = 38
        Me.Label13.Text = "Tồn cuối"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(613, 24)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(64, 16)
        Me.Label12.TabIndex = 37
        Me.Label12.Text = "Kho hàng"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbkho
        '
        Me.cmbkho.AllowDrop = True
        Me.cmbkho.Location = New System.Drawing.Point(683, 20)
        Me.cmbkho.Name = "cmbkho"
        Me.cmbkho.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbkho.Properties.Appearance.Options.UseFont = True
        Me.cmbkho.Properties.AutoHeight = False
        Me.cmbkho.Properties.AutoSearchColumnIndex = 1
        Me.cmbkho.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbkho.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Makho", 45, "Mã kho"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Tenkho", 75, "Tên kho")})
        Me.cmbkho.Properties.NullText = ""
        Me.cmbkho.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbkho.Size = New System.Drawing.Size(221, 22)
        Me.cmbkho.TabIndex = 36
        '
        'Chk_nkd
        '
        Me.Chk_nkd.AllowDrop = True
        Me.Chk_nkd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Chk_nkd.Location = New System.Drawing.Point(705, 144)
        Me.Chk_nkd.Name = "Chk_nkd"
        Me.Chk_nkd.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_nkd.Properties.Appearance.Options.UseFont = True
        Me.Chk_nkd.Properties.Caption = "Ngừng kinh doanh"
        Me.Chk_nkd.Size = New System.Drawing.Size(151, 21)
        Me.Chk_nkd.TabIndex = 19
        '
        'Txtmavach
        '
        Me.Txtmavach.Location = New System.Drawing.Point(508, 70)
        Me.Txtmavach.Name = "Txtmavach"
        Me.Txtmavach.Size = New System.Drawing.Size(165, 21)
        Me.Txtmavach.TabIndex = 10
        '
        'CmbManhom
        '
        Me.CmbManhom.AllowDrop = True
        Me.CmbManhom.Location = New System.Drawing.Point(109, 22)
        Me.CmbManhom.Name = "CmbManhom"
        Me.CmbManhom.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbManhom.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CmbManhom.Properties.Appearance.Options.UseFont = True
        Me.CmbManhom.Properties.Appearance.Options.UseForeColor = True
        Me.CmbManhom.Properties.AutoHeight = False
        Me.CmbManhom.Properties.AutoSearchColumnIndex = 1
        Me.CmbManhom.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph)})
        Me.CmbManhom.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Manhom", 45, "Mã nhóm"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Tennhom", 75, "Tên nhóm")})
        Me.CmbManhom.Properties.NullText = ""
        Me.CmbManhom.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.CmbManhom.Size = New System.Drawing.Size(300, 20)
        Me.CmbManhom.TabIndex = 1
        '
        'txttoithieu
        '
        Me.txttoithieu.AllowDrop = True
        Me.txttoithieu.CausesValidation = False
        Me.txttoithieu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txttoithieu.ForeColor = System.Drawing.Color.Black
        Me.txttoithieu.Location = New System.Drawing.Point(508, 94)
        Me.txttoithieu.Multiline = True
        Me.txttoithieu.Name = "txttoithieu"
        Me.txttoithieu.Size = New System.Drawing.Size(165, 20)
        Me.txttoithieu.TabIndex = 14
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(422, 96)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(72, 16)
        Me.Label10.TabIndex = 13
        Me.Label10.Text = "SL tối thiểu"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(23, 72)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(66, 16)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Mã SP (*)"
        '
        'txtMahanghoa
        '
        Me.txtMahanghoa.AllowDrop = True
        Me.txtMahanghoa.CausesValidation = False
        Me.txtMahanghoa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMahanghoa.ForeColor = System.Drawing.Color.Black
        Me.txtMahanghoa.Location = New System.Drawing.Point(109, 70)
        Me.txtMahanghoa.Multiline = True
        Me.txtMahanghoa.Name = "txtMahanghoa"
        Me.txtMahanghoa.Size = New System.Drawing.Size(300, 20)
        Me.txtMahanghoa.TabIndex = 8
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(422, 72)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(55, 16)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "Mã vạch"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(355, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(0, 16)
        Me.Label8.TabIndex = 2
        Me.Label8.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Enabled = False
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(23, 144)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 16)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Bảo hành"
        '
        'cmbBaohanh
        '
        Me.cmbBaohanh.AllowDrop = True
        Me.cmbBaohanh.Location = New System.Drawing.Point(109, 142)
        Me.cmbBaohanh.Name = "cmbBaohanh"
        Me.cmbBaohanh.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBaohanh.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.cmbBaohanh.Properties.Appearance.Options.UseFont = True
        Me.cmbBaohanh.Properties.Appearance.Options.UseForeColor = True
        Me.cmbBaohanh.Properties.AutoHeight = False
        Me.cmbBaohanh.Properties.AutoSearchColumnIndex = 1
        Me.cmbBaohanh.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBaohanh.Properties.NullText = ""
        Me.cmbBaohanh.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbBaohanh.Size = New System.Drawing.Size(300, 20)
        Me.cmbBaohanh.TabIndex = 18
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn4, Me.GridColumn5, Me.GridColumn6, Me.GridColumn7, Me.GridColumn8, Me.GridColumn9, Me.GridColumn10, Me.GridColumn11, Me.GridColumn12})
        Me.GridView1.GridControl = Me.Lsv
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowFooter = True
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "ID"
        Me.GridColumn1.FieldName = "ID"
        Me.GridColumn1.Name = "GridColumn1"
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "ID"
        Me.GridColumn2.FieldName = "Masp"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 0
        Me.GridColumn2.Width = 44
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Mã nhóm"
        Me.GridColumn3.FieldName = "Manhom"
        Me.GridColumn3.Name = "GridColumn3"
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Tên nhóm"
        Me.GridColumn4.FieldName = "Tennhom"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 2
        Me.GridColumn4.Width = 134
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "Mã SP"
        Me.GridColumn5.FieldName = "Mahanghoa"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 1
        Me.GridColumn5.Width = 80
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "Tên sản phẩm"
        Me.GridColumn6.FieldName = "tensp"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.SummaryItem.DisplayFormat = "Tổng số sản phẩm:{0:###,###}"
        Me.GridColumn6.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 3
        Me.GridColumn6.Width = 277
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "ĐVT"
        Me.GridColumn7.FieldName = "DonVT"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 4
        Me.GridColumn7.Width = 64
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "Bảo hành"
        Me.GridColumn8.FieldName = "BH"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 5
        Me.GridColumn8.Width = 91
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "Mô tả"
        Me.GridColumn9.FieldName = "Mota"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 7
        Me.GridColumn9.Width = 185
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "Mã vạch"
        Me.GridColumn10.FieldName = "Barcode"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 8
        Me.GridColumn10.Width = 143
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "SL tối thiểu"
        Me.GridColumn11.DisplayFormat.FormatString = "###,###"
        Me.GridColumn11.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn11.FieldName = "SL_Toithieu"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 6
        Me.GridColumn11.Width = 87
        '
        'GridColumn12
        '
        Me.GridColumn12.Caption = "Tình trạng"
        Me.GridColumn12.ColumnEdit = Me.RepositoryItemCheckEdit1
        Me.GridColumn12.FieldName = "finish"
        Me.GridColumn12.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Right
        Me.GridColumn12.Name = "GridColumn12"
        Me.GridColumn12.Visible = True
        Me.GridColumn12.VisibleIndex = 9
        '
        'Lsv
        '
        Me.Lsv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lsv.Location = New System.Drawing.Point(12, 195)
        Me.Lsv.MainView = Me.GridView1
        Me.Lsv.Name = "Lsv"
        Me.Lsv.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit2})
        Me.Lsv.Size = New System.Drawing.Size(910, 367)
        Me.Lsv.TabIndex = 1
        Me.Lsv.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'RepositoryItemCheckEdit2
        '
        Me.RepositoryItemCheckEdit2.AutoHeight = False
        Me.RepositoryItemCheckEdit2.Name = "RepositoryItemCheckEdit2"
        '
        'chkXemSP
        '
        Me.chkXemSP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkXemSP.AutoSize = True
        Me.chkXemSP.Location = New System.Drawing.Point(12, 583)
        Me.chkXemSP.Name = "chkXemSP"
        Me.chkXemSP.Size = New System.Drawing.Size(131, 17)
        Me.chkXemSP.TabIndex = 19
        Me.chkXemSP.Text = "Xem SP theo Nhóm SP"
        Me.chkXemSP.UseVisualStyleBackColor = True
        '
        'btnExports
        '
        Me.btnExports.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExports.Image = My.Resources.Resources.exports
        Me.btnExports.Location = New System.Drawing.Point(230, 568)
        Me.btnExports.Name = "btnExports"
        Me.btnExports.Size = New System.Drawing.Size(80, 32)
        Me.btnExports.TabIndex = 21
        Me.btnExports.Text = "&Export"
        '
        'btnImports
        '
        Me.btnImports.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImports.Image = My.Resources.Resources._imports
        Me.btnImports.Location = New System.Drawing.Point(316, 568)
        Me.btnImports.Name = "btnImports"
        Me.btnImports.Size = New System.Drawing.Size(80, 32)
        Me.btnImports.TabIndex = 20
        Me.btnImports.Text = "&Import"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 587)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(200, 23)
        Me.ProgressBar1.TabIndex = 22
        Me.ProgressBar1.Visible = False
        '
        'frmSanpham
        '
        Me.Appearance.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(934, 612)
        Me.Controls.Add(Me.btnExports)
        Me.Controls.Add(Me.btnImports)
        Me.Controls.Add(Me.chkXemSP)
        Me.Controls.Add(Me.Lsv)
        Me.Controls.Add(Me.btnThoat)
        Me.Controls.Add(Me.btnThem)
        Me.Controls.Add(Me.btnCap_nhat)
        Me.Controls.Add(Me.btnSua)
        Me.Controls.Add(Me.btnXoa)
        Me.Controls.Add(Me.btnHuy)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ProgressBar1)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(750, 600)
        Me.Name = "frmSanpham"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DANH MỤC SẢN PHẨM"
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Errpro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.spnhap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spban.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spton.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbkho.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chk_nkd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbManhom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBaohanh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lsv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
