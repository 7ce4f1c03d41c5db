Imports GarviLin.BLL.Business

''' <summary>Adds (New()) or edits (New(obj)) one class; after a save mID_lop holds its id ("0" = nothing saved).</summary>
Public Class frmLop
    Inherits Form
    Public mID_lop As String = "0"
    Private mobjLop As GarviLin.Entity.Entity.Lop
    Private clsLop As New Lop_BLL
    Private dtChuyen_nganh As DataTable
    Friend txtTen_lop, txtNien_khoa As TextBox
    Friend cmbID_he, cmbID_khoa, cmbID_nganh, cmbID_chuyen_nganh As ComboBox
    Friend nudKhoa_hoc As NumericUpDown
    Friend WithEvents cmdSave, cmdClose As Button
    Private ErrorProvider1 As New ErrorProvider

    Public Sub New()
        Text = "Thêm lớp"
        StartPosition = FormStartPosition.CenterParent
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False : MinimizeBox = False
        ClientSize = New Size(420, 300)
        txtTen_lop = Them_o(0, "Tên lớp:", New TextBox)
        cmbID_he = Them_o(1, "Hệ đào tạo:", New ComboBox)
        cmbID_khoa = Them_o(2, "Khoa:", New ComboBox)
        nudKhoa_hoc = Them_o(3, "Khóa học:", New NumericUpDown With {.Minimum = 1, .Maximum = 999, .Value = Today.Year Mod 100})
        cmbID_nganh = Them_o(4, "Ngành:", New ComboBox)
        cmbID_chuyen_nganh = Them_o(5, "Chuyên ngành:", New ComboBox)
        txtNien_khoa = Them_o(6, "Niên khóa:", New TextBox)
        cmdSave = New Button With {.Text = "Lưu", .Location = New Point(220, 262), .Width = 90}
        cmdClose = New Button With {.Text = "Đóng", .Location = New Point(315, 262), .Width = 90}
        Controls.AddRange({cmdSave, cmdClose})
        AcceptButton = cmdSave
        CancelButton = cmdClose
    End Sub

    Public Sub New(ByVal obj As GarviLin.Entity.Entity.Lop)
        Me.New()
        Text = "Sửa lớp"
        mobjLop = obj
    End Sub

    Private Function Them_o(Of T As Control)(ByVal dong As Integer, ByVal nhan As String, ByVal o As T) As T
        Controls.Add(New Label With {.Text = nhan, .AutoSize = True, .Location = New Point(12, 17 + dong * 34)})
        o.Location = New Point(120, 14 + dong * 34)
        o.Width = 285
        If TypeOf o Is ComboBox Then CType(CObj(o), ComboBox).DropDownStyle = ComboBoxStyle.DropDownList
        Controls.Add(o)
        Return o
    End Function

    Private Sub frmLop_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        FillCombo(cmbID_he, clsLop.Danh_muc("svHe"), "ID_he", "Ten_he")
        FillCombo(cmbID_khoa, clsLop.Danh_muc("svKhoa"), "ID_khoa", "Ten_khoa")
        FillCombo(cmbID_nganh, clsLop.Danh_muc("svNganh"), "ID_nganh", "Ten_nganh")
        dtChuyen_nganh = clsLop.Danh_muc("svChuyenNganh")
        AddHandler cmbID_nganh.SelectedIndexChanged, AddressOf cmbID_nganh_SelectedIndexChanged
        If mobjLop IsNot Nothing Then
            txtTen_lop.Text = mobjLop.Ten_lop
            cmbID_he.SelectedValue = mobjLop.ID_he
            cmbID_khoa.SelectedValue = mobjLop.ID_khoa
            nudKhoa_hoc.Value = Math.Max(1, mobjLop.Khoa_hoc)
            cmbID_nganh.SelectedValue = mobjLop.ID_nganh
            cmbID_nganh_SelectedIndexChanged(Nothing, Nothing)
            cmbID_chuyen_nganh.SelectedValue = mobjLop.ID_chuyen_nganh
            txtNien_khoa.Text = mobjLop.Nien_khoa
        Else
            cmbID_nganh_SelectedIndexChanged(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>The specialisations of the chosen major.</summary>
    Private Sub cmbID_nganh_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        FillCombo(cmbID_chuyen_nganh, New DataView(dtChuyen_nganh, "ID_nganh=" & Gia_tri(cmbID_nganh), "Chuyen_nganh", DataViewRowState.CurrentRows), "ID_chuyen_nganh", "Chuyen_nganh")
    End Sub

    Private Function CheckInputData() As Boolean
        ErrorProvider1.Clear()
        Dim loi As Control = Nothing
        For Each o As Control In New Control() {txtTen_lop, cmbID_he, cmbID_khoa, cmbID_chuyen_nganh}
            If (TypeOf o Is TextBox AndAlso o.Text.Trim = "") OrElse (TypeOf o Is ComboBox AndAlso Gia_tri(CType(o, ComboBox)) = 0) Then
                SetErrPro(o, ErrorProvider1, "Bạn hãy nhập thông tin này !", ErrorIconAlignment.MiddleLeft)
                If loi Is Nothing Then loi = o
            End If
        Next
        If loi Is Nothing Then Return True
        Thongbao("Hãy nhập lại các thông tin trong hộp có dấu đỏ bên cạnh", MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter)
        loi.Focus()
        Return False
    End Function

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSave.Click
        Try
            If Not CheckInputData() Then Exit Sub
            Dim obj As New GarviLin.Entity.Entity.Lop With {
                .Ten_lop = txtTen_lop.Text.Trim, .ID_he = Gia_tri(cmbID_he), .ID_khoa = Gia_tri(cmbID_khoa),
                .Khoa_hoc = CInt(nudKhoa_hoc.Value), .ID_chuyen_nganh = Gia_tri(cmbID_chuyen_nganh), .Nien_khoa = txtNien_khoa.Text.Trim}
            If mobjLop Is Nothing Then
                obj.ID_lop = clsLop.Insert_svLop(obj)
                SaveLog(LoaiSuKien.Them, "Thêm lớp " & obj.Ten_lop)
            Else
                obj.ID_lop = mobjLop.ID_lop
                clsLop.Update_svLop(obj)
                SaveLog(LoaiSuKien.Sua, "Sửa lớp " & obj.Ten_lop)
            End If
            mID_lop = obj.ID_lop.ToString
            Thongbao("Đã lưu thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Close()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdClose.Click
        Close()
    End Sub
End Class
