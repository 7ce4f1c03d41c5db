Imports GarviLin.DAL.DBManager
''' <summary>
''' Annual-system amounts due per student, term, year, instalment (Dot) and fee item. The last key argument
''' (Loai) is the sixth key part: 0 = first major, 1 = second major. The lists carry the exemption applied when read.
''' </summary>
Public Class DanhSachKhoanNopNienChe_BLL
    Public Function Load_DanhMucLoaiThuChi_List() As DataTable
        Return New DanhSachKhoanNopNienChe_DAL().Load_DanhMucLoaiThuChi_List()
    End Function

    ''' <summary>The fee item's default amount (0 when none).</summary>
    Public Function Load_so_tien_khoan_nop(ByVal ID_thu_chi As Integer) As Long
        Return New DanhSachKhoanNopNienChe_DAL().Load_so_tien_khoan_nop(ID_thu_chi)
    End Function

    Public Function Load_DanhSachKhoanNopNienChe_List(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal ID_thu_chi As Integer, ByVal dsID_lop As String, ByVal Loai As Integer) As DataTable
        Return New DanhSachKhoanNopNienChe_DAL().Load_DanhSachKhoanNopNienChe_List(Hoc_ky, Nam_hoc, Dot, ID_thu_chi, dsID_lop, Loai)
    End Function

    Public Function Load_DanhSachKhoanNopNienCheChuaXacDinh_List(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal ID_thu_chi As Integer, ByVal dsID_lop As String) As DataTable
        Return New DanhSachKhoanNopNienChe_DAL().Load_DanhSachKhoanNopNienCheChuaXacDinh_List(Hoc_ky, Nam_hoc, Dot, ID_thu_chi, dsID_lop)
    End Function

    ''' <summary>Amounts due of the students following a second major of the programmes in Loai_sv (comma list of ID_dt).</summary>
    Public Function Load_DanhSachKhoanNopNienChe_List_Nganh2(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal ID_thu_chi As Integer, ByVal Loai_sv As String, ByVal Loai As Integer) As DataTable
        Return New DanhSachKhoanNopNienChe_DAL().Load_DanhSachKhoanNopNienChe_List_Nganh2(Hoc_ky, Nam_hoc, Dot, ID_thu_chi, Loai_sv, Loai)
    End Function

    Public Function Load_DanhSachKhoanNopNienCheChuaXacDinh_List_Nganh2(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal ID_thu_chi As Integer, ByVal Loai_sv As String) As DataTable
        Return New DanhSachKhoanNopNienChe_DAL().Load_DanhSachKhoanNopNienCheChuaXacDinh_List_Nganh2(Hoc_ky, Nam_hoc, Dot, ID_thu_chi, Loai_sv)
    End Function

    Public Function CheckExist_svDanhSachKhoanNopNienChe(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal ID_sv As Integer, ByVal ID_thu_chi As Integer, ByVal Loai As Integer) As Boolean
        Return New DanhSachKhoanNopNienChe_DAL().CheckExist_DanhSachKhoanNopNienChe(Hoc_ky, Nam_hoc, Dot, ID_sv, ID_thu_chi, Loai)
    End Function

    Public Function Insert_DanhSachKhoanNopNienChe(ByVal obj As Entity.Entity.DanhSachKhoanNopNienChe) As Integer
        Return New DanhSachKhoanNopNienChe_DAL().Insert_DanhSachKhoanNopNienChe(obj)
    End Function

    ''' <summary>The key in the order of CheckExist and Delete (Hoc_ky, Nam_hoc, Dot, ID_sv, ID_thu_chi, Loai); the entity carries the new values.</summary>
    Public Function Update_DanhSachKhoanNopNienChe(ByVal obj As Entity.Entity.DanhSachKhoanNopNienChe, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal ID_sv As Integer, ByVal ID_thu_chi As Integer, ByVal Loai As Integer) As Integer
        Return New DanhSachKhoanNopNienChe_DAL().Update_DanhSachKhoanNopNienChe(obj, Hoc_ky, Nam_hoc, Dot, ID_sv, ID_thu_chi, Loai)
    End Function

    Public Function Delete_DanhSachKhoanNopNienChe(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal ID_sv As Integer, ByVal ID_thu_chi As Integer, ByVal Loai As Integer) As Integer
        Return New DanhSachKhoanNopNienChe_DAL().Delete_DanhSachKhoanNopNienChe(Hoc_ky, Nam_hoc, Dot, ID_sv, ID_thu_chi, Loai)
    End Function

    Public Function Coppy_DanhSachKhoanNopNienChe(ByVal Hoc_ky_old As Integer, ByVal Nam_hoc_old As String, ByVal Hoc_ky_new As Integer, ByVal Nam_hoc_new As String, ByVal ID_thu_chi As Integer) As Integer
        Return New DanhSachKhoanNopNienChe_DAL().Coppy_DanhSachKhoanNopNienChe(Hoc_ky_old, Nam_hoc_old, Hoc_ky_new, Nam_hoc_new, ID_thu_chi)
    End Function

    ''' <summary>Fee items flagged retake (Hoc_lai) or re-exam (Thi_lai), for frmLapDanhSachKhoanThuHocLaiThiLai.</summary>
    Public Function Load_DanhMucLoaiThuChiHocLaiThiLai_List() As DataTable
        Return New DanhSachKhoanNopNienChe_DAL().Load_DanhMucLoaiThuChiHocLaiThiLai_List()
    End Function

    ''' <summary>The retake or re-exam registrations the item charges, one priced row per student and course (So_tien).</summary>
    Public Function Load_DangKyHocLaiThiLai_List(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal ID_thu_chi As Integer, ByVal dsID_lop As String) As DataTable
        Return New DanhSachKhoanNopNienChe_DAL().Load_DangKyHocLaiThiLai_List(Hoc_ky, Nam_hoc, Dot, ID_thu_chi, dsID_lop)
    End Function

    ''' <summary>
    ''' Every item's amounts due of the students (of the classes dsID, or for Loai = 1 of the programmes dsID), one row
    ''' per student with the totals and a column KT&lt;ID_thu_chi&gt; holding what is still due of each item; dtKhoanThu
    ''' gets the items that occur (ID_thu_chi, Ten_thu_chi), for the many-items report.
    ''' </summary>
    Public Function Load_DanhSachKhoanNopNienChe_NhieuKhoan(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal dsID As String, ByVal Loai As Integer, ByRef dtKhoanThu As DataTable) As DataTable
        Dim dal As New DanhSachKhoanNopNienChe_DAL
        Dim src As DataTable = If(Loai = 1, dal.Load_DanhSachKhoanNopNienChe_List_Nganh2(Hoc_ky, Nam_hoc, Dot, 0, dsID, Loai), dal.Load_DanhSachKhoanNopNienChe_List(Hoc_ky, Nam_hoc, Dot, 0, dsID, Loai))
        dtKhoanThu = dal.Load_DanhMucLoaiThuChi_List().Clone()
        For Each item As DataRow In dal.Load_DanhMucLoaiThuChi_List().Rows
            If src.Select("ID_thu_chi=" & item("ID_thu_chi").ToString()).Length > 0 Then dtKhoanThu.ImportRow(item)
        Next
        Dim dt As DataTable = src.Clone()
        For Each c As String In {"So_tien_phai_nop", "So_tien_mien_giam", "So_tien_con_nop"}
            dt.Columns(c).DataType = GetType(Long)
        Next
        For Each item As DataRow In dtKhoanThu.Rows
            dt.Columns.Add("KT" & item("ID_thu_chi").ToString(), GetType(Long))
        Next
        Dim hang As New Dictionary(Of Integer, DataRow)
        For Each r As DataRow In src.Rows
            Dim ID_sv As Integer = CInt(r("ID_sv"))
            If Not hang.ContainsKey(ID_sv) Then
                hang(ID_sv) = dt.NewRow()
                For Each c As DataColumn In src.Columns
                    hang(ID_sv)(c.ColumnName) = r(c)
                Next
                For Each c As String In {"So_tien_phai_nop", "So_tien_mien_giam", "So_tien_con_nop"}
                    hang(ID_sv)(c) = 0L
                Next
                dt.Rows.Add(hang(ID_sv))
            End If
            For Each c As String In {"So_tien_phai_nop", "So_tien_mien_giam", "So_tien_con_nop"}
                hang(ID_sv)(c) = CLng(hang(ID_sv)(c)) + CLng(r(c))
            Next
            hang(ID_sv)("KT" & r("ID_thu_chi").ToString()) = CLng(r("So_tien_con_nop"))
        Next
        dt.AcceptChanges()
        Return dt
    End Function
End Class
