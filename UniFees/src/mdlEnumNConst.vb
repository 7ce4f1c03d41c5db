''' <summary>Enums and constants shared by the forms.</summary>
Public Module mdlEnumNConst
    ''' <summary>Kind of a user event written by SaveLog.</summary>
    Public Enum LoaiSuKien
        Them = 0
        Sua = 1
        Xoa = 2
    End Enum
End Module
