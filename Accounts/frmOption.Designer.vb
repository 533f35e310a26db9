<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmOption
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
        Me.components = New System.ComponentModel.Container
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.btnLuu = New DevExpress.XtraEditors.SimpleButton
        Me.btnThoat = New DevExpress.XtraEditors.SimpleButton
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPageXuatNhap = New DevExpress.XtraTab.XtraTabPage
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl
        Me.spngay = New DevExpress.XtraEditors.SpinEdit
        Me.chkthuchi = New DevExpress.XtraEditors.CheckEdit
        Me.cmbSoChuSo = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.chkTenSp = New DevExpress.XtraEditors.CheckEdit
        Me.chkHthiCongNo = New DevExpress.XtraEditors.CheckEdit
        Me.chkXnSoLe = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.chkHangTonKho = New DevExpress.XtraEditors.CheckEdit
        Me.XtraTabPageInAn = New DevExpress.XtraTab.XtraTabPage
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.txtxuat = New DevExpress.XtraEditors.TextEdit
        Me.txtnhap = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl
        Me.chkHienThiTruocKhiInPtc = New DevExpress.XtraEditors.CheckEdit
        Me.chkHienThiTruocKhiInPxn = New DevExpress.XtraEditors.CheckEdit
        Me.cmbKhoInNhanhPtc = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cmbKhoInNhanhPxn = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.cmbKhoInBillPxn = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.cmbKhoInPtc = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.cmbBaoHanhSuaChua = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cmbKhoInPxn = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.XtraTabPageMaVach = New DevExpress.XtraTab.XtraTabPage
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl
        Me.chkMaTuSinh = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.XtraTabPageNvu = New DevExpress.XtraTab.XtraTabPage
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.cmbPhieuNhap = New DevExpress.XtraEditors.LookUpEdit
        Me.cmbPhieuXuat = New DevExpress.XtraEditors.LookUpEdit
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.lstb = New DevExpress.XtraEditors.ListBoxControl
        Me.ErrPro = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPageXuatNhap.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.spngay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkthuchi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSoChuSo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTenSp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkHthiCongNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkXnSoLe.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkHangTonKho.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageInAn.SuspendLayout()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.txtxuat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtnhap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkHienThiTruocKhiInPtc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkHienThiTruocKhiInPxn.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbKhoInNhanhPtc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbKhoInNhanhPxn.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbKhoInBillPxn.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbKhoInPtc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBaoHanhSuaChua.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbKhoInPxn.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageMaVach.SuspendLayout()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.chkMaTuSinh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageNvu.SuspendLayout()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl5.SuspendLayout()
        CType(Me.cmbPhieuNhap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPhieuXuat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrPro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelControl1
        '
        Me.PanelControl1.Appearance.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.PanelControl1.Appearance.Options.UseBackColor = True
        Me.PanelControl1.Controls.Add(Me.btnLuu)
        Me.PanelControl1.Controls.Add(Me.btnThoat)
        Me.PanelControl1.Controls.Add(Me.XtraTabControl1)
        Me.PanelControl1.Controls.Add(Me.lstb)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(674, 429)
        Me.PanelControl1.TabIndex = 0
        '
        'btnLuu
        '
        Me.btnLuu.Image = My.Resources.Resources.disk
        Me.btnLuu.Location = New System.Drawing.Point(452, 382)
        Me.btnLuu.Name = "btnLuu"
        Me.btnLuu.Size = New System.Drawing.Size(100, 35)
        Me.btnLuu.TabIndex = 2
        Me.btnLuu.Text = "Lưu"
        '
        'btnThoat
        '
        Me.btnThoat.Image = My.Resources.Resources.Exit11
        Me.btnThoat.Location = New System.Drawing.Point(562, 382)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Size = New System.Drawing.Size(100, 35)
        Me.btnThoat.TabIndex = 2
        Me.btnThoat.Text = "Thoát"
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Location = New System.Drawing.Point(192, 12)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPageXuatNhap
        Me.XtraTabControl1.Size = New System.Drawing.Size(470, 364)
        Me.XtraTabControl1.TabIndex = 1
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPageXuatNhap, Me.XtraTabPageInAn, Me.XtraTabPageMaVach, Me.XtraTabPageNvu})
        '
        'XtraTabPageXuatNhap
        '
        Me.XtraTabPageXuatNhap.Controls.Add(Me.PanelControl2)
        Me.XtraTabPageXuatNhap.Name = "XtraTabPageXuatNhap"
        Me.XtraTabPageXuatNhap.Size = New System.Drawing.Size(464, 338)
        Me.XtraTabPageXuatNhap.Text = "Xuất nhập"
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.LabelControl20)
        Me.PanelControl2.Controls.Add(Me.spngay)
        Me.PanelControl2.Controls.Add(Me.chkthuchi)
        Me.PanelControl2.Controls.Add(Me.cmbSoChuSo)
        Me.PanelControl2.Controls.Add(Me.LabelControl11)
        Me.PanelControl2.Controls.Add(Me.LabelControl10)
        Me.PanelControl2.Controls.Add(Me.chkTenSp)
        Me.PanelControl2.Controls.Add(Me.chkHthiCongNo)
        Me.PanelControl2.Controls.Add(Me.chkXnSoLe)
        Me.PanelControl2.Controls.Add(Me.LabelControl1)
        Me.PanelControl2.Controls.Add(Me.chkHangTonKho)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl2.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(464, 338)
        Me.PanelControl2.TabIndex = 0
        '
        'LabelControl20
        '
        Me.LabelControl20.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl20.Location = New System.Drawing.Point(55, 151)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(317, 16)
        Me.LabelControl20.TabIndex = 16
        Me.LabelControl20.Text = "- Biên độ tính giá trung bình để tính lợi nhuận(số ngày):"
        '
        'spngay
        '
        Me.spngay.EditValue = New Decimal(New Integer() {90, 0, 0, 0})
        Me.spngay.Location = New System.Drawing.Point(381, 150)
        Me.spngay.Name = "spngay"
        Me.spngay.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Buffered
        Me.spngay.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None
        Me.spngay.Size = New System.Drawing.Size(57, 20)
        Me.spngay.TabIndex = 17
        '
        'chkthuchi
        '
        Me.chkthuchi.Location = New System.Drawing.Point(50, 122)
        Me.chkthuchi.Name = "chkthuchi"
        Me.chkthuchi.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkthuchi.Properties.Appearance.Options.UseFont = True
        Me.chkthuchi.Properties.Caption = "Có phát sinh thu chi khi làm phiếu xuất - nhập"
        Me.chkthuchi.Size = New System.Drawing.Size(309, 21)
        Me.chkthuchi.TabIndex = 11
        '
        'cmbSoChuSo
        '
        Me.cmbSoChuSo.EditValue = "1"
        Me.cmbSoChuSo.Location = New System.Drawing.Point(381, 70)
        Me.cmbSoChuSo.Name = "cmbSoChuSo"
        Me.cmbSoChuSo.Properties.Items.AddRange(New Object() {"1", "2"})
        Me.cmbSoChuSo.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSoChuSo.Size = New System.Drawing.Size(57, 20)
        Me.cmbSoChuSo.TabIndex = 10
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl11.Location = New System.Drawing.Point(230, 71)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(127, 16)
        Me.LabelControl11.TabIndex = 9
        Me.LabelControl11.Text = "- Số chữ số thập phân"
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl10.Location = New System.Drawing.Point(20, 184)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(63, 16)
        Me.LabelControl10.TabIndex = 8
        Me.LabelControl10.Text = "Sản phẩm"
        '
        'chkTenSp
        '
        Me.chkTenSp.Location = New System.Drawing.Point(50, 206)
        Me.chkTenSp.Name = "chkTenSp"
        Me.chkTenSp.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTenSp.Properties.Appearance.Options.UseFont = True
        Me.chkTenSp.Properties.Caption = "Tên sản phẩm gồm tên nhóm và tên sản phẩm"
        Me.chkTenSp.Size = New System.Drawing.Size(309, 21)
        Me.chkTenSp.TabIndex = 5
        '
        'chkHthiCongNo
        '
        Me.chkHthiCongNo.Location = New System.Drawing.Point(50, 96)
        Me.chkHthiCongNo.Name = "chkHthiCongNo"
        Me.chkHthiCongNo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHthiCongNo.Properties.Appearance.Options.UseFont = True
        Me.chkHthiCongNo.Properties.Caption = "Hiển thị công nợ"
        Me.chkHthiCongNo.Size = New System.Drawing.Size(132, 21)
        Me.chkHthiCongNo.TabIndex = 6
        '
        'chkXnSoLe
        '
        Me.chkXnSoLe.Location = New System.Drawing.Point(50, 69)
        Me.chkXnSoLe.Name = "chkXnSoLe"
        Me.chkXnSoLe.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkXnSoLe.Properties.Appearance.Options.UseFont = True
        Me.chkXnSoLe.Properties.Caption = "Xuất nhập số thập phân"
        Me.chkXnSoLe.Size = New System.Drawing.Size(166, 21)
        Me.chkXnSoLe.TabIndex = 7
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Location = New System.Drawing.Point(20, 20)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(67, 16)
        Me.LabelControl1.TabIndex = 1
        Me.LabelControl1.Text = "Xuất nhập"
        '
        'chkHangTonKho
        '
        Me.chkHangTonKho.Location = New System.Drawing.Point(50, 42)
        Me.chkHangTonKho.Name = "chkHangTonKho"
        Me.chkHangTonKho.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHangTonKho.Properties.Appearance.Options.UseFont = True
        Me.chkHangTonKho.Properties.Caption = "Hàng tồn kho > 0"
        Me.chkHangTonKho.Size = New System.Drawing.Size(132, 21)
        Me.chkHangTonKho.TabIndex = 0
        '
        'XtraTabPageInAn
        '
        Me.XtraTabPageInAn.Controls.Add(Me.PanelControl3)
        Me.XtraTabPageInAn.Name = "XtraTabPageInAn"
        Me.XtraTabPageInAn.Size = New System.Drawing.Size(464, 338)
        Me.XtraTabPageInAn.Text = "In ấn"
        '
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.txtxuat)
        Me.PanelControl3.Controls.Add(Me.txtnhap)
        Me.PanelControl3.Controls.Add(Me.LabelControl19)
        Me.PanelControl3.Controls.Add(Me.LabelControl18)
        Me.PanelControl3.Controls.Add(Me.LabelControl17)
        Me.PanelControl3.Controls.Add(Me.chkHienThiTruocKhiInPtc)
        Me.PanelControl3.Controls.Add(Me.chkHienThiTruocKhiInPxn)
        Me.PanelControl3.Controls.Add(Me.cmbKhoInNhanhPtc)
        Me.PanelControl3.Controls.Add(Me.cmbKhoInNhanhPxn)
        Me.PanelControl3.Controls.Add(Me.LabelControl8)
        Me.PanelControl3.Controls.Add(Me.LabelControl5)
        Me.PanelControl3.Controls.Add(Me.cmbKhoInBillPxn)
        Me.PanelControl3.Controls.Add(Me.LabelControl4)
        Me.PanelControl3.Controls.Add(Me.cmbKhoInPtc)
        Me.PanelControl3.Controls.Add(Me.LabelControl7)
        Me.PanelControl3.Controls.Add(Me.cmbBaoHanhSuaChua)
        Me.PanelControl3.Controls.Add(Me.cmbKhoInPxn)
        Me.PanelControl3.Controls.Add(Me.LabelControl16)
        Me.PanelControl3.Controls.Add(Me.LabelControl3)
        Me.PanelControl3.Controls.Add(Me.LabelControl6)
        Me.PanelControl3.Controls.Add(Me.LabelControl15)
        Me.PanelControl3.Controls.Add(Me.LabelControl2)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl3.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(464, 338)
        Me.PanelControl3.TabIndex = 0
        '
        'txtxuat
        '
        Me.txtxuat.Location = New System.Drawing.Point(137, 313)
        Me.txtxuat.Name = "txtxuat"
        Me.txtxuat.Size = New System.Drawing.Size(309, 20)
        Me.txtxuat.TabIndex = 20
        '
        'txtnhap
        '
        Me.txtnhap.Location = New System.Drawing.Point(137, 287)
        Me.txtnhap.Name = "txtnhap"
        Me.txtnhap.Size = New System.Drawing.Size(309, 20)
        Me.txtnhap.TabIndex = 19
        '
        'LabelControl19
        '
        Me.LabelControl19.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl19.Location = New System.Drawing.Point(50, 313)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(59, 16)
        Me.LabelControl19.TabIndex = 18
        Me.LabelControl19.Text = "Phiếu xuất"
        '
        'LabelControl18
        '
        Me.LabelControl18.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl18.Location = New System.Drawing.Point(50, 288)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(63, 16)
        Me.LabelControl18.TabIndex = 17
        Me.LabelControl18.Text = "Phiếu nhập"
        '
        'LabelControl17
        '
        Me.LabelControl17.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl17.Location = New System.Drawing.Point(18, 259)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(116, 16)
        Me.LabelControl17.TabIndex = 16
        Me.LabelControl17.Text = "Tiêu đề in báo cáo"
        '
        'chkHienThiTruocKhiInPtc
        '
        Me.chkHienThiTruocKhiInPtc.Location = New System.Drawing.Point(48, 235)
        Me.chkHienThiTruocKhiInPtc.Name = "chkHienThiTruocKhiInPtc"
        Me.chkHienThiTruocKhiInPtc.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHienThiTruocKhiInPtc.Properties.Appearance.Options.UseFont = True
        Me.chkHienThiTruocKhiInPtc.Properties.Caption = "Hiển thị trước khi in"
        Me.chkHienThiTruocKhiInPtc.Size = New System.Drawing.Size(143, 21)
        Me.chkHienThiTruocKhiInPtc.TabIndex = 4
        Me.chkHienThiTruocKhiInPtc.Visible = False
        '
        'chkHienThiTruocKhiInPxn
        '
        Me.chkHienThiTruocKhiInPxn.Location = New System.Drawing.Point(270, 41)
        Me.chkHienThiTruocKhiInPxn.Name = "chkHienThiTruocKhiInPxn"
        Me.chkHienThiTruocKhiInPxn.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHienThiTruocKhiInPxn.Properties.Appearance.Options.UseFont = True
        Me.chkHienThiTruocKhiInPxn.Properties.Caption = "Hiển thị trước khi in"
        Me.chkHienThiTruocKhiInPxn.Size = New System.Drawing.Size(143, 21)
        Me.chkHienThiTruocKhiInPxn.TabIndex = 4
        Me.chkHienThiTruocKhiInPxn.Visible = False
        '
        'cmbKhoInNhanhPtc
        '
        Me.cmbKhoInNhanhPtc.Location = New System.Drawing.Point(134, 209)
        Me.cmbKhoInNhanhPtc.Name = "cmbKhoInNhanhPtc"
        Me.cmbKhoInNhanhPtc.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbKhoInNhanhPtc.Size = New System.Drawing.Size(121, 20)
        Me.cmbKhoInNhanhPtc.TabIndex = 3
        Me.cmbKhoInNhanhPtc.Visible = False
        '
        'cmbKhoInNhanhPxn
        '
        Me.cmbKhoInNhanhPxn.Location = New System.Drawing.Point(403, 19)
        Me.cmbKhoInNhanhPxn.Name = "cmbKhoInNhanhPxn"
        Me.cmbKhoInNhanhPxn.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbKhoInNhanhPxn.Size = New System.Drawing.Size(121, 20)
        Me.cmbKhoInNhanhPxn.TabIndex = 3
        Me.cmbKhoInNhanhPxn.Visible = False
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl8.Location = New System.Drawing.Point(50, 209)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(74, 16)
        Me.LabelControl8.TabIndex = 1
        Me.LabelControl8.Text = "Khổ in nhanh"
        Me.LabelControl8.Visible = False
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Location = New System.Drawing.Point(319, 19)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(74, 16)
        Me.LabelControl5.TabIndex = 1
        Me.LabelControl5.Text = "Khổ in nhanh"
        Me.LabelControl5.Visible = False
        '
        'cmbKhoInBillPxn
        '
        Me.cmbKhoInBillPxn.Location = New System.Drawing.Point(221, 19)
        Me.cmbKhoInBillPxn.Name = "cmbKhoInBillPxn"
        Me.cmbKhoInBillPxn.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbKhoInBillPxn.Size = New System.Drawing.Size(121, 20)
        Me.cmbKhoInBillPxn.TabIndex = 3
        Me.cmbKhoInBillPxn.Visible = False
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Location = New System.Drawing.Point(137, 19)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(55, 16)
        Me.LabelControl4.TabIndex = 1
        Me.LabelControl4.Text = "Khổ in bill"
        Me.LabelControl4.Visible = False
        '
        'cmbKhoInPtc
        '
        Me.cmbKhoInPtc.Location = New System.Drawing.Point(134, 183)
        Me.cmbKhoInPtc.Name = "cmbKhoInPtc"
        Me.cmbKhoInPtc.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbKhoInPtc.Size = New System.Drawing.Size(121, 20)
        Me.cmbKhoInPtc.TabIndex = 3
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl7.Location = New System.Drawing.Point(50, 185)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(35, 16)
        Me.LabelControl7.TabIndex = 1
        Me.LabelControl7.Text = "Khổ in"
        '
        'cmbBaoHanhSuaChua
        '
        Me.cmbBaoHanhSuaChua.Location = New System.Drawing.Point(134, 109)
        Me.cmbBaoHanhSuaChua.Name = "cmbBaoHanhSuaChua"
        Me.cmbBaoHanhSuaChua.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBaoHanhSuaChua.Size = New System.Drawing.Size(121, 20)
        Me.cmbBaoHanhSuaChua.TabIndex = 3
        '
        'cmbKhoInPxn
        '
        Me.cmbKhoInPxn.Location = New System.Drawing.Point(134, 42)
        Me.cmbKhoInPxn.Name = "cmbKhoInPxn"
        Me.cmbKhoInPxn.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbKhoInPxn.Size = New System.Drawing.Size(121, 20)
        Me.cmbKhoInPxn.TabIndex = 3
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl16.Location = New System.Drawing.Point(50, 109)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(35, 16)
        Me.LabelControl16.TabIndex = 1
        Me.LabelControl16.Text = "Khổ in"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Location = New System.Drawing.Point(50, 42)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(35, 16)
        Me.LabelControl3.TabIndex = 1
        Me.LabelControl3.Text = "Khổ in"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Location = New System.Drawing.Point(20, 161)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(83, 16)
        Me.LabelControl6.TabIndex = 0
        Me.LabelControl6.Text = "Phiếu thu chi"
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl15.Location = New System.Drawing.Point(20, 87)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(139, 16)
        Me.LabelControl15.TabIndex = 0
        Me.LabelControl15.Text = "Bảo hành && sửa chữa"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Location = New System.Drawing.Point(20, 20)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(104, 16)
        Me.LabelControl2.TabIndex = 0
        Me.LabelControl2.Text = "Phiếu xuất nhập"
        '
        'XtraTabPageMaVach
        '
        Me.XtraTabPageMaVach.Controls.Add(Me.PanelControl4)
        Me.XtraTabPageMaVach.Name = "XtraTabPageMaVach"
        Me.XtraTabPageMaVach.Size = New System.Drawing.Size(464, 338)
        Me.XtraTabPageMaVach.Text = "Mã vạch"
        '
        'PanelControl4
        '
        Me.PanelControl4.Controls.Add(Me.chkMaTuSinh)
        Me.PanelControl4.Controls.Add(Me.LabelControl9)
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl4.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(464, 338)
        Me.PanelControl4.TabIndex = 0
        '
        'chkMaTuSinh
        '
        Me.chkMaTuSinh.Location = New System.Drawing.Point(49, 42)
        Me.chkMaTuSinh.Name = "chkMaTuSinh"
        Me.chkMaTuSinh.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMaTuSinh.Properties.Appearance.Options.UseFont = True
        Me.chkMaTuSinh.Properties.Caption = "Mã tự sinh"
        Me.chkMaTuSinh.Size = New System.Drawing.Size(130, 21)
        Me.chkMaTuSinh.TabIndex = 6
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl9.Location = New System.Drawing.Point(20, 20)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(84, 16)
        Me.LabelControl9.TabIndex = 5
        Me.LabelControl9.Text = "Loại mã vạch"
        '
        'XtraTabPageNvu
        '
        Me.XtraTabPageNvu.Controls.Add(Me.PanelControl5)
        Me.XtraTabPageNvu.Name = "XtraTabPageNvu"
        Me.XtraTabPageNvu.Size = New System.Drawing.Size(464, 338)
        Me.XtraTabPageNvu.Text = "Nv xuất nhập"
        '
        'PanelControl5
        '
        Me.PanelControl5.Controls.Add(Me.LabelControl14)
        Me.PanelControl5.Controls.Add(Me.LabelControl13)
        Me.PanelControl5.Controls.Add(Me.cmbPhieuNhap)
        Me.PanelControl5.Controls.Add(Me.cmbPhieuXuat)
        Me.PanelControl5.Controls.Add(Me.LabelControl12)
        Me.PanelControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl5.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(464, 338)
        Me.PanelControl5.TabIndex = 7
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl14.Location = New System.Drawing.Point(46, 80)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(63, 16)
        Me.LabelControl14.TabIndex = 8
        Me.LabelControl14.Text = "Phiếu nhập"
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl13.Location = New System.Drawing.Point(46, 54)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(59, 16)
        Me.LabelControl13.TabIndex = 8
        Me.LabelControl13.Text = "Phiếu xuất"
        '
        'cmbPhieuNhap
        '
        Me.cmbPhieuNhap.Location = New System.Drawing.Point(123, 77)
        Me.cmbPhieuNhap.Name = "cmbPhieuNhap"
        Me.cmbPhieuNhap.Properties.NullText = ""
        Me.cmbPhieuNhap.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbPhieuNhap.Size = New System.Drawing.Size(279, 20)
        Me.cmbPhieuNhap.TabIndex = 7
        '
        'cmbPhieuXuat
        '
        Me.cmbPhieuXuat.Location = New System.Drawing.Point(123, 51)
        Me.cmbPhieuXuat.Name = "cmbPhieuXuat"
        Me.cmbPhieuXuat.Properties.NullText = ""
        Me.cmbPhieuXuat.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbPhieuXuat.Size = New System.Drawing.Size(279, 20)
        Me.cmbPhieuXuat.TabIndex = 7
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl12.Location = New System.Drawing.Point(20, 20)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(193, 16)
        Me.LabelControl12.TabIndex = 6
        Me.LabelControl12.Text = "Nghiệp vụ xuất nhập mặc định"
        '
        'lstb
        '
        Me.lstb.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstb.Appearance.Options.UseFont = True
        Me.lstb.Items.AddRange(New Object() {"In ấn", "Xuất nhập", "Nghiệp vụ xuất nhập"})
        Me.lstb.Location = New System.Drawing.Point(12, 12)
        Me.lstb.Name = "lstb"
        Me.lstb.Size = New System.Drawing.Size(174, 359)
        Me.lstb.TabIndex = 0
        '
        'ErrPro
        '
        Me.ErrPro.ContainerControl = Me
        '
        'frmOption
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(674, 429)
        Me.Controls.Add(Me.PanelControl1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "frmOption"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cài đặt"
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPageXuatNhap.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.spngay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkthuchi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSoChuSo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTenSp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkHthiCongNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkXnSoLe.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkHangTonKho.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageInAn.ResumeLayout(False)
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.PanelControl3.PerformLayout()
        CType(Me.txtxuat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtnhap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkHienThiTruocKhiInPtc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkHienThiTruocKhiInPxn.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbKhoInNhanhPtc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbKhoInNhanhPxn.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbKhoInBillPxn.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbKhoInPtc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBaoHanhSuaChua.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbKhoInPxn.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageMaVach.ResumeLayout(False)
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        Me.PanelControl4.PerformLayout()
        CType(Me.chkMaTuSinh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageNvu.ResumeLayout(False)
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl5.ResumeLayout(False)
        Me.PanelControl5.PerformLayout()
        CType(Me.cmbPhieuNhap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPhieuXuat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrPro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPageXuatNhap As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPageInAn As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents lstb As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents btnLuu As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnThoat As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents chkHangTonKho As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents XtraTabPageMaVach As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbKhoInNhanhPxn As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbKhoInBillPxn As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbKhoInPxn As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkHienThiTruocKhiInPtc As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkHienThiTruocKhiInPxn As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmbKhoInNhanhPtc As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbKhoInPtc As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl4 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents chkMaTuSinh As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbSoChuSo As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkTenSp As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkHthiCongNo As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkXnSoLe As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents XtraTabPageNvu As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PanelControl5 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbPhieuNhap As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents cmbPhieuXuat As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ErrPro As System.Windows.Forms.ErrorProvider
    Friend WithEvents cmbBaoHanhSuaChua As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtxuat As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtnhap As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkthuchi As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents spngay As DevExpress.XtraEditors.SpinEdit
End Class
