<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmThemDonVi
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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Label2 = New System.Windows.Forms.Label
        Me.Grb = New System.Windows.Forms.GroupBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.DtpNgay = New DevExpress.XtraEditors.DateEdit
        Me.chkcopy = New System.Windows.Forms.CheckBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtnganhang = New DevExpress.XtraEditors.MemoEdit
        Me.CheckButton2 = New DevExpress.XtraEditors.CheckButton
        Me.CheckButton1 = New DevExpress.XtraEditors.CheckButton
        Me.chk_finish = New DevExpress.XtraEditors.CheckEdit
        Me.chk_ncc = New DevExpress.XtraEditors.CheckEdit
        Me.txthanmuc = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtTenvt = New System.Windows.Forms.TextBox
        Me.TxtEmail = New System.Windows.Forms.TextBox
        Me.TxtFax = New System.Windows.Forms.TextBox
        Me.TxtTel = New System.Windows.Forms.TextBox
        Me.TxtDiaChi = New System.Windows.Forms.TextBox
        Me.txtTen = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtMa = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.cmbCapkh = New DevExpress.XtraEditors.LookUpEdit
        Me.CheckBox_khoano = New System.Windows.Forms.CheckBox
        Me.ErrPro = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.btnCap_nhat = New DevExpress.XtraEditors.SimpleButton
        Me.btnHuy = New DevExpress.XtraEditors.SimpleButton
        Me.btnThem = New DevExpress.XtraEditors.SimpleButton
        Me.btnSua = New DevExpress.XtraEditors.SimpleButton
        Me.btnXoa = New DevExpress.XtraEditors.SimpleButton
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.btnThoat = New DevExpress.XtraEditors.SimpleButton
        Me.CmbTimkiem = New DevExpress.XtraEditors.LookUpEdit
        Me.Label8 = New System.Windows.Forms.Label
        Me.btnInTK = New DevExpress.XtraEditors.SimpleButton
        Me.Lsv = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn28 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn27 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.GridColumn13 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCheckEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.AdvBandedGridView1 = New DevExpress.XtraGrid.Views.BandedGrid.AdvBandedGridView
        Me.GridBand1 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand
        Me.BandedGridColumn1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.BandedGridColumn2 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.BandedGridColumn3 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.BandedGridColumn4 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.BandedGridColumn5 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.BandedGridColumn6 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.BandedGridColumn7 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.BandedGridColumn8 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.BandedGridColumn9 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.BandedGridColumn10 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.BandedGridColumn11 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.BandedGridColumn12 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.BandedGridColumn13 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.CardView1 = New DevExpress.XtraGrid.Views.Card.CardView
        Me.GridColumn14 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn15 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn16 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn17 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn18 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn19 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn20 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn21 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn22 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn23 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn24 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn25 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn26 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.btnExport = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.Grb.SuspendLayout()
        CType(Me.DtpNgay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtpNgay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtnganhang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chk_finish.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chk_ncc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCapkh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrPro, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbTimkiem.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lsv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AdvBandedGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CardView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(40, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 14)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Mã đơn vị"
        '
        'Grb
        '
        Me.Grb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grb.Controls.Add(Me.Label12)
        Me.Grb.Controls.Add(Me.DtpNgay)
        Me.Grb.Controls.Add(Me.chkcopy)
        Me.Grb.Controls.Add(Me.Label11)
        Me.Grb.Controls.Add(Me.txtnganhang)
        Me.Grb.Controls.Add(Me.CheckButton2)
        Me.Grb.Controls.Add(Me.CheckButton1)
        Me.Grb.Controls.Add(Me.chk_finish)
        Me.Grb.Controls.Add(Me.chk_ncc)
        Me.Grb.Controls.Add(Me.txthanmuc)
        Me.Grb.Controls.Add(Me.Label10)
        Me.Grb.Controls.Add(Me.Label7)
        Me.Grb.Controls.Add(Me.txtTenvt)
        Me.Grb.Controls.Add(Me.TxtEmail)
        Me.Grb.Controls.Add(Me.TxtFax)
        Me.Grb.Controls.Add(Me.TxtTel)
        Me.Grb.Controls.Add(Me.TxtDiaChi)
        Me.Grb.Controls.Add(Me.txtTen)
        Me.Grb.Controls.Add(Me.Label6)
        Me.Grb.Controls.Add(Me.Label5)
        Me.Grb.Controls.Add(Me.Label4)
        Me.Grb.Controls.Add(Me.Label1)
        Me.Grb.Controls.Add(Me.Label3)
        Me.Grb.Controls.Add(Me.Label2)
        Me.Grb.Controls.Add(Me.txtMa)
        Me.Grb.Controls.Add(Me.Label9)
        Me.Grb.Controls.Add(Me.cmbCapkh)
        Me.Grb.Controls.Add(Me.CheckBox_khoano)
        Me.Grb.Location = New System.Drawing.Point(12, -6)
        Me.Grb.Name = "Grb"
        Me.Grb.Size = New System.Drawing.Size(1048, 196)
        Me.Grb.TabIndex = 0
        Me.Grb.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(40, 173)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(89, 14)
        Me.Label12.TabIndex = 26
        Me.Label12.Text = "Ngày thành lập"
        '
        'DtpNgay
        '
        Me.DtpNgay.EditValue = Nothing
        Me.DtpNgay.Location = New System.Drawing.Point(133, 166)
        Me.DtpNgay.Name = "DtpNgay"
        Me.DtpNgay.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpNgay.Properties.Appearance.Options.UseFont = True
        Me.DtpNgay.Properties.AutoHeight = False
        Me.DtpNgay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DtpNgay.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.DtpNgay.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DtpNgay.Properties.EditFormat.FormatString = "dd/MM/yyyy"
        Me.DtpNgay.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DtpNgay.Properties.Mask.EditMask = "dd/MM/yyyy"
        Me.DtpNgay.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.DtpNgay.Size = New System.Drawing.Size(136, 24)
        Me.DtpNgay.TabIndex = 25
        Me.DtpNgay.Tag = "Ngay"
        '
        'chkcopy
        '
        Me.chkcopy.AutoSize = True
        Me.chkcopy.Checked = True
        Me.chkcopy.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkcopy.Location = New System.Drawing.Point(886, 146)
        Me.chkcopy.Name = "chkcopy"
        Me.chkcopy.Size = New System.Drawing.Size(117, 30)
        Me.chkcopy.TabIndex = 24
        Me.chkcopy.Text = "Lấy đơn vị " & vbCrLf & "làm người giao dịch"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(422, 149)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(84, 28)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "Thông tin " & vbCrLf & "TK ngân hàng"
        '
        'txtnganhang
        '
        Me.txtnganhang.Location = New System.Drawing.Point(533, 140)
        Me.txtnganhang.Name = "txtnganhang"
        Me.txtnganhang.Size = New System.Drawing.Size(327, 47)
        Me.txtnganhang.TabIndex = 22
        '
        'CheckButton2
        '
        Me.CheckButton2.Location = New System.Drawing.Point(1024, 113)
        Me.CheckButton2.Name = "CheckButton2"
        Me.CheckButton2.Size = New System.Drawing.Size(24, 23)
        Me.CheckButton2.TabIndex = 21
        Me.CheckButton2.Tag = "cview"
        Me.CheckButton2.Text = "cview"
        Me.CheckButton2.Visible = False
        '
        'CheckButton1
        '
        Me.CheckButton1.Location = New System.Drawing.Point(1024, 84)
        Me.CheckButton1.Name = "CheckButton1"
        Me.CheckButton1.Size = New System.Drawing.Size(24, 23)
        Me.CheckButton1.TabIndex = 21
        Me.CheckButton1.Tag = "gview"
        Me.CheckButton1.Text = "gview"
        Me.CheckButton1.Visible = False
        '
        'chk_finish
        '
        Me.chk_finish.Location = New System.Drawing.Point(884, 101)
        Me.chk_finish.Name = "chk_finish"
        Me.chk_finish.Properties.Caption = "Ngừng giao dịch"
        Me.chk_finish.Size = New System.Drawing.Size(119, 19)
        Me.chk_finish.TabIndex = 20
        '
        'chk_ncc
        '
        Me.chk_ncc.Location = New System.Drawing.Point(884, 61)
        Me.chk_ncc.Name = "chk_ncc"
        Me.chk_ncc.Properties.Caption = "Nhà cung cấp"
        Me.chk_ncc.Size = New System.Drawing.Size(94, 19)
        Me.chk_ncc.TabIndex = 19
        '
        'txthanmuc
        '
        Me.txthanmuc.Location = New System.Drawing.Point(133, 142)
        Me.txthanmuc.Name = "txthanmuc"
        Me.txthanmuc.Size = New System.Drawing.Size(264, 21)
        Me.txthanmuc.TabIndex = 17
        Me.txthanmuc.Text = "0"
        Me.txthanmuc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(40, 145)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(68, 14)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "Giới hạn nợ"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(509, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(81, 15)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Tên viết tắt (*)"
        '
        'txtTenvt
        '
        Me.txtTenvt.Location = New System.Drawing.Point(596, 17)
        Me.txtTenvt.Name = "txtTenvt"
        Me.txtTenvt.Size = New System.Drawing.Size(264, 21)
        Me.txtTenvt.TabIndex = 3
        '
        'TxtEmail
        '
        Me.TxtEmail.Location = New System.Drawing.Point(133, 92)
        Me.TxtEmail.Name = "TxtEmail"
        Me.TxtEmail.Size = New System.Drawing.Size(264, 21)
        Me.TxtEmail.TabIndex = 9
        '
        'TxtFax
        '
        Me.TxtFax.Location = New System.Drawing.Point(533, 92)
        Me.TxtFax.Name = "TxtFax"
        Me.TxtFax.Size = New System.Drawing.Size(327, 21)
        Me.TxtFax.TabIndex = 11
        '
        'TxtTel
        '
        Me.TxtTel.Location = New System.Drawing.Point(133, 117)
        Me.TxtTel.Name = "TxtTel"
        Me.TxtTel.Size = New System.Drawing.Size(264, 21)
        Me.TxtTel.TabIndex = 13
        '
        'TxtDiaChi
        '
        Me.TxtDiaChi.Location = New System.Drawing.Point(133, 67)
        Me.TxtDiaChi.Name = "TxtDiaChi"
        Me.TxtDiaChi.Size = New System.Drawing.Size(727, 21)
        Me.TxtDiaChi.TabIndex = 7
        '
        'txtTen
        '
        Me.txtTen.Location = New System.Drawing.Point(133, 42)
        Me.txtTen.Name = "txtTen"
        Me.txtTen.Size = New System.Drawing.Size(727, 21)
        Me.txtTen.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(40, 95)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(68, 14)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Mã số thuế"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(425, 95)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(34, 14)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Email"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(40, 120)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 14)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Điện thoại"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(40, 70)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 14)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Địa chỉ"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(40, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 14)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Tên đơn vị (*)"
        '
        'txtMa
        '
        Me.txtMa.Location = New System.Drawing.Point(133, 17)
        Me.txtMa.Name = "txtMa"
        Me.txtMa.Size = New System.Drawing.Size(264, 21)
        Me.txtMa.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(425, 120)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(46, 14)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Cấp KH"
        '
        'cmbCapkh
        '
        Me.cmbCapkh.Location = New System.Drawing.Point(533, 116)
        Me.cmbCapkh.Name = "cmbCapkh"
        Me.cmbCapkh.Properties.AutoHeight = False
        Me.cmbCapkh.Properties.AutoSearchColumnIndex = 1
        Me.cmbCapkh.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCapkh.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Macap", "Mã cấp", 30, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Tencap", 70, "Tên cấp")})
        Me.cmbCapkh.Properties.NullText = ""
        Me.cmbCapkh.Properties.PopupWidth = 200
        Me.cmbCapkh.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbCapkh.Size = New System.Drawing.Size(327, 22)
        Me.cmbCapkh.TabIndex = 15
        '
        'CheckBox_khoano
        '
        Me.CheckBox_khoano.AutoSize = True
        Me.CheckBox_khoano.Location = New System.Drawing.Point(884, 23)
        Me.CheckBox_khoano.Name = "CheckBox_khoano"
        Me.CheckBox_khoano.Size = New System.Drawing.Size(65, 17)
        Me.CheckBox_khoano.TabIndex = 18
        Me.CheckBox_khoano.Text = "Khoá nợ"
        '
        'ErrPro
        '
        Me.ErrPro.ContainerControl = Me
        '
        'btnCap_nhat
        '
        Me.btnCap_nhat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCap_nhat.Image = My.Resources.Resources.disk
        Me.btnCap_nhat.Location = New System.Drawing.Point(632, 570)
        Me.btnCap_nhat.Name = "btnCap_nhat"
        Me.btnCap_nhat.Size = New System.Drawing.Size(80, 30)
        Me.btnCap_nhat.TabIndex = 4
        Me.btnCap_nhat.Text = "&Lưu"
        '
        'btnHuy
        '
        Me.btnHuy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHuy.Image = My.Resources.Resources.cross
        Me.btnHuy.Location = New System.Drawing.Point(719, 570)
        Me.btnHuy.Name = "btnHuy"
        Me.btnHuy.Size = New System.Drawing.Size(80, 30)
        Me.btnHuy.TabIndex = 5
        Me.btnHuy.Text = "&Hủy"
        '
        'btnThem
        '
        Me.btnThem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThem.Image = My.Resources.Resources.Add1
        Me.btnThem.Location = New System.Drawing.Point(545, 570)
        Me.btnThem.Name = "btnThem"
        Me.btnThem.Size = New System.Drawing.Size(80, 30)
        Me.btnThem.TabIndex = 3
        Me.btnThem.Text = "&Thêm"
        '
        'btnSua
        '
        Me.btnSua.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSua.Image = My.Resources.Resources.Edit
        Me.btnSua.Location = New System.Drawing.Point(806, 570)
        Me.btnSua.Name = "btnSua"
        Me.btnSua.Size = New System.Drawing.Size(80, 30)
        Me.btnSua.TabIndex = 6
        Me.btnSua.Text = "&Sửa "
        '
        'btnXoa
        '
        Me.btnXoa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnXoa.Image = My.Resources.Resources.Delete1
        Me.btnXoa.Location = New System.Drawing.Point(893, 570)
        Me.btnXoa.Name = "btnXoa"
        Me.btnXoa.Size = New System.Drawing.Size(80, 30)
        Me.btnXoa.TabIndex = 7
        Me.btnXoa.Text = "&Xoá "
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Tên viết tắt"
        Me.ColumnHeader1.Width = 87
        '
        'btnThoat
        '
        Me.btnThoat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThoat.Image = My.Resources.Resources.Exit11
        Me.btnThoat.Location = New System.Drawing.Point(980, 570)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Size = New System.Drawing.Size(80, 30)
        Me.btnThoat.TabIndex = 8
        Me.btnThoat.Text = "&Thoát "
        '
        'CmbTimkiem
        '
        Me.CmbTimkiem.Location = New System.Drawing.Point(145, 206)
        Me.CmbTimkiem.Name = "CmbTimkiem"
        Me.CmbTimkiem.Properties.AutoHeight = False
        Me.CmbTimkiem.Properties.AutoSearchColumnIndex = 1
        Me.CmbTimkiem.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CmbTimkiem.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Madv", "Mã DV", 30, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("tenvt", 70, "Tên VT"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Tendv", 120, "Tên DV")})
        Me.CmbTimkiem.Properties.NullText = ""
        Me.CmbTimkiem.Properties.PopupWidth = 200
        Me.CmbTimkiem.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.CmbTimkiem.Size = New System.Drawing.Size(264, 22)
        Me.CmbTimkiem.TabIndex = 2
        Me.CmbTimkiem.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(63, 210)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(66, 17)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Tìm kiếm "
        Me.Label8.Visible = False
        '
        'btnInTK
        '
        Me.btnInTK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInTK.Image = My.Resources.Resources.printer
        Me.btnInTK.Location = New System.Drawing.Point(459, 570)
        Me.btnInTK.Name = "btnInTK"
        Me.btnInTK.Size = New System.Drawing.Size(80, 30)
        Me.btnInTK.TabIndex = 2
        Me.btnInTK.Text = "&In"
        '
        'Lsv
        '
        Me.Lsv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lsv.Location = New System.Drawing.Point(12, 195)
        Me.Lsv.MainView = Me.GridView1
        Me.Lsv.Name = "Lsv"
        Me.Lsv.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit1, Me.RepositoryItemCheckEdit2})
        Me.Lsv.Size = New System.Drawing.Size(1048, 369)
        Me.Lsv.TabIndex = 1
        Me.Lsv.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1, Me.AdvBandedGridView1, Me.CardView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn4, Me.GridColumn28, Me.GridColumn5, Me.GridColumn6, Me.GridColumn7, Me.GridColumn8, Me.GridColumn27, Me.GridColumn9, Me.GridColumn10, Me.GridColumn11, Me.GridColumn12, Me.GridColumn13})
        Me.GridView1.GridControl = Me.Lsv
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowFooter = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "ID"
        Me.GridColumn1.FieldName = "ID"
        Me.GridColumn1.Name = "GridColumn1"
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Mã Đv"
        Me.GridColumn2.FieldName = "MaDV"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 0
        Me.GridColumn2.Width = 46
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Tên viết tắt"
        Me.GridColumn3.FieldName = "tenvt"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 1
        Me.GridColumn3.Width = 64
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Tên đơn vị"
        Me.GridColumn4.FieldName = "TenDV"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.SummaryItem.DisplayFormat = "Tổng số đơn vị:{0:###,###}"
        Me.GridColumn4.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 2
        Me.GridColumn4.Width = 162
        '
        'GridColumn28
        '
        Me.GridColumn28.Caption = "Ngày thành lập"
        Me.GridColumn28.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.GridColumn28.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn28.FieldName = "Ngaysinh"
        Me.GridColumn28.Name = "GridColumn28"
        Me.GridColumn28.OptionsColumn.AllowEdit = False
        Me.GridColumn28.OptionsColumn.AllowFocus = False
        Me.GridColumn28.Visible = True
        Me.GridColumn28.VisibleIndex = 3
        Me.GridColumn28.Width = 80
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "Địa chỉ"
        Me.GridColumn5.FieldName = "DiaChi"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 4
        Me.GridColumn5.Width = 119
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "Điện thoại"
        Me.GridColumn6.FieldName = "Tel"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 5
        Me.GridColumn6.Width = 47
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "Email"
        Me.GridColumn7.FieldName = "Fax"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 6
        Me.GridColumn7.Width = 36
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "Mã số thuế"
        Me.GridColumn8.FieldName = "Email"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 7
        Me.GridColumn8.Width = 46
        '
        'GridColumn27
        '
        Me.GridColumn27.Caption = "Ngân hàng"
        Me.GridColumn27.FieldName = "Nganhang"
        Me.GridColumn27.Name = "GridColumn27"
        Me.GridColumn27.Visible = True
        Me.GridColumn27.VisibleIndex = 8
        Me.GridColumn27.Width = 105
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "Khoá nợ"
        Me.GridColumn9.FieldName = "Khoano"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 9
        Me.GridColumn9.Width = 48
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "Cấp KH"
        Me.GridColumn10.FieldName = "Capkh"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 10
        Me.GridColumn10.Width = 88
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "Giới hạn nợ"
        Me.GridColumn11.DisplayFormat.FormatString = "###,###"
        Me.GridColumn11.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn11.FieldName = "Hanmucno"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 11
        Me.GridColumn11.Width = 66
        '
        'GridColumn12
        '
        Me.GridColumn12.Caption = "NCC"
        Me.GridColumn12.ColumnEdit = Me.RepositoryItemCheckEdit1
        Me.GridColumn12.FieldName = "loaikh"
        Me.GridColumn12.Name = "GridColumn12"
        Me.GridColumn12.Visible = True
        Me.GridColumn12.VisibleIndex = 12
        Me.GridColumn12.Width = 43
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        '
        'GridColumn13
        '
        Me.GridColumn13.Caption = "Tình trạng"
        Me.GridColumn13.ColumnEdit = Me.RepositoryItemCheckEdit2
        Me.GridColumn13.FieldName = "finish"
        Me.GridColumn13.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Right
        Me.GridColumn13.Name = "GridColumn13"
        Me.GridColumn13.Visible = True
        Me.GridColumn13.VisibleIndex = 13
        Me.GridColumn13.Width = 66
        '
        'RepositoryItemCheckEdit2
        '
        Me.RepositoryItemCheckEdit2.AutoHeight = False
        Me.RepositoryItemCheckEdit2.Name = "RepositoryItemCheckEdit2"
        '
        'AdvBandedGridView1
        '
        Me.AdvBandedGridView1.Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {Me.GridBand1})
        Me.AdvBandedGridView1.Columns.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() {Me.BandedGridColumn1, Me.BandedGridColumn2, Me.BandedGridColumn3, Me.BandedGridColumn4, Me.BandedGridColumn5, Me.BandedGridColumn6, Me.BandedGridColumn7, Me.BandedGridColumn8, Me.BandedGridColumn9, Me.BandedGridColumn10, Me.BandedGridColumn11, Me.BandedGridColumn12, Me.BandedGridColumn13})
        Me.AdvBandedGridView1.GridControl = Me.Lsv
        Me.AdvBandedGridView1.Name = "AdvBandedGridView1"
        Me.AdvBandedGridView1.OptionsBehavior.Editable = False
        Me.AdvBandedGridView1.OptionsView.ShowAutoFilterRow = True
        Me.AdvBandedGridView1.OptionsView.ShowGroupPanel = False
        '
        'GridBand1
        '
        Me.GridBand1.Caption = "GridBand1"
        Me.GridBand1.Columns.Add(Me.BandedGridColumn1)
        Me.GridBand1.Columns.Add(Me.BandedGridColumn2)
        Me.GridBand1.Columns.Add(Me.BandedGridColumn3)
        Me.GridBand1.Columns.Add(Me.BandedGridColumn4)
        Me.GridBand1.Columns.Add(Me.BandedGridColumn5)
        Me.GridBand1.Columns.Add(Me.BandedGridColumn6)
        Me.GridBand1.Columns.Add(Me.BandedGridColumn7)
        Me.GridBand1.Columns.Add(Me.BandedGridColumn8)
        Me.GridBand1.Columns.Add(Me.BandedGridColumn9)
        Me.GridBand1.Columns.Add(Me.BandedGridColumn10)
        Me.GridBand1.Columns.Add(Me.BandedGridColumn11)
        Me.GridBand1.Columns.Add(Me.BandedGridColumn12)
        Me.GridBand1.Columns.Add(Me.BandedGridColumn13)
        Me.GridBand1.Name = "GridBand1"
        Me.GridBand1.Width = 995
        '
        'BandedGridColumn1
        '
        Me.BandedGridColumn1.Caption = "ID"
        Me.BandedGridColumn1.FieldName = "ID"
        Me.BandedGridColumn1.Name = "BandedGridColumn1"
        Me.BandedGridColumn1.Visible = True
        '
        'BandedGridColumn2
        '
        Me.BandedGridColumn2.Caption = "Mã Đv"
        Me.BandedGridColumn2.FieldName = "MaDV"
        Me.BandedGridColumn2.Name = "BandedGridColumn2"
        Me.BandedGridColumn2.Visible = True
        Me.BandedGridColumn2.Width = 36
        '
        'BandedGridColumn3
        '
        Me.BandedGridColumn3.Caption = "Tên viết tắt"
        Me.BandedGridColumn3.FieldName = "tenvt"
        Me.BandedGridColumn3.Name = "BandedGridColumn3"
        Me.BandedGridColumn3.Visible = True
        Me.BandedGridColumn3.Width = 57
        '
        'BandedGridColumn4
        '
        Me.BandedGridColumn4.Caption = "Tên đơn vị"
        Me.BandedGridColumn4.FieldName = "TenDV"
        Me.BandedGridColumn4.Name = "BandedGridColumn4"
        Me.BandedGridColumn4.Visible = True
        Me.BandedGridColumn4.Width = 186
        '
        'BandedGridColumn5
        '
        Me.BandedGridColumn5.Caption = "Địa chỉ"
        Me.BandedGridColumn5.FieldName = "DiaChi"
        Me.BandedGridColumn5.Name = "BandedGridColumn5"
        Me.BandedGridColumn5.Visible = True
        Me.BandedGridColumn5.Width = 142
        '
        'BandedGridColumn6
        '
        Me.BandedGridColumn6.Caption = "Điện thoại"
        Me.BandedGridColumn6.FieldName = "Tel"
        Me.BandedGridColumn6.Name = "BandedGridColumn6"
        Me.BandedGridColumn6.Visible = True
        Me.BandedGridColumn6.Width = 59
        '
        'BandedGridColumn7
        '
        Me.BandedGridColumn7.Caption = "Email"
        Me.BandedGridColumn7.FieldName = "Fax"
        Me.BandedGridColumn7.Name = "BandedGridColumn7"
        Me.BandedGridColumn7.Visible = True
        Me.BandedGridColumn7.Width = 47
        '
        'BandedGridColumn8
        '
        Me.BandedGridColumn8.Caption = "Mã số thuế"
        Me.BandedGridColumn8.FieldName = "Email"
        Me.BandedGridColumn8.Name = "BandedGridColumn8"
        Me.BandedGridColumn8.Visible = True
        Me.BandedGridColumn8.Width = 58
        '
        'BandedGridColumn9
        '
        Me.BandedGridColumn9.Caption = "Khoá nợ"
        Me.BandedGridColumn9.FieldName = "Khoano"
        Me.BandedGridColumn9.Name = "BandedGridColumn9"
        Me.BandedGridColumn9.Visible = True
        Me.BandedGridColumn9.Width = 50
        '
        'BandedGridColumn10
        '
        Me.BandedGridColumn10.Caption = "Cấp KH"
        Me.BandedGridColumn10.FieldName = "Capkh"
        Me.BandedGridColumn10.Name = "BandedGridColumn10"
        Me.BandedGridColumn10.Visible = True
        Me.BandedGridColumn10.Width = 111
        '
        'BandedGridColumn11
        '
        Me.BandedGridColumn11.Caption = "Giới hạn nợ"
        Me.BandedGridColumn11.DisplayFormat.FormatString = "###,###"
        Me.BandedGridColumn11.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.BandedGridColumn11.FieldName = "Hanmucno"
        Me.BandedGridColumn11.Name = "BandedGridColumn11"
        Me.BandedGridColumn11.Visible = True
        Me.BandedGridColumn11.Width = 61
        '
        'BandedGridColumn12
        '
        Me.BandedGridColumn12.Caption = "NCC"
        Me.BandedGridColumn12.ColumnEdit = Me.RepositoryItemCheckEdit1
        Me.BandedGridColumn12.FieldName = "loaikh"
        Me.BandedGridColumn12.Name = "BandedGridColumn12"
        Me.BandedGridColumn12.Visible = True
        Me.BandedGridColumn12.Width = 39
        '
        'BandedGridColumn13
        '
        Me.BandedGridColumn13.Caption = "Tình trạng"
        Me.BandedGridColumn13.ColumnEdit = Me.RepositoryItemCheckEdit2
        Me.BandedGridColumn13.FieldName = "finish"
        Me.BandedGridColumn13.Name = "BandedGridColumn13"
        Me.BandedGridColumn13.Visible = True
        Me.BandedGridColumn13.Width = 74
        '
        'CardView1
        '
        Me.CardView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn14, Me.GridColumn15, Me.GridColumn16, Me.GridColumn17, Me.GridColumn18, Me.GridColumn19, Me.GridColumn20, Me.GridColumn21, Me.GridColumn22, Me.GridColumn23, Me.GridColumn24, Me.GridColumn25, Me.GridColumn26})
        Me.CardView1.FocusedCardTopFieldIndex = 0
        Me.CardView1.GridControl = Me.Lsv
        Me.CardView1.Name = "CardView1"
        Me.CardView1.OptionsBehavior.Editable = False
        Me.CardView1.VertScrollVisibility = DevExpress.XtraGrid.Views.Base.ScrollVisibility.Auto
        '
        'GridColumn14
        '
        Me.GridColumn14.Caption = "ID"
        Me.GridColumn14.FieldName = "ID"
        Me.GridColumn14.Name = "GridColumn14"
        Me.GridColumn14.Visible = True
        Me.GridColumn14.VisibleIndex = 0
        '
        'GridColumn15
        '
        Me.GridColumn15.Caption = "Mã Đv"
        Me.GridColumn15.FieldName = "MaDV"
        Me.GridColumn15.Name = "GridColumn15"
        Me.GridColumn15.Visible = True
        Me.GridColumn15.VisibleIndex = 1
        Me.GridColumn15.Width = 36
        '
        'GridColumn16
        '
        Me.GridColumn16.Caption = "Tên viết tắt"
        Me.GridColumn16.FieldName = "tenvt"
        Me.GridColumn16.Name = "GridColumn16"
        Me.GridColumn16.Visible = True
        Me.GridColumn16.VisibleIndex = 2
        Me.GridColumn16.Width = 57
        '
        'GridColumn17
        '
        Me.GridColumn17.Caption = "Tên đơn vị"
        Me.GridColumn17.FieldName = "TenDV"
        Me.GridColumn17.Name = "GridColumn17"
        Me.GridColumn17.Visible = True
        Me.GridColumn17.VisibleIndex = 3
        Me.GridColumn17.Width = 186
        '
        'GridColumn18
        '
        Me.GridColumn18.Caption = "Địa chỉ"
        Me.GridColumn18.FieldName = "DiaChi"
        Me.GridColumn18.Name = "GridColumn18"
        Me.GridColumn18.Visible = True
        Me.GridColumn18.VisibleIndex = 4
        Me.GridColumn18.Width = 142
        '
        'GridColumn19
        '
        Me.GridColumn19.Caption = "Điện thoại"
        Me.GridColumn19.FieldName = "Tel"
        Me.GridColumn19.Name = "GridColumn19"
        Me.GridColumn19.Visible = True
        Me.GridColumn19.VisibleIndex = 5
        Me.GridColumn19.Width = 59
        '
        'GridColumn20
        '
        Me.GridColumn20.Caption = "Email"
        Me.GridColumn20.FieldName = "Fax"
        Me.GridColumn20.Name = "GridColumn20"
        Me.GridColumn20.Visible = True
        Me.GridColumn20.VisibleIndex = 6
        Me.GridColumn20.Width = 47
        '
        'GridColumn21
        '
        Me.GridColumn21.Caption = "Mã số thuế"
        Me.GridColumn21.FieldName = "Email"
        Me.GridColumn21.Name = "GridColumn21"
        Me.GridColumn21.Visible = True
        Me.GridColumn21.VisibleIndex = 7
        Me.GridColumn21.Width = 58
        '
        'GridColumn22
        '
        Me.GridColumn22.Caption = "Khoá nợ"
        Me.GridColumn22.FieldName = "Khoano"
        Me.GridColumn22.Name = "GridColumn22"
        Me.GridColumn22.Visible = True
        Me.GridColumn22.VisibleIndex = 8
        Me.GridColumn22.Width = 50
        '
        'GridColumn23
        '
        Me.GridColumn23.Caption = "Cấp KH"
        Me.GridColumn23.FieldName = "Capkh"
        Me.GridColumn23.Name = "GridColumn23"
        Me.GridColumn23.Visible = True
        Me.GridColumn23.VisibleIndex = 9
        Me.GridColumn23.Width = 111
        '
        'GridColumn24
        '
        Me.GridColumn24.Caption = "Giới hạn nợ"
        Me.GridColumn24.DisplayFormat.FormatString = "###,###"
        Me.GridColumn24.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn24.FieldName = "Hanmucno"
        Me.GridColumn24.Name = "GridColumn24"
        Me.GridColumn24.Visible = True
        Me.GridColumn24.VisibleIndex = 10
        Me.GridColumn24.Width = 61
        '
        'GridColumn25
        '
        Me.GridColumn25.Caption = "NCC"
        Me.GridColumn25.ColumnEdit = Me.RepositoryItemCheckEdit1
        Me.GridColumn25.FieldName = "loaikh"
        Me.GridColumn25.Name = "GridColumn25"
        Me.GridColumn25.Visible = True
        Me.GridColumn25.VisibleIndex = 11
        Me.GridColumn25.Width = 39
        '
        'GridColumn26
        '
        Me.GridColumn26.Caption = "Tình trạng"
        Me.GridColumn26.ColumnEdit = Me.RepositoryItemCheckEdit2
        Me.GridColumn26.FieldName = "finish"
        Me.GridColumn26.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Right
        Me.GridColumn26.Name = "GridColumn26"
        Me.GridColumn26.Visible = True
        Me.GridColumn26.VisibleIndex = 12
        Me.GridColumn26.Width = 74
        '
        'btnExport
        '
        Me.btnExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExport.Image = My.Resources.Resources.forward
        Me.btnExport.Location = New System.Drawing.Point(288, 570)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(80, 30)
        Me.btnExport.TabIndex = 9
        Me.btnExport.Text = "&Excel"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton1.Image = My.Resources.Resources.refresh_icon
        Me.SimpleButton1.Location = New System.Drawing.Point(374, 570)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(80, 30)
        Me.SimpleButton1.TabIndex = 10
        Me.SimpleButton1.Text = "&Refresh"
        '
        'frmThemDonVi
        '
        Me.Appearance.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1072, 612)
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.Lsv)
        Me.Controls.Add(Me.btnThoat)
        Me.Controls.Add(Me.btnCap_nhat)
        Me.Controls.Add(Me.Grb)
        Me.Controls.Add(Me.btnHuy)
        Me.Controls.Add(Me.btnThem)
        Me.Controls.Add(Me.btnSua)
        Me.Controls.Add(Me.btnXoa)
        Me.Controls.Add(Me.btnInTK)
        Me.Controls.Add(Me.CmbTimkiem)
        Me.Controls.Add(Me.Label8)
        Me.KeyPreview = True
        Me.Name = "frmThemDonVi"
        Me.Text = "DANH MỤC ĐƠN VỊ GIAO DỊCH"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Grb.ResumeLayout(False)
        Me.Grb.PerformLayout()
        CType(Me.DtpNgay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtpNgay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtnganhang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chk_finish.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chk_ncc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCapkh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrPro, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbTimkiem.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lsv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AdvBandedGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CardView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtMa As System.Windows.Forms.TextBox
    Friend WithEvents txtTen As System.Windows.Forms.TextBox
    Friend WithEvents TxtDiaChi As System.Windows.Forms.TextBox
    Friend WithEvents TxtTel As System.Windows.Forms.TextBox
    Friend WithEvents TxtFax As System.Windows.Forms.TextBox
    Friend WithEvents TxtEmail As System.Windows.Forms.TextBox
    Friend WithEvents ErrPro As System.Windows.Forms.ErrorProvider
    Friend WithEvents btnHuy As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnThem As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnXoa As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Grb As System.Windows.Forms.GroupBox
    Friend WithEvents btnCap_nhat As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSua As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtTenvt As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnThoat As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CmbTimkiem As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_khoano As System.Windows.Forms.CheckBox
    Friend WithEvents btnInTK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmbCapkh As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents txthanmuc As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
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
    Friend WithEvents btnExport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chk_ncc As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GridColumn12 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents chk_finish As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GridColumn13 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCheckEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents CheckButton1 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents CheckButton2 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents AdvBandedGridView1 As DevExpress.XtraGrid.Views.BandedGrid.AdvBandedGridView
    Friend WithEvents GridBand1 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents BandedGridColumn1 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents BandedGridColumn2 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents BandedGridColumn3 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents BandedGridColumn4 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents BandedGridColumn5 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents BandedGridColumn6 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents BandedGridColumn7 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents BandedGridColumn8 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents BandedGridColumn9 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents BandedGridColumn10 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents BandedGridColumn11 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents BandedGridColumn12 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents BandedGridColumn13 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents CardView1 As DevExpress.XtraGrid.Views.Card.CardView
    Friend WithEvents GridColumn14 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn15 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn16 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn17 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn18 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn19 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn20 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn21 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn22 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn23 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn24 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn25 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn26 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtnganhang As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents GridColumn27 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents chkcopy As System.Windows.Forms.CheckBox
    Friend WithEvents DtpNgay As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GridColumn28 As DevExpress.XtraGrid.Columns.GridColumn
End Class
