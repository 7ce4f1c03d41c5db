' Exposes a module-level User_Chacking that forwards its six arguments to a fresh
' SuKienNguoiDung_BLL and returns that object's integer result, throwing again any exception it
' raises.
Imports GarviLin.BLL.Business
Namespace Global.GarviLin.BLL
Module mdlCommon
    ''' <summary>
    ''' Su_kien is a plain Integer here, so callers holding a LoaiSuKien value must convert it
    ''' before passing it in.
    ''' </summary>
    Public Function User_Chacking(ByVal TableName As String, ByVal ID_can_bo As Integer, ByVal ID_name As String, ByVal ID_value As Integer, ByVal Su_kien As Integer, ByVal UserName As String) As Integer
        Try
            Dim objSuKienNguoiDung As New SuKienNguoiDung_BLL
            Return (objSuKienNguoiDung.User_Chacking(TableName, ID_can_bo, ID_name, ID_value, Su_kien, UserName))
        Catch ex As Exception
            Throw ex
        End Try
    End Function
End Module
End Namespace
