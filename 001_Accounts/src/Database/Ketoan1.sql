-- Ketoan1: what the program uses and TaoCSDL does not create. TaoCSDL.TaoMoi runs it after TaoCSDL's
-- procedures and tables and before its triggers, one batch per part between lines holding only GO.
-- Every part checks first, so running it again changes nothing.

-- 1. ID columns that every INSERT leaves out become IDENTITY: the table, still empty, is made again
--    as TaoCSDL makes it, with IDENTITY (1,1) on ID.
IF EXISTS (SELECT * FROM sys.columns WHERE object_id = OBJECT_ID(N'dbo.Phong_Ban') AND name = N'ID' AND is_identity = 0) AND NOT EXISTS (SELECT * FROM dbo.Phong_Ban)
BEGIN
    DROP TABLE dbo.Phong_Ban
    CREATE TABLE dbo.[Phong_Ban]([ID][int] IDENTITY (1,1) NOT NULL Primary Key,[MaPhong][nvarchar](10) NULL,[TenPhong][nvarchar](50) NULL,[GhiChu][nvarchar](100) NULL)
END
GO

IF EXISTS (SELECT * FROM sys.columns WHERE object_id = OBJECT_ID(N'dbo.No_Ban_Dau') AND name = N'ID' AND is_identity = 0) AND NOT EXISTS (SELECT * FROM dbo.No_Ban_Dau)
BEGIN
    DROP TABLE dbo.No_Ban_Dau
    CREATE TABLE dbo.[No_Ban_Dau]([ID][int] IDENTITY (1,1) NOT NULL Primary Key,[Ngay][Datetime] NULL,[Madv][nvarchar](30) NULL,[Makh][nvarchar](50) NULL,[NoBanDau][FLoat] NULL)
END
GO

IF EXISTS (SELECT * FROM sys.columns WHERE object_id = OBJECT_ID(N'dbo.Nhom_Sp') AND name = N'ID' AND is_identity = 0) AND NOT EXISTS (SELECT * FROM dbo.Nhom_Sp)
BEGIN
    DROP TABLE dbo.Nhom_Sp
    CREATE TABLE dbo.[Nhom_Sp]([ID][int] IDENTITY (1,1) NOT NULL Primary Key,[MaNhom][nvarchar](30) NULL,[TenNhom][nvarchar](50) NULL,[Mota][nvarchar](200) NULL)
END
GO

IF EXISTS (SELECT * FROM sys.columns WHERE object_id = OBJECT_ID(N'dbo.Nhom_Quyen') AND name = N'ID' AND is_identity = 0) AND NOT EXISTS (SELECT * FROM dbo.Nhom_Quyen)
BEGIN
    DROP TABLE dbo.Nhom_Quyen
    CREATE TABLE dbo.[Nhom_Quyen]([ID][int] IDENTITY (1,1) NOT NULL Primary Key,[Ma_nhom][nvarchar](30) NULL,[Ma_Cn][nvarchar](30) NULL,[Quyen_Form][nvarchar](10) NULL)
END
GO

IF EXISTS (SELECT * FROM sys.columns WHERE object_id = OBJECT_ID(N'dbo.Nhom_NSD') AND name = N'ID' AND is_identity = 0) AND NOT EXISTS (SELECT * FROM dbo.Nhom_NSD)
BEGIN
    DROP TABLE dbo.Nhom_NSD
    CREATE TABLE dbo.[Nhom_NSD]([ID][int] IDENTITY (1,1) NOT NULL Primary Key,[Ma_nhom][nvarchar](30) NULL,[Ten_nhom][nvarchar](50) NULL,[Quyen][nvarchar](2000) NULL)
END
GO

IF EXISTS (SELECT * FROM sys.columns WHERE object_id = OBJECT_ID(N'dbo.Nguoi_Su_Dung') AND name = N'ID' AND is_identity = 0) AND NOT EXISTS (SELECT * FROM dbo.Nguoi_Su_Dung)
BEGIN
    DROP TABLE dbo.Nguoi_Su_Dung
    CREATE TABLE dbo.[Nguoi_Su_Dung]([ID][int] IDENTITY (1,1) NOT NULL Primary Key,[Hoten][nvarchar](50) NULL,[Username][nvarchar](30) NULL,[Password][nvarchar](100) NULL,[MaPhong][nvarchar](30) NULL,[MaNhom][nvarchar](30) NULL,[GhiChu][nvarchar](50) NULL)
END
GO

IF EXISTS (SELECT * FROM sys.columns WHERE object_id = OBJECT_ID(N'dbo.kho_Hang') AND name = N'ID' AND is_identity = 0) AND NOT EXISTS (SELECT * FROM dbo.kho_Hang)
BEGIN
    DROP TABLE dbo.kho_Hang
    CREATE TABLE dbo.[kho_Hang]([ID][int] IDENTITY (1,1) NOT NULL Primary Key,[Makho][nvarchar](30) NULL,[TenKho][nvarchar](50) NULL,[DiaChi][nvarchar](50) NULL,[TenThuKho][nvarchar](50) NULL)
END
GO

IF EXISTS (SELECT * FROM sys.columns WHERE object_id = OBJECT_ID(N'dbo.Khach_Hang') AND name = N'ID' AND is_identity = 0) AND NOT EXISTS (SELECT * FROM dbo.Khach_Hang)
BEGIN
    DROP TABLE dbo.Khach_Hang
    CREATE TABLE dbo.[Khach_Hang]([ID][bigint] IDENTITY (1,1) NOT NULL Primary Key,[MaKh][nvarchar](30) NULL,[TenKh][nvarchar](50) NULL,[Dia_chi][nvarchar](200) NULL,[Madv][nvarchar](50) NULL,[Tel][nvarchar](30) NULL)
END
GO

