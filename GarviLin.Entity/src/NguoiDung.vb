Namespace Entity
    ''' <summary>The signed-in user (mdlCommon.gobjUser of UniFees), filled by NguoiDung_BLL.DangNhap.</summary>
    Public Class NguoiDung
        Public Property UserID As Integer
        Public Property UserName As String = ""
        ''' <summary>The password as typed at sign-in (frmMain checks it is safe); the database keeps only its hash.</summary>
        Public Property PassWord As String = ""
        Public Property FullName As String = ""
        ''' <summary>-1 = system administrator.</summary>
        Public Property UserGroup As Integer
        Public Property ID_phong As Integer
        Public Property Phong_ban As String = ""
        Public Property ID_dv As String = ""
        Public Property ID_khoa As Integer
        Public Property ID_Bomon As Integer
        Public ReadOnly Property Quyen As New QuyenList
        Public ReadOnly Property HeAccess As New HeAccessList
    End Class

    ''' <summary>One function (htQuyen) the user may open, with the user's rights on it.</summary>
    Public Class QuyenNguoiDung
        Public Property ID_quyen As Integer
        Public Property Ten_quyen As String = ""
        Public Property ID_nhom_quyen As Integer
        Public Property Them As Boolean
        Public Property Sua As Boolean
        Public Property Xoa As Boolean
    End Class

    Public Class QuyenList
        Private ReadOnly mList As New List(Of QuyenNguoiDung)
        Public ReadOnly Property Count As Integer
            Get
                Return mList.Count
            End Get
        End Property
        Public ReadOnly Property Quyen(ByVal i As Integer) As QuyenNguoiDung
            Get
                Return mList(i)
            End Get
        End Property
        Public Sub Add(ByVal q As QuyenNguoiDung)
            mList.Add(q)
        End Sub
        ''' <summary>The right on one function, or Nothing when the user does not have it.</summary>
        Public Function Find(ByVal ID_quyen As Integer) As QuyenNguoiDung
            Return mList.Find(Function(q) q.ID_quyen = ID_quyen)
        End Function
    End Class

    ''' <summary>
    ''' The classes the user may see: each item is an SQL condition on svLop that callers OR together
    ''' after "SELECT ID_lop FROM svLop [a INNER JOIN svChuyenNganh b ...] WHERE".
    ''' </summary>
    Public Class HeAccessList
        Private ReadOnly mList As New List(Of String)
        Public ReadOnly Property Count As Integer
            Get
                Return mList.Count
            End Get
        End Property
        Public ReadOnly Property dsID_lop_access(ByVal i As Integer) As String
            Get
                Return mList(i)
            End Get
        End Property
        Public Sub Add(ByVal condition As String)
            mList.Add(condition)
        End Sub
    End Class
End Namespace
