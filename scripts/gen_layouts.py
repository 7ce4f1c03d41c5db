#!/usr/bin/env python3
"""Writes the stored report layouts (htBaoCao rows of db/seed.sql, block "reports: layouts").

Each layout is the plainest working C1Report XML (see stubs/C1/C1Report.vb): a report header with the
title fields that TaoBaoCaoMau fills, a page header of column labels, one detail field per column of the
report's data, a footer with totals of the amount columns and the signature block, and page numbers.
Usage: python3 scripts/gen_layouts.py   (rewrites the block in place)
"""
import os, re
from xml.sax.saxutils import escape

STUDENT = "Ma_sv Ho_ten Ngay_sinh Gioi_tinh Ten_lop"
RECEIPTS = "So_phieu Ngay_thu Ma_sv Ho_ten Ten_lop So_tien Noi_dung Nguoi_thu Ghi_chu"
LEPHI = "Ma_sv Ho_ten Ten_lop Thieu_thua_ky_truoc so_tien_nop So_tien_mien_giam So_tien_da_nop So_tien_tra_lai Thieu_thua Thieu_thua_cuoi_cung"
TINCHI = "Ma_sv Ho_ten Ten_lop Thieu_thua_ky_truoc So_tien_phai_nop So_tien_mien_giam so_tien_nop So_tien_da_nop So_tien_tra_lai Thieu_thua Thieu_thua_cuoi_cung"
MONTINCHI = "Ma_sv Ho_ten Ten_lop Ky_hieu Ten_mon So_tien_phai_nop So_tien_mien_giam So_tien_con_nop So_tien_bu_kinh_phi So_tien_da_nop Thieu_thua"
NIENCHE = STUDENT + " So_tien_phai_nop Phan_tram_mien_giam So_tien_mien_giam So_tien_con_nop Ghi_chu"
HOCPHITC = STUDENT + " Ten_doi_tuong_hoc_phi So_tin_chi_hoc_di So_tin_chi_hoc_lai So_tien_phai_nop Phan_tram_mien_giam So_tien_mien_giam So_tien_bu_kinh_phi So_tien_con_nop"
CHUNGTU = "So_chung_tu Ngay_chung_tu Nguoi_nop Dia_chi Noi_dung So_tien"
PHIEU = "Mau_so So_phieu_header So_chung_tu Ngay_chung_tu Ma_so_thue Nguoi_nop Dia_chi Noi_dung So_tien So_tien_chu Nguoi_thu"

