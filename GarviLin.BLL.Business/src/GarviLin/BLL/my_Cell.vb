Imports GarviLin.BLL.Business
Namespace Global.GarviLin.BLL
    ''' <summary>
    ''' Holds a mutable row and column pair; either value can be changed alone through its property.
    ''' </summary>
    Public Class my_Cell
        Private _row As Integer
        Private _col As Integer

        ''' <summary>
        ''' Both are set to -1, a value no zero-based row or column index can take.
        ''' </summary>
        Public Sub New()
            _row = -1
            _col = -1
        End Sub

        ''' <summary>
        ''' Stores row and col exactly as given, with no range check, so callers must pass indices
        ''' that fit their grid.
        ''' </summary>
        Public Sub New(ByVal row As Integer, ByVal col As Integer, ByVal copy As Boolean)
            _row = row
            _col = col
        End Sub

        Public Property Row() As Integer
            Get
                Return _row
            End Get
            Set(ByVal Value As Integer)
                ' Any integer is accepted, so assigning -1 returns the row to the unset value the
                ' parameterless constructor gives.
                _row = Value
            End Set
        End Property

        Public Property Col() As Integer
            Get
                Return _col
            End Get
            Set(ByVal Value As Integer)
                _col = Value
            End Set
        End Property

    End Class
End Namespace
