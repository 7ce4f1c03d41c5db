Imports GarviLin.BLL.Business
Imports GarviLin.Entity.Entity

Public Class HopDongDaoTaoTests
    Private Shared Function NewContract(ByVal soHD As String) As HopDongDaoTao
        Return New HopDongDaoTao With {.So_HD = soHD, .Ngay_ky_hd = #1/2/2026#, .Ma_lop = "L" & soHD, .Ten_lop = "Lớp kế toán", .Khoa = "K1",
            .So_hoc_vien = 20, .Muc_hoc_phi = 150000, .So_tien_bo_sung1 = 500000, .So_tien_bo_sung2 = 0, .Ghi_chu = "ghi chú",
            .Thanh_toan_dot1 = "1,000,000.0", .Han_thanh_toan_dot1 = #2/1/2026#, .Thanh_toan_dot2 = "2,500,000.0", .Han_thanh_toan_dot2 = #12/1/2030#,
            .So_tien_tra_benA = 800000, .CreateUserName = "admin"}
    End Function

    Private Shared Function Row(ByVal soHD As String, Optional ByVal thanhLy As Boolean = False) As DataRow
        Dim dt As DataTable = New HopDongDaoTao_BLL(thanhLy).LoadDanhSachHopDong()
        Return dt.Select("So_HD = '" & soHD & "'").SingleOrDefault()
    End Function

    <Fact>
    Public Sub Contract_EditKeepsNoteAndCredits_VouchersGivePaidAndRemaining_DeleteOnlyWithoutVouchers()
        Dim soHD As String = "HD" & Guid.NewGuid().ToString("N").Substring(0, 10)
        Dim bll As New HopDongDaoTao_BLL()
        Dim id As Integer = bll.Insert_HopDongDaoTao(NewContract(soHD))
        Assert.True(id > 0)
        bll.Update_HopDongDaoTao_DHCNDA(id, 3, 200000)

        Dim r As DataRow = Row(soHD)
        Assert.Equal(id, CInt(r("ID_hd")))
        Assert.Equal("ghi chú", r("Ghi_chu"))
        Assert.Equal(3, r("So_tin_chi"))
        Assert.Equal("3000000", r("Thanh_tien"))
        Assert.Equal("3500000", r("Tong_thu"))
        Assert.True(IsDBNull(r("Han_thanh_toan_dot3")))
        Assert.Equal(#12/1/2030#, r("Han_thanh_toan_dot2"))
        Assert.Null(Row(soHD, True))

        Dim edited As HopDongDaoTao = NewContract(soHD)
        edited.Dia_chi = "Hà Nội"
        edited.ModifyUserName = "admin"
        bll.Update_HopDongDaoTao(edited, id)
        r = Row(soHD)
        Assert.Equal("Hà Nội", r("Dia_chi"))
        Assert.Equal("ghi chú", r("Ghi_chu"))
        Assert.Equal(200000, r("Chi_phi_tin_chi"))

        Dim tt As New HopDongDaoTaoThanhToan_BLL()
        Dim idThu As Integer = tt.Insert_HopDongDaoTaoThanhToan(New HopDongDaoTaoThanhToan With {.ID_hd = id, .So_chung_tu = "PT1", .Ngay_chung_tu = Now, .So_tien = 1200000, .Thu = True})
        Dim idChi As Integer = tt.Insert_HopDongDaoTaoThanhToan(New HopDongDaoTaoThanhToan With {.ID_hd = id, .So_chung_tu = "PC1", .Ngay_chung_tu = Now, .So_tien = 300000, .Chi = True})
        Assert.True(idChi > idThu)
        r = Row(soHD)
        Assert.Equal("1200000", r("Da_thanh_toan"))
        Assert.Equal("2300000", r("So_tien_con_lai"))
        Assert.Equal("300000", r("So_tien_da_tra_benA"))
        Assert.Equal("500000", r("So_tien_con_lai_benA"))

        Dim ct As DataTable = tt.Load_HopDongDaoTaoThanhToanChungTu_List(idChi)
        Assert.Equal(soHD, ct.Rows(0)("So_HD"))
        Assert.False(CBool(ct.Rows(0)("Thu")))

        ' The database refuses to delete a contract that still has vouchers.
        Assert.ThrowsAny(Of Exception)(Sub() bll.Delete_HopDongDaoTao(id))
        tt.Delete_HopDongDaoTaoThanhToan(idThu)
        tt.Delete_HopDongDaoTaoThanhToan(idChi)
        Assert.Equal(0, tt.Load_HopDongDaoTaoThanhToan_List(id).Rows.Count)
        Assert.Equal(1, bll.Delete_HopDongDaoTao(id))
        Assert.Null(Row(soHD))
    End Sub
End Class
