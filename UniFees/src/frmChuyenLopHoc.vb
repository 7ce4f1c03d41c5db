Imports GarviLin.BLL.Business

''' <summary>Moves the students ID_svs ("12,15") of frmDanhSachLop into another class of the same programme and intake (0 = any).</summary>
Public Class frmChuyenLopHoc
    Inherits Form
    Private mID_svs As String
    Friend cmbID_lop As ComboBox
    Friend WithEvents cmdSave, cmdClose As Button

    Public Sub New(ByVal Khoa_hoc As Integer, ByVal ID_svs As String, ByVal ID_he As Integer)
        mID_svs = ID_svs
        Text = "Chuyển lớp"
        StartPosition = FormStartPosition.CenterParent
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False : MinimizeBox = False
        ClientSize = New Size(400, 120)
        Controls.Add(New Label With {.AutoSize = True, .Location = New Point(12, 12), .Text = "Số sinh viên chuyển: " & ID_svs.Split(","c).Length})
        Controls.Add(New Label With {.AutoSize = True, .Location = New Point(12, 45), .Text = "Chuyển đến lớp:"})
        cmbID_lop = New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(120, 42), .Width = 265}
        cmdSave = New Button With {.Text = "Chuyển lớp", .Location = New Point(200, 82), .Width = 90}
        cmdClose = New Button With {.Text = "Đóng", .Location = New Point(295, 82), .Width = 90}
        Controls.AddRange({cmbID_lop, cmdSave, cmdClose})
        CancelButton = cmdClose
        Dim dv As New DataView(New Lop_BLL(dsID_lop_truy_cap()).Danh_sach_lop_dang_hoc(), "", "Ten_lop", DataViewRowState.CurrentRows)
        If ID_he > 0 Then dv.RowFilter = "ID_he=" & ID_he
        If Khoa_hoc > 0 Then dv.RowFilter &= If(dv.RowFilter = "", "", " AND ") & "Khoa_hoc=" & Khoa_hoc
        mdtLop = dv.ToTable()
    End Sub

    Private mdtLop As DataTable

    Private Sub frmChuyenLopHoc_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        FillCombo(cmbID_lop, mdtLop, "ID_lop", "Ten_lop")
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSave.Click
        Try
            If Gia_tri(cmbID_lop) = 0 Then
                Thongbao("Bạn hãy chọn lớp chuyển đến !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            Dim n As Integer = New DanhSachSinhVien_BLL().Chuyen_lop(mID_svs, Gia_tri(cmbID_lop))
            SaveLog(LoaiSuKien.Sua, "Chuyển " & n & " sinh viên (" & mID_svs & ") sang lớp " & cmbID_lop.Text)
            Thongbao("Đã chuyển " & n & " sinh viên sang lớp " & cmbID_lop.Text & " !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Close()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdClose.Click
        Close()
    End Sub
End Class
