Imports GarviLin.DAL.DBManager
Imports GarviLin.Entity.Entity

''' <summary>
''' The class holds no state, and each call creates its own data-layer object.
''' </summary>
Public Class DeTaiNghienCuuKhoaHoc_BLL
    ''' <summary>
    ''' The single key ID_sach_xuat_ban is passed to the data layer unchanged.
    ''' </summary>
    Public Function Load_DeTaiNghienCuuKhoaHoc(ByVal ID_sach_xuat_ban As Integer) As DataTable
        ' Any exception from creating or calling the data layer is caught and rethrown, so the
        ' caller sees the failure and gets no DataTable; every method below follows this same
        ' pattern.
        Try
            Dim objDeTaiNghienCuuKhoaHoc_DAL As New DeTaiNghienCuuKhoaHoc_DAL
            Dim dt As DataTable = objDeTaiNghienCuuKhoaHoc_DAL.Load_DeTaiNghienCuuKhoaHoc(ID_sach_xuat_ban)
            ' dt is returned without any check here, so whatever table the data layer gives back,
            ' empty or not, reaches the caller unchanged.
            Return dt
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' This returns the records of one ID_can_bo, while Load_DeTaiNghienCuuKhoaHoc_List_All below
    ''' returns them without a filter.
    ''' </summary>
    Public Function Load_DeTaiNghienCuuKhoaHoc_List(ByVal ID_can_bo As Integer) As DataTable
        Try
            Dim objDeTaiNghienCuuKhoaHoc_DAL As New DeTaiNghienCuuKhoaHoc_DAL
            Dim dt As DataTable = objDeTaiNghienCuuKhoaHoc_DAL.Load_DeTaiNghienCuuKhoaHoc_List(ID_can_bo)
            Return dt
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function Load_DeTaiNghienCuuKhoaHoc_List_All() As DataTable
        Try
            Dim objDeTaiNghienCuuKhoaHoc_DAL As New DeTaiNghienCuuKhoaHoc_DAL
            Dim dt As DataTable = objDeTaiNghienCuuKhoaHoc_DAL.Load_DeTaiNghienCuuKhoaHoc_List_All()
            Return dt
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' The entity goes to the data layer with no checks in this layer, and the Integer the data
    ''' layer returns is passed back unchanged.
    ''' </summary>
    Public Function Insert_DeTaiNghienCuuKhoaHoc(ByVal objDeTaiNghienCuuKhoaHoc As DeTaiNghienCuuKhoaHoc) As Integer
        Try
            Dim objDeTaiNghienCuuKhoaHoc_DAL As New DeTaiNghienCuuKhoaHoc_DAL
            Return objDeTaiNghienCuuKhoaHoc_DAL.Insert_DeTaiNghienCuuKhoaHoc(objDeTaiNghienCuuKhoaHoc)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' The ID is passed apart from the object, so the row that gets updated is selected by
    ''' ID_de_tai as given.
    ''' </summary>
    Public Function Update_DeTaiNghienCuuKhoaHoc(ByVal objDeTaiNghienCuuKhoaHoc As DeTaiNghienCuuKhoaHoc, ByVal ID_de_tai As Integer) As Integer
        ' The entity and the separate ID go together into one data-layer call, and that call's
        ' Integer result is returned as is.
        Try
            Dim objDeTaiNghienCuuKhoaHoc_DAL As New DeTaiNghienCuuKhoaHoc_DAL
            Return objDeTaiNghienCuuKhoaHoc_DAL.Update_DeTaiNghienCuuKhoaHoc(objDeTaiNghienCuuKhoaHoc, ID_de_tai)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Only the ID is needed to delete, and the Integer result comes straight from the data layer.
    ''' </summary>
    Public Function Delete_DeTaiNghienCuuKhoaHoc(ByVal ID_de_tai As Integer) As Integer
        Try
            Dim objDeTaiNghienCuuKhoaHoc_DAL As New DeTaiNghienCuuKhoaHoc_DAL
            Return objDeTaiNghienCuuKhoaHoc_DAL.Delete_DeTaiNghienCuuKhoaHoc(ID_de_tai)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' The method name carries an "hr" prefix that the data-layer call lacks; the Boolean returned
    ''' is the data layer's answer for this ID_de_tai.
    ''' </summary>
    Public Function CheckExist_hrDeTaiNghienCuuKhoaHoc(ByVal ID_de_tai As Integer) As Boolean
        Try
            Dim objDeTaiNghienCuuKhoaHoc_DAL As New DeTaiNghienCuuKhoaHoc_DAL
            Dim Exist As Boolean
            Exist = objDeTaiNghienCuuKhoaHoc_DAL.CheckExist_DeTaiNghienCuuKhoaHoc(ID_de_tai)
            Return Exist
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function GetMaxID_hrDeTaiNghienCuuKhoaHoc(ByVal ID_de_tai As Integer) As Integer
        Try
            Dim objDeTaiNghienCuuKhoaHoc_DAL As New DeTaiNghienCuuKhoaHoc_DAL
            Dim IDMaxExist As Integer
            ' ID_de_tai is forwarded as the argument, and the Integer the data layer computes from
            ' it is returned as is.
            IDMaxExist = objDeTaiNghienCuuKhoaHoc_DAL.GetMaxID_DeTaiNghienCuuKhoaHoc(ID_de_tai)
            Return IDMaxExist
        Catch ex As Exception
            Throw ex
        End Try
    End Function
End Class