IF EXISTS (SELECT * FROM sys.columns WHERE object_id = OBJECT_ID(N'dbo.Hach_toan_von_DN') AND name = N'ID' AND is_identity = 0) AND NOT EXISTS (SELECT * FROM dbo.Hach_toan_von_DN)
BEGIN
    DROP TABLE dbo.Hach_toan_von_DN
    CREATE TABLE dbo.[Hach_toan_von_DN]([ID][int] IDENTITY (1,1) NOT NULL Primary Key,[Ngay][Datetime]NULL,[Vonbangtien][FLoat] NULL,[Vonhangton][FLoat] NULL,[Vonduno][FLoat] NULL,[Voncodinh][FLoat] NULL,[Tygia][FLoat] NULL)
END
GO

IF EXISTS (SELECT * FROM sys.columns WHERE object_id = OBJECT_ID(N'dbo.Gia_moi') AND name = N'ID' AND is_identity = 0) AND NOT EXISTS (SELECT * FROM dbo.Gia_moi)
BEGIN
    DROP TABLE dbo.Gia_moi
    CREATE TABLE dbo.[Gia_moi]([ID][int] IDENTITY (1,1) NOT NULL Primary Key,[Masp][nvarchar](30) NULL,[Gianhap][FLoat] NULL,[Ngay][Datetime]NULL,[VAT][FLoat] NULL)
END
GO

IF EXISTS (SELECT * FROM sys.columns WHERE object_id = OBJECT_ID(N'dbo.Don_Vi') AND name = N'ID' AND is_identity = 0) AND NOT EXISTS (SELECT * FROM dbo.Don_Vi)
BEGIN
    DROP TABLE dbo.Don_Vi
    CREATE TABLE dbo.[Don_Vi]([ID][int] IDENTITY (1,1) NOT NULL Primary Key,[Madv][nvarchar](30) NULL,[tenvt][nvarchar](30) NULL,[TenDv][nvarchar](50) NULL,[Diachi][nvarchar](100) NULL,[Tel][nvarchar](20) NULL,[Fax][nvarchar](20) NULL,[Email][nvarchar](50) NULL)
END
GO

IF EXISTS (SELECT * FROM sys.columns WHERE object_id = OBJECT_ID(N'dbo.DM_Xuat_Nhap') AND name = N'ID' AND is_identity = 0) AND NOT EXISTS (SELECT * FROM dbo.DM_Xuat_Nhap)
BEGIN
    DROP TABLE dbo.DM_Xuat_Nhap
    CREATE TABLE dbo.[DM_Xuat_Nhap]([ID][int] IDENTITY (1,1) NOT NULL Primary Key,[MaXN][nvarchar](10) NULL,[TenLoai][nvarchar](50) NULL,[Loai][bit]NULL,[Tinhgiamoi][bit]NULL)
END
GO

IF EXISTS (SELECT * FROM sys.columns WHERE object_id = OBJECT_ID(N'dbo.DM_Thu_Chi') AND name = N'ID' AND is_identity = 0) AND NOT EXISTS (SELECT * FROM dbo.DM_Thu_Chi)
BEGIN
    DROP TABLE dbo.DM_Thu_Chi
    CREATE TABLE dbo.[DM_Thu_Chi]([ID][int] IDENTITY (1,1) NOT NULL Primary Key,[MaTC][nvarchar](30) NULL,[TenLoaiTC][nvarchar](50) NULL,[Loai][bit]NULL)
END
GO

IF EXISTS (SELECT * FROM sys.columns WHERE object_id = OBJECT_ID(N'dbo.ChitietKH') AND name = N'ID' AND is_identity = 0) AND NOT EXISTS (SELECT * FROM dbo.ChitietKH)
BEGIN
    DROP TABLE dbo.ChitietKH
    CREATE TABLE dbo.[ChitietKH]([ID][int] IDENTITY (1,1) NOT NULL Primary Key,[Mats][nvarchar](30) NULL,[GTkhauhao][Numeric] NULL,[Ngaytrich][Datetime]NULL)
END
GO

IF EXISTS (SELECT * FROM sys.columns WHERE object_id = OBJECT_ID(N'dbo.Chi_tiet_PXN') AND name = N'ID' AND is_identity = 0) AND NOT EXISTS (SELECT * FROM dbo.Chi_tiet_PXN)
BEGIN
    DROP TABLE dbo.Chi_tiet_PXN
    CREATE TABLE dbo.[Chi_tiet_PXN]([ID][bigint] IDENTITY (1,1) NOT NULL Primary Key,[IDSophieu][bigint]NULL,[Masp][nvarchar](30) NULL,[Soluong][bigint] NULL,[Dongia][Float] NULL,[VAT][Float] NULL,[KhuyenMai][bit]NULL,[Thanhtien][float]NULL,[Giathanh][float]NULL,[STT][int]NULL)
END
GO

IF EXISTS (SELECT * FROM sys.columns WHERE object_id = OBJECT_ID(N'dbo.Bangtam_Congno1') AND name = N'ID' AND is_identity = 0) AND NOT EXISTS (SELECT * FROM dbo.Bangtam_Congno1)
BEGIN
    DROP TABLE dbo.Bangtam_Congno1
    CREATE TABLE dbo.[Bangtam_Congno1]([ID][int] IDENTITY (1,1) NOT NULL Primary Key,[IDphieu][int]NULL,[ParentID][int]NULL,[Ngay][nvarchar](50) NULL,[Chitiet][nvarchar](50) NULL,[SL][int] NULL,[Dongia][Float] NULL,[VAT][Float] NULL,[PSNo][Float]NULL,[PSCo][float]NULL,[Loaiphieu][bit]NULL,[Ngay1][Datetime]NULL,[Makh][nvarchar](50)NULL,[Lydo][nvarchar](50)NULL)
END
GO

