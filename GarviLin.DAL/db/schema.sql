-- UniFees database schema (MariaDB). Every table that the data layer (005 GarviLinDAL) uses.
-- Loaded into a fresh database by the README's test and start commands.
SET NAMES utf8mb4;

-- training contracts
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
) ENGINE=InnoDB;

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
) ENGINE=InnoDB;
-- classes and students: programmes (svHe), faculties (svKhoa), majors (svNganh), specialisations
-- (svChuyenNganh), classes (svLop), students (svSinhVien). Other tables join these; they hold every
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

-- receipts: receipt/payment voucher header and its fee lines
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
  Loai_khoan_nop INT NOT NULL DEFAULT 0,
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
-- core: users, functions and rights, class access, system parameters, user event log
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
-- reports: stored report layouts (C1Report XML by report name), titles and signers, print-menu settings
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

-- amounts due: credit registrations and classes, annual and credit amounts due, retake fees, debts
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
-- Loai_khoan_nop: the sixth key part, 0 = first major, 1 = second major. Exemptions are applied when read.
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
-- lists: fee category of each student per term, of the first and of the second major (0 = none)
-- (svDanhSachDoiTuongHocPhi; the category catalogue svDoiTuongHocPhi is with the catalogues), exemptions per student, term and fee item (svDanhSachMienGiamHocPhi: a
-- percentage and/or a fixed amount, both applied by the amounts-due lists), and the catalogue of policy
-- groups (svDoiTuong; svSinhVien.ID_dt, shown as Ten_dt and filtered as ID_doi_tuong_TS).
CREATE TABLE svDanhSachDoiTuongHocPhi (
  ID_sv INT NOT NULL,
  Hoc_ky INT NOT NULL,
  Nam_hoc VARCHAR(20) NOT NULL,
  ID_lop INT NULL,
  ID_doi_tuong_hoc_phi INT NOT NULL DEFAULT 0,
  ID_doi_tuong_hoc_phi_nganh2 INT NOT NULL DEFAULT 0,
  PRIMARY KEY (ID_sv, Hoc_ky, Nam_hoc)
);
CREATE TABLE svDanhSachMienGiamHocPhi (
  ID_sv INT NOT NULL,
  Hoc_ky INT NOT NULL,
  Nam_hoc VARCHAR(20) NOT NULL,
  ID_thu_chi INT NOT NULL,
  ID_lop INT NULL,
  Phan_tram_mien_giam DOUBLE NOT NULL DEFAULT 0,
  So_tien_mien_giam DECIMAL(18,0) NOT NULL DEFAULT 0,
  Ghi_chu_mien_giam VARCHAR(500) NOT NULL DEFAULT '',
  PRIMARY KEY (ID_sv, Hoc_ky, Nam_hoc, ID_thu_chi)
);
CREATE TABLE svDoiTuong (
  ID_dt INT AUTO_INCREMENT PRIMARY KEY,
  Ma_dt VARCHAR(20) NOT NULL DEFAULT '',
  Ten_dt VARCHAR(200) NOT NULL
);

