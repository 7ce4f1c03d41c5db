Imports GarviLin.BLL.Business

''' <summary>
''' Chooses which reports the print menus show (Show_form 534). The menus register their reports when their
''' screen opens (mdlCommon.ThietLapHienThiBaoCao), so each screen's reports appear here once it was opened.
''' </summary>
Public Class frmThietLapHienThiBaoCao
    Private mdt As DataTable

    Private Sub frmThietLapHienThiBaoCao_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            SetUpDataGridView(grdBaoCao)
            grdBaoCao.ReadOnly = False
            SetQuyenTruyCap(cmdSave, Nothing, Nothing, Nothing)
            mdt = New ReportView_BLL().Load_ThietLapHienThiBaoCao_List()
            grdBaoCao.DataSource = mdt
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            grdBaoCao.EndEdit()
            Dim changes As DataTable = mdt.GetChanges(DataRowState.Modified)
            If changes Is Nothing Then Exit Sub
            Dim objBLL As New ReportView_BLL
            For Each r As DataRow In changes.Rows
                objBLL.Update_ThietLapHienThiBaoCao(CInt(r("ID_thiet_lap")), CBool(r("Hien_thi")))
                SaveLog(LoaiSuKien.Sua, "Thiết lập hiển thị báo cáo " & r("Form_name").ToString() & "." & r("Item_text").ToString() & " = " & CBool(r("Hien_thi")).ToString())
            Next
            mdt.AcceptChanges()
            Thongbao("Đã lưu " & changes.Rows.Count & " thiết lập.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