# name: (columns, options). Options: land = landscape; left = width of the fixed columns: to their right, to the right
# margin, the block of the columns that a mdlBaoCaoTongHop builder adds, framed in the page header, the rows and the footer
# (Le_trai places the builder's headers: left edge, and height below top; Do_rong gives their width; months: the month
# builder, whose headers stand below Do_rong's top, inside Le_trai; totals = 0: the builder adds no totals to the footer);
# band = a label over the block above top;
# by = group columns (summary rows per group, detail hidden); groups = group columns whose headers the builder fills;
# sum = the columns the footer adds up (else the amount columns); count = the column under which the footer counts the
# students (with by: each summary row counts its own); names = labels that differ from LABEL's;
# title = the report's title, when its handler passes none; head = columns printed once under the titles ("Label: value");
# wide = column widths in shares (beside WIDE); header = the page header's height; letter = one "Label: value" line
# per column instead of a table; words = the column of the total in words, printed under the Cộng row; sign = "page": the
# date and signatures at the foot of each page, so that the footer is the Cộng row alone (its builder gives the footer's
# totals the footer's height).
R = {
    "BaoCaoTinhHinhSuDungHoaDon": ("STT Ten_loai_bien_lai Ky_hieu_mau_bien_lai Ky_hieu_bien_lai So_hoa_don_ton_tu So_hoa_don_ton_den So_hoa_don_phat_hanh_tu So_hoa_don_phat_hanh_den So_su_dung_tu So_su_dung_den So_da_su_dung So_hoa_don_xoa_bo Hoa_don_xoa_bo_so So_hoa_don_mat Hoa_don_mat So_hoa_don_huy Hoa_don_huy So_ton_cuoi_tu So_ton_cuoi_den So_ton_cuoi", {"land": 1, "margin": 360, "title": "BÁO CÁO TÌNH HÌNH SỬ DỤNG HÓA ĐƠN", "head": ["Ma_so_thue", "Dia_chi"], "header": 700, "wide": {"STT": 0.8, "Ten_loai_bien_lai": 3, "Ky_hieu_mau_bien_lai": 1.6, "Hoa_don_xoa_bo_so": 2, "Hoa_don_mat": 2, "Hoa_don_huy": 2}}),
    "BienLaiThuDanhSachChiTiet": (RECEIPTS, {"land": 1}),
    "BienLaiThuDanhSachChiTietMau2": ("So_phieu Ngay_thu Ma_sv Ho_ten Ngay_sinh Ten_lop So_tien Noi_dung", {"land": 1}),
    "BienLaiThuDanhSachChiTietMau3": ("So_phieu Ngay_thu Ma_sv Ho_ten Ten_lop So_tien Nguoi_thu", {}),
    "BienLaiThuDanhSachTongHopTheoHe": ("Ten_lop So_tien", {"by": ["Ten_lop"]}),
    "BienLaiThuDanhSachTongHop": ("Ngay_thu So_tien", {"by": ["Ngay_thu"], "words": "So_tien_bang_chu"}),
    "BienLaiThuDanhSachTongHopKhoanThu": ("Ten_he Ten_thu_chi Nguoi_thu So_phieu So_tien1", {"land": 1, "title": "TỔNG HỢP THEO KHOẢN THU"}),
    "BienLaiThuDanhSachTongHopKhoanChi": ("Ten_he Ten_thu_chi Nguoi_thu So_phieu So_tien1", {"land": 1, "title": "TỔNG HỢP KHOẢN CHI"}),
    "BienLaiThuDanhSachChiTietKhoanThu": ("So_phieu Ngay_thu Ma_sv Ho_ten Ten_lop", {"land": 1, "left": 7000}),
    "BienLaiThuDanhSachChiTietKhoanThuNhapHoc": ("So_phieu Ngay_thu Ma_sv Ho_ten Ten_lop", {"land": 1, "left": 7000}),
    "BienLaiThuDanhSachChiTietKhoanThuTheoLop": ("Ten_lop", {"land": 1, "left": 2850, "groups": ["Ten_he", "Ten_khoa", "Ten_lop"], "sign": "page"}),
    "DanhSachTongHopBaoCaoThuChi": ("Ten_thu_chi So_tien_phai_nop So_tien_da_nop So_tien_hoan_tra So_tien_thieu", {}),
    "DanhSachDoiTuongHocPhiChiTiet": (STUDENT + " Que_quan Ten_doi_tuong_hoc_phi Ten_loai_chi_tieu", {"land": 1}),
    "DanhSachDoiTuongHocPhiTongHop": ("Ten_lop Ten_doi_tuong_hoc_phi So_sv", {"by": ["Ten_lop", "Ten_doi_tuong_hoc_phi"], "count": "So_sv"}),
    "DanhSachHoTroTienSinhHoatPhiChiTiet": ("Ma_sv Ho_ten Ten_lop", {"land": 1, "left": 5000, "header": 640, "top": 320, "band": "Hỗ trợ sinh hoạt phí theo tháng", "months": 1}),
    "DanhSachHoTroTienSinhHoatPhiChiTietMau2": ("Ma_sv Ho_ten Ngay_sinh", {"land": 1, "left": 5000, "header": 640, "top": 320, "band": "Hỗ trợ sinh hoạt phí theo tháng", "months": 1}),
    "DanhSachHoTroTienSinhHoatPhiTongHop": ("Ma_sv Ho_ten Ten_lop Ten_loai_chi_tieu So_tin_chi_dk " + " ".join("So_tien_thang%d" % m for m in range(1, 13)) + " So_tien_sinh_hoat_phi", {"land": 1, "margin": 360, "wide": {"Ho_ten": 2.6, "Ten_lop": 1.2, "Ten_loai_chi_tieu": 1.8, "So_tin_chi_dk": 0.8, "So_tien_sinh_hoat_phi": 1.3}}),
    "Danhsachsinhviennoisinh": (STUDENT + " Noi_sinh", {"count": "Ho_ten"}),
    "DanhsachsinhviennoisinhNhieuLop": (STUDENT + " Noi_sinh", {"count": "Ho_ten"}),
    "DanhsachSinhVienSBD": ("SBD Ma_sv Ho_ten Ngay_sinh Ten_lop", {"count": "Ho_ten"}),
    "DanhsachsinhvienSBDNhieuLop": ("SBD Ma_sv Ho_ten Ngay_sinh Ten_lop", {"count": "Ho_ten"}),
    "DanhSachSinhVien": (STUDENT, {"count": "Ho_ten"}),
    "DanhSachSinhVienNhieuLop": (STUDENT, {"count": "Ho_ten"}),
    "DanhsachSinhVienTongDiem": ("Ma_sv Ho_ten Ngay_sinh Ten_lop Tong_diem", {"count": "Ho_ten"}),
    "DanhsachSinhVienTongDiemNhieuLop": ("Ma_sv Ho_ten Ngay_sinh Ten_lop Tong_diem", {"count": "Ho_ten"}),
    "DanhSachMienGiamChiTiet": (STUDENT + " Ten_dt Phan_tram_mien_giam So_tien_mien_giam Ghi_chu_mien_giam", {"land": 1}),
    "DanhSachMienGiamTongHop": ("Ten_lop Ten_dt So_tien_mien_giam", {"by": ["Ten_lop", "Ten_dt"]}),
    "PhieuThuHopDongDaoTao": (PHIEU, {"letter": 1, "title": "PHIẾU THU"}),
    "PhieuChiHopDongDaoTao": (PHIEU, {"letter": 1, "title": "PHIẾU CHI", "names": {"Nguoi_nop": "Người nhận", "Nguoi_thu": "Người chi"}}),
    "DanhSachHopDongDaoTaoChungTu": (CHUNGTU + " Thu Chi", {"land": 1}),
    "DanhSachHopDongDaoTao": ("So_HD Ngay_ky_hd Ma_lop Ten_lop Ngay_khai_giang So_hoc_vien Muc_hoc_phi Thanh_tien Tong_thu Da_thanh_toan So_tien_con_lai", {"land": 1, "title": "DANH SÁCH THU HỢP ĐỒNG", "wide": {"So_HD": 1.5, "Ten_lop": 2}}),
    "BangTongHopCongNoPhaiThuCuaHocVien": ("So_HD Ngay_ky_hd Ten_lop Tong_thu Da_thanh_toan So_tien_con_lai Dot_thanh_toan So_tien_den_han Thoi_gian_den_han_thanh_toan", {"land": 1, "title": "BẢNG TỔNG HỢP CÔNG NỢ PHẢI THU CỦA HỌC VIỆN", "wide": {"So_HD": 1.5, "Ten_lop": 2, "Dot_thanh_toan": 0.6}}),
    "DanhSachSoTienMoLopTinChi": ("Ky_hieu Ten_mon So_tin_chi Ten_lop_tc So_sv_dang_ky Don_gia_tiet So_tien_lop_tin_chi Don_gia_nop_sv Ly_do", {"land": 1, "sum": ["So_tien_lop_tin_chi"]}),
    "DanhSachKhoanThuChiTiet": (NIENCHE, {"land": 1}),
    "DanhSachKhoanThuTongHop": ("Ten_lop So_tien_phai_nop So_tien_mien_giam So_tien_con_nop", {"by": ["Ten_lop"]}),
    "DanhSachKhoanThuChiTietMienGiam": (NIENCHE, {"land": 1}),
    "DanhSachKhoanThuChiTietNhieuKhoan": ("Ma_sv Ho_ten Ngay_sinh Ten_lop", {"land": 1, "left": 7000, "margin": 360, "header": 830, "top": 330, "band": "Các khoản phải nộp", "totals": 0}),
    "DanhSachKhoanThuTongHopNhieuKhoanTheoLop": ("Ten_lop So_tien_phai_nop So_tien_mien_giam So_tien_con_nop", {"by": ["Ten_lop"]}),
    "DanhSachKhoanThuTongHopNhieuKhoan": ("Ma_sv Ho_ten Ten_lop So_tien_phai_nop So_tien_mien_giam So_tien_con_nop", {}),
    "DanhSachKhoanThuChiTietTinChi": (HOCPHITC, {"land": 1}),
    "DanhSachKhoanThuTongHopTinChi": ("Ten_lop So_tien_phai_nop So_tien_mien_giam So_tien_bu_kinh_phi So_tien_con_nop", {"by": ["Ten_lop"]}),
    "DanhSachKhoanThuTongHopTinChiKhoaHoc": ("Ten_lop So_tien_phai_nop So_tien_mien_giam So_tien_bu_kinh_phi So_tien_con_nop", {"by": ["Ten_lop"]}),
    "DanhSachKhoanThuChiTietTinChiMienGiam": (STUDENT + " Ten_doi_tuong_hoc_phi So_tien_phai_nop Phan_tram_mien_giam So_tien_mien_giam", {"land": 1}),
    "DanhSachKhoanThuChiTietTinChiHoTroHocPhi": (STUDENT + " So_tien_phai_nop So_tien_bu_kinh_phi So_tien_con_nop", {"land": 1}),
    "DanhSachKhoanThuChiTietTinChiHoTroHocPhiMau2": ("Ma_sv Ho_ten Ten_lop So_tin_chi_hoc_di So_tien_bu_kinh_phi", {}),
    "QuyetDinhThanhLapLop": ("Ten_lop So_sv Nien_khoa Ten_khoa Chuyen_nganh", {"sum": ["So_sv"], "wide": {"Ten_khoa": 2, "Chuyen_nganh": 2}}),
    "DanhSachTongHopHocPhiChiTietSinhVienMonTinChi": (MONTINCHI, {"land": 1}),
    "DanhSachTongHopHocPhiChiTietSinhVienMonTinChiChuyenNganh": (MONTINCHI, {"land": 1}),
    "DanhSachTongHopTheoMonTinChi": ("Ky_hieu Ten_mon So_tien_phai_nop So_tien_mien_giam So_tien_con_nop So_tien_bu_kinh_phi So_tien_da_nop Thieu_thua", {"land": 1, "by": ["Ky_hieu", "Ten_mon"]}),
    "DanhSachTongHopHocPhiChiTietSinhVien": (TINCHI, {"land": 1}),
    "DanhSachTongHopHocPhiChiTietSinhVienToanKhoa": (LEPHI, {"land": 1}),
    "DanhSachTongHopTheoLop": ("Ten_lop Thieu_thua_ky_truoc So_tien_phai_nop So_tien_mien_giam so_tien_nop So_tien_da_nop So_tien_tra_lai Thieu_thua Thieu_thua_cuoi_cung", {"land": 1, "by": ["Ten_lop"]}),
    "DanhSachTongHopTheoLopToanKhoa": ("Ten_lop Thieu_thua_ky_truoc so_tien_nop So_tien_mien_giam So_tien_da_nop So_tien_tra_lai Thieu_thua Thieu_thua_cuoi_cung", {"land": 1, "by": ["Ten_lop"]}),
    "DanhSachTongHopDoiTruHocPhi": ("Ma_sv Ho_ten Ten_lop Thieu_thua_ky_truoc so_tien_nop So_tien_da_nop Thieu_thua So_tien_doi_tru Thieu_thua_cuoi_cung", {"land": 1}),
    "DanhSachTongHopTheoNopHocPhi": (LEPHI, {"land": 1}),
    "DanhSachTongHopTheoNopLePhiLapThu": (LEPHI, {"land": 1}),
    "GiayXacNhanHoanThanhNghiaVuTaiChinh": (None, {"letter": 1}),
    "ThongTinTaiChinhSinhVien": ("Ten_thu_chi So_tien_phai_nop So_tien_mien_giam So_tien_bu_kinh_phi So_tien_con_nop So_tien_da_nop So_tien_hoan_tra So_tien_thieu_thua", {"land": 1, "head": ["Ma_sv", "Ho_ten", "Ten_lop"]}),
    "ThongTinTaiChinhSinhVienPhaiNop": ("Hoc_ky Nam_hoc Ten_thu_chi So_tien_phai_nop So_tien_mien_giam So_tien_bu_kinh_phi So_tien_con_nop", {"land": 1}),
    "ThongTinTaiChinhSinhVienBienLai": ("Hoc_ky Nam_hoc So_phieu Ngay_thu Nguoi_thu Ten_thu_chi So_tien_thuc_nop ThuCheck ChiCheck", {"land": 1}),
    "ThongTinTaiChinhSinhVienHoTroHP": ("Hoc_ky Nam_hoc So_tin_chi_ho_tro Ten_thu_chi So_tien", {}),
    "ThongTinTaiChinhSinhVienHoTroSHP": ("Thang Hoc_ky Nam_hoc Ten_thu_chi So_tien", {}),
    "TongHopThongTinHoTro": ("Ma_sv Ho_ten Ten_lop So_tin_chi_ho_tro So_tien_ho_tro_hoc_phi So_thang_ho_tro So_tien_ho_tro_sinh_hoat_phi So_tien_ho_tro", {"land": 1}),
}

