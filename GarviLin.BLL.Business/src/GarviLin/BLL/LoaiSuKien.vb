' Declares an enum with three named values, Them, Sua and Xoa, numbered 0 to 2.
Imports GarviLin.BLL.Business
Namespace Global.GarviLin.BLL
Public Enum LoaiSuKien
    Them = 0
    Sua = 1
    Xoa = 2
End Enum
End Namespace
