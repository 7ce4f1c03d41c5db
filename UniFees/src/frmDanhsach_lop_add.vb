Imports GarviLin.BLL.Business

''' <summary>
''' Adds students to the class ID_lop of frmDanhSachLop: a new student typed in, or ticked students who are
''' not yet in any class.
''' </summary>
Public Class frmDanhsach_lop_add
    Inherits Form
    Private mID_lop As Integer = 0
    Private clsDS As New DanhSachSinhVien_BLL
    Friend txtMa_sv, txtHo_ten As TextBox
    Friend dtpNgay_sinh As DateTimePicker
    Friend cmbGioi_tinh As ComboBox
    Friend grdChuaPhanLop As DataGridView
    Friend WithEvents cmdThem, cmdVaoLop, cmdClose As Button

    ''' <summary>ID_lop: the class chosen in the tree; a list of several classes adds to none.</summary>
    Public Sub New(ByVal ID_lop As String)
        Integer.TryParse(ID_lop, mID_lop)
        Text = "Thêm sinh viên vào lớp"
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(720, 480)
        Dim x As Integer = 12
        For Each o As Control In New Control() {
                New Label With {.Text = "Mã SV:"}, New TextBox With {.Name = "txtMa_sv", .Width = 100},
                New Label With {.Text = "Họ tên:"}, New TextBox With {.Name = "txtHo_ten", .Width = 170},
                New Label With {.Text = "Ngày sinh:"}, New DateTimePicker With {.Name = "dtpNgay_sinh", .Format = DateTimePickerFormat.Custom, .CustomFormat = "dd/MM/yyyy", .Width = 100},
                New ComboBox With {.Name = "cmbGioi_tinh", .DropDownStyle = ComboBoxStyle.DropDownList, .Width = 55}}
            If TypeOf o Is Label Then o.AutoSize = True
            o.Location = New Point(x, If(TypeOf o Is Label, 15, 12))
            Controls.Add(o)
            x += If(TypeOf o Is Label, CType(o, Label).PreferredWidth, o.Width) + 4
        Next
        txtMa_sv = Controls("txtMa_sv") : txtHo_ten = Controls("txtHo_ten")
        dtpNgay_sinh = Controls("dtpNgay_sinh") : cmbGioi_tinh = Controls("cmbGioi_tinh")
        cmbGioi_tinh.Items.AddRange({"Nam", "Nữ"})
        cmbGioi_tinh.SelectedIndex = 0
        cmdThem = New Button With {.Text = "Thêm", .Location = New Point(x, 10), .Width = 70}
        Controls.Add(New Label With {.AutoSize = True, .Location = New Point(12, 50), .Text = "Sinh viên chưa vào lớp nào (đánh dấu rồi bấm ""Đưa vào lớp""):"})
        grdChuaPhanLop = New DataGridView With {.Location = New Point(12, 72), .Size = New Size(696, 360), .AutoGenerateColumns = False}
        grdChuaPhanLop.Columns.Add(New DataGridViewCheckBoxColumn With {.DataPropertyName = "Chon", .HeaderText = "Chọn", .Width = 50})
        For Each c As String() In {({"Ma_sv", "Mã SV"}), ({"Ho_ten", "Họ tên"}), ({"Ngay_sinh", "Ngày sinh"}), ({"Gioi_tinh", "Giới tính"})}
            grdChuaPhanLop.Columns.Add(New DataGridViewTextBoxColumn With {.DataPropertyName = c(0), .HeaderText = c(1), .ReadOnly = True, .Width = 150})
        Next
        grdChuaPhanLop.Columns(3).DefaultCellStyle.Format = "dd/MM/yyyy"
        cmdVaoLop = New Button With {.Text = "Đưa vào lớp", .Location = New Point(520, 442), .Width = 95}
        cmdClose = New Button With {.Text = "Đóng", .Location = New Point(620, 442), .Width = 88}
        Controls.AddRange({cmdThem, grdChuaPhanLop, cmdVaoLop, cmdClose})
        CancelButton = cmdClose
    End Sub

    Private Sub frmDanhsach_lop_add_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        SetUpDataGridView(grdChuaPhanLop)
        grdChuaPhanLop.DataSource = clsDS.Load_SinhVienChuaPhanLop().DefaultView
        If mID_lop <= 0 Then
            cmdThem.Enabled = False
            cmdVaoLop.Enabled = False
            Thongbao("Bạn hãy chọn một lớp để thêm sinh viên !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End If
    End Sub

    Private Sub cmdThem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdThem.Click
        Try
            If txtMa_sv.Text.Trim = "" OrElse txtHo_ten.Text.Trim = "" Then
                Thongbao("Bạn hãy nhập mã sinh viên và họ tên !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            clsDS.Insert_SinhVien(txtMa_sv.Text.Trim, txtHo_ten.Text.Trim, dtpNgay_sinh.Value.Date, cmbGioi_tinh.Text, mID_lop)
            SaveLog(LoaiSuKien.Them, "Thêm sinh viên " & txtMa_sv.Text.Trim & " vào lớp " & mID_lop)
            txtMa_sv.Clear()
            txtHo_ten.Clear()
            txtMa_sv.Focus()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdVaoLop_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdVaoLop.Click
        Try
            grdChuaPhanLop.EndEdit()
            Dim dv As DataView = CType(grdChuaPhanLop.DataSource, DataView)
            Dim ids As New List(Of String)
            For Each r As DataRowView In dv
                If CBool(r("Chon")) Then ids.Add(r("ID_sv").ToString)
            Next
            If ids.Count = 0 Then
                Thongbao("Bạn hãy chọn sinh viên !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            clsDS.Chuyen_lop(String.Join(",", ids), mID_lop)
            SaveLog(LoaiSuKien.Them, "Đưa " & ids.Count & " sinh viên vào lớp " & mID_lop)
            grdChuaPhanLop.DataSource = clsDS.Load_SinhVienChuaPhanLop().DefaultView
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdClose.Click
        Close()
    End Sub
End Class
