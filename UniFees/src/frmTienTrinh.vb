''' <summary>
''' Shows a progress window with a status message, an optional caption and, when AutoRun is true, a
''' bar that loops endlessly on a timer. The Show overload sets all of this and then pumps pending
''' messages so the window draws at once. Each paint fills the form with a top-to-bottom gradient
''' from the shared colours.
''' </summary>
Public Class frmTienTrinh

    Public Overloads Sub Show(ByVal Message As String, Optional ByVal Title As String = "", Optional ByVal AutoRun As Boolean = True)
        If AutoRun = True Then
            Timer1.Start()
            Timer1.Interval = 50
        Else
            Timer1.Stop()
        End If
        lblStatus.Text = Message

        ' A blank or whitespace-only title keeps the current caption.
        If Title.Trim <> "" Then
            Me.Text = Title
        End If

        Me.Show()
        ' Lets the form paint now, before the caller's work goes on.
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Adds 10 every 50 ms and wraps to 0 at Maximum; if Maximum is 100, one sweep takes 10
        ' ticks, about half a second.
        prsBar.Value = prsBar.Value + 10
        If prsBar.Value >= prsBar.Maximum Then
            prsBar.Value = 0
        End If
    End Sub

    Private Sub frmChuyenDuLieuView_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim myBrush As Brush
        Dim rect As New Rectangle(0, 0, Me.Width, Me.Height)
        myBrush = New System.Drawing.Drawing2D.LinearGradientBrush(rect, mdlCommon.gBgColor1, mdlCommon.gBgColor2, 90.0F)
        e.Graphics.FillRectangle(myBrush, 0, 0, Me.Width, Me.Height)
        ' A new brush is made on every paint, so each one is freed here.
        myBrush.Dispose()
    End Sub
End Class
