<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ThongKeBieuDo
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Series1 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim PieSeriesLabel1 As DevExpress.XtraCharts.PieSeriesLabel = New DevExpress.XtraCharts.PieSeriesLabel
        Dim PieSeriesView1 As DevExpress.XtraCharts.PieSeriesView = New DevExpress.XtraCharts.PieSeriesView
        Dim PieSeriesLabel2 As DevExpress.XtraCharts.PieSeriesLabel = New DevExpress.XtraCharts.PieSeriesLabel
        Dim PieSeriesView2 As DevExpress.XtraCharts.PieSeriesView = New DevExpress.XtraCharts.PieSeriesView
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ThongKeBieuDo))
        Me.ChartControl1 = New DevExpress.XtraCharts.ChartControl
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.rdoSanPham = New DevExpress.XtraEditors.CheckEdit
        Me.rdoNhomSanPham = New DevExpress.XtraEditors.CheckEdit
        Me.rdoDonVi = New DevExpress.XtraEditors.CheckEdit
        Me.rdoKhachHang = New DevExpress.XtraEditors.CheckEdit
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkHienThiTen = New DevExpress.XtraEditors.CheckEdit
        Me.cmbSluongKqua = New DevExpress.XtraEditors.ComboBoxEdit
        Me.Label6 = New System.Windows.Forms.Label
        Me.dtTuNgay = New DevExpress.XtraEditors.DateEdit
        Me.dtDenNgay = New DevExpress.XtraEditors.DateEdit
        Me.btnXem = New DevExpress.XtraEditors.SimpleButton
        Me.Label8 = New System.Windows.Forms.Label
        Me.cmbKhoHang = New DevExpress.XtraEditors.LookUpEdit
        Me.lblDenNgay = New System.Windows.Forms.Label
        Me.lblTuNgay = New System.Windows.Forms.Label
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmbNhomSanPham = New DevExpress.XtraEditors.LookUpEdit
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.Label9 = New System.Windows.Forms.Label
        Me.cmbDonVi = New DevExpress.XtraEditors.LookUpEdit
        Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmbThang = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cmbNam = New DevExpress.XtraEditors.ComboBoxEdit
        Me.Label10 = New System.Windows.Forms.Label
        Me.rdoThangTrongNam = New DevExpress.XtraEditors.CheckEdit
        Me.rdoNgayTrongThang = New DevExpress.XtraEditors.CheckEdit
        Me.rdoBieuDoHinhTron = New DevExpress.XtraEditors.CheckEdit
        Me.rdoSoLuong = New DevExpress.XtraEditors.CheckEdit
        Me.rdoBieuDoCot = New DevExpress.XtraEditors.CheckEdit
        Me.rdoDoanhSo = New DevExpress.XtraEditors.CheckEdit
        Me.rdoNhanVien = New DevExpress.XtraEditors.CheckEdit
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PieSeriesLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PieSeriesView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PieSeriesLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PieSeriesView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdoSanPham.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdoNhomSanPham.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdoDonVi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdoKhachHang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.chkHienThiTen.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSluongKqua.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtTuNgay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtTuNgay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDenNgay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDenNgay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbKhoHang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.cmbNhomSanPham.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.cmbDonVi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage3.SuspendLayout()
        CType(Me.cmbThang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbNam.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdoThangTrongNam.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdoNgayTrongThang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdoBieuDoHinhTron.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdoSoLuong.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdoBieuDoCot.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdoDoanhSo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdoNhanVien.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ChartControl1
        '
        Me.ChartControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChartControl1.AppearanceName = "In A Fog"
        Me.ChartControl1.Location = New System.Drawing.Point(5, 144)
        Me.ChartControl1.Name = "ChartControl1"
        PieSeriesLabel1.LineVisible = True
        Series1.Label = PieSeriesLabel1
        Series1.Name = "Series 1"
        PieSeriesView1.RuntimeExploding = False
        Series1.View = PieSeriesView1
        Me.ChartControl1.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series1}
        PieSeriesLabel2.LineVisible = True
        Me.ChartControl1.SeriesTemplate.Label = PieSeriesLabel2
        PieSeriesView2.RuntimeExploding = False
        Me.ChartControl1.SeriesTemplate.View = PieSeriesView2
        Me.ChartControl1.Size = New System.Drawing.Size(668, 463)
        Me.ChartControl1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Thống kê"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(249, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Tiêu chí"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(351, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Biểu đồ"
        '
        'rdoSanPham
        '
        Me.rdoSanPham.Location = New System.Drawing.Point(16, 35)
        Me.rdoSanPham.Name = "rdoSanPham"
        Me.rdoSanPham.Properties.AutoWidth = True
        Me.rdoSanPham.Properties.Caption = "Sản phẩm"
        Me.rdoSanPham.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.rdoSanPham.Properties.RadioGroupIndex = 1
        Me.rdoSanPham.Size = New System.Drawing.Size(70, 19)
        Me.rdoSanPham.TabIndex = 2
        Me.rdoSanPham.TabStop = False
        '
        'rdoNhomSanPham
        '
        Me.rdoNhomSanPham.Location = New System.Drawing.Point(16, 61)
        Me.rdoNhomSanPham.Name = "rdoNhomSanPham"
        Me.rdoNhomSanPham.Properties.AutoWidth = True
        Me.rdoNhomSanPham.Properties.Caption = "Nhóm sản phẩm"
        Me.rdoNhomSanPham.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.rdoNhomSanPham.Properties.RadioGroupIndex = 1
        Me.rdoNhomSanPham.Size = New System.Drawing.Size(99, 19)
        Me.rdoNhomSanPham.TabIndex = 2
        Me.rdoNhomSanPham.TabStop = False
        '
        'rdoDonVi
        '
        Me.rdoDonVi.Location = New System.Drawing.Point(16, 88)
        Me.rdoDonVi.Name = "rdoDonVi"
        Me.rdoDonVi.Properties.AutoWidth = True
        Me.rdoDonVi.Properties.Caption = "Đơn vị"
        Me.rdoDonVi.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.rdoDonVi.Properties.RadioGroupIndex = 1
        Me.rdoDonVi.Size = New System.Drawing.Size(54, 19)
        Me.rdoDonVi.TabIndex = 2
        Me.rdoDonVi.TabStop = False
        '
        'rdoKhachHang
        '
        Me.rdoKhachHang.Location = New System.Drawing.Point(16, 113)
        Me.rdoKhachHang.Name = "rdoKhachHang"
        Me.rdoKhachHang.Properties.AutoWidth = True
        Me.rdoKhachHang.Properties.Caption = "Khách hàng"
        Me.rdoKhachHang.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.rdoKhachHang.Properties.RadioGroupIndex = 1
        Me.rdoKhachHang.Size = New System.Drawing.Size(79, 19)
        Me.rdoKhachHang.TabIndex = 2
        Me.rdoKhachHang.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.chkHienThiTen)
        Me.GroupBox1.Controls.Add(Me.cmbSluongKqua)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.dtTuNgay)
        Me.GroupBox1.Controls.Add(Me.dtDenNgay)
        Me.GroupBox1.Controls.Add(Me.btnXem)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.cmbKhoHang)
        Me.GroupBox1.Controls.Add(Me.lblDenNgay)
        Me.GroupBox1.Controls.Add(Me.lblTuNgay)
        Me.GroupBox1.Controls.Add(Me.XtraTabControl1)
        Me.GroupBox1.Controls.Add(Me.rdoThangTrongNam)
        Me.GroupBox1.Controls.Add(Me.rdoNgayTrongThang)
        Me.GroupBox1.Controls.Add(Me.rdoBieuDoHinhTron)
        Me.GroupBox1.Controls.Add(Me.rdoSoLuong)
        Me.GroupBox1.Controls.Add(Me.rdoKhachHang)
        Me.GroupBox1.Controls.Add(Me.rdoBieuDoCot)
        Me.GroupBox1.Controls.Add(Me.rdoDoanhSo)
        Me.GroupBox1.Controls.Add(Me.rdoNhanVien)
        Me.GroupBox1.Controls.Add(Me.rdoDonVi)
        Me.GroupBox1.Controls.Add(Me.rdoNhomSanPham)
        Me.GroupBox1.Controls.Add(Me.rdoSanPham)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(974, 134)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'chkHienThiTen
        '
        Me.chkHienThiTen.Location = New System.Drawing.Point(351, 92)
        Me.chkHienThiTen.Name = "chkHienThiTen"
        Me.chkHienThiTen.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkHienThiTen.Properties.Appearance.Options.UseFont = True
        Me.chkHienThiTen.Properties.AutoWidth = True
        Me.chkHienThiTen.Properties.Caption = "Hiển thị tên cột"
        Me.chkHienThiTen.Size = New System.Drawing.Size(109, 19)
        Me.chkHienThiTen.TabIndex = 7
        '
        'cmbSluongKqua
        '
        Me.cmbSluongKqua.Location = New System.Drawing.Point(558, 86)
        Me.cmbSluongKqua.Name = "cmbSluongKqua"
        Me.cmbSluongKqua.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSluongKqua.Properties.Items.AddRange(New Object() {"5", "10", "15", "20", "25", "30", "35"})
        Me.cmbSluongKqua.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbSluongKqua.Size = New System.Drawing.Size(112, 20)
        Me.cmbSluongKqua.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(699, 38)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Kho hàng"
        '
        'dtTuNgay
        '
        Me.dtTuNgay.EditValue = Nothing
        Me.dtTuNgay.Location = New System.Drawing.Point(558, 34)
        Me.dtTuNgay.Name = "dtTuNgay"
        Me.dtTuNgay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtTuNgay.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.dtTuNgay.Size = New System.Drawing.Size(112, 20)
        Me.dtTuNgay.TabIndex = 0
        '
        'dtDenNgay
        '
        Me.dtDenNgay.EditValue = Nothing
        Me.dtDenNgay.Location = New System.Drawing.Point(558, 60)
        Me.dtDenNgay.Name = "dtDenNgay"
        Me.dtDenNgay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtDenNgay.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.dtDenNgay.Size = New System.Drawing.Size(112, 20)
        Me.dtDenNgay.TabIndex = 0
        '
        'btnXem
        '
        Me.btnXem.Image = My.Resources.Resources.magnifier_zoom
        Me.btnXem.Location = New System.Drawing.Point(872, 85)
        Me.btnXem.Name = "btnXem"
        Me.btnXem.Size = New System.Drawing.Size(90, 32)
        Me.btnXem.TabIndex = 5
        Me.btnXem.Text = "Xem"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(483, 90)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(73, 13)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "S.lượng k.quả"
        '
        'cmbKhoHang
        '
        Me.cmbKhoHang.Location = New System.Drawing.Point(796, 36)
        Me.cmbKhoHang.Name = "cmbKhoHang"
        Me.cmbKhoHang.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbKhoHang.Properties.NullText = ""
        Me.cmbKhoHang.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbKhoHang.Size = New System.Drawing.Size(166, 20)
        Me.cmbKhoHang.TabIndex = 5
        '
        'lblDenNgay
        '
        Me.lblDenNgay.AutoSize = True
        Me.lblDenNgay.Location = New System.Drawing.Point(483, 64)
        Me.lblDenNgay.Name = "lblDenNgay"
        Me.lblDenNgay.Size = New System.Drawing.Size(53, 13)
        Me.lblDenNgay.TabIndex = 4
        Me.lblDenNgay.Text = "Đến ngày"
        '
        'lblTuNgay
        '
        Me.lblTuNgay.AutoSize = True
        Me.lblTuNgay.Location = New System.Drawing.Point(483, 38)
        Me.lblTuNgay.Name = "lblTuNgay"
        Me.lblTuNgay.Size = New System.Drawing.Size(46, 13)
        Me.lblTuNgay.TabIndex = 4
        Me.lblTuNgay.Text = "Từ ngày"
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XtraTabControl1.Appearance.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.XtraTabControl1.Appearance.Options.UseBackColor = True
        Me.XtraTabControl1.Location = New System.Drawing.Point(471, 8)
        Me.XtraTabControl1.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.XtraTabControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(496, 120)
        Me.XtraTabControl1.TabIndex = 3
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2, Me.XtraTabPage3})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Appearance.PageClient.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.XtraTabPage1.Appearance.PageClient.Options.UseBackColor = True
        Me.XtraTabPage1.Controls.Add(Me.Label7)
        Me.XtraTabPage1.Controls.Add(Me.cmbNhomSanPham)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(492, 94)
        Me.XtraTabPage1.Text = "XtraTabPage1"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(226, 34)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(84, 13)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Nhóm sản phẩm"
        '
        'cmbNhomSanPham
        '
        Me.cmbNhomSanPham.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbNhomSanPham.Location = New System.Drawing.Point(323, 29)
        Me.cmbNhomSanPham.Name = "cmbNhomSanPham"
        Me.cmbNhomSanPham.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbNhomSanPham.Properties.NullText = ""
        Me.cmbNhomSanPham.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbNhomSanPham.Size = New System.Drawing.Size(166, 20)
        Me.cmbNhomSanPham.TabIndex = 5
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Appearance.PageClient.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.XtraTabPage2.Appearance.PageClient.Options.UseBackColor = True
        Me.XtraTabPage2.Controls.Add(Me.Label9)
        Me.XtraTabPage2.Controls.Add(Me.cmbDonVi)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(492, 94)
        Me.XtraTabPage2.Text = "XtraTabPage2"
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(226, 33)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(38, 13)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "Đơn vị"
        '
        'cmbDonVi
        '
        Me.cmbDonVi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbDonVi.Location = New System.Drawing.Point(323, 28)
        Me.cmbDonVi.Name = "cmbDonVi"
        Me.cmbDonVi.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDonVi.Properties.NullText = ""
        Me.cmbDonVi.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbDonVi.Size = New System.Drawing.Size(166, 20)
        Me.cmbDonVi.TabIndex = 6
        '
        'XtraTabPage3
        '
        Me.XtraTabPage3.Appearance.PageClient.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.XtraTabPage3.Appearance.PageClient.Options.UseBackColor = True
        Me.XtraTabPage3.Controls.Add(Me.Label11)
        Me.XtraTabPage3.Controls.Add(Me.cmbThang)
        Me.XtraTabPage3.Controls.Add(Me.cmbNam)
        Me.XtraTabPage3.Controls.Add(Me.Label10)
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.Size = New System.Drawing.Size(492, 94)
        Me.XtraTabPage3.Text = "XtraTabPage3"
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(10, 32)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(38, 13)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "Tháng"
        '
        'cmbThang
        '
        Me.cmbThang.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbThang.Location = New System.Drawing.Point(85, 28)
        Me.cmbThang.Name = "cmbThang"
        Me.cmbThang.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbThang.Properties.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.cmbThang.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbThang.Size = New System.Drawing.Size(112, 20)
        Me.cmbThang.TabIndex = 8
        '
        'cmbNam
        '
        Me.cmbNam.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbNam.Location = New System.Drawing.Point(85, 2)
        Me.cmbNam.Name = "cmbNam"
        Me.cmbNam.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbNam.Properties.Items.AddRange(New Object() {"2010", "2011", "2012", "2013", "2014", "2015", "2016", "2017", "2018", "2019", "2020", "2021", "2022", "2023", "2024", "2025", "2026", "2027", "2028", "2029", "2030", "2031", "2032", "2033", "2034", "2035", "2036", "2037", "2038", "2039", "2040", "2041", "2042", "2043", "2044", "2045", "2046", "2047", "2048", "2049", "2050"})
        Me.cmbNam.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbNam.Size = New System.Drawing.Size(112, 20)
        Me.cmbNam.TabIndex = 8
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(10, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(29, 13)
        Me.Label10.TabIndex = 7
        Me.Label10.Text = "Năm"
        '
        'rdoThangTrongNam
        '
        Me.rdoThangTrongNam.Location = New System.Drawing.Point(122, 88)
        Me.rdoThangTrongNam.Name = "rdoThangTrongNam"
        Me.rdoThangTrongNam.Properties.AutoWidth = True
        Me.rdoThangTrongNam.Properties.Caption = "Tháng trong năm"
        Me.rdoThangTrongNam.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.rdoThangTrongNam.Properties.RadioGroupIndex = 1
        Me.rdoThangTrongNam.Size = New System.Drawing.Size(105, 19)
        Me.rdoThangTrongNam.TabIndex = 2
        Me.rdoThangTrongNam.TabStop = False
        '
        'rdoNgayTrongThang
        '
        Me.rdoNgayTrongThang.Location = New System.Drawing.Point(122, 61)
        Me.rdoNgayTrongThang.Name = "rdoNgayTrongThang"
        Me.rdoNgayTrongThang.Properties.AutoWidth = True
        Me.rdoNgayTrongThang.Properties.Caption = "Ngày trong tháng"
        Me.rdoNgayTrongThang.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.rdoNgayTrongThang.Properties.RadioGroupIndex = 1
        Me.rdoNgayTrongThang.Size = New System.Drawing.Size(108, 19)
        Me.rdoNgayTrongThang.TabIndex = 2
        Me.rdoNgayTrongThang.TabStop = False
        '
        'rdoBieuDoHinhTron
        '
        Me.rdoBieuDoHinhTron.Location = New System.Drawing.Point(361, 61)
        Me.rdoBieuDoHinhTron.Name = "rdoBieuDoHinhTron"
        Me.rdoBieuDoHinhTron.Properties.AutoWidth = True
        Me.rdoBieuDoHinhTron.Properties.Caption = "Biểu đồ hình tròn"
        Me.rdoBieuDoHinhTron.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.rdoBieuDoHinhTron.Properties.RadioGroupIndex = 3
        Me.rdoBieuDoHinhTron.Size = New System.Drawing.Size(104, 19)
        Me.rdoBieuDoHinhTron.TabIndex = 2
        Me.rdoBieuDoHinhTron.TabStop = False
        '
        'rdoSoLuong
        '
        Me.rdoSoLuong.Location = New System.Drawing.Point(259, 61)
        Me.rdoSoLuong.Name = "rdoSoLuong"
        Me.rdoSoLuong.Properties.AutoWidth = True
        Me.rdoSoLuong.Properties.Caption = "Số lượng"
        Me.rdoSoLuong.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.rdoSoLuong.Properties.RadioGroupIndex = 2
        Me.rdoSoLuong.Size = New System.Drawing.Size(65, 19)
        Me.rdoSoLuong.TabIndex = 2
        Me.rdoSoLuong.TabStop = False
        '
        'rdoBieuDoCot
        '
        Me.rdoBieuDoCot.Location = New System.Drawing.Point(361, 35)
        Me.rdoBieuDoCot.Name = "rdoBieuDoCot"
        Me.rdoBieuDoCot.Properties.AutoWidth = True
        Me.rdoBieuDoCot.Properties.Caption = "Biểu đồ cột"
        Me.rdoBieuDoCot.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.rdoBieuDoCot.Properties.RadioGroupIndex = 3
        Me.rdoBieuDoCot.Size = New System.Drawing.Size(76, 19)
        Me.rdoBieuDoCot.TabIndex = 2
        Me.rdoBieuDoCot.TabStop = False
        '
        'rdoDoanhSo
        '
        Me.rdoDoanhSo.Location = New System.Drawing.Point(259, 35)
        Me.rdoDoanhSo.Name = "rdoDoanhSo"
        Me.rdoDoanhSo.Properties.AutoWidth = True
        Me.rdoDoanhSo.Properties.Caption = "Doanh số"
        Me.rdoDoanhSo.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.rdoDoanhSo.Properties.RadioGroupIndex = 2
        Me.rdoDoanhSo.Size = New System.Drawing.Size(68, 19)
        Me.rdoDoanhSo.TabIndex = 2
        Me.rdoDoanhSo.TabStop = False
        '
        'rdoNhanVien
        '
        Me.rdoNhanVien.Location = New System.Drawing.Point(122, 35)
        Me.rdoNhanVien.Name = "rdoNhanVien"
        Me.rdoNhanVien.Properties.AutoWidth = True
        Me.rdoNhanVien.Properties.Caption = "Nhân viên"
        Me.rdoNhanVien.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.rdoNhanVien.Properties.RadioGroupIndex = 1
        Me.rdoNhanVien.Size = New System.Drawing.Size(71, 19)
        Me.rdoNhanVien.TabIndex = 2
        Me.rdoNhanVien.TabStop = False
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl1.Location = New System.Drawing.Point(679, 144)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(300, 463)
        Me.GridControl1.TabIndex = 0
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Stt"
        Me.GridColumn1.FieldName = "Stt"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        Me.GridColumn1.Width = 34
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Mã"
        Me.GridColumn2.FieldName = "Ma"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        Me.GridColumn2.Width = 68
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Tên"
        Me.GridColumn3.FieldName = "Ten"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 2
        Me.GridColumn3.Width = 180
        '
        'ThongKeBieuDo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(984, 612)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.ChartControl1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ThongKeBieuDo"
        Me.Text = "BIỂU ĐỒ THỐNG KÊ"
        CType(PieSeriesLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PieSeriesView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PieSeriesLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PieSeriesView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdoSanPham.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdoNhomSanPham.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdoDonVi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdoKhachHang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.chkHienThiTen.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSluongKqua.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtTuNgay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtTuNgay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDenNgay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDenNgay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbKhoHang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        Me.XtraTabPage1.PerformLayout()
        CType(Me.cmbNhomSanPham.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage2.ResumeLayout(False)
        Me.XtraTabPage2.PerformLayout()
        CType(Me.cmbDonVi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage3.ResumeLayout(False)
        Me.XtraTabPage3.PerformLayout()
        CType(Me.cmbThang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNam.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdoThangTrongNam.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdoNgayTrongThang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdoBieuDoHinhTron.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdoSoLuong.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdoBieuDoCot.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdoDoanhSo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdoNhanVien.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ChartControl1 As DevExpress.XtraCharts.ChartControl
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents rdoSanPham As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents rdoNhomSanPham As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents rdoDonVi As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents rdoKhachHang As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoThangTrongNam As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents rdoNgayTrongThang As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents rdoBieuDoHinhTron As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents rdoSoLuong As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents rdoBieuDoCot As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents rdoDoanhSo As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents lblDenNgay As System.Windows.Forms.Label
    Friend WithEvents lblTuNgay As System.Windows.Forms.Label
    Friend WithEvents dtDenNgay As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtTuNgay As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbNhomSanPham As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents cmbKhoHang As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents btnXem As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmbSluongKqua As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmbDonVi As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents chkHienThiTen As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents XtraTabPage3 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents cmbNam As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmbThang As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents rdoNhanVien As DevExpress.XtraEditors.CheckEdit
End Class
