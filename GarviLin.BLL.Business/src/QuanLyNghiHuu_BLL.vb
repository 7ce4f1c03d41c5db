' Declares a class with no members, so it holds no data and offers no operations.
Imports System.Data.SqlClient
Imports GarviLin.Entity
Imports GarviLin.DAL
Imports GarviLin.DAL.DBManager
Public Class QuanLyNghiHuu_BLL


End Class
