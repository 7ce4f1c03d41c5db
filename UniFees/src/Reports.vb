' Reports returns report-setup data as DataTables, each method passing one SQL SELECT string to
' UDB.SelectTable. The field-list methods take a FieldGroup, the key that links reports to groups,
' and any exception is rethrown.
Imports GarviLin.Entity
Imports System.Data.SqlClient
Imports GarviLin.Machine
Imports System.Data.OleDb
Imports GarviLin.Machine.Catalogue


Public Class Reports

    Public Function Load_Report_List() As DataTable
        Try
            ' The LEFT JOIN keeps reports with no matching group, leaving the group columns null.
            Return UDB.SelectTable("SELECT * FROM htBaoCaoFileWord a LEFT JOIN htNhomTruong b ON a.ReportGroup=b.FieldGroup")
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Load_ReportGroup_List() As DataTable
        Try
            Return UDB.SelectTable("SELECT * FROM htNhomTruong")
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Load_TruongHienThi_List(ByVal FieldGroup As Integer) As DataTable
        Try
            ' Every row gets Chon set to 0; FieldGroup is an Integer, so only digits enter the
            ' SQL.
            Return UDB.SelectTable("SELECT 0 AS Chon, * FROM htHienThiTruong WHERE FieldGroup=" & FieldGroup.ToString & " ORDER BY STT")
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Load_TruongTimKiem_List(ByVal FieldGroup As Integer) As DataTable
        Try
            Return UDB.SelectTable("SELECT 0 AS Chon, * FROM htTimKiemTruong WHERE FieldGroup=" & FieldGroup.ToString & " ORDER BY STT")
        Catch ex As Exception
            Throw ex
        End Try
    End Function


    Public Function Load_File_List(ByVal TableName As String, ByVal RowID As Integer, ByVal ID_can_bo As Integer) As DataTable
        Try
            ' Quotes in TableName are doubled, so O'Neil becomes 'O''Neil'; FileSize uses integer
            ' division, so 2047 bytes gives 1.
            Return UDB.SelectTable("SELECT *, DATALENGTH(FileData)/1024  AS FileSize, FileData.PathName()  AS FilePath FROM htFileUpload WHERE TableName='" & Replace(TableName, "'", "''") & "' AND RowID=" & RowID.ToString & " AND ID_can_bo=" & ID_can_bo.ToString)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

End Class