IF EXISTS (SELECT * FROM sys.columns WHERE object_id = OBJECT_ID(N'dbo.Bangtam_Congno') AND name = N'ID' AND is_identity = 0) AND NOT EXISTS (SELECT * FROM dbo.Bangtam_Congno)
BEGIN
    DROP TABLE dbo.Bangtam_Congno
    CREATE TABLE dbo.[Bangtam_Congno]([ID][int] IDENTITY (1,1) NOT NULL Primary Key,[ParentID][int]NULL,[TenKH][nvarchar](50) NULL,[ID1][char](10) NULL,[Makh][nvarchar](10) NULL,[Ngay][Datetime]NULL,[Maphieu][nvarchar](10)NULL,[lydo][nvarchar](10)NULL,[Loaiphieu][int]NULL,[PSCo][Float]NULL,[PSNo][Float]NULL)
END
GO

-- Ten_Menu_Baocao: frmTen_menu_Baocao inserts 7 values by position (Tenct, diachi, Tel, Web, Logo, VT,
-- TKnganhang), each text Base64-encrypted (longer than char(10)); Fax is read nowhere.
IF COL_LENGTH(N'dbo.Ten_Menu_Baocao', N'Fax') IS NOT NULL AND NOT EXISTS (SELECT * FROM dbo.Ten_Menu_Baocao)
BEGIN
    DROP TABLE dbo.Ten_Menu_Baocao
    CREATE TABLE dbo.[Ten_Menu_Baocao]([ID][int] IDENTITY (1,1) NOT NULL Primary Key,[Tenct][nvarchar](1000) NULL,[diachi][nvarchar](1000) NULL,[Tel][nvarchar](1000) NULL,[Web][nvarchar](1000) NULL,[Logo][image] NULL,[VT][nvarchar](1000) NULL,[TKnganhang][nvarchar](2000) NULL)
END
GO

-- 2. Columns the program reads or writes on TaoCSDL's tables.
IF COL_LENGTH(N'dbo.San_Pham', N'Mahanghoa') IS NULL
    ALTER TABLE dbo.San_Pham ADD [BH][nvarchar](20) NULL, [Mahanghoa][nvarchar](50) NULL, [Mavach][nvarchar](50) NULL, [Barcode][nvarchar](50) NULL,
        [SL_Toithieu][float] NULL, [finish][bit] NULL DEFAULT 0, [Sogoi_thung][int] NULL, [Chietkhau][float] NULL
GO
IF COL_LENGTH(N'dbo.Don_Vi', N'Capkh') IS NULL
    ALTER TABLE dbo.Don_Vi ADD [Khoano][bit] NULL DEFAULT 0, [Capkh][int] NULL, [Hanmucno][float] NULL, [loaikh][bit] NULL,
        [finish][bit] NULL DEFAULT 0, [Nganhang][nvarchar](200) NULL, [Ngaysinh][datetime] NULL
GO
IF COL_LENGTH(N'dbo.Khach_Hang', N'Ngaysinh') IS NULL
    ALTER TABLE dbo.Khach_Hang ADD [Ngaysinh][datetime] NULL, [ncc][bit] NULL, [MaTinhThanh][nvarchar](30) NULL
GO
IF COL_LENGTH(N'dbo.Phieu_Xuat_Nhap', N'Thanhtoan') IS NULL
    ALTER TABLE dbo.Phieu_Xuat_Nhap ADD [Thanhtoan][bit] NULL DEFAULT 0, [TongCongNo][float] NULL, [Ngaylap][datetime] NULL DEFAULT GETDATE(),
        [NgayTT][int] NULL, [Nguoinhan][nvarchar](100) NULL, [Dienthoai][nvarchar](50) NULL, [Diachi][nvarchar](200) NULL, [NVBH][nvarchar](30) NULL,
        [NoCu][float] NULL, [GhichuBH][nvarchar](3000) NULL, [tienck][float] NULL, [tienkm][float] NULL, [tienvat][float] NULL,
        [BHCT][bit] NULL DEFAULT 0, [BHKH][bit] NULL DEFAULT 0, [Tienkhachdua][float] NULL, [Tientralai][float] NULL, [TienTt][float] NULL,
        [MaVat][nvarchar](10) NULL, [SoPhieuGoc][nvarchar](30) NULL, [TienVND][float] NULL
GO
IF COL_LENGTH(N'dbo.Chi_tiet_PXN', N'DongiaVND') IS NULL
    ALTER TABLE dbo.Chi_tiet_PXN ADD [DongiaVND][float] NULL, [ThanhtienVND][float] NULL, [BH][nvarchar](20) NULL, [Trietkhau][float] NULL,
        [Ghichu][nvarchar](1000) NULL, [Giathanh2][float] NULL
GO
IF COL_LENGTH(N'dbo.Ton_Kho', N'Giabankhachle') IS NULL
    ALTER TABLE dbo.Ton_Kho ADD [Giabankhachle][float] NULL, [Giabandailynoithanh][float] NULL, [Giabandailytinh][float] NULL,
        [Giabancongtycap1][float] NULL, [Giabancongtycap2][float] NULL, [Giabancongtycap3][float] NULL, [Giabancongtycap4][float] NULL,
        [Giabancongtycap5][float] NULL, [Chietkhau][float] NULL
GO
IF COL_LENGTH(N'dbo.Nguoi_Su_Dung', N'Khohang') IS NULL
    ALTER TABLE dbo.Nguoi_Su_Dung ADD [Khohang][nvarchar](30) NULL
GO
IF COL_LENGTH(N'dbo.DM_Thu_Chi', N'Kieu') IS NULL
    ALTER TABLE dbo.DM_Thu_Chi ADD [Kieu][nvarchar](30) NULL, [Congno][bit] NULL, [BH][bit] NULL
GO

