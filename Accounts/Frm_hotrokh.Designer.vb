<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_hotrokh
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
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtDienThoai As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmbDonvi As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents SearchLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmbsanpham As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents btnexcel As DevExpress.XtraEditors.SimpleButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbnhanvien = New DevExpress.XtraEditors.LookUpEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbdichvu = New DevExpress.XtraEditors.LookUpEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbuutien = New DevExpress.XtraEditors.LookUpEdit()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbtrangthai = New DevExpress.XtraEditors.LookUpEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmblinhvuc = New DevExpress.XtraEditors.LookUpEdit()
        Me.date1 = New DevExpress.XtraEditors.DateEdit()
        Me.Date2 = New DevExpress.XtraEditors.DateEdit()
        Me.RichMota = New System.Windows.Forms.RichTextBox()
        Me.Richykienkh = New System.Windows.Forms.RichTextBox()
        Me.txtSophieu = New DevExpress.XtraEditors.TextEdit()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmbsanpham = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.cmbDonvi = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.SearchLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtDienThoai = New DevExpress.XtraEditors.TextEdit()
        Me.Labtenkh = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnxem = New DevExpress.XtraEditors.SimpleButton()
        Me.cmbuutien2 = New DevExpress.XtraEditors.LookUpEdit()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cmbtrangthai2 = New DevExpress.XtraEditors.LookUpEdit()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cmblinhvuc2 = New DevExpress.XtraEditors.LookUpEdit()
        Me.cmbdichvu2 = New DevExpress.XtraEditors.LookUpEdit()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cmbnhanvien2 = New DevExpress.XtraEditors.LookUpEdit()
        Me.cmbDonvi2 = New DevExpress.XtraEditors.LookUpEdit()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Date4 = New DevExpress.XtraEditors.DateEdit()
        Me.Date3 = New DevExpress.XtraEditors.DateEdit()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.grdDetail = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colsophieu = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colngay = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.coldv = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colnv = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colsp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colut = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.coltt = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.coldvu = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.collv = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colyk = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colmota = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.btnHuy = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCap_nhat = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSua = New DevExpress.XtraEditors.SimpleButton()
        Me.btnXoa = New DevExpress.XtraEditors.SimpleButton()
        Me.btnThem = New DevExpress.XtraEditors.SimpleButton()
        Me.btnThoat = New DevExpress.XtraEditors.SimpleButton()
        Me.Error1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.btnexcel = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.cmbnhanvien.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbdichvu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbuutien.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbtrangthai.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmblinhvuc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date1.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Date2.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Date2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSophieu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.cmbsanpham.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDonvi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDienThoai.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.cmbuutien2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbtrangthai2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmblinhvuc2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbdichvu2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbnhanvien2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDonvi2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Date4.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Date4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Date3.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Date3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Error1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(16, 109)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(81, 17)
        Me.Label15.TabIndex = 26
        Me.Label15.Text = "Khách hàng"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 225)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 17)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Nhân viên"
        '
        'cmbnhanvien
        '
        Me.cmbnhanvien.AllowDrop = True
        Me.cmbnhanvien.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmbnhanvien.Location = New System.Drawing.Point(110, 222)
        Me.cmbnhanvien.Name = "cmbnhanvien"
        Me.cmbnhanvien.Properties.AutoHeight = False
        Me.cmbnhanvien.Properties.AutoSearchColumnIndex = 1
        Me.cmbnhanvien.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbnhanvien.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Username", "Mã", 5, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Hoten", 200, "Họ tên")})
        Me.cmbnhanvien.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.cmbnhanvien.Properties.NullText = ""
        Me.cmbnhanvien.Properties.PopupWidth = 300
        Me.cmbnhanvien.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbnhanvien.Size = New System.Drawing.Size(152, 24)
        Me.cmbnhanvien.TabIndex = 27
        Me.cmbnhanvien.Tag = "Madv"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 167)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 17)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = "Dịch vụ"
        '
        'cmbdichvu
        '
        Me.cmbdichvu.AllowDrop = True
        Me.cmbdichvu.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmbdichvu.Location = New System.Drawing.Point(109, 164)
        Me.cmbdichvu.Name = "cmbdichvu"
        Me.cmbdichvu.Properties.AutoHeight = False
        Me.cmbdichvu.Properties.AutoSearchColumnIndex = 1
        Me.cmbdichvu.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbdichvu.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Ma", "Mã", 5, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Ten", 200, "Dịch vụ")})
        Me.cmbdichvu.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.cmbdichvu.Properties.NullText = ""
        Me.cmbdichvu.Properties.PopupWidth = 300
        Me.cmbdichvu.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbdichvu.Size = New System.Drawing.Size(435, 24)
        Me.cmbdichvu.TabIndex = 29
        Me.cmbdichvu.Tag = "Madv"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(281, 197)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 17)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "Mức ưu tiên"
        '
        'cmbuutien
        '
        Me.cmbuutien.AllowDrop = True
        Me.cmbuutien.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmbuutien.Location = New System.Drawing.Point(368, 193)
        Me.cmbuutien.Name = "cmbuutien"
        Me.cmbuutien.Properties.AutoHeight = False
        Me.cmbuutien.Properties.AutoSearchColumnIndex = 1
        Me.cmbuutien.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbuutien.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Ma", "Mã", 50, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Ten", 200, "Mức ưu tiên")})
        Me.cmbuutien.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.cmbuutien.Properties.NullText = ""
        Me.cmbuutien.Properties.PopupWidth = 300
        Me.cmbuutien.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbuutien.Size = New System.Drawing.Size(176, 24)
        Me.cmbuutien.TabIndex = 31
        Me.cmbuutien.Tag = "Madv"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(292, 226)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 17)
        Me.Label4.TabIndex = 34
        Me.Label4.Text = "Trạng thái"
        '
        'cmbtrangthai
        '
        Me.cmbtrangthai.AllowDrop = True
        Me.cmbtrangthai.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmbtrangthai.Location = New System.Drawing.Point(368, 222)
        Me.cmbtrangthai.Name = "cmbtrangthai"
        Me.cmbtrangthai.Properties.AutoHeight = False
        Me.cmbtrangthai.Properties.AutoSearchColumnIndex = 1
        Me.cmbtrangthai.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbtrangthai.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Ma", "Mã", 5, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Ten", 200, "Trạng thái")})
        Me.cmbtrangthai.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.cmbtrangthai.Properties.NullText = ""
        Me.cmbtrangthai.Properties.PopupWidth = 300
        Me.cmbtrangthai.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbtrangthai.Size = New System.Drawing.Size(176, 24)
        Me.cmbtrangthai.TabIndex = 33
        Me.cmbtrangthai.Tag = "Madv"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(16, 196)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 17)
        Me.Label5.TabIndex = 36
        Me.Label5.Text = "Lĩnh vực"
        '
        'cmblinhvuc
        '
        Me.cmblinhvuc.AllowDrop = True
        Me.cmblinhvuc.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmblinhvuc.Location = New System.Drawing.Point(109, 193)
        Me.cmblinhvuc.Name = "cmblinhvuc"
        Me.cmblinhvuc.Properties.AutoHeight = False
        Me.cmblinhvuc.Properties.AutoSearchColumnIndex = 1
        Me.cmblinhvuc.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmblinhvuc.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Ma", "Mã", 5, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Ten", 200, "Lĩnh vực")})
        Me.cmblinhvuc.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.cmblinhvuc.Properties.NullText = ""
        Me.cmblinhvuc.Properties.PopupWidth = 300
        Me.cmblinhvuc.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmblinhvuc.Size = New System.Drawing.Size(153, 24)
        Me.cmblinhvuc.TabIndex = 35
        Me.cmblinhvuc.Tag = "Madv"
        '
        'date1
        '
        Me.date1.EditValue = New Date(2005, 4, 5, 0, 0, 0, 0)
        Me.date1.Location = New System.Drawing.Point(432, 49)
        Me.date1.Name = "date1"
        Me.date1.Properties.AutoHeight = False
        Me.date1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.date1.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.date1.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.date1.Properties.EditFormat.FormatString = "dd/MM/yyyy"
        Me.date1.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.date1.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.date1.Size = New System.Drawing.Size(112, 24)
        Me.date1.TabIndex = 37
        Me.date1.Tag = "Ngay"
        '
        'Date2
        '
        Me.Date2.EditValue = New Date(2005, 4, 5, 0, 0, 0, 0)
        Me.Date2.Location = New System.Drawing.Point(432, 79)
        Me.Date2.Name = "Date2"
        Me.Date2.Properties.AutoHeight = False
        Me.Date2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Date2.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.Date2.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.Date2.Properties.EditFormat.FormatString = "dd/MM/yyyy"
        Me.Date2.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.Date2.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.Date2.Size = New System.Drawing.Size(112, 24)
        Me.Date2.TabIndex = 38
        Me.Date2.Tag = "Ngay"
        '
        'RichMota
        '
        Me.RichMota.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RichMota.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichMota.Location = New System.Drawing.Point(15, 521)
        Me.RichMota.Name = "RichMota"
        Me.RichMota.Size = New System.Drawing.Size(528, 107)
        Me.RichMota.TabIndex = 40
        Me.RichMota.Text = ""
        '
        'Richykienkh
        '
        Me.Richykienkh.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Richykienkh.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Richykienkh.Location = New System.Drawing.Point(15, 340)
        Me.Richykienkh.Name = "Richykienkh"
        Me.Richykienkh.Size = New System.Drawing.Size(528, 154)
        Me.Richykienkh.TabIndex = 41
        Me.Richykienkh.Text = ""
        '
        'txtSophieu
        '
        Me.txtSophieu.EditValue = ""
        Me.txtSophieu.Location = New System.Drawing.Point(432, 21)
        Me.txtSophieu.Name = "txtSophieu"
        Me.txtSophieu.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtSophieu.Size = New System.Drawing.Size(112, 20)
        Me.txtSophieu.TabIndex = 43
        Me.txtSophieu.Tag = "Sophieu"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(365, 25)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 17)
        Me.Label7.TabIndex = 42
        Me.Label7.Text = "Số phiếu"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(16, 138)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 17)
        Me.Label6.TabIndex = 45
        Me.Label6.Text = "Sản phẩm"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.Color.AliceBlue
        Me.GroupBox1.Controls.Add(Me.cmbsanpham)
        Me.GroupBox1.Controls.Add(Me.cmbDonvi)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.txtDienThoai)
        Me.GroupBox1.Controls.Add(Me.Labtenkh)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtSophieu)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.cmbuutien)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cmbtrangthai)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cmbnhanvien)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cmblinhvuc)
        Me.GroupBox1.Controls.Add(Me.cmbdichvu)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Richykienkh)
        Me.GroupBox1.Controls.Add(Me.RichMota)
        Me.GroupBox1.Controls.Add(Me.Date2)
        Me.GroupBox1.Controls.Add(Me.date1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(449, 16)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(559, 640)
        Me.GroupBox1.TabIndex = 46
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Phiếu hỗ trợ khách hàng"
        '
        'cmbsanpham
        '
        Me.cmbsanpham.EditValue = ""
        Me.cmbsanpham.Location = New System.Drawing.Point(108, 134)
        Me.cmbsanpham.Name = "cmbsanpham"
        Me.cmbsanpham.Properties.AutoHeight = False
        Me.cmbsanpham.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbsanpham.Properties.NullText = ""
        Me.cmbsanpham.Properties.PopupFormSize = New System.Drawing.Size(420, 300)
        Me.cmbsanpham.Properties.ShowClearButton = False
        Me.cmbsanpham.Properties.ShowFooter = False
        Me.cmbsanpham.Properties.ShowPopupShadow = False
        Me.cmbsanpham.Properties.View = Me.GridView2
        Me.cmbsanpham.Size = New System.Drawing.Size(435, 24)
        Me.cmbsanpham.TabIndex = 54
        '
        'GridView2
        '
        Me.GridView2.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn5, Me.GridColumn6})
        Me.GridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "Mã"
        Me.GridColumn5.FieldName = "Masp"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 0
        Me.GridColumn5.Width = 72
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "Tên sản phẩm"
        Me.GridColumn6.FieldName = "Tensp"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 1
        Me.GridColumn6.Width = 426
        '
        'cmbDonvi
        '
        Me.cmbDonvi.EditValue = ""
        Me.cmbDonvi.Location = New System.Drawing.Point(109, 106)
        Me.cmbDonvi.Name = "cmbDonvi"
        Me.cmbDonvi.Properties.AutoHeight = False
        Me.cmbDonvi.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDonvi.Properties.NullText = ""
        Me.cmbDonvi.Properties.PopupFormSize = New System.Drawing.Size(420, 300)
        Me.cmbDonvi.Properties.ShowClearButton = False
        Me.cmbDonvi.Properties.ShowFooter = False
        Me.cmbDonvi.Properties.ShowPopupShadow = False
        Me.cmbDonvi.Properties.View = Me.SearchLookUpEdit1View
        Me.cmbDonvi.Size = New System.Drawing.Size(435, 24)
        Me.cmbDonvi.TabIndex = 53
        '
        'SearchLookUpEdit1View
        '
        Me.SearchLookUpEdit1View.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn2, Me.GridColumn3, Me.GridColumn4})
        Me.SearchLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.SearchLookUpEdit1View.Name = "SearchLookUpEdit1View"
        Me.SearchLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SearchLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Mã"
        Me.GridColumn2.FieldName = "Madv"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 0
        Me.GridColumn2.Width = 55
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Viết tắt"
        Me.GridColumn3.FieldName = "Tenvt"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 1
        Me.GridColumn3.Width = 112
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Tên đơn vị"
        Me.GridColumn4.FieldName = "Tendv"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 2
        Me.GridColumn4.Width = 331
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(15, 262)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(148, 17)
        Me.Label21.TabIndex = 52
        Me.Label21.Text = "Số điện thoại đã liên hệ"
        '
        'txtDienThoai
        '
        Me.txtDienThoai.Location = New System.Drawing.Point(15, 287)
        Me.txtDienThoai.Name = "txtDienThoai"
        Me.txtDienThoai.Size = New System.Drawing.Size(528, 20)
        Me.txtDienThoai.TabIndex = 51
        '
        'Labtenkh
        '
        Me.Labtenkh.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labtenkh.ForeColor = System.Drawing.Color.Red
        Me.Labtenkh.Location = New System.Drawing.Point(19, 26)
        Me.Labtenkh.Name = "Labtenkh"
        Me.Labtenkh.Size = New System.Drawing.Size(278, 71)
        Me.Labtenkh.TabIndex = 50
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(15, 501)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(105, 17)
        Me.Label11.TabIndex = 49
        Me.Label11.Text = "Mô tả công việc"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(15, 317)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(44, 17)
        Me.Label10.TabIndex = 48
        Me.Label10.Text = "Ý kiến"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(311, 83)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(115, 17)
        Me.Label9.TabIndex = 47
        Me.Label9.Text = "Ngày hoàn thành"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(335, 53)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(91, 17)
        Me.Label8.TabIndex = 46
        Me.Label8.Text = "Ngày bắt đầu"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.btnexcel)
        Me.GroupBox2.Controls.Add(Me.btnxem)
        Me.GroupBox2.Controls.Add(Me.cmbuutien2)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.cmbtrangthai2)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.cmblinhvuc2)
        Me.GroupBox2.Controls.Add(Me.cmbdichvu2)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.cmbnhanvien2)
        Me.GroupBox2.Controls.Add(Me.cmbDonvi2)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Date4)
        Me.GroupBox2.Controls.Add(Me.Date3)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 16)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(425, 126)
        Me.GroupBox2.TabIndex = 47
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Điều kiện lọc"
        '
        'btnxem
        '
        Me.btnxem.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnxem.Location = New System.Drawing.Point(345, 80)
        Me.btnxem.Name = "btnxem"
        Me.btnxem.Size = New System.Drawing.Size(72, 30)
        Me.btnxem.TabIndex = 64
        Me.btnxem.Text = "&Xem"
        '
        'cmbuutien2
        '
        Me.cmbuutien2.AllowDrop = True
        Me.cmbuutien2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmbuutien2.Location = New System.Drawing.Point(344, 40)
        Me.cmbuutien2.Name = "cmbuutien2"
        Me.cmbuutien2.Properties.AutoHeight = False
        Me.cmbuutien2.Properties.AutoSearchColumnIndex = 1
        Me.cmbuutien2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbuutien2.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Ma", "Mã", 5, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Ten", 200, "Mức ưu tiên")})
        Me.cmbuutien2.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.cmbuutien2.Properties.NullText = ""
        Me.cmbuutien2.Properties.PopupWidth = 300
        Me.cmbuutien2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbuutien2.Size = New System.Drawing.Size(144, 24)
        Me.cmbuutien2.TabIndex = 58
        Me.cmbuutien2.Tag = "Madv"
        '
        'Label17
        '
        Me.Label17.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(504, 16)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(70, 17)
        Me.Label17.TabIndex = 61
        Me.Label17.Text = "Trạng thái"
        '
        'cmbtrangthai2
        '
        Me.cmbtrangthai2.AllowDrop = True
        Me.cmbtrangthai2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmbtrangthai2.Location = New System.Drawing.Point(504, 40)
        Me.cmbtrangthai2.Name = "cmbtrangthai2"
        Me.cmbtrangthai2.Properties.AutoHeight = False
        Me.cmbtrangthai2.Properties.AutoSearchColumnIndex = 1
        Me.cmbtrangthai2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbtrangthai2.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Ma", "Mã", 5, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Ten", 200, "Trạng thái")})
        Me.cmbtrangthai2.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.cmbtrangthai2.Properties.NullText = ""
        Me.cmbtrangthai2.Properties.PopupWidth = 300
        Me.cmbtrangthai2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbtrangthai2.Size = New System.Drawing.Size(128, 24)
        Me.cmbtrangthai2.TabIndex = 60
        Me.cmbtrangthai2.Tag = "Madv"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(344, 64)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(55, 17)
        Me.Label18.TabIndex = 57
        Me.Label18.Text = "Dịch vụ"
        '
        'cmblinhvuc2
        '
        Me.cmblinhvuc2.AllowDrop = True
        Me.cmblinhvuc2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmblinhvuc2.Location = New System.Drawing.Point(504, 88)
        Me.cmblinhvuc2.Name = "cmblinhvuc2"
        Me.cmblinhvuc2.Properties.AutoHeight = False
        Me.cmblinhvuc2.Properties.AutoSearchColumnIndex = 1
        Me.cmblinhvuc2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmblinhvuc2.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Ma", "Mã", 5, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Ten", 200, "Lĩnh vực")})
        Me.cmblinhvuc2.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.cmblinhvuc2.Properties.NullText = ""
        Me.cmblinhvuc2.Properties.PopupWidth = 300
        Me.cmblinhvuc2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmblinhvuc2.Size = New System.Drawing.Size(128, 24)
        Me.cmblinhvuc2.TabIndex = 62
        Me.cmblinhvuc2.Tag = "Madv"
        '
        'cmbdichvu2
        '
        Me.cmbdichvu2.AllowDrop = True
        Me.cmbdichvu2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmbdichvu2.Location = New System.Drawing.Point(344, 88)
        Me.cmbdichvu2.Name = "cmbdichvu2"
        Me.cmbdichvu2.Properties.AutoHeight = False
        Me.cmbdichvu2.Properties.AutoSearchColumnIndex = 1
        Me.cmbdichvu2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbdichvu2.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Ma", "Mã", 5, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Ten", 200, "Dịch vụ")})
        Me.cmbdichvu2.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.cmbdichvu2.Properties.NullText = ""
        Me.cmbdichvu2.Properties.PopupWidth = 300
        Me.cmbdichvu2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbdichvu2.Size = New System.Drawing.Size(144, 24)
        Me.cmbdichvu2.TabIndex = 56
        Me.cmbdichvu2.Tag = "Madv"
        '
        'Label19
        '
        Me.Label19.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(504, 64)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(61, 17)
        Me.Label19.TabIndex = 63
        Me.Label19.Text = "Lĩnh vực"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(344, 16)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(81, 17)
        Me.Label20.TabIndex = 59
        Me.Label20.Text = "Mức ưu tiên"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(136, 64)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(69, 17)
        Me.Label16.TabIndex = 55
        Me.Label16.Text = "Nhân viên"
        '
        'cmbnhanvien2
        '
        Me.cmbnhanvien2.AllowDrop = True
        Me.cmbnhanvien2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmbnhanvien2.Location = New System.Drawing.Point(136, 88)
        Me.cmbnhanvien2.Name = "cmbnhanvien2"
        Me.cmbnhanvien2.Properties.AutoHeight = False
        Me.cmbnhanvien2.Properties.AutoSearchColumnIndex = 1
        Me.cmbnhanvien2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbnhanvien2.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Username", "Mã", 5, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Hoten", 200, "Họ tên")})
        Me.cmbnhanvien2.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.cmbnhanvien2.Properties.NullText = ""
        Me.cmbnhanvien2.Properties.PopupWidth = 300
        Me.cmbnhanvien2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbnhanvien2.Size = New System.Drawing.Size(200, 24)
        Me.cmbnhanvien2.TabIndex = 54
        Me.cmbnhanvien2.Tag = "Madv"
        '
        'cmbDonvi2
        '
        Me.cmbDonvi2.AllowDrop = True
        Me.cmbDonvi2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmbDonvi2.Location = New System.Drawing.Point(136, 40)
        Me.cmbDonvi2.Name = "cmbDonvi2"
        Me.cmbDonvi2.Properties.AutoHeight = False
        Me.cmbDonvi2.Properties.AutoSearchColumnIndex = 1
        Me.cmbDonvi2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDonvi2.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Madv", 50, "Mã"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Tenvt", 75, "Tên VT"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Tendv", 200, "Đơn vị")})
        Me.cmbDonvi2.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.cmbDonvi2.Properties.NullText = ""
        Me.cmbDonvi2.Properties.PopupWidth = 350
        Me.cmbDonvi2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbDonvi2.Size = New System.Drawing.Size(200, 24)
        Me.cmbDonvi2.TabIndex = 52
        Me.cmbDonvi2.Tag = "Madv"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(136, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(81, 17)
        Me.Label14.TabIndex = 53
        Me.Label14.Text = "Khách hàng"
        '
        'Date4
        '
        Me.Date4.EditValue = New Date(2005, 4, 5, 0, 0, 0, 0)
        Me.Date4.Location = New System.Drawing.Point(16, 88)
        Me.Date4.Name = "Date4"
        Me.Date4.Properties.AutoHeight = False
        Me.Date4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Date4.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.Date4.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.Date4.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.Date4.Size = New System.Drawing.Size(112, 24)
        Me.Date4.TabIndex = 49
        Me.Date4.Tag = "Ngay"
        '
        'Date3
        '
        Me.Date3.EditValue = New Date(2005, 4, 5, 0, 0, 0, 0)
        Me.Date3.Location = New System.Drawing.Point(16, 40)
        Me.Date3.Name = "Date3"
        Me.Date3.Properties.AutoHeight = False
        Me.Date3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Date3.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.Date3.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.Date3.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.Date3.Size = New System.Drawing.Size(112, 24)
        Me.Date3.TabIndex = 48
        Me.Date3.Tag = "Ngay"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(16, 20)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(60, 17)
        Me.Label13.TabIndex = 50
        Me.Label13.Text = "Từ ngày"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(16, 64)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(68, 17)
        Me.Label12.TabIndex = 51
        Me.Label12.Text = "Đến ngày"
        '
        'grdDetail
        '
        Me.grdDetail.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdDetail.Location = New System.Drawing.Point(8, 160)
        Me.grdDetail.MainView = Me.GridView1
        Me.grdDetail.Name = "grdDetail"
        Me.grdDetail.Size = New System.Drawing.Size(425, 532)
        Me.grdDetail.TabIndex = 48
        Me.grdDetail.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colsophieu, Me.colngay, Me.coldv, Me.colnv, Me.colsp, Me.colut, Me.coltt, Me.coldvu, Me.collv, Me.colyk, Me.colmota, Me.GridColumn1})
        Me.GridView1.GridControl = Me.grdDetail
        Me.GridView1.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Quydoi", Nothing, "")})
        Me.GridView1.HorzScrollVisibility = DevExpress.XtraGrid.Views.Base.ScrollVisibility.Always
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'colsophieu
        '
        Me.colsophieu.Caption = "Số phiếu"
        Me.colsophieu.FieldName = "sophieu"
        Me.colsophieu.Name = "colsophieu"
        Me.colsophieu.Visible = True
        Me.colsophieu.VisibleIndex = 0
        Me.colsophieu.Width = 54
        '
        'colngay
        '
        Me.colngay.Caption = "Ngày lập"
        Me.colngay.FieldName = "ngay1"
        Me.colngay.Name = "colngay"
        Me.colngay.Visible = True
        Me.colngay.VisibleIndex = 1
        Me.colngay.Width = 58
        '
        'coldv
        '
        Me.coldv.Caption = "Khách hàng"
        Me.coldv.FieldName = "TenDv"
        Me.coldv.Name = "coldv"
        Me.coldv.Visible = True
        Me.coldv.VisibleIndex = 2
        Me.coldv.Width = 144
        '
        'colnv
        '
        Me.colnv.Caption = "Nhân viên"
        Me.colnv.FieldName = "Hoten"
        Me.colnv.Name = "colnv"
        Me.colnv.Visible = True
        Me.colnv.VisibleIndex = 4
        '
        'colsp
        '
        Me.colsp.Caption = "Sản phẩm"
        Me.colsp.FieldName = "TenSp"
        Me.colsp.Name = "colsp"
        Me.colsp.Visible = True
        Me.colsp.VisibleIndex = 5
        '
        'colut
        '
        Me.colut.Caption = "Ưu tiên"
        Me.colut.FieldName = "mucUT"
        Me.colut.Name = "colut"
        Me.colut.Visible = True
        Me.colut.VisibleIndex = 6
        '
        'coltt
        '
        Me.coltt.Caption = "Trạng thái"
        Me.coltt.FieldName = "trangthai"
        Me.coltt.Name = "coltt"
        Me.coltt.Visible = True
        Me.coltt.VisibleIndex = 7
        '
        'coldvu
        '
        Me.coldvu.Caption = "Dịch vụ"
        Me.coldvu.FieldName = "dichvu"
        Me.coldvu.Name = "coldvu"
        Me.coldvu.Visible = True
        Me.coldvu.VisibleIndex = 8
        '
        'collv
        '
        Me.collv.Caption = "Lĩnh vực"
        Me.collv.FieldName = "linhvuc"
        Me.collv.Name = "collv"
        Me.collv.Visible = True
        Me.collv.VisibleIndex = 9
        '
        'colyk
        '
        Me.colyk.Caption = "Ý kiến"
        Me.colyk.FieldName = "ykienKh"
        Me.colyk.Name = "colyk"
        Me.colyk.Visible = True
        Me.colyk.VisibleIndex = 10
        Me.colyk.Width = 100
        '
        'colmota
        '
        Me.colmota.Caption = "Mô tả"
        Me.colmota.FieldName = "mota"
        Me.colmota.Name = "colmota"
        Me.colmota.Visible = True
        Me.colmota.VisibleIndex = 11
        Me.colmota.Width = 100
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "SĐT đã liên hệ"
        Me.GridColumn1.FieldName = "DienThoai"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 3
        Me.GridColumn1.Width = 83
        '
        'btnHuy
        '
        Me.btnHuy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHuy.Location = New System.Drawing.Point(680, 662)
        Me.btnHuy.Name = "btnHuy"
        Me.btnHuy.Size = New System.Drawing.Size(72, 30)
        Me.btnHuy.TabIndex = 59
        Me.btnHuy.Text = "&Hủy"
        '
        'btnCap_nhat
        '
        Me.btnCap_nhat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCap_nhat.Location = New System.Drawing.Point(510, 662)
        Me.btnCap_nhat.Name = "btnCap_nhat"
        Me.btnCap_nhat.Size = New System.Drawing.Size(72, 30)
        Me.btnCap_nhat.TabIndex = 56
        Me.btnCap_nhat.Text = "&Ghi"
        '
        'btnSua
        '
        Me.btnSua.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSua.Location = New System.Drawing.Point(765, 662)
        Me.btnSua.Name = "btnSua"
        Me.btnSua.Size = New System.Drawing.Size(72, 30)
        Me.btnSua.TabIndex = 61
        Me.btnSua.Text = "&Sửa"
        '
        'btnXoa
        '
        Me.btnXoa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnXoa.Location = New System.Drawing.Point(850, 662)
        Me.btnXoa.Name = "btnXoa"
        Me.btnXoa.Size = New System.Drawing.Size(72, 30)
        Me.btnXoa.TabIndex = 60
        Me.btnXoa.Text = "&Xoá"
        '
        'btnThem
        '
        Me.btnThem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThem.Location = New System.Drawing.Point(595, 662)
        Me.btnThem.Name = "btnThem"
        Me.btnThem.Size = New System.Drawing.Size(72, 30)
        Me.btnThem.TabIndex = 58
        Me.btnThem.Text = "&Thêm"
        '
        'btnThoat
        '
        Me.btnThoat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThoat.Location = New System.Drawing.Point(935, 662)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Size = New System.Drawing.Size(72, 30)
        Me.btnThoat.TabIndex = 62
        Me.btnThoat.Text = "&Thoát"
        '
        'Error1
        '
        Me.Error1.ContainerControl = Me
        '
        'btnexcel
        '
        Me.btnexcel.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnexcel.Location = New System.Drawing.Point(264, 80)
        Me.btnexcel.Name = "btnexcel"
        Me.btnexcel.Size = New System.Drawing.Size(72, 30)
        Me.btnexcel.TabIndex = 65
        Me.btnexcel.Text = "&Xuất Excel"
        '
        'Frm_hotrokh
        '
        Me.Appearance.BackColor = System.Drawing.Color.AliceBlue
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1016, 697)
        Me.Controls.Add(Me.btnHuy)
        Me.Controls.Add(Me.btnCap_nhat)
        Me.Controls.Add(Me.btnSua)
        Me.Controls.Add(Me.btnXoa)
        Me.Controls.Add(Me.btnThem)
        Me.Controls.Add(Me.btnThoat)
        Me.Controls.Add(Me.grdDetail)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Frm_hotrokh"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Hỗ trợ khách hàng"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.cmbnhanvien.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbdichvu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbuutien.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbtrangthai.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmblinhvuc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date1.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.date1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Date2.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Date2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSophieu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.cmbsanpham.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDonvi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDienThoai.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.cmbuutien2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbtrangthai2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmblinhvuc2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbdichvu2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbnhanvien2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDonvi2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Date4.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Date4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Date3.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Date3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Error1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbnhanvien As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbdichvu As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbuutien As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbtrangthai As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmblinhvuc As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents date1 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Date2 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents RichMota As System.Windows.Forms.RichTextBox
    Friend WithEvents Richykienkh As System.Windows.Forms.RichTextBox
    Friend WithEvents txtSophieu As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents grdDetail As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents cmbuutien2 As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cmbtrangthai2 As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cmblinhvuc2 As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents cmbdichvu2 As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Date4 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Date3 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents cmbnhanvien2 As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents cmbDonvi2 As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents btnHuy As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCap_nhat As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSua As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnXoa As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnThem As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnThoat As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Error1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents colsophieu As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents coldv As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colngay As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colnv As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colsp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colut As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents coltt As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents coldvu As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents collv As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colyk As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colmota As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents btnxem As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Labtenkh As System.Windows.Forms.Label
End Class
