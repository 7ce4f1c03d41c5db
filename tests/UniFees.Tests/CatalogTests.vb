Imports GarviLin.BLL.Business
Imports GarviLin.DAL.DBManager
Imports GarviLin.Entity.Entity

''' <summary>[6/15] Catalogues: fee items, rates, admission fees, receipt series and numbers, fee categories, banks.</summary>
Public Class CatalogTests
    Private ReadOnly Tag As String = Guid.NewGuid().ToString("N").Substring(0, 8)

    Private Function KhoanThu(ByVal ten As String, Optional ByVal hoc_phi As Boolean = False) As Integer
        Return New LoaiThuChi_BLL().Insert_LoaiThuChi(New LoaiThuChi With {.Ten_thu_chi = ten & Tag, .So_tien = 100000, .Hoc_phi = hoc_phi})
    End Function

    Private Function DoiTuong(ByVal ten As String) As Integer
        Return New DanhSachDoiTuongHocPhi_BLL().Insert_DanhMucDoiTuongHocPhi(ten & Tag, "")
    End Function

    Private Function Them(ByVal sql As String, ByVal ParamArray prms() As MySqlConnector.MySqlParameter) As Integer
        Return DBHelper.ExecuteInsert(sql, prms)
    End Function

    <Fact>
    Public Sub LoaiThuChi_MergeMovesUsesToTheMainItem_AndAUsedItemIsKept()
        Dim bll As New LoaiThuChi_BLL
        Dim chinh As Integer = KhoanThu("Học phí "), phu As Integer = KhoanThu("Học phí cũ ")
        Dim he As Integer = Them("INSERT INTO svHe (Ten_he) VALUES (@t)", DBHelper.P("@t", "He" & Tag))
        Dim nganh As Integer = Them("INSERT INTO svNganh (Ten_nganh) VALUES (@t)", DBHelper.P("@t", "Ng" & Tag))
        Call New KhoanThuNhapHoc_BLL().Insert_KhoanThuNhapHoc(New KhoanThuNhapHoc With {.Nam_hoc = "2030-2031", .ID_he = he, .ID_nganh = nganh, .ID_thu_chi = phu, .So_tien = 500000})
        Assert.True(bll.CheckUsed_LoaiThuChi(phu))
        Assert.False(bll.CheckUsed_LoaiThuChi(chinh))
        Assert.Equal(0, bll.Syn_LoaiThuChi(chinh, chinh))
        Assert.NotEqual(0, bll.Syn_LoaiThuChi(chinh, phu))
        Assert.False(bll.CheckUsed_LoaiThuChi(phu))
        Assert.Equal(500000D, CDec(DBHelper.ExecuteScalar("SELECT So_tien FROM svKhoanThuNhapHoc WHERE ID_thu_chi=@id", DBHelper.P("@id", chinh))))
    End Sub

    <Fact>
    Public Sub MucHocPhiTinChi_ListsEveryCategoryAndFlag_SavesAndCopiesToTheNextTerm()
        Dim bll As New MucHocPhiTinChi_BLL
        Dim dt As Integer = DoiTuong("Chính quy ")
        Dim he As Integer = Them("INSERT INTO svHe (Ten_he) VALUES (@t)", DBHelper.P("@t", "He" & Tag))
        Dim rows = bll.Load_MucHocPhiTinChi_List(1, "2031-2032", 1, he).Select("ID_doi_tuong_hoc_phi=" & dt)
        Assert.Equal(4, rows.Length)
        Assert.True(rows.All(Function(r) IsDBNull(r("So_tien")) AndAlso TypeOf r("Hoc_lai") Is Boolean))
        Dim o As New MucHocPhiTinChi With {.Hoc_ky = 1, .Nam_hoc = "2031-2032", .Dot = 1, .ID_he = he, .ID_doi_tuong_hoc_phi = dt, .Hoc_lai = True, .So_tien = 350000}
        bll.Insert_MucHocPhiTinChi(o)
        Assert.True(bll.CheckExist_svMucHocPhiTinChi(1, "2031-2032", he, 1, dt, False, True, False, 0))
        Assert.False(bll.CheckExist_svMucHocPhiTinChi(1, "2031-2032", he, 1, dt, False, False, False, 0))
        bll.Coppy_MucHocPhiTinChi(1, "2031-2032", 2, "2031-2032")
        Dim r2 = bll.Load_MucHocPhiTinChi_List(2, "2031-2032", 1, he).Select("ID_doi_tuong_hoc_phi=" & dt & " AND Hoc_lai=1 AND Nganh2=0")
        Assert.Equal(350000D, CDec(r2(0)("So_tien")))
    End Sub
End Class
