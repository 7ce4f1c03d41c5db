-- UniFees database schema (MariaDB). Every table that the data layer (005 GarviLinDAL) uses.
-- Loaded into a fresh database by the README's test and start commands.
SET NAMES utf8mb4;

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

-- [8/15] amounts due: credit registrations and classes, annual and credit amounts due, retake fees, debts
-- Registration rounds of the credit system (HocKyDangKy_BLL).
CREATE TABLE svHocKyDangKy (
  Ky_dang_ky INT AUTO_INCREMENT PRIMARY KEY,
  Hoc_ky INT NOT NULL,
  Nam_hoc VARCHAR(20) NOT NULL,
  Dot INT NOT NULL DEFAULT 1
);
-- Courses (subject catalogue of the credit system).
CREATE TABLE svMonHoc (
  ID_mon INT AUTO_INCREMENT PRIMARY KEY,
  Ky_hieu VARCHAR(20) NOT NULL,
  Ten_mon VARCHAR(200) NOT NULL,
  So_tin_chi DECIMAL(5,1) NOT NULL DEFAULT 0,
  He_so DECIMAL(5,2) NOT NULL DEFAULT 1
);
-- Credit classes of a registration round; ID_he..ID_chuyen_nganh = who it is opened for (0 = any).
CREATE TABLE svLopTinChi (
  ID_lop_tc INT AUTO_INCREMENT PRIMARY KEY,
  Ky_dang_ky INT NOT NULL,
  ID_mon INT NOT NULL,
  Ten_lop_tc VARCHAR(100) NOT NULL,
  ID_he INT NOT NULL DEFAULT 0,
  ID_khoa INT NOT NULL DEFAULT 0,
  Khoa_hoc INT NOT NULL DEFAULT 0,
  ID_nganh INT NOT NULL DEFAULT 0,
  ID_chuyen_nganh INT NOT NULL DEFAULT 0,
  Tong_so_tiet INT NOT NULL DEFAULT 0,
  So_sv_min INT NULL,
  So_sv_max INT NULL,
  Ca_hoc VARCHAR(50) NOT NULL DEFAULT '',
  Giao_vien VARCHAR(200) NOT NULL DEFAULT '',
  Ten_phong VARCHAR(50) NOT NULL DEFAULT '',
  Huy_lop TINYINT(1) NOT NULL DEFAULT 0,
  Ly_do VARCHAR(500) NOT NULL DEFAULT '',
  Don_gia_tiet INT NOT NULL DEFAULT 0,
  So_tien_lop_tin_chi BIGINT NOT NULL DEFAULT 0,
  Don_gia_nop_sv INT NOT NULL DEFAULT 0
);
-- A student's course registration of a term/round; Da_duyet = approved, ID_lop_tc = credit class (if any).
CREATE TABLE svDangKyTinChi (
  ID_dk INT AUTO_INCREMENT PRIMARY KEY,
  ID_sv INT NOT NULL,
  Hoc_ky INT NOT NULL,
  Nam_hoc VARCHAR(20) NOT NULL,
  Dot INT NOT NULL DEFAULT 1,
  ID_mon INT NOT NULL,
  ID_lop_tc INT NULL,
  Hoc_lai TINYINT(1) NOT NULL DEFAULT 0,
  Thi_lai TINYINT(1) NOT NULL DEFAULT 0,
  Chuyen_nganh2 TINYINT(1) NOT NULL DEFAULT 0,
  Ngoai_gio TINYINT(1) NOT NULL DEFAULT 0,
  Da_duyet TINYINT(1) NOT NULL DEFAULT 1,
  KEY IX_DangKy (Hoc_ky, Nam_hoc, Dot, ID_sv)
);
-- Annual-system amounts due: gross So_tien per student, term, year, instalment (Dot) and fee item;
-- Loai_khoan_nop is the sixth key part the callers pass (always 0). Exemptions are applied when read.
CREATE TABLE svDanhSachKhoanNopNienChe (
  ID INT AUTO_INCREMENT PRIMARY KEY,
  ID_sv INT NOT NULL,
  ID_lop INT NOT NULL DEFAULT 0,
  Hoc_ky INT NOT NULL,
  Nam_hoc VARCHAR(20) NOT NULL,
  Dot INT NOT NULL DEFAULT 1,
  ID_thu_chi INT NOT NULL,
  Loai_khoan_nop INT NOT NULL DEFAULT 0,
  So_tien BIGINT NOT NULL DEFAULT 0,
  Ghi_chu VARCHAR(500) NOT NULL DEFAULT '',
  Ngay_cap_nhat DATETIME NULL,
  UNIQUE KEY UQ_KhoanNopNienChe (Hoc_ky, Nam_hoc, Dot, ID_sv, ID_thu_chi, Loai_khoan_nop)
);
-- Credit-system amounts due, one row per student and term/round (ID_thu_chi = the fee item it was priced under).
CREATE TABLE svDanhSachKhoanNopTinChi (
  ID INT AUTO_INCREMENT PRIMARY KEY,
  ID_sv INT NOT NULL,
  ID_lop INT NOT NULL DEFAULT 0,
  ID_doi_tuong_hoc_phi INT NOT NULL DEFAULT 0,
  Hoc_ky INT NOT NULL,
  Nam_hoc VARCHAR(20) NOT NULL,
  Dot INT NOT NULL DEFAULT 1,
  ID_thu_chi INT NOT NULL DEFAULT 0,
  So_tc_hoc_di DECIMAL(6,1) NOT NULL DEFAULT 0,
  So_tc_hoc_lai DECIMAL(6,1) NOT NULL DEFAULT 0,
  So_tc_hoc_di_nganh2 DECIMAL(6,1) NOT NULL DEFAULT 0,
  So_tc_hoc_lai_nganh2 DECIMAL(6,1) NOT NULL DEFAULT 0,
  So_tien_hoc_di BIGINT NOT NULL DEFAULT 0,
  So_tien_hoc_lai BIGINT NOT NULL DEFAULT 0,
  So_tien_hoc_di_nganh2 BIGINT NOT NULL DEFAULT 0,
  So_tien_hoc_lai_nganh2 BIGINT NOT NULL DEFAULT 0,
  So_tien_phai_nop BIGINT NOT NULL DEFAULT 0,
  So_tien_mien_giam BIGINT NOT NULL DEFAULT 0,
  So_tien_con_nop BIGINT NOT NULL DEFAULT 0,
  So_tien_bu_kinh_phi BIGINT NOT NULL DEFAULT 0,
  Mon_dang_ky TEXT NULL,
  Ngay_cap_nhat DATETIME NULL,
  UNIQUE KEY UQ_KhoanNopTinChi (Hoc_ky, Nam_hoc, Dot, ID_sv)
);
-- Per-course lines of svDanhSachKhoanNopTinChi.
CREATE TABLE svDanhSachKhoanNopTinChiMon (
  ID INT AUTO_INCREMENT PRIMARY KEY,
  ID_sv INT NOT NULL,
  Hoc_ky INT NOT NULL,
  Nam_hoc VARCHAR(20) NOT NULL,
  Dot INT NOT NULL DEFAULT 1,
  ID_mon INT NOT NULL,
  Hoc_lai TINYINT(1) NOT NULL DEFAULT 0,
  Chuyen_nganh2 TINYINT(1) NOT NULL DEFAULT 0,
  So_tin_chi DECIMAL(5,1) NOT NULL DEFAULT 0,
  Don_gia BIGINT NOT NULL DEFAULT 0,
  So_tien_phai_nop BIGINT NOT NULL DEFAULT 0,
  So_tien_mien_giam BIGINT NOT NULL DEFAULT 0,
  So_tien_con_nop BIGINT NOT NULL DEFAULT 0,
  So_tien_bu_kinh_phi BIGINT NOT NULL DEFAULT 0,
  Tinh_chat VARCHAR(50) NOT NULL DEFAULT '',
  KEY IX_KhoanNopTinChiMon (Hoc_ky, Nam_hoc, Dot, ID_sv)
);
-- Annual-system tuition debts per student and term.
CREATE TABLE svDanhSachNoHocPhiNienChe (
  ID_sv INT NOT NULL,
  Hoc_ky INT NOT NULL,
  Nam_hoc VARCHAR(20) NOT NULL,
  So_tien_no BIGINT NOT NULL DEFAULT 0,
  Ngay_cap_nhat DATETIME NULL,
  UserName VARCHAR(50) NOT NULL DEFAULT '',
  PRIMARY KEY (ID_sv, Hoc_ky, Nam_hoc)
);
