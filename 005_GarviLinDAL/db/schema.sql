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
