<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRM_MAVACH2
    Inherits Accounts.frm_Base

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
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Txtmaquocgia = New System.Windows.Forms.TextBox
        Me.Txtmanhamay = New System.Windows.Forms.TextBox
        Me.Txtmavach = New System.Windows.Forms.TextBox
        Me.txtmaKT = New System.Windows.Forms.TextBox
        Me.Txtsoluong = New System.Windows.Forms.TextBox
        Me.Cobtyle = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Txtgia = New System.Windows.Forms.TextBox
        Me.Txtsp = New System.Windows.Forms.TextBox
        Me.CheckBoxgia = New System.Windows.Forms.CheckBox
        Me.CheckBoxsp = New System.Windows.Forms.CheckBox
        Me.ButCreate_Barcode = New System.Windows.Forms.Button
        Me.BtnIn = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Cmbrong = New System.Windows.Forms.ComboBox
        Me.Cmbcao = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txttenDN = New System.Windows.Forms.TextBox
        Me.CheckBoxDN = New System.Windows.Forms.CheckBox
        Me.Cmb_Kieuin = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Cmbnhomsp = New DevExpress.XtraEditors.LookUpEdit
        Me.cmbsanpham = New DevExpress.XtraEditors.LookUpEdit
        Me.picBarcode = New System.Windows.Forms.PictureBox
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.STT = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Chon = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.sanpham = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Mavach = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Sl = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Dg = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Label16 = New System.Windows.Forms.Label
        Me.cmbnhomsp2 = New DevExpress.XtraEditors.LookUpEdit
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Txtdonhang = New DevExpress.XtraEditors.TextEdit
        Me.Label17 = New System.Windows.Forms.Label
        Me.btnThoat = New DevExpress.XtraEditors.SimpleButton
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton
        Me.btnxem = New DevExpress.XtraEditors.SimpleButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        CType(Me.Cmbnhomsp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbsanpham.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBarcode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbnhomsp2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtdonhang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(1136, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Mã quốc gia:"
        Me.Label1.Visible = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(1122, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Mã nhà máy"
        Me.Label2.Visible = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(1110, 78)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Mã vạch SP"
        Me.Label3.Visible = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(1122, 70)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 16)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Mã KT"
        Me.Label4.Visible = False
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(1332, 70)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 16)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Số lượng"
        Me.Label5.Visible = False
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(24, 74)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 23)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Tỷ lệ"
        '
        'Txtmaquocgia
        '
        Me.Txtmaquocgia.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtmaquocgia.Location = New System.Drawing.Point(1230, 12)
        Me.Txtmaquocgia.Name = "Txtmaquocgia"
        Me.Txtmaquocgia.ReadOnly = True
        Me.Txtmaquocgia.Size = New System.Drawing.Size(128, 22)
        Me.Txtmaquocgia.TabIndex = 6
        Me.Txtmaquocgia.Text = "000"
        Me.Txtmaquocgia.Visible = False
        '
        'Txtmanhamay
        '
        Me.Txtmanhamay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtmanhamay.Location = New System.Drawing.Point(1230, 36)
        Me.Txtmanhamay.Name = "Txtmanhamay"
        Me.Txtmanhamay.ReadOnly = True
        Me.Txtmanhamay.Size = New System.Drawing.Size(128, 22)
        Me.Txtmanhamay.TabIndex = 6
        Me.Txtmanhamay.Text = "0000"
        Me.Txtmanhamay.Visible = False
        '
        'Txtmavach
        '
        Me.Txtmavach.Enabled = False
        Me.Txtmavach.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtmavach.Location = New System.Drawing.Point(1241, 86)
        Me.Txtmavach.Name = "Txtmavach"
        Me.Txtmavach.Size = New System.Drawing.Size(128, 22)
        Me.Txtmavach.TabIndex = 6
        Me.Txtmavach.Text = "12345"
        Me.Txtmavach.Visible = False
        '
        'txtmaKT
        '
        Me.txtmaKT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtmaKT.Location = New System.Drawing.Point(1226, 66)
        Me.txtmaKT.Name = "txtmaKT"
        Me.txtmaKT.ReadOnly = True
        Me.txtmaKT.Size = New System.Drawing.Size(128, 22)
        Me.txtmaKT.TabIndex = 6
        Me.txtmaKT.Text = "1"
        Me.txtmaKT.Visible = False
        '
        'Txtsoluong
        '
        Me.Txtsoluong.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtsoluong.Location = New System.Drawing.Point(1404, 67)
        Me.Txtsoluong.Name = "Txtsoluong"
        Me.Txtsoluong.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Txtsoluong.Size = New System.Drawing.Size(112, 22)
        Me.Txtsoluong.TabIndex = 6
        Me.Txtsoluong.Text = "40"
        Me.Txtsoluong.Visible = False
        '
        'Cobtyle
        '
        Me.Cobtyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cobtyle.Location = New System.Drawing.Point(118, 73)
        Me.Cobtyle.Name = "Cobtyle"
        Me.Cobtyle.Size = New System.Drawing.Size(136, 24)
        Me.Cobtyle.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(1372, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(64, 16)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Đơn giá"
        Me.Label7.Visible = False
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(1372, 46)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 16)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "Mã SP:"
        Me.Label8.Visible = False
        '
        'Txtgia
        '
        Me.Txtgia.Enabled = False
        Me.Txtgia.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtgia.Location = New System.Drawing.Point(1101, 19)
        Me.Txtgia.Name = "Txtgia"
        Me.Txtgia.Size = New System.Drawing.Size(112, 22)
        Me.Txtgia.TabIndex = 6
        Me.Txtgia.Text = "500000"
        Me.Txtgia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Txtgia.Visible = False
        '
        'Txtsp
        '
        Me.Txtsp.Enabled = False
        Me.Txtsp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtsp.Location = New System.Drawing.Point(1101, 43)
        Me.Txtsp.Name = "Txtsp"
        Me.Txtsp.Size = New System.Drawing.Size(112, 22)
        Me.Txtsp.TabIndex = 6
        Me.Txtsp.Text = "SP0001"
        Me.Txtsp.Visible = False
        '
        'CheckBoxgia
        '
        Me.CheckBoxgia.Checked = True
        Me.CheckBoxgia.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxgia.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxgia.Location = New System.Drawing.Point(1221, 22)
        Me.CheckBoxgia.Name = "CheckBoxgia"
        Me.CheckBoxgia.Size = New System.Drawing.Size(16, 16)
        Me.CheckBoxgia.TabIndex = 10
        Me.CheckBoxgia.Visible = False
        '
        'CheckBoxsp
        '
        Me.CheckBoxsp.Checked = True
        Me.CheckBoxsp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxsp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxsp.Location = New System.Drawing.Point(1221, 46)
        Me.CheckBoxsp.Name = "CheckBoxsp"
        Me.CheckBoxsp.Size = New System.Drawing.Size(16, 16)
        Me.CheckBoxsp.TabIndex = 11
        Me.CheckBoxsp.Visible = False
        '
        'ButCreate_Barcode
        '
        Me.ButCreate_Barcode.BackColor = System.Drawing.Color.AliceBlue
        Me.ButCreate_Barcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButCreate_Barcode.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButCreate_Barcode.Location = New System.Drawing.Point(1192, 20)
        Me.ButCreate_Barcode.Name = "ButCreate_Barcode"
        Me.ButCreate_Barcode.Size = New System.Drawing.Size(111, 32)
        Me.ButCreate_Barcode.TabIndex = 12
        Me.ButCreate_Barcode.Text = "Tạo mã vạch"
        Me.ButCreate_Barcode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButCreate_Barcode.UseVisualStyleBackColor = False
        Me.ButCreate_Barcode.Visible = False
        '
        'BtnIn
        '
        Me.BtnIn.BackColor = System.Drawing.Color.AliceBlue
        Me.BtnIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnIn.Image = My.Resources.Resources.printer
        Me.BtnIn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnIn.Location = New System.Drawing.Point(1335, 23)
        Me.BtnIn.Name = "BtnIn"
        Me.BtnIn.Size = New System.Drawing.Size(111, 32)
        Me.BtnIn.TabIndex = 13
        Me.BtnIn.Text = "In mã vạch"
        Me.BtnIn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnIn.UseVisualStyleBackColor = False
        Me.BtnIn.Visible = False
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(24, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 23)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "Chiều rộng"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(24, 45)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 23)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "Chiều cao"
        '
        'Cmbrong
        '
        Me.Cmbrong.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmbrong.Location = New System.Drawing.Point(118, 15)
        Me.Cmbrong.Name = "Cmbrong"
        Me.Cmbrong.Size = New System.Drawing.Size(136, 24)
        Me.Cmbrong.TabIndex = 17
        '
        'Cmbcao
        '
        Me.Cmbcao.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmbcao.Location = New System.Drawing.Point(118, 44)
        Me.Cmbcao.Name = "Cmbcao"
        Me.Cmbcao.Size = New System.Drawing.Size(136, 24)
        Me.Cmbcao.TabIndex = 17
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(283, 19)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(120, 16)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "Tên doanh nghiệp"
        '
        'txttenDN
        '
        Me.txttenDN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txttenDN.Location = New System.Drawing.Point(403, 16)
        Me.txttenDN.Name = "txttenDN"
        Me.txttenDN.Size = New System.Drawing.Size(295, 22)
        Me.txttenDN.TabIndex = 19
        Me.txttenDN.Text = "Demo Shop"
        '
        'CheckBoxDN
        '
        Me.CheckBoxDN.Checked = True
        Me.CheckBoxDN.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxDN.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxDN.Location = New System.Drawing.Point(704, 19)
        Me.CheckBoxDN.Name = "CheckBoxDN"
        Me.CheckBoxDN.Size = New System.Drawing.Size(16, 16)
        Me.CheckBoxDN.TabIndex = 20
        '
        'Cmb_Kieuin
        '
        Me.Cmb_Kieuin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmb_Kieuin.Location = New System.Drawing.Point(403, 45)
        Me.Cmb_Kieuin.Name = "Cmb_Kieuin"
        Me.Cmb_Kieuin.Size = New System.Drawing.Size(136, 24)
        Me.Cmb_Kieuin.TabIndex = 22
        Me.Cmb_Kieuin.Visible = False
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(309, 46)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(64, 23)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "Kiểu in"
        Me.Label12.Visible = False
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(1159, 36)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(80, 16)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "Nhóm SP"
        Me.Label13.Visible = False
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(1159, 61)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(96, 16)
        Me.Label14.TabIndex = 27
        Me.Label14.Text = "Sản phẩm"
        Me.Label14.Visible = False
        '
        'Cmbnhomsp
        '
        Me.Cmbnhomsp.Location = New System.Drawing.Point(1245, 33)
        Me.Cmbnhomsp.Name = "Cmbnhomsp"
        Me.Cmbnhomsp.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmbnhomsp.Properties.Appearance.Options.UseFont = True
        Me.Cmbnhomsp.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Cmbnhomsp.Properties.NullText = ""
        Me.Cmbnhomsp.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.Cmbnhomsp.Size = New System.Drawing.Size(171, 22)
        Me.Cmbnhomsp.TabIndex = 33
        Me.Cmbnhomsp.Visible = False
        '
        'cmbsanpham
        '
        Me.cmbsanpham.Location = New System.Drawing.Point(1230, 61)
        Me.cmbsanpham.Name = "cmbsanpham"
        Me.cmbsanpham.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbsanpham.Properties.Appearance.Options.UseFont = True
        Me.cmbsanpham.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbsanpham.Properties.NullText = ""
        Me.cmbsanpham.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbsanpham.Size = New System.Drawing.Size(171, 22)
        Me.cmbsanpham.TabIndex = 33
        Me.cmbsanpham.Visible = False
        '
        'picBarcode
        '
        Me.picBarcode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picBarcode.BackColor = System.Drawing.SystemColors.Control
        Me.picBarcode.Location = New System.Drawing.Point(8, 113)
        Me.picBarcode.Name = "picBarcode"
        Me.picBarcode.Size = New System.Drawing.Size(744, 453)
        Me.picBarcode.TabIndex = 29
        Me.picBarcode.TabStop = False
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl1.Location = New System.Drawing.Point(760, 113)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit1})
        Me.GridControl1.Size = New System.Drawing.Size(332, 453)
        Me.GridControl1.TabIndex = 30
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.STT, Me.Chon, Me.sanpham, Me.Mavach, Me.Sl, Me.Dg, Me.GridColumn1})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.sanpham, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'STT
        '
        Me.STT.Caption = "STT"
        Me.STT.FieldName = "STT"
        Me.STT.Name = "STT"
        Me.STT.OptionsColumn.AllowEdit = False
        Me.STT.OptionsColumn.AllowFocus = False
        Me.STT.Width = 53
        '
        'Chon
        '
        Me.Chon.Caption = "Chọn"
        Me.Chon.ColumnEdit = Me.RepositoryItemCheckEdit1
        Me.Chon.FieldName = "TT"
        Me.Chon.Name = "Chon"
        Me.Chon.Visible = True
        Me.Chon.VisibleIndex = 0
        Me.Chon.Width = 36
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        '
        'sanpham
        '
        Me.sanpham.Caption = "Sản phẩm"
        Me.sanpham.FieldName = "Tensp"
        Me.sanpham.Name = "sanpham"
        Me.sanpham.OptionsColumn.AllowEdit = False
        Me.sanpham.OptionsColumn.AllowFocus = False
        Me.sanpham.Visible = True
        Me.sanpham.VisibleIndex = 2
        Me.sanpham.Width = 109
        '
        'Mavach
        '
        Me.Mavach.Caption = "MV"
        Me.Mavach.FieldName = "Mavach"
        Me.Mavach.Name = "Mavach"
        Me.Mavach.OptionsColumn.AllowEdit = False
        Me.Mavach.OptionsColumn.AllowFocus = False
        Me.Mavach.Visible = True
        Me.Mavach.VisibleIndex = 5
        Me.Mavach.Width = 119
        '
        'Sl
        '
        Me.Sl.Caption = "SL"
        Me.Sl.FieldName = "Soluong"
        Me.Sl.Name = "Sl"
        Me.Sl.Visible = True
        Me.Sl.VisibleIndex = 3
        Me.Sl.Width = 27
        '
        'Dg
        '
        Me.Dg.Caption = "Giá"
        Me.Dg.DisplayFormat.FormatString = "###,###"
        Me.Dg.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Dg.FieldName = "Dongia"
        Me.Dg.Name = "Dg"
        Me.Dg.Visible = True
        Me.Dg.VisibleIndex = 4
        Me.Dg.Width = 84
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Mã SP"
        Me.GridColumn1.FieldName = "Masp"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.AllowEdit = False
        Me.GridColumn1.OptionsColumn.AllowFocus = False
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 1
        Me.GridColumn1.Width = 58
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(16, 28)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(64, 21)
        Me.Label16.TabIndex = 31
        Me.Label16.Text = "Nhóm SP"
        '
        'cmbnhomsp2
        '
        Me.cmbnhomsp2.Location = New System.Drawing.Point(97, 27)
        Me.cmbnhomsp2.Name = "cmbnhomsp2"
        Me.cmbnhomsp2.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbnhomsp2.Properties.Appearance.Options.UseFont = True
        Me.cmbnhomsp2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Close)})
        Me.cmbnhomsp2.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Tennhom", "Nhóm sp")})
        Me.cmbnhomsp2.Properties.NullText = ""
        Me.cmbnhomsp2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbnhomsp2.Size = New System.Drawing.Size(221, 22)
        Me.cmbnhomsp2.TabIndex = 32
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(97, 55)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(83, 24)
        Me.CheckBox1.TabIndex = 33
        Me.CheckBox1.Text = "Chọn tất cả"
        '
        'Txtdonhang
        '
        Me.Txtdonhang.EditValue = ""
        Me.Txtdonhang.Location = New System.Drawing.Point(1240, 40)
        Me.Txtdonhang.Name = "Txtdonhang"
        Me.Txtdonhang.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtdonhang.Properties.Appearance.Options.UseFont = True
        Me.Txtdonhang.Size = New System.Drawing.Size(323, 22)
        Me.Txtdonhang.TabIndex = 36
        Me.Txtdonhang.Visible = False
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(1120, 41)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(72, 21)
        Me.Label17.TabIndex = 37
        Me.Label17.Text = "Đơn hàng"
        Me.Label17.Visible = False
        '
        'btnThoat
        '
        Me.btnThoat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThoat.Image = My.Resources.Resources.Exit11
        Me.btnThoat.Location = New System.Drawing.Point(990, 572)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Size = New System.Drawing.Size(100, 35)
        Me.btnThoat.TabIndex = 39
        Me.btnThoat.Text = "&Thoát" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Ctrl + F4)"
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Image = My.Resources.Resources.printer
        Me.Button2.Location = New System.Drawing.Point(884, 572)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(100, 35)
        Me.Button2.TabIndex = 39
        Me.Button2.Text = "In mã vạch"
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Image = My.Resources.Resources.forward
        Me.Button1.Location = New System.Drawing.Point(776, 572)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(102, 35)
        Me.Button1.TabIndex = 39
        Me.Button1.Text = "Tạo mã vạch"
        '
        'btnxem
        '
        Me.btnxem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnxem.Image = My.Resources.Resources.magnifier_zoom
        Me.btnxem.Location = New System.Drawing.Point(670, 572)
        Me.btnxem.Name = "btnxem"
        Me.btnxem.Size = New System.Drawing.Size(100, 35)
        Me.btnxem.TabIndex = 40
        Me.btnxem.Text = "Xem"
        Me.btnxem.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Cmbcao)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Cobtyle)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Cmbrong)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.CheckBoxDN)
        Me.GroupBox1.Controls.Add(Me.txttenDN)
        Me.GroupBox1.Controls.Add(Me.Cmb_Kieuin)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(744, 104)
        Me.GroupBox1.TabIndex = 41
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.CheckBox1)
        Me.GroupBox2.Controls.Add(Me.cmbnhomsp2)
        Me.GroupBox2.Location = New System.Drawing.Point(758, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(334, 104)
        Me.GroupBox2.TabIndex = 42
        Me.GroupBox2.TabStop = False
        '
        'FRM_MAVACH2
        '
        Me.Appearance.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1102, 612)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnxem)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.btnThoat)
        Me.Controls.Add(Me.Cmbnhomsp)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.cmbsanpham)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.BtnIn)
        Me.Controls.Add(Me.ButCreate_Barcode)
        Me.Controls.Add(Me.Txtmaquocgia)
        Me.Controls.Add(Me.Txtmanhamay)
        Me.Controls.Add(Me.Txtmavach)
        Me.Controls.Add(Me.txtmaKT)
        Me.Controls.Add(Me.Txtsoluong)
        Me.Controls.Add(Me.Txtgia)
        Me.Controls.Add(Me.Txtsp)
        Me.Controls.Add(Me.CheckBoxsp)
        Me.Controls.Add(Me.CheckBoxgia)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Txtdonhang)
        Me.Controls.Add(Me.picBarcode)
        Me.KeyPreview = True
        Me.Name = "FRM_MAVACH2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TẠO MÃ VẠCH"
        CType(Me.Cmbnhomsp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbsanpham.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBarcode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbnhomsp2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtdonhang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Txtmaquocgia As System.Windows.Forms.TextBox
    Friend WithEvents Txtmanhamay As System.Windows.Forms.TextBox
    Friend WithEvents txtmaKT As System.Windows.Forms.TextBox
    Friend WithEvents Txtsoluong As System.Windows.Forms.TextBox
    Friend WithEvents Cobtyle As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Txtgia As System.Windows.Forms.TextBox
    Friend WithEvents Txtsp As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxgia As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxsp As System.Windows.Forms.CheckBox
    Friend WithEvents ButCreate_Barcode As System.Windows.Forms.Button
    Friend WithEvents BtnIn As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Cmbrong As System.Windows.Forms.ComboBox
    Friend WithEvents Cmbcao As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txttenDN As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxDN As System.Windows.Forms.CheckBox
    Friend WithEvents Cmb_Kieuin As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Txtmavach As System.Windows.Forms.TextBox
    Friend WithEvents picBarcode As System.Windows.Forms.PictureBox
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents sanpham As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Mavach As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Sl As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Chon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cmbnhomsp2 As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Dg As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Txtdonhang As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents STT As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Cmbnhomsp As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents btnThoat As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnxem As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbsanpham As DevExpress.XtraEditors.LookUpEdit
End Class
