Imports GarviLin.BLL.Business

''' <summary>
''' Filter Hệ → Khoa → Khóa học → Ngành → Chuyên ngành over the classes the user may see: HeKhoaKhoaLop
''' with a major level in place of the class. Every list starts with a 0 row, "all".
''' </summary>
Public Class HeKhoaKhoaNganh
    Inherits UserControl
    Protected clsLop As New Lop_BLL
    Private flag As Boolean = False
    Private WithEvents cmbID_he, cmbID_khoa, cmbKhoa_hoc, cmbID_nganh, cmbID_chuyen_nganh As ComboBox
    Public Event HeKhoaKhoaChuyenNganhLop_Selected_()

    Public Sub New()
        BackColor = Color.Transparent
        cmbID_he = Them_combo(Me, "Hệ:", 160)
        cmbID_khoa = Them_combo(Me, "Khoa:", 180)
        cmbKhoa_hoc = Them_combo(Me, "Khóa:", 70)
        cmbID_nganh = Them_combo(Me, "Ngành:", 180)
        cmbID_chuyen_nganh = Them_combo(Me, "Chuyên ngành:", 180)
        Size = New Size(Controls(Controls.Count - 1).Right + 4, 28)
    End Sub

    Public Sub Load_HeKhoaKhoa()
        clsLop = New Lop_BLL(dsID_lop_truy_cap())
        FillCombo(cmbID_he, clsLop.He_dao_tao(), "ID_he", "Ten_he")
        FillCombo(cmbID_khoa, clsLop.Khoa(), "ID_khoa", "Ten_khoa")
        FillCombo(cmbKhoa_hoc, clsLop.Khoa_hoc(), "Khoa_hoc", "Khoa_hoc1")
        cmbID_he.SelectedValue = gID_he
        cmbID_khoa.SelectedValue = gID_khoa
        cmbKhoa_hoc.SelectedValue = gKhoa_hoc
        If gobjUser.ID_khoa > 0 Then cmbID_khoa.SelectedValue = gobjUser.ID_khoa
        If gobjUser.ID_khoa > 0 And gobjUser.ID_Bomon = 0 Then cmbID_khoa.Enabled = False
        flag = True
        Combo_Changed(cmbID_he, Nothing)
    End Sub

    Private Sub HeKhoaKhoaNganh_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Delete Then HandleCombo_Delkey(Me)
    End Sub

    Private Sub Combo_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles cmbID_he.SelectedIndexChanged, cmbID_khoa.SelectedIndexChanged, cmbKhoa_hoc.SelectedIndexChanged, cmbID_nganh.SelectedIndexChanged, cmbID_chuyen_nganh.SelectedIndexChanged
        If Not flag Then Return
        ' Cleared while the lower lists are refilled and listeners run, so their changes do not restart this.
        flag = False
        If sender IsNot cmbID_chuyen_nganh Then
            If sender IsNot cmbID_nganh Then
                FillCombo(cmbID_nganh, clsLop.Nganh_dao_tao(ID_he, ID_khoa, Khoa_hoc), "ID_nganh", "Ten_nganh")
                gID_he = ID_he
                gID_khoa = ID_khoa
                gKhoa_hoc = Khoa_hoc
            End If
            FillCombo(cmbID_chuyen_nganh, clsLop.Chuyen_nganh_dao_tao(ID_he, ID_khoa, Khoa_hoc, ID_nganh), "ID_chuyen_nganh", "Ten_chuyen_nganh")
        End If
        RaiseEvent HeKhoaKhoaChuyenNganhLop_Selected_()
        flag = True
    End Sub