-- 3. Tables TaoCSDL does not create.
IF OBJECT_ID(N'dbo.CaiDat', N'U') IS NULL
    CREATE TABLE dbo.CaiDat([Ten][nvarchar](50) NOT NULL Primary Key, [GiaTri][nvarchar](50) NULL, [Kieu][int] NULL, [GhiChu][nvarchar](200) NULL)
GO
IF OBJECT_ID(N'dbo.Bao_hanh', N'U') IS NULL
    CREATE TABLE dbo.Bao_hanh([MaBH][nvarchar](20) NOT NULL Primary Key, [TenBH][nvarchar](50) NULL, [Thoihan][int] NULL)
GO
IF OBJECT_ID(N'dbo.BAO_GIA', N'U') IS NULL
    CREATE TABLE dbo.BAO_GIA([SOPHIEU][bigint] NULL, [NGUOILAP][nvarchar](30) NULL, [MAKH][nvarchar](30) NULL, [NGAY][datetime] NULL,
        [GIOLAPPHIEU][datetime] NULL, [NGAYHIEULUC][datetime] NULL, [MADV][nvarchar](30) NULL, [MATIENTE][nvarchar](30) NULL,
        [MATHUE][nvarchar](10) NULL, [SOPHIEUBGGOC][nvarchar](30) NULL, [TINHTRANGBG][nvarchar](100) NULL, [TIENHANG][float] NULL,
        [CHIPHIVANCHUYEN][float] NULL, [TONGTIEN][float] NULL, [GHICHU][nvarchar](3000) NULL, [GIAOHANG][nvarchar](500) NULL,
        [XUATXU][nvarchar](500) NULL, [THANHTOAN][nvarchar](500) NULL, [Macl][nvarchar](10) NULL)
GO
IF OBJECT_ID(N'dbo.CHI_TIET_BAO_GIA', N'U') IS NULL
    CREATE TABLE dbo.CHI_TIET_BAO_GIA([ID][bigint] IDENTITY (1,1) NOT NULL Primary Key, [SOPHIEU][bigint] NULL, [MASP][nvarchar](30) NULL,
        [SOLUONG][float] NULL, [DONGIA][float] NULL, [THANHTIEN][float] NULL, [VAT][float] NULL, [STT][int] NULL)
GO
IF OBJECT_ID(N'dbo.Catalog_Job', N'U') IS NULL
    CREATE TABLE dbo.Catalog_Job([JobID][nvarchar](30) NOT NULL Primary Key, [JobName][nvarchar](100) NULL, [Job_Time][int] NULL,
        [Job_Type][nvarchar](30) NULL, [Job_Cost][decimal](18,2) NULL, [Job_Fee][decimal](18,2) NULL, [Notes][nvarchar](500) NULL)
GO
IF OBJECT_ID(N'dbo.CongViec', N'U') IS NULL
    CREATE TABLE dbo.CongViec([IdCongViec][int] IDENTITY (1,1) NOT NULL Primary Key, [MaCongViec][nvarchar](30) NULL, [NguoiLap][nvarchar](30) NULL,
        [NgayLap][datetime] NULL, [TuNgay][datetime] NULL, [Denngay][datetime] NULL, [TieuDe][nvarchar](200) NULL, [NoiDung][nvarchar](4000) NULL,
        [Huy][bit] NULL DEFAULT 0, [KetThuc][bit] NULL DEFAULT 0)
GO
IF OBJECT_ID(N'dbo.CTQuy', N'U') IS NULL
    CREATE TABLE dbo.CTQuy([ID][int] IDENTITY (1,1) NOT NULL Primary Key, [Maquy][nvarchar](30) NULL, [Tenquy][nvarchar](50) NULL)
GO
IF OBJECT_ID(N'dbo.DinhKhoanPXN', N'U') IS NULL
    CREATE TABLE dbo.DinhKhoanPXN([PHANHE][nvarchar](10) NULL, [IDSOPHIEU][bigint] NULL, [TKNO][nvarchar](10) NULL, [TKCO][nvarchar](10) NULL,
        [SOTIENVND][float] NULL, [MATIEN][nvarchar](10) NULL, [TYGIA][float] NULL)
GO
IF OBJECT_ID(N'dbo.DMDinhKhoan', N'U') IS NULL
    CREATE TABLE dbo.DMDinhKhoan([TXCD][nvarchar](10) NULL, [TXNAME][nvarchar](100) NULL, [TKN][nvarchar](10) NULL, [TKC][nvarchar](10) NULL,
        [PHANHE][nvarchar](10) NULL)
GO
IF OBJECT_ID(N'dbo.LS_Phieu_Xuat_Nhap', N'U') IS NULL
    CREATE TABLE dbo.LS_Phieu_Xuat_Nhap([Sophieu][bigint] NULL, [SophieuXN][bigint] NULL, [Loaiphieu][bit] NULL, [Ngay][datetime] NULL,
        [MaXN][nvarchar](10) NULL, [Makho][nvarchar](30) NULL, [Madv][nvarchar](30) NULL, [Makh][nvarchar](30) NULL, [TKNo][nvarchar](10) NULL,
        [TKCo][nvarchar](10) NULL, [TienUSD][float] NULL, [Tygia][float] NULL, [VAT][float] NULL, [Quydoi][float] NULL, [Giavon][float] NULL,
        [TienVND][float] NULL, [Nguoinhap][nvarchar](30) NULL, [GhiChu][nvarchar](3000) NULL, [Huy][bit] NULL, [Ngaytt][int] NULL,
        [Nguoinhan][nvarchar](100) NULL, [Diachi][nvarchar](200) NULL, [Dienthoai][nvarchar](50) NULL, [NVBH][nvarchar](30) NULL)
