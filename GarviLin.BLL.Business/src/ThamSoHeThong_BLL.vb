Imports GarviLin.DAL.DBManager
''' <summary>System parameters (table htThamSoHeThong): name and value per subsystem; UniFees is subsystem 5.</summary>
Public Class ThamSoHeThong_BLL
    Public Const PHAN_HE_UNIFEES As Integer = 5

    Public Function Load_ThamSoHeThong(ByVal ID_phan_he As Integer) As DataTable
        Return New ThamSoHeThong_DAL().Load_ThamSoHeThong(ID_phan_he)
    End Function

    ''' <summary>The value of a parameter in a view of Load_ThamSoHeThong; "" when it is not there.</summary>
    Public Function Doc_tham_so(ByVal dv As DataView, ByVal Ten_tham_so As String) As String
        For Each r As DataRowView In dv
            If String.Equals(r("Ten_tham_so").ToString(), Ten_tham_so, StringComparison.OrdinalIgnoreCase) Then Return r("Gia_tri").ToString()
        Next
        Return ""
    End Function

    ''' <summary>The value of a UniFees parameter; "" when it is not there.</summary>
    Public Function Doc_tham_so(ByVal Ten_tham_so As String) As String
        Dim v As Object = New ThamSoHeThong_DAL().Doc_tham_so(PHAN_HE_UNIFEES, Ten_tham_so)
        If v Is Nothing OrElse IsDBNull(v) Then Return ""
        Return v.ToString()
    End Function

    Public Sub Update_ThamSoHeThong(ByVal ID_tham_so As Integer, ByVal Gia_tri As String)
        Call New ThamSoHeThong_DAL().Update_ThamSoHeThong(ID_tham_so, Gia_tri)
    End Sub
End Class