#Region " Properties "
    ''' <summary>Set Nothing by the designers; the lists come from Lop_BLL.</summary>
    Public Property dtLop() As DataTable

    Public ReadOnly Property ID_he() As Integer
        Get
            Return Gia_tri(cmbID_he)
        End Get
    End Property
    Public ReadOnly Property ID_khoa() As Integer
        Get
            Return Gia_tri(cmbID_khoa)
        End Get
    End Property
    Public ReadOnly Property Khoa_hoc() As Integer
        Get
            Return Gia_tri(cmbKhoa_hoc)
        End Get
    End Property
    Public ReadOnly Property ID_nganh() As Integer
        Get
            Return Gia_tri(cmbID_nganh)
        End Get
    End Property
    Public ReadOnly Property ID_chuyen_nganh() As Integer
        Get
            Return Gia_tri(cmbID_chuyen_nganh)
        End Get
    End Property
    Public ReadOnly Property Tieu_de() As String
        Get
            Dim mTieu_de As String = ""
            If ID_he > 0 Then mTieu_de = "Hệ: " & cmbID_he.Text
            If ID_khoa > 0 Then mTieu_de &= " Khoa: " & cmbID_khoa.Text
            If Khoa_hoc > 0 Then mTieu_de &= " Khóa: " & cmbKhoa_hoc.Text
            If ID_nganh > 0 Then mTieu_de &= " Ngành: " & cmbID_nganh.Text
            If ID_chuyen_nganh > 0 Then mTieu_de &= " CN: " & cmbID_chuyen_nganh.Text
            If mTieu_de = "" Then mTieu_de = "Tất cả các hệ"
            Return mTieu_de.Trim
        End Get
    End Property
#End Region
End Class

''' <summary>HeKhoaKhoaNganh that also gives the training programmes (ID_dt) of the chosen classes.</summary>
Public Class HeKhoaKhoaNganh2
    Inherits HeKhoaKhoaNganh

    ''' <summary>"0" and the ID_dt of every current class the filter matches, e.g. "0,3,5".</summary>
    Public ReadOnly Property ID_dt_list() As String
        Get
            Dim list As String = "0"
            For Each r As DataRow In clsLop.Danh_sach_lop_dang_hoc().Rows
                If (ID_he = 0 OrElse r("ID_he") = ID_he) AndAlso (ID_khoa = 0 OrElse r("ID_khoa") = ID_khoa) _
                   AndAlso (Khoa_hoc = 0 OrElse r("Khoa_hoc") = Khoa_hoc) AndAlso (ID_nganh = 0 OrElse r("ID_nganh") = ID_nganh) _
                   AndAlso (ID_chuyen_nganh = 0 OrElse r("ID_chuyen_nganh") = ID_chuyen_nganh) _
                   AndAlso r("ID_dt").ToString <> "" AndAlso InStr(list & ",", "," & r("ID_dt").ToString & ",") = 0 Then
                    list &= "," & r("ID_dt").ToString
                End If
            Next
            Return list
        End Get
    End Property
End Class

''' <summary>What the class filters and trees share.</summary>
Friend Module mdlBoLocLop
    ''' <summary>
    ''' The classes the signed-in user may see, for Lop_BLL: "0" (every class) or the SELECT that
    ''' HeKhoaKhoaLop builds from gobjUser.HeAccess.
    ''' </summary>
    Friend Function dsID_lop_truy_cap() As String
        If gobjUser.HeAccess.Count = 0 Then Return "0"
        Dim s As String = "SELECT ID_lop FROM svLop WHERE (" & gobjUser.HeAccess.dsID_lop_access(0) & ")"
        For i As Integer = 1 To gobjUser.HeAccess.Count - 1
            s &= " OR (" & gobjUser.HeAccess.dsID_lop_access(i) & ")"
        Next
        Return s
    End Function

    ''' <summary>A label and a drop-down list placed after the last control of the row.</summary>
    Friend Function Them_combo(ByVal parent As Control, ByVal text As String, ByVal width As Integer) As ComboBox
        Dim x As Integer = 0
        If parent.Controls.Count > 0 Then x = parent.Controls(parent.Controls.Count - 1).Right + 8
        Dim lbl As New Label With {.Text = text, .AutoSize = True, .Location = New Point(x, 6), .BackColor = Color.Transparent}
        parent.Controls.Add(lbl)
        Dim cmb As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(x + lbl.PreferredWidth + 2, 2), .Width = width}
        parent.Controls.Add(cmb)
        Return cmb
    End Function

    ''' <summary>SelectedValue as a number; 0 when nothing is chosen.</summary>
    Friend Function Gia_tri(ByVal cmb As ComboBox) As Integer
        If cmb.SelectedValue Is Nothing OrElse IsDBNull(cmb.SelectedValue) Then Return 0
        Return CInt(cmb.SelectedValue)
    End Function
End Module
