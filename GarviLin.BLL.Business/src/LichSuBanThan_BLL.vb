' Builds and saves personal-history records for a staff member by passing each call to a new
' LichSuBanThan_DAL, so the methods keep nothing between calls and need no particular call order.
' Load_LichSuBanThan_List returns the DAL table with three added display columns, each joining a
' slot's time and text. Load_LichSuBanThan_List_2C reads the same rows and splits them into
' separate two-column tables per slot, keeping only slots whose text is non-empty. Insert, update
' and delete hand the entity or ID straight to the DAL, and exceptions are rethrown to the caller.
Imports GarviLin.Entity.Entity
Imports GarviLin.DAL.DBManager

''' <summary>
''' Because the class inherits the entity type, an instance of it can itself be passed wherever a
''' LichSuBanThan_New is expected, including to Insert_LichSuBanThan and Update_LichSuBanThan.
''' </summary>
Public Class LichSuBanThan_BLL
    Inherits LichSuBanThan_New

#Region "Constructor"
    Public Sub New()
        MyBase.New()
    End Sub
#End Region

#Region "Methods"
    ''' <summary>
    ''' Returns the DAL table itself with its rows changed in place, not a copy, so every source
    ''' column is still present next to the three display columns.
    ''' </summary>
    Public Function Load_LichSuBanThan_List(ByVal ID_can_bo As Integer) As DataTable
        Try
            Dim objDAL As New LichSuBanThan_DAL
            Dim dt As DataTable = objDAL.Load_LichSuBanThan_List(ID_can_bo)

            ' Each display column is added only when it is missing, so a DAL result that already
            ' carries one does not raise a duplicate-name error.
            If Not dt.Columns.Contains("LichSuBanThan1") Then dt.Columns.Add("LichSuBanThan1")
            If Not dt.Columns.Contains("LichSuBanThan2") Then dt.Columns.Add("LichSuBanThan2")
            If Not dt.Columns.Contains("LichSuBanThan3") Then dt.Columns.Add("LichSuBanThan3")

            For Each dr As DataRow In dt.Rows
                ' A time of "A" with text "B" gives "A: B". An empty time drops the prefix and
                ' leaves only the text; a null time counts as empty, since DBNull.ToString returns
                ' an empty string.
                dr("LichSuBanThan1") = IIf(dr("Thoi_gian1").ToString <> "", dr("Thoi_gian1").ToString & ": ", "") & dr("Lich_su_ban_than1")
                dr("LichSuBanThan2") = IIf(dr("Thoi_gian2").ToString <> "", dr("Thoi_gian2").ToString & ": ", "") & dr("Lich_su_ban_than2")
                dr("LichSuBanThan3") = IIf(dr("Thoi_gian3").ToString <> "", dr("Thoi_gian3").ToString & ": ", "") & dr("Lich_su_ban_than3")
            Next

            Return dt
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Results come back through the ByRef parameters. Each of dt1 to dt3 receives the time and
    ''' text of one slot, in source row order.
    ''' </summary>
    Public Sub Load_LichSuBanThan_List_2C(ByVal ID_can_bo As Integer, ByRef dt1 As DataTable, ByRef dt2 As DataTable, ByRef dt3 As DataTable, ByRef dt4 As DataTable)
        Try
            Dim objDAL As New LichSuBanThan_DAL
            Dim table As DataTable = objDAL.Load_LichSuBanThan_List(ID_can_bo)

            Dim table1 As New DataTable
            If Not table1.Columns.Contains("Thoi_gian1") Then table1.Columns.Add("Thoi_gian1")
            If Not table1.Columns.Contains("Lich_su_ban_than1") Then table1.Columns.Add("Lich_su_ban_than1")
            Dim table2 As New DataTable
            If Not table2.Columns.Contains("Thoi_gian2") Then table2.Columns.Add("Thoi_gian2")
            If Not table2.Columns.Contains("Lich_su_ban_than2") Then table2.Columns.Add("Lich_su_ban_than2")
            Dim table3 As New DataTable
            If Not table3.Columns.Contains("Thoi_gian3") Then table3.Columns.Add("Thoi_gian3")
            If Not table3.Columns.Contains("Lich_su_ban_than3") Then table3.Columns.Add("Lich_su_ban_than3")
            Dim table4 As New DataTable
            If Not table4.Columns.Contains("Thoi_gian3") Then table4.Columns.Add("Thoi_gian4")
            If Not table4.Columns.Contains("Lich_su_ban_than3") Then table4.Columns.Add("Lich_su_ban_than4")

            For Each dr As DataRow In table.Rows
                ' Each slot is filtered on its own. A source row with text in slot 1 but none in
                ' slot 2 adds a row to table1 only, so the output tables can differ in length.
                If dr("Lich_su_ban_than1").ToString <> "" Then
                    Dim newRow As DataRow = table1.NewRow
                    newRow("Thoi_gian1") = dr("Thoi_gian1")
                    newRow("Lich_su_ban_than1") = dr("Lich_su_ban_than1")
                    table1.Rows.Add(newRow)
                End If

                If dr("Lich_su_ban_than2").ToString <> "" Then
                    Dim newRow As DataRow = table2.NewRow
                    newRow("Thoi_gian2") = dr("Thoi_gian2")
                    newRow("Lich_su_ban_than2") = dr("Lich_su_ban_than2")
                    table2.Rows.Add(newRow)
                End If

                If dr("Lich_su_ban_than3").ToString <> "" Then
                    Dim newRow As DataRow = table3.NewRow
                    newRow("Thoi_gian3") = dr("Thoi_gian3")
                    newRow("Lich_su_ban_than3") = dr("Lich_su_ban_than3")
                    table3.Rows.Add(newRow)
                End If
            Next

            ' Your Output
            dt1 = table1
            dt2 = table2
            dt3 = table3
            dt4 = table4

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Insert, update and delete add no checks of their own and return whatever integer the DAL
    ''' call yields.
    ''' </summary>
    Public Function Insert_LichSuBanThan(ByVal objLichSuBanThan As LichSuBanThan_New) As Integer
        Try
            Dim objDAL As New LichSuBanThan_DAL
            Return objDAL.Insert_LichSuBanThan(objLichSuBanThan)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Update_LichSuBanThan(ByVal objLichSuBanThan As LichSuBanThan_New) As Integer
        Try
            Dim objDAL As New LichSuBanThan_DAL
            Return objDAL.Update_LichSuBanThan(objLichSuBanThan)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Delete_LichSuBanThan(ByVal ID_lich_su_ban_than As Integer) As Integer
        Try
            Dim objDAL As New LichSuBanThan_DAL
            Return objDAL.Delete_LichSuBanThan(ID_lich_su_ban_than)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function CheckExist_hrLichSuBanThan(ByVal ID_lich_su_ban_than As Integer) As Boolean
        Try
            Dim objDAL As New DanhGiaCanBo_DAL
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region

End Class