-- catalogues: fee items (svLoaiThuChi; flags Hoc_phi, Kinh_phi_DT, Hoc_lai, Thi_lai pick the receipt kinds,
-- Khoan_thu_ktx = dormitory item), per-credit rates (svMucHocPhiTinChi) and per-course credit rates
-- (svMucHocPhiTinChiHocPhan), fee categories (svDoiTuongHocPhi), admission fees per year/programme/major
-- (svKhoanThuNhapHoc), receipt series per year (svBienLaiHoaDon), receipt kinds (svLoaiThu, Loai_thu of
-- svBienLaiThu) and the start number and series of each user per kind and Gian_thu (svBienLaiThuSoPhieu),
-- banks for online payment (svNganHangThanhToanOnline).
CREATE TABLE svLoaiThuChi (
  ID_thu_chi INT AUTO_INCREMENT PRIMARY KEY,
  Ten_thu_chi VARCHAR(200) NOT NULL,
  So_tien DECIMAL(18,0) NOT NULL DEFAULT 0,
  Thu_chi TINYINT(1) NOT NULL DEFAULT 1,
  Hoc_phi TINYINT(1) NOT NULL DEFAULT 0,
  Kinh_phi_DT TINYINT(1) NOT NULL DEFAULT 0,
  Hoc_lai TINYINT(1) NOT NULL DEFAULT 0,
  Thi_lai TINYINT(1) NOT NULL DEFAULT 0,
  Khoan_thu_ktx TINYINT(1) NOT NULL DEFAULT 0
);
CREATE TABLE svDoiTuongHocPhi (
  ID_doi_tuong_hoc_phi INT AUTO_INCREMENT PRIMARY KEY,
  Ten_doi_tuong_hoc_phi VARCHAR(200) NOT NULL,
  Ghi_chu VARCHAR(500) NOT NULL DEFAULT ''
);
CREATE TABLE svMucHocPhiTinChi (
  Hoc_ky INT NOT NULL,
  Nam_hoc VARCHAR(20) NOT NULL,
  ID_he INT NOT NULL,
  Dot INT NOT NULL,
  ID_doi_tuong_hoc_phi INT NOT NULL,
  Nganh2 TINYINT(1) NOT NULL DEFAULT 0,
  Hoc_lai TINYINT(1) NOT NULL DEFAULT 0,
  Ngoai_gio TINYINT(1) NOT NULL DEFAULT 0,
  Khoa_hoc INT NOT NULL DEFAULT 0,
  Mien_giam TINYINT(1) NOT NULL DEFAULT 0,
  Tinh_chat VARCHAR(50) NOT NULL DEFAULT '',
  So_tien DECIMAL(18,0) NOT NULL DEFAULT 0,
  So_tien_thuc_hanh DECIMAL(18,0) NOT NULL DEFAULT 0,
  Bu_kinh_phi DECIMAL(18,0) NOT NULL DEFAULT 0,
  PRIMARY KEY (Hoc_ky, Nam_hoc, ID_he, Dot, ID_doi_tuong_hoc_phi, Nganh2, Hoc_lai, Ngoai_gio, Khoa_hoc)
);
CREATE TABLE svMucHocPhiTinChiHocPhan (
  Hoc_ky INT NOT NULL,
  Nam_hoc VARCHAR(20) NOT NULL,
  ID_he INT NOT NULL,
  Dot INT NOT NULL,
  ID_doi_tuong_hoc_phi INT NOT NULL,
  ID_mon INT NOT NULL,
  So_tien DECIMAL(18,0) NOT NULL DEFAULT 0,
  So_tien_thuc_hanh DECIMAL(18,0) NOT NULL DEFAULT 0,
  PRIMARY KEY (Hoc_ky, Nam_hoc, ID_he, Dot, ID_doi_tuong_hoc_phi, ID_mon)
);
CREATE TABLE svKhoanThuNhapHoc (
  Nam_hoc VARCHAR(20) NOT NULL,
  ID_he INT NOT NULL,
  ID_nganh INT NOT NULL,
  ID_thu_chi INT NOT NULL,
  So_tien DECIMAL(18,0) NOT NULL DEFAULT 0,
  Chon_mac_dinh TINYINT(1) NOT NULL DEFAULT 0,
  PRIMARY KEY (Nam_hoc, ID_he, ID_nganh, ID_thu_chi)
);
CREATE TABLE svBienLaiHoaDon (
  Nam INT NOT NULL,
  Ky_hieu_bien_lai VARCHAR(50) NOT NULL,
  Ten_loai_bien_lai VARCHAR(200) NOT NULL DEFAULT '',
  Ky_hieu_mau_bien_lai VARCHAR(50) NOT NULL DEFAULT '',
  So_hoa_don_ton_tu INT NULL,
  So_hoa_don_ton_den INT NULL,
  So_hoa_don_phat_hanh_tu INT NULL,
  So_hoa_don_phat_hanh_den INT NULL,
  So_hoa_don_xoa_bo INT NULL,
  Hoa_don_xoa_bo_so VARCHAR(500) NOT NULL DEFAULT '',
  So_hoa_don_mat INT NULL,
  Hoa_don_mat VARCHAR(500) NOT NULL DEFAULT '',
  PRIMARY KEY (Nam, Ky_hieu_bien_lai)
);
CREATE TABLE svLoaiThu (
  Loai_thu INT NOT NULL PRIMARY KEY,
  Ten_loai_thu VARCHAR(100) NOT NULL
);
CREATE TABLE svBienLaiThuSoPhieu (
  UserName VARCHAR(50) NOT NULL,
  Loai_thu INT NOT NULL,
  Gian_thu INT NOT NULL DEFAULT 0,
  So_phieu_header VARCHAR(50) NOT NULL DEFAULT '',
  So_phieu_bat_dau INT NOT NULL DEFAULT 1,
  PRIMARY KEY (UserName, Loai_thu, Gian_thu)
);
CREATE TABLE svNganHangThanhToanOnline (
  ID_ngan_hang INT AUTO_INCREMENT PRIMARY KEY,
  Ma_ngan_hang VARCHAR(20) NOT NULL DEFAULT '',
  Ten_ngan_hang VARCHAR(200) NOT NULL,
  So_tai_khoan VARCHAR(50) NOT NULL DEFAULT '',
  Chu_tai_khoan VARCHAR(200) NOT NULL DEFAULT '',
  Chi_nhanh VARCHAR(200) NOT NULL DEFAULT '',
  Su_dung TINYINT(1) NOT NULL DEFAULT 1
);
-- e-invoices: the VNPT account of each user (one row per UserID, written by frmCapNhatThongTinHoaDon),
-- and the Viettel/BKAV connection settings. The invoice columns of a receipt are in svBienLaiThu.
CREATE TABLE htHoaDonDienTu (
  UserID INT NOT NULL PRIMARY KEY,
  Ten_dang_nhap_hoa_don VARCHAR(100) NOT NULL DEFAULT '',
  Mat_khau_hoa_don VARCHAR(200) NOT NULL DEFAULT '',
  Ten_dang_nhap_service_hoa_don VARCHAR(100) NOT NULL DEFAULT '',
  Mat_khau_service_hoa_don VARCHAR(200) NOT NULL DEFAULT '',
  PatternVNPT VARCHAR(50) NOT NULL DEFAULT '',
  SerialVNPT VARCHAR(50) NOT NULL DEFAULT '',
  LinkPublishService VARCHAR(500) NOT NULL DEFAULT '',
  LinkPortalService VARCHAR(500) NOT NULL DEFAULT '',
  LinkBusinessService VARCHAR(500) NOT NULL DEFAULT ''
);
CREATE TABLE svHoaDonDienTuViettelCauHinh (
  ID INT AUTO_INCREMENT PRIMARY KEY,
  UserName VARCHAR(100) NOT NULL DEFAULT '',
  PassWord VARCHAR(200) NOT NULL DEFAULT '',
  templateCode VARCHAR(50) NOT NULL DEFAULT '',
  invoiceSeries VARCHAR(50) NOT NULL DEFAULT '',
  LinkAPI VARCHAR(500) NOT NULL DEFAULT '',
  sellerLegalName VARCHAR(300) NOT NULL DEFAULT '',
  sellerAddressLine VARCHAR(500) NOT NULL DEFAULT '',
  sellerTaxCode VARCHAR(50) NOT NULL DEFAULT '',
  sellerPhoneNumber VARCHAR(50) NOT NULL DEFAULT '',
  sellerEmail VARCHAR(200) NOT NULL DEFAULT '',
  sellerBankName VARCHAR(200) NOT NULL DEFAULT '',
  sellerBankAccount VARCHAR(50) NOT NULL DEFAULT '',
  Supplier VARCHAR(20) NOT NULL DEFAULT ''
);

