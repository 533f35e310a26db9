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
IF OBJECT_ID(N'dbo.v_TonKho_LapRap', N'V') IS NOT NULL DROP VIEW dbo.v_TonKho_LapRap
GO
-- The stock moves of the completed assembly slips not cancelled, on the slip's day: one product into
-- IdKhoSanPham (Nhap), each component's SoLuong out of IdKhoLinhKien (Xuat).
CREATE VIEW dbo.v_TonKho_LapRap AS
SELECT l.IdKhoSanPham AS Makho, l.MaSanPham AS Masp, l.NgayLap AS Ngay, CAST(1 AS float) AS Nhap, CAST(0 AS float) AS Xuat
FROM dbo.tblPhieuLapRap l WHERE l.IsHoanThanh = 1 AND ISNULL(l.IsHuy, 0) = 0
UNION ALL
SELECT l.IdKhoLinhKien, c.IdLinhKien, l.NgayLap, 0, c.SoLuong
FROM dbo.tblPhieuLapRapChiTiet c INNER JOIN dbo.tblPhieuLapRap l ON l.Id = c.IdPhieuLapRap WHERE l.IsHoanThanh = 1 AND ISNULL(l.IsHuy, 0) = 0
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

-- 5. Data the program needs to be used at all. Ten_Menu_Baocao stays empty: the registration of
--    frmTen_menu_Baocao fills it.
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
-- The carry-forward date (the first row of Ket_chuyen is read): the day before the database is
-- created, so that the fund rebuild (Tonquycuoiky), which takes that day as closed, keeps the first day.
IF NOT EXISTS (SELECT * FROM dbo.Ket_chuyen)
    INSERT INTO dbo.Ket_chuyen (ID, Ngayketchuyen) VALUES (1, DATEADD(day, -1, CAST(CONVERT(char(10), GETDATE(), 101) AS datetime)))
-- The walk-in customer, code 10, as unit and contact (blank address and phone, as the screens save
-- them): the retail sale presets it and the lists keep it.
IF NOT EXISTS (SELECT * FROM dbo.Don_Vi WHERE Madv = N'10')
    INSERT INTO dbo.Don_Vi (Madv, Tenvt, TenDv, Khoano, Capkh, Hanmucno, finish, loaikh) VALUES (N'10', N'Khách lẻ', N'Khách lẻ', 0, 0, 0, 0, 0)
IF NOT EXISTS (SELECT * FROM dbo.Khach_Hang WHERE MaKh = N'10')
    INSERT INTO dbo.Khach_Hang (MaKh, TenKh, Dia_chi, Madv, Tel) VALUES (N'10', N'Khách lẻ', N'', N'10', N'')
-- The cash fund 1TM of every cash voucher and the deposit fund QTG of bank money, each with its opening
-- balance (0) on the carry-forward date: Pro_ThemPhieuTC and Pro_TinhTonquy only post to and carry
-- forward funds that have Ton_quy rows.
IF NOT EXISTS (SELECT * FROM dbo.CTQuy WHERE Maquy = N'1TM')
    INSERT INTO dbo.CTQuy (Maquy, Tenquy) VALUES (N'1TM', N'Tiền mặt')
IF NOT EXISTS (SELECT * FROM dbo.CTQuy WHERE Maquy = N'QTG')
    INSERT INTO dbo.CTQuy (Maquy, Tenquy) VALUES (N'QTG', N'Tiền gửi ngân hàng')
INSERT INTO dbo.Ton_quy (Maquy, Ngay, TondauUSD, ThuUSD, ChiUSD, ToncuoiUSD, TondauVND, ThuVND, ChiVND, ToncuoiVND)
    SELECT q.Maquy, (SELECT TOP 1 Ngayketchuyen FROM dbo.Ket_chuyen), 0, 0, 0, 0, 0, 0, 0, 0 FROM dbo.CTQuy q
    WHERE q.Maquy IN (N'1TM', N'QTG') AND NOT EXISTS (SELECT * FROM dbo.Ton_quy t WHERE t.Maquy = q.Maquy)
GO

-- Fixed assets and enterprise capital
IF OBJECT_ID(N'dbo.sp_HachToanVon') IS NOT NULL DROP PROCEDURE dbo.sp_HachToanVon
GO
-- The capital of Hach_toan_von_DN on @Ngay (or the last day before it that has a row) and the days
-- before it, newest first: cash, stock, receivables with the opening debts of No_Ban_Dau, fixed
-- capital and their total in VND and, at the rate @tygia, in USD.
CREATE PROCEDURE dbo.sp_HachToanVon @Ngay datetime, @tygia float
AS
DECLARE @Vonno float
SET @Vonno = ISNULL((SELECT SUM(Nobandau) FROM No_Ban_Dau), 0)
SELECT TOP 30 Vonbangtien, Vonhangton, Vonduno, Voncodinh, (Vonbangtien + Vonhangton + Vonduno + Voncodinh) / @tygia AS VonUSD,
       Vonbangtien + Vonhangton + Vonduno + Voncodinh AS VonVND, @tygia AS Tygia, Ngay1
FROM (SELECT ISNULL(Vonbangtien, 0) AS Vonbangtien, ISNULL(Vonhangton, 0) AS Vonhangton, ISNULL(Vonduno, 0) + @Vonno AS Vonduno,
             ISNULL(Voncodinh, 0) AS Voncodinh, CONVERT(char(10), Ngay, 103) AS Ngay1, Ngay, ID
      FROM dbo.Hach_toan_von_DN WHERE DATEDIFF(day, Ngay, @Ngay) >= 0) v
ORDER BY Ngay DESC, ID DESC
GO

-- Customer care, quotations, purchase proposals and assembly
-- PhieuChamSocKh: the slip screen adds a blank row of 14 values by position (Id, number, Huy, staff,
-- unit, contact, task, dates, content, result, note, % done, dealer); the table, still empty, is made
-- again with those columns.
IF COL_LENGTH(N'dbo.PhieuChamSocKh', N'Id') IS NULL
BEGIN
    DROP TABLE dbo.PhieuChamSocKh
    CREATE TABLE dbo.PhieuChamSocKh([Id][int] IDENTITY (1,1) NOT NULL Primary Key, [MaPhieuChamSocKh][nvarchar](30) NOT NULL, [Huy][bit] NULL DEFAULT 0,
        [NvChamSoc][nvarchar](30) NULL, [MaDonVi][nvarchar](30) NULL, [MaKhachHang][nvarchar](30) NULL, [MaCongViec][nvarchar](30) NULL,
        [NgayLap][datetime] NULL, [NgayChamSoc][datetime] NULL, [NoiDung][nvarchar](4000) NULL, [KetQua][nvarchar](4000) NULL,
        [GhiChu][nvarchar](1000) NULL, [HoanThanh][nvarchar](50) NULL, [MaDaiLy][nvarchar](30) NULL)
END
GO
-- PhieuLapRapUI clears the GhiChu of a line when no serial is picked.
IF COL_LENGTH(N'dbo.tblPhieuLapRapChiTiet', N'GhiChu') IS NULL
    ALTER TABLE dbo.tblPhieuLapRapChiTiet ADD [GhiChu][nvarchar](1000) NULL
GO
-- Contacts whose birthday (day and month) falls between the two dates, the range may cross the new year.
IF OBJECT_ID(N'dbo.sp_Thongtinkh') IS NOT NULL DROP PROCEDURE dbo.sp_Thongtinkh
GO
CREATE PROCEDURE dbo.sp_Thongtinkh @Tungay datetime, @Denngay datetime
AS
BEGIN
    DECLARE @a int, @b int
    SET @a = MONTH(@Tungay) * 100 + DAY(@Tungay)
    SET @b = MONTH(@Denngay) * 100 + DAY(@Denngay)
    SELECT k.MaKh AS Makh, d.TenDv AS Tendv, k.TenKh AS Tenkh, k.Ngaysinh, k.Tel, k.Dia_chi AS Diachi
    FROM dbo.Khach_Hang k LEFT JOIN dbo.Don_Vi d ON d.Madv = k.Madv
    WHERE k.Ngaysinh IS NOT NULL
      AND (DATEDIFF(day, @Tungay, @Denngay) >= 365
        OR (@a <= @b AND MONTH(k.Ngaysinh) * 100 + DAY(k.Ngaysinh) BETWEEN @a AND @b)
        OR (@a > @b AND (MONTH(k.Ngaysinh) * 100 + DAY(k.Ngaysinh) >= @a OR MONTH(k.Ngaysinh) * 100 + DAY(k.Ngaysinh) <= @b)))
    ORDER BY MONTH(k.Ngaysinh), DAY(k.Ngaysinh), k.TenKh
END
GO
-- Staff tasks (DanhMucCongViecBll): numbers are 1, 2, 3...; @Return gives the code, the count of rows
-- changed, or -1 / 0 when refused.
IF OBJECT_ID(N'dbo.sp_CongViec_LaySoPhieu') IS NOT NULL DROP PROCEDURE dbo.sp_CongViec_LaySoPhieu
GO
CREATE PROCEDURE dbo.sp_CongViec_LaySoPhieu @Return bigint OUTPUT
AS
    SELECT @Return = ISNULL(MAX(CAST(MaCongViec AS bigint)), 0) + 1 FROM dbo.CongViec WHERE ISNUMERIC(MaCongViec) = 1
GO
IF OBJECT_ID(N'dbo.CongViec_Insert') IS NOT NULL DROP PROCEDURE dbo.CongViec_Insert
GO
CREATE PROCEDURE dbo.CongViec_Insert @MaCongViec nvarchar(30), @NguoiLap nvarchar(30), @NgayLap datetime, @TuNgay datetime, @Denngay datetime,
    @TieuDe nvarchar(200), @NoiDung nvarchar(4000), @Huy bit, @KetThuc bit, @Return nvarchar(50) OUTPUT
AS
BEGIN
    DECLARE @So bigint
    IF ISNULL(@MaCongViec, N'') = N''
    BEGIN
        EXEC dbo.sp_CongViec_LaySoPhieu @So OUTPUT
        SET @MaCongViec = CAST(@So AS nvarchar(30))
    END
    IF ISNULL(@TieuDe, N'') = N'' OR EXISTS (SELECT * FROM dbo.CongViec WHERE MaCongViec = @MaCongViec)
    BEGIN
        SET @Return = N'-1'
        RETURN
    END
    INSERT INTO dbo.CongViec (MaCongViec, NguoiLap, NgayLap, TuNgay, Denngay, TieuDe, NoiDung, Huy, KetThuc)
    VALUES (@MaCongViec, @NguoiLap, @NgayLap, @TuNgay, @Denngay, @TieuDe, @NoiDung, ISNULL(@Huy, 0), ISNULL(@KetThuc, 0))
    SET @Return = @MaCongViec
END
GO
IF OBJECT_ID(N'dbo.CongViec_Update') IS NOT NULL DROP PROCEDURE dbo.CongViec_Update
GO
CREATE PROCEDURE dbo.CongViec_Update @IdCongViec int, @MaCongViec nvarchar(30), @NguoiLap nvarchar(30), @NgayLap datetime, @TuNgay datetime,
    @Denngay datetime, @TieuDe nvarchar(200), @NoiDung nvarchar(4000), @Huy bit, @KetThuc bit, @Return nvarchar(50) OUTPUT
AS
BEGIN
    UPDATE dbo.CongViec SET NguoiLap = @NguoiLap, NgayLap = @NgayLap, TuNgay = @TuNgay, Denngay = @Denngay, TieuDe = @TieuDe,
        NoiDung = @NoiDung, Huy = @Huy, KetThuc = @KetThuc
    WHERE IdCongViec = @IdCongViec
    SET @Return = CAST(@@ROWCOUNT AS nvarchar(50))
END
GO
-- A task that a customer-care slip uses is not deleted (0).
IF OBJECT_ID(N'dbo.CongViec_Delete') IS NOT NULL DROP PROCEDURE dbo.CongViec_Delete
GO
CREATE PROCEDURE dbo.CongViec_Delete @IdCongViec int, @MaCongViec nvarchar(30), @Return nvarchar(50) OUTPUT
AS
BEGIN
    IF EXISTS (SELECT * FROM dbo.PhieuChamSocKh WHERE MaCongViec = @MaCongViec)
    BEGIN
        SET @Return = N'0'
        RETURN
    END
    DELETE FROM dbo.CongViec WHERE IdCongViec = @IdCongViec
    SET @Return = CAST(@@ROWCOUNT AS nvarchar(50))
END
GO
IF OBJECT_ID(N'dbo.CongViec_KetThuc') IS NOT NULL DROP PROCEDURE dbo.CongViec_KetThuc
GO
CREATE PROCEDURE dbo.CongViec_KetThuc @IdCongViec int, @KetThuc bit, @Return nvarchar(50) OUTPUT
AS
BEGIN
    UPDATE dbo.CongViec SET KetThuc = @KetThuc WHERE IdCongViec = @IdCongViec
    SET @Return = CAST(@@ROWCOUNT AS nvarchar(50))
END
GO
-- Tasks made in the period (whole days), of one creator ('' = all), open / closed / all (NULL).
IF OBJECT_ID(N'dbo.sp_ThongKeCongViec') IS NOT NULL DROP PROCEDURE dbo.sp_ThongKeCongViec
GO
CREATE PROCEDURE dbo.sp_ThongKeCongViec @MaNhanVien nvarchar(30), @TuNgay datetime, @DenNgay datetime, @KetThuc bit
AS
    SELECT IdCongViec, MaCongViec, NguoiLap, NgayLap, TuNgay, Denngay, TieuDe, ISNULL(NoiDung, N'') AS NoiDung, ISNULL(Huy, 0) AS Huy,
        ISNULL(KetThuc, 0) AS KetThuc
    FROM dbo.CongViec
    WHERE ISNULL(Huy, 0) = 0 AND NgayLap BETWEEN @TuNgay AND @DenNgay
      AND (ISNULL(@MaNhanVien, N'') = N'' OR NguoiLap = @MaNhanVien)
      AND (@KetThuc IS NULL OR ISNULL(KetThuc, 0) = @KetThuc)
    ORDER BY IdCongViec
GO
-- Customer-care slips (PhieuChamSocKhBll): @Return = rows written, 0 when refused.
IF OBJECT_ID(N'dbo.sp_PhieuChamSocKh_LaySoPhieu') IS NOT NULL DROP PROCEDURE dbo.sp_PhieuChamSocKh_LaySoPhieu
GO
CREATE PROCEDURE dbo.sp_PhieuChamSocKh_LaySoPhieu @Return bigint OUTPUT
AS
    SELECT @Return = ISNULL(MAX(CAST(MaPhieuChamSocKh AS bigint)), 0) + 1 FROM dbo.PhieuChamSocKh WHERE ISNUMERIC(MaPhieuChamSocKh) = 1
GO
IF OBJECT_ID(N'dbo.PhieuChamSocKh_Insert') IS NOT NULL DROP PROCEDURE dbo.PhieuChamSocKh_Insert
GO
CREATE PROCEDURE dbo.PhieuChamSocKh_Insert @MaPhieuChamSocKh nvarchar(30), @NvChamSoc nvarchar(30), @MaDonVi nvarchar(30), @MaKhachHang nvarchar(30),
    @MaCongViec nvarchar(30), @NgayLap datetime, @NgayChamSoc datetime, @HoanThanh nvarchar(50), @NoiDung nvarchar(4000), @KetQua nvarchar(4000),
    @Return int OUTPUT
