-- UniFees database schema (MariaDB). Every table that the data layer (005 GarviLinDAL) uses.
-- Loaded into a fresh database by the README's test and start commands.
SET NAMES utf8mb4;

-- [14/15] training contracts
CREATE TABLE HopDongDaoTao (
    ID_hd INT AUTO_INCREMENT PRIMARY KEY,
    So_HD VARCHAR(50) NOT NULL DEFAULT '',
    Ngay_ky_hd DATETIME NULL,
    Ma_lop VARCHAR(50) NOT NULL DEFAULT '',
    Ten_lop VARCHAR(255) NOT NULL DEFAULT '',
    Khoa VARCHAR(50) NOT NULL DEFAULT '',
    Ngay_khai_giang DATETIME NULL,
    Dia_chi VARCHAR(255) NOT NULL DEFAULT '',
    Dien_thoai_lien_lac VARCHAR(100) NOT NULL DEFAULT '',
    So_hoc_vien INT NOT NULL DEFAULT 0,
    Muc_hoc_phi DECIMAL(18,0) NOT NULL DEFAULT 0,
    So_tien_bo_sung1 DECIMAL(18,0) NOT NULL DEFAULT 0,
    Dien_giai_bo_sung1 VARCHAR(255) NOT NULL DEFAULT '',
    So_tien_bo_sung2 DECIMAL(18,0) NOT NULL DEFAULT 0,
    Dien_giai_bo_sung2 VARCHAR(255) NOT NULL DEFAULT '',
    -- instalments hold the text typed on the form (e.g. "1,500,000.0")
    Thanh_toan_dot1 VARCHAR(50) NOT NULL DEFAULT '',
    Thanh_toan_dot2 VARCHAR(50) NOT NULL DEFAULT '',
    Thanh_toan_dot3 VARCHAR(50) NOT NULL DEFAULT '',
    Thanh_toan_dot4 VARCHAR(50) NOT NULL DEFAULT '',
    Han_thanh_toan_dot1 DATETIME NULL,
    Han_thanh_toan_dot2 DATETIME NULL,
    Han_thanh_toan_dot3 DATETIME NULL,
    Han_thanh_toan_dot4 DATETIME NULL,
    So_tien_tra_benA DECIMAL(18,0) NOT NULL DEFAULT 0,
    Dien_giai_tra_benA VARCHAR(255) NOT NULL DEFAULT '',
    Ghi_chu VARCHAR(500) NOT NULL DEFAULT '',
    Noi_dung_hop_dong TEXT NULL,
    Ngay_ket_thuc_hop_dong DATETIME NULL,
    Thanh_ly_hop_dong TINYINT(1) NOT NULL DEFAULT 0,
    So_tin_chi INT NOT NULL DEFAULT 0,
    Chi_phi_tin_chi INT NOT NULL DEFAULT 0,
    CreateUserName VARCHAR(50) NOT NULL DEFAULT '',
    ModifyUserName VARCHAR(50) NOT NULL DEFAULT '',
    CreateDate DATETIME NULL,
    ModifyDate DATETIME NULL
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE HopDongDaoTaoThanhToan (
    ID_tt INT AUTO_INCREMENT PRIMARY KEY,
    ID_hd INT NOT NULL,
    So_chung_tu VARCHAR(50) NOT NULL DEFAULT '',
    Ngay_chung_tu DATETIME NOT NULL,
    Nguoi_nop VARCHAR(255) NOT NULL DEFAULT '',
    Dia_chi VARCHAR(255) NOT NULL DEFAULT '',
    Noi_dung VARCHAR(500) NOT NULL DEFAULT '',
    So_tien DECIMAL(18,0) NOT NULL DEFAULT 0,
    Thu TINYINT(1) NOT NULL DEFAULT 0,
    Chi TINYINT(1) NOT NULL DEFAULT 0,
    Ghi_chu VARCHAR(500) NOT NULL DEFAULT '',
    CreateUserName VARCHAR(50) NOT NULL DEFAULT '',
    ModifyUserName VARCHAR(50) NOT NULL DEFAULT '',
    CreateDate DATETIME NULL,
    ModifyDate DATETIME NULL,
    KEY IX_HopDongDaoTaoThanhToan_ID_hd (ID_hd),
    CONSTRAINT FK_HopDongDaoTaoThanhToan_HopDongDaoTao FOREIGN KEY (ID_hd) REFERENCES HopDongDaoTao (ID_hd)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
