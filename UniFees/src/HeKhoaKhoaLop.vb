' A user control that narrows the classes loaded for the current user through cascading combo
' boxes (cmbID_he, cmbID_khoa, cmbKhoa_hoc, cmbID_chuyen_nganh, cmbID_lop) and exposes the
' resulting class id list, ID_dt list, Nien_khoa and a title. Load_HeKhoaKhoa must run first: it
' loads mdtLop through an access-filtered Lop_BLL, fills the upper boxes, restores the global
' selections and then sets flag. After that, each change refills the box below it, recomputes the
' lists in GetDanhSachID_lop and raises HeKhoaKhoaChuyenNganhLop_Selected_, which is how listeners
' learn to re-read the properties.
Imports GarviLin.MarkCore.Entity
Imports GarviLin.BLL.Business

Public Class HeKhoaKhoaLop
    Dim mdtLop As DataTable
    Private mID_he As Integer = 0, mID_khoa As Integer = 0, mKhoa_hoc As Integer = 0, mID_chuyen_nganh As Integer = 0, mNien_khoa As String = ""
    Private mID_lop_list As String = "", mID_dt_list As String = "0"
    ''' <summary>
    ''' Stays "0" when the user has no HeAccess entries; otherwise it holds SELECT text that is
    ''' handed to Lop_BLL.
    ''' </summary>
    Dim mdsID_lop As String = "0"
    ''' <summary>
    ''' Gates the upper two change handlers: false until Load_HeKhoaKhoa has set the boxes, and
    ''' false again while the event is raised, so combo changes made by a listener do not re-run
    ''' those handlers.
    ''' </summary>
    Dim flag As Boolean = False
    Private clsLop As New Lop_BLL
    Public Event HeKhoaKhoaChuyenNganhLop_Selected_()
    ''' <summary>
    ''' Walks mdtLop in descending ID_lop order and keeps rows whose four columns match the current
    ''' filters, where a filter of 0 matches anything. Example: mID_he=2, others 0, rows 7 (he 2, dt
    ''' 3), 5 (he 2, dt 3), 4 (he 1) give "-1,7,5" and "0,3".
    ''' </summary>
    Private Sub GetDanhSachID_lop()
        ' Because of the "-1" seed, the list is "-1" when nothing matches and keeps its leading
        ' "-1" entry otherwise.
        mID_lop_list = "-1"
        mID_dt_list = "0"

        ' This sort is set on the shared DefaultView, so it persists for every other reader of
        ' that view.
        mdtLop.DefaultView.Sort = "ID_lop DESC"
        For i As Integer = 0 To mdtLop.DefaultView.Count - 1
            If (mdtLop.DefaultView.Item(i).Item("ID_he") = mID_he Or mID_he = 0) And _
                (mdtLop.DefaultView.Item(i).Item("ID_khoa") = mID_khoa Or mID_khoa = 0) And _
                (mdtLop.DefaultView.Item(i).Item("Khoa_hoc") = mKhoa_hoc Or mKhoa_hoc = 0) And _
                (mdtLop.DefaultView.Item(i).Item("ID_chuyen_nganh") = mID_chuyen_nganh Or mID_chuyen_nganh = 0) Then
                mID_lop_list = mID_lop_list & "," & mdtLop.DefaultView.Item(i).Item("ID_lop").ToString
                ' The "0" seed puts a comma before every entry, so ",id," (with a comma added at the
                ' end) is how an existing program id is found; ",1" alone would also match ",12".
                If InStr(mID_dt_list & ",", "," & mdtLop.DefaultView.Item(i).Item("ID_dt").ToString & ",") = 0 Then
                    mID_dt_list = mID_dt_list & "," & mdtLop.DefaultView.Item(i).Item("ID_dt").ToString
                End If
            End If
        Next
        If Mid(mID_lop_list, 1, 1) = "," Then
            mID_lop_list = Mid(mID_lop_list, 2)
        End If

    End Sub
    Public Sub Load_HeKhoaKhoa()
        If gobjUser.HeAccess.Count > 0 Then
            ' Each HeAccess entry adds one bracketed condition joined by OR; two entries A and B
            ' give "... WHERE (A) OR (B)".
            mdsID_lop = "SELECT ID_lop FROM svLop a INNER JOIN svChuyenNganh b ON a.ID_chuyen_nganh=b.ID_chuyen_nganh WHERE (" & gobjUser.HeAccess.dsID_lop_access(0) & ")"
            For i As Integer = 1 To gobjUser.HeAccess.Count - 1
                mdsID_lop = mdsID_lop & " OR (" & gobjUser.HeAccess.dsID_lop_access(i) & ")"
            Next
        End If

        ' Replaced so that every later lookup (He_dao_tao, Chuyen_nganh_dao_tao, Lop_hoc) works
        ' under the access filter.
        clsLop = New Lop_BLL(mdsID_lop)
        mdtLop = clsLop.Danh_sach_lop_dang_hoc

        FillCombo(cmbID_he, clsLop.He_dao_tao(), "ID_he", "Ten_he")
        FillCombo(cmbID_khoa, clsLop.Khoa.DefaultView, "ID_khoa", "Ten_khoa")
        FillCombo(cmbKhoa_hoc, clsLop.Khoa_hoc.DefaultView, "Khoa_hoc", "Khoa_hoc1")

        ' Restores the last selections kept in globals, which cmbID_he_SelectedIndexChanged
        ' writes, so each new instance starts where the previous one left off.
        cmbID_he.SelectedValue = gID_he
        cmbID_khoa.SelectedValue = gID_khoa
        cmbKhoa_hoc.SelectedValue = gKhoa_hoc
        cmbID_chuyen_nganh.SelectedValue = gID_chuyen_nganh
        cmbID_lop.SelectedValue = gID_lop

        ' A user tied to a faculty gets that faculty; the box is locked only when the user also
        ' has no ID_Bomon.
        If gobjUser.ID_khoa > 0 Then
            cmbID_khoa.SelectedValue = gobjUser.ID_khoa
        End If
        If gobjUser.ID_khoa > 0 And gobjUser.ID_Bomon = 0 Then
            cmbID_khoa.Enabled = False
        End If

        ' flag is still false here, so the assignments above ran no handler; the fields are copied
        ' by hand.
        mID_he = cmbID_he.SelectedValue
        mID_khoa = cmbID_khoa.SelectedValue
        mKhoa_hoc = cmbKhoa_hoc.SelectedValue
        flag = True

        ' Called directly to fill cmbID_chuyen_nganh and then cmbID_lop, which raises the event
        ' twice.
        cmbID_he_SelectedIndexChanged(Nothing, Nothing)
        cmbID_chuyen_nganh_SelectedIndexChanged(Nothing, Nothing)
    End Sub
    Public Sub HeKhoaKhoaLop_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Delete Then HandleCombo_Delkey(Me)
    End Sub

    ''' <summary>
    ''' Shared by the three upper boxes; mID_chuyen_nganh is not read here and is only updated in
    ''' the handler of cmbID_chuyen_nganh.
    ''' </summary>
    Private Sub cmbID_he_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbID_he.SelectedIndexChanged, cmbID_khoa.SelectedIndexChanged, cmbKhoa_hoc.SelectedIndexChanged
        If flag Then
            FillCombo(cmbID_chuyen_nganh, clsLop.Chuyen_nganh_dao_tao(cmbID_he.SelectedValue, cmbID_khoa.SelectedValue, cmbKhoa_hoc.SelectedValue), "ID_chuyen_nganh", "Ten_chuyen_nganh")
            gID_he = cmbID_he.SelectedValue
            gID_khoa = cmbID_khoa.SelectedValue
            gKhoa_hoc = cmbKhoa_hoc.SelectedValue

            mID_he = cmbID_he.SelectedValue
            mID_khoa = cmbID_khoa.SelectedValue
            mKhoa_hoc = cmbKhoa_hoc.SelectedValue

            GetDanhSachID_lop()
            flag = False
            RaiseEvent HeKhoaKhoaChuyenNganhLop_Selected_()
            flag = True
        End If
    End Sub

    Private Sub cmbID_chuyen_nganh_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbID_chuyen_nganh.SelectedIndexChanged
        If flag Then
            ' The class box is filtered by all four boxes above it.
            FillCombo(cmbID_lop, clsLop.Lop_hoc(cmbID_he.SelectedValue, cmbID_khoa.SelectedValue, cmbKhoa_hoc.SelectedValue, cmbID_chuyen_nganh.SelectedValue), "ID_lop", "Ten_lop")

            mID_chuyen_nganh = cmbID_chuyen_nganh.SelectedValue

            GetDanhSachID_lop()
            flag = False
            RaiseEvent HeKhoaKhoaChuyenNganhLop_Selected_()
            flag = True
        End If
    End Sub
    ''' <summary>
    ''' Not gated by flag, so it also runs during refills of cmbID_lop. When no row matches, for
    ''' example when "all" is chosen, mID_dt_list keeps the value from GetDanhSachID_lop and
    ''' mNien_khoa keeps its previous value.
    ''' </summary>
    Private Sub cmbID_lop_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbID_lop.SelectedIndexChanged
        ' A chosen class narrows the list to that one class; "all" gives the classes of the boxes above.
        If cmbID_lop.SelectedValue > 0 Then mID_lop_list = cmbID_lop.SelectedValue.ToString Else GetDanhSachID_lop()
        For i As Integer = 0 To mdtLop.Rows.Count - 1
            If mdtLop.Rows(i).Item("ID_lop") = cmbID_lop.SelectedValue Then
                If mdtLop.Rows(i).Item("ID_dt").ToString <> "" Then
                    ' The chosen class narrows the program list to its own program. (This was
                    ' "If Not InStr(...) Then": a bitwise Not of the position, so always true.)
                    mID_dt_list = mdtLop.Rows(i).Item("ID_dt").ToString
                Else
                    ' A class with an empty ID_dt yields "-1".
                    mID_dt_list = "-1"
                End If
                mNien_khoa = mdtLop.Rows(i).Item("Nien_khoa").ToString
                Exit For
            End If
        Next
        RaiseEvent HeKhoaKhoaChuyenNganhLop_Selected_()
    End Sub
#Region " Properties "
    ''' <summary>
    ''' A new Lop is built on each read from the current fields: he, khoa, Khoa_hoc, the class id
    ''' list and Nien_khoa.
    ''' </summary>
    Public ReadOnly Property objLop() As Lop
        Get
            Dim mobjLop As New Lop
            mobjLop.ID_he = ID_he
            mobjLop.ID_khoa = ID_khoa
            mobjLop.Khoa_hoc = Khoa_hoc
            mobjLop.dsID_lop = ID_lop_list
            mobjLop.Nien_khoa = Nien_khoa
            Return mobjLop
        End Get
    End Property
    ''' <summary>
    ''' Setting this replaces the table that GetDanhSachID_lop filters; Load_HeKhoaKhoa overwrites
    ''' it with the table it loads.
    ''' </summary>
    Public Property dtLop() As DataTable
        Get
            Return mdtLop
        End Get
        Set(ByVal Value As DataTable)
            mdtLop = Value
        End Set
    End Property
    Public ReadOnly Property ID_he() As Integer
        Get
            Return mID_he
        End Get
    End Property
    Public ReadOnly Property ID_khoa() As Integer
        Get
            Return mID_khoa
        End Get
    End Property
    Public ReadOnly Property Khoa_hoc() As Integer
        Get
            Return mKhoa_hoc
        End Get
    End Property
    Public ReadOnly Property ID_chuyen_nganh() As Integer
        Get
            Return mID_chuyen_nganh
        End Get
    End Property
    Public ReadOnly Property Nien_khoa() As String
        Get
            Return mNien_khoa
        End Get
    End Property
    Public ReadOnly Property ID_lop_list() As String
        Get
            Return mID_lop_list
        End Get
    End Property
    Public ReadOnly Property ID_dt_list() As String
        Get
            Return mID_dt_list
        End Get
    End Property
    ''' <summary>
    ''' A chosen class takes precedence; otherwise one label is added for each upper box with a
    ''' value above 0. For example, choosing only cmbID_khoa gives " Khoa: &lt;text&gt;", and the
    ''' Trim removes the leading space. When nothing is chosen, the fixed all-systems text is used.
    ''' </summary>
    Public ReadOnly Property Tieu_de() As String
        Get
            Dim mTieu_de As String = ""
            If cmbID_lop.SelectedValue > 0 Then
                mTieu_de = " Lớp: " & cmbID_lop.Text
            Else
                If cmbID_he.SelectedValue > 0 Then
                    mTieu_de = "Hệ: " & cmbID_he.Text
                End If
                If cmbID_khoa.SelectedValue > 0 Then
                    mTieu_de = mTieu_de & " Khoa: " & cmbID_khoa.Text
                End If
                If cmbKhoa_hoc.SelectedValue > 0 Then
                    mTieu_de = mTieu_de & " Khóa: " & cmbKhoa_hoc.Text
                End If
                If cmbID_chuyen_nganh.SelectedValue > 0 Then
                    mTieu_de = mTieu_de & " CN: " & cmbID_chuyen_nganh.Text
                End If
            End If
            If mTieu_de = "" Then mTieu_de = "Tất cả các hệ"
            Return mTieu_de.Trim
        End Get
    End Property
#End Region


End Class
