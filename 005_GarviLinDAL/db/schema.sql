-- UniFees database schema (MariaDB). Every table that the data layer (005 GarviLinDAL) uses.
-- Loaded into a fresh database by the README's test and start commands.
SET NAMES utf8mb4;

-- [9/15] receipts: receipt/payment voucher header and its fee lines
CREATE TABLE svBienLaiThu (
  ID_bien_lai INT AUTO_INCREMENT PRIMARY KEY,
  ID_sv INT NOT NULL,
  ID_lop INT NOT NULL DEFAULT 0,
  Hoc_ky INT NOT NULL DEFAULT 1,
  Nam_hoc VARCHAR(20) NOT NULL DEFAULT '',
  Lan_thu INT NOT NULL DEFAULT 1,
  Dot_thu INT NOT NULL DEFAULT 1,
  Ngay_thu DATETIME NOT NULL,
  So_phieu_header VARCHAR(50) NOT NULL DEFAULT '',
  So_phieu INT NOT NULL DEFAULT 0,
  Noi_dung VARCHAR(500) NOT NULL DEFAULT '',
  So_tien DECIMAL(18,0) NOT NULL DEFAULT 0,
  So_tien_chu VARCHAR(500) NOT NULL DEFAULT '',
  Ngoai_te VARCHAR(10) NOT NULL DEFAULT 'VND',
  Nguoi_thu VARCHAR(200) NOT NULL DEFAULT '',
  Ghi_chu VARCHAR(500) NOT NULL DEFAULT '',
  Thu_chi TINYINT(1) NOT NULL DEFAULT 1,
  Gian_thu INT NOT NULL DEFAULT 0,
  Loai_thu INT NOT NULL DEFAULT 0,
  Nhap_hoc TINYINT(1) NOT NULL DEFAULT 0,
  Printed TINYINT(1) NOT NULL DEFAULT 0,
  Ma_don_hang VARCHAR(100) NOT NULL DEFAULT '',
  Huy_phieu TINYINT(1) NOT NULL DEFAULT 0,
  Nguoi_huy VARCHAR(100) NULL,
  Ngay_huy DATETIME NULL,
  Ly_do_huy VARCHAR(200) NULL,
  Duyet_phieu TINYINT(1) NOT NULL DEFAULT 0,
  Nguoi_duyet VARCHAR(100) NULL,
  Ngay_duyet DATETIME NULL,
  CreateUserName VARCHAR(100) NOT NULL DEFAULT '',
  CreateDate DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP,
  idTransaction VARCHAR(100) NOT NULL DEFAULT '',
  invoiceNo VARCHAR(50) NOT NULL DEFAULT '',
  InvoiceStatus VARCHAR(50) NOT NULL DEFAULT '',
  signStatus VARCHAR(50) NOT NULL DEFAULT '',
  ID_hoa_don_dien_tu VARCHAR(100) NOT NULL DEFAULT '',
  Huy_hoa_don_dien_tu TINYINT(1) NOT NULL DEFAULT 0,
  invoice_code VARCHAR(100) NOT NULL DEFAULT '',
  number_form VARCHAR(50) NOT NULL DEFAULT '',
  symbol VARCHAR(50) NOT NULL DEFAULT '',
  invoice_date DATETIME NULL,
  TenHeThongVNPT VARCHAR(100) NOT NULL DEFAULT '',
  KEY ix_svBienLaiThu_sv (ID_sv, Hoc_ky, Nam_hoc),
  KEY ix_svBienLaiThu_ngay (Ngay_thu)
);