GO
IF OBJECT_ID(N'dbo.LS_Chi_Tiet_PXN', N'U') IS NULL
    CREATE TABLE dbo.LS_Chi_Tiet_PXN([Sophieu][bigint] NULL, [Masp][nvarchar](30) NULL, [Soluong][float] NULL, [Dongia][float] NULL,
        [Thanhtien][float] NULL, [KhuyenMai][bit] NULL, [VAT][float] NULL, [Ghichu][nvarchar](3000) NULL)
GO
IF OBJECT_ID(N'dbo.LS_Phieu_Thu_Chi', N'U') IS NULL
    CREATE TABLE dbo.LS_Phieu_Thu_Chi([Sophieu][bigint] NULL, [Sophieuthuchi][bigint] NULL, [Loaiphieu][bit] NULL, [Ngay][datetime] NULL,
        [Nguoinhap][nvarchar](30) NULL, [Ghichu][nvarchar](3000) NULL)
GO
IF OBJECT_ID(N'dbo.PhieuChamSocKh', N'U') IS NULL
    CREATE TABLE dbo.PhieuChamSocKh([MaPhieuChamSocKh][nvarchar](30) NOT NULL Primary Key, [NvChamSoc][nvarchar](30) NULL, [MaDonVi][nvarchar](30) NULL,
        [MaKhachHang][nvarchar](30) NULL, [MaCongViec][nvarchar](30) NULL, [NgayLap][datetime] NULL, [NgayChamSoc][datetime] NULL,
        [HoanThanh][nvarchar](50) NULL, [NoiDung][nvarchar](4000) NULL, [KetQua][nvarchar](4000) NULL)
GO
IF OBJECT_ID(N'dbo.PhanMem_KhachHang', N'U') IS NULL
    CREATE TABLE dbo.PhanMem_KhachHang([Id][int] IDENTITY (1,1) NOT NULL Primary Key, [MaPhanMem][nvarchar](30) NULL, [MaKh][nvarchar](30) NULL,
        [IdPhieuXn][nvarchar](30) NULL, [IdCt][nvarchar](30) NULL, [Ngay][datetime] NULL, [NgayUpdate][datetime] NULL, [DacDiem][nvarchar](500) NULL,
        [LinkBoCai][nvarchar](500) NULL, [LinkUpdate][nvarchar](500) NULL, [Updates][nvarchar](500) NULL, [YeuCau][nvarchar](1000) NULL,
        [GhiChu][nvarchar](500) NULL)
GO
IF OBJECT_ID(N'dbo.rpt_loadreports', N'U') IS NULL
    CREATE TABLE dbo.rpt_loadreports([vt][nvarchar](200) NULL, [tenct][nvarchar](200) NULL, [diachi][nvarchar](200) NULL, [tel][nvarchar](100) NULL,
        [web][nvarchar](200) NULL, [Logo][image] NULL, [nganhang][nvarchar](2000) NULL)
GO
IF OBJECT_ID(N'dbo.tb_nhanvien', N'U') IS NULL
    CREATE TABLE dbo.tb_nhanvien([Manv][nvarchar](30) NOT NULL Primary Key, [Hoten][nvarchar](50) NULL)
GO
IF OBJECT_ID(N'dbo.Tb_cap_khachhang', N'U') IS NULL
    CREATE TABLE dbo.Tb_cap_khachhang([Macap][int] NOT NULL Primary Key, [Tencap][nvarchar](50) NULL)
GO
IF OBJECT_ID(N'dbo.Tb_Dichvu', N'U') IS NULL
    CREATE TABLE dbo.Tb_Dichvu([ID][int] IDENTITY (1,1) NOT NULL Primary Key, [Ma][nvarchar](10) NULL, [Ten][nvarchar](100) NULL)
GO
IF OBJECT_ID(N'dbo.Tb_Linhvuc', N'U') IS NULL
    CREATE TABLE dbo.Tb_Linhvuc([ID][int] IDENTITY (1,1) NOT NULL Primary Key, [Ma][nvarchar](10) NULL, [Ten][nvarchar](100) NULL)
GO
IF OBJECT_ID(N'dbo.Tb_Mucuutien', N'U') IS NULL
    CREATE TABLE dbo.Tb_Mucuutien([ID][int] IDENTITY (1,1) NOT NULL Primary Key, [Ma][nvarchar](10) NULL, [Ten][nvarchar](100) NULL)
GO
IF OBJECT_ID(N'dbo.Tb_Trangthai', N'U') IS NULL
    CREATE TABLE dbo.Tb_Trangthai([ID][int] IDENTITY (1,1) NOT NULL Primary Key, [Ma][nvarchar](10) NULL, [Ten][nvarchar](100) NULL)
GO
IF OBJECT_ID(N'dbo.Tb_phieuhotro', N'U') IS NULL
    CREATE TABLE dbo.Tb_phieuhotro([sophieu][nvarchar](20) NOT NULL Primary Key, [madv][nvarchar](30) NULL, [manv][nvarchar](30) NULL,
        [masp][nvarchar](30) NULL, [ma_UT][nvarchar](10) NULL, [ma_TT][nvarchar](10) NULL, [ma_DV][nvarchar](10) NULL, [ma_LV][nvarchar](10) NULL,
        [ngay1][datetime] NULL, [ngay2][datetime] NULL, [ykienKh][nvarchar](2000) NULL, [mota][nvarchar](2000) NULL, [DienThoai][nvarchar](50) NULL)
GO
IF OBJECT_ID(N'dbo.TB_LoaiTC', N'U') IS NULL
    CREATE TABLE dbo.TB_LoaiTC([ID][int] IDENTITY (1,1) NOT NULL Primary Key, [Maloai][nvarchar](30) NULL, [Tenloai][nvarchar](100) NULL)
GO
IF OBJECT_ID(N'dbo.tb_phieuxuatnhap_bacode', N'U') IS NULL
    CREATE TABLE dbo.tb_phieuxuatnhap_bacode([sophieu][bigint] NULL, [masp][nvarchar](30) NULL, [barcode][nvarchar](100) NULL)
