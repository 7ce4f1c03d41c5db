Imports GarviLin.BLL.Business

''' <summary>Views and changes the UniFees system parameters (group 5; Show_form 532). Only the value is edited.</summary>
Public Class frmThamSoHeThong
    Private mdt As DataTable

    Private Sub frmThamSoHeThong_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetUpDataGridView(grdThamSo)
        SetQuyenTruyCap(cmdSave, Nothing, Nothing, Nothing)
        mdt = New ThamSoHeThong_BLL().Load_ThamSoHeThong(ThamSoHeThong_BLL.PHAN_HE_UNIFEES)
        grdThamSo.DataSource = mdt
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        grdThamSo.EndEdit()
        Dim changes As DataTable = mdt.GetChanges(DataRowState.Modified)
        If changes Is Nothing Then Exit Sub
        Dim objBLL As New ThamSoHeThong_BLL
        For Each r As DataRow In changes.Rows
            objBLL.Update_ThamSoHeThong(CInt(r("ID_tham_so")), r("Gia_tri").ToString())
            SaveLog(LoaiSuKien.Sua, "Sửa tham số hệ thống " & r("Ten_tham_so").ToString() & " = " & r("Gia_tri").ToString())
        Next
        mdt.AcceptChanges()
        Thongbao("Đã lưu " & changes.Rows.Count & " tham số.")
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
