Namespace Entity
    ''' <summary>An annual-system tuition debt of a student for a term (svDanhSachNoHocPhiNienChe).</summary>
    Public Class DanhSachNoHocPhiNienChe
        Public Property ID_sv As Integer
        Public Property Hoc_ky As Integer
        Public Property Nam_hoc As String = ""
        Public Property So_tien_no As Long
    End Class
End Namespace