GO
IF OBJECT_ID(N'dbo.TB_THUEVAT', N'U') IS NULL
    CREATE TABLE dbo.TB_THUEVAT([MAVAT][nvarchar](10) NOT NULL Primary Key, [TENVAT][nvarchar](50) NULL, [PHANTRAM][float] NULL)
GO
IF OBJECT_ID(N'dbo.tbbaohanh', N'U') IS NULL
    CREATE TABLE dbo.tbbaohanh([RefNo][nvarchar](30) NOT NULL Primary Key, [C_date][datetime] NULL, [R_date][datetime] NULL, [CustomerID][nvarchar](30) NULL,
        [CustomerName][nvarchar](100) NULL, [CustomerTel][nvarchar](50) NULL, [CustomerEmail][nvarchar](100) NULL, [CustomerAdd][nvarchar](200) NULL,
        [Service_type][bit] NULL, [Ref_type][nvarchar](10) NULL, [Ref_Status][int] NULL, [Error_Description][nvarchar](1000) NULL,
        [tongtien][decimal](18,2) NULL, [Payment][bit] NULL, [chinhanh][nvarchar](30) NULL, [nhanvien1][nvarchar](30) NULL,
        [nhanvien2][nvarchar](30) NULL, [khohang][nvarchar](30) NULL, [E_date][datetime] NULL, [look][bit] NULL, [huy][bit] NULL,
        [Notes][nvarchar](1000) NULL, [KhachHangId][nvarchar](30) NULL)
GO
IF OBJECT_ID(N'dbo.tbbaohanhct', N'U') IS NULL
    CREATE TABLE dbo.tbbaohanhct([ID][bigint] IDENTITY (1,1) NOT NULL Primary Key, [RefNo][nvarchar](30) NULL, [masp][nvarchar](30) NULL,
        [Serial][nvarchar](100) NULL, [Error_code][nvarchar](100) NULL, [Repair][bit] NULL, [SerialNew][nvarchar](100) NULL, [Price][decimal](18,2) NULL,
        [RefNo_old][nvarchar](30) NULL, [Notes][nvarchar](1000) NULL, [CustomerName][nvarchar](100) NULL)
GO
IF OBJECT_ID(N'dbo.tblDeXuatNhapHang', N'U') IS NULL
    CREATE TABLE dbo.tblDeXuatNhapHang([Id][int] IDENTITY (1,1) NOT NULL Primary Key, [SoPhieu][bigint] NULL, [NgayLap][datetime] NULL,
        [IdNhaCungCap][nvarchar](30) NULL, [IdNhanVien][nvarchar](30) NULL, [GhiChu][nvarchar](1000) NULL, [IsDaThanhToan][bit] NULL,
        [TongTien][float] NULL, [IdChiNhanh][nvarchar](30) NULL, [NgayCapNhat][datetime] NULL, [IsDelete][bit] NULL DEFAULT 0,
        [IsDaNhanHang][bit] NULL DEFAULT 0)
GO
IF OBJECT_ID(N'dbo.tblDeXuatNhapHangChiTiet', N'U') IS NULL
    CREATE TABLE dbo.tblDeXuatNhapHangChiTiet([Id][int] IDENTITY (1,1) NOT NULL Primary Key, [IdDeXuatNhapHang][int] NULL, [MaSanPham][nvarchar](30) NULL,
        [SoLuong][float] NULL, [GhiChu][nvarchar](1000) NULL, [DonGia][float] NULL, [ThanhTien][float] NULL)
GO
IF OBJECT_ID(N'dbo.tblPhieuLapRap', N'U') IS NULL
    CREATE TABLE dbo.tblPhieuLapRap([Id][int] IDENTITY (1,1) NOT NULL Primary Key, [SoPhieu][bigint] NULL, [NgayLap][datetime] NULL,
        [IdNhanVien][nvarchar](30) NULL, [GhiChu][nvarchar](1000) NULL, [IsHoanThanh][bit] NULL DEFAULT 0, [MaSanPham][nvarchar](30) NULL,
        [Serial][nvarchar](100) NULL, [IsHuy][bit] NULL DEFAULT 0, [IdKhoSanPham][nvarchar](30) NULL, [IdKhoLinhKien][nvarchar](30) NULL)
GO
IF OBJECT_ID(N'dbo.tblPhieuLapRapChiTiet', N'U') IS NULL
    CREATE TABLE dbo.tblPhieuLapRapChiTiet([Id][int] IDENTITY (1,1) NOT NULL Primary Key, [IdPhieuLapRap][int] NULL, [IdLinhKien][nvarchar](30) NULL,
        [SoLuong][float] NULL, [BaoHanh][nvarchar](20) NULL, [Serial][nvarchar](100) NULL)
GO
IF OBJECT_ID(N'dbo.tblSanPhamLapRap', N'U') IS NULL
    CREATE TABLE dbo.tblSanPhamLapRap([Id][int] IDENTITY (1,1) NOT NULL Primary Key, [MaSanPham][nvarchar](30) NULL, [IdLinhKien][nvarchar](30) NULL,
        [SoLuong][float] NULL, [GhiChu][nvarchar](1000) NULL, [BaoHanh][nvarchar](20) NULL, [IdNhanVien][nvarchar](30) NULL)
GO
IF OBJECT_ID(N'dbo.tbphieuxn', N'U') IS NULL
    CREATE TABLE dbo.tbphieuxn([IDPhieuxn][bigint] NULL, [Sophieu][bigint] NULL, [Loaiphieu][bit] NULL, [Madv][nvarchar](30) NULL, [Makh][nvarchar](30) NULL,
        [Ngaytt][int] NULL, [NgayLap][datetime] NULL, [Quydoi][float] NULL, [TienTt][float] NULL, [tienNo][float] NULL, [TongCongNo][float] NULL,
        [sothuchi][nvarchar](30) NULL, [ngayxn][datetime] NULL)
