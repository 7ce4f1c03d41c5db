Imports GarviLin.BLL.Business

''' <summary>
''' Tree of the classes the user may see: all → Hệ → Khoa → Khóa học → Lớp. Choosing a node gives the
''' classes under it (ID_lop_list) and raises TreeNodeSelected_.
''' </summary>
Public Class TreeViewLop
    Inherits UserControl
    Private WithEvents trvLop As New TreeView With {.Dock = DockStyle.Fill, .HideSelection = False}
    Public Event TreeNodeSelected_()

    Public Sub New()
        BackColor = Color.Transparent
        Controls.Add(trvLop)
    End Sub

    ''' <summary>The levels below the root: the column that keys a node and the text it shows.</summary>
    Protected Overridable ReadOnly Property Cap() As String()
        Get
            Return {"ID_he", "ID_khoa", "Khoa_hoc", "ID_lop"}
        End Get
    End Property

    Private Function Ten_nut(ByVal col As String, ByVal r As DataRow) As String
        Select Case col
            Case "ID_he" : Return r("Ten_he").ToString
            Case "ID_khoa" : Return r("Ten_khoa").ToString
            Case "Khoa_hoc" : Return "Khóa " & r("Khoa_hoc").ToString
            Case "ID_chuyen_nganh" : Return r("Chuyen_nganh").ToString
            Case Else : Return r("Ten_lop").ToString
        End Select
    End Function

    ''' <summary>Fills the tree with the classes that have (ra_truong) or have not graduated; nothing is chosen after.</summary>
    Public Sub Load_TreeView(Optional ByVal ra_truong As Boolean = False)
        dtLop = New Lop_BLL(dsID_lop_truy_cap()).Danh_sach_lop()
        trvLop.BeginUpdate()
        trvLop.Nodes.Clear()
        Dim goc As TreeNode = trvLop.Nodes.Add("Tất cả các lớp")
        For Each r As DataRow In dtLop.Select("Ra_truong=" & If(ra_truong, 1, 0))
            Dim nut As TreeNode = goc
            For Each col As String In Cap
                Dim key As String = col & "=" & r(col).ToString
                If Not nut.Nodes.ContainsKey(key) Then nut.Nodes.Add(key, Ten_nut(col, r)).Tag = r
                nut = nut.Nodes(key)
            Next
        Next
        goc.Expand()
        trvLop.EndUpdate()
    End Sub

    Private Sub trvLop_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles trvLop.AfterSelect
        RaiseEvent TreeNodeSelected_()
    End Sub

    ''' <summary>The value of a level column for the chosen node; 0 above that level.</summary>
    Private Function Gia_tri_cap(ByVal col As String) As Integer
        Dim nut As TreeNode = trvLop.SelectedNode
        If nut Is Nothing OrElse nut.Level < Array.IndexOf(Cap, col) + 1 Then Return 0
        Return CInt(CType(nut.Tag, DataRow)(col))
    End Function

    Private Sub Lop_duoi(ByVal nut As TreeNode, ByVal ids As List(Of String))
        If nut.Nodes.Count = 0 AndAlso nut.Level = Cap.Length Then ids.Add(CType(nut.Tag, DataRow)("ID_lop").ToString)
        For Each con As TreeNode In nut.Nodes
            Lop_duoi(con, ids)
        Next
    End Sub

#Region " Properties "
    ''' <summary>The classes of the tree (Lop_BLL.Danh_sach_lop); set Nothing by the designers.</summary>
    Public Property dtLop() As DataTable

    ''' <summary>The classes under the chosen node, "3,7"; "" when nothing is chosen.</summary>
    Public ReadOnly Property ID_lop_list() As String
        Get
            If trvLop.SelectedNode Is Nothing Then Return ""
            Dim ids As New List(Of String)
            Lop_duoi(trvLop.SelectedNode, ids)
            Return String.Join(",", ids)
        End Get
    End Property
    Public ReadOnly Property ID_he() As Integer
        Get
            Return Gia_tri_cap("ID_he")
        End Get
    End Property
    Public ReadOnly Property Khoa_hoc() As Integer
        Get
            Return Gia_tri_cap("Khoa_hoc")
        End Get
    End Property
    ''' <summary>"Lớp X" for a class, else the path ("Chính quy - Khoa Kinh tế - Khóa 15").</summary>
    Public ReadOnly Property Tieu_de() As String
        Get
            Dim nut As TreeNode = trvLop.SelectedNode
            If nut Is Nothing OrElse nut.Level = 0 Then Return "Tất cả các lớp"
            If nut.Level = Cap.Length Then Return "Lớp " & nut.Text
            Dim s As String = nut.Text
            While nut.Parent.Level > 0
                nut = nut.Parent
                s = nut.Text & " - " & s
            End While
            Return s
        End Get
    End Property
#End Region
End Class

''' <summary>The class tree of frmLopList: all → Hệ → Khoa → Chuyên ngành → Khóa học → Lớp.</summary>
Public Class TreeViewChuyenNganh
    Inherits TreeViewLop

    Protected Overrides ReadOnly Property Cap() As String()
        Get
            Return {"ID_he", "ID_khoa", "ID_chuyen_nganh", "Khoa_hoc", "ID_lop"}
        End Get
    End Property
End Class
