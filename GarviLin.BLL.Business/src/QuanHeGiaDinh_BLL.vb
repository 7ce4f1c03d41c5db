' Filters one staff member's family-relation rows from QuanHeGiaDinh_DAL by the text of the
' Quan_he column, and hands every other call straight to that DAL. Each filter method loads a
' fresh table and walks it from last row to first, deleting rows it does not want. It then calls
' AcceptChanges, so the returned table holds only the kept rows. Every test works on Quan_he after
' ToString, Trim and ToUpper, so a null relation is read as an empty string. Each method creates
' its own DAL instance, so calls share no state and need no order; failures are caught and thrown
' again.
Imports GarviLin.DAL.DBManager
Imports GarviLin.Entity.Entity
Imports System.Data.SqlClient
Public Class QuanHeGiaDinh_BLL

    ''' <summary>
    ''' Returns the staff member's family rows with the in-laws taken out: relations that contain VỢ
    ''' or CHỒNG but are not exactly VỢ or CHỒNG. The test ignores case and surrounding spaces.
    ''' </summary>
    Public Function Load_QuanHeGiaDinhBanThan(ByVal ID_can_bo As Integer) As DataTable
        Try
            Dim QuanHeGiaDinhDAL As New QuanHeGiaDinh_DAL
            ' The table comes from the same DAL call as Load_QuanHeGiaDinh; if it has no Quan_he
            ' column, the first Item lookup throws and the exception is rethrown below.
            Dim dttData As DataTable = QuanHeGiaDinhDAL.Load_QuanHeGiaDinh(ID_can_bo)
            ' An empty table gives -1 here, so the loop body never runs and the empty table is
            ' returned as it came.
            Dim lngRowsCount As Integer = dttData.Rows.Count - 1
            ' Walking from the last row down keeps the indexes of rows not yet visited unchanged,
            ' however Delete treats a row: an Added row leaves the collection at once, while an
            ' Unchanged row is only marked Deleted.
            For i As Integer = lngRowsCount To 0 Step -1
                ' For example, "Bố vợ" goes, and "Vợ" and "Con" stay. A null relation becomes ""
                ' and stays.
                If (dttData.Rows(i).Item("Quan_he").ToString().Trim().ToUpper <> "VỢ" And _
                    dttData.Rows(i).Item("Quan_he").ToString().Trim().ToUpper <> "CHỒNG") And _
                    (dttData.Rows(i).Item("Quan_he").ToString().Trim().ToUpper.Contains("VỢ") Or _
                    dttData.Rows(i).Item("Quan_he").ToString().Trim().ToUpper.Contains("CHỒNG")) Then
                    dttData.Rows(i).Delete()
                End If
            Next
            ' AcceptChanges removes the rows marked Deleted. Without it they would stay in Rows in
            ' the Deleted state, and reading their fields would throw. It also leaves the kept
            ' rows Unchanged.
            dttData.AcceptChanges()
            Return dttData
        Catch ex As Exception
            Throw (ex)
        End Try

    End Function

    ''' <summary>
    ''' Keeps exactly the rows Load_QuanHeGiaDinhBanThan removes: relations that contain VỢ or CHỒNG
    ''' without being exactly VỢ or CHỒNG. For example, "Bố vợ" and "Chị chồng" stay, while "Vợ",
    ''' "Con" and a null relation (read as "") are deleted.
    ''' </summary>
    Public Function Load_QuanHeGiaDinhBenVo(ByVal ID_can_bo As Integer) As DataTable
        Try
            Dim QuanHeGiaDinhDAL As New QuanHeGiaDinh_DAL
            Dim dttData As DataTable = QuanHeGiaDinhDAL.Load_QuanHeGiaDinh(ID_can_bo)
            Dim lngRowsCount As Integer = dttData.Rows.Count - 1
            For i As Integer = lngRowsCount To 0 Step -1
                ' The spouse rows go first, so only relations that are not the spouse reach the
                ' containment test below.
                If dttData.Rows(i).Item("Quan_he").ToString().Trim().ToUpper = "VỢ" Or _
                    dttData.Rows(i).Item("Quan_he").ToString().Trim().ToUpper = "CHỒNG" Then
                    dttData.Rows(i).Delete()
                Else
                    ' The empty Then branch keeps the row; only relations with neither word fall
                    ' to the Else and are deleted.
                    If dttData.Rows(i).Item("Quan_he").ToString().Trim().ToUpper.Contains("VỢ") Or _
                        dttData.Rows(i).Item("Quan_he").ToString().Trim().ToUpper.Contains("CHỒNG") Then
                    Else
                        dttData.Rows(i).Delete()
                    End If
                End If
            Next
            dttData.AcceptChanges()
            Return dttData
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    ''' <summary>
    ''' Keeps only rows whose relation contains one of eight phrases, BỐ, MẸ, ANH or EM followed by
    ''' VỢ or CHỒNG, and deletes every other row. This is narrower than Load_QuanHeGiaDinhBenVo:
    ''' "Chị vợ" stays there but goes here, because CHỊ is not in the list. Matching is by
    ''' substring, so "Em vợ họ" also stays.
    ''' </summary>
    Public Function Load_QuanHeGiaDinh_VoChongBenVoHoacChong(ByVal ID_can_bo As Integer) As DataTable
        Try
            Dim QuanHeGiaDinhDAL As New QuanHeGiaDinh_DAL
            Dim dttData As DataTable = QuanHeGiaDinhDAL.Load_QuanHeGiaDinh(ID_can_bo)
            Dim lngRowsCount As Integer = dttData.Rows.Count - 1
            For i As Integer = lngRowsCount To 0 Step -1
                If (dttData.Rows(i).Item("Quan_he").ToString().Trim().ToUpper.Contains("BỐ VỢ") = False _
                    And dttData.Rows(i).Item("Quan_he").ToString().Trim().ToUpper.Contains("MẸ VỢ") = False _
                    And dttData.Rows(i).Item("Quan_he").ToString().Trim().ToUpper.Contains("BỐ CHỒNG") = False _
                    And dttData.Rows(i).Item("Quan_he").ToString().Trim().ToUpper.Contains("MẸ CHỒNG") = False _
                    And dttData.Rows(i).Item("Quan_he").ToString().Trim().ToUpper.Contains("ANH VỢ") = False _
                    And dttData.Rows(i).Item("Quan_he").ToString().Trim().ToUpper.Contains("EM VỢ") = False _
                    And dttData.Rows(i).Item("Quan_he").ToString().Trim().ToUpper.Contains("ANH CHỒNG") = False _
                    And dttData.Rows(i).Item("Quan_he").ToString().Trim().ToUpper.Contains("EM CHỒNG") = False _
                    ) Then
                    dttData.Rows(i).Delete()
                End If
            Next
            dttData.AcceptChanges()
            Return dttData
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function


    ''' <summary>
    ''' Keeps blood relatives and the spouse. A row stays if its relation contains BỐ ĐẺ, MẸ ĐẺ,
    ''' RUỘT, ANH TRAI, CHỊ GÁI, EM TRAI, EM GÁI or CON, or equals VỢ or CHỒNG exactly. CON is a
    ''' substring test, so "Con dâu" stays as well as "Con", while "Bố vợ" matches nothing and is
    ''' deleted.
    ''' </summary>
    Public Function Load_QuanHeGiaDinh_ThanToc(ByVal ID_can_bo As Integer) As DataTable
        Try
            Dim QuanHeGiaDinhDAL As New QuanHeGiaDinh_DAL
            Dim dttData As DataTable = QuanHeGiaDinhDAL.Load_QuanHeGiaDinh(ID_can_bo)
            Dim lngRowsCount As Integer = dttData.Rows.Count - 1
            For i As Integer = lngRowsCount To 0 Step -1
                If (dttData.Rows(i).Item("Quan_he").ToString().Trim().ToUpper.Contains("BỐ ĐẺ") = False _
                    And dttData.Rows(i).Item("Quan_he").ToString().Trim().ToUpper.Contains("MẸ ĐẺ") = False _
                    And dttData.Rows(i).Item("Quan_he").ToString().Trim().ToUpper.Contains("RUỘT") = False _
                    And dttData.Rows(i).Item("Quan_he").ToString().Trim().ToUpper.Contains("ANH TRAI") = False _
                    And dttData.Rows(i).Item("Quan_he").ToString().Trim().ToUpper.Contains("CHỊ GÁI") = False _
                    And dttData.Rows(i).Item("Quan_he").ToString().Trim().ToUpper.Contains("EM TRAI") = False _
                    And dttData.Rows(i).Item("Quan_he").ToString().Trim().ToUpper.Contains("EM GÁI") = False _
                    And dttData.Rows(i).Item("Quan_he").ToString().Trim().ToUpper <> "VỢ" _
                    And dttData.Rows(i).Item("Quan_he").ToString().Trim().ToUpper <> "CHỒNG" _
                    And dttData.Rows(i).Item("Quan_he").ToString().Trim().ToUpper.Contains("CON") = False) Then

                    dttData.Rows(i).Delete()
                End If
            Next
            dttData.AcceptChanges()
            Return dttData
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    ''' <summary>
    ''' Returns the DAL table unfiltered, with every relation; the filter methods above start from
    ''' this same call.
    ''' </summary>
    Public Function Load_QuanHeGiaDinh(ByVal ID_can_bo As Integer) As DataTable
        Try
            Dim QuanHeGiaDinhDAL As New QuanHeGiaDinh_DAL
            Dim dttData As DataTable
            dttData = QuanHeGiaDinhDAL.Load_QuanHeGiaDinh(ID_can_bo)
            Return dttData
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    ''' <summary>
    ''' Takes no staff id; which rows come back is decided by the DAL.
    ''' </summary>
    Public Function Load_QuanHeGiaDinh_List() As DataTable
        Try
            Dim QuanHeGiaDinhDAL As New QuanHeGiaDinh_DAL
            Dim dttData As DataTable
            dttData = QuanHeGiaDinhDAL.Load_QuanHeGiaDinh_List()
            Return dttData
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    Public Function Insert_QuanHeGiaDinh(ByVal objQuanHeGiaDinh As QuanHeGiaDinh) As Integer
        Try
            Dim QuanHeGiaDinh As New QuanHeGiaDinh_DAL
            Dim intResult As Integer
            intResult = QuanHeGiaDinh.Insert_QuanHeGiaDinh(objQuanHeGiaDinh)
            Return intResult
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    ''' <summary>
    ''' The record to change is named by ID_quan_he_gia_dinh, passed apart from the entity; the
    ''' Integer result is whatever the DAL returns.
    ''' </summary>
    Public Function Update_QuanHeGiaDinh(ByVal objQuanHeGiaDinh As QuanHeGiaDinh, ByVal ID_quan_he_gia_dinh As Integer) As Integer
        Try
            Dim QuanHeGiaDinh As New QuanHeGiaDinh_DAL
            Dim intResult As Integer
            intResult = QuanHeGiaDinh.Update_QuanHeGiaDinh(objQuanHeGiaDinh, ID_quan_he_gia_dinh)
            Return intResult
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    Public Function Update_QuanHeGiaDinh_Import_Data(ByVal objQuanHeGiaDinh As QuanHeGiaDinh) As Integer
        Try
            Dim QuanHeGiaDinh As New QuanHeGiaDinh_DAL
            Dim intResult As Integer
            intResult = QuanHeGiaDinh.Update_QuanHeGiaDinh_Import_Data(objQuanHeGiaDinh)
            Return intResult
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    Public Function Delete_QuanHeGiaDinh(ByVal ID_quan_he_gia_dinh As Integer) As Integer
        Try
            Dim QuanHeGiaDinh As New QuanHeGiaDinh_DAL
            Dim intResult As Integer
            intResult = QuanHeGiaDinh.Delete_QuanHeGiaDinh(ID_quan_he_gia_dinh)
            Return intResult
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    ''' <summary>
    ''' Checks by record id, while the import variant below checks with a whole entity whose
    ''' matching fields the DAL chooses.
    ''' </summary>
    Public Function CheckExist_hrQuanHeGiaDinh(ByVal ID_quan_he_gia_dinh As Integer) As Boolean
        Try
            Dim QuanHeGiaDinh As New QuanHeGiaDinh_DAL
            Dim blnCheck As Boolean
            blnCheck = QuanHeGiaDinh.CheckExist_QuanHeGiaDinh(ID_quan_he_gia_dinh)
            Return blnCheck
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    Public Function CheckExist_hrQuanHeGiaDinh_Import_Data(ByVal objQuanHeGiaDinh As QuanHeGiaDinh) As Boolean
        Try
            Dim QuanHeGiaDinh As New QuanHeGiaDinh_DAL
            Dim blnCheck As Boolean
            blnCheck = QuanHeGiaDinh.CheckExist_QuanHeGiaDinh_Import_Data(objQuanHeGiaDinh)
            Return blnCheck
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

End Class
