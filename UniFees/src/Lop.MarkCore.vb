Namespace Global.GarviLin.MarkCore.Entity
    ''' <summary>The selection of HeKhoaKhoaLop as one object (its property objLop).</summary>
    Public Class Lop
        Public Property ID_he As Integer
        Public Property ID_khoa As Integer
        Public Property Khoa_hoc As Integer
        Public Property dsID_lop As String = ""
        Public Property Nien_khoa As String = ""
    End Class
End Namespace