LABEL = {
    "Ma_sv": "Mã SV", "Ho_ten": "Họ và tên", "Ngay_sinh": "Ngày sinh", "Gioi_tinh": "Giới tính", "Ten_lop": "Lớp",
    "Noi_sinh": "Nơi sinh", "Que_quan": "Quê quán", "SBD": "SBD", "Tong_diem": "Tổng điểm", "So_phieu": "Số phiếu",
    "Ngay_thu": "Ngày thu", "So_tien": "Số tiền", "Noi_dung": "Nội dung", "Nguoi_thu": "Người thu", "Ghi_chu": "Ghi chú",
    "Ten_thu_chi": "Khoản thu", "So_tien_phai_nop": "Phải nộp", "So_tien_mien_giam": "Miễn giảm", "So_tien_con_nop": "Còn nộp",
    "So_tien_da_nop": "Đã nộp", "so_tien_nop": "Nộp kỳ này", "So_tien_tra_lai": "Trả lại", "So_tien_hoan_tra": "Hoàn trả",
    "Thieu_thua": "Thiếu/thừa", "Thieu_thua_ky_truoc": "Thiếu/thừa kỳ trước", "Thieu_thua_cuoi_cung": "Thiếu/thừa cuối",
    "So_tien_thieu_thua": "Thiếu/thừa", "So_tien_thieu": "Còn thiếu", "So_tien_bu_kinh_phi": "Hỗ trợ", "Phan_tram_mien_giam": "% miễn giảm",
    "Ten_doi_tuong_hoc_phi": "Đối tượng học phí", "Ten_loai_chi_tieu": "Loại chỉ tiêu", "Ten_dt": "Đối tượng", "Hoc_ky": "Học kỳ",
    "Nam_hoc": "Năm học", "Ky_hieu": "Ký hiệu", "Ten_mon": "Học phần", "So_tin_chi": "Số TC", "Thang": "Tháng",
    "Ten_khoa": "Khoa", "Chuyen_nganh": "Chuyên ngành", "So_sv": "Số SV", "Nien_khoa": "Niên khóa", "So_tien_bang_chu": "Bằng chữ",
    "Ten_he": "Hệ", "So_tien1": "Số tiền", "Ten_lop_tc": "Lớp tín chỉ", "So_sv_dang_ky": "SV đăng ký", "Don_gia_tiet": "Đơn giá tiết",
    "So_tien_lop_tin_chi": "Số tiền lớp TC", "Don_gia_nop_sv": "Đơn giá nộp SV", "Ly_do": "Ghi chú", "STT": "STT",
    "Ten_loai_bien_lai": "Tên loại hóa đơn", "Ky_hieu_mau_bien_lai": "Ký hiệu mẫu", "Ky_hieu_bien_lai": "Ký hiệu",
    "So_hoa_don_ton_tu": "Tồn đầu kỳ từ số", "So_hoa_don_ton_den": "Tồn đầu kỳ đến số", "So_hoa_don_phat_hanh_tu": "Phát hành từ số",
    "So_hoa_don_phat_hanh_den": "Phát hành đến số", "So_su_dung_tu": "Sử dụng từ số", "So_su_dung_den": "Sử dụng đến số",
    "So_da_su_dung": "Số đã sử dụng", "So_hoa_don_xoa_bo": "Số xóa bỏ", "Hoa_don_xoa_bo_so": "Xóa bỏ các số", "So_hoa_don_mat": "Số mất",
    "Hoa_don_mat": "Mất các số", "So_hoa_don_huy": "Số hủy", "Hoa_don_huy": "Hủy các số", "So_ton_cuoi_tu": "Tồn cuối kỳ từ số",
    "So_ton_cuoi_den": "Tồn cuối kỳ đến số", "So_ton_cuoi": "Số tồn cuối kỳ", "Ma_so_thue": "Mã số thuế", "Dia_chi": "Địa chỉ",
    "So_HD": "Số HĐ", "Ngay_ky_hd": "Ngày ký", "Ma_lop": "Mã lớp", "Ngay_khai_giang": "Ngày khai giảng", "So_hoc_vien": "Số học viên",
    "Muc_hoc_phi": "Mức học phí", "Thanh_tien": "Thành tiền", "Tong_thu": "Tổng thu", "Da_thanh_toan": "Đã thanh toán",
    "So_tien_con_lai": "Còn lại", "Dot_thanh_toan": "Đợt", "So_tien_den_han": "Số tiền đến hạn", "Thoi_gian_den_han_thanh_toan": "Hạn thanh toán",
    "So_chung_tu": "Số chứng từ", "Ngay_chung_tu": "Ngày chứng từ", "Nguoi_nop": "Người nộp", "Thu": "Thu", "Chi": "Chi",
    "Mau_so": "Mẫu số", "So_phieu_header": "Ký hiệu", "So_tien_chu": "Bằng chữ", "So_tin_chi_hoc_di": "Số TC học",
    "So_tin_chi_hoc_lai": "Số TC học lại", "So_tin_chi_dk": "Số TC đăng ký", "So_tien_sinh_hoat_phi": "Tổng tiền",
    "Ghi_chu_mien_giam": "Ghi chú", "So_tien_thuc_nop": "Thực nộp", "ThuCheck": "Thu", "ChiCheck": "Chi",
    "So_tin_chi_ho_tro": "Số TC hỗ trợ", "So_tien_ho_tro_hoc_phi": "Hỗ trợ học phí", "So_thang_ho_tro": "Số tháng hỗ trợ",
    "So_tien_ho_tro_sinh_hoat_phi": "Hỗ trợ sinh hoạt phí", "So_tien_ho_tro": "Tổng hỗ trợ", "So_tien_doi_tru": "Số tiền đối trừ",
}
WIDE = {"Ho_ten": 2, "Noi_dung": 2, "Ten_thu_chi": 2, "Ten_mon": 2, "Ten_loai_bien_lai": 2, "So_tien_bang_chu": 3, "Ten_dt": 2, "Ghi_chu_mien_giam": 2}