AS
BEGIN
    IF ISNULL(@MaPhieuChamSocKh, N'') = N'' OR EXISTS (SELECT * FROM dbo.PhieuChamSocKh WHERE MaPhieuChamSocKh = @MaPhieuChamSocKh)
    BEGIN
        SET @Return = 0
        RETURN
    END
    INSERT INTO dbo.PhieuChamSocKh (MaPhieuChamSocKh, Huy, NvChamSoc, MaDonVi, MaKhachHang, MaCongViec, NgayLap, NgayChamSoc, NoiDung, KetQua, HoanThanh)
    VALUES (@MaPhieuChamSocKh, 0, @NvChamSoc, @MaDonVi, @MaKhachHang, @MaCongViec, @NgayLap, @NgayChamSoc, @NoiDung, @KetQua, @HoanThanh)
    SET @Return = @@ROWCOUNT
END
GO
IF OBJECT_ID(N'dbo.PhieuChamSocKh_Update') IS NOT NULL DROP PROCEDURE dbo.PhieuChamSocKh_Update
GO
CREATE PROCEDURE dbo.PhieuChamSocKh_Update @MaPhieuChamSocKh nvarchar(30), @NvChamSoc nvarchar(30), @MaDonVi nvarchar(30), @MaKhachHang nvarchar(30),
    @MaCongViec nvarchar(30), @NgayLap datetime, @NgayChamSoc datetime, @HoanThanh nvarchar(50), @NoiDung nvarchar(4000), @KetQua nvarchar(4000),
    @Return int OUTPUT
AS
BEGIN
    UPDATE dbo.PhieuChamSocKh SET NvChamSoc = @NvChamSoc, MaDonVi = @MaDonVi, MaKhachHang = @MaKhachHang, MaCongViec = @MaCongViec,
        NgayLap = @NgayLap, NgayChamSoc = @NgayChamSoc, HoanThanh = @HoanThanh, NoiDung = @NoiDung, KetQua = @KetQua
    WHERE MaPhieuChamSocKh = @MaPhieuChamSocKh
    SET @Return = @@ROWCOUNT
END
GO
IF OBJECT_ID(N'dbo.PhieuChamSocKh_Delete') IS NOT NULL DROP PROCEDURE dbo.PhieuChamSocKh_Delete
GO
CREATE PROCEDURE dbo.PhieuChamSocKh_Delete @MaPhieuChamSocKh nvarchar(30), @Return int OUTPUT
AS
BEGIN
    DELETE FROM dbo.PhieuChamSocKh WHERE MaPhieuChamSocKh = @MaPhieuChamSocKh
    SET @Return = @@ROWCOUNT
END
GO
-- Slips cared for in the period (whole days); '' = no condition. The dealer is the slip's unit.
IF OBJECT_ID(N'dbo.sp_ThongKePhieuChamSocKh') IS NOT NULL DROP PROCEDURE dbo.sp_ThongKePhieuChamSocKh
GO
CREATE PROCEDURE dbo.sp_ThongKePhieuChamSocKh @TuNgay datetime, @DenNgay datetime, @MaDonVi nvarchar(30), @MaKhachHang nvarchar(30),
    @NvChamSoc nvarchar(30), @MaCongViec nvarchar(30), @MaTinhThanh nvarchar(30), @MaDaiLy nvarchar(30), @SoPhieu nvarchar(30)
AS
    SELECT p.MaPhieuChamSocKh, c.TieuDe, p.NgayLap, p.NgayChamSoc, d.TenDv, k.TenKh, n.Hoten, p.NoiDung, p.KetQua, p.HoanThanh, k.Tel
    FROM dbo.PhieuChamSocKh p
    LEFT JOIN dbo.CongViec c ON c.MaCongViec = p.MaCongViec
    LEFT JOIN dbo.Don_Vi d ON d.Madv = p.MaDonVi
    LEFT JOIN dbo.Khach_Hang k ON k.MaKh = p.MaKhachHang
    LEFT JOIN dbo.Nguoi_Su_Dung n ON n.Username = p.NvChamSoc
    WHERE ISNULL(p.Huy, 0) = 0 AND p.NgayChamSoc BETWEEN @TuNgay AND @DenNgay
      AND (ISNULL(@MaDonVi, N'') = N'' OR p.MaDonVi = @MaDonVi)
      AND (ISNULL(@MaKhachHang, N'') = N'' OR p.MaKhachHang = @MaKhachHang)
      AND (ISNULL(@NvChamSoc, N'') = N'' OR p.NvChamSoc = @NvChamSoc)
      AND (ISNULL(@MaCongViec, N'') = N'' OR p.MaCongViec = @MaCongViec)
      AND (ISNULL(@MaTinhThanh, N'') = N'' OR k.MaTinhThanh = @MaTinhThanh)
      AND (ISNULL(@MaDaiLy, N'') = N'' OR p.MaDonVi = @MaDaiLy)
      AND (ISNULL(@SoPhieu, N'') = N'' OR p.MaPhieuChamSocKh = @SoPhieu)
    ORDER BY p.NgayChamSoc, p.MaPhieuChamSocKh
GO
-- Products for a purchase proposal, with the stock on hand over all warehouses.
IF OBJECT_ID(N'dbo.sp_LoadspDexuat') IS NOT NULL DROP PROCEDURE dbo.sp_LoadspDexuat
GO
CREATE PROCEDURE dbo.sp_LoadspDexuat @ngay datetime
AS
    SELECT s.MaSp AS masp, s.Mahanghoa, s.TenSp AS tensp, s.Donvt,
        ISNULL((SELECT SUM(t.Toncuoi) FROM dbo.Ton_Kho t WHERE t.Masp = s.MaSp), 0) AS toncuoi
    FROM dbo.San_Pham s
    WHERE ISNULL(s.finish, 0) = 0
    ORDER BY s.TenSp
GO
-- Completes an assembly slip once: it is marked completed, so that the stock counts it (sp_TinhTonKho_Sp:
-- the components leave the component warehouse, one product enters the product warehouse), and the
-- product's serial is kept as received goods.
IF OBJECT_ID(N'dbo.proc_HoanThanhLapRap') IS NOT NULL DROP PROCEDURE dbo.proc_HoanThanhLapRap
GO
CREATE PROCEDURE dbo.proc_HoanThanhLapRap @IdPhieuLapRap int
AS
BEGIN
    DECLARE @Masp nvarchar(30), @KhoSP nvarchar(30), @KhoLK nvarchar(30), @Serial nvarchar(100)
    SELECT @Masp = MaSanPham, @KhoSP = IdKhoSanPham, @KhoLK = IdKhoLinhKien, @Serial = Serial
    FROM dbo.tblPhieuLapRap WHERE Id = @IdPhieuLapRap AND ISNULL(IsHoanThanh, 0) = 0 AND ISNULL(IsHuy, 0) = 0
    IF @Masp IS NULL RETURN
    IF ISNULL(@Serial, N'') <> N''
        INSERT INTO dbo.tbserial (idphieuxn, masp, serial, b_loai, b_tt, b_huy) VALUES (-@IdPhieuLapRap, @Masp, @Serial, 1, 0, 0)
    UPDATE dbo.tblPhieuLapRap SET IsHoanThanh = 1 WHERE Id = @IdPhieuLapRap
    SELECT Makho, Masp INTO #TonKho FROM (SELECT @KhoSP AS Makho, @Masp AS Masp
        UNION SELECT @KhoLK, IdLinhKien FROM dbo.tblPhieuLapRapChiTiet WHERE IdPhieuLapRap = @IdPhieuLapRap) l
    EXEC dbo.sp_TinhTonKho_DS
END
GO

-- Warranty slips, repair-job catalogue and serial lookup
-- Slips (tbbaohanh.Ref_type): IC received from a customer, OS sent to a supplier, IS received back
-- from the supplier, OC returned to the customer. Each line keeps in RefNo_old the number of the
-- document its item came from (the sale voucher for IC, the previous slip after that), so a
-- serial's last line tells where it is. The slip's grid reads the column stt, the key of the item
-- picked from proc_sanphambaohanh.
IF COL_LENGTH(N'dbo.tbbaohanhct', N'stt') IS NULL
    ALTER TABLE dbo.tbbaohanhct ADD [stt][nvarchar](30) NULL
GO
-- The slips made in the period (whole days) of one kind, locked ones only when @look; P2 / P3 / P4 =
-- some item of the slip has gone on to the supplier / come back from it / been returned to the
-- customer (for OS, P4 = come back).
IF OBJECT_ID(N'dbo.sproc_tbbaohanh_Get') IS NOT NULL DROP PROCEDURE dbo.sproc_tbbaohanh_Get
GO
CREATE PROCEDURE dbo.sproc_tbbaohanh_Get @date1 datetime = NULL, @date2 datetime = NULL, @Ref_type nvarchar(10) = NULL,
    @look bit = 0, @UserName nvarchar(30) = NULL
