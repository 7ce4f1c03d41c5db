Imports GarviLin.DAL.DBManager
''' <summary>The user event log (table htSuKienNguoiDung), written by mdlCommon.SaveLog of UniFees.</summary>
Public Class SuKienNguoiDung_BLL
    Public Function Insert_SuKienNguoiDung(ByVal UserName As String, ByVal ID_quyen As Integer, ByVal Loai_su_kien As Integer, ByVal Noi_dung As String) As Integer
        Return New SuKienNguoiDung_DAL().Insert_SuKienNguoiDung(UserName, ID_quyen, Loai_su_kien, Noi_dung)
    End Function
End Class