def label(c):
    m = re.match(r"So_tien_thang(\d+)", c)
    return "Tháng " + m.group(1) if m else LABEL[c]


def money(c):
    return bool(re.match(r"(?i)(so_tien|thieu_thua|tong_thu|thanh_tien|muc_hoc_phi|da_thanh_toan|don_gia)", c))


def number(c):   # amounts and counts (students, credits, months), printed right-aligned
    return money(c) or bool(re.match(r"(So_(sv|tin_chi|thang|hoc_vien|da_su_dung|hoa_don_(xoa_bo|mat|huy)$|ton_cuoi$)|Phan_tram)", c))


def fld(name, sec, text, x, y, w, h, calc=False, align=3, fmt="", size=11, bold=False, border=False):
    a = [("Name", name), ("Section", sec)] + ([("Text", text)] if text else []) + ([("Calculated", -1)] if calc else [])
    a += ([("Left", x)] if x else []) + ([("Top", y)] if y else []) + [("Width", w), ("Height", h)]
    a += ([("Align", align)] if align != 3 else []) + ([("Format", fmt)] if fmt else [])
    a += ([("FontSize", size)] if size != 11 else []) + ([("FontBold", -1)] if bold else []) + ([("BorderStyle", 1)] if border else [])
    return "<Field %s/>" % " ".join('%s="%s"' % (k, escape(str(v), {'"': "&quot;"})) for k, v in a)