AS
BEGIN
    CREATE TABLE #sau (RefNo nvarchar(30), Goc nvarchar(30), Ref_type nvarchar(10))
    INSERT INTO #sau SELECT DISTINCT c.RefNo, c.RefNo_old, h.Ref_type FROM dbo.tbbaohanhct c INNER JOIN dbo.tbbaohanh h ON h.RefNo = c.RefNo
    WHERE ISNULL(h.huy, 0) = 0
    INSERT INTO #sau SELECT DISTINCT b.RefNo, a.Goc, b.Ref_type FROM #sau a INNER JOIN #sau b ON b.Goc = a.RefNo
    INSERT INTO #sau SELECT DISTINCT b.RefNo, a.Goc, b.Ref_type FROM #sau a INNER JOIN #sau b ON b.Goc = a.RefNo
    SELECT h.RefNo, h.C_date, ISNULL(h.R_date, h.C_date) AS R_date, ISNULL(h.CustomerID, N'') AS CustomerID,
        ISNULL(h.CustomerName, N'') AS CustomerName, ISNULL(h.CustomerTel, N'') AS CustomerTel, ISNULL(h.CustomerEmail, N'') AS CustomerEmail,
        ISNULL(h.CustomerAdd, N'') AS CustomerAdd, CAST(ISNULL(h.Service_type, 0) AS bit) AS Service_type, h.Ref_type,
        ISNULL(h.Ref_Status, 0) AS Ref_Status, ISNULL(h.Error_Description, N'') AS Error_Description,
        CAST(ISNULL(h.tongtien, 0) AS decimal(18,2)) AS tongtien, CAST(ISNULL(h.Payment, 0) AS bit) AS Payment,
        ISNULL(h.chinhanh, N'') AS chinhanh, ISNULL(h.nhanvien1, N'') AS nhanvien1, ISNULL(h.nhanvien2, N'') AS nhanvien2,
        ISNULL(h.khohang, N'') AS khohang, ISNULL(h.E_date, h.C_date) AS E_date, CAST(ISNULL(h.look, 0) AS bit) AS look,
        CAST(ISNULL(h.huy, 0) AS bit) AS huy, ISNULL(h.Notes, N'') AS Notes, ISNULL(h.KhachHangId, N'') AS KhachHangId,
        ISNULL(d.TenDv, N'') AS TenDv, ISNULL(n.Hoten, N'') AS Hoten,
        CAST(CASE WHEN h.Ref_type <> N'IC' OR EXISTS (SELECT * FROM #sau s WHERE s.Goc = h.RefNo AND s.Ref_type = N'OS') THEN 1 ELSE 0 END AS bit) AS P2,
        CAST(CASE WHEN h.Ref_type IN (N'IS', N'OC') OR EXISTS (SELECT * FROM #sau s WHERE s.Goc = h.RefNo AND s.Ref_type = N'IS') THEN 1 ELSE 0 END AS bit) AS P3,
        CAST(CASE WHEN h.Ref_type = N'OC' OR EXISTS (SELECT * FROM #sau s WHERE s.Goc = h.RefNo
            AND s.Ref_type = CASE h.Ref_type WHEN N'OS' THEN N'IS' ELSE N'OC' END) THEN 1 ELSE 0 END AS bit) AS P4
    FROM dbo.tbbaohanh h
    LEFT JOIN dbo.Don_Vi d ON d.Madv = h.CustomerID
    LEFT JOIN dbo.Nguoi_Su_Dung n ON n.Username = h.nhanvien1
    WHERE (@date1 IS NULL OR h.C_date >= @date1) AND (@date2 IS NULL OR h.C_date < DATEADD(day, 1, @date2))
        AND (@Ref_type IS NULL OR h.Ref_type = @Ref_type) AND (ISNULL(@look, 0) = 1 OR ISNULL(h.look, 0) = 0)
    ORDER BY h.C_date, h.RefNo
END
GO
-- The send-outs to suppliers item by item: the slip's columns with the product, serial and P4 = the
-- item has come back.
IF OBJECT_ID(N'dbo.sproc_tbbaohanh2_Get') IS NOT NULL DROP PROCEDURE dbo.sproc_tbbaohanh2_Get
GO
CREATE PROCEDURE dbo.sproc_tbbaohanh2_Get @date1 datetime = NULL, @date2 datetime = NULL, @Ref_type nvarchar(10) = N'OS',
    @look bit = 0, @UserName nvarchar(30) = NULL
AS
BEGIN
    SELECT h.RefNo, h.C_date, ISNULL(h.R_date, h.C_date) AS R_date, ISNULL(h.CustomerID, N'') AS CustomerID,
        ISNULL(h.CustomerName, N'') AS CustomerName, ISNULL(h.CustomerTel, N'') AS CustomerTel, ISNULL(h.CustomerEmail, N'') AS CustomerEmail,
        ISNULL(h.CustomerAdd, N'') AS CustomerAdd, CAST(ISNULL(h.Service_type, 0) AS bit) AS Service_type, h.Ref_type,
        ISNULL(h.Error_Description, N'') AS Error_Description, CAST(ISNULL(h.tongtien, 0) AS decimal(18,2)) AS tongtien,
        ISNULL(h.nhanvien1, N'') AS nhanvien1, ISNULL(h.nhanvien2, N'') AS nhanvien2, ISNULL(h.khohang, N'') AS khohang,
        CAST(ISNULL(h.look, 0) AS bit) AS look, ISNULL(h.Notes, N'') AS Notes, ISNULL(h.KhachHangId, N'') AS KhachHangId,
        ISNULL(d.TenDv, N'') AS TenDv, ISNULL(c.masp, N'') AS masp, ISNULL(s.TenSp, N'') AS TenSp, ISNULL(c.Serial, N'') AS Serial,
        ISNULL(c.Error_code, N'') AS Error_code, ISNULL(c.CustomerName, N'') AS KhachHang,
        CAST(1 AS bit) AS P2, CAST(CASE WHEN b.ID IS NULL THEN 0 ELSE 1 END AS bit) AS P3,
        CAST(CASE WHEN b.ID IS NULL THEN 0 ELSE 1 END AS bit) AS P4
    FROM dbo.tbbaohanh h
    INNER JOIN dbo.tbbaohanhct c ON c.RefNo = h.RefNo
    LEFT JOIN dbo.tbbaohanhct b ON b.RefNo_old = c.RefNo AND b.Serial = c.Serial AND b.masp = c.masp
    LEFT JOIN dbo.Don_Vi d ON d.Madv = h.CustomerID
    LEFT JOIN dbo.San_Pham s ON s.MaSP = c.masp
    WHERE (@date1 IS NULL OR h.C_date >= @date1) AND (@date2 IS NULL OR h.C_date < DATEADD(day, 1, @date2))
        AND h.Ref_type = ISNULL(@Ref_type, N'OS') AND (ISNULL(@look, 0) = 1 OR ISNULL(h.look, 0) = 0)
    ORDER BY h.C_date, h.RefNo, c.ID
END
GO
IF OBJECT_ID(N'dbo.sproc_tbbaohanh_GetByRefNo') IS NOT NULL DROP PROCEDURE dbo.sproc_tbbaohanh_GetByRefNo
GO
CREATE PROCEDURE dbo.sproc_tbbaohanh_GetByRefNo @RefNo nvarchar(30)
AS
    SELECT RefNo, C_date, ISNULL(R_date, C_date) AS R_date, ISNULL(CustomerID, N'') AS CustomerID, ISNULL(CustomerName, N'') AS CustomerName,
        ISNULL(CustomerTel, N'') AS CustomerTel, ISNULL(CustomerEmail, N'') AS CustomerEmail, ISNULL(CustomerAdd, N'') AS CustomerAdd,
        CAST(ISNULL(Service_type, 0) AS bit) AS Service_type, Ref_type, ISNULL(Ref_Status, 0) AS Ref_Status,
        ISNULL(Error_Description, N'') AS Error_Description, CAST(ISNULL(tongtien, 0) AS decimal(18,2)) AS tongtien,
        CAST(ISNULL(Payment, 0) AS bit) AS Payment, ISNULL(chinhanh, N'') AS chinhanh, ISNULL(nhanvien1, N'') AS nhanvien1,
        ISNULL(nhanvien2, N'') AS nhanvien2, ISNULL(khohang, N'') AS khohang, ISNULL(E_date, C_date) AS E_date,
        CAST(ISNULL(look, 0) AS bit) AS look, CAST(ISNULL(huy, 0) AS bit) AS huy, ISNULL(Notes, N'') AS Notes, ISNULL(KhachHangId, N'') AS KhachHangId
    FROM dbo.tbbaohanh WHERE RefNo = @RefNo
GO
IF OBJECT_ID(N'dbo.sproc_tbbaohanh_Add') IS NOT NULL DROP PROCEDURE dbo.sproc_tbbaohanh_Add
GO
CREATE PROCEDURE dbo.sproc_tbbaohanh_Add @RefNo nvarchar(30), @C_date datetime, @R_date datetime, @CustomerID nvarchar(30),
    @CustomerName nvarchar(100), @CustomerTel nvarchar(50), @CustomerEmail nvarchar(100), @CustomerAdd nvarchar(200), @Service_type bit,
    @Ref_type nvarchar(10), @Ref_Status int, @Error_Description nvarchar(1000), @tongtien decimal(18,2), @Payment bit, @chinhanh nvarchar(30),
    @nhanvien1 nvarchar(30), @nhanvien2 nvarchar(30), @khohang nvarchar(30), @E_date datetime, @look bit, @huy bit, @Notes nvarchar(1000),
    @KhachHangId nvarchar(30) = NULL
AS
    INSERT INTO dbo.tbbaohanh (RefNo, C_date, R_date, CustomerID, CustomerName, CustomerTel, CustomerEmail, CustomerAdd, Service_type, Ref_type,
        Ref_Status, Error_Description, tongtien, Payment, chinhanh, nhanvien1, nhanvien2, khohang, E_date, look, huy, Notes, KhachHangId)
    VALUES (@RefNo, @C_date, @R_date, @CustomerID, @CustomerName, @CustomerTel, @CustomerEmail, @CustomerAdd, @Service_type, @Ref_type,
        @Ref_Status, @Error_Description, @tongtien, @Payment, @chinhanh, @nhanvien1, @nhanvien2, @khohang, @E_date, @look, @huy, @Notes, @KhachHangId)
GO
IF OBJECT_ID(N'dbo.sproc_tbbaohanh_Update') IS NOT NULL DROP PROCEDURE dbo.sproc_tbbaohanh_Update
GO
CREATE PROCEDURE dbo.sproc_tbbaohanh_Update @RefNo nvarchar(30), @C_date datetime, @R_date datetime, @CustomerID nvarchar(30),
    @CustomerName nvarchar(100), @CustomerTel nvarchar(50), @CustomerEmail nvarchar(100), @CustomerAdd nvarchar(200), @Service_type bit,
    @Ref_type nvarchar(10), @Ref_Status int, @Error_Description nvarchar(1000), @tongtien decimal(18,2), @Payment bit, @chinhanh nvarchar(30),
    @nhanvien1 nvarchar(30), @nhanvien2 nvarchar(30), @khohang nvarchar(30), @E_date datetime, @look bit, @huy bit, @Notes nvarchar(1000),
    @KhachHangId nvarchar(30) = NULL
AS
    UPDATE dbo.tbbaohanh SET C_date = @C_date, R_date = @R_date, CustomerID = @CustomerID, CustomerName = @CustomerName,
        CustomerTel = @CustomerTel, CustomerEmail = @CustomerEmail, CustomerAdd = @CustomerAdd, Service_type = @Service_type,
        Ref_type = @Ref_type, Ref_Status = @Ref_Status, Error_Description = @Error_Description, tongtien = @tongtien, Payment = @Payment,
        chinhanh = @chinhanh, nhanvien1 = @nhanvien1, nhanvien2 = @nhanvien2, khohang = @khohang, E_date = @E_date, look = @look,
        huy = @huy, Notes = @Notes, KhachHangId = @KhachHangId
    WHERE RefNo = @RefNo
GO
IF OBJECT_ID(N'dbo.sproc_tbbaohanh_Delete') IS NOT NULL DROP PROCEDURE dbo.sproc_tbbaohanh_Delete
GO
CREATE PROCEDURE dbo.sproc_tbbaohanh_Delete @RefNo nvarchar(30)
AS
    DELETE FROM dbo.tbbaohanh WHERE RefNo = @RefNo
GO
-- Next slip number: P1-P2-yymm-nnnn, e.g. BH-P1-2612-0001.
IF OBJECT_ID(N'dbo.NewRefNo') IS NOT NULL DROP PROCEDURE dbo.NewRefNo
GO
CREATE PROCEDURE dbo.NewRefNo @P1 nvarchar(10), @P2 nvarchar(10), @yymm nvarchar(10)
AS
BEGIN
    DECLARE @dau nvarchar(30), @so int
    SET @dau = @P1 + N'-' + @P2 + N'-' + @yymm + N'-'
    SELECT @so = ISNULL(MAX(CAST(SUBSTRING(RefNo, LEN(@dau) + 1, 10) AS int)), 0) + 1 FROM dbo.tbbaohanh
    WHERE RefNo LIKE @dau + N'%' AND ISNUMERIC(SUBSTRING(RefNo, LEN(@dau) + 1, 10)) = 1
    SELECT @dau + RIGHT(N'0000' + CAST(@so AS nvarchar(10)), 4) AS RefNo
END
GO
IF OBJECT_ID(N'dbo.sproc_tbbaohanhct_GetByID') IS NOT NULL DROP PROCEDURE dbo.sproc_tbbaohanhct_GetByID
GO
CREATE PROCEDURE dbo.sproc_tbbaohanhct_GetByID @ID bigint
AS
    SELECT ID, ISNULL(RefNo, N'') AS RefNo, ISNULL(masp, N'') AS masp, ISNULL(Serial, N'') AS Serial, ISNULL(Error_code, N'') AS Error_code,
        CAST(ISNULL(Repair, 0) AS bit) AS Repair, ISNULL(SerialNew, N'') AS SerialNew, CAST(ISNULL(Price, 0) AS decimal(18,2)) AS Price,
        ISNULL(RefNo_old, N'') AS RefNo_old, ISNULL(Notes, N'') AS Notes, ISNULL(CustomerName, N'') AS CustomerName
    FROM dbo.tbbaohanhct WHERE ID = @ID
GO
IF OBJECT_ID(N'dbo.sproc_tbbaohanhct_Get') IS NOT NULL DROP PROCEDURE dbo.sproc_tbbaohanhct_Get
GO
CREATE PROCEDURE dbo.sproc_tbbaohanhct_Get
AS
    SELECT ID, ISNULL(RefNo, N'') AS RefNo, ISNULL(masp, N'') AS masp, ISNULL(Serial, N'') AS Serial, ISNULL(Error_code, N'') AS Error_code,
        CAST(ISNULL(Repair, 0) AS bit) AS Repair, ISNULL(SerialNew, N'') AS SerialNew, CAST(ISNULL(Price, 0) AS decimal(18,2)) AS Price,
        ISNULL(RefNo_old, N'') AS RefNo_old, ISNULL(Notes, N'') AS Notes, ISNULL(CustomerName, N'') AS CustomerName
    FROM dbo.tbbaohanhct ORDER BY ID
GO
IF OBJECT_ID(N'dbo.sproc_tbbaohanhct_Add') IS NOT NULL DROP PROCEDURE dbo.sproc_tbbaohanhct_Add
GO
CREATE PROCEDURE dbo.sproc_tbbaohanhct_Add @ID bigint OUTPUT, @RefNo nvarchar(30), @masp nvarchar(30), @Serial nvarchar(100),
    @Error_code nvarchar(100), @Repair bit, @SerialNew nvarchar(100), @Price decimal(18,2), @RefNo_old nvarchar(30), @Notes nvarchar(1000),
    @CustomerName nvarchar(100)
AS
BEGIN
    INSERT INTO dbo.tbbaohanhct (RefNo, masp, Serial, Error_code, Repair, SerialNew, Price, RefNo_old, Notes, CustomerName)
    VALUES (@RefNo, @masp, @Serial, @Error_code, @Repair, @SerialNew, @Price, @RefNo_old, @Notes, @CustomerName)
    SET @ID = SCOPE_IDENTITY()
END
GO
IF OBJECT_ID(N'dbo.sproc_tbbaohanhct_Update') IS NOT NULL DROP PROCEDURE dbo.sproc_tbbaohanhct_Update
GO
CREATE PROCEDURE dbo.sproc_tbbaohanhct_Update @ID bigint, @RefNo nvarchar(30), @masp nvarchar(30), @Serial nvarchar(100),
    @Error_code nvarchar(100), @Repair bit, @SerialNew nvarchar(100), @Price decimal(18,2), @RefNo_old nvarchar(30), @Notes nvarchar(1000),
    @CustomerName nvarchar(100)
AS
    UPDATE dbo.tbbaohanhct SET RefNo = @RefNo, masp = @masp, Serial = @Serial, Error_code = @Error_code, Repair = @Repair,
        SerialNew = @SerialNew, Price = @Price, RefNo_old = @RefNo_old, Notes = @Notes, CustomerName = @CustomerName
    WHERE ID = @ID
GO
IF OBJECT_ID(N'dbo.sproc_tbbaohanhct_Delete') IS NOT NULL DROP PROCEDURE dbo.sproc_tbbaohanhct_Delete
GO
CREATE PROCEDURE dbo.sproc_tbbaohanhct_Delete @ID bigint
AS
    DELETE FROM dbo.tbbaohanhct WHERE ID = @ID
GO
-- The items a slip of kind @Ref_type can take, keyed by stt: IC the serials sold on issue vouchers
-- (their last sale) that are not in warranty now; OS the items received from customers and not
-- sent on, addressed to the supplier of the serial's receipt voucher (else the slip's unit); IS the
-- items at suppliers; OC the items back from suppliers or received and kept, with the customer of
-- their receipt slip. RefNo = the document the item comes from.
IF OBJECT_ID(N'dbo.proc_sanphambaohanh') IS NOT NULL DROP PROCEDURE dbo.proc_sanphambaohanh
GO
CREATE PROCEDURE dbo.proc_sanphambaohanh @Ref_type nvarchar(10), @TenNhom_TenSp bit = 0
AS
BEGIN
    CREATE TABLE #cuoi (ID bigint, RefNo nvarchar(30), masp nvarchar(30), Serial nvarchar(100), Error_code nvarchar(100), Repair bit,
        SerialNew nvarchar(100), RefNo_old nvarchar(30), Notes nvarchar(1000), CustomerName nvarchar(100), Ref_type nvarchar(10))
    INSERT INTO #cuoi SELECT c.ID, c.RefNo, c.masp, c.Serial, c.Error_code, c.Repair, c.SerialNew, c.RefNo_old, c.Notes, c.CustomerName, h.Ref_type
    FROM dbo.tbbaohanhct c INNER JOIN dbo.tbbaohanh h ON h.RefNo = c.RefNo
    WHERE ISNULL(h.huy, 0) = 0 AND c.ID = (SELECT MAX(c2.ID) FROM dbo.tbbaohanhct c2 INNER JOIN dbo.tbbaohanh h2 ON h2.RefNo = c2.RefNo
        WHERE ISNULL(h2.huy, 0) = 0 AND c2.masp = c.masp AND c2.Serial = c.Serial)
    CREATE TABLE #sp (stt nvarchar(30), masp nvarchar(30), Serial nvarchar(100), SerialNew nvarchar(100), RefNo nvarchar(30),
        CustomerName nvarchar(100), Error_code nvarchar(100), Repair bit, Notes nvarchar(1000), CustomerId nvarchar(30),
        CustomerAdd nvarchar(200), CustomerTel nvarchar(50), KhachHangId nvarchar(30))
    IF @Ref_type = N'IC'
        INSERT INTO #sp SELECT CAST(t.ID AS nvarchar(30)), t.masp, t.serial, N'', CAST(p.Sophieu AS nvarchar(30)),
            ISNULL(k.TenKh, d.TenDv), N'', 0, N'', p.Madv, ISNULL(k.Dia_chi, d.Diachi), ISNULL(k.Tel, d.Tel), p.Makh
        FROM dbo.tbserial t
        INNER JOIN dbo.Phieu_Xuat_Nhap p ON p.IDPhieuXN = t.idphieuxn
        LEFT JOIN dbo.Don_Vi d ON d.Madv = p.Madv
        LEFT JOIN dbo.Khach_Hang k ON k.MaKh = p.Makh
        WHERE t.b_loai = 0 AND ISNULL(t.b_huy, 0) = 0 AND ISNULL(t.serial, N'') <> N'' AND p.Loaiphieu = 0 AND ISNULL(p.Huy, 0) = 0
            AND t.ID = (SELECT MAX(t2.ID) FROM dbo.tbserial t2 INNER JOIN dbo.Phieu_Xuat_Nhap p2 ON p2.IDPhieuXN = t2.idphieuxn
                WHERE t2.serial = t.serial AND t2.masp = t.masp AND t2.b_loai = 0 AND ISNULL(t2.b_huy, 0) = 0 AND p2.Loaiphieu = 0 AND ISNULL(p2.Huy, 0) = 0)
            AND NOT EXISTS (SELECT * FROM #cuoi c WHERE c.masp = t.masp AND c.Serial = t.serial AND c.Ref_type <> N'OC')
    IF @Ref_type = N'OS'
        INSERT INTO #sp SELECT CAST(c.ID AS nvarchar(30)), c.masp, c.Serial, c.SerialNew, c.RefNo, c.CustomerName, c.Error_code, c.Repair,
            c.Notes, ISNULL(p.Madv, h.CustomerID), ISNULL(d.Diachi, h.CustomerAdd), ISNULL(d.Tel, h.CustomerTel), ISNULL(p.Makh, h.KhachHangId)
        FROM #cuoi c
        INNER JOIN dbo.tbbaohanh h ON h.RefNo = c.RefNo
        LEFT JOIN dbo.Phieu_Xuat_Nhap p ON p.IDPhieuXN = (SELECT MAX(t.idphieuxn) FROM dbo.tbserial t INNER JOIN dbo.Phieu_Xuat_Nhap p2
            ON p2.IDPhieuXN = t.idphieuxn WHERE t.serial = c.Serial AND t.masp = c.masp AND t.b_loai = 1 AND p2.Loaiphieu = 1 AND ISNULL(p2.Huy, 0) = 0)
        LEFT JOIN dbo.Don_Vi d ON d.Madv = p.Madv
        WHERE c.Ref_type = N'IC'
    IF @Ref_type = N'IS'
        INSERT INTO #sp SELECT CAST(c.ID AS nvarchar(30)), c.masp, c.Serial, c.SerialNew, c.RefNo, c.CustomerName, c.Error_code, c.Repair,
            c.Notes, h.CustomerID, h.CustomerAdd, h.CustomerTel, h.KhachHangId
        FROM #cuoi c INNER JOIN dbo.tbbaohanh h ON h.RefNo = c.RefNo
        WHERE c.Ref_type = N'OS'
    IF @Ref_type = N'OC'
        INSERT INTO #sp SELECT CAST(c.ID AS nvarchar(30)), c.masp, c.Serial, c.SerialNew, c.RefNo, c.CustomerName, c.Error_code, c.Repair,
            c.Notes, h.CustomerID, h.CustomerAdd, h.CustomerTel, h.KhachHangId
        FROM #cuoi c
        LEFT JOIN dbo.tbbaohanhct a ON c.Ref_type = N'IS' AND a.RefNo = c.RefNo_old AND a.masp = c.masp AND a.Serial = c.Serial
        INNER JOIN dbo.tbbaohanh h ON h.RefNo = CASE WHEN c.Ref_type = N'IC' THEN c.RefNo ELSE a.RefNo_old END
        WHERE c.Ref_type IN (N'IC', N'IS')
    SELECT x.stt, x.masp, ISNULL(s.Mahanghoa, x.masp) AS mahanghoa, x.sanpham, x.Serial, ISNULL(x.SerialNew, N'') AS SerialNew,
        ISNULL(x.RefNo, N'') AS RefNo, ISNULL(x.CustomerName, N'') AS CustomerName, ISNULL(x.Error_code, N'') AS Error_code,
        CAST(ISNULL(x.Repair, 0) AS bit) AS Repair, ISNULL(x.Notes, N'') AS Notes, ISNULL(x.CustomerId, N'') AS CustomerId,
        ISNULL(x.CustomerAdd, N'') AS CustomerAdd, ISNULL(x.CustomerTel, N'') AS CustomerTel, ISNULL(x.KhachHangId, N'') AS KhachHangId,
        dbo.fLocDauTiengViet(x.sanpham) AS tensp_vn
    FROM (SELECT p.*, CASE WHEN @TenNhom_TenSp = 1 THEN ISNULL(n.TenNhom + N' ', N'') ELSE N'' END + ISNULL(s.TenSp, p.masp) AS sanpham
          FROM #sp p LEFT JOIN dbo.San_Pham s ON s.MaSP = p.masp LEFT JOIN dbo.Nhom_Sp n ON n.MaNhom = s.Manhom) x
    LEFT JOIN dbo.San_Pham s ON s.MaSP = x.masp
    ORDER BY x.sanpham, x.Serial
END
GO
-- KhachhangUI's quick add: the next numeric code, blank address / phone as the DA sends them.
IF OBJECT_ID(N'dbo.sproc_Khach_Hang_Add') IS NOT NULL DROP PROCEDURE dbo.sproc_Khach_Hang_Add
GO
CREATE PROCEDURE dbo.sproc_Khach_Hang_Add @Makh nvarchar(30) OUTPUT, @TenKh nvarchar(50), @Dia_chi nvarchar(200), @Madv nvarchar(50), @Tel nvarchar(30)
AS
BEGIN
    SELECT @Makh = CAST(ISNULL(MAX(CAST(MaKh AS bigint)), 0) + 1 AS nvarchar(30)) FROM dbo.Khach_Hang
    WHERE ISNUMERIC(MaKh) = 1 AND MaKh NOT LIKE N'%[^0-9]%'
    INSERT INTO dbo.Khach_Hang (MaKh, TenKh, Dia_chi, Madv, Tel) VALUES (@Makh, @TenKh, @Dia_chi, @Madv, @Tel)
END
GO
IF OBJECT_ID(N'dbo.sproc_Catalog_Job_Get') IS NOT NULL DROP PROCEDURE dbo.sproc_Catalog_Job_Get
GO
CREATE PROCEDURE dbo.sproc_Catalog_Job_Get
AS
    SELECT JobID, ISNULL(JobName, N'') AS JobName, ISNULL(Job_Time, 0) AS Job_Time, Job_Type,
        CAST(ISNULL(Job_Cost, 0) AS decimal(18,2)) AS Job_Cost, CAST(ISNULL(Job_Fee, 0) AS decimal(18,2)) AS Job_Fee, Notes
    FROM dbo.Catalog_Job ORDER BY JobID
GO
IF OBJECT_ID(N'dbo.sproc_Catalog_Job_GetByJobID') IS NOT NULL DROP PROCEDURE dbo.sproc_Catalog_Job_GetByJobID
GO
CREATE PROCEDURE dbo.sproc_Catalog_Job_GetByJobID @JobID nvarchar(30)
AS
    SELECT JobID, ISNULL(JobName, N'') AS JobName, ISNULL(Job_Time, 0) AS Job_Time, Job_Type,
        CAST(ISNULL(Job_Cost, 0) AS decimal(18,2)) AS Job_Cost, CAST(ISNULL(Job_Fee, 0) AS decimal(18,2)) AS Job_Fee, Notes
    FROM dbo.Catalog_Job WHERE JobID = @JobID
GO
IF OBJECT_ID(N'dbo.sproc_Catalog_Job_Add') IS NOT NULL DROP PROCEDURE dbo.sproc_Catalog_Job_Add
GO
CREATE PROCEDURE dbo.sproc_Catalog_Job_Add @JobID nvarchar(30), @JobName nvarchar(100), @Job_Time int, @Job_Type nvarchar(30),
    @Job_Cost decimal(18,2), @Job_Fee decimal(18,2), @Notes nvarchar(500)
AS
    INSERT INTO dbo.Catalog_Job (JobID, JobName, Job_Time, Job_Type, Job_Cost, Job_Fee, Notes)
    VALUES (@JobID, @JobName, @Job_Time, @Job_Type, @Job_Cost, @Job_Fee, @Notes)
GO
IF OBJECT_ID(N'dbo.sproc_Catalog_Job_Update') IS NOT NULL DROP PROCEDURE dbo.sproc_Catalog_Job_Update
GO
CREATE PROCEDURE dbo.sproc_Catalog_Job_Update @JobID nvarchar(30), @JobName nvarchar(100), @Job_Time int, @Job_Type nvarchar(30),
    @Job_Cost decimal(18,2), @Job_Fee decimal(18,2), @Notes nvarchar(500)
AS
    UPDATE dbo.Catalog_Job SET JobName = @JobName, Job_Time = @Job_Time, Job_Type = @Job_Type, Job_Cost = @Job_Cost,
        Job_Fee = @Job_Fee, Notes = @Notes
    WHERE JobID = @JobID
GO
IF OBJECT_ID(N'dbo.sproc_Catalog_Job_Delete') IS NOT NULL DROP PROCEDURE dbo.sproc_Catalog_Job_Delete
GO
CREATE PROCEDURE dbo.sproc_Catalog_Job_Delete @JobID nvarchar(30)
AS
    DELETE FROM dbo.Catalog_Job WHERE JobID = @JobID
GO
-- frm_BHthongtinsanpham: for every sale voucher and warranty slip holding the serial (part of it;
-- '' = any), filtered by unit name, contact name and phone (parts), a heading row (masp '': the
-- document, what happened to the item, the unit and contact) then its items; sale items carry the
-- warranty months of the product and the date the warranty ends.
IF OBJECT_ID(N'dbo.sp_thongtin_serial') IS NOT NULL DROP PROCEDURE dbo.sp_thongtin_serial
GO
CREATE PROCEDURE dbo.sp_thongtin_serial @serial nvarchar(100) = N'', @donvi nvarchar(100) = N'', @khachhang nvarchar(100) = N'',
    @tel_dv nvarchar(50) = N''
AS
BEGIN
    CREATE TABLE #dong (Sophieu nvarchar(30), ngay datetime, masp nvarchar(30), tensp nvarchar(200), tendv nvarchar(100), tenkh nvarchar(100),
        DiaChi nvarchar(200), Tel nvarchar(50), serial nvarchar(100), serialnew nvarchar(100), thoihan int, Ngay2 datetime,
        k1 int, k2 bigint, k3 int)
    INSERT INTO #dong SELECT CAST(p.Sophieu AS nvarchar(30)), p.Ngay, ISNULL(t.masp, N''), ISNULL(s.TenSp, N''), ISNULL(d.TenDv, N''),
        ISNULL(k.TenKh, N''), ISNULL(k.Dia_chi, d.Diachi), ISNULL(k.Tel, d.Tel), t.serial, N'', b.Thoihan,
        DATEADD(month, ISNULL(b.Thoihan, 0), p.Ngay), 0, p.IDPhieuXN, 1
    FROM dbo.tbserial t
    INNER JOIN dbo.Phieu_Xuat_Nhap p ON p.IDPhieuXN = t.idphieuxn
    LEFT JOIN dbo.Don_Vi d ON d.Madv = p.Madv
    LEFT JOIN dbo.Khach_Hang k ON k.MaKh = p.Makh
    LEFT JOIN dbo.San_Pham s ON s.MaSP = t.masp
    LEFT JOIN dbo.Bao_hanh b ON b.MaBH = s.BH
    WHERE t.b_loai = 0 AND ISNULL(t.b_huy, 0) = 0 AND p.Loaiphieu = 0 AND ISNULL(p.Huy, 0) = 0
        AND t.serial LIKE N'%' + ISNULL(@serial, N'') + N'%'
    INSERT INTO #dong SELECT h.RefNo, h.C_date, ISNULL(c.masp, N''), ISNULL(s.TenSp, N''), ISNULL(d.TenDv, N''), ISNULL(h.CustomerName, N''),
        h.CustomerAdd, h.CustomerTel, c.Serial, c.SerialNew, NULL, NULL,
        CASE h.Ref_type WHEN N'IC' THEN 1 WHEN N'OS' THEN 2 WHEN N'IS' THEN 3 ELSE 4 END, c.ID, 1
    FROM dbo.tbbaohanhct c
    INNER JOIN dbo.tbbaohanh h ON h.RefNo = c.RefNo
    LEFT JOIN dbo.Don_Vi d ON d.Madv = h.CustomerID
    LEFT JOIN dbo.San_Pham s ON s.MaSP = c.masp
    WHERE ISNULL(h.huy, 0) = 0 AND (c.Serial LIKE N'%' + ISNULL(@serial, N'') + N'%' OR c.SerialNew LIKE N'%' + ISNULL(@serial, N'') + N'%')
    DELETE FROM #dong WHERE tendv NOT LIKE N'%' + ISNULL(@donvi, N'') + N'%' OR tenkh NOT LIKE N'%' + ISNULL(@khachhang, N'') + N'%'
        OR ISNULL(Tel, N'') NOT LIKE N'%' + ISNULL(@tel_dv, N'') + N'%'
    INSERT INTO #dong SELECT Sophieu, ngay, N'',
        CASE k1 WHEN 0 THEN N'Bán cho khách hàng' WHEN 1 THEN N'Nhận bảo hành của khách hàng: hàng ở công ty'
            WHEN 2 THEN N'Gửi bảo hành nhà cung cấp: hàng ở nhà cung cấp' WHEN 3 THEN N'Nhận lại từ nhà cung cấp: hàng ở kho bảo hành chờ trả khách'
            ELSE N'Trả bảo hành cho khách hàng: đã giao lại khách' END,
        tendv, tenkh, DiaChi, Tel, N'', N'', NULL, NULL, k1, MIN(k2), 0
    FROM #dong GROUP BY Sophieu, ngay, k1, tendv, tenkh, DiaChi, Tel
    SELECT Sophieu, ngay, masp, tensp, tendv, tenkh, DiaChi, Tel, serial, serialnew, thoihan, Ngay2
    FROM #dong ORDER BY ngay, k1, Sophieu, k3, k2
END
GO

-- Stock and cash vouchers
-- Voucher types, payment terms, VAT codes and cash categories that frmPhieuXN picks by code.
IF NOT EXISTS (SELECT * FROM dbo.DM_Xuat_Nhap WHERE MaXN = N'TC')
    INSERT INTO dbo.DM_Xuat_Nhap (MaXN, TenLoai, Loai, Tinhgiamoi) VALUES (N'TC', N'Nhập hàng trả chậm', 1, 1)
IF NOT EXISTS (SELECT * FROM dbo.DM_Xuat_Nhap WHERE MaXN = N'TN')
    INSERT INTO dbo.DM_Xuat_Nhap (MaXN, TenLoai, Loai, Tinhgiamoi) VALUES (N'TN', N'Nhập hàng trả ngay', 1, 1)
IF NOT EXISTS (SELECT * FROM dbo.DM_Xuat_Nhap WHERE MaXN = N'NL')
    INSERT INTO dbo.DM_Xuat_Nhap (MaXN, TenLoai, Loai, Tinhgiamoi) VALUES (N'NL', N'Nhập hàng trả lại', 1, 0)
IF NOT EXISTS (SELECT * FROM dbo.DM_Xuat_Nhap WHERE MaXN = N'NNB')
    INSERT INTO dbo.DM_Xuat_Nhap (MaXN, TenLoai, Loai, Tinhgiamoi) VALUES (N'NNB', N'Nhập nội bộ', 1, 0)
IF NOT EXISTS (SELECT * FROM dbo.DM_Xuat_Nhap WHERE MaXN = N'TTC')
    INSERT INTO dbo.DM_Xuat_Nhap (MaXN, TenLoai, Loai, Tinhgiamoi) VALUES (N'TTC', N'Xuất bán trả chậm', 0, 0)
IF NOT EXISTS (SELECT * FROM dbo.DM_Xuat_Nhap WHERE MaXN = N'TTN')
    INSERT INTO dbo.DM_Xuat_Nhap (MaXN, TenLoai, Loai, Tinhgiamoi) VALUES (N'TTN', N'Xuất bán trả ngay', 0, 0)
IF NOT EXISTS (SELECT * FROM dbo.DM_Xuat_Nhap WHERE MaXN = N'XBL')
    INSERT INTO dbo.DM_Xuat_Nhap (MaXN, TenLoai, Loai, Tinhgiamoi) VALUES (N'XBL', N'Xuất bán lẻ', 0, 0)
IF NOT EXISTS (SELECT * FROM dbo.DM_Xuat_Nhap WHERE MaXN = N'XNB')
    INSERT INTO dbo.DM_Xuat_Nhap (MaXN, TenLoai, Loai, Tinhgiamoi) VALUES (N'XNB', N'Xuất nội bộ', 0, 0)
IF NOT EXISTS (SELECT * FROM dbo.Thoi_gian_TT WHERE Ma = N'00')
    INSERT INTO dbo.Thoi_gian_TT (Ma, Songay) VALUES (N'00', 0)
IF NOT EXISTS (SELECT * FROM dbo.Thoi_gian_TT WHERE Ma = N'07')
    INSERT INTO dbo.Thoi_gian_TT (Ma, Songay) VALUES (N'07', 7)
IF NOT EXISTS (SELECT * FROM dbo.Thoi_gian_TT WHERE Ma = N'30')
    INSERT INTO dbo.Thoi_gian_TT (Ma, Songay) VALUES (N'30', 30)
IF NOT EXISTS (SELECT * FROM dbo.TB_THUEVAT WHERE MAVAT = N'0')
    INSERT INTO dbo.TB_THUEVAT (MAVAT, TENVAT, PHANTRAM) VALUES (N'0', N'Không thuế', 0)
IF NOT EXISTS (SELECT * FROM dbo.TB_THUEVAT WHERE MAVAT = N'10')
    INSERT INTO dbo.TB_THUEVAT (MAVAT, TENVAT, PHANTRAM) VALUES (N'10', N'VAT 10%', 10)
IF NOT EXISTS (SELECT * FROM dbo.DM_Thu_Chi WHERE MaTC = N'2TPX')
    INSERT INTO dbo.DM_Thu_Chi (MaTC, TenLoaiTC, Loai, Congno, BH) VALUES (N'2TPX', N'Thu tiền bán hàng', 1, 1, 0)
IF NOT EXISTS (SELECT * FROM dbo.DM_Thu_Chi WHERE MaTC = N'2CPN')
    INSERT INTO dbo.DM_Thu_Chi (MaTC, TenLoaiTC, Loai, Congno, BH) VALUES (N'2CPN', N'Chi tiền mua hàng', 0, 1, 0)
GO
IF OBJECT_ID(N'dbo.fn_TonKho', N'FN') IS NOT NULL DROP FUNCTION dbo.fn_TonKho
GO
-- Stock of a product in a warehouse at the end of the day @ngay: Ton_kho.Toncuoi (now) less what the
-- vouchers and assembly slips of later days brought in, plus what they took out.
CREATE FUNCTION dbo.fn_TonKho (@makho nvarchar(30), @masp nvarchar(30), @ngay datetime)
RETURNS float
AS
BEGIN
    DECLARE @sau datetime, @ton float
    SET @sau = DATEADD(day, 1, CAST(CONVERT(char(10), @ngay, 101) AS datetime))
    SELECT @ton = ISNULL(MAX(Toncuoi), 0) FROM dbo.Ton_kho WHERE Makho = @makho AND Masp = @masp
    SELECT @ton = @ton - ISNULL(SUM(CASE WHEN p.Loaiphieu = 1 THEN c.Soluong ELSE -c.Soluong END), 0)
    FROM dbo.Chi_tiet_PXN c INNER JOIN dbo.Phieu_Xuat_Nhap p ON p.IDPhieuXN = c.IDSophieu
    WHERE p.Makho = @makho AND c.Masp = @masp AND ISNULL(p.Huy, 0) = 0 AND p.Ngay >= @sau
    SELECT @ton = @ton - ISNULL(SUM(Nhap - Xuat), 0) FROM dbo.v_TonKho_LapRap WHERE Makho = @makho AND Masp = @masp AND Ngay >= @sau
    RETURN @ton
END
GO
IF OBJECT_ID(N'dbo.sp_TinhTonKho_Sp') IS NOT NULL DROP PROCEDURE dbo.sp_TinhTonKho_Sp
GO
-- Ton_kho of one product in one warehouse from its opening stock (Ton_KhoBackUp.Toncuoi, as the
-- opening stock screen and Tonkhocuoiky keep it), the lines of the vouchers not cancelled and the
-- completed assembly slips not cancelled (one product in, its components out):
-- Tondau = opening stock, Nhap = received, Xuat = issued, Toncuoi = Tondau + Nhap - Xuat.
CREATE PROCEDURE dbo.sp_TinhTonKho_Sp @makho nvarchar(30), @masp nvarchar(30)
AS
BEGIN
    DECLARE @dau float, @nhap float, @xuat float
    SELECT @dau = ISNULL(SUM(Toncuoi), 0) FROM dbo.Ton_KhoBackUp WHERE Makho = @makho AND Masp = @masp
    IF NOT EXISTS (SELECT * FROM dbo.Ton_kho WHERE Makho = @makho AND Masp = @masp)
        INSERT INTO dbo.Ton_kho (Makho, Masp, Tondau, Nhap, Xuat, Toncuoi, Dongia, VAT) VALUES (@makho, @masp, 0, 0, 0, 0, 0, 0)
    SELECT @nhap = ISNULL(SUM(CASE WHEN p.Loaiphieu = 1 THEN c.Soluong ELSE 0 END), 0),
           @xuat = ISNULL(SUM(CASE WHEN p.Loaiphieu = 0 THEN c.Soluong ELSE 0 END), 0)
    FROM dbo.Chi_tiet_PXN c INNER JOIN dbo.Phieu_Xuat_Nhap p ON p.IDPhieuXN = c.IDSophieu
    WHERE p.Makho = @makho AND c.Masp = @masp AND ISNULL(p.Huy, 0) = 0
    SELECT @nhap = @nhap + ISNULL(SUM(Nhap), 0), @xuat = @xuat + ISNULL(SUM(Xuat), 0) FROM dbo.v_TonKho_LapRap WHERE Makho = @makho AND Masp = @masp
    UPDATE dbo.Ton_kho SET Tondau = @dau, Nhap = @nhap, Xuat = @xuat, Toncuoi = @dau + @nhap - @xuat
    WHERE Makho = @makho AND Masp = @masp
END
GO
IF OBJECT_ID(N'dbo.sp_TinhTonKho_DS') IS NOT NULL DROP PROCEDURE dbo.sp_TinhTonKho_DS
GO
-- Ton_kho of each (Makho, Masp) pair in the caller's temp table #TonKho, the stock triggers' pairs.
CREATE PROCEDURE dbo.sp_TinhTonKho_DS
AS
BEGIN
    DECLARE @makho nvarchar(30), @masp nvarchar(30)
    DECLARE CurTonKho CURSOR LOCAL FOR SELECT DISTINCT Makho, Masp FROM #TonKho WHERE Makho IS NOT NULL AND Masp IS NOT NULL
    OPEN CurTonKho
    FETCH NEXT FROM CurTonKho INTO @makho, @masp
    WHILE @@FETCH_STATUS = 0
    BEGIN
        EXEC dbo.sp_TinhTonKho_Sp @makho, @masp
        FETCH NEXT FROM CurTonKho INTO @makho, @masp
    END
    CLOSE CurTonKho
    DEALLOCATE CurTonKho
END
GO
IF OBJECT_ID(N'dbo.tg_TonKho_ChiTietPXN', N'TR') IS NOT NULL DROP TRIGGER dbo.tg_TonKho_ChiTietPXN
GO
-- A voucher line added, changed or removed changes the stock of its product in its voucher's warehouse.
CREATE TRIGGER dbo.tg_TonKho_ChiTietPXN ON dbo.Chi_tiet_PXN FOR INSERT, UPDATE, DELETE
AS
BEGIN
    SELECT p.Makho, l.Masp INTO #TonKho FROM (SELECT IDSophieu, Masp FROM inserted UNION SELECT IDSophieu, Masp FROM deleted) l
        INNER JOIN dbo.Phieu_Xuat_Nhap p ON p.IDPhieuXN = l.IDSophieu
    EXEC dbo.sp_TinhTonKho_DS
END
GO
IF OBJECT_ID(N'dbo.tg_TonKho_PhieuXN', N'TR') IS NOT NULL DROP TRIGGER dbo.tg_TonKho_PhieuXN
GO
-- A voucher cancelled (Huy) or restored, or moved to another warehouse, changes the stock of its lines.
CREATE TRIGGER dbo.tg_TonKho_PhieuXN ON dbo.Phieu_Xuat_Nhap FOR UPDATE
AS
BEGIN
    SELECT v.Makho, c.Masp INTO #TonKho FROM (SELECT IDPhieuXN, Makho FROM inserted UNION SELECT IDPhieuXN, Makho FROM deleted) v
        INNER JOIN dbo.Chi_tiet_PXN c ON c.IDSophieu = v.IDPhieuXN
    EXEC dbo.sp_TinhTonKho_DS
END
GO
IF OBJECT_ID(N'dbo.tg_TonKho_BackUp', N'TR') IS NOT NULL DROP TRIGGER dbo.tg_TonKho_BackUp
GO
-- The opening stock set (the opening stock screen, the product screen) or added (a new product or
-- warehouse) changes the stock. Not on delete: the callers delete the Ton_kho row themselves.
CREATE TRIGGER dbo.tg_TonKho_BackUp ON dbo.Ton_KhoBackUp FOR INSERT, UPDATE
AS
BEGIN
    SELECT Makho, Masp INTO #TonKho FROM inserted
    EXEC dbo.sp_TinhTonKho_DS
END
GO
IF OBJECT_ID(N'dbo.sp_Loadsp') IS NOT NULL DROP PROCEDURE dbo.sp_Loadsp
GO
-- Products for the lines of a voucher, with the purchase price and the stock of @makho at @ngay.
CREATE PROCEDURE dbo.sp_Loadsp @ngay datetime, @makho nvarchar(30)
AS
SELECT s.MaSP AS masp, s.TenSp AS tensp, dbo.fLocDauTiengViet(s.TenSp) AS tensp_vn, s.Mahanghoa, s.DonVT AS Donvt,
       ISNULL((SELECT MAX(t.Dongia) FROM dbo.Ton_kho t WHERE t.Makho = @makho AND t.Masp = s.MaSP), 0) AS gianhap,
       dbo.fn_TonKho(@makho, s.MaSP, @ngay) AS toncuoi
FROM dbo.San_Pham s
ORDER BY s.TenSp
GO
IF OBJECT_ID(N'dbo.sp_LoadspN') IS NOT NULL DROP PROCEDURE dbo.sp_LoadspN
GO
-- As sp_Loadsp for a new voucher: products not marked finished.
CREATE PROCEDURE dbo.sp_LoadspN @ngay datetime, @makho nvarchar(30)
AS
SELECT s.MaSP AS masp, s.TenSp AS tensp, dbo.fLocDauTiengViet(s.TenSp) AS tensp_vn, s.Mahanghoa, s.DonVT AS Donvt,
       ISNULL((SELECT MAX(t.Dongia) FROM dbo.Ton_kho t WHERE t.Makho = @makho AND t.Masp = s.MaSP), 0) AS gianhap,
       dbo.fn_TonKho(@makho, s.MaSP, @ngay) AS toncuoi
FROM dbo.San_Pham s WHERE ISNULL(s.finish, 0) = 0
ORDER BY s.TenSp
GO
IF OBJECT_ID(N'dbo.sp_LoadspX') IS NOT NULL DROP PROCEDURE dbo.sp_LoadspX
GO
-- As sp_LoadspN, only the products in stock (option "Hàng tồn kho > 0").
CREATE PROCEDURE dbo.sp_LoadspX @ngay datetime, @makho nvarchar(30)
AS
SELECT s.MaSP AS masp, s.TenSp AS tensp, dbo.fLocDauTiengViet(s.TenSp) AS tensp_vn, s.Mahanghoa, s.DonVT AS Donvt,
       ISNULL((SELECT MAX(t.Dongia) FROM dbo.Ton_kho t WHERE t.Makho = @makho AND t.Masp = s.MaSP), 0) AS gianhap,
       dbo.fn_TonKho(@makho, s.MaSP, @ngay) AS toncuoi
FROM dbo.San_Pham s WHERE ISNULL(s.finish, 0) = 0 AND dbo.fn_TonKho(@makho, s.MaSP, @ngay) > 0
ORDER BY s.TenSp
GO
IF OBJECT_ID(N'dbo.sp_Loadsp_mv') IS NOT NULL DROP PROCEDURE dbo.sp_Loadsp_mv
GO
-- The product of a barcode (@mv without its leading zeros), with its stock.
CREATE PROCEDURE dbo.sp_Loadsp_mv @ngay datetime, @makho nvarchar(30), @mv nvarchar(50)
AS
SELECT s.MaSP AS Masp, s.TenSp AS Tensp, dbo.fn_TonKho(@makho, s.MaSP, @ngay) AS toncuoi
FROM dbo.San_Pham s WHERE s.Mavach = @mv OR s.Barcode = @mv
GO
IF OBJECT_ID(N'dbo.sp_LoadspN_mv') IS NOT NULL DROP PROCEDURE dbo.sp_LoadspN_mv
GO
CREATE PROCEDURE dbo.sp_LoadspN_mv @ngay datetime, @makho nvarchar(30), @mv nvarchar(50)
AS
SELECT s.MaSP AS Masp, s.TenSp AS Tensp, dbo.fn_TonKho(@makho, s.MaSP, @ngay) AS toncuoi
FROM dbo.San_Pham s WHERE (s.Mavach = @mv OR s.Barcode = @mv) AND ISNULL(s.finish, 0) = 0
GO
IF OBJECT_ID(N'dbo.sp_LoadspX_mv') IS NOT NULL DROP PROCEDURE dbo.sp_LoadspX_mv
GO
CREATE PROCEDURE dbo.sp_LoadspX_mv @ngay datetime, @makho nvarchar(30), @mv nvarchar(50)
AS
SELECT s.MaSP AS Masp, s.TenSp AS Tensp, dbo.fn_TonKho(@makho, s.MaSP, @ngay) AS toncuoi
FROM dbo.San_Pham s WHERE (s.Mavach = @mv OR s.Barcode = @mv) AND ISNULL(s.finish, 0) = 0 AND dbo.fn_TonKho(@makho, s.MaSP, @ngay) > 0
GO
IF OBJECT_ID(N'dbo.sp_checktonkho') IS NOT NULL DROP PROCEDURE dbo.sp_checktonkho
GO
-- The stock of one product in a warehouse at @ngay; no row when the warehouse has never held it.
CREATE PROCEDURE dbo.sp_checktonkho @ngay datetime, @makho nvarchar(30), @masp nvarchar(30)
AS
SELECT @masp AS Masp, dbo.fn_TonKho(@makho, @masp, @ngay) AS Toncuoi
WHERE EXISTS (SELECT * FROM dbo.Ton_kho WHERE Makho = @makho AND Masp = @masp)
GO
IF OBJECT_ID(N'dbo.fn_Dongia', N'FN') IS NOT NULL DROP FUNCTION dbo.fn_Dongia
GO
-- Proposed price of a receipt line: the price of the product on the last receipt into @makho up to
-- voucher @ID and day @ngay, else the cost of Ton_kho.
CREATE FUNCTION dbo.fn_Dongia (@masp nvarchar(30), @ngay datetime, @makho nvarchar(30), @ID bigint)
RETURNS float
AS
BEGIN
    DECLARE @gia float
    SELECT TOP 1 @gia = c.Dongia FROM dbo.Chi_tiet_PXN c INNER JOIN dbo.Phieu_Xuat_Nhap p ON p.IDPhieuXN = c.IDSophieu
    WHERE c.Masp = @masp AND p.Makho = @makho AND p.Loaiphieu = 1 AND ISNULL(p.Huy, 0) = 0 AND p.IDPhieuXN <= @ID
      AND p.Ngay < DATEADD(day, 1, @ngay) AND ISNULL(c.KhuyenMai, 0) = 0
    ORDER BY p.IDPhieuXN DESC
    IF @gia IS NULL SELECT @gia = ISNULL(MAX(Dongia), 0) FROM dbo.Ton_kho WHERE Masp = @masp AND Makho = @makho
    RETURN ISNULL(@gia, 0)
END
GO
IF OBJECT_ID(N'dbo.fn_Dongia_trungbinh', N'FN') IS NOT NULL DROP FUNCTION dbo.fn_Dongia_trungbinh
GO
-- Average purchase price of a product in @makho over the receipts from @tungay to @denngay (the profit
-- view of a voucher), else the cost of Ton_kho; @ID is the voucher viewed.
CREATE FUNCTION dbo.fn_Dongia_trungbinh (@masp nvarchar(30), @tungay datetime, @denngay datetime, @makho nvarchar(30), @ID bigint)
RETURNS float
AS
BEGIN
    DECLARE @gia float
    SELECT @gia = SUM(c.Soluong * c.Dongia) / NULLIF(SUM(c.Soluong), 0)
    FROM dbo.Chi_tiet_PXN c INNER JOIN dbo.Phieu_Xuat_Nhap p ON p.IDPhieuXN = c.IDSophieu
    WHERE c.Masp = @masp AND p.Makho = @makho AND p.Loaiphieu = 1 AND ISNULL(p.Huy, 0) = 0 AND ISNULL(c.KhuyenMai, 0) = 0
      AND p.Ngay BETWEEN @tungay AND @denngay AND p.IDPhieuXN <> @ID
    IF @gia IS NULL SELECT @gia = ISNULL(MAX(Dongia), 0) FROM dbo.Ton_kho WHERE Masp = @masp AND Makho = @makho
    RETURN ISNULL(@gia, 0)
END
GO
IF OBJECT_ID(N'dbo.sp_NhapSerial') IS NOT NULL DROP PROCEDURE dbo.sp_NhapSerial
GO
-- A receipt line without serials yet: one blank serial row per unit received.
CREATE PROCEDURE dbo.sp_NhapSerial @IDsophieu bigint, @ma nvarchar(30)
AS
BEGIN
    DECLARE @sl int, @i int
    DECLARE @t TABLE (ID int, masp nvarchar(30), tensp nvarchar(50), serial nvarchar(100), chon bit)
    SELECT @sl = ISNULL(SUM(Soluong), 0) FROM dbo.Chi_tiet_PXN WHERE IDSophieu = @IDsophieu AND Masp = @ma
    SET @i = 0
    WHILE @i < @sl
    BEGIN
        INSERT INTO @t (ID, masp, tensp, serial, chon) SELECT 0, MaSP, TenSp, N'', 0 FROM dbo.San_Pham WHERE MaSP = @ma
        SET @i = @i + 1
    END
    SELECT ID, masp, tensp, serial, chon FROM @t
END
GO
IF OBJECT_ID(N'dbo.sp_XuatSerial') IS NOT NULL DROP PROCEDURE dbo.sp_XuatSerial
GO
-- Serials of a product received and not yet issued, to tick for an issue line.
CREATE PROCEDURE dbo.sp_XuatSerial @IDsophieu bigint, @ma nvarchar(30)
AS
SELECT t.ID, t.masp, s.TenSp AS tensp, t.serial, CAST(0 AS bit) AS chon
FROM dbo.tbserial t INNER JOIN dbo.San_Pham s ON s.MaSP = t.masp
WHERE t.masp = @ma AND t.b_loai = 1 AND ISNULL(t.b_tt, 0) = 0 AND ISNULL(t.b_huy, 0) = 0
GO

-- Stock reports, debts and sales analysis. Figures from the vouchers: Phieu_Xuat_Nhap
-- (Loaiphieu 1 receipt / 0 issue, Huy 1 cancelled, Quydoi = settlement), its lines Chi_tiet_PXN
-- (Thanhtien = Soluong*Dongia before the Trietkhau % discount, Giathanh = unit cost), Phieu_Thu_Chi (Loaiphieu
-- 1 receipt / 0 payment; debts count the types of DM_Thu_Chi with Congno=1 and not BH) and No_Ban_Dau.
-- A date range covers both whole days; an empty code filters nothing.
IF OBJECT_ID(N'dbo.Pro_ThongkeNHAP_hang_Donvi') IS NOT NULL DROP PROCEDURE dbo.Pro_ThongkeNHAP_hang_Donvi
GO
CREATE PROCEDURE dbo.Pro_ThongkeNHAP_hang_Donvi @Ngay1 datetime, @Ngay2 datetime, @Donvi nvarchar(30) = '', @TenNhom_TenSp bit = 0
AS
SELECT c.Masp AS MaSp, s.Mahanghoa, CASE WHEN @TenNhom_TenSp = 1 THEN ISNULL(n.TenNhom + ' ', '') + s.TenSp ELSE s.TenSp END AS Sanpham,
    s.DonVT AS DVT, SUM(c.Soluong) AS Soluong, SUM(c.Soluong * c.Dongia) AS Thanhtien,
    SUM(c.Soluong * c.Dongia * ISNULL(c.Trietkhau, 0) / 100) AS Chietkhau, SUM(c.Thanhtien * (100 - ISNULL(c.Trietkhau, 0)) / 100) AS Tongtien
FROM Phieu_Xuat_Nhap p INNER JOIN Chi_tiet_PXN c ON c.IDSophieu = p.IDPhieuXN
    INNER JOIN San_Pham s ON s.MaSP = c.Masp LEFT JOIN Nhom_Sp n ON n.MaNhom = s.Manhom
WHERE p.Loaiphieu = 1 AND p.Huy = 0 AND p.Ngay >= @Ngay1 AND p.Ngay < DATEADD(day, 1, @Ngay2)
    AND (ISNULL(@Donvi, '') = '' OR p.Madv = @Donvi)
GROUP BY c.Masp, s.Mahanghoa, s.TenSp, n.TenNhom, s.DonVT
ORDER BY c.Masp
GO
IF OBJECT_ID(N'dbo.Pro_Thongkexuathang_Donvi') IS NOT NULL DROP PROCEDURE dbo.Pro_Thongkexuathang_Donvi
GO
CREATE PROCEDURE dbo.Pro_Thongkexuathang_Donvi @Ngay1 datetime, @Ngay2 datetime, @Donvi nvarchar(30) = '', @TenNhom_TenSp bit = 0
AS
SELECT c.Masp AS MaSp, s.Mahanghoa, CASE WHEN @TenNhom_TenSp = 1 THEN ISNULL(n.TenNhom + ' ', '') + s.TenSp ELSE s.TenSp END AS Sanpham,
    s.DonVT AS DVT, SUM(c.Soluong) AS Soluong, SUM(c.Soluong * c.Dongia) AS Thanhtien,
    SUM(c.Soluong * c.Dongia * ISNULL(c.Trietkhau, 0) / 100) AS Chietkhau, SUM(c.Thanhtien * (100 - ISNULL(c.Trietkhau, 0)) / 100) AS Thucthu
FROM Phieu_Xuat_Nhap p INNER JOIN Chi_tiet_PXN c ON c.IDSophieu = p.IDPhieuXN
    INNER JOIN San_Pham s ON s.MaSP = c.Masp LEFT JOIN Nhom_Sp n ON n.MaNhom = s.Manhom
WHERE p.Loaiphieu = 0 AND p.Huy = 0 AND p.Ngay >= @Ngay1 AND p.Ngay < DATEADD(day, 1, @Ngay2)
    AND (ISNULL(@Donvi, '') = '' OR p.Madv = @Donvi)
GROUP BY c.Masp, s.Mahanghoa, s.TenSp, n.TenNhom, s.DonVT
ORDER BY c.Masp
GO
-- One row per voucher line; Quydoi (the voucher's settlement) repeats on each line of a voucher.
IF OBJECT_ID(N'dbo.sp_TkHoaDonXuatNhap') IS NOT NULL DROP PROCEDURE dbo.sp_TkHoaDonXuatNhap
GO
CREATE PROCEDURE dbo.sp_TkHoaDonXuatNhap @TuNgay datetime, @DenNgay datetime, @Macap int = 0, @Madv nvarchar(30) = '',
    @Makh nvarchar(30) = '', @Nvbh nvarchar(30) = '', @Nguoinhap nvarchar(30) = '', @Maxn nvarchar(10) = '',
    @Maphong nvarchar(30) = '', @Makho nvarchar(30) = '', @Huy bit = NULL, @LoaiXuatNhap bit = 0
AS
SELECT p.IDPhieuXN AS IDPhieuXn, p.Sophieu, p.Ngay, p.MaXN, p.Makho, p.Madv, d.TenDv, p.Makh, k.TenKh, p.NVBH, p.Nguoinhap,
    c.Masp, s.TenSp, s.DonVT, c.Soluong, c.Dongia, c.Trietkhau, c.VAT, c.Thanhtien, p.Quydoi, p.Huy
FROM Phieu_Xuat_Nhap p INNER JOIN Chi_tiet_PXN c ON c.IDSophieu = p.IDPhieuXN
    LEFT JOIN San_Pham s ON s.MaSP = c.Masp LEFT JOIN Don_Vi d ON d.Madv = p.Madv
    LEFT JOIN Khach_Hang k ON k.MaKh = p.Makh LEFT JOIN Nguoi_Su_Dung u ON u.Username = p.Nguoinhap
WHERE p.Loaiphieu = @LoaiXuatNhap AND p.Ngay >= @TuNgay AND p.Ngay < DATEADD(day, 1, CAST(@DenNgay AS date))
    AND (@Huy IS NULL OR p.Huy = @Huy)
    AND (ISNULL(@Macap, 0) = 0 OR d.Capkh = @Macap)
    AND (ISNULL(@Madv, '') = '' OR p.Madv = @Madv)
    AND (ISNULL(@Makh, '') = '' OR p.Makh = @Makh)
    AND (ISNULL(@Nvbh, '') = '' OR p.NVBH = @Nvbh)
    AND (ISNULL(@Nguoinhap, '') = '' OR p.Nguoinhap = @Nguoinhap)
    AND (ISNULL(@Maxn, '') = '' OR p.MaXN = @Maxn)
    AND (ISNULL(@Maphong, '') = '' OR u.MaPhong = @Maphong)
    AND (ISNULL(@Makho, '') = '' OR p.Makho = @Makho)
ORDER BY p.IDPhieuXN, c.STT
GO
-- Charts: Stt ranks by Value (revenue = lines' Thanhtien less discount, or quantity / number of vouchers when
-- @TieuChi = 0) of the issues of the period; internal transfers are not sales.
IF OBJECT_ID(N'dbo.sp_ThongKeSanPham') IS NOT NULL DROP PROCEDURE dbo.sp_ThongKeSanPham
GO
CREATE PROCEDURE dbo.sp_ThongKeSanPham @TuNgay datetime, @DenNgay datetime, @MaKho nvarchar(30) = '', @MaNhom nvarchar(30) = NULL, @TieuChi bit = 1
AS
SELECT ROW_NUMBER() OVER (ORDER BY t.Value DESC) AS Stt, t.Ma, t.Ten, t.Value FROM (
    SELECT CASE WHEN @MaNhom IS NULL THEN s.Manhom ELSE c.Masp END AS Ma,
        CASE WHEN @MaNhom IS NULL THEN MAX(n.TenNhom) ELSE MAX(s.TenSp) END AS Ten,
        SUM(CASE WHEN @TieuChi = 1 THEN c.Thanhtien * (100 - ISNULL(c.Trietkhau, 0)) / 100 ELSE c.Soluong END) AS Value
    FROM Phieu_Xuat_Nhap p INNER JOIN Chi_tiet_PXN c ON c.IDSophieu = p.IDPhieuXN
        INNER JOIN San_Pham s ON s.MaSP = c.Masp LEFT JOIN Nhom_Sp n ON n.MaNhom = s.Manhom
    WHERE p.Loaiphieu = 0 AND p.Huy = 0 AND ISNULL(p.MaXN, '') <> 'XNB'
        AND p.Ngay >= @TuNgay AND p.Ngay < DATEADD(day, 1, CAST(@DenNgay AS date))
        AND (ISNULL(@MaKho, '') = '' OR p.Makho = @MaKho) AND (ISNULL(@MaNhom, '') = '' OR s.Manhom = @MaNhom)
    GROUP BY CASE WHEN @MaNhom IS NULL THEN s.Manhom ELSE c.Masp END) t
ORDER BY Stt
GO
IF OBJECT_ID(N'dbo.sp_ThongKeDonVi') IS NOT NULL DROP PROCEDURE dbo.sp_ThongKeDonVi
GO
CREATE PROCEDURE dbo.sp_ThongKeDonVi @TuNgay datetime, @DenNgay datetime, @MaKho nvarchar(30) = '', @MaDonVi nvarchar(30) = NULL, @TieuChi bit = 1
AS
SELECT ROW_NUMBER() OVER (ORDER BY t.Value DESC) AS Stt, t.Ma, t.Ten, t.Value FROM (
    SELECT CASE WHEN @MaDonVi IS NULL THEN p.Madv ELSE p.Makh END AS Ma,
        CASE WHEN @MaDonVi IS NULL THEN MAX(d.TenDv) ELSE MAX(k.TenKh) END AS Ten,
        SUM(CASE WHEN @TieuChi = 1 THEN p.Quydoi ELSE 1 END) AS Value
    FROM Phieu_Xuat_Nhap p LEFT JOIN Don_Vi d ON d.Madv = p.Madv LEFT JOIN Khach_Hang k ON k.MaKh = p.Makh
    WHERE p.Loaiphieu = 0 AND p.Huy = 0 AND ISNULL(p.MaXN, '') <> 'XNB'
        AND p.Ngay >= @TuNgay AND p.Ngay < DATEADD(day, 1, CAST(@DenNgay AS date))
        AND (ISNULL(@MaKho, '') = '' OR p.Makho = @MaKho) AND (ISNULL(@MaDonVi, '') = '' OR p.Madv = @MaDonVi)
    GROUP BY CASE WHEN @MaDonVi IS NULL THEN p.Madv ELSE p.Makh END) t
ORDER BY Stt
GO
IF OBJECT_ID(N'dbo.sp_ThongKeNhanVien') IS NOT NULL DROP PROCEDURE dbo.sp_ThongKeNhanVien
GO
CREATE PROCEDURE dbo.sp_ThongKeNhanVien @TuNgay datetime, @DenNgay datetime, @MaKho nvarchar(30) = '', @TieuChi bit = 1
AS
SELECT ROW_NUMBER() OVER (ORDER BY t.Value DESC) AS Stt, t.Ma, t.Ten, t.Value FROM (
    SELECT p.NVBH AS Ma, MAX(ISNULL(u.Hoten, p.NVBH)) AS Ten, SUM(CASE WHEN @TieuChi = 1 THEN p.Quydoi ELSE 1 END) AS Value
    FROM Phieu_Xuat_Nhap p LEFT JOIN Nguoi_Su_Dung u ON u.Username = p.NVBH
    WHERE p.Loaiphieu = 0 AND p.Huy = 0 AND ISNULL(p.MaXN, '') <> 'XNB'
        AND p.Ngay >= @TuNgay AND p.Ngay < DATEADD(day, 1, CAST(@DenNgay AS date))
        AND (ISNULL(@MaKho, '') = '' OR p.Makho = @MaKho)
    GROUP BY p.NVBH) t
ORDER BY Stt
GO
-- Per day of @Thang, or per month of @Nam when @Thang is not given.
IF OBJECT_ID(N'dbo.sp_ThongKeThangNam') IS NOT NULL DROP PROCEDURE dbo.sp_ThongKeThangNam
GO
CREATE PROCEDURE dbo.sp_ThongKeThangNam @Nam int, @Thang int = NULL, @MaKho nvarchar(30) = '', @TieuChi bit = 1
AS
SELECT ROW_NUMBER() OVER (ORDER BY t.Value DESC) AS Stt, t.Ma, CAST(t.Ma AS nvarchar(10)) AS Ten, t.Value FROM (
    SELECT CASE WHEN @Thang IS NULL THEN MONTH(p.Ngay) ELSE DAY(p.Ngay) END AS Ma,
        SUM(CASE WHEN @TieuChi = 1 THEN p.Quydoi ELSE 1 END) AS Value
    FROM Phieu_Xuat_Nhap p
    WHERE p.Loaiphieu = 0 AND p.Huy = 0 AND ISNULL(p.MaXN, '') <> 'XNB' AND YEAR(p.Ngay) = @Nam
        AND (@Thang IS NULL OR MONTH(p.Ngay) = @Thang) AND (ISNULL(@MaKho, '') = '' OR p.Makho = @MaKho)
    GROUP BY CASE WHEN @Thang IS NULL THEN MONTH(p.Ngay) ELSE DAY(p.Ngay) END) t
ORDER BY Stt
GO
-- Goods in (@Loai = 1) or out per product and unit; @Nhanvien is the salesperson, or the clerk of
-- a voucher without one.
IF OBJECT_ID(N'dbo.sp_TkXuatNhapSp') IS NOT NULL DROP PROCEDURE dbo.sp_TkXuatNhapSp
GO
CREATE PROCEDURE dbo.sp_TkXuatNhapSp @tungay datetime, @denngay datetime, @Loai bit, @Nhomsp nvarchar(30) = '', @Nhanvien nvarchar(30) = '',
    @MaXN nvarchar(10) = '', @donvi nvarchar(30) = '', @Makh nvarchar(30) = '', @TenNhom_TenSp bit = 0
AS
SELECT c.Masp AS masp, CASE WHEN @TenNhom_TenSp = 1 THEN ISNULL(n.TenNhom + ' ', '') + s.TenSp ELSE s.TenSp END AS tensp,
    SUM(c.Soluong) AS Soluong, SUM(ISNULL(c.Thanhtien, 0) * (100 - ISNULL(c.Trietkhau, 0)) / 100) AS Thanhtien, d.TenDv AS tendv
FROM Phieu_Xuat_Nhap p INNER JOIN Chi_tiet_PXN c ON c.IDSophieu = p.IDPhieuXN
    INNER JOIN San_Pham s ON s.MaSP = c.Masp LEFT JOIN Nhom_Sp n ON n.MaNhom = s.Manhom LEFT JOIN Don_Vi d ON d.Madv = p.Madv
WHERE p.Loaiphieu = @Loai AND p.Huy = 0 AND p.Ngay >= CAST(@tungay AS date) AND p.Ngay < DATEADD(day, 1, CAST(@denngay AS date))
    AND (ISNULL(@Nhomsp, '') = '' OR s.Manhom = @Nhomsp)
    AND (ISNULL(@Nhanvien, '') = '' OR ISNULL(NULLIF(p.NVBH, ''), p.Nguoinhap) = @Nhanvien)
    AND (ISNULL(@MaXN, '') = '' OR p.MaXN = @MaXN)
    AND (ISNULL(@donvi, '') = '' OR p.Madv = @donvi) AND (ISNULL(@Makh, '') = '' OR p.Makh = @Makh)
GROUP BY c.Masp, s.TenSp, n.TenNhom, d.TenDv
ORDER BY c.Masp, d.TenDv
GO
-- Issues per unit and product with their cost (lines' Giathanh) and profit.
IF OBJECT_ID(N'dbo.sp_TkXuatSp_Donvi') IS NOT NULL DROP PROCEDURE dbo.sp_TkXuatSp_Donvi
GO
CREATE PROCEDURE dbo.sp_TkXuatSp_Donvi @tungay datetime, @denngay datetime, @Nhomsp nvarchar(30) = '', @Nhanvien nvarchar(30) = '',
    @MaXN nvarchar(10) = '', @donvi nvarchar(30) = '', @Makh nvarchar(30) = ''
AS
SELECT p.Madv, d.TenDv AS tendv, c.Masp AS masp, s.TenSp AS tensp, SUM(c.Soluong) AS Soluong, SUM(ISNULL(c.Thanhtien, 0) * (100 - ISNULL(c.Trietkhau, 0)) / 100) AS Thanhtien,
    SUM(c.Soluong * ISNULL(c.Giathanh, 0)) AS tienvon, SUM(ISNULL(c.Thanhtien, 0) * (100 - ISNULL(c.Trietkhau, 0)) / 100) - SUM(c.Soluong * ISNULL(c.Giathanh, 0)) AS lai
FROM Phieu_Xuat_Nhap p INNER JOIN Chi_tiet_PXN c ON c.IDSophieu = p.IDPhieuXN
    INNER JOIN San_Pham s ON s.MaSP = c.Masp LEFT JOIN Don_Vi d ON d.Madv = p.Madv
WHERE p.Loaiphieu = 0 AND p.Huy = 0 AND p.Ngay >= CAST(@tungay AS date) AND p.Ngay < DATEADD(day, 1, CAST(@denngay AS date))
    AND (ISNULL(@Nhomsp, '') = '' OR s.Manhom = @Nhomsp)
    AND (ISNULL(@Nhanvien, '') = '' OR ISNULL(NULLIF(p.NVBH, ''), p.Nguoinhap) = @Nhanvien)
    AND (ISNULL(@MaXN, '') = '' OR p.MaXN = @MaXN)
    AND (ISNULL(@donvi, '') = '' OR p.Madv = @donvi) AND (ISNULL(@Makh, '') = '' OR p.Makh = @Makh)
GROUP BY p.Madv, d.TenDv, c.Masp, s.TenSp
ORDER BY d.TenDv, c.Masp
GO
-- Revenue shares of the period: settlements (Quydoi) of the receipts (@LoaiPhieu = 1) or issues,
-- internal transfers left out; the last column is each row's share of the total in per cent.
IF OBJECT_ID(N'dbo.sp_TkDoanhThu_Dvi') IS NOT NULL DROP PROCEDURE dbo.sp_TkDoanhThu_Dvi
GO
CREATE PROCEDURE dbo.sp_TkDoanhThu_Dvi @CapKhachHang nvarchar(30) = '', @TuNgay datetime, @DenNgay datetime, @LoaiPhieu bit
AS
SELECT p.Madv AS [Mã đơn vị], MAX(d.TenDv) AS [Tên đơn vị], COUNT(*) AS [Số phiếu], SUM(p.Quydoi) AS [Quyết toán],
    SUM(p.Quydoi) * 100.0 / NULLIF((SELECT SUM(q.Quydoi) FROM Phieu_Xuat_Nhap q LEFT JOIN Don_Vi e ON e.Madv = q.Madv
        WHERE q.Loaiphieu = @LoaiPhieu AND q.Huy = 0 AND ISNULL(q.MaXN, '') NOT IN ('XNB', 'NNB')
            AND q.Ngay >= CAST(@TuNgay AS date) AND q.Ngay < DATEADD(day, 1, CAST(@DenNgay AS date))
            AND (ISNULL(@CapKhachHang, '') = '' OR ISNULL(e.Capkh, 0) = @CapKhachHang)), 0) AS [Tỷ lệ (%)]
FROM Phieu_Xuat_Nhap p LEFT JOIN Don_Vi d ON d.Madv = p.Madv
WHERE p.Loaiphieu = @LoaiPhieu AND p.Huy = 0 AND ISNULL(p.MaXN, '') NOT IN ('XNB', 'NNB')
    AND p.Ngay >= CAST(@TuNgay AS date) AND p.Ngay < DATEADD(day, 1, CAST(@DenNgay AS date))
    AND (ISNULL(@CapKhachHang, '') = '' OR ISNULL(d.Capkh, 0) = @CapKhachHang)
GROUP BY p.Madv
ORDER BY SUM(p.Quydoi) DESC
GO
IF OBJECT_ID(N'dbo.sp_TkDoanhThu_CapKh') IS NOT NULL DROP PROCEDURE dbo.sp_TkDoanhThu_CapKh
GO
CREATE PROCEDURE dbo.sp_TkDoanhThu_CapKh @TuNgay datetime, @DenNgay datetime, @LoaiPhieu bit
AS
SELECT ISNULL(d.Capkh, 0) AS [Mã cấp], MAX(ISNULL(c.Tencap, '')) AS [Cấp khách hàng], SUM(p.Quydoi) AS [Quyết toán],
    SUM(p.Quydoi) * 100.0 / NULLIF((SELECT SUM(q.Quydoi) FROM Phieu_Xuat_Nhap q
        WHERE q.Loaiphieu = @LoaiPhieu AND q.Huy = 0 AND ISNULL(q.MaXN, '') NOT IN ('XNB', 'NNB')
            AND q.Ngay >= CAST(@TuNgay AS date) AND q.Ngay < DATEADD(day, 1, CAST(@DenNgay AS date))), 0) AS [Tỷ lệ (%)]
FROM Phieu_Xuat_Nhap p LEFT JOIN Don_Vi d ON d.Madv = p.Madv LEFT JOIN Tb_cap_khachhang c ON c.Macap = d.Capkh
WHERE p.Loaiphieu = @LoaiPhieu AND p.Huy = 0 AND ISNULL(p.MaXN, '') NOT IN ('XNB', 'NNB')
    AND p.Ngay >= CAST(@TuNgay AS date) AND p.Ngay < DATEADD(day, 1, CAST(@DenNgay AS date))
GROUP BY ISNULL(d.Capkh, 0)
ORDER BY SUM(p.Quydoi) DESC
GO
IF OBJECT_ID(N'dbo.sp_TkDoanhThu_NhanVien') IS NOT NULL DROP PROCEDURE dbo.sp_TkDoanhThu_NhanVien
GO
CREATE PROCEDURE dbo.sp_TkDoanhThu_NhanVien @TuNgay datetime, @DenNgay datetime, @LoaiPhieu bit
AS
SELECT ISNULL(p.NVBH, '') AS [Mã nhân viên], MAX(ISNULL(u.Hoten, '')) AS [Nhân viên], SUM(p.Quydoi) AS [Quyết toán],
    SUM(p.Quydoi) * 100.0 / NULLIF((SELECT SUM(q.Quydoi) FROM Phieu_Xuat_Nhap q
        WHERE q.Loaiphieu = @LoaiPhieu AND q.Huy = 0 AND ISNULL(q.MaXN, '') NOT IN ('XNB', 'NNB')
            AND q.Ngay >= CAST(@TuNgay AS date) AND q.Ngay < DATEADD(day, 1, CAST(@DenNgay AS date))), 0) AS [Tỷ lệ (%)]
FROM Phieu_Xuat_Nhap p LEFT JOIN Nguoi_Su_Dung u ON u.Username = p.NVBH
WHERE p.Loaiphieu = @LoaiPhieu AND p.Huy = 0 AND ISNULL(p.MaXN, '') NOT IN ('XNB', 'NNB')
    AND p.Ngay >= CAST(@TuNgay AS date) AND p.Ngay < DATEADD(day, 1, CAST(@DenNgay AS date))
GROUP BY ISNULL(p.NVBH, '')
ORDER BY SUM(p.Quydoi) DESC
GO
-- Debt of each unit up to @denngay: Tongno = opening debt + issues + payments, Tongtra = receipts
-- + goods received, Tonno = Tongno - Tongtra; loai = the unpaid issues past their payment days.
IF OBJECT_ID(N'dbo.sp_Tonno') IS NOT NULL DROP PROCEDURE dbo.sp_Tonno
GO
CREATE PROCEDURE dbo.sp_Tonno @denngay datetime, @Madv nvarchar(30) = '', @Capkh int = 0, @loaikh bit = NULL
AS
SELECT t.Madv, t.Tenvt, t.TenDv, t.Tel, t.Tongno, t.Tongtra, t.Tongno - t.Tongtra AS Tonno, t.Hanmucno,
    CASE WHEN t.Tongno - t.Tongtra > 0 THEN t.Quahan ELSE 0 END AS loai
FROM (SELECT a.Madv, a.tenvt AS Tenvt, a.TenDv, a.Tel, ISNULL(a.Hanmucno, 0) AS Hanmucno,
        ISNULL((SELECT SUM(b.NoBanDau) FROM No_Ban_Dau b WHERE b.Madv = a.Madv), 0)
        + ISNULL((SELECT SUM(b.Quydoi) FROM Phieu_Xuat_Nhap b WHERE b.Madv = a.Madv AND b.Loaiphieu = 0 AND b.Huy = 0
            AND b.Ngay < DATEADD(day, 1, CAST(@denngay AS date))), 0)
        + ISNULL((SELECT SUM(b.Quydoi) FROM Phieu_Thu_Chi b INNER JOIN DM_Thu_Chi d ON d.MaTC = b.MaTC WHERE b.Madv = a.Madv
            AND d.Congno = 1 AND ISNULL(d.BH, 0) = 0 AND b.Loaiphieu = 0 AND b.Huy = 0 AND b.Ngay < DATEADD(day, 1, CAST(@denngay AS date))), 0) AS Tongno,
        ISNULL((SELECT SUM(b.Quydoi) FROM Phieu_Xuat_Nhap b WHERE b.Madv = a.Madv AND b.Loaiphieu = 1 AND b.Huy = 0
            AND b.Ngay < DATEADD(day, 1, CAST(@denngay AS date))), 0)
        + ISNULL((SELECT SUM(b.Quydoi) FROM Phieu_Thu_Chi b INNER JOIN DM_Thu_Chi d ON d.MaTC = b.MaTC WHERE b.Madv = a.Madv
            AND d.Congno = 1 AND ISNULL(d.BH, 0) = 0 AND b.Loaiphieu = 1 AND b.Huy = 0 AND b.Ngay < DATEADD(day, 1, CAST(@denngay AS date))), 0) AS Tongtra,
        (SELECT COUNT(*) FROM Phieu_Xuat_Nhap b WHERE b.Madv = a.Madv AND b.Loaiphieu = 0 AND b.Huy = 0 AND ISNULL(b.Thanhtoan, 0) = 0
            AND ISNULL(b.NgayTT, 0) <> 0 AND DATEADD(day, b.NgayTT, b.Ngay) < @denngay) AS Quahan
    FROM Don_Vi a
    WHERE (ISNULL(@Madv, '') = '' OR a.Madv = @Madv) AND (ISNULL(@Capkh, 0) = 0 OR a.Capkh = @Capkh)
        AND (@loaikh IS NULL OR ISNULL(a.loaikh, 0) = @loaikh)) t
ORDER BY t.Madv
GO
-- Stock of the period per product (of one warehouse, or all): opening = Ton_KhoBackUp.Toncuoi (stock at
-- the carry-forward) + the lines and completed assembly slips before @tungay; in, out = those of the period;
-- closing = opening + in - out.
-- dongian: the latest receipt price up to @denngay (sp_tinhtonkho, _giamoi) or the average of the opening
-- stock and the receipts up to @denngay (@giatb = 1: _TB).
IF OBJECT_ID(N'dbo.sp_tinhtonkho') IS NOT NULL DROP PROCEDURE dbo.sp_tinhtonkho
GO
CREATE PROCEDURE dbo.sp_tinhtonkho @tungay datetime, @denngay datetime, @makho nvarchar(30) = '', @manhom nvarchar(30) = '', @giatb bit = 0
AS
DECLARE @tu datetime, @den datetime
SELECT @tu = CAST(@tungay AS date), @den = DATEADD(day, 1, CAST(@denngay AS date))
SELECT t.Masp, t.Mahanghoa, t.TenSp AS Tensp, t.TenNhom AS Tennhom, t.Dau AS tondauky, t.Nhap AS soluongn, t.Xuat AS soluongx,
    t.Dau + t.Nhap - t.Xuat AS toncuoi, t.SL_Toithieu AS sltoithieu, t.Gia AS dongian, (t.Dau + t.Nhap - t.Xuat) * t.Gia AS tiencuoi, 0 AS BHTT, 0 AS BNTRA FROM (
    SELECT s.MaSP AS Masp, s.TenSp, n.TenNhom, s.Mahanghoa, s.SL_Toithieu,
        ISNULL((SELECT SUM(b.Toncuoi) FROM Ton_KhoBackUp b WHERE b.Masp = s.MaSP AND (ISNULL(@makho, '') = '' OR b.Makho = @makho)), 0)
        + ISNULL((SELECT SUM(CASE WHEN p.Loaiphieu = 1 THEN c.Soluong ELSE -c.Soluong END) FROM Chi_tiet_PXN c INNER JOIN Phieu_Xuat_Nhap p ON p.IDPhieuXN = c.IDSophieu
            WHERE c.Masp = s.MaSP AND p.Huy = 0 AND p.Ngay < @tu AND (ISNULL(@makho, '') = '' OR p.Makho = @makho)), 0)
        + ISNULL((SELECT SUM(l.Nhap - l.Xuat) FROM v_TonKho_LapRap l WHERE l.Masp = s.MaSP AND l.Ngay < @tu AND (ISNULL(@makho, '') = '' OR l.Makho = @makho)), 0) AS Dau,
        ISNULL((SELECT SUM(c.Soluong) FROM Chi_tiet_PXN c INNER JOIN Phieu_Xuat_Nhap p ON p.IDPhieuXN = c.IDSophieu
            WHERE c.Masp = s.MaSP AND p.Huy = 0 AND p.Loaiphieu = 1 AND p.Ngay >= @tu AND p.Ngay < @den AND (ISNULL(@makho, '') = '' OR p.Makho = @makho)), 0)
        + ISNULL((SELECT SUM(l.Nhap) FROM v_TonKho_LapRap l WHERE l.Masp = s.MaSP AND l.Ngay >= @tu AND l.Ngay < @den AND (ISNULL(@makho, '') = '' OR l.Makho = @makho)), 0) AS Nhap,
        ISNULL((SELECT SUM(c.Soluong) FROM Chi_tiet_PXN c INNER JOIN Phieu_Xuat_Nhap p ON p.IDPhieuXN = c.IDSophieu
            WHERE c.Masp = s.MaSP AND p.Huy = 0 AND p.Loaiphieu = 0 AND p.Ngay >= @tu AND p.Ngay < @den AND (ISNULL(@makho, '') = '' OR p.Makho = @makho)), 0)
        + ISNULL((SELECT SUM(l.Xuat) FROM v_TonKho_LapRap l WHERE l.Masp = s.MaSP AND l.Ngay >= @tu AND l.Ngay < @den AND (ISNULL(@makho, '') = '' OR l.Makho = @makho)), 0) AS Xuat,
        CASE WHEN @giatb = 1 THEN
            ISNULL((ISNULL((SELECT SUM(b.Toncuoi * b.Dongia) FROM Ton_KhoBackUp b WHERE b.Masp = s.MaSP), 0)
                + ISNULL((SELECT SUM(c.Soluong * c.Dongia) FROM Chi_tiet_PXN c INNER JOIN Phieu_Xuat_Nhap p ON p.IDPhieuXN = c.IDSophieu
                    WHERE c.Masp = s.MaSP AND p.Huy = 0 AND p.Loaiphieu = 1 AND ISNULL(c.KhuyenMai, 0) = 0 AND p.Ngay < @den), 0))
                / NULLIF(ISNULL((SELECT SUM(b.Toncuoi) FROM Ton_KhoBackUp b WHERE b.Masp = s.MaSP AND b.Dongia IS NOT NULL), 0)
                + ISNULL((SELECT SUM(c.Soluong) FROM Chi_tiet_PXN c INNER JOIN Phieu_Xuat_Nhap p ON p.IDPhieuXN = c.IDSophieu
                    WHERE c.Masp = s.MaSP AND p.Huy = 0 AND p.Loaiphieu = 1 AND ISNULL(c.KhuyenMai, 0) = 0 AND p.Ngay < @den), 0), 0), 0)
        ELSE
            ISNULL((SELECT TOP 1 c.Dongia FROM Chi_tiet_PXN c INNER JOIN Phieu_Xuat_Nhap p ON p.IDPhieuXN = c.IDSophieu
                WHERE c.Masp = s.MaSP AND p.Huy = 0 AND p.Loaiphieu = 1 AND ISNULL(c.KhuyenMai, 0) = 0 AND p.Ngay < @den ORDER BY p.Ngay DESC, p.IDPhieuXN DESC),
                ISNULL((SELECT MAX(k.Dongia) FROM Ton_Kho k WHERE k.Masp = s.MaSP), 0)) END AS Gia
    FROM San_Pham s LEFT JOIN Nhom_Sp n ON n.MaNhom = s.Manhom
    WHERE ISNULL(@manhom, '') = '' OR s.Manhom = @manhom) t
WHERE (t.Dau <> 0 OR t.Nhap <> 0 OR t.Xuat <> 0)
ORDER BY t.TenNhom, t.Masp
GO
IF OBJECT_ID(N'dbo.sp_tinhtonkho_giamoi') IS NOT NULL DROP PROCEDURE dbo.sp_tinhtonkho_giamoi
GO
CREATE PROCEDURE dbo.sp_tinhtonkho_giamoi @tungay datetime, @denngay datetime, @makho nvarchar(30) = '', @manhom nvarchar(30) = ''
AS
EXEC dbo.sp_tinhtonkho @tungay, @denngay, @makho, @manhom
GO
IF OBJECT_ID(N'dbo.sp_tinhtonkho_TB') IS NOT NULL DROP PROCEDURE dbo.sp_tinhtonkho_TB
GO
CREATE PROCEDURE dbo.sp_tinhtonkho_TB @tungay datetime, @denngay datetime, @makho nvarchar(30) = '', @manhom nvarchar(30) = ''
AS
EXEC dbo.sp_tinhtonkho @tungay, @denngay, @makho, @manhom, 1
GO
-- @loai: 0 all, 1 closing stock > 0, 2 = 0, 3 < 0.
IF OBJECT_ID(N'dbo.proc_tonghopTonkho') IS NOT NULL DROP PROCEDURE dbo.proc_tonghopTonkho
GO
CREATE PROCEDURE dbo.proc_tonghopTonkho @tungay datetime, @denngay datetime, @makho nvarchar(30) = '', @manhom nvarchar(30) = '', @TenNhom_TenSp bit = 0, @loai smallint = 0
AS
-- The rows of sp_tinhtonkho, under this report's column names.
CREATE TABLE #t (Masp nvarchar(255), Mahanghoa nvarchar(255), Tensp nvarchar(255), Tennhom nvarchar(255), tondauky float, soluongn float,
    soluongx float, toncuoi float, sltoithieu float, dongian float, tiencuoi float, BHTT int, BNTRA int)
INSERT INTO #t EXEC dbo.sp_tinhtonkho @tungay, @denngay, @makho, @manhom
SELECT Masp, Mahanghoa, CASE WHEN @TenNhom_TenSp = 1 THEN ISNULL(Tennhom + ' ', '') + Tensp ELSE Tensp END AS Tensp, Tennhom,
    tondauky AS TONDAUKY, soluongn AS SoluongN, soluongx AS SoluongX, toncuoi AS TONCUOI, dongian AS Dongia, tiencuoi AS TIENCUOI, BHTT, BNTRA
FROM #t
WHERE ISNULL(@loai, 0) = 0 OR (@loai = 1 AND toncuoi > 0) OR (@loai = 2 AND toncuoi = 0) OR (@loai = 3 AND toncuoi < 0)
ORDER BY Tennhom, Masp
GO
-- Debt ledger of one contact over the period: PSCo raises the debt: issues, payments; PSNo lowers it:
-- receipts, goods received (frmCongno2 stores them swapped in Bangtam_congno1, where PSNo is the debt);
-- Sophieu T/TN receipt (cash/bank), C/CN payment, N goods in, X goods out.
IF OBJECT_ID(N'dbo.sp_TonNoChiTiet') IS NOT NULL DROP PROCEDURE dbo.sp_TonNoChiTiet
GO
CREATE PROCEDURE dbo.sp_TonNoChiTiet @tungay datetime, @denngay datetime, @makh nvarchar(50)
AS
DECLARE @tu datetime, @den datetime
SELECT @tu = CAST(@tungay AS date), @den = DATEADD(day, 1, CAST(@denngay AS date))
SELECT t.* FROM (
    SELECT a.IDSophieu AS ID, a.Loaiphieu, a.Makh, a.Ngay, CONVERT(nvarchar(10), a.Ngay, 103) AS Ngay2,
        CASE WHEN a.Loaiphieu = 1 THEN a.Quydoi ELSE 0 END AS PSNo, CASE WHEN a.Loaiphieu = 0 THEN a.Quydoi ELSE 0 END AS PSCo,
        CASE WHEN a.Loaiphieu = 1 THEN 'T' ELSE 'C' END + CASE WHEN a.Tiengui = 1 THEN 'N' ELSE '' END + RIGHT('000000' + CAST(a.Sophieu AS nvarchar(20)), 6) AS Sophieu,
        ISNULL(NULLIF(a.Ghichu, ''), d.TenLoaiTC) AS lydo
    FROM Phieu_Thu_Chi a INNER JOIN DM_Thu_Chi d ON d.MaTC = a.MaTC
    WHERE a.Makh = @makh AND a.Huy = 0 AND d.Congno = 1 AND ISNULL(d.BH, 0) = 0 AND a.Ngay >= @tu AND a.Ngay < @den
    UNION ALL
    SELECT a.IDPhieuXN, a.Loaiphieu, a.Makh, a.Ngay, CONVERT(nvarchar(10), a.Ngay, 103),
        CASE WHEN a.Loaiphieu = 1 THEN a.Quydoi ELSE 0 END, CASE WHEN a.Loaiphieu = 0 THEN a.Quydoi ELSE 0 END,
        CASE WHEN a.Loaiphieu = 1 THEN 'N' ELSE 'X' END + RIGHT('000000' + CAST(a.Sophieu AS nvarchar(20)), 6),
        ISNULL(x.TenLoai, a.MaXN)
    FROM Phieu_Xuat_Nhap a LEFT JOIN DM_Xuat_Nhap x ON x.MaXN = a.MaXN
    WHERE a.Makh = @makh AND a.Huy = 0 AND a.Ngay >= @tu AND a.Ngay < @den) t
ORDER BY t.Ngay, t.Sophieu
GO
-- Lists and opening figures
-- Receipt/payment groups of frm_loaiTC (ClsLoaiTC): Kieu 1 adds (@Check = 1 when the code exists), 2 edits
-- the row @ID (@Check = 1 when another row has the code), 3 deletes by code.
IF OBJECT_ID(N'dbo.Pro_LoaiTC') IS NOT NULL DROP PROCEDURE dbo.Pro_LoaiTC
GO
CREATE PROCEDURE dbo.Pro_LoaiTC @Maloai nvarchar(30), @Tenloai nvarchar(100) = NULL, @ID int = NULL, @Kieu tinyint, @Check bit OUTPUT
AS
SET @Check = 0
IF @Kieu = 1
BEGIN
    IF EXISTS (SELECT * FROM TB_LoaiTC WHERE Maloai = @Maloai) SET @Check = 1
    ELSE INSERT INTO TB_LoaiTC (Maloai, Tenloai) VALUES (@Maloai, @Tenloai)
END
ELSE IF @Kieu = 2
BEGIN
    IF EXISTS (SELECT * FROM TB_LoaiTC WHERE Maloai = @Maloai AND ID <> @ID) SET @Check = 1
    ELSE UPDATE TB_LoaiTC SET Maloai = @Maloai, Tenloai = @Tenloai WHERE ID = @ID
END
ELSE DELETE FROM TB_LoaiTC WHERE Maloai = @Maloai
GO
-- Customer tiers of frmThemDonVi (Don_Vi.Capkh picks the price of Ton_Kho: 1-5 company tier 1-5, 6 city
-- dealer, 7 province dealer, any other the retail price) and the "no warranty" term that frmSanpham
-- proposes for a new product (MaBH '0').
IF NOT EXISTS (SELECT * FROM dbo.Tb_cap_khachhang)
BEGIN
    INSERT INTO dbo.Tb_cap_khachhang (Macap, Tencap) VALUES (0, N'Khách lẻ')
    INSERT INTO dbo.Tb_cap_khachhang (Macap, Tencap) VALUES (1, N'Công ty cấp 1')
    INSERT INTO dbo.Tb_cap_khachhang (Macap, Tencap) VALUES (2, N'Công ty cấp 2')
    INSERT INTO dbo.Tb_cap_khachhang (Macap, Tencap) VALUES (3, N'Công ty cấp 3')
    INSERT INTO dbo.Tb_cap_khachhang (Macap, Tencap) VALUES (4, N'Công ty cấp 4')
    INSERT INTO dbo.Tb_cap_khachhang (Macap, Tencap) VALUES (5, N'Công ty cấp 5')
    INSERT INTO dbo.Tb_cap_khachhang (Macap, Tencap) VALUES (6, N'Đại lý nội thành')
    INSERT INTO dbo.Tb_cap_khachhang (Macap, Tencap) VALUES (7, N'Đại lý tỉnh')
END
IF NOT EXISTS (SELECT * FROM dbo.Bao_hanh WHERE MaBH = N'0')
    INSERT INTO dbo.Bao_hanh (MaBH, TenBH, Thoihan) VALUES (N'0', N'Không bảo hành', 0)
GO
-- Overdue debt of the issues (frmCongno_XN): each issue of the period still owed (Quydoi less
-- TienTt, or nothing when Thanhtoan); due on Ngay + NgayTT days; overdue when due before @denngay.
-- No penalty or interest rate is kept in the database: tienphat and laixuat are 0.
IF OBJECT_ID(N'dbo.sp_thongkenolai') IS NOT NULL DROP PROCEDURE dbo.sp_thongkenolai
GO
CREATE PROCEDURE dbo.sp_thongkenolai @tungay datetime, @denngay datetime, @Madv nvarchar(30) = '', @makh nvarchar(30) = ''
AS
SELECT t.IDPhieuXN, t.LoaiPhieu, t.Madv, t.Sophieu, t.NgayXN, t.Thanhtien, t.TienDaTT, t.Thanhtien - t.TienDaTT AS tienno,
    t.Ngaytt, t.Ngaydenhan, t.Ngaydenhan AS NgayDukienTT,
    CASE WHEN t.Ngaydenhan < CAST(@denngay AS date) THEN DATEDIFF(day, t.Ngaydenhan, CAST(@denngay AS date)) ELSE 0 END AS ngayqh,
    CASE WHEN t.Ngaydenhan < CAST(@denngay AS date) THEN t.Thanhtien - t.TienDaTT ELSE 0 END AS noquahan,
    CASE WHEN t.Ngaydenhan < CAST(@denngay AS date) THEN 0 ELSE t.Thanhtien - t.TienDaTT END AS nochuadenhan,
    0 AS tienphat, 0 AS laixuat
FROM (SELECT p.IDPhieuXN, p.Loaiphieu AS LoaiPhieu, p.Madv, p.Sophieu, p.Ngay AS NgayXN, ISNULL(p.Quydoi, 0) AS Thanhtien,
        CASE WHEN ISNULL(p.Thanhtoan, 0) = 1 THEN ISNULL(p.Quydoi, 0) ELSE ISNULL(p.TienTt, 0) END AS TienDaTT,
        ISNULL(p.NgayTT, 0) AS Ngaytt, DATEADD(day, ISNULL(p.NgayTT, 0), CAST(p.Ngay AS date)) AS Ngaydenhan
    FROM Phieu_Xuat_Nhap p
    WHERE p.Loaiphieu = 0 AND p.Huy = 0 AND p.Ngay >= CAST(@tungay AS date) AND p.Ngay < DATEADD(day, 1, CAST(@denngay AS date))
        AND (ISNULL(@Madv, '') = '' OR p.Madv = @Madv) AND (ISNULL(@makh, '') = '' OR p.Makh = @makh)) t
WHERE t.Thanhtien - t.TienDaTT > 0
ORDER BY t.Madv, t.NgayXN
GO
