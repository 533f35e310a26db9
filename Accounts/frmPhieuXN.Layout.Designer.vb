Partial Public Class frmPhieuXN
    Inherits Accounts.frm_base

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPhieuXN))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.btngiamoi = New DevExpress.XtraEditors.SimpleButton
        Me.lbllai1 = New System.Windows.Forms.Label
        Me.lbllai = New System.Windows.Forms.Label
        Me.LblDS1 = New System.Windows.Forms.Label
        Me.LblDS = New System.Windows.Forms.Label
        Me.lblVon = New System.Windows.Forms.Label
        Me.lblvon1 = New System.Windows.Forms.Label
        Me.btnHuy = New DevExpress.XtraEditors.SimpleButton
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
        Me.btnSua = New DevExpress.XtraEditors.SimpleButton
        Me.btnIn = New DevExpress.XtraEditors.SimpleButton
        Me.SqlCnnKetoan = New System.Data.SqlClient.SqlConnection
        Me.SqlUpdateCommand2 = New System.Data.SqlClient.SqlCommand
        Me.SqlAdpsanpham = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlDeleteCommand2 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand2 = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand
        Me.btnXoa = New DevExpress.XtraEditors.SimpleButton
        Me.Label9 = New System.Windows.Forms.Label
        Me.btnThoat = New DevExpress.XtraEditors.SimpleButton
        Me.DtsSanpham = New Accounts.dtsSanpham
        Me.ErrPro = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Grb = New System.Windows.Forms.GroupBox
        Me.TxtNguoinhan = New DevExpress.XtraEditors.MemoEdit
        Me.scbokh = New Accounts.CustomSearchLookUpEdit
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn13 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.scbodvi = New Accounts.CustomSearchLookUpEdit
        Me.SearchLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtNoCu = New DevExpress.XtraEditors.TextEdit
        Me.TxtDienthoainhan = New DevExpress.XtraEditors.TextEdit
        Me.Labdiachi = New System.Windows.Forms.Label
        Me.cmbbanhang = New DevExpress.XtraEditors.LookUpEdit
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmbNgayTT = New DevExpress.XtraEditors.LookUpEdit
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtSophieu = New DevExpress.XtraEditors.TextEdit
        Me.txtQuyet_toan = New DevExpress.XtraEditors.TextEdit
        Me.txtSotienVnd = New DevExpress.XtraEditors.TextEdit
        Me.txtSotien = New DevExpress.XtraEditors.TextEdit
        Me.Label12 = New System.Windows.Forms.Label
        Me.CmbNVBH = New DevExpress.XtraEditors.LookUpEdit
        Me.Label16 = New System.Windows.Forms.Label
        Me.CmbKhohang = New DevExpress.XtraEditors.LookUpEdit
        Me.Label3 = New System.Windows.Forms.Label
        Me.CbmKho = New DevExpress.XtraEditors.LookUpEdit
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtTygia = New DevExpress.XtraEditors.TextEdit
        Me.DtpNgay = New DevExpress.XtraEditors.DateEdit
        Me.cmbLoai_xuat = New DevExpress.XtraEditors.LookUpEdit
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtTienkhachdua = New DevExpress.XtraEditors.TextEdit
        Me.txtTientralai = New DevExpress.XtraEditors.TextEdit
        Me.Txtdiachinhan = New DevExpress.XtraEditors.TextEdit
        Me.Grhuy = New System.Windows.Forms.GroupBox
        Me.btnThem = New DevExpress.XtraEditors.SimpleButton
        Me.btnCap_nhat = New DevExpress.XtraEditors.SimpleButton
        Me.grdDinh_khoan = New DevExpress.XtraGrid.GridControl
        Me.DtsCtxn11 = New Accounts.DtsCtxn1
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colSTT = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colMasp = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemLookUpEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.ColLumMa = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemLookUpEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.colTensp = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCustomSearchLookUpEdit1 = New Accounts.RepositoryItemCustomSearchLookUpEdit
        Me.RepositoryItemCustomSearchLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn14 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colnhap = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn15 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.coldvt = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemLookUpEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.GridColumn16 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colSoluong = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colDongia = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Columchietkhau = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colVAT = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ColKhyuenmai = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.colThanhtien = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Grid_ghichu = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.colID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn17 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemButtonEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.RepositoryItemLookUpEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.RepositoryItemLookUpEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.RepositoryItemSearchLookUpEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemSearchLookUpEdit
        Me.RepositoryItemSearchLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.btnBoxoa = New DevExpress.XtraEditors.SimpleButton
        Me.GroupBH = New System.Windows.Forms.GroupBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.TxtGhichuBH = New System.Windows.Forms.TextBox
        Me.RadioBHKH = New System.Windows.Forms.RadioButton
        Me.RadioBHCT = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnsuaBH = New DevExpress.XtraEditors.SimpleButton
        Me.btninsrl = New DevExpress.XtraEditors.SimpleButton
        Me.SqlDataAdapter1 = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlConnection4 = New System.Data.SqlClient.SqlConnection
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlConnection2 = New System.Data.SqlClient.SqlConnection
        Me.btnIndaily = New DevExpress.XtraEditors.SimpleButton
        Me.Label14 = New System.Windows.Forms.Label
        Me.btnInVat = New DevExpress.XtraEditors.SimpleButton
        Me.GROUMAVACH = New System.Windows.Forms.GroupBox
        Me.txtMavach = New DevExpress.XtraEditors.TextEdit
        Me.Chkmv = New System.Windows.Forms.CheckBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.TxtMaVach_Solg = New DevExpress.XtraEditors.TextEdit
        Me.TxtMaVach_Masp = New DevExpress.XtraEditors.TextEdit
        Me.TxtMaVach_Tensp = New DevExpress.XtraEditors.TextEdit
        Me.TxtMaVach_dongia = New DevExpress.XtraEditors.TextEdit
        Me.Label23 = New System.Windows.Forms.Label
        Me.btnbarcode = New DevExpress.XtraEditors.SimpleButton
        Me.Check_giamoi = New System.Windows.Forms.CheckBox
        Me.btnthanhtoan = New DevExpress.XtraEditors.SimpleButton
        Me.btnInCongNo = New DevExpress.XtraEditors.SimpleButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.txtConNo = New DevExpress.XtraEditors.TextEdit
        Me.txtTienTt = New DevExpress.XtraEditors.TextEdit
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.txttienVAT = New DevExpress.XtraEditors.TextEdit
        Me.Label17 = New System.Windows.Forms.Label
        Me.txttienck = New DevExpress.XtraEditors.TextEdit
        Me.Label10 = New System.Windows.Forms.Label
        Me.txttienkm = New DevExpress.XtraEditors.TextEdit
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmbvat = New DevExpress.XtraEditors.LookUpEdit
        Me.btnInBill = New DevExpress.XtraEditors.SimpleButton
        Me.txtGhichu = New DevExpress.XtraEditors.MemoEdit
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        CType(Me.DtsSanpham, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrPro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Grb.SuspendLayout()
        CType(Me.TxtNguoinhan.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.scbokh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.scbodvi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNoCu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDienthoainhan.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbbanhang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbNgayTT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSophieu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQuyet_toan.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSotienVnd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSotien.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbNVBH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbKhohang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbmKho.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTygia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtpNgay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtpNgay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbLoai_xuat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTienkhachdua.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTientralai.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtdiachinhan.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdDinh_khoan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtsCtxn11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemLookUpEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCustomSearchLookUpEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCustomSearchLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemLookUpEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemLookUpEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemLookUpEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemSearchLookUpEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemSearchLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBH.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GROUMAVACH.SuspendLayout()
        CType(Me.txtMavach.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtMaVach_Solg.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtMaVach_Masp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtMaVach_Tensp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtMaVach_dongia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.txtConNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTienTt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txttienVAT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txttienck.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txttienkm.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbvat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGhichu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btngiamoi
        '
        Me.btngiamoi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btngiamoi.Image = My.Resources.Resources.magnifier_zoom
        Me.btngiamoi.Location = New System.Drawing.Point(887, 237)
        Me.btngiamoi.Name = "btngiamoi"
        Me.btngiamoi.Size = New System.Drawing.Size(95, 32)
        Me.btngiamoi.TabIndex = 5
        Me.btngiamoi.Text = "X&em PX"
        Me.btngiamoi.Visible = False
        '
        'lbllai1
        '
        Me.lbllai1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbllai1.ForeColor = System.Drawing.Color.Blue
        Me.lbllai1.Location = New System.Drawing.Point(336, 246)
        Me.lbllai1.Name = "lbllai1"
        Me.lbllai1.Size = New System.Drawing.Size(104, 17)
        Me.lbllai1.TabIndex = 62
        Me.lbllai1.Visible = False
        '
        'lbllai
        '
        Me.lbllai.AutoSize = True
        Me.lbllai.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbllai.ForeColor = System.Drawing.Color.Red
        Me.lbllai.Location = New System.Drawing.Point(304, 246)
        Me.lbllai.Name = "lbllai"
        Me.lbllai.Size = New System.Drawing.Size(32, 16)
        Me.lbllai.TabIndex = 61
        Me.lbllai.Text = "Lãi:"
        Me.lbllai.Visible = False
        '
        'LblDS1
        '
        Me.LblDS1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDS1.ForeColor = System.Drawing.Color.Blue
        Me.LblDS1.Location = New System.Drawing.Point(40, 246)
        Me.LblDS1.Name = "LblDS1"
        Me.LblDS1.Size = New System.Drawing.Size(104, 17)
        Me.LblDS1.TabIndex = 58
        Me.LblDS1.Visible = False
        '
        'LblDS
        '
        Me.LblDS.AutoSize = True
        Me.LblDS.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDS.ForeColor = System.Drawing.Color.Red
        Me.LblDS.Location = New System.Drawing.Point(8, 246)
        Me.LblDS.Name = "LblDS"
        Me.LblDS.Size = New System.Drawing.Size(30, 16)
        Me.LblDS.TabIndex = 57
        Me.LblDS.Text = "DS:"
        Me.LblDS.Visible = False
        '
        'lblVon
        '
        Me.lblVon.AutoSize = True
        Me.lblVon.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVon.ForeColor = System.Drawing.Color.Red
        Me.lblVon.Location = New System.Drawing.Point(152, 246)
        Me.lblVon.Name = "lblVon"
        Me.lblVon.Size = New System.Drawing.Size(37, 16)
        Me.lblVon.TabIndex = 59
        Me.lblVon.Text = "Vốn:"
        Me.lblVon.Visible = False
        '
        'lblvon1
        '
        Me.lblvon1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblvon1.ForeColor = System.Drawing.Color.Blue
        Me.lblvon1.Location = New System.Drawing.Point(192, 246)
        Me.lblvon1.Name = "lblvon1"
        Me.lblvon1.Size = New System.Drawing.Size(104, 17)
        Me.lblvon1.TabIndex = 60
        Me.lblvon1.Visible = False
        '
        'btnHuy
        '
        Me.btnHuy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHuy.Image = My.Resources.Resources.cross
        Me.btnHuy.Location = New System.Drawing.Point(604, 571)
        Me.btnHuy.Name = "btnHuy"
        Me.btnHuy.Size = New System.Drawing.Size(90, 35)
        Me.btnHuy.TabIndex = 14
        Me.btnHuy.Text = "&Bỏ qua" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Ctrl + U)"
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = "workstation id=host-a.example;packet size=4096;user id=sa;data source=host-a.example;persist security " & _
            "info=False;initial catalog=Ketoan"
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'btnSua
        '
        Me.btnSua.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSua.Image = CType(resources.GetObject("btnSua.Image"), System.Drawing.Image)
        Me.btnSua.Location = New System.Drawing.Point(700, 571)
        Me.btnSua.Name = "btnSua"
        Me.btnSua.Size = New System.Drawing.Size(90, 35)
        Me.btnSua.TabIndex = 15
        Me.btnSua.Text = "&Sửa" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Ctrl + E)"
        '
        'btnIn
        '
        Me.btnIn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnIn.Image = My.Resources.Resources.printer
        Me.btnIn.Location = New System.Drawing.Point(220, 571)
        Me.btnIn.Name = "btnIn"
        Me.btnIn.Size = New System.Drawing.Size(90, 35)
        Me.btnIn.TabIndex = 4
        Me.btnIn.Text = "&In chi tiết"
        '
        'SqlCnnKetoan
        '
        Me.SqlCnnKetoan.ConnectionString = "workstation id=host-a.example;packet size=4096;user id=sa;data source=host-b.example;persist security " & _
            "info=False;initial catalog=Ketoang    "
        Me.SqlCnnKetoan.FireInfoMessageEventOnUserErrors = False
        '
        'SqlUpdateCommand2
        '
        Me.SqlUpdateCommand2.CommandText = resources.GetString("SqlUpdateCommand2.CommandText")
        Me.SqlUpdateCommand2.Connection = Me.SqlCnnKetoan
        Me.SqlUpdateCommand2.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@MaSp", System.Data.SqlDbType.NVarChar, 30, "MaSp"), New System.Data.SqlClient.SqlParameter("@TenSp", System.Data.SqlDbType.NVarChar, 50, "TenSp"), New System.Data.SqlClient.SqlParameter("@Original_ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MaSp", System.Data.SqlDbType.NVarChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MaSp", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_TenSp", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TenSp", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@ID", System.Data.SqlDbType.Int, 4, "ID")})
        '
        'SqlAdpsanpham
        '
        Me.SqlAdpsanpham.DeleteCommand = Me.SqlDeleteCommand2
        Me.SqlAdpsanpham.InsertCommand = Me.SqlInsertCommand2
        Me.SqlAdpsanpham.SelectCommand = Me.SqlSelectCommand2
        Me.SqlAdpsanpham.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "San_Pham", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("MaSp", "MaSp"), New System.Data.Common.DataColumnMapping("TenSp", "TenSp"), New System.Data.Common.DataColumnMapping("ID", "ID")})})
        Me.SqlAdpsanpham.UpdateCommand = Me.SqlUpdateCommand2
        '
        'SqlDeleteCommand2
        '
        Me.SqlDeleteCommand2.CommandText = "DELETE FROM San_Pham WHERE (ID = @Original_ID) AND (MaSp = @Original_MaSp OR @Ori" & _
            "ginal_MaSp IS NULL AND MaSp IS NULL) AND (TenSp = @Original_TenSp OR @Original_" & _
            "TenSp IS NULL AND TenSp IS NULL)"
        Me.SqlDeleteCommand2.Connection = Me.SqlCnnKetoan
        Me.SqlDeleteCommand2.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MaSp", System.Data.SqlDbType.NVarChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MaSp", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_TenSp", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TenSp", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlInsertCommand2
        '
        Me.SqlInsertCommand2.CommandText = "INSERT INTO San_Pham(MaSp, TenSp) VALUES (@MaSp, @TenSp); SELECT MaSp, TenSp, ID " & _
            "FROM San_Pham WHERE (ID = @@IDENTITY)"
        Me.SqlInsertCommand2.Connection = Me.SqlCnnKetoan
        Me.SqlInsertCommand2.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@MaSp", System.Data.SqlDbType.NVarChar, 30, "MaSp"), New System.Data.SqlClient.SqlParameter("@TenSp", System.Data.SqlDbType.NVarChar, 50, "TenSp")})
        '
        'SqlSelectCommand2
        '
        Me.SqlSelectCommand2.CommandText = "SELECT MaSp,TenSp, ID FROM San_Pham"
        Me.SqlSelectCommand2.Connection = Me.SqlCnnKetoan
        '
        'btnXoa
        '
        Me.btnXoa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnXoa.Image = My.Resources.Resources.Delete1
        Me.btnXoa.Location = New System.Drawing.Point(796, 571)
        Me.btnXoa.Name = "btnXoa"
        Me.btnXoa.Size = New System.Drawing.Size(90, 35)
        Me.btnXoa.TabIndex = 16
        Me.btnXoa.Text = "&Xoá" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Ctrl + D)"
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(19, 532)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(54, 16)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "Ghi Chú"
        '
        'btnThoat
        '
        Me.btnThoat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThoat.Image = My.Resources.Resources.Exit11
        Me.btnThoat.Location = New System.Drawing.Point(892, 571)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Size = New System.Drawing.Size(90, 35)
        Me.btnThoat.TabIndex = 6
        Me.btnThoat.Text = "&Thoát" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Ctrl + F4)"
        '
        'DtsSanpham
        '
        Me.DtsSanpham.DataSetName = "dtsSanpham"
        Me.DtsSanpham.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DtsSanpham.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ErrPro
        '
        Me.ErrPro.ContainerControl = Me
        '
        'Grb
        '
        Me.Grb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grb.Controls.Add(Me.TxtNguoinhan)
        Me.Grb.Controls.Add(Me.scbokh)
        Me.Grb.Controls.Add(Me.scbodvi)
        Me.Grb.Controls.Add(Me.Label6)
        Me.Grb.Controls.Add(Me.Label20)
        Me.Grb.Controls.Add(Me.Label1)
        Me.Grb.Controls.Add(Me.Label19)
        Me.Grb.Controls.Add(Me.txtNoCu)
        Me.Grb.Controls.Add(Me.TxtDienthoainhan)
        Me.Grb.Controls.Add(Me.Labdiachi)
        Me.Grb.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grb.ForeColor = System.Drawing.Color.Black
        Me.Grb.Location = New System.Drawing.Point(12, 41)
        Me.Grb.Name = "Grb"
        Me.Grb.Size = New System.Drawing.Size(394, 184)
        Me.Grb.TabIndex = 0
        Me.Grb.TabStop = False
        Me.Grb.Text = "Thông khách hàng"
        '
        'TxtNguoinhan
        '
        Me.TxtNguoinhan.Location = New System.Drawing.Point(13, 116)
        Me.TxtNguoinhan.Name = "TxtNguoinhan"
        Me.TxtNguoinhan.Size = New System.Drawing.Size(368, 58)
        Me.TxtNguoinhan.TabIndex = 3
        '
        'scbokh
        '
        Me.scbokh.EditValue = ""
        Me.scbokh.Location = New System.Drawing.Point(92, 47)
        Me.scbokh.Name = "scbokh"
        Me.scbokh.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "+", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
        Me.scbokh.Properties.NullText = ""
        Me.scbokh.Properties.View = Me.GridView2
        Me.scbokh.Size = New System.Drawing.Size(289, 20)
        Me.scbokh.TabIndex = 1
        '
        'GridView2
        '
        Me.GridView2.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn10, Me.GridColumn11, Me.GridColumn13})
        Me.GridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView2.OptionsView.ShowAutoFilterRow = True
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "Mã kh"
        Me.GridColumn10.FieldName = "makh"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 0
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "Tên KH"
        Me.GridColumn11.FieldName = "tenkh"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 1
        '
        'GridColumn13
        '
        Me.GridColumn13.Caption = "Điện thoại"
        Me.GridColumn13.FieldName = "tel"
        Me.GridColumn13.Name = "GridColumn13"
        Me.GridColumn13.Visible = True
        Me.GridColumn13.VisibleIndex = 2
        '
        'scbodvi
        '
        Me.scbodvi.EditValue = ""
        Me.scbodvi.Location = New System.Drawing.Point(92, 21)
        Me.scbodvi.Name = "scbodvi"
        Me.scbodvi.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "+", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.scbodvi.Properties.NullText = ""
        Me.scbodvi.Properties.View = Me.SearchLookUpEdit1View
        Me.scbodvi.Size = New System.Drawing.Size(289, 20)
        Me.scbodvi.TabIndex = 0
        '
        'SearchLookUpEdit1View
        '
        Me.SearchLookUpEdit1View.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn6, Me.GridColumn7, Me.GridColumn8, Me.GridColumn9})
        Me.SearchLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.SearchLookUpEdit1View.Name = "SearchLookUpEdit1View"
        Me.SearchLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SearchLookUpEdit1View.OptionsView.ShowAutoFilterRow = True
        Me.SearchLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "Mã Đv"
        Me.GridColumn6.FieldName = "madv"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 0
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "Tên VT"
        Me.GridColumn7.FieldName = "tenvt"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 1
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "Tên Đv"
        Me.GridColumn8.FieldName = "tendv"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 2
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "Điện thoại"
        Me.GridColumn9.FieldName = "tel"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(10, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(57, 15)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Đơn vị (*)"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(199, 95)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(48, 16)
        Me.Label20.TabIndex = 6
        Me.Label20.Text = "Nợ cũ"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(10, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 15)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Đại diện (*)"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(9, 96)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(123, 15)
        Me.Label19.TabIndex = 8
        Me.Label19.Text = "Thông tin người nhận"
        '
        'txtNoCu
        '
        Me.txtNoCu.EditValue = "0"
        Me.txtNoCu.Location = New System.Drawing.Point(253, 94)
        Me.txtNoCu.Name = "txtNoCu"
        Me.txtNoCu.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtNoCu.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNoCu.Properties.Appearance.Options.UseBackColor = True
        Me.txtNoCu.Properties.Appearance.Options.UseFont = True
        Me.txtNoCu.Properties.Appearance.Options.UseTextOptions = True
        Me.txtNoCu.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtNoCu.Properties.AutoHeight = False
        Me.txtNoCu.Properties.ReadOnly = True
        Me.txtNoCu.Size = New System.Drawing.Size(128, 20)
        Me.txtNoCu.TabIndex = 2
        Me.txtNoCu.Tag = "Nguoinhan"
        '
        'TxtDienthoainhan
        '
        Me.TxtDienthoainhan.EditValue = ""
        Me.TxtDienthoainhan.Location = New System.Drawing.Point(891, 81)
        Me.TxtDienthoainhan.Name = "TxtDienthoainhan"
        Me.TxtDienthoainhan.Properties.AutoHeight = False
        Me.TxtDienthoainhan.Size = New System.Drawing.Size(87, 20)
        Me.TxtDienthoainhan.TabIndex = 4
        Me.TxtDienthoainhan.Tag = "Dienthoai"
        Me.TxtDienthoainhan.Visible = False
        '
        'Labdiachi
        '
        Me.Labdiachi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Labdiachi.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labdiachi.ForeColor = System.Drawing.Color.Blue
        Me.Labdiachi.Location = New System.Drawing.Point(14, 70)
        Me.Labdiachi.Name = "Labdiachi"
        Me.Labdiachi.Size = New System.Drawing.Size(367, 20)
        Me.Labdiachi.TabIndex = 5
        Me.Labdiachi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbbanhang
        '
        Me.cmbbanhang.Location = New System.Drawing.Point(99, 62)
        Me.cmbbanhang.Name = "cmbbanhang"
        Me.cmbbanhang.Properties.AutoHeight = False
        Me.cmbbanhang.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbbanhang.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Username", "Username"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Hoten", 30, "Tên nhân viên")})
        Me.cmbbanhang.Properties.NullText = ""
        Me.cmbbanhang.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbbanhang.Size = New System.Drawing.Size(253, 20)
        Me.cmbbanhang.TabIndex = 3
        Me.cmbbanhang.Tag = "Nguoinhap"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(12, 65)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(78, 15)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "NV bán hàng"
        '
        'cmbNgayTT
        '
        Me.cmbNgayTT.Location = New System.Drawing.Point(211, 125)
        Me.cmbNgayTT.Name = "cmbNgayTT"
        Me.cmbNgayTT.Properties.AutoHeight = False
        Me.cmbNgayTT.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbNgayTT.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Ma", 30, "Mã"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Songay", 40, "Ngày TT")})
        Me.cmbNgayTT.Properties.NullText = ""
        Me.cmbNgayTT.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbNgayTT.Size = New System.Drawing.Size(141, 19)
        Me.cmbNgayTT.TabIndex = 6
        Me.cmbNgayTT.Tag = "NgayTT"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(12, 126)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 15)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Ngày TT"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(12, 42)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(76, 15)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Kho hàng (*)"
        '
        'txtSophieu
        '
        Me.txtSophieu.EditValue = ""
        Me.txtSophieu.Location = New System.Drawing.Point(99, 19)
        Me.txtSophieu.Name = "txtSophieu"
        Me.txtSophieu.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtSophieu.Properties.Appearance.Options.UseBackColor = True
        Me.txtSophieu.Properties.AutoHeight = False
        Me.txtSophieu.Properties.ReadOnly = True
        Me.txtSophieu.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtSophieu.Size = New System.Drawing.Size(73, 20)
        Me.txtSophieu.TabIndex = 0
        Me.txtSophieu.Tag = "Sophieu"
        '
        'txtQuyet_toan
        '
        Me.txtQuyet_toan.EditValue = "0"
        Me.txtQuyet_toan.Location = New System.Drawing.Point(98, 105)
        Me.txtQuyet_toan.Name = "txtQuyet_toan"
        Me.txtQuyet_toan.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtQuyet_toan.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQuyet_toan.Properties.Appearance.ForeColor = System.Drawing.Color.Green
        Me.txtQuyet_toan.Properties.Appearance.Options.UseBackColor = True
        Me.txtQuyet_toan.Properties.Appearance.Options.UseFont = True
        Me.txtQuyet_toan.Properties.Appearance.Options.UseForeColor = True
        Me.txtQuyet_toan.Properties.Appearance.Options.UseTextOptions = True
        Me.txtQuyet_toan.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtQuyet_toan.Properties.AutoHeight = False
        Me.txtQuyet_toan.Properties.DisplayFormat.FormatString = "###,###.00"
        Me.txtQuyet_toan.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtQuyet_toan.Properties.EditFormat.FormatString = "###,###.00"
        Me.txtQuyet_toan.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtQuyet_toan.Properties.NullText = "0"
        Me.txtQuyet_toan.Properties.ReadOnly = True
        Me.txtQuyet_toan.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtQuyet_toan.Size = New System.Drawing.Size(108, 20)
        Me.txtQuyet_toan.TabIndex = 9
        Me.txtQuyet_toan.Tag = "Quydoi"
        '
        'txtSotienVnd
        '
        Me.txtSotienVnd.EditValue = ""
        Me.txtSotienVnd.Location = New System.Drawing.Point(935, 208)
        Me.txtSotienVnd.Name = "txtSotienVnd"
        Me.txtSotienVnd.Properties.AutoHeight = False
        Me.txtSotienVnd.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtSotienVnd.Size = New System.Drawing.Size(8, 24)
        Me.txtSotienVnd.TabIndex = 24
        Me.txtSotienVnd.Tag = "Quydoi"
        Me.txtSotienVnd.Visible = False
        '
        'txtSotien
        '
        Me.txtSotien.EditValue = "0"
        Me.txtSotien.Location = New System.Drawing.Point(98, 19)
        Me.txtSotien.Name = "txtSotien"
        Me.txtSotien.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtSotien.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSotien.Properties.Appearance.ForeColor = System.Drawing.Color.Green
        Me.txtSotien.Properties.Appearance.Options.UseBackColor = True
        Me.txtSotien.Properties.Appearance.Options.UseFont = True
        Me.txtSotien.Properties.Appearance.Options.UseForeColor = True
        Me.txtSotien.Properties.Appearance.Options.UseTextOptions = True
        Me.txtSotien.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtSotien.Properties.AutoHeight = False
        Me.txtSotien.Properties.DisplayFormat.FormatString = "###,###.00"
        Me.txtSotien.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtSotien.Properties.EditFormat.FormatString = "###,###.00"
        Me.txtSotien.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtSotien.Properties.NullText = "0"
        Me.txtSotien.Properties.ReadOnly = True
        Me.txtSotien.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSotien.Size = New System.Drawing.Size(108, 20)
        Me.txtSotien.TabIndex = 1
        Me.txtSotien.Tag = "TienUSD"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(12, 106)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(54, 15)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "Loại X/N"
        '
        'CmbNVBH
        '
        Me.CmbNVBH.Location = New System.Drawing.Point(99, 83)
        Me.CmbNVBH.Name = "CmbNVBH"
        Me.CmbNVBH.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.CmbNVBH.Properties.Appearance.Options.UseBackColor = True
        Me.CmbNVBH.Properties.AutoHeight = False
        Me.CmbNVBH.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CmbNVBH.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Username", "Username"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Hoten", 30, "Tên nhân viên")})
        Me.CmbNVBH.Properties.NullText = ""
        Me.CmbNVBH.Properties.ReadOnly = True
        Me.CmbNVBH.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.CmbNVBH.Size = New System.Drawing.Size(253, 20)
        Me.CmbNVBH.TabIndex = 4
        Me.CmbNVBH.Tag = "Nguoinhap"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(12, 86)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(81, 15)
        Me.Label16.TabIndex = 8
        Me.Label16.Text = "NV Lập phiếu"
        '
        'CmbKhohang
        '
        Me.CmbKhohang.AllowDrop = True
        Me.CmbKhohang.Location = New System.Drawing.Point(99, 41)
        Me.CmbKhohang.Name = "CmbKhohang"
        Me.CmbKhohang.Properties.AutoHeight = False
        Me.CmbKhohang.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CmbKhohang.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("MaKho", 50, "Mã kho"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("TenKho", 100, "Tên kho")})
        Me.CmbKhohang.Properties.NullText = ""
        Me.CmbKhohang.Properties.PopupWidth = 200
        Me.CmbKhohang.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.CmbKhohang.Properties.ValidateOnEnterKey = True
        Me.CmbKhohang.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbKhohang.Size = New System.Drawing.Size(253, 20)
        Me.CmbKhohang.TabIndex = 2
        Me.CmbKhohang.Tag = "makho"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(12, 147)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 15)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Đến  kho"
        Me.Label3.Visible = False
        '
        'CbmKho
        '
        Me.CbmKho.AllowDrop = True
        Me.CbmKho.Location = New System.Drawing.Point(99, 146)
        Me.CbmKho.Name = "CbmKho"
        Me.CbmKho.Properties.AutoHeight = False
        Me.CbmKho.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CbmKho.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("MaKho", "Mã kho"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("TenKho", "Tên kho")})
        Me.CbmKho.Properties.NullText = ""
        Me.CbmKho.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.CbmKho.Size = New System.Drawing.Size(253, 20)
        Me.CbmKho.TabIndex = 7
        Me.CbmKho.Tag = "Makho"
        Me.CbmKho.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Green
        Me.Label15.Location = New System.Drawing.Point(10, 107)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(82, 16)
        Me.Label15.TabIndex = 8
        Me.Label15.Text = "Quyết toán"
        '
        'txtTygia
        '
        Me.txtTygia.EditValue = "1"
        Me.txtTygia.Location = New System.Drawing.Point(1045, 12)
        Me.txtTygia.Name = "txtTygia"
        Me.txtTygia.Properties.AutoHeight = False
        Me.txtTygia.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTygia.Size = New System.Drawing.Size(112, 20)
        Me.txtTygia.TabIndex = 10
        Me.txtTygia.Tag = "Tygia"
        Me.txtTygia.Visible = False
        '
        'DtpNgay
        '
        Me.DtpNgay.EditValue = New Date(2005, 4, 5, 0, 0, 0, 0)
        Me.DtpNgay.Enabled = False
        Me.DtpNgay.Location = New System.Drawing.Point(216, 19)
        Me.DtpNgay.Name = "DtpNgay"
        Me.DtpNgay.Properties.AutoHeight = False
        Me.DtpNgay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DtpNgay.Properties.DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
        Me.DtpNgay.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DtpNgay.Properties.EditFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
        Me.DtpNgay.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DtpNgay.Properties.Mask.EditMask = "dd/MM/yyyy HH:mm:ss"
        Me.DtpNgay.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.DtpNgay.Size = New System.Drawing.Size(136, 20)
        Me.DtpNgay.TabIndex = 1
        Me.DtpNgay.Tag = "Ngay"
        '
        'cmbLoai_xuat
        '
        Me.cmbLoai_xuat.Location = New System.Drawing.Point(99, 104)
        Me.cmbLoai_xuat.Name = "cmbLoai_xuat"
        Me.cmbLoai_xuat.Properties.AutoHeight = False
        Me.cmbLoai_xuat.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLoai_xuat.Properties.NullText = ""
        Me.cmbLoai_xuat.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbLoai_xuat.Size = New System.Drawing.Size(253, 20)
        Me.cmbLoai_xuat.TabIndex = 5
        Me.cmbLoai_xuat.Tag = "MaXN"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(12, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 15)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Số phiếu (*)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(175, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 15)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Ngày"
        '
        'TxtTienkhachdua
        '
        Me.TxtTienkhachdua.EditValue = ""
        Me.TxtTienkhachdua.Location = New System.Drawing.Point(935, 163)
        Me.TxtTienkhachdua.Name = "TxtTienkhachdua"
        Me.TxtTienkhachdua.Properties.AutoHeight = False
        Me.TxtTienkhachdua.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTienkhachdua.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTienkhachdua.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtTienkhachdua.Size = New System.Drawing.Size(8, 24)
        Me.TxtTienkhachdua.TabIndex = 26
        Me.TxtTienkhachdua.Tag = "Tienkhachdua"
        Me.TxtTienkhachdua.Visible = False
        '
        'txtTientralai
        '
        Me.txtTientralai.EditValue = ""
        Me.txtTientralai.Location = New System.Drawing.Point(935, 189)
        Me.txtTientralai.Name = "txtTientralai"
        Me.txtTientralai.Properties.AutoHeight = False
        Me.txtTientralai.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtTientralai.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtTientralai.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTientralai.Size = New System.Drawing.Size(8, 24)
        Me.txtTientralai.TabIndex = 26
        Me.txtTientralai.Tag = "Tientralai"
        Me.txtTientralai.Visible = False
        '
        'Txtdiachinhan
        '
        Me.Txtdiachinhan.EditValue = ""
        Me.Txtdiachinhan.Location = New System.Drawing.Point(902, 12)
        Me.Txtdiachinhan.Name = "Txtdiachinhan"
        Me.Txtdiachinhan.Properties.AutoHeight = False
        Me.Txtdiachinhan.Size = New System.Drawing.Size(137, 20)
        Me.Txtdiachinhan.TabIndex = 3
        Me.Txtdiachinhan.Tag = "Diachi"
        Me.Txtdiachinhan.Visible = False
        '
        'Grhuy
        '
        Me.Grhuy.BackColor = System.Drawing.Color.Red
        Me.Grhuy.Location = New System.Drawing.Point(110, 18)
        Me.Grhuy.Name = "Grhuy"
        Me.Grhuy.Size = New System.Drawing.Size(774, 8)
        Me.Grhuy.TabIndex = 6
        Me.Grhuy.TabStop = False
        Me.Grhuy.Visible = False
        '
        'btnThem
        '
        Me.btnThem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnThem.Image = CType(resources.GetObject("btnThem.Image"), System.Drawing.Image)
        Me.btnThem.Location = New System.Drawing.Point(508, 571)
        Me.btnThem.Name = "btnThem"
        Me.btnThem.Size = New System.Drawing.Size(90, 35)
        Me.btnThem.TabIndex = 13
        Me.btnThem.Text = "&Nhập mới" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Ctrl + N)"
        '
        'btnCap_nhat
        '
        Me.btnCap_nhat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCap_nhat.Image = My.Resources.Resources.disk
        Me.btnCap_nhat.Location = New System.Drawing.Point(412, 571)
        Me.btnCap_nhat.Name = "btnCap_nhat"
        Me.btnCap_nhat.Size = New System.Drawing.Size(90, 35)
        Me.btnCap_nhat.TabIndex = 5
        Me.btnCap_nhat.Text = "&Lưu" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Ctrl + S)"
        Me.btnCap_nhat.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Warning
        '
        'grdDinh_khoan
        '
        Me.grdDinh_khoan.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdDinh_khoan.DataSource = Me.DtsCtxn11.Chi_Tiet_PXN
        Me.grdDinh_khoan.Location = New System.Drawing.Point(12, 322)
        Me.grdDinh_khoan.MainView = Me.GridView1
        Me.grdDinh_khoan.Name = "grdDinh_khoan"
        Me.grdDinh_khoan.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemLookUpEdit1, Me.RepositoryItemLookUpEdit2, Me.RepositoryItemLookUpEdit3, Me.RepositoryItemLookUpEdit4, Me.RepositoryItemCheckEdit1, Me.RepositoryItemSearchLookUpEdit1, Me.RepositoryItemButtonEdit1, Me.RepositoryItemLookUpEdit5, Me.RepositoryItemCustomSearchLookUpEdit1, Me.RepositoryItemButtonEdit2})
        Me.grdDinh_khoan.Size = New System.Drawing.Size(969, 194)
        Me.grdDinh_khoan.TabIndex = 2
        Me.grdDinh_khoan.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'DtsCtxn11
        '
        Me.DtsCtxn11.DataSetName = "DtsCtxn1"
        Me.DtsCtxn11.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DtsCtxn11.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colSTT, Me.colMasp, Me.ColLumMa, Me.colTensp, Me.coldvt, Me.GridColumn16, Me.colSoluong, Me.colDongia, Me.Columchietkhau, Me.colVAT, Me.ColKhyuenmai, Me.colThanhtien, Me.Grid_ghichu, Me.GridColumn5, Me.colID, Me.GridColumn17})
        Me.GridView1.GridControl = Me.grdDinh_khoan
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'colSTT
        '
        Me.colSTT.Caption = "TT"
        Me.colSTT.FieldName = "STT"
        Me.colSTT.Name = "colSTT"
        Me.colSTT.OptionsColumn.AllowEdit = False
        Me.colSTT.OptionsColumn.AllowFocus = False
        Me.colSTT.Visible = True
        Me.colSTT.VisibleIndex = 0
        Me.colSTT.Width = 25
        '
        'colMasp
        '
        Me.colMasp.Caption = "ID"
        Me.colMasp.ColumnEdit = Me.RepositoryItemLookUpEdit1
        Me.colMasp.FieldName = "Masp"
        Me.colMasp.Name = "colMasp"
        Me.colMasp.Visible = True
        Me.colMasp.VisibleIndex = 1
        Me.colMasp.Width = 41
        '
        'RepositoryItemLookUpEdit1
        '
        Me.RepositoryItemLookUpEdit1.AutoHeight = False
        Me.RepositoryItemLookUpEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemLookUpEdit1.CaseSensitiveSearch = True
        Me.RepositoryItemLookUpEdit1.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("masp", 75, "Mã SP"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("tensp", 275, "Tên sản phẩm"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("toncuoi", "Tồn kho", 75, DevExpress.Utils.FormatType.Numeric, "###,###.##", True, DevExpress.Utils.HorzAlignment.Default)})
        Me.RepositoryItemLookUpEdit1.DisplayMember = "masp"
        Me.RepositoryItemLookUpEdit1.ImmediatePopup = True
        Me.RepositoryItemLookUpEdit1.Name = "RepositoryItemLookUpEdit1"
        Me.RepositoryItemLookUpEdit1.NullText = ""
        Me.RepositoryItemLookUpEdit1.PopupWidth = 435
        Me.RepositoryItemLookUpEdit1.ReadOnly = True
        Me.RepositoryItemLookUpEdit1.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.RepositoryItemLookUpEdit1.ValueMember = "masp"
        '
        'ColLumMa
        '
        Me.ColLumMa.Caption = "Mã SP"
        Me.ColLumMa.ColumnEdit = Me.RepositoryItemLookUpEdit4
        Me.ColLumMa.FieldName = "Masp"
        Me.ColLumMa.Name = "ColLumMa"
        Me.ColLumMa.Visible = True
        Me.ColLumMa.VisibleIndex = 2
        Me.ColLumMa.Width = 65
        '
        'RepositoryItemLookUpEdit4
        '
        Me.RepositoryItemLookUpEdit4.AutoHeight = False
        Me.RepositoryItemLookUpEdit4.AutoSearchColumnIndex = 1
        Me.RepositoryItemLookUpEdit4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus)})
        Me.RepositoryItemLookUpEdit4.CaseSensitiveSearch = True
        Me.RepositoryItemLookUpEdit4.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Mahanghoa", 75, "Mã SP"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("tensp", 270, "Tên SP"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("toncuoi", "Tồn cuối", 60, DevExpress.Utils.FormatType.Numeric, "###,###.##", True, DevExpress.Utils.HorzAlignment.Default)})
        Me.RepositoryItemLookUpEdit4.DisplayMember = "Mahanghoa"
        Me.RepositoryItemLookUpEdit4.ImmediatePopup = True
        Me.RepositoryItemLookUpEdit4.Name = "RepositoryItemLookUpEdit4"
        Me.RepositoryItemLookUpEdit4.NullText = ""
        Me.RepositoryItemLookUpEdit4.PopupWidth = 435
        Me.RepositoryItemLookUpEdit4.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.RepositoryItemLookUpEdit4.ValueMember = "masp"
        '
        'colTensp
        '
        Me.colTensp.Caption = "Tên sản phẩm"
        Me.colTensp.ColumnEdit = Me.RepositoryItemCustomSearchLookUpEdit1
        Me.colTensp.FieldName = "Masp"
        Me.colTensp.Name = "colTensp"
        Me.colTensp.Visible = True
        Me.colTensp.VisibleIndex = 3
        Me.colTensp.Width = 221
        '
        'RepositoryItemCustomSearchLookUpEdit1
        '
        Me.RepositoryItemCustomSearchLookUpEdit1.AutoHeight = False
        Me.RepositoryItemCustomSearchLookUpEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCustomSearchLookUpEdit1.DisplayMember = "tensp"
        Me.RepositoryItemCustomSearchLookUpEdit1.Name = "RepositoryItemCustomSearchLookUpEdit1"
        Me.RepositoryItemCustomSearchLookUpEdit1.NullText = ""
        Me.RepositoryItemCustomSearchLookUpEdit1.Tag = ""
        Me.RepositoryItemCustomSearchLookUpEdit1.ValueMember = "masp"
        Me.RepositoryItemCustomSearchLookUpEdit1.View = Me.RepositoryItemCustomSearchLookUpEdit1View
        '
        'RepositoryItemCustomSearchLookUpEdit1View
        '
        Me.RepositoryItemCustomSearchLookUpEdit1View.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn12, Me.GridColumn14, Me.colnhap, Me.GridColumn15})
        Me.RepositoryItemCustomSearchLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.RepositoryItemCustomSearchLookUpEdit1View.Name = "RepositoryItemCustomSearchLookUpEdit1View"
        Me.RepositoryItemCustomSearchLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.RepositoryItemCustomSearchLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'GridColumn12
        '
        Me.GridColumn12.Caption = "Mã"
        Me.GridColumn12.FieldName = "masp"
        Me.GridColumn12.Name = "GridColumn12"
        Me.GridColumn12.Visible = True
        Me.GridColumn12.VisibleIndex = 0
        Me.GridColumn12.Width = 128
        '
        'GridColumn14
        '
        Me.GridColumn14.Caption = "Tên sản phẩm"
        Me.GridColumn14.FieldName = "tensp"
        Me.GridColumn14.Name = "GridColumn14"
        Me.GridColumn14.Visible = True
        Me.GridColumn14.VisibleIndex = 1
        Me.GridColumn14.Width = 225
        '
        'colnhap
        '
        Me.colnhap.Caption = "Giá nhập"
        Me.colnhap.FieldName = "gianhap"
        Me.colnhap.Name = "colnhap"
        Me.colnhap.Visible = True
        Me.colnhap.VisibleIndex = 2
        '
        'GridColumn15
        '
        Me.GridColumn15.Caption = "Tồn cuối"
        Me.GridColumn15.FieldName = "toncuoi"
        Me.GridColumn15.Name = "GridColumn15"
        Me.GridColumn15.Visible = True
        Me.GridColumn15.VisibleIndex = 3
        Me.GridColumn15.Width = 85
        '
        'coldvt
        '
        Me.coldvt.Caption = "Đvt"
        Me.coldvt.ColumnEdit = Me.RepositoryItemLookUpEdit5
        Me.coldvt.FieldName = "Masp"
        Me.coldvt.Name = "coldvt"
        Me.coldvt.OptionsColumn.AllowEdit = False
        Me.coldvt.OptionsColumn.AllowFocus = False
        Me.coldvt.Visible = True
        Me.coldvt.VisibleIndex = 4
        Me.coldvt.Width = 41
        '
        'RepositoryItemLookUpEdit5
        '
        Me.RepositoryItemLookUpEdit5.AutoHeight = False
        Me.RepositoryItemLookUpEdit5.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemLookUpEdit5.DisplayMember = "Donvt"
        Me.RepositoryItemLookUpEdit5.Name = "RepositoryItemLookUpEdit5"
        Me.RepositoryItemLookUpEdit5.NullText = ""
        Me.RepositoryItemLookUpEdit5.ValueMember = "masp"
        '
        'GridColumn16
        '
        Me.GridColumn16.Caption = "BH"
        Me.GridColumn16.FieldName = "BH"
        Me.GridColumn16.Name = "GridColumn16"
        Me.GridColumn16.Visible = True
        Me.GridColumn16.VisibleIndex = 5
        Me.GridColumn16.Width = 58
        '
        'colSoluong
        '
        Me.colSoluong.Caption = "SL"
        Me.colSoluong.DisplayFormat.FormatString = "###,###.##"
        Me.colSoluong.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colSoluong.FieldName = "Soluong"
        Me.colSoluong.Name = "colSoluong"
        Me.colSoluong.Visible = True
        Me.colSoluong.VisibleIndex = 6
        Me.colSoluong.Width = 36
        '
        'colDongia
        '
        Me.colDongia.Caption = "Đơn giá"
        Me.colDongia.DisplayFormat.FormatString = "###,###.##"
        Me.colDongia.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colDongia.FieldName = "Dongia"
        Me.colDongia.Name = "colDongia"
        Me.colDongia.Visible = True
        Me.colDongia.VisibleIndex = 7
        Me.colDongia.Width = 76
        '
        'Columchietkhau
        '
        Me.Columchietkhau.Caption = "CK"
        Me.Columchietkhau.FieldName = "Trietkhau"
        Me.Columchietkhau.MinWidth = 10
        Me.Columchietkhau.Name = "Columchietkhau"
        Me.Columchietkhau.Visible = True
        Me.Columchietkhau.VisibleIndex = 8
        Me.Columchietkhau.Width = 30
        '
        'colVAT
        '
        Me.colVAT.Caption = "VAT"
        Me.colVAT.FieldName = "VAT"
        Me.colVAT.MinWidth = 10
        Me.colVAT.Name = "colVAT"
        Me.colVAT.Visible = True
        Me.colVAT.VisibleIndex = 10
        Me.colVAT.Width = 29
        '
        'ColKhyuenmai
        '
        Me.ColKhyuenmai.Caption = "KM"
        Me.ColKhyuenmai.ColumnEdit = Me.RepositoryItemCheckEdit1
        Me.ColKhyuenmai.FieldName = "KhuyenMai"
        Me.ColKhyuenmai.MinWidth = 10
        Me.ColKhyuenmai.Name = "ColKhyuenmai"
        Me.ColKhyuenmai.Visible = True
        Me.ColKhyuenmai.VisibleIndex = 9
        Me.ColKhyuenmai.Width = 28
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        '
        'colThanhtien
        '
        Me.colThanhtien.Caption = "Thành tiền"
        Me.colThanhtien.DisplayFormat.FormatString = "###,###"
        Me.colThanhtien.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colThanhtien.FieldName = "Thanhtien"
        Me.colThanhtien.Name = "colThanhtien"
        Me.colThanhtien.Visible = True
        Me.colThanhtien.VisibleIndex = 11
        Me.colThanhtien.Width = 88
        '
        'Grid_ghichu
        '
        Me.Grid_ghichu.Caption = "Serial"
        Me.Grid_ghichu.FieldName = "Ghichu"
        Me.Grid_ghichu.Name = "Grid_ghichu"
        Me.Grid_ghichu.Visible = True
        Me.Grid_ghichu.VisibleIndex = 12
        Me.Grid_ghichu.Width = 106
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "Nhập Serial"
        Me.GridColumn5.ColumnEdit = Me.RepositoryItemButtonEdit1
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 13
        Me.GridColumn5.Width = 62
        '
        'RepositoryItemButtonEdit1
        '
        Me.RepositoryItemButtonEdit1.Appearance.Options.UseTextOptions = True
        Me.RepositoryItemButtonEdit1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.RepositoryItemButtonEdit1.AutoHeight = False
        Me.RepositoryItemButtonEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus)})
        Me.RepositoryItemButtonEdit1.Name = "RepositoryItemButtonEdit1"
        Me.RepositoryItemButtonEdit1.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'colID
        '
        Me.colID.FieldName = "ID"
        Me.colID.Name = "colID"
        '
        'GridColumn17
        '
        Me.GridColumn17.Caption = "Xóa"
        Me.GridColumn17.ColumnEdit = Me.RepositoryItemButtonEdit2
        Me.GridColumn17.Name = "GridColumn17"
        Me.GridColumn17.Visible = True
        Me.GridColumn17.VisibleIndex = 14
        Me.GridColumn17.Width = 45
        '
        'RepositoryItemButtonEdit2
        '
        Me.RepositoryItemButtonEdit2.AutoHeight = False
        Me.RepositoryItemButtonEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Down)})
        Me.RepositoryItemButtonEdit2.Name = "RepositoryItemButtonEdit2"
        Me.RepositoryItemButtonEdit2.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'RepositoryItemLookUpEdit2
        '
        Me.RepositoryItemLookUpEdit2.AutoHeight = False
        Me.RepositoryItemLookUpEdit2.AutoSearchColumnIndex = 1
        Me.RepositoryItemLookUpEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Search)})
        Me.RepositoryItemLookUpEdit2.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("masp", "Mã sản phẩm", 75, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Default), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("tensp", 280, "Tên sản phẩm"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("toncuoi", 75, "Tồn kho")})
        Me.RepositoryItemLookUpEdit2.DisplayMember = "tensp"
        Me.RepositoryItemLookUpEdit2.ImmediatePopup = True
        Me.RepositoryItemLookUpEdit2.Name = "RepositoryItemLookUpEdit2"
        Me.RepositoryItemLookUpEdit2.NullText = ""
        Me.RepositoryItemLookUpEdit2.PopupWidth = 435
        Me.RepositoryItemLookUpEdit2.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.RepositoryItemLookUpEdit2.ValueMember = "masp"
        '
        'RepositoryItemLookUpEdit3
        '
        Me.RepositoryItemLookUpEdit3.AutoHeight = False
        Me.RepositoryItemLookUpEdit3.AutoSearchColumnIndex = 1
        Me.RepositoryItemLookUpEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemLookUpEdit3.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("masp", "Mã TS", 20, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Default), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Mahanghoa", 50, "Mã SP"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("tensp", 190, "Tên SP"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("toncuoi", 80, "Tồn cuối")})
        Me.RepositoryItemLookUpEdit3.DisplayMember = "Mahanghoa"
        Me.RepositoryItemLookUpEdit3.ImmediatePopup = True
        Me.RepositoryItemLookUpEdit3.Name = "RepositoryItemLookUpEdit3"
        Me.RepositoryItemLookUpEdit3.NullText = ""
        Me.RepositoryItemLookUpEdit3.PopupWidth = 300
        Me.RepositoryItemLookUpEdit3.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.RepositoryItemLookUpEdit3.ValueMember = "masp"
        '
        'RepositoryItemSearchLookUpEdit1
        '
        Me.RepositoryItemSearchLookUpEdit1.AutoHeight = False
        Me.RepositoryItemSearchLookUpEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemSearchLookUpEdit1.DisplayMember = "tensp"
        Me.RepositoryItemSearchLookUpEdit1.Name = "RepositoryItemSearchLookUpEdit1"
        Me.RepositoryItemSearchLookUpEdit1.NullText = ""
        Me.RepositoryItemSearchLookUpEdit1.PopupFormSize = New System.Drawing.Size(350, 200)
        Me.RepositoryItemSearchLookUpEdit1.ShowClearButton = False
        Me.RepositoryItemSearchLookUpEdit1.ValueMember = "masp"
        Me.RepositoryItemSearchLookUpEdit1.View = Me.RepositoryItemSearchLookUpEdit1View
        '
        'RepositoryItemSearchLookUpEdit1View
        '
        Me.RepositoryItemSearchLookUpEdit1View.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn4})
        Me.RepositoryItemSearchLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.RepositoryItemSearchLookUpEdit1View.Name = "RepositoryItemSearchLookUpEdit1View"
        Me.RepositoryItemSearchLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.RepositoryItemSearchLookUpEdit1View.OptionsView.ShowAutoFilterRow = True
        Me.RepositoryItemSearchLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Mã sản phẩm"
        Me.GridColumn1.FieldName = "masp"
        Me.GridColumn1.MinWidth = 10
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Tên sản phẩm"
        Me.GridColumn2.FieldName = "tensp"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        Me.GridColumn2.Width = 223
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Tồn kho"
        Me.GridColumn3.DisplayFormat.FormatString = "###,###.##"
        Me.GridColumn3.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn3.FieldName = "toncuoi"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 2
        Me.GridColumn3.Width = 86
        '
        'GridColumn4
        '
        Me.GridColumn4.FieldName = "tensp_vn"
        Me.GridColumn4.MinWidth = 10
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.FixedWidth = True
        Me.GridColumn4.Width = 10
        '
        'btnBoxoa
        '
        Me.btnBoxoa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBoxoa.Location = New System.Drawing.Point(796, 571)
        Me.btnBoxoa.Name = "btnBoxoa"
        Me.btnBoxoa.Size = New System.Drawing.Size(90, 35)
        Me.btnBoxoa.TabIndex = 22
        Me.btnBoxoa.Text = "Bỏ xoá"
        '
        'GroupBH
        '
        Me.GroupBH.BackColor = System.Drawing.Color.BurlyWood
        Me.GroupBH.Controls.Add(Me.Label13)
        Me.GroupBH.Controls.Add(Me.TxtGhichuBH)
        Me.GroupBH.Controls.Add(Me.RadioBHKH)
        Me.GroupBH.Controls.Add(Me.RadioBHCT)
        Me.GroupBH.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBH.Location = New System.Drawing.Point(-8, 773)
        Me.GroupBH.Name = "GroupBH"
        Me.GroupBH.Size = New System.Drawing.Size(776, 15)
        Me.GroupBH.TabIndex = 66
        Me.GroupBH.TabStop = False
        Me.GroupBH.Text = "Bảo hành"
        Me.GroupBH.Visible = False
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(136, 26)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(56, 17)
        Me.Label13.TabIndex = 3
        Me.Label13.Text = "Ghi chú"
        '
        'TxtGhichuBH
        '
        Me.TxtGhichuBH.Location = New System.Drawing.Point(208, 26)
        Me.TxtGhichuBH.Name = "TxtGhichuBH"
        Me.TxtGhichuBH.Size = New System.Drawing.Size(312, 23)
        Me.TxtGhichuBH.TabIndex = 14
        '
        'RadioBHKH
        '
        Me.RadioBHKH.Location = New System.Drawing.Point(8, 52)
        Me.RadioBHKH.Name = "RadioBHKH"
        Me.RadioBHKH.Size = New System.Drawing.Size(96, 26)
        Me.RadioBHKH.TabIndex = 13
        Me.RadioBHKH.Text = "Tại nhà KH"
        '
        'RadioBHCT
        '
        Me.RadioBHCT.Checked = True
        Me.RadioBHCT.Location = New System.Drawing.Point(8, 17)
        Me.RadioBHCT.Name = "RadioBHCT"
        Me.RadioBHCT.Size = New System.Drawing.Size(120, 26)
        Me.RadioBHCT.TabIndex = 12
        Me.RadioBHCT.TabStop = True
        Me.RadioBHCT.Text = "Tại cửa hàng"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.BurlyWood
        Me.GroupBox1.Controls.Add(Me.btnsuaBH)
        Me.GroupBox1.Location = New System.Drawing.Point(562, 740)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(72, 11)
        Me.GroupBox1.TabIndex = 67
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Visible = False
        '
        'btnsuaBH
        '
        Me.btnsuaBH.Location = New System.Drawing.Point(4, 52)
        Me.btnsuaBH.Name = "btnsuaBH"
        Me.btnsuaBH.Size = New System.Drawing.Size(64, 26)
        Me.btnsuaBH.TabIndex = 24
        Me.btnsuaBH.Text = "Sửa BH"
        '
        'btninsrl
        '
        Me.btninsrl.Location = New System.Drawing.Point(890, 278)
        Me.btninsrl.Name = "btninsrl"
        Me.btninsrl.Size = New System.Drawing.Size(90, 35)
        Me.btninsrl.TabIndex = 23
        Me.btninsrl.Text = "&In serial"
        '
        'SqlDataAdapter1
        '
        Me.SqlDataAdapter1.DeleteCommand = Me.SqlDeleteCommand1
        Me.SqlDataAdapter1.InsertCommand = Me.SqlInsertCommand1
        Me.SqlDataAdapter1.SelectCommand = Me.SqlSelectCommand1
        Me.SqlDataAdapter1.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Chi_Tiet_PXN", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("IDSophieu", "IDSophieu"), New System.Data.Common.DataColumnMapping("Masp", "Masp"), New System.Data.Common.DataColumnMapping("Soluong", "Soluong"), New System.Data.Common.DataColumnMapping("Dongia", "Dongia"), New System.Data.Common.DataColumnMapping("DongiaVND", "DongiaVND"), New System.Data.Common.DataColumnMapping("VAT", "VAT"), New System.Data.Common.DataColumnMapping("KhuyenMai", "KhuyenMai"), New System.Data.Common.DataColumnMapping("Thanhtien", "Thanhtien"), New System.Data.Common.DataColumnMapping("ThanhtienVND", "ThanhtienVND"), New System.Data.Common.DataColumnMapping("Giathanh", "Giathanh"), New System.Data.Common.DataColumnMapping("STT", "STT"), New System.Data.Common.DataColumnMapping("BH", "BH"), New System.Data.Common.DataColumnMapping("Trietkhau", "Trietkhau"), New System.Data.Common.DataColumnMapping("Ghichu", "Ghichu"), New System.Data.Common.DataColumnMapping("Giathanh2", "Giathanh2")})})
        Me.SqlDataAdapter1.UpdateCommand = Me.SqlUpdateCommand1
        '
        'SqlDeleteCommand1
        '
        Me.SqlDeleteCommand1.CommandText = resources.GetString("SqlDeleteCommand1.CommandText")
        Me.SqlDeleteCommand1.Connection = Me.SqlConnection4
        Me.SqlDeleteCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_ID", System.Data.SqlDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_BH", System.Data.SqlDbType.NVarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BH", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Dongia", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Dongia", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DongiaVND", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DongiaVND", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Ghichu", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Ghichu", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Giathanh", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Giathanh", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_IDSophieu", System.Data.SqlDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IDSophieu", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_KhuyenMai", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "KhuyenMai", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Masp", System.Data.SqlDbType.NVarChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Masp", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_STT", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "STT", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Soluong", System.Data.SqlDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Soluong", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Thanhtien", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Thanhtien", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ThanhtienVND", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ThanhtienVND", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Trietkhau", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Trietkhau", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_VAT", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "VAT", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlConnection4
        '
        Me.SqlConnection4.ConnectionString = "Data Source=host-d.example\MSSQLR2;Initial Catalog=braterel_banhang_v50_jalnetix_hn;User I" & _
            "D=sa"
        Me.SqlConnection4.FireInfoMessageEventOnUserErrors = False
        '
        'SqlInsertCommand1
        '
        Me.SqlInsertCommand1.CommandText = resources.GetString("SqlInsertCommand1.CommandText")
        Me.SqlInsertCommand1.Connection = Me.SqlConnection4
        Me.SqlInsertCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@IDSophieu", System.Data.SqlDbType.BigInt, 8, "IDSophieu"), New System.Data.SqlClient.SqlParameter("@Masp", System.Data.SqlDbType.NVarChar, 30, "Masp"), New System.Data.SqlClient.SqlParameter("@Soluong", System.Data.SqlDbType.Float, 8, "Soluong"), New System.Data.SqlClient.SqlParameter("@Dongia", System.Data.SqlDbType.Float, 8, "Dongia"), New System.Data.SqlClient.SqlParameter("@DongiaVND", System.Data.SqlDbType.Float, 8, "DongiaVND"), New System.Data.SqlClient.SqlParameter("@VAT", System.Data.SqlDbType.Float, 8, "VAT"), New System.Data.SqlClient.SqlParameter("@KhuyenMai", System.Data.SqlDbType.Bit, 1, "KhuyenMai"), New System.Data.SqlClient.SqlParameter("@Thanhtien", System.Data.SqlDbType.Float, 8, "Thanhtien"), New System.Data.SqlClient.SqlParameter("@ThanhtienVND", System.Data.SqlDbType.Float, 8, "ThanhtienVND"), New System.Data.SqlClient.SqlParameter("@Giathanh", System.Data.SqlDbType.Float, 8, "Giathanh"), New System.Data.SqlClient.SqlParameter("@STT", System.Data.SqlDbType.Int, 4, "STT"), New System.Data.SqlClient.SqlParameter("@BH", System.Data.SqlDbType.NVarChar, 20, "BH"), New System.Data.SqlClient.SqlParameter("@Trietkhau", System.Data.SqlDbType.Float, 8, "Trietkhau"), New System.Data.SqlClient.SqlParameter("@Ghichu", System.Data.SqlDbType.NVarChar, 50, "Ghichu")})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "SELECT ID, IDSophieu, Masp, Soluong, Dongia, DongiaVND, VAT, KhuyenMai, Thanhtie" & _
            "n, ThanhtienVND, Giathanh, STT, BH, Trietkhau, Ghichu FROM Chi_Tiet_PXN"
        Me.SqlSelectCommand1.Connection = Me.SqlConnection4
        '
        'SqlUpdateCommand1
        '
        Me.SqlUpdateCommand1.CommandText = resources.GetString("SqlUpdateCommand1.CommandText")
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection4
        Me.SqlUpdateCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@IDSophieu", System.Data.SqlDbType.BigInt, 8, "IDSophieu"), New System.Data.SqlClient.SqlParameter("@Masp", System.Data.SqlDbType.NVarChar, 30, "Masp"), New System.Data.SqlClient.SqlParameter("@Soluong", System.Data.SqlDbType.Float, 8, "Soluong"), New System.Data.SqlClient.SqlParameter("@Dongia", System.Data.SqlDbType.Float, 8, "Dongia"), New System.Data.SqlClient.SqlParameter("@DongiaVND", System.Data.SqlDbType.Float, 8, "DongiaVND"), New System.Data.SqlClient.SqlParameter("@VAT", System.Data.SqlDbType.Float, 8, "VAT"), New System.Data.SqlClient.SqlParameter("@KhuyenMai", System.Data.SqlDbType.Bit, 1, "KhuyenMai"), New System.Data.SqlClient.SqlParameter("@Thanhtien", System.Data.SqlDbType.Float, 8, "Thanhtien"), New System.Data.SqlClient.SqlParameter("@ThanhtienVND", System.Data.SqlDbType.Float, 8, "ThanhtienVND"), New System.Data.SqlClient.SqlParameter("@Giathanh", System.Data.SqlDbType.Float, 8, "Giathanh"), New System.Data.SqlClient.SqlParameter("@STT", System.Data.SqlDbType.Int, 4, "STT"), New System.Data.SqlClient.SqlParameter("@BH", System.Data.SqlDbType.NVarChar, 20, "BH"), New System.Data.SqlClient.SqlParameter("@Trietkhau", System.Data.SqlDbType.Float, 8, "Trietkhau"), New System.Data.SqlClient.SqlParameter("@Ghichu", System.Data.SqlDbType.NVarChar, 50, "Ghichu"), New System.Data.SqlClient.SqlParameter("@Giathanh2", System.Data.SqlDbType.Float, 8, "Giathanh2"), New System.Data.SqlClient.SqlParameter("@Original_ID", System.Data.SqlDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_BH", System.Data.SqlDbType.NVarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BH", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Dongia", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Dongia", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DongiaVND", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DongiaVND", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Ghichu", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Ghichu", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Giathanh", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Giathanh", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_IDSophieu", System.Data.SqlDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IDSophieu", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_KhuyenMai", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "KhuyenMai", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Masp", System.Data.SqlDbType.NVarChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Masp", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_STT", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "STT", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Soluong", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Soluong", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Thanhtien", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Thanhtien", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ThanhtienVND", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ThanhtienVND", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Trietkhau", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Trietkhau", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_VAT", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "VAT", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Giathanh2", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Giathanh2", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@ID", System.Data.SqlDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlConnection2
        '
        Me.SqlConnection2.ConnectionString = "workstation id=host-c.example;packet size=4096;user id=sa;data source=host-c.example;persist sec" & _
            "urity info=False;initial catalog=ketoan"
        Me.SqlConnection2.FireInfoMessageEventOnUserErrors = False
        '
        'btnIndaily
        '
        Me.btnIndaily.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnIndaily.Location = New System.Drawing.Point(28, 571)
        Me.btnIndaily.Name = "btnIndaily"
        Me.btnIndaily.Size = New System.Drawing.Size(90, 35)
        Me.btnIndaily.TabIndex = 17
        Me.btnIndaily.Text = "In Đại &Lý"
        Me.btnIndaily.Visible = False
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label14.Font = New System.Drawing.Font("Times New Roman", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(0, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(994, 43)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Label14"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnInVat
        '
        Me.btnInVat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInVat.Image = My.Resources.Resources.printer
        Me.btnInVat.Location = New System.Drawing.Point(124, 571)
        Me.btnInVat.Name = "btnInVat"
        Me.btnInVat.Size = New System.Drawing.Size(90, 35)
        Me.btnInVat.TabIndex = 9
        Me.btnInVat.Text = "In tổng"
        '
        'GROUMAVACH
        '
        Me.GROUMAVACH.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GROUMAVACH.Controls.Add(Me.txtMavach)
        Me.GROUMAVACH.Controls.Add(Me.Chkmv)
        Me.GROUMAVACH.Controls.Add(Me.GroupBox3)
        Me.GROUMAVACH.Controls.Add(Me.TxtMaVach_Solg)
        Me.GROUMAVACH.Controls.Add(Me.TxtMaVach_Masp)
        Me.GROUMAVACH.Controls.Add(Me.TxtMaVach_Tensp)
        Me.GROUMAVACH.Controls.Add(Me.TxtMaVach_dongia)
        Me.GROUMAVACH.Controls.Add(Me.Label23)
        Me.GROUMAVACH.Location = New System.Drawing.Point(12, 266)
        Me.GROUMAVACH.Name = "GROUMAVACH"
        Me.GROUMAVACH.Size = New System.Drawing.Size(872, 53)
        Me.GROUMAVACH.TabIndex = 4
        Me.GROUMAVACH.TabStop = False
        '
        'txtMavach
        '
        Me.txtMavach.EditValue = ""
        Me.txtMavach.Location = New System.Drawing.Point(10, 22)
        Me.txtMavach.Name = "txtMavach"
        Me.txtMavach.Properties.AutoHeight = False
        Me.txtMavach.Size = New System.Drawing.Size(201, 22)
        Me.txtMavach.TabIndex = 0
        '
        'Chkmv
        '
        Me.Chkmv.AutoSize = True
        Me.Chkmv.Location = New System.Drawing.Point(10, 24)
        Me.Chkmv.Name = "Chkmv"
        Me.Chkmv.Size = New System.Drawing.Size(76, 17)
        Me.Chkmv.TabIndex = 0
        Me.Chkmv.Text = "Mã tự sinh"
        Me.Chkmv.UseVisualStyleBackColor = True
        Me.Chkmv.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox3.Location = New System.Drawing.Point(284, 15)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(1, 32)
        Me.GroupBox3.TabIndex = 24
        Me.GroupBox3.TabStop = False
        '
        'TxtMaVach_Solg
        '
        Me.TxtMaVach_Solg.EditValue = "1"
        Me.TxtMaVach_Solg.Location = New System.Drawing.Point(218, 22)
        Me.TxtMaVach_Solg.Name = "TxtMaVach_Solg"
        Me.TxtMaVach_Solg.Properties.AutoHeight = False
        Me.TxtMaVach_Solg.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TxtMaVach_Solg.Size = New System.Drawing.Size(59, 22)
        Me.TxtMaVach_Solg.TabIndex = 1
        '
        'TxtMaVach_Masp
        '
        Me.TxtMaVach_Masp.EditValue = ""
        Me.TxtMaVach_Masp.Location = New System.Drawing.Point(293, 22)
        Me.TxtMaVach_Masp.Name = "TxtMaVach_Masp"
        Me.TxtMaVach_Masp.Properties.AutoHeight = False
        Me.TxtMaVach_Masp.Size = New System.Drawing.Size(88, 22)
        Me.TxtMaVach_Masp.TabIndex = 2
        '
        'TxtMaVach_Tensp
        '
        Me.TxtMaVach_Tensp.EditValue = ""
        Me.TxtMaVach_Tensp.Location = New System.Drawing.Point(390, 22)
        Me.TxtMaVach_Tensp.Name = "TxtMaVach_Tensp"
        Me.TxtMaVach_Tensp.Properties.AutoHeight = False
        Me.TxtMaVach_Tensp.Size = New System.Drawing.Size(400, 22)
        Me.TxtMaVach_Tensp.TabIndex = 3
        '
        'TxtMaVach_dongia
        '
        Me.TxtMaVach_dongia.EditValue = ""
        Me.TxtMaVach_dongia.Location = New System.Drawing.Point(796, 22)
        Me.TxtMaVach_dongia.Name = "TxtMaVach_dongia"
        Me.TxtMaVach_dongia.Properties.AutoHeight = False
        Me.TxtMaVach_dongia.Size = New System.Drawing.Size(71, 22)
        Me.TxtMaVach_dongia.TabIndex = 4
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(373, -1)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(210, 16)
        Me.Label23.TabIndex = 23
        Me.Label23.Text = "Thông tin sản phẩm vừa nhập"
        '
        'btnbarcode
        '
        Me.btnbarcode.Enabled = False
        Me.btnbarcode.Location = New System.Drawing.Point(933, 670)
        Me.btnbarcode.Name = "btnbarcode"
        Me.btnbarcode.Size = New System.Drawing.Size(104, 52)
        Me.btnbarcode.TabIndex = 73
        Me.btnbarcode.Text = "Nhập mã &vạch"
        Me.btnbarcode.Visible = False
        '
        'Check_giamoi
        '
        Me.Check_giamoi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Check_giamoi.AutoSize = True
        Me.Check_giamoi.Checked = True
        Me.Check_giamoi.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check_giamoi.Location = New System.Drawing.Point(775, 250)
        Me.Check_giamoi.Name = "Check_giamoi"
        Me.Check_giamoi.Size = New System.Drawing.Size(106, 17)
        Me.Check_giamoi.TabIndex = 4
        Me.Check_giamoi.Text = "Cập nhật giá mới"
        Me.Check_giamoi.UseVisualStyleBackColor = True
        Me.Check_giamoi.Visible = False
        '
        'btnthanhtoan
        '
        Me.btnthanhtoan.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnthanhtoan.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnthanhtoan.Appearance.ForeColor = System.Drawing.Color.Red
        Me.btnthanhtoan.Appearance.Options.UseFont = True
        Me.btnthanhtoan.Appearance.Options.UseForeColor = True
        Me.btnthanhtoan.Location = New System.Drawing.Point(28, 571)
        Me.btnthanhtoan.Name = "btnthanhtoan"
        Me.btnthanhtoan.Size = New System.Drawing.Size(90, 35)
        Me.btnthanhtoan.TabIndex = 9
        Me.btnthanhtoan.Text = "&Thanh toán"
        Me.btnthanhtoan.Visible = False
        '
        'btnInCongNo
        '
        Me.btnInCongNo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInCongNo.Image = My.Resources.Resources.printer
        Me.btnInCongNo.Location = New System.Drawing.Point(28, 571)
        Me.btnInCongNo.Name = "btnInCongNo"
        Me.btnInCongNo.Size = New System.Drawing.Size(90, 35)
        Me.btnInCongNo.TabIndex = 8
        Me.btnInCongNo.Text = "In công nợ"
        Me.btnInCongNo.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.cmbbanhang)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.DtpNgay)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.CbmKho)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txtSophieu)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.cmbNgayTT)
        Me.GroupBox2.Controls.Add(Me.CmbNVBH)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.CmbKhohang)
        Me.GroupBox2.Controls.Add(Me.cmbLoai_xuat)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(412, 41)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(358, 184)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Thông tin phiếu"
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.txtConNo)
        Me.GroupBox4.Controls.Add(Me.txtTienTt)
        Me.GroupBox4.Controls.Add(Me.Label22)
        Me.GroupBox4.Controls.Add(Me.Label21)
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Controls.Add(Me.txttienVAT)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Controls.Add(Me.txttienck)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.txttienkm)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.txtSotien)
        Me.GroupBox4.Controls.Add(Me.txtQuyet_toan)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.Black
        Me.GroupBox4.Location = New System.Drawing.Point(776, 41)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(214, 184)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Thông tin thanh toán"
        '
        'txtConNo
        '
        Me.txtConNo.EditValue = "0"
        Me.txtConNo.Location = New System.Drawing.Point(98, 148)
        Me.txtConNo.Name = "txtConNo"
        Me.txtConNo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConNo.Properties.Appearance.ForeColor = System.Drawing.Color.Red
        Me.txtConNo.Properties.Appearance.Options.UseFont = True
        Me.txtConNo.Properties.Appearance.Options.UseForeColor = True
        Me.txtConNo.Properties.Appearance.Options.UseTextOptions = True
        Me.txtConNo.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtConNo.Properties.ReadOnly = True
        Me.txtConNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtConNo.Size = New System.Drawing.Size(108, 22)
        Me.txtConNo.TabIndex = 13
        '
        'txtTienTt
        '
        Me.txtTienTt.EditValue = "0"
        Me.txtTienTt.Location = New System.Drawing.Point(98, 126)
        Me.txtTienTt.Name = "txtTienTt"
        Me.txtTienTt.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTienTt.Properties.Appearance.ForeColor = System.Drawing.Color.Blue
        Me.txtTienTt.Properties.Appearance.Options.UseFont = True
        Me.txtTienTt.Properties.Appearance.Options.UseForeColor = True
        Me.txtTienTt.Properties.Appearance.Options.UseTextOptions = True
        Me.txtTienTt.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtTienTt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTienTt.Size = New System.Drawing.Size(108, 22)
        Me.txtTienTt.TabIndex = 0
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Red
        Me.Label22.Location = New System.Drawing.Point(10, 151)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(52, 15)
        Me.Label22.TabIndex = 12
        Me.Label22.Text = "Còn nợ"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Blue
        Me.Label21.Location = New System.Drawing.Point(10, 129)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(81, 16)
        Me.Label21.TabIndex = 10
        Me.Label21.Text = "Tiền t.toán"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(10, 85)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(28, 15)
        Me.Label18.TabIndex = 6
        Me.Label18.Text = "VAT"
        '
        'txttienVAT
        '
        Me.txttienVAT.EditValue = "0"
        Me.txttienVAT.Location = New System.Drawing.Point(98, 84)
        Me.txttienVAT.Name = "txttienVAT"
        Me.txttienVAT.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txttienVAT.Properties.Appearance.Options.UseBackColor = True
        Me.txttienVAT.Properties.Appearance.Options.UseTextOptions = True
        Me.txttienVAT.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txttienVAT.Properties.AutoHeight = False
        Me.txttienVAT.Properties.NullText = "0"
        Me.txttienVAT.Properties.ReadOnly = True
        Me.txttienVAT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txttienVAT.Size = New System.Drawing.Size(108, 20)
        Me.txttienVAT.TabIndex = 7
        Me.txttienVAT.Tag = "TienUSD"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(10, 65)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(53, 15)
        Me.Label17.TabIndex = 4
        Me.Label17.Text = "Tiền KM"
        '
        'txttienck
        '
        Me.txttienck.EditValue = "0"
        Me.txttienck.Location = New System.Drawing.Point(98, 41)
        Me.txttienck.Name = "txttienck"
        Me.txttienck.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txttienck.Properties.Appearance.Options.UseBackColor = True
        Me.txttienck.Properties.Appearance.Options.UseTextOptions = True
        Me.txttienck.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txttienck.Properties.AutoHeight = False
        Me.txttienck.Properties.NullText = "0"
        Me.txttienck.Properties.ReadOnly = True
        Me.txttienck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txttienck.Size = New System.Drawing.Size(108, 20)
        Me.txttienck.TabIndex = 3
        Me.txttienck.Tag = "TienUSD"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(10, 43)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(50, 15)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Tiền CK"
        '
        'txttienkm
        '
        Me.txttienkm.EditValue = "0"
        Me.txttienkm.Location = New System.Drawing.Point(98, 63)
        Me.txttienkm.Name = "txttienkm"
        Me.txttienkm.Properties.Appearance.Options.UseTextOptions = True
        Me.txttienkm.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txttienkm.Properties.AutoHeight = False
        Me.txttienkm.Properties.NullText = "0"
        Me.txttienkm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txttienkm.Size = New System.Drawing.Size(108, 20)
        Me.txttienkm.TabIndex = 5
        Me.txttienkm.Tag = "TienUSD"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Green
        Me.Label5.Location = New System.Drawing.Point(10, 21)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 16)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Tiền hàng"
        '
        'cmbvat
        '
        Me.cmbvat.Location = New System.Drawing.Point(886, 12)
        Me.cmbvat.Name = "cmbvat"
        Me.cmbvat.Properties.AutoHeight = False
        Me.cmbvat.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbvat.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Mavat", 30, "Mã"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Tenvat", 40, "Loại VAT")})
        Me.cmbvat.Properties.NullText = ""
        Me.cmbvat.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbvat.Size = New System.Drawing.Size(10, 20)
        Me.cmbvat.TabIndex = 32
        Me.cmbvat.Tag = ""
        Me.cmbvat.Visible = False
        '
        'btnInBill
        '
        Me.btnInBill.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInBill.Image = My.Resources.Resources.printer
        Me.btnInBill.Location = New System.Drawing.Point(316, 571)
        Me.btnInBill.Name = "btnInBill"
        Me.btnInBill.Size = New System.Drawing.Size(90, 35)
        Me.btnInBill.TabIndex = 11
        Me.btnInBill.Text = "In Bill"
        '
        'txtGhichu
        '
        Me.txtGhichu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGhichu.Location = New System.Drawing.Point(79, 517)
        Me.txtGhichu.Name = "txtGhichu"
        Me.txtGhichu.Size = New System.Drawing.Size(903, 51)
        Me.txtGhichu.TabIndex = 13
        Me.txtGhichu.Tag = "GhiChu"
        '
        'BarManager1
        '
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarButtonItem2})
        Me.BarManager1.MaxItemId = 2
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(994, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 612)
        Me.barDockControlBottom.Size = New System.Drawing.Size(994, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 612)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(994, 0)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 612)
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "&Copy"
        Me.BarButtonItem2.Id = 1
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarButtonItem2, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'frmPhieuXN
        '
        Me.Appearance.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(994, 612)
        Me.Controls.Add(Me.txtGhichu)
        Me.Controls.Add(Me.Grhuy)
        Me.Controls.Add(Me.btnInVat)
        Me.Controls.Add(Me.btnIn)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.cmbvat)
        Me.Controls.Add(Me.txtSotienVnd)
        Me.Controls.Add(Me.btninsrl)
        Me.Controls.Add(Me.btnInBill)
        Me.Controls.Add(Me.btnInCongNo)
        Me.Controls.Add(Me.TxtTienkhachdua)
        Me.Controls.Add(Me.txtTientralai)
        Me.Controls.Add(Me.btngiamoi)
        Me.Controls.Add(Me.Check_giamoi)
        Me.Controls.Add(Me.btnthanhtoan)
        Me.Controls.Add(Me.btnbarcode)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBH)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lbllai)
        Me.Controls.Add(Me.LblDS)
        Me.Controls.Add(Me.lblVon)
        Me.Controls.Add(Me.grdDinh_khoan)
        Me.Controls.Add(Me.btnSua)
        Me.Controls.Add(Me.btnXoa)
        Me.Controls.Add(Me.btnThoat)
        Me.Controls.Add(Me.txtTygia)
        Me.Controls.Add(Me.btnThem)
        Me.Controls.Add(Me.btnCap_nhat)
        Me.Controls.Add(Me.lbllai1)
        Me.Controls.Add(Me.LblDS1)
        Me.Controls.Add(Me.lblvon1)
        Me.Controls.Add(Me.btnHuy)
        Me.Controls.Add(Me.btnIndaily)
        Me.Controls.Add(Me.btnBoxoa)
        Me.Controls.Add(Me.Grb)
        Me.Controls.Add(Me.GROUMAVACH)
        Me.Controls.Add(Me.Txtdiachinhan)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.KeyPreview = True
        Me.Name = "frmPhieuXN"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmPhieuXN"
        CType(Me.DtsSanpham, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrPro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Grb.ResumeLayout(False)
        Me.Grb.PerformLayout()
        CType(Me.TxtNguoinhan.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.scbokh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.scbodvi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNoCu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDienthoainhan.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbbanhang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNgayTT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSophieu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQuyet_toan.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSotienVnd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSotien.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbNVBH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbKhohang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbmKho.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTygia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtpNgay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtpNgay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbLoai_xuat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTienkhachdua.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTientralai.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtdiachinhan.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdDinh_khoan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtsCtxn11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCustomSearchLookUpEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCustomSearchLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSearchLookUpEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSearchLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBH.ResumeLayout(False)
        Me.GroupBH.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GROUMAVACH.ResumeLayout(False)
        Me.GROUMAVACH.PerformLayout()
        CType(Me.txtMavach.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtMaVach_Solg.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtMaVach_Masp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtMaVach_Tensp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtMaVach_dongia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.txtConNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTienTt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txttienVAT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txttienck.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txttienkm.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbvat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGhichu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