CREATE TABLE svBienLaiThuChiTiet (
  ID_bien_lai_sub INT AUTO_INCREMENT PRIMARY KEY,
  ID_bien_lai INT NOT NULL,
  ID_thu_chi INT NOT NULL,
  Dot INT NOT NULL DEFAULT 1,
  ID_mon INT NOT NULL DEFAULT 0,
  Ten_mon VARCHAR(200) NOT NULL DEFAULT '',
  Thieu_thua_ky_truoc DECIMAL(18,0) NOT NULL DEFAULT 0,
  So_tien_phai_nop DECIMAL(18,0) NOT NULL DEFAULT 0,
  So_tien_mien_giam DECIMAL(18,0) NOT NULL DEFAULT 0,
  So_tien_nop_ky DECIMAL(18,0) NOT NULL DEFAULT 0,
  So_tien_da_nop DECIMAL(18,0) NOT NULL DEFAULT 0,
  So_tien_thuc_nop DECIMAL(18,0) NOT NULL DEFAULT 0,
  Ghi_chu VARCHAR(500) NOT NULL DEFAULT '',
  KEY ix_svBienLaiThuChiTiet_bl (ID_bien_lai),
  KEY ix_svBienLaiThuChiTiet_tc (ID_thu_chi)
);
-- [2/15] core: users, functions and rights, class access, system parameters, user event log
CREATE TABLE htQuyen (
  ID_quyen INT NOT NULL PRIMARY KEY,
  Ten_quyen VARCHAR(200) NOT NULL,
  ID_nhom_quyen INT NOT NULL,
  ID_help VARCHAR(50) NULL,
  STT INT NOT NULL DEFAULT 0
);
CREATE TABLE htNguoiDung (
  UserID INT AUTO_INCREMENT PRIMARY KEY,
  UserName VARCHAR(50) NOT NULL UNIQUE,
  PassWord VARCHAR(100) NOT NULL,
  FullName VARCHAR(200) NOT NULL DEFAULT '',
  UserGroup INT NOT NULL DEFAULT 0,
  ID_phong INT NOT NULL DEFAULT 0,
  Phong_ban VARCHAR(200) NOT NULL DEFAULT '',
  ID_dv VARCHAR(20) NOT NULL DEFAULT '',
  ID_khoa INT NOT NULL DEFAULT 0,
  ID_Bomon INT NOT NULL DEFAULT 0,
  Active TINYINT(1) NOT NULL DEFAULT 1
);
CREATE TABLE htNguoiDungQuyen (
  UserID INT NOT NULL,
  ID_quyen INT NOT NULL,
  Them TINYINT(1) NOT NULL DEFAULT 1,
  Sua TINYINT(1) NOT NULL DEFAULT 1,
  Xoa TINYINT(1) NOT NULL DEFAULT 1,
  PRIMARY KEY (UserID, ID_quyen)
);
-- Classes a user may see; 0 = any programme / faculty / intake.
CREATE TABLE htNguoiDungLop (
  ID INT AUTO_INCREMENT PRIMARY KEY,
  UserID INT NOT NULL,
  ID_he INT NOT NULL DEFAULT 0,
  ID_khoa INT NOT NULL DEFAULT 0,
  Khoa_hoc INT NOT NULL DEFAULT 0
);
CREATE TABLE htSuKienNguoiDung (
  ID_su_kien INT AUTO_INCREMENT PRIMARY KEY,
  UserName VARCHAR(50) NOT NULL,
  Thoi_gian DATETIME NOT NULL,
  ID_quyen INT NOT NULL DEFAULT 0,
  Loai_su_kien INT NOT NULL,
  Noi_dung TEXT NULL
);
-- ID_phan_he: subsystem (5 = UniFees).
CREATE TABLE htThamSoHeThong (
  ID_tham_so INT AUTO_INCREMENT PRIMARY KEY,
  ID_phan_he INT NOT NULL,
  Ten_tham_so VARCHAR(100) NOT NULL,
  Gia_tri VARCHAR(2000) NOT NULL DEFAULT '',
  Mo_ta VARCHAR(500) NOT NULL DEFAULT '',
  UNIQUE KEY UQ_ThamSo (ID_phan_he, Ten_tham_so)
);
-- [5/15] reports: stored report layouts (C1Report XML by report name), titles and signers, print-menu settings
CREATE TABLE htBaoCao (
  ID_bao_cao INT AUTO_INCREMENT PRIMARY KEY,
  ReportName VARCHAR(200) NOT NULL UNIQUE,
  ReportNote LONGTEXT NOT NULL
);
-- UserID 0 = the unit's common row.
CREATE TABLE htBaoCaoTieuDe (
  ID_tieu_de INT AUTO_INCREMENT PRIMARY KEY,
  ID_dv VARCHAR(20) NOT NULL,
  UserID INT NOT NULL DEFAULT 0,
  Tieu_de_ten_bo VARCHAR(300) NOT NULL DEFAULT '',
  Tieu_de_Ten_truong VARCHAR(300) NOT NULL DEFAULT '',
  Tieu_de_chuc_danh1 VARCHAR(200) NOT NULL DEFAULT '',
  Tieu_de_chuc_danh2 VARCHAR(200) NOT NULL DEFAULT '',
  Tieu_de_chuc_danh3 VARCHAR(200) NOT NULL DEFAULT '',
  Tieu_de_chuc_danh4 VARCHAR(200) NOT NULL DEFAULT '',
  Tieu_de_nguoi_ky1 VARCHAR(200) NOT NULL DEFAULT '',
  Tieu_de_nguoi_ky2 VARCHAR(200) NOT NULL DEFAULT '',
  Tieu_de_nguoi_ky3 VARCHAR(200) NOT NULL DEFAULT '',
  Tieu_de_nguoi_ky4 VARCHAR(200) NOT NULL DEFAULT '',
  Tieu_de_noi_ky VARCHAR(200) NOT NULL DEFAULT '',
  UNIQUE KEY UQ_BaoCaoTieuDe (ID_dv, UserID)
);
-- One row per report of a screen's print menu (registered when the screen opens); Hien_thi = shown.
CREATE TABLE htThietLapHienThiBaoCao (
  ID_thiet_lap INT AUTO_INCREMENT PRIMARY KEY,
  Form_name VARCHAR(100) NOT NULL,
  Item_name VARCHAR(100) NOT NULL,
  Item_text VARCHAR(300) NOT NULL DEFAULT '',
  Hien_thi TINYINT(1) NOT NULL DEFAULT 1,
  UNIQUE KEY UQ_ThietLap (Form_name, Item_name)
);
