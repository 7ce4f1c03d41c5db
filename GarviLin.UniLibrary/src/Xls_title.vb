Imports System.Drawing

''' <summary>A title that ExportToExcel writes above the grid: a cell range (merged), its text, font and colour.</summary>
Public Class Xls_title
    Public ReadOnly FromCell As String
    Public ReadOnly ToCell As String
    Public ReadOnly Text As String
    Public ReadOnly Font As Font
    Public ReadOnly Color As Color

    Public Sub New(fromCell As String, toCell As String, text As String, font As Font, color As Color)
        Me.FromCell = fromCell
        Me.ToCell = toCell
        Me.Text = text
        Me.Font = font
        Me.Color = color
    End Sub
End Class
