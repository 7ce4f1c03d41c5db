-- UniFees database schema (MariaDB). Every table that the data layer (005 GarviLinDAL) uses.
-- Loaded into a fresh database by the README's test and start commands.
SET NAMES utf8mb4;

-- [4/15] classes and students: programmes (svHe), faculties (svKhoa), majors (svNganh), specialisations
-- (svChuyenNganh), classes (svLop), students (svSinhVien). Other issues join these; they hold every
-- column the screens read from a student or class. svChuyenNganh has no ID_lop/ID_he/ID_khoa/Khoa_hoc,
-- so access conditions on svLop stay unambiguous in "svLop a INNER JOIN svChuyenNganh b".
CREATE TABLE svHe (
  ID_he INT AUTO_INCREMENT PRIMARY KEY,
  Ma_he VARCHAR(20) NOT NULL DEFAULT '',
  Ten_he VARCHAR(200) NOT NULL
);
CREATE TABLE svKhoa (
  ID_khoa INT AUTO_INCREMENT PRIMARY KEY,
  Ma_khoa VARCHAR(20) NOT NULL DEFAULT '',
  Ten_khoa VARCHAR(200) NOT NULL
);
CREATE TABLE svNganh (
  ID_nganh INT AUTO_INCREMENT PRIMARY KEY,
  Ma_nganh VARCHAR(20) NOT NULL DEFAULT '',
  Ten_nganh VARCHAR(200) NOT NULL
);
CREATE TABLE svChuyenNganh (
  ID_chuyen_nganh INT AUTO_INCREMENT PRIMARY KEY,
  Ma_chuyen_nganh VARCHAR(20) NOT NULL DEFAULT '',
  Chuyen_nganh VARCHAR(200) NOT NULL,
  ID_nganh INT NOT NULL
);
-- Khoa_hoc: intake number; Nien_khoa: years of study ("2022-2026"); ID_dt: training programme (plan)
-- of the class; Ra_truong: the class has graduated; Quyet_dinh: founding decision.
CREATE TABLE svLop (
  ID_lop INT AUTO_INCREMENT PRIMARY KEY,
  Ten_lop VARCHAR(100) NOT NULL,
  ID_he INT NOT NULL,
  ID_khoa INT NOT NULL,
  Khoa_hoc INT NOT NULL,
  ID_chuyen_nganh INT NOT NULL,
  Nien_khoa VARCHAR(20) NOT NULL DEFAULT '',
  ID_dt INT NULL,
  Ra_truong TINYINT(1) NOT NULL DEFAULT 0,
  Quyet_dinh VARCHAR(500) NOT NULL DEFAULT ''
);
-- ID_lop NULL = not yet placed in a class; Thoi_hoc NULL = studying, 1 = stopped. ID_dt: policy group
-- (đối tượng); ID_he_nhap_hoc/ID_nganh_nhap_hoc: programme/major of admission (fees of the intake).
CREATE TABLE svSinhVien (
  ID_sv INT AUTO_INCREMENT PRIMARY KEY,
  Ma_sv VARCHAR(20) NOT NULL UNIQUE,
  Ho_ten VARCHAR(100) NOT NULL,
  Ngay_sinh DATE NULL,
  Gioi_tinh VARCHAR(10) NOT NULL DEFAULT 'Nam',
  ID_lop INT NULL,
  Ten_to VARCHAR(50) NOT NULL DEFAULT '',
  SBD VARCHAR(20) NOT NULL DEFAULT '',
  Noi_sinh VARCHAR(200) NOT NULL DEFAULT '',
  Que_quan VARCHAR(200) NOT NULL DEFAULT '',
  Ho_khau_tt VARCHAR(300) NOT NULL DEFAULT '',
  Ten_tinh VARCHAR(100) NOT NULL DEFAULT '',
  Ten_huyen VARCHAR(100) NOT NULL DEFAULT '',
  ID_dt INT NULL,
  Ten_kv VARCHAR(20) NOT NULL DEFAULT '',
  Nganh_tuyen_sinh VARCHAR(200) NOT NULL DEFAULT '',
  Diem1 DECIMAL(5,2) NULL,
  Diem2 DECIMAL(5,2) NULL,
  Diem3 DECIMAL(5,2) NULL,
  Diem_thuong DECIMAL(5,2) NULL,
  Tong_diem DECIMAL(5,2) NULL,
  Dang_ky_hoc TINYINT(1) NOT NULL DEFAULT 0,
  ID_he_nhap_hoc INT NULL,
  ID_nganh_nhap_hoc INT NULL,
  So_TK_ATM VARCHAR(30) NOT NULL DEFAULT '',
  Ma_so_thue VARCHAR(20) NOT NULL DEFAULT '',
  Ten_co_quan VARCHAR(200) NOT NULL DEFAULT '',
  Dia_chi_co_quan VARCHAR(300) NOT NULL DEFAULT '',
  Chuc_vu_don_vi_cong_tac VARCHAR(200) NOT NULL DEFAULT '',
  Dienthoai_canhan VARCHAR(30) NOT NULL DEFAULT '',
  Email VARCHAR(100) NOT NULL DEFAULT '',
  Xep_loai_tot_nghiep VARCHAR(50) NOT NULL DEFAULT '',
  Thoi_hoc TINYINT NULL,
  KEY IX_svSinhVien_Lop (ID_lop)
);
