Imports GarviLin.BLL.Business

''' <summary>
''' Simple student search (Show_form 551): students of the classes the user may see, by code (its start), name
''' (a part) or birth date; the chosen student's financial record opens from the list.
''' </summary>
Public Class frmTimKiemDonGian
    Private Sub frmTimKiemDonGian_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetUpDataGridView(grdDanhSachSinhVien)
    End Sub

    ''' <summary>The classes the user may see: a SELECT of class ids from gobjUser.HeAccess ("0" = none).</summary>
    Protected Overridable Function Danh_sach_lop() As String
        If gobjUser.HeAccess.Count = 0 Then Return "0"
        Dim s As String = "SELECT ID_lop FROM svLop WHERE (" & gobjUser.HeAccess.dsID_lop_access(0) & ")"
        For i As Integer = 1 To gobjUser.HeAccess.Count - 1
            s &= " OR (" & gobjUser.HeAccess.dsID_lop_access(i) & ")"
        Next
        Return s
    End Function

    Protected Overridable Function Tim_kiem(ByVal Ma_sv As String, ByVal Ho_ten As String, ByVal Ngay_sinh As Date) As DataTable
        Return New TimKiemSinhVien_BLL().Tim_kiem_sinh_vien(Danh_sach_lop(), Ma_sv, Ho_ten, Ngay_sinh, 0)
    End Function

    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim Ngay_sinh As Date = Nothing
            If dtpNgay_sinh.Checked Then Ngay_sinh = dtpNgay_sinh.Value.Date
            Dim dt As DataTable = Tim_kiem(txtMa_sv.Text, txtHo_ten.Text, Ngay_sinh)
            grdDanhSachSinhVien.DataSource = dt.DefaultView
            lblSo_sv.Text = "Số sinh viên: " & dt.Rows.Count
            Me.Cursor = Cursors.Default
            If dt.Rows.Count = 0 Then
                Thongbao("Không tìm thấy sinh viên nào thỏa mãn điều kiện tìm kiếm !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdThongTinTaiChinh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdThongTinTaiChinh.Click, grdDanhSachSinhVien.CellDoubleClick
        Try
            If grdDanhSachSinhVien.CurrentRow Is Nothing Then
                Thongbao("Bạn phải chọn sinh viên !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            Dim dv As DataView = CType(grdDanhSachSinhVien.DataSource, DataView)
            Mo_thong_tin_tai_chinh(CInt(dv(grdDanhSachSinhVien.CurrentRow.Index)("ID_sv")))
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>Opens the student's financial record (frmThongTinTaiChinhSinhVien).</summary>
    Private Sub Mo_thong_tin_tai_chinh(ByVal ID_sv As Integer)
        Dim frm As New frmThongTinTaiChinhSinhVien
        frm.ShowDialog(ID_sv)
        frm.Dispose()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