GO
IF OBJECT_ID(N'dbo.tbRepair', N'U') IS NULL
    CREATE TABLE dbo.tbRepair([RepairNo][nvarchar](30) NOT NULL Primary Key, [Create_date][datetime] NULL, [CustomerID][nvarchar](30) NULL,
        [Customer_Name][nvarchar](100) NULL, [Customer_Tel][nvarchar](50) NULL, [Customer_Email][nvarchar](100) NULL, [Customer_Add][nvarchar](200) NULL,
        [Sum_Cost][decimal](18,2) NULL, [JobID][nvarchar](30) NULL, [StaffID][nvarchar](30) NULL, [Repair_Type][nvarchar](30) NULL, [Finish][bit] NULL,
        [Notes][nvarchar](1000) NULL, [Repair_Time_Len][int] NULL, [Edit_date][datetime] NULL, [Repair_Staff][nvarchar](100) NULL,
        [Repair_detail][nvarchar](2000) NULL, [Chinhanh][nvarchar](30) NULL, [masp][nvarchar](30) NULL, [Serial][nvarchar](100) NULL,
        [Note_SuCo][nvarchar](1000) NULL, [TienDiChuyen][decimal](18,2) NULL, [KhachhangID][nvarchar](30) NULL, [Repair_cauhinh][nvarchar](1000) NULL,
        [SoKm][decimal](18,2) NULL, [TinhTrang][nvarchar](50) NULL)
GO
IF OBJECT_ID(N'dbo.tbRepair_detail_1', N'U') IS NULL
    CREATE TABLE dbo.tbRepair_detail_1([ID][bigint] IDENTITY (1,1) NOT NULL Primary Key, [RepairNo][nvarchar](30) NULL, [Masp][nvarchar](30) NULL,
        [Serial][nvarchar](100) NULL, [Price][decimal](18,2) NULL, [Notes][nvarchar](1000) NULL, [Serial_new][nvarchar](100) NULL,
        [Error_code][nvarchar](100) NULL, [Repair_type][bit] NULL)
GO
IF OBJECT_ID(N'dbo.tbRepair_detail_2', N'U') IS NULL
    CREATE TABLE dbo.tbRepair_detail_2([ID][bigint] IDENTITY (1,1) NOT NULL Primary Key, [RepairNo][nvarchar](30) NULL, [StaffID][nvarchar](30) NULL,
        [Repair_Time][int] NULL, [Cost][decimal](18,2) NULL, [Notes][nvarchar](1000) NULL, [Repair_time_N][int] NULL, [Repair_date][datetime] NULL)
GO
IF OBJECT_ID(N'dbo.tbRepair_detail_3', N'U') IS NULL
    CREATE TABLE dbo.tbRepair_detail_3([Id][int] IDENTITY (1,1) NOT NULL Primary Key, [RepairNo][nvarchar](30) NULL, [MaCv][nvarchar](30) NULL,
        [SoLuong][float] NULL, [DonGia][decimal](18,2) NULL, [ThanhTien][decimal](18,2) NULL, [GhiChu][nvarchar](1000) NULL)
GO
IF OBJECT_ID(N'dbo.tbserial', N'U') IS NULL
    CREATE TABLE dbo.tbserial([ID][int] IDENTITY (1,1) NOT NULL Primary Key, [idphieuxn][bigint] NULL, [masp][nvarchar](30) NULL,
        [serial][nvarchar](100) NULL, [b_loai][bit] NULL, [b_tt][bit] NULL DEFAULT 0, [b_huy][bit] NULL DEFAULT 0)
GO
IF OBJECT_ID(N'dbo.Thoi_gian_TT', N'U') IS NULL
    CREATE TABLE dbo.Thoi_gian_TT([Ma][nvarchar](10) NOT NULL Primary Key, [Songay][int] NULL)
GO
IF OBJECT_ID(N'dbo.TinhThanh', N'U') IS NULL
    CREATE TABLE dbo.TinhThanh([MaTinhThanh][nvarchar](30) NOT NULL Primary Key, [TenTinhThanh][nvarchar](100) NULL)
GO

-- 4. Views and functions.
IF OBJECT_ID(N'dbo.View_hotro', N'V') IS NOT NULL DROP VIEW dbo.View_hotro
GO
CREATE VIEW dbo.View_hotro AS
SELECT p.sophieu, d.TenDv, n.Hoten, dv.Ten AS dichvu, ut.Ten AS mucUT, lv.Ten AS linhvuc, tt.Ten AS trangthai, s.TenSp,
       p.ngay1, p.ngay2, p.ykienKh, p.mota, p.DienThoai, p.madv, p.manv, p.masp, p.ma_UT, p.ma_TT, p.ma_DV, p.ma_LV