-- student finances and support: living-cost support categories (svLoaiChiTieu) and provinces (svTinh);
-- the students approved for living-cost support per term (svDanhSachDuyetHoTroSinhHoatPhi, Trang_thai 1 = approved,
-- ID_tinh_dau_thau = province); the amount given per student and month of a term (svDanhSachHoTroSinhHoatPhi).
-- Tuition support is the top-up So_tien_bu_kinh_phi of svDanhSachKhoanNopTinChi.
CREATE TABLE svLoaiChiTieu (
  ID_loai_chi_tieu INT AUTO_INCREMENT PRIMARY KEY,
  Ten_loai_chi_tieu VARCHAR(200) NOT NULL
);
CREATE TABLE svTinh (
  ID_tinh INT AUTO_INCREMENT PRIMARY KEY,
  Ten_tinh VARCHAR(100) NOT NULL
);
CREATE TABLE svDanhSachDuyetHoTroSinhHoatPhi (
  ID_sv INT NOT NULL,
  Hoc_ky INT NOT NULL,
  Nam_hoc VARCHAR(20) NOT NULL,
  ID_loai_chi_tieu INT NOT NULL DEFAULT 0,
  ID_tinh_dau_thau INT NOT NULL DEFAULT 0,
  So_tin_chi_dk DECIMAL(5,1) NOT NULL DEFAULT 0,
  Trang_thai INT NOT NULL DEFAULT 0,
  Nguoi_duyet VARCHAR(100) NOT NULL DEFAULT '',
  Ngay_duyet DATETIME NULL,
  PRIMARY KEY (ID_sv, Hoc_ky, Nam_hoc)
);
CREATE TABLE svDanhSachHoTroSinhHoatPhi (
  ID_sv INT NOT NULL,
  Hoc_ky INT NOT NULL,
  Nam_hoc VARCHAR(20) NOT NULL,
  Thang INT NOT NULL,
  So_tien_sinh_hoat_phi BIGINT NOT NULL DEFAULT 0,
  PRIMARY KEY (ID_sv, Hoc_ky, Nam_hoc, Thang)
);