def layout(name, cols, o):
    land, margin = o.get("land"), o.get("margin", 720)
    width = (16840 if land else 11907) - 2 * margin
    groups = o.get("groups") or o.get("by") or []
    fs, secs = [], {0: 320, 1: 2400, 2: 3000, 3: o.get("header", 520), 4: 300}
    # report header: unit, school, titles
    fs.append(fld("Tieu_de_ten_bo", 1, "", 0, 0, width // 2, 300, align=4))
    fs.append(fld("Tieu_de_Ten_truong", 1, "", 0, 300, width // 2, 300, align=4, bold=True))
    for i, (y, size) in enumerate([(650, 14), (1350, 12), (1700, 11), (2050, 11)], 1):   # the title may take two lines
        title = o.get("title") if i == 1 else None
        fs.append(fld("Ten_bao_cao" if title else "Tieu_de%d" % i, 1, title, 0, y, width, 700 if i == 1 else 350, align=4, size=size, bold=(i == 1)))
    head = o.get("head", [])
    if head:
        secs[1] = 2800
        for i, c in enumerate(head):
            fs.append(fld("SV_" + c, 1, '"%s: " & %s' % (label(c), c), i * (width // len(head)), 2400, width // len(head), 350, calc=True))
    # signature block
    q, (sec, dy) = width // 4, (4, -500) if o.get("sign") else (2, 0)
    fs.append(fld("Tieu_de_noi_ky", sec, "", 2 * q, 700 + dy, 2 * q, 300, align=4))
    for i in range(4):
        fs.append(fld("Tieu_de_chuc_danh%d" % (i + 1), sec, "", i * q, 1050 + dy, q, 300, align=4, size=10, bold=True))
        fs.append(fld("Tieu_de_nguoi_ky%d" % (i + 1), sec, "", i * q, 2400 + dy, q, 300, align=4, bold=True))
    if o.get("sign"):
        secs.update({2: 320, 4: 2600})
    fs.append(fld("Trang", 4, '"Trang " & Page & "/" & Pages', 0, 2300 if o.get("sign") else 0, width, 300, calc=True, align=5, size=9))
    if o.get("letter"):
        lines = [('"Họ và tên: " & Ho_ten', ""), ('"Mã sinh viên: " & Ma_sv', ""), ('"Lớp: " & Ten_lop', ""),
                 ('"Số tiền đã nộp: " & So_tien_da_nop', "#,##0"), ('"Thiếu/thừa: " & Thieu_thua_cuoi_cung', "#,##0"),
                 ('"Đã hoàn thành nghĩa vụ tài chính với nhà trường."', "")] if cols is None else [
                 ('"%s: " & %s' % (o.get("names", {}).get(c) or label(c), c), "#,##0" if money(c) else "") for c in cols.split()]
        secs.update({0: 500 + len(lines) * 450, 3: 0})
        for i, (t, fmt) in enumerate(lines):
            fs.append(fld("Dong%d" % (i + 1), 0, t, 600, 200 + i * 450, width - 1200, 400, calc=True, fmt=fmt, size=12))
        return xml(name, land, margin, [], secs, fs)
    cols = cols.split()
    left = o.get("left")
    avail = (left if left else width)
    wide = dict(WIDE, **o.get("wide", {}))
    unit = avail / sum(wide.get(c, 1) for c in cols)
    w = avail // len(cols)
    size = 8 if len(cols) > 14 else 9 if len(cols) > 9 or w < 1100 else 10
    by = o.get("by")
    row_sec = 0
    if by:   # one summary row per group (its footer), no detail rows
        secs[0] = 0
        row_sec = 6 + 2 * (len(by) - 1)
        secs[row_sec] = 320
    if o.get("groups"):
        for k in range(len(groups)):
            secs[5 + 2 * k] = 0
            secs[6 + 2 * k] = 0
        secs[9] = 320
        secs[0] = 0
        row_sec = 9
    x = 0
    for i, c in enumerate(cols):
        x, w = x + (w if i else 0), int(unit * wide.get(c, 1))
        fs.append(fld("H_" + c, 3, label(c), x, 0, w, secs[3], align=4, size=size, bold=True, border=True))
        summed = money(c) and (by or o.get("groups"))
        text = "SUM(%s)" % c if summed else "COUNT(%s)" % c if by and c == o.get("count") else c
        fs.append(fld(c, row_sec, text, x, 0, w, 320, calc=True, align=5 if number(c) else 3,
                      fmt="#,##0" if money(c) else "", size=size, border=True))
        if c in o.get("sum", [c] if money(c) else []):
            fs.append(fld("Tong_" + c, 2, "SUM(%s)" % c, x, 0, w, 320, calc=True, align=5, fmt="#,##0", size=size, bold=True, border=True))
        elif c == o.get("count"):
            fs.append(fld("Tong_" + c, 2, 'COUNT(%s) & " sinh viên"' % c, x, 0, w, 320, calc=True, align=4, size=size, bold=True, border=True))
        elif i == 0:
            fs.append(fld("Cong", 2, "Cộng", x, 0, w, 320, align=4, size=size, bold=True, border=True))
    if o.get("words"):
        fs.append(fld("Bang_chu", 2, '"%s: " & %s & " đồng"' % (label(o["words"]), o["words"]), 0, 350, width, 300, calc=True, size=size))
    if left:
        top, names = o.get("top", 0), ("Le_trai", "Do_rong") if o.get("months") else ("Do_rong", "Le_trai")
        fs.append(fld(names[0], 3, o.get("band", ""), left, 0, width - left, secs[3], align=1, size=10, bold=True, border=True))
        fs.append(fld(names[1], 3, "", left, top, width - left, secs[3] - top, border=True))
        for s in (row_sec, 2) if o.get("totals", 1) else (row_sec,):
            fs.append(fld("Khung%d" % s, s, "", left, 0, width - left, 320, border=True))
    return xml(name, land, margin, groups, secs, fs)


def xml(name, land, margin, groups, secs, fs):
    s = "<Reports><Report><Name>%s</Name><Layout Orientation=\"%d\"%s/>" % (name, 2 if land else 1, "".join(
        ' %s="%d"' % (m, margin) for m in ("MarginLeft", "MarginTop", "MarginRight", "MarginBottom") if margin != 720))
    if groups:
        s += "<Groups>" + "".join('<Group GroupBy="%s"/>' % g for g in groups) + "</Groups>"
    s += "<Sections>" + "".join('<Section Type="%d" Height="%d"/>' % (t, h) for t, h in sorted(secs.items()) if h) + "</Sections>"
    return s + "<Fields>" + "".join(fs) + "</Fields></Report></Reports>"


def main():
    root = os.path.join(os.path.dirname(os.path.abspath(__file__)), "..")
    path = os.path.join(root, "GarviLin.DAL", "db", "seed.sql")
    head = "-- reports: layouts (written by scripts/gen_layouts.py)\n"
    rows = ",\n".join("('%s', '%s')" % (n, layout(n, c, o).replace("'", "''")) for n, (c, o) in sorted(R.items()))
    block = head + "INSERT INTO htBaoCao (ReportName, ReportNote) VALUES\n" + rows + ";\n-- reports: layouts end\n"
    s = open(path, encoding="utf-8").read()
    m = re.search(re.escape(head) + r".*?-- reports: layouts end\n", s, re.S)
    s = s[:m.start()] + block + s[m.end():] if m else s.rstrip("\n") + "\n\n" + block
    open(path, "w", encoding="utf-8").write(s)
    print(len(R), "layouts")


if __name__ == "__main__":
    main()
