<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRM_THONGKELSPHIEU_CT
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRM_THONGKELSPHIEU_CT))
        Me.lbllai1 = New System.Windows.Forms.Label
        Me.lbllai = New System.Windows.Forms.Label
        Me.LblDS1 = New System.Windows.Forms.Label
        Me.LblDS = New System.Windows.Forms.Label
        Me.lblVon = New System.Windows.Forms.Label
        Me.lblvon1 = New System.Windows.Forms.Label
        Me.Grhuy1 = New System.Windows.Forms.GroupBox
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
        Me.SqlCnnKetoan = New System.Data.SqlClient.SqlConnection
        Me.SqlUpdateCommand2 = New System.Data.SqlClient.SqlCommand
        Me.SqlAdpsanpham = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlDeleteCommand2 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand2 = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand
        Me.txtGhichu = New DevExpress.XtraEditors.TextEdit
        Me.Label9 = New System.Windows.Forms.Label
        Me.btnThoat = New DevExpress.XtraEditors.SimpleButton
        Me.DtsSanpham = New Accounts.dtsSanpham
        Me.ErrPro = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Grb = New System.Windows.Forms.GroupBox
        Me.cmbNgayTT = New DevExpress.XtraEditors.LookUpEdit
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtSophieu = New DevExpress.XtraEditors.TextEdit
        Me.LabTendv = New System.Windows.Forms.Label
        Me.Grhuy = New System.Windows.Forms.GroupBox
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
        Me.cmbMakh = New DevExpress.XtraEditors.LookUpEdit
        Me.txtTygia = New DevExpress.XtraEditors.TextEdit
        Me.DtpNgay = New DevExpress.XtraEditors.DateEdit
        Me.cmbLoai_xuat = New DevExpress.XtraEditors.LookUpEdit
        Me.cmbDonvi = New DevExpress.XtraEditors.LookUpEdit
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtTienkhachdua = New DevExpress.XtraEditors.TextEdit
        Me.txtTientralai = New DevExpress.XtraEditors.TextEdit
        Me.Label19 = New System.Windows.Forms.Label
        Me.TxtNguoinhan = New DevExpress.XtraEditors.TextEdit
        Me.TxtDienthoainhan = New DevExpress.XtraEditors.TextEdit
        Me.Txtdiachinhan = New DevExpress.XtraEditors.TextEdit
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.grdDinh_khoan = New DevExpress.XtraGrid.GridControl
        Me.DtsCtxn11 = New Accounts.DtsCtxn1
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colTensp = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colSoluong = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colDongia = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colThanhtien = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemLookUpEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.RepositoryItemLookUpEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.RepositoryItemLookUpEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.RepositoryItemLookUpEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.GroupBH = New System.Windows.Forms.GroupBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.TxtGhichuBH = New System.Windows.Forms.TextBox
        Me.RadioBHKH = New System.Windows.Forms.RadioButton
        Me.RadioBHCT = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnsuaBH = New DevExpress.XtraEditors.SimpleButton
        Me.SqlDataAdapter1 = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlConnection4 = New System.Data.SqlClient.SqlConnection
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlConnection2 = New System.Data.SqlClient.SqlConnection
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label14 = New System.Windows.Forms.Label
        CType(Me.txtGhichu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtsSanpham, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrPro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Grb.SuspendLayout()
        CType(Me.cmbNgayTT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSophieu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQuyet_toan.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSotienVnd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSotien.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbNVBH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbKhohang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbmKho.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbMakh.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTygia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtpNgay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtpNgay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbLoai_xuat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDonvi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTienkhachdua.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTientralai.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtNguoinhan.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDienthoainhan.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtdiachinhan.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdDinh_khoan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DtsCtxn11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemLookUpEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemLookUpEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemLookUpEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBH.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbllai1
        '
        Me.lbllai1.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbllai1.ForeColor = System.Drawing.Color.Blue
        Me.lbllai1.Location = New System.Drawing.Point(336, 247)
        Me.lbllai1.Name = "lbllai1"
        Me.lbllai1.Size = New System.Drawing.Size(104, 17)
        Me.lbllai1.TabIndex = 62
        Me.lbllai1.Visible = False
        '
        'lbllai
        '
        Me.lbllai.AutoSize = True
        Me.lbllai.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbllai.ForeColor = System.Drawing.Color.Red
        Me.lbllai.Location = New System.Drawing.Point(304, 247)
        Me.lbllai.Name = "lbllai"
        Me.lbllai.Size = New System.Drawing.Size(31, 16)
        Me.lbllai.TabIndex = 61
        Me.lbllai.Text = "Lãi:"
        Me.lbllai.Visible = False
        '
        'LblDS1
        '
        Me.LblDS1.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDS1.ForeColor = System.Drawing.Color.Blue
        Me.LblDS1.Location = New System.Drawing.Point(40, 247)
        Me.LblDS1.Name = "LblDS1"
        Me.LblDS1.Size = New System.Drawing.Size(104, 17)
        Me.LblDS1.TabIndex = 58
        Me.LblDS1.Visible = False
        '
        'LblDS
        '
        Me.LblDS.AutoSize = True
        Me.LblDS.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDS.ForeColor = System.Drawing.Color.Red
        Me.LblDS.Location = New System.Drawing.Point(8, 247)
        Me.LblDS.Name = "LblDS"
        Me.LblDS.Size = New System.Drawing.Size(31, 16)
        Me.LblDS.TabIndex = 57
        Me.LblDS.Text = "DS:"
        Me.LblDS.Visible = False
        '
        'lblVon
        '
        Me.lblVon.AutoSize = True
        Me.lblVon.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVon.ForeColor = System.Drawing.Color.Red
        Me.lblVon.Location = New System.Drawing.Point(152, 247)
        Me.lblVon.Name = "lblVon"
        Me.lblVon.Size = New System.Drawing.Size(37, 16)
        Me.lblVon.TabIndex = 59
        Me.lblVon.Text = "Vốn:"
        Me.lblVon.Visible = False
        '
        'lblvon1
        '
        Me.lblvon1.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblvon1.ForeColor = System.Drawing.Color.Blue
        Me.lblvon1.Location = New System.Drawing.Point(192, 247)
        Me.lblvon1.Name = "lblvon1"
        Me.lblvon1.Size = New System.Drawing.Size(104, 17)
        Me.lblvon1.TabIndex = 60
        Me.lblvon1.Visible = False
        '
        'Grhuy1
        '
        Me.Grhuy1.BackColor = System.Drawing.Color.Red
        Me.Grhuy1.ForeColor = System.Drawing.Color.Red
        Me.Grhuy1.Location = New System.Drawing.Point(512, 72)
        Me.Grhuy1.Name = "Grhuy1"
        Me.Grhuy1.Size = New System.Drawing.Size(8, 172)
        Me.Grhuy1.TabIndex = 56
        Me.Grhuy1.TabStop = False
        Me.Grhuy1.Visible = False
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = "workstation id=VS2;packet size=4096;user id=sa;data source=VS2;persist security info=False;initial catalog=Ketoan"
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'SqlCnnKetoan
        '
        Me.SqlCnnKetoan.ConnectionString = "workstation id=VS2;packet size=4096;user id=sa;data source=VS3;persist security info=False;initial catalog=Ketoang    "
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
        Me.SqlDeleteCommand2.CommandText = "DELETE FROM San_Pham WHERE (ID = @Original_ID) AND (MaSp = @Original_MaSp OR @Original_MaSp IS NULL AND MaSp IS NULL) AND (TenSp = @Original_TenSp OR @Original_TenSp IS NULL AND TenSp IS NULL)"
        Me.SqlDeleteCommand2.Connection = Me.SqlCnnKetoan
        Me.SqlDeleteCommand2.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@Original_ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_MaSp", System.Data.SqlDbType.NVarChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MaSp", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_TenSp", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TenSp", System.Data.DataRowVersion.Original, Nothing)})
        '
        'SqlInsertCommand2
        '
        Me.SqlInsertCommand2.CommandText = "INSERT INTO San_Pham(MaSp, TenSp) VALUES (@MaSp, @TenSp); SELECT MaSp, TenSp, ID FROM San_Pham WHERE (ID = @@IDENTITY)"
        Me.SqlInsertCommand2.Connection = Me.SqlCnnKetoan
        Me.SqlInsertCommand2.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@MaSp", System.Data.SqlDbType.NVarChar, 30, "MaSp"), New System.Data.SqlClient.SqlParameter("@TenSp", System.Data.SqlDbType.NVarChar, 50, "TenSp")})
        '
        'SqlSelectCommand2
        '
        Me.SqlSelectCommand2.CommandText = "SELECT MaSp,TenSp, ID FROM San_Pham"
        Me.SqlSelectCommand2.Connection = Me.SqlCnnKetoan
        '
        'txtGhichu
        '
        Me.txtGhichu.EditValue = ""
        Me.txtGhichu.Location = New System.Drawing.Point(72, 544)
        Me.txtGhichu.Name = "txtGhichu"
        Me.txtGhichu.Properties.AutoHeight = False
        Me.txtGhichu.Size = New System.Drawing.Size(671, 24)
        Me.txtGhichu.TabIndex = 11
        Me.txtGhichu.Tag = "GhiChu"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(8, 548)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(50, 15)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Ghi Chú"
        '
        'btnThoat
        '
        Me.btnThoat.Image = My.Resources.Exit11
        Me.btnThoat.Location = New System.Drawing.Point(760, 541)
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Size = New System.Drawing.Size(96, 31)
        Me.btnThoat.TabIndex = 23
        Me.btnThoat.Text = "&Thoát"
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
        Me.Grb.Controls.Add(Me.cmbNgayTT)
        Me.Grb.Controls.Add(Me.Label2)
        Me.Grb.Controls.Add(Me.Label8)
        Me.Grb.Controls.Add(Me.txtSophieu)
        Me.Grb.Controls.Add(Me.LabTendv)
        Me.Grb.Controls.Add(Me.Grhuy)
        Me.Grb.Controls.Add(Me.txtQuyet_toan)
        Me.Grb.Controls.Add(Me.txtSotienVnd)
        Me.Grb.Controls.Add(Me.txtSotien)
        Me.Grb.Controls.Add(Me.Label12)
        Me.Grb.Controls.Add(Me.CmbNVBH)
        Me.Grb.Controls.Add(Me.Label16)
        Me.Grb.Controls.Add(Me.CmbKhohang)
        Me.Grb.Controls.Add(Me.Label3)
        Me.Grb.Controls.Add(Me.CbmKho)
        Me.Grb.Controls.Add(Me.Label15)
        Me.Grb.Controls.Add(Me.cmbMakh)
        Me.Grb.Controls.Add(Me.txtTygia)
        Me.Grb.Controls.Add(Me.DtpNgay)
        Me.Grb.Controls.Add(Me.cmbLoai_xuat)
        Me.Grb.Controls.Add(Me.cmbDonvi)
        Me.Grb.Controls.Add(Me.Label10)
        Me.Grb.Controls.Add(Me.Label7)
        Me.Grb.Controls.Add(Me.Label6)
        Me.Grb.Controls.Add(Me.Label5)
        Me.Grb.Controls.Add(Me.Label4)
        Me.Grb.Controls.Add(Me.Label1)
        Me.Grb.Controls.Add(Me.TxtTienkhachdua)
        Me.Grb.Controls.Add(Me.txtTientralai)
        Me.Grb.Controls.Add(Me.Label19)
        Me.Grb.Controls.Add(Me.TxtNguoinhan)
        Me.Grb.Controls.Add(Me.TxtDienthoainhan)
        Me.Grb.Controls.Add(Me.Txtdiachinhan)
        Me.Grb.Controls.Add(Me.Label20)
        Me.Grb.Controls.Add(Me.Label21)
        Me.Grb.Location = New System.Drawing.Point(7, 49)
        Me.Grb.Name = "Grb"
        Me.Grb.Size = New System.Drawing.Size(845, 189)
        Me.Grb.TabIndex = 0
        Me.Grb.TabStop = False
        '
        'cmbNgayTT
        '
        Me.cmbNgayTT.AllowDrop = True
        Me.cmbNgayTT.Location = New System.Drawing.Point(744, 65)
        Me.cmbNgayTT.Name = "cmbNgayTT"
        Me.cmbNgayTT.Properties.AutoHeight = False
        Me.cmbNgayTT.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbNgayTT.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Ma", 30, "Mã"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Songay", 40, "Ngày TT")})
        Me.cmbNgayTT.Properties.NullText = ""
        Me.cmbNgayTT.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbNgayTT.Size = New System.Drawing.Size(80, 19)
        Me.cmbNgayTT.TabIndex = 9
        Me.cmbNgayTT.Tag = "NgayTT"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(684, 65)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 15)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "Ngày TT"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(512, 134)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 15)
        Me.Label8.TabIndex = 27
        Me.Label8.Text = "Kho hàng"
        '
        'txtSophieu
        '
        Me.txtSophieu.EditValue = ""
        Me.txtSophieu.Location = New System.Drawing.Point(744, 42)
        Me.txtSophieu.Name = "txtSophieu"
        Me.txtSophieu.Properties.AutoHeight = False
        Me.txtSophieu.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtSophieu.Size = New System.Drawing.Size(80, 20)
        Me.txtSophieu.TabIndex = 16
        Me.txtSophieu.Tag = "Sophieu"
        '
        'LabTendv
        '
        Me.LabTendv.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabTendv.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabTendv.ForeColor = System.Drawing.Color.Blue
        Me.LabTendv.Location = New System.Drawing.Point(428, 19)
        Me.LabTendv.Name = "LabTendv"
        Me.LabTendv.Size = New System.Drawing.Size(411, 18)
        Me.LabTendv.TabIndex = 12
        '
        'Grhuy
        '
        Me.Grhuy.BackColor = System.Drawing.Color.Red
        Me.Grhuy.Location = New System.Drawing.Point(152, 95)
        Me.Grhuy.Name = "Grhuy"
        Me.Grhuy.Size = New System.Drawing.Size(696, 8)
        Me.Grhuy.TabIndex = 6
        Me.Grhuy.TabStop = False
        Me.Grhuy.Visible = False
        '
        'txtQuyet_toan
        '
        Me.txtQuyet_toan.EditValue = ""
        Me.txtQuyet_toan.Location = New System.Drawing.Point(584, 109)
        Me.txtQuyet_toan.Name = "txtQuyet_toan"
        Me.txtQuyet_toan.Properties.AutoHeight = False
        Me.txtQuyet_toan.Properties.DisplayFormat.FormatString = "###,###.00"
        Me.txtQuyet_toan.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtQuyet_toan.Properties.EditFormat.FormatString = "###,###.00"
        Me.txtQuyet_toan.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtQuyet_toan.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtQuyet_toan.Size = New System.Drawing.Size(240, 20)
        Me.txtQuyet_toan.TabIndex = 26
        Me.txtQuyet_toan.Tag = "Quydoi"
        '
        'txtSotienVnd
        '
        Me.txtSotienVnd.EditValue = ""
        Me.txtSotienVnd.Location = New System.Drawing.Point(448, 148)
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
        Me.txtSotien.EditValue = ""
        Me.txtSotien.Location = New System.Drawing.Point(584, 86)
        Me.txtSotien.Name = "txtSotien"
        Me.txtSotien.Properties.AutoHeight = False
        Me.txtSotien.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtSotien.Size = New System.Drawing.Size(240, 20)
        Me.txtSotien.TabIndex = 22
        Me.txtSotien.Tag = "TienUSD"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(8, 154)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(50, 15)
        Me.Label12.TabIndex = 22
        Me.Label12.Text = "loại X/N"
        '
        'CmbNVBH
        '
        Me.CmbNVBH.Location = New System.Drawing.Point(144, 130)
        Me.CmbNVBH.Name = "CmbNVBH"
        Me.CmbNVBH.Properties.AutoHeight = False
        Me.CmbNVBH.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CmbNVBH.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Username", "Username"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Hoten", 30, "Tên nhân viên")})
        Me.CmbNVBH.Properties.NullText = ""
        Me.CmbNVBH.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.CmbNVBH.Size = New System.Drawing.Size(280, 20)
        Me.CmbNVBH.TabIndex = 6
        Me.CmbNVBH.Tag = "Nguoinhap"
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(8, 132)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(128, 18)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "NV Lập phiếu:"
        '
        'CmbKhohang
        '
        Me.CmbKhohang.AllowDrop = True
        Me.CmbKhohang.Location = New System.Drawing.Point(584, 131)
        Me.CmbKhohang.Name = "CmbKhohang"
        Me.CmbKhohang.Properties.AutoHeight = False
        Me.CmbKhohang.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CmbKhohang.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("MaKho", 50, "Mã kho"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("TenKho", 100, "Tên kho")})
        Me.CmbKhohang.Properties.NullText = ""
        Me.CmbKhohang.Properties.PopupWidth = 200
        Me.CmbKhohang.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.CmbKhohang.Properties.ValidateOnEnterKey = True
        Me.CmbKhohang.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbKhohang.Size = New System.Drawing.Size(240, 20)
        Me.CmbKhohang.TabIndex = 10
        Me.CmbKhohang.Tag = "makho"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(512, 156)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 15)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Đến  kho"
        Me.Label3.Visible = False
        '
        'CbmKho
        '
        Me.CbmKho.AllowDrop = True
        Me.CbmKho.Location = New System.Drawing.Point(584, 154)
        Me.CbmKho.Name = "CbmKho"
        Me.CbmKho.Properties.AutoHeight = False
        Me.CbmKho.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CbmKho.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("MaKho", "Mã kho"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("TenKho", "Tên kho")})
        Me.CbmKho.Properties.NullText = ""
        Me.CbmKho.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.CbmKho.Size = New System.Drawing.Size(240, 20)
        Me.CbmKho.TabIndex = 11
        Me.CbmKho.Tag = "Makho"
        Me.CbmKho.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(512, 111)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(60, 15)
        Me.Label15.TabIndex = 25
        Me.Label15.Text = "Giá trị QĐ"
        '
        'cmbMakh
        '
        Me.cmbMakh.AllowDrop = True
        Me.cmbMakh.Location = New System.Drawing.Point(144, 40)
        Me.cmbMakh.Name = "cmbMakh"
        Me.cmbMakh.Properties.AutoHeight = False
        Me.cmbMakh.Properties.AutoSearchColumnIndex = 1
        Me.cmbMakh.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbMakh.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Makh", 10, "Mã"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("TenKh", "Tên khách hàng")})
        Me.cmbMakh.Properties.NullText = ""
        Me.cmbMakh.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbMakh.Size = New System.Drawing.Size(280, 20)
        Me.cmbMakh.TabIndex = 2
        Me.cmbMakh.Tag = "Makh"
        '
        'txtTygia
        '
        Me.txtTygia.EditValue = ""
        Me.txtTygia.Location = New System.Drawing.Point(584, 64)
        Me.txtTygia.Name = "txtTygia"
        Me.txtTygia.Properties.AutoHeight = False
        Me.txtTygia.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTygia.Size = New System.Drawing.Size(96, 20)
        Me.txtTygia.TabIndex = 8
        Me.txtTygia.Tag = "Tygia"
        '
        'DtpNgay
        '
        Me.DtpNgay.EditValue = New Date(2005, 4, 5, 0, 0, 0, 0)
        Me.DtpNgay.Location = New System.Drawing.Point(584, 41)
        Me.DtpNgay.Name = "DtpNgay"
        Me.DtpNgay.Properties.AutoHeight = False
        Me.DtpNgay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DtpNgay.Properties.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.DtpNgay.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DtpNgay.Properties.EditFormat.FormatString = "dd/MM/yyyy"
        Me.DtpNgay.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DtpNgay.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.DtpNgay.Size = New System.Drawing.Size(96, 20)
        Me.DtpNgay.TabIndex = 7
        Me.DtpNgay.Tag = "Ngay"
        '
        'cmbLoai_xuat
        '
        Me.cmbLoai_xuat.Location = New System.Drawing.Point(144, 153)
        Me.cmbLoai_xuat.Name = "cmbLoai_xuat"
        Me.cmbLoai_xuat.Properties.AutoHeight = False
        Me.cmbLoai_xuat.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLoai_xuat.Properties.NullText = ""
        Me.cmbLoai_xuat.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbLoai_xuat.Size = New System.Drawing.Size(280, 20)
        Me.cmbLoai_xuat.TabIndex = 7
        Me.cmbLoai_xuat.Tag = "MaXN"
        '
        'cmbDonvi
        '
        Me.cmbDonvi.AllowDrop = True
        Me.cmbDonvi.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmbDonvi.Location = New System.Drawing.Point(144, 17)
        Me.cmbDonvi.Name = "cmbDonvi"
        Me.cmbDonvi.Properties.AutoHeight = False
        Me.cmbDonvi.Properties.AutoSearchColumnIndex = 1
        Me.cmbDonvi.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDonvi.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Madv", "Mã", 5, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Default), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("tenvt", 85, "Tên VT"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Tendv", 200, "Tên đơn vị")})
        Me.cmbDonvi.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.cmbDonvi.Properties.NullText = ""
        Me.cmbDonvi.Properties.PopupWidth = 300
        Me.cmbDonvi.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbDonvi.Size = New System.Drawing.Size(280, 20)
        Me.cmbDonvi.TabIndex = 1
        Me.cmbDonvi.Tag = "Madv"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(512, 65)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(42, 15)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "Tỷ giá "
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(684, 43)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(56, 15)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Số phiếu"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 19)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(97, 15)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Đơn vị giao dịch:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(512, 88)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 15)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "Tiền hàng:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(512, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 15)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Ngày"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 15)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Đại diện:"
        '
        'TxtTienkhachdua
        '
        Me.TxtTienkhachdua.EditValue = ""
        Me.TxtTienkhachdua.Location = New System.Drawing.Point(448, 103)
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
        Me.txtTientralai.Location = New System.Drawing.Point(448, 129)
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
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(8, 65)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(111, 15)
        Me.Label19.TabIndex = 17
        Me.Label19.Text = "Họ tên người nhận:"
        '
        'TxtNguoinhan
        '
        Me.TxtNguoinhan.EditValue = ""
        Me.TxtNguoinhan.Location = New System.Drawing.Point(144, 62)
        Me.TxtNguoinhan.Name = "TxtNguoinhan"
        Me.TxtNguoinhan.Properties.AutoHeight = False
        Me.TxtNguoinhan.Size = New System.Drawing.Size(280, 20)
        Me.TxtNguoinhan.TabIndex = 3
        Me.TxtNguoinhan.Tag = "Nguoinhan"
        '
        'TxtDienthoainhan
        '
        Me.TxtDienthoainhan.EditValue = ""
        Me.TxtDienthoainhan.Location = New System.Drawing.Point(144, 108)
        Me.TxtDienthoainhan.Name = "TxtDienthoainhan"
        Me.TxtDienthoainhan.Properties.AutoHeight = False
        Me.TxtDienthoainhan.Size = New System.Drawing.Size(280, 20)
        Me.TxtDienthoainhan.TabIndex = 5
        Me.TxtDienthoainhan.Tag = "Dienthoai"
        '
        'Txtdiachinhan
        '
        Me.Txtdiachinhan.EditValue = ""
        Me.Txtdiachinhan.Location = New System.Drawing.Point(144, 85)
        Me.Txtdiachinhan.Name = "Txtdiachinhan"
        Me.Txtdiachinhan.Properties.AutoHeight = False
        Me.Txtdiachinhan.Size = New System.Drawing.Size(280, 20)
        Me.Txtdiachinhan.TabIndex = 4
        Me.Txtdiachinhan.Tag = "Diachi"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(8, 110)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(131, 15)
        Me.Label20.TabIndex = 17
        Me.Label20.Text = "Điện thoại người nhận:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(8, 87)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(113, 15)
        Me.Label21.TabIndex = 17
        Me.Label21.Text = "Địa chỉ người nhận:"
        '
        'grdDinh_khoan
        '
        Me.grdDinh_khoan.DataSource = Me.DtsCtxn11.Chi_Tiet_PXN
        Me.grdDinh_khoan.Location = New System.Drawing.Point(8, 272)
        Me.grdDinh_khoan.MainView = Me.GridView1
        Me.grdDinh_khoan.Name = "grdDinh_khoan"
        Me.grdDinh_khoan.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemLookUpEdit1, Me.RepositoryItemLookUpEdit2, Me.RepositoryItemLookUpEdit3, Me.RepositoryItemLookUpEdit4})
        Me.grdDinh_khoan.Size = New System.Drawing.Size(848, 266)
        Me.grdDinh_khoan.TabIndex = 10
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
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colTensp, Me.colSoluong, Me.colDongia, Me.colThanhtien})
        Me.GridView1.GridControl = Me.grdDinh_khoan
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'colTensp
        '
        Me.colTensp.Caption = "Tên sản phẩm"
        Me.colTensp.FieldName = "Sanpham"
        Me.colTensp.Name = "colTensp"
        Me.colTensp.Visible = True
        Me.colTensp.VisibleIndex = 0
        Me.colTensp.Width = 324
        '
        'colSoluong
        '
        Me.colSoluong.Caption = "SL"
        Me.colSoluong.DisplayFormat.FormatString = "###,###"
        Me.colSoluong.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colSoluong.FieldName = "Soluong"
        Me.colSoluong.Name = "colSoluong"
        Me.colSoluong.Visible = True
        Me.colSoluong.VisibleIndex = 1
        Me.colSoluong.Width = 47
        '
        'colDongia
        '
        Me.colDongia.Caption = "Đơn giá"
        Me.colDongia.DisplayFormat.FormatString = "###,###.##"
        Me.colDongia.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colDongia.FieldName = "Dongia"
        Me.colDongia.Name = "colDongia"
        Me.colDongia.Visible = True
        Me.colDongia.VisibleIndex = 2
        Me.colDongia.Width = 88
        '
        'colThanhtien
        '
        Me.colThanhtien.Caption = "Thành tiền"
        Me.colThanhtien.DisplayFormat.FormatString = "###,###"
        Me.colThanhtien.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colThanhtien.FieldName = "Thanhtien"
        Me.colThanhtien.Name = "colThanhtien"
        Me.colThanhtien.Visible = True
        Me.colThanhtien.VisibleIndex = 3
        Me.colThanhtien.Width = 96
        '
        'RepositoryItemLookUpEdit1
        '
        Me.RepositoryItemLookUpEdit1.AutoHeight = False
        Me.RepositoryItemLookUpEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemLookUpEdit1.CaseSensitiveSearch = True
        Me.RepositoryItemLookUpEdit1.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("masp", 75, "Mã SP"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("tensp", 275, "Tên sản phẩm"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("toncuoi", 75, "Tồn kho")})
        Me.RepositoryItemLookUpEdit1.DisplayMember = "masp"
        Me.RepositoryItemLookUpEdit1.ImmediatePopup = True
        Me.RepositoryItemLookUpEdit1.Name = "RepositoryItemLookUpEdit1"
        Me.RepositoryItemLookUpEdit1.NullText = ""
        Me.RepositoryItemLookUpEdit1.PopupWidth = 435
        Me.RepositoryItemLookUpEdit1.ReadOnly = True
        Me.RepositoryItemLookUpEdit1.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.RepositoryItemLookUpEdit1.ValueMember = "masp"
        '
        'RepositoryItemLookUpEdit2
        '
        Me.RepositoryItemLookUpEdit2.AutoHeight = False
        Me.RepositoryItemLookUpEdit2.AutoSearchColumnIndex = 1
        Me.RepositoryItemLookUpEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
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
        'RepositoryItemLookUpEdit4
        '
        Me.RepositoryItemLookUpEdit4.AutoHeight = False
        Me.RepositoryItemLookUpEdit4.AutoSearchColumnIndex = 1
        Me.RepositoryItemLookUpEdit4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemLookUpEdit4.CaseSensitiveSearch = True
        Me.RepositoryItemLookUpEdit4.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("masp", "Ma", 20, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Default), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Mahanghoa", 60, "Mã SP"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("tensp", 270, "Tên SP"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("toncuoi", 60, "Tồn cuối")})
        Me.RepositoryItemLookUpEdit4.DisplayMember = "Mahanghoa"
        Me.RepositoryItemLookUpEdit4.ImmediatePopup = True
        Me.RepositoryItemLookUpEdit4.Name = "RepositoryItemLookUpEdit4"
        Me.RepositoryItemLookUpEdit4.NullText = ""
        Me.RepositoryItemLookUpEdit4.PopupWidth = 435
        Me.RepositoryItemLookUpEdit4.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.RepositoryItemLookUpEdit4.ValueMember = "masp"
        '
        'GroupBH
        '
        Me.GroupBH.BackColor = System.Drawing.Color.BurlyWood
        Me.GroupBH.Controls.Add(Me.Label13)
        Me.GroupBH.Controls.Add(Me.TxtGhichuBH)
        Me.GroupBH.Controls.Add(Me.RadioBHKH)
        Me.GroupBH.Controls.Add(Me.RadioBHCT)
        Me.GroupBH.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBH.Location = New System.Drawing.Point(-8, 698)
        Me.GroupBH.Name = "GroupBH"
        Me.GroupBH.Size = New System.Drawing.Size(776, 8)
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
        Me.GroupBox1.Location = New System.Drawing.Point(552, 689)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(72, 9)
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
        'SqlDataAdapter1
        '
        Me.SqlDataAdapter1.DeleteCommand = Me.SqlDeleteCommand1
        Me.SqlDataAdapter1.InsertCommand = Me.SqlInsertCommand1
        Me.SqlDataAdapter1.SelectCommand = Me.SqlSelectCommand1
        Me.SqlDataAdapter1.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Chi_Tiet_PXN", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("IDSophieu", "IDSophieu"), New System.Data.Common.DataColumnMapping("Masp", "Masp"), New System.Data.Common.DataColumnMapping("Soluong", "Soluong"), New System.Data.Common.DataColumnMapping("Dongia", "Dongia"), New System.Data.Common.DataColumnMapping("DongiaVND", "DongiaVND"), New System.Data.Common.DataColumnMapping("VAT", "VAT"), New System.Data.Common.DataColumnMapping("KhuyenMai", "KhuyenMai"), New System.Data.Common.DataColumnMapping("Thanhtien", "Thanhtien"), New System.Data.Common.DataColumnMapping("ThanhtienVND", "ThanhtienVND"), New System.Data.Common.DataColumnMapping("Giathanh", "Giathanh"), New System.Data.Common.DataColumnMapping("STT", "STT"), New System.Data.Common.DataColumnMapping("BH", "BH"), New System.Data.Common.DataColumnMapping("Trietkhau", "Trietkhau"), New System.Data.Common.DataColumnMapping("Ghichu", "Ghichu")})})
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
        Me.SqlConnection4.ConnectionString = "workstation id=SERVER;packet size=4096;user id=SA;data source=SERVER;persist security info=False;initial catalog=ketoan"
        Me.SqlConnection4.FireInfoMessageEventOnUserErrors = False
        '
        'SqlInsertCommand1
        '
        Me.SqlInsertCommand1.CommandText = resources.GetString("SqlInsertCommand1.CommandText")
        Me.SqlInsertCommand1.Connection = Me.SqlConnection4
        Me.SqlInsertCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@IDSophieu", System.Data.SqlDbType.BigInt, 8, "IDSophieu"), New System.Data.SqlClient.SqlParameter("@Masp", System.Data.SqlDbType.NVarChar, 30, "Masp"), New System.Data.SqlClient.SqlParameter("@Soluong", System.Data.SqlDbType.BigInt, 8, "Soluong"), New System.Data.SqlClient.SqlParameter("@Dongia", System.Data.SqlDbType.Float, 8, "Dongia"), New System.Data.SqlClient.SqlParameter("@DongiaVND", System.Data.SqlDbType.Float, 8, "DongiaVND"), New System.Data.SqlClient.SqlParameter("@VAT", System.Data.SqlDbType.Float, 8, "VAT"), New System.Data.SqlClient.SqlParameter("@KhuyenMai", System.Data.SqlDbType.Bit, 1, "KhuyenMai"), New System.Data.SqlClient.SqlParameter("@Thanhtien", System.Data.SqlDbType.Float, 8, "Thanhtien"), New System.Data.SqlClient.SqlParameter("@ThanhtienVND", System.Data.SqlDbType.Float, 8, "ThanhtienVND"), New System.Data.SqlClient.SqlParameter("@Giathanh", System.Data.SqlDbType.Float, 8, "Giathanh"), New System.Data.SqlClient.SqlParameter("@STT", System.Data.SqlDbType.Int, 4, "STT"), New System.Data.SqlClient.SqlParameter("@BH", System.Data.SqlDbType.NVarChar, 20, "BH"), New System.Data.SqlClient.SqlParameter("@Trietkhau", System.Data.SqlDbType.Float, 8, "Trietkhau"), New System.Data.SqlClient.SqlParameter("@Ghichu", System.Data.SqlDbType.NVarChar, 50, "Ghichu")})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "SELECT ID, IDSophieu, Masp, Soluong, Dongia, DongiaVND, VAT, KhuyenMai, Thanhtien, ThanhtienVND, Giathanh, STT, BH, Trietkhau, Ghichu FROM Chi_Tiet_PXN"
        Me.SqlSelectCommand1.Connection = Me.SqlConnection4
        '
        'SqlUpdateCommand1
        '
        Me.SqlUpdateCommand1.CommandText = resources.GetString("SqlUpdateCommand1.CommandText")
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection4
        Me.SqlUpdateCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@IDSophieu", System.Data.SqlDbType.BigInt, 8, "IDSophieu"), New System.Data.SqlClient.SqlParameter("@Masp", System.Data.SqlDbType.NVarChar, 30, "Masp"), New System.Data.SqlClient.SqlParameter("@Soluong", System.Data.SqlDbType.BigInt, 8, "Soluong"), New System.Data.SqlClient.SqlParameter("@Dongia", System.Data.SqlDbType.Float, 8, "Dongia"), New System.Data.SqlClient.SqlParameter("@DongiaVND", System.Data.SqlDbType.Float, 8, "DongiaVND"), New System.Data.SqlClient.SqlParameter("@VAT", System.Data.SqlDbType.Float, 8, "VAT"), New System.Data.SqlClient.SqlParameter("@KhuyenMai", System.Data.SqlDbType.Bit, 1, "KhuyenMai"), New System.Data.SqlClient.SqlParameter("@Thanhtien", System.Data.SqlDbType.Float, 8, "Thanhtien"), New System.Data.SqlClient.SqlParameter("@ThanhtienVND", System.Data.SqlDbType.Float, 8, "ThanhtienVND"), New System.Data.SqlClient.SqlParameter("@Giathanh", System.Data.SqlDbType.Float, 8, "Giathanh"), New System.Data.SqlClient.SqlParameter("@STT", System.Data.SqlDbType.Int, 4, "STT"), New System.Data.SqlClient.SqlParameter("@BH", System.Data.SqlDbType.NVarChar, 20, "BH"), New System.Data.SqlClient.SqlParameter("@Trietkhau", System.Data.SqlDbType.Float, 8, "Trietkhau"), New System.Data.SqlClient.SqlParameter("@Ghichu", System.Data.SqlDbType.NVarChar, 50, "Ghichu"), New System.Data.SqlClient.SqlParameter("@Original_ID", System.Data.SqlDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_BH", System.Data.SqlDbType.NVarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BH", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Dongia", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Dongia", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_DongiaVND", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DongiaVND", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Ghichu", System.Data.SqlDbType.NVarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Ghichu", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Giathanh", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Giathanh", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_IDSophieu", System.Data.SqlDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IDSophieu", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_KhuyenMai", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "KhuyenMai", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Masp", System.Data.SqlDbType.NVarChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Masp", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_STT", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "STT", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Soluong", System.Data.SqlDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Soluong", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Thanhtien", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Thanhtien", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_ThanhtienVND", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ThanhtienVND", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_Trietkhau", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Trietkhau", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@Original_VAT", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "VAT", System.Data.DataRowVersion.Original, Nothing), New System.Data.SqlClient.SqlParameter("@ID", System.Data.SqlDbType.BigInt, 8, "ID")})
        '
        'SqlConnection2
        '
        Me.SqlConnection2.ConnectionString = "workstation id=SERVER;packet size=4096;user id=sa;data source=SERVER;persist security info=False;initial catalog=ketoan"
        Me.SqlConnection2.FireInfoMessageEventOnUserErrors = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(104, 54)
        Me.PictureBox1.TabIndex = 72
        Me.PictureBox1.TabStop = False
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label14.Font = New System.Drawing.Font("Times New Roman", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Blue
        Me.Label14.Location = New System.Drawing.Point(0, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(860, 54)
        Me.Label14.TabIndex = 71
        Me.Label14.Text = "CHI TIẾT LICH SỬ PHIẾU XUẤT NHẬP"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FRM_THONGKELSPHIEU_CT
        '
        Me.Appearance.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(860, 576)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBH)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lbllai)
        Me.Controls.Add(Me.LblDS)
        Me.Controls.Add(Me.lblVon)
        Me.Controls.Add(Me.grdDinh_khoan)
        Me.Controls.Add(Me.Grhuy1)
        Me.Controls.Add(Me.txtGhichu)
        Me.Controls.Add(Me.btnThoat)
        Me.Controls.Add(Me.lbllai1)
        Me.Controls.Add(Me.LblDS1)
        Me.Controls.Add(Me.lblvon1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Grb)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "FRM_THONGKELSPHIEU_CT"
        Me.Text = "frmPhieuXN"
        CType(Me.txtGhichu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtsSanpham, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrPro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Grb.ResumeLayout(False)
        Me.Grb.PerformLayout()
        CType(Me.cmbNgayTT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSophieu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQuyet_toan.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSotienVnd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSotien.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbNVBH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbKhohang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbmKho.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbMakh.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTygia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtpNgay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtpNgay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbLoai_xuat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDonvi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTienkhachdua.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTientralai.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtNguoinhan.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDienthoainhan.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtdiachinhan.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdDinh_khoan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DtsCtxn11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemLookUpEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBH.ResumeLayout(False)
        Me.GroupBH.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbllai1 As System.Windows.Forms.Label
    Friend WithEvents lbllai As System.Windows.Forms.Label
    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    Friend WithEvents LblDS1 As System.Windows.Forms.Label
    Friend WithEvents LblDS As System.Windows.Forms.Label
    Friend WithEvents lblVon As System.Windows.Forms.Label
    Friend WithEvents lblvon1 As System.Windows.Forms.Label
    Friend WithEvents Grhuy1 As System.Windows.Forms.GroupBox
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents SqlCnnKetoan As System.Data.SqlClient.SqlConnection
    Friend WithEvents SqlUpdateCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlAdpsanpham As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlDeleteCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents txtGhichu As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnThoat As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DtsSanpham As Accounts.dtsSanpham
    Friend WithEvents ErrPro As System.Windows.Forms.ErrorProvider
    Friend WithEvents Grb As System.Windows.Forms.GroupBox
    Friend WithEvents txtSophieu As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabTendv As System.Windows.Forms.Label
    Friend WithEvents Grhuy As System.Windows.Forms.GroupBox
    Friend WithEvents txtQuyet_toan As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtSotienVnd As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtSotien As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents CmbNVBH As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents CmbKhohang As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CbmKho As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmbMakh As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents txtTygia As DevExpress.XtraEditors.TextEdit
    Friend WithEvents DtpNgay As DevExpress.XtraEditors.DateEdit
    Friend WithEvents cmbLoai_xuat As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents cmbDonvi As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemLookUpEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents RepositoryItemLookUpEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents colTensp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSoluong As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDongia As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colThanhtien As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents grdDinh_khoan As DevExpress.XtraGrid.GridControl
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtGhichuBH As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents RadioBHCT As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBHKH As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBH As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnsuaBH As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmbNgayTT As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents SqlDataAdapter1 As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlConnection2 As System.Data.SqlClient.SqlConnection
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents RepositoryItemLookUpEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents TxtTienkhachdua As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTientralai As DevExpress.XtraEditors.TextEdit
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection4 As System.Data.SqlClient.SqlConnection
    Friend WithEvents DtsCtxn11 As Accounts.DtsCtxn1
    Friend WithEvents RepositoryItemLookUpEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TxtNguoinhan As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TxtDienthoainhan As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Txtdiachinhan As DevExpress.XtraEditors.TextEdit
End Class
