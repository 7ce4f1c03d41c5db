Imports GarviLin.BLL.Business
Imports GarviLin.Entity.Entity

''' <summary>
''' Edits the title and signer rows of the printed reports (Show_form 533) that BaoCaoTieuDe_BLL reads:
''' the user's own row, or the unit's common row when "Dùng chung" is ticked.
''' </summary>
Public Class frmTieuDeBaoCao
    ''' <summary>The unit of the signed-in user; the reports read unit P1 when the user has none.</summary>
    Private ReadOnly Property ID_dv As String
        Get
            Return If(gobjUser.ID_dv = "", "P1", gobjUser.ID_dv)
        End Get
    End Property

    Private Sub frmTieuDeBaoCao_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            SetQuyenTruyCap(cmdSave, Nothing, Nothing, Nothing)
            Dim objBLL As New BaoCaoTieuDe_BLL(ID_dv, gobjUser.UserID)
            If objBLL.Count = 0 Then
                chkDung_chung.Checked = True
                Exit Sub
            End If
            Dim obj As BaoCaoTieuDe = objBLL.BaoCaoTieuDe(0)
            chkDung_chung.Checked = obj.UserID = 0
            txtTieu_de_ten_bo.Text = obj.Tieu_de_ten_bo
            txtTieu_de_Ten_truong.Text = obj.Tieu_de_Ten_truong
            txtTieu_de_noi_ky.Text = obj.Tieu_de_noi_ky
            txtTieu_de_chuc_danh1.Text = obj.Tieu_de_chuc_danh1
            txtTieu_de_chuc_danh2.Text = obj.Tieu_de_chuc_danh2
            txtTieu_de_chuc_danh3.Text = obj.Tieu_de_chuc_danh3
            txtTieu_de_chuc_danh4.Text = obj.Tieu_de_chuc_danh4
            txtTieu_de_nguoi_ky1.Text = obj.Tieu_de_nguoi_ky1
            txtTieu_de_nguoi_ky2.Text = obj.Tieu_de_nguoi_ky2
            txtTieu_de_nguoi_ky3.Text = obj.Tieu_de_nguoi_ky3
            txtTieu_de_nguoi_ky4.Text = obj.Tieu_de_nguoi_ky4
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            Dim obj As New BaoCaoTieuDe
            obj.ID_dv = ID_dv
            obj.UserID = If(chkDung_chung.Checked, 0, gobjUser.UserID)
            obj.Tieu_de_ten_bo = txtTieu_de_ten_bo.Text.Trim()
            obj.Tieu_de_Ten_truong = txtTieu_de_Ten_truong.Text.Trim()
            obj.Tieu_de_noi_ky = txtTieu_de_noi_ky.Text.Trim()
            obj.Tieu_de_chuc_danh1 = txtTieu_de_chuc_danh1.Text.Trim()
            obj.Tieu_de_chuc_danh2 = txtTieu_de_chuc_danh2.Text.Trim()
            obj.Tieu_de_chuc_danh3 = txtTieu_de_chuc_danh3.Text.Trim()
            obj.Tieu_de_chuc_danh4 = txtTieu_de_chuc_danh4.Text.Trim()
            obj.Tieu_de_nguoi_ky1 = txtTieu_de_nguoi_ky1.Text.Trim()
            obj.Tieu_de_nguoi_ky2 = txtTieu_de_nguoi_ky2.Text.Trim()
            obj.Tieu_de_nguoi_ky3 = txtTieu_de_nguoi_ky3.Text.Trim()
            obj.Tieu_de_nguoi_ky4 = txtTieu_de_nguoi_ky4.Text.Trim()
            Call New BaoCaoTieuDe_BLL(ID_dv, gobjUser.UserID).Save_BaoCaoTieuDe(obj)
            SaveLog(LoaiSuKien.Sua, "Sửa tiêu đề báo cáo " & If(chkDung_chung.Checked, "dùng chung", "của " & gobjUser.UserName))
            Thongbao("Đã lưu tiêu đề báo cáo.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
