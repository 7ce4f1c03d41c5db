Imports GarviLin.DAL.DBManager

''' <summary>Student search (frmTimKiemDonGian, frmTimKiemNangCao).</summary>
Public Class TimKiemSinhVien_BLL
    ''' <summary>
    ''' Students of the classes in dsID_lop matching code (prefix), name (part), birth date (Nothing = any) and fee
    ''' category (0 = any). No_hoc_phi 1 keeps only those who still owe fees, 2 only those who owe nothing; then
    ''' So_tien_no holds what each owes: the shortfalls of the fee items of the student's dues and payments summary
    ''' (BienLaiThu_BLL.Load_TongHopKhoanThuNop, as the student's financial record shows them).
    ''' </summary>
    Public Function Tim_kiem_sinh_vien(ByVal dsID_lop As String, ByVal Ma_sv As String, ByVal Ho_ten As String, ByVal Ngay_sinh As Date,
                                       ByVal ID_doi_tuong_hoc_phi As Integer, Optional ByVal No_hoc_phi As Integer = 0) As DataTable
        Dim dt As DataTable = New TimKiemSinhVien_DAL().Tim_kiem_sinh_vien(dsID_lop, Ma_sv, Ho_ten, Ngay_sinh, ID_doi_tuong_hoc_phi)
        dt.Columns.Add("So_tien_no", GetType(Decimal))
        If No_hoc_phi = 0 Then Return dt
        Dim objBienLai As New BienLaiThu_BLL
        For Each r As DataRow In dt.Rows
            Dim no As Decimal = 0
            For Each k As DataRow In objBienLai.Load_TongHopKhoanThuNop(CInt(r("ID_sv"))).Rows
                If Not IsDBNull(k("So_tien_thieu_thua")) AndAlso CDec(k("So_tien_thieu_thua")) < 0 Then no -= CDec(k("So_tien_thieu_thua"))
            Next
            If (no > 0) = (No_hoc_phi = 1) Then r("So_tien_no") = no Else r.Delete()
        Next
        dt.AcceptChanges()
        Return dt
    End Function
End Class