FROM dbo.Tb_phieuhotro p
LEFT JOIN dbo.Don_Vi d ON d.Madv = p.madv
LEFT JOIN dbo.Nguoi_Su_Dung n ON n.Username = p.manv
LEFT JOIN dbo.San_Pham s ON s.MaSP = p.masp
LEFT JOIN dbo.Tb_Dichvu dv ON dv.Ma = p.ma_DV
LEFT JOIN dbo.Tb_Mucuutien ut ON ut.Ma = p.ma_UT
LEFT JOIN dbo.Tb_Linhvuc lv ON lv.Ma = p.ma_LV
LEFT JOIN dbo.Tb_Trangthai tt ON tt.Ma = p.ma_TT
GO
IF OBJECT_ID(N'dbo.view_thongtinbaohanh', N'V') IS NOT NULL DROP VIEW dbo.view_thongtinbaohanh
GO
-- One row per barcode sold or received on a stock voucher (sophieu = IDPhieuXN).
CREATE VIEW dbo.view_thongtinbaohanh AS
SELECT t.sophieu, t.masp, t.barcode, p.Loaiphieu AS loaiphieu, p.Huy AS huy
FROM dbo.tb_phieuxuatnhap_bacode t
INNER JOIN dbo.Phieu_Xuat_Nhap p ON p.IDPhieuXN = t.sophieu
GO
IF OBJECT_ID(N'dbo.fLocDauTiengViet', N'FN') IS NOT NULL DROP FUNCTION dbo.fLocDauTiengViet
GO
-- The text without Vietnamese diacritics ("Bàn phím" gives "Ban phim"), for accent-free search.
CREATE FUNCTION dbo.fLocDauTiengViet (@s nvarchar(4000))
RETURNS nvarchar(4000)
AS
BEGIN
    DECLARE @co nvarchar(200), @khong nvarchar(200), @i int
    SET @co = N'áàảãạăắằẳẵặâấầẩẫậđéèẻẽẹêếềểễệíìỉĩịóòỏõọôốồổỗộơớờởỡợúùủũụưứừửữựýỳỷỹỵÁÀẢÃẠĂẮẰẲẴẶÂẤẦẨẪẬĐÉÈẺẼẸÊẾỀỂỄỆÍÌỈĨỊÓÒỎÕỌÔỐỒỔỖỘƠỚỜỞỠỢÚÙỦŨỤƯỨỪỬỮỰÝỲỶỸỴ'
    SET @khong = N'aaaaaaaaaaaaaaaaadeeeeeeeeeeeiiiiiooooooooooooooooouuuuuuuuuuuyyyyyAAAAAAAAAAAAAAAAADEEEEEEEEEEEIIIIIOOOOOOOOOOOOOOOOOUUUUUUUUUUUYYYYY'
    SET @i = 1
    WHILE @i <= LEN(@co)
    BEGIN
        SET @s = REPLACE(@s COLLATE Latin1_General_BIN, SUBSTRING(@co, @i, 1), SUBSTRING(@khong, @i, 1))
        SET @i = @i + 1
    END
    RETURN @s
END
GO

-- 5. Data the program needs to be used at all. Ten_Menu_Baocao and Ket_chuyen stay empty: the
--    registration of frmTen_menu_Baocao fills them.
-- Group Admin (MdlCommon gives it every right) and its user admin, password admin (stored as typed,
-- as Pro_NguoiSD stores it).
IF NOT EXISTS (SELECT * FROM dbo.Nhom_NSD WHERE Ma_nhom = N'Admin')
    INSERT INTO dbo.Nhom_NSD (Ma_nhom, Ten_nhom, Quyen) VALUES (N'Admin', N'Quản trị', NULL)
IF NOT EXISTS (SELECT * FROM dbo.Nguoi_Su_Dung WHERE Username = N'admin')
    INSERT INTO dbo.Nguoi_Su_Dung (Hoten, Username, Password, MaPhong, MaNhom, GhiChu, Khohang) VALUES (N'Quản trị', N'admin', N'admin', NULL, N'Admin', NULL, NULL)
-- PhieuChamSocKh reads its rights from Nhom_Quyen itself (DungChung.GetPhanQuyen), without the Admin
-- exception; 4 = every right.
IF NOT EXISTS (SELECT * FROM dbo.Nhom_Quyen WHERE Ma_nhom = N'Admin' AND Ma_Cn = N'PhieuChamSocKh')
    INSERT INTO dbo.Nhom_Quyen (Ma_nhom, Ma_Cn, Quyen_Form) VALUES (N'Admin', N'PhieuChamSocKh', N'4')
-- Options of frmOption: GiaTri 'True'/'False'; GhiChu of XnSoLe = decimals (1 or 2), of biendo = days.
IF NOT EXISTS (SELECT * FROM dbo.CaiDat WHERE Ten = N'TonKhoDuong')
    INSERT INTO dbo.CaiDat (Ten, GiaTri, Kieu, GhiChu) VALUES (N'TonKhoDuong', N'True', 0, NULL)
IF NOT EXISTS (SELECT * FROM dbo.CaiDat WHERE Ten = N'HthiCongNo')
    INSERT INTO dbo.CaiDat (Ten, GiaTri, Kieu, GhiChu) VALUES (N'HthiCongNo', N'True', 0, NULL)
IF NOT EXISTS (SELECT * FROM dbo.CaiDat WHERE Ten = N'XnSoLe')
    INSERT INTO dbo.CaiDat (Ten, GiaTri, Kieu, GhiChu) VALUES (N'XnSoLe', N'False', 0, N'2')
IF NOT EXISTS (SELECT * FROM dbo.CaiDat WHERE Ten = N'TenNhom_TenSp')
    INSERT INTO dbo.CaiDat (Ten, GiaTri, Kieu, GhiChu) VALUES (N'TenNhom_TenSp', N'False', 0, NULL)
IF NOT EXISTS (SELECT * FROM dbo.CaiDat WHERE Ten = N'ThuChi')
    INSERT INTO dbo.CaiDat (Ten, GiaTri, Kieu, GhiChu) VALUES (N'ThuChi', N'False', 0, NULL)
IF NOT EXISTS (SELECT * FROM dbo.CaiDat WHERE Ten = N'biendo')
    INSERT INTO dbo.CaiDat (Ten, GiaTri, Kieu, GhiChu) VALUES (N'biendo', N'True', 0, N'90')
-- The one row that frmTen_menu_Baocao's UPDATE (no WHERE) fills with the company header of the reports.
IF NOT EXISTS (SELECT * FROM dbo.rpt_loadreports)
    INSERT INTO dbo.rpt_loadreports (vt) VALUES (NULL)
GO
