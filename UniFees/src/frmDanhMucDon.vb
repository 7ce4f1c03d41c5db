''' <summary>
''' Base of the plain catalogues (fee categories, banks): a list, and below the toolbar one box per field.
''' Add/Edit open the boxes, Save checks that the first box (the name) is filled and inserts or updates,
''' Cancel reloads the current row, Delete asks, refuses a row in use and deletes. Each catalogue names its
''' id column and fields (Them_truong) and does the data work.
''' </summary>
Public MustInherit Class frmDanhMucDon
    Inherits Form

    Friend WithEvents ToolStrip As New ToolStrip With {.Dock = DockStyle.Top, .GripStyle = ToolStripGripStyle.Hidden}
    Friend WithEvents cmdAdd As New ToolStripButton("Thêm")
    Friend WithEvents cmdEdit As New ToolStripButton("Sửa")
    Friend WithEvents cmdDelete As New ToolStripButton("Xóa")
    Friend WithEvents cmdSave As New ToolStripButton("Lưu") With {.Visible = False}
    Friend WithEvents cmdCancel As New ToolStripButton("Hủy bỏ") With {.Visible = False}
    Friend WithEvents cmdClose As New ToolStripButton("Đóng")
    Friend WithEvents grdDanhMuc As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AutoGenerateColumns = False}
    Private ReadOnly pnlNhap As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 64, .Padding = New Padding(6)}
    Private ReadOnly ErrorProvider1 As New ErrorProvider
    ''' <summary>Field boxes by column name, in the order added.</summary>
    Protected ReadOnly Truong As New Dictionary(Of String, Control)
    Private mEdit As Boolean
    Private mID As Integer

    Protected MustOverride ReadOnly Property Cot_ID As String
    Protected MustOverride ReadOnly Property Ten_danh_muc As String
    Protected MustOverride Function Load_List() As DataTable
    ''' <summary>Inserts (ID = 0) or updates the row from the boxes.</summary>
    Protected MustOverride Sub Luu(ByVal ID As Integer)
    Protected MustOverride Sub Xoa(ByVal ID As Integer)
    Protected Overridable Function Dang_dung(ByVal ID As Integer) As Boolean
        Return False
    End Function

    Protected Sub New(ByVal tieu_de As String)
        Name = Me.GetType().Name
        Text = tieu_de
        ClientSize = New Size(800, 500)
        ToolStrip.Items.AddRange({cmdAdd, cmdEdit, cmdDelete, cmdSave, cmdCancel, cmdClose})
        Controls.Add(grdDanhMuc)
        Controls.Add(pnlNhap)
        Controls.Add(ToolStrip)
    End Sub

    ''' <summary>Adds a labelled box (TextBox or CheckBox) for column col; the first one is the required name.</summary>
    Protected Sub Them_truong(ByVal col As String, ByVal nhan As String, ByVal ctl As Control)
        If TypeOf ctl Is CheckBox Then
            ctl.Text = nhan
        Else
            pnlNhap.Controls.Add(New Label With {.Text = nhan, .AutoSize = True, .Margin = New Padding(3, 6, 3, 3)})
        End If
        ctl.Width = If(TypeOf ctl Is CheckBox, 100, 160)
        grdDanhMuc.Columns.Add(If(TypeOf ctl Is CheckBox, New DataGridViewCheckBoxColumn, CType(New DataGridViewTextBoxColumn, DataGridViewColumn)))
        With grdDanhMuc.Columns(grdDanhMuc.Columns.Count - 1)
            .Name = col : .DataPropertyName = col : .HeaderText = nhan : .Width = If(TypeOf ctl Is CheckBox, 80, 180)
        End With
        ctl.Enabled = False
        pnlNhap.Controls.Add(ctl)
        Truong(col) = ctl
    End Sub

    ''' <summary>The text of a box, trimmed, or the tick of a check box.</summary>
    Protected Function Gia_tri(ByVal col As String) As Object
        Dim ctl As Control = Truong(col)
        If TypeOf ctl Is CheckBox Then Return CType(ctl, CheckBox).Checked
        Return ctl.Text.Trim()
    End Function

    Private Sub frmDanhMucDon_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            SetUpDataGridView(grdDanhMuc)
            SetQuyenTruyCap(cmdSave, cmdAdd, cmdEdit, cmdDelete)
            Load_data()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub frmDanhMucDon_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles Me.Paint
        Dim br As Brush = New Drawing2D.LinearGradientBrush(New Rectangle(0, 0, Width, Height), gBgColor1, gBgColor2, 90.0F)
        e.Graphics.FillRectangle(br, 0, 0, Width, Height)
        br.Dispose()
    End Sub

    Private Sub Load_data()
        grdDanhMuc.DataSource = Load_List().DefaultView
        Fill_Data()
    End Sub

    ''' <summary>Boxes from the current row (cleared when the list is empty).</summary>
    Private Sub Fill_Data()
        Dim r As DataRowView = If(grdDanhMuc.CurrentRow Is Nothing, Nothing, TryCast(grdDanhMuc.CurrentRow.DataBoundItem, DataRowView))
        mID = If(r Is Nothing, 0, CInt(r(Cot_ID)))
        For Each kv As KeyValuePair(Of String, Control) In Truong
            Dim v As Object = If(r Is Nothing, Nothing, r(kv.Key))
            If TypeOf kv.Value Is CheckBox Then
                CType(kv.Value, CheckBox).Checked = v IsNot Nothing AndAlso Not IsDBNull(v) AndAlso CBool(v)
            Else
                kv.Value.Text = If(v Is Nothing, "", v.ToString())
            End If
        Next
    End Sub

    Private Sub Che_do_sua(ByVal sua As Boolean)
        For Each ctl As Control In Truong.Values
            ctl.Enabled = sua
        Next
        grdDanhMuc.Enabled = Not sua
        cmdAdd.Visible = Not sua : cmdEdit.Visible = Not sua : cmdDelete.Visible = Not sua
        cmdSave.Visible = sua : cmdCancel.Visible = sua
    End Sub

    Private Sub grdDanhMuc_CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs) Handles grdDanhMuc.CurrentCellChanged
        If grdDanhMuc.Enabled Then Fill_Data()
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAdd.Click
        For Each ctl As Control In Truong.Values
            If TypeOf ctl Is CheckBox Then CType(ctl, CheckBox).Checked = True Else ctl.Text = ""
        Next
        mEdit = False
        Che_do_sua(True)
    End Sub

    Private Sub cmdEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdEdit.Click
        If mID = 0 Then
            Thongbao("Bạn phải chọn một " & Ten_danh_muc & " để sửa !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Exit Sub
        End If
        mEdit = True
        Che_do_sua(True)
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSave.Click
        Try
            ErrorProvider1.Clear()
            Dim ten As Control = Truong.Values.First()
            If ten.Text.Trim() = "" Then
                SetErrPro(ten, ErrorProvider1, "Bạn hãy nhập tên " & Ten_danh_muc & " !", ErrorIconAlignment.MiddleLeft)
                Thongbao("Hãy nhập lại các thông tin trong hộp có dấu đỏ bên cạnh", MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter)
                ten.Focus()
                Exit Sub
            End If
            Luu(If(mEdit, mID, 0))
            SaveLog(If(mEdit, LoaiSuKien.Sua, LoaiSuKien.Them), If(mEdit, "Cập nhật ", "Thêm ") & Ten_danh_muc & " " & ten.Text.Trim() & If(mEdit, ", ID=" & mID, ""))
            Che_do_sua(False)
            Load_data()
            Thongbao("Bạn đã cập nhật thành công " & Ten_danh_muc & " !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancel.Click
        ErrorProvider1.Clear()
        Che_do_sua(False)
        Fill_Data()
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdDelete.Click
        Try
            If mID = 0 Then
                Thongbao("Bạn phải chọn một " & Ten_danh_muc & " để xóa !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            If Thongbao("Bạn có muốn xóa " & Ten_danh_muc & " này không ?", MsgBoxStyle.YesNo, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.No Then Exit Sub
            If Dang_dung(mID) Then
                Thongbao("Không thể xóa " & Ten_danh_muc & " đã được sử dụng !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            Dim ten As String = Truong.Values.First().Text
            Xoa(mID)
            SaveLog(LoaiSuKien.Xoa, "Xóa " & Ten_danh_muc & " " & ten & ", ID=" & mID)
            Load_data()
            Thongbao("Bạn đã xóa thành công " & Ten_danh_muc & " !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdClose.Click
        Close()
    End Sub
End Class
