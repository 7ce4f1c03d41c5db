Imports GarviLin.DAL.DBManager
''' <summary>Stored report layouts (by report name) and which print-menu reports each screen shows.</summary>
Public Class ReportView_BLL
    ''' <summary>The layout XML stored under ReportName; "" when there is none.</summary>
    Public Function LoadReportNote(ByVal ReportName As String) As String
        Return New ReportView_DAL().LoadReportNote(ReportName)
    End Function

    Public Function Load_ThietLapHienThiBaoCao_List(Optional ByVal Form_name As String = "") As DataTable
        Return New ReportView_DAL().Load_ThietLapHienThiBaoCao_List(Form_name)
    End Function

    ''' <summary>Registers a print-menu report of a screen (shown by default); an existing one is left as it is.</summary>
    Public Function Insert_ThietLapHienThiBaoCao(ByVal Form_name As String, ByVal Item_name As String, ByVal Item_text As String) As Integer
        Return New ReportView_DAL().Insert_ThietLapHienThiBaoCao(Form_name, Item_name, Item_text)
    End Function

    Public Function Update_ThietLapHienThiBaoCao(ByVal ID_thiet_lap As Integer, ByVal Hien_thi As Boolean) As Integer
        Return New ReportView_DAL().Update_ThietLapHienThiBaoCao(ID_thiet_lap, Hien_thi)
    End Function
End Class
