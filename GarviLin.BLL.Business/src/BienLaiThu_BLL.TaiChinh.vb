Imports GarviLin.DAL.DBManager

''' <summary>A student's financial record and the support given.</summary>
Partial Public Class BienLaiThu_BLL
    ''' <summary>Amounts due per fee item and term, numbered (STT).</summary>
    Public Function Load_DanhsachKhoanThu_All(ByVal ID_sv As Integer) As DataTable
        Return AddChonSTT(New BienLaiThu_DAL().Load_DanhsachKhoanThu_All(ID_sv))
    End Function

    ''' <summary>Receipt and voucher lines of the student, numbered, with the check-box columns Thu and Chi.</summary>
    Public Function Load_BienLaiThu_SinhVien_List(ByVal ID_sv As Integer) As DataTable
        Dim dt As DataTable = AddChonSTT(New BienLaiThu_DAL().Load_BienLaiThu_SinhVien_List(ID_sv))
        dt.Columns.Add("Chi", GetType(Boolean))
        For Each r As DataRow In dt.Rows
            r("Chi") = Not CBool(r("Thu"))
        Next
        dt.AcceptChanges()
        Return dt
    End Function

    Public Function Load_HoTroHP_SinhVien(ByVal ID_sv As Integer) As DataTable
        Return AddChonSTT(New BienLaiThu_DAL().Load_HoTroHP_SinhVien(ID_sv))
    End Function

    Public Function Load_HoTroSHP_SinhVien(ByVal ID_sv As Integer) As DataTable
        Return AddChonSTT(New BienLaiThu_DAL().Load_HoTroSHP_SinhVien(ID_sv))
    End Function

    ''' <summary>Support given per student of the classes for the term (frmTongHopThongTinHoTro).</summary>
    Public Function Load_TongHopThongTinHoTro(ByVal ID_lop_list As String, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String) As DataTable
        Return AddChonSTT(New BienLaiThu_DAL().Load_TongHopThongTinHoTro(ID_lop_list, Hoc_ky, Nam_hoc))
    End Function
End Class
