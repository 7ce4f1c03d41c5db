Namespace DBManager
    ''' <summary>
    ''' Catalogue of fee categories (svDoiTuongHocPhi) and of policy groups (svDoiTuong). The per-student
    ''' members are in DanhSachDoiTuongHocPhi_DAL.DanhSach.vb.
    ''' </summary>
    Partial Public Class DanhSachDoiTuongHocPhi_DAL
        ''' <summary>ID_doi_tuong_hoc_phi first: the 2-argument FillCombo takes it as the value.</summary>
        Public Function Load_DanhMucDoiTuongHocPhi_List() As DataTable
            Return DBHelper.ExecuteDataTable("SELECT ID_doi_tuong_hoc_phi, Ten_doi_tuong_hoc_phi, Ghi_chu FROM svDoiTuongHocPhi ORDER BY Ten_doi_tuong_hoc_phi")
        End Function

        Public Function Load_DanhMucDoiTuongChinhSach_List() As DataTable
            Return DBHelper.ExecuteDataTable("SELECT ID_dt, Ten_dt FROM svDoiTuong ORDER BY Ten_dt")
        End Function

        ''' <summary>Returns the new ID_doi_tuong_hoc_phi.</summary>
        Public Function Insert_DanhMucDoiTuongHocPhi(ByVal Ten_doi_tuong_hoc_phi As String, ByVal Ghi_chu As String) As Integer
            Return DBHelper.ExecuteInsert("INSERT INTO svDoiTuongHocPhi (Ten_doi_tuong_hoc_phi, Ghi_chu) VALUES (@t, @g)", DBHelper.P("@t", Ten_doi_tuong_hoc_phi), DBHelper.P("@g", If(Ghi_chu, "")))
        End Function

        Public Function Update_DanhMucDoiTuongHocPhi(ByVal ID_doi_tuong_hoc_phi As Integer, ByVal Ten_doi_tuong_hoc_phi As String, ByVal Ghi_chu As String) As Integer
            Return DBHelper.ExecuteNonQuery("UPDATE svDoiTuongHocPhi SET Ten_doi_tuong_hoc_phi = @t, Ghi_chu = @g WHERE ID_doi_tuong_hoc_phi = @id",
                DBHelper.P("@t", Ten_doi_tuong_hoc_phi), DBHelper.P("@g", If(Ghi_chu, "")), DBHelper.P("@id", ID_doi_tuong_hoc_phi))
        End Function

        Public Function Delete_DanhMucDoiTuongHocPhi(ByVal ID_doi_tuong_hoc_phi As Integer) As Integer
            Return DBHelper.ExecuteNonQuery("DELETE FROM svDoiTuongHocPhi WHERE ID_doi_tuong_hoc_phi = @id", DBHelper.P("@id", ID_doi_tuong_hoc_phi))
        End Function

        ''' <summary>True when a student's category of a term or a rate refers to the category.</summary>
        Public Function CheckUsed_DanhMucDoiTuongHocPhi(ByVal ID_doi_tuong_hoc_phi As Integer) As Boolean
            Return DBHelper.ExecuteScalar("SELECT 1 FROM svDanhSachDoiTuongHocPhi WHERE @id IN (ID_doi_tuong_hoc_phi, ID_doi_tuong_hoc_phi_nganh2)" &
                " UNION SELECT 1 FROM svMucHocPhiTinChi WHERE ID_doi_tuong_hoc_phi = @id UNION SELECT 1 FROM svMucHocPhiTinChiHocPhan WHERE ID_doi_tuong_hoc_phi = @id LIMIT 1",
                DBHelper.P("@id", ID_doi_tuong_hoc_phi)) IsNot Nothing
        End Function
    End Class
End Namespace
