' Declares five enumerations with fixed integer values, so stored or passed numbers map to set
' members; three of them use -1 for a member outside their zero-based range.
Imports GarviLin.BLL.Business
Namespace Global.GarviLin.BLL
''' <summary>
''' Numbering starts at 1, so a REPORT_TYPE variable left at its default value of 0 matches no
''' member.
''' </summary>
Public Enum REPORT_TYPE
    THEO_SUKIEN = 1
    THEO_PHONG = 2
    THEO_LOP = 3
    THEO_GIAOVIEN = 4
End Enum
Public Enum eCA_HOC
    KHONG_XAC_DINH = -1
    SANG = 0
    CHIEU = 1
    TOI = 2
End Enum
Public Enum eLOAI_TIET
    KHONG_XAC_DINH = -1
    LY_THUYET = 0
    THUC_HANH = 1
End Enum
Public Enum eTHU
    KHONG_XAC_DINH = -1
    THU_HAI = 0
    THU_BA = 1
    THU_TU = 2
    THU_NAM = 3
    THU_SAU = 4
    THU_BAY = 5
    CHU_NHAT = 6
End Enum
Public Enum LoaiThu
    HocPhiVaLePhi = 0
    HocPhi = 1
    LePhi = 2
    KinhPhi = 3
End Enum
End Namespace
