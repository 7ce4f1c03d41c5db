Imports System.Reflection

''' <summary>
''' While a test runs form code, closes every message box (MsgBox, MessageBox.Show, Thongbao) that opens
''' on the test's thread, records its text and answers it. Usage:
'''   Using box As New MsgBoxCloser(DialogResult.No)   ' answers: first box No, later ones Yes/OK
'''       frm.cmdDelete.PerformClick()
'''       Assert.Contains("xóa", box.LastText)
'''   End Using
''' Each box takes the next answer given (default Yes); a box without that button gets OK (or its only button).
''' Forms the test opened itself are left alone: only the message box form of WinForms is closed.
''' </summary>
Public NotInheritable Class MsgBoxCloser
    Implements IDisposable

    ''' <summary>Texts of the boxes closed so far, in order.</summary>
    Public ReadOnly Texts As New List(Of String)
    ''' <summary>Captions of the boxes closed so far, in order.</summary>
    Public ReadOnly Titles As New List(Of String)
    Private ReadOnly mAnswers As New Queue(Of DialogResult)
    Private WithEvents mTimer As New Timer With {.Interval = 40}

    Public Sub New(ByVal ParamArray answers() As DialogResult)
        For Each a As DialogResult In answers
            mAnswers.Enqueue(a)
        Next
        mTimer.Start()
    End Sub

    Public ReadOnly Property Count As Integer
        Get
            Return Texts.Count
        End Get
    End Property

    Public ReadOnly Property LastText As String
        Get
            Return If(Texts.Count = 0, Nothing, Texts(Texts.Count - 1))
        End Get
    End Property

    Public ReadOnly Property AllText As String
        Get
            Return String.Join(vbLf, Texts)
        End Get
    End Property

    Private Shared Function IsMessageBox(ByVal f As Form) As Boolean
        Return f.GetType().Name = "MessageBoxForm"
    End Function

    Private Sub mTimer_Tick(sender As Object, e As EventArgs) Handles mTimer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If IsMessageBox(f) AndAlso f.Visible Then Answer(f)
        Next
    End Sub

    Private Sub Answer(ByVal f As Form)
        Dim fld As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
        Texts.Add(If(fld Is Nothing, "", CStr(fld.GetValue(f))))
        Titles.Add(f.Text)
        Dim want As DialogResult = If(mAnswers.Count > 0, mAnswers.Dequeue(), DialogResult.Yes)
        Dim buttons As List(Of Button) = f.Controls.OfType(Of Button)().ToList()
        ' Mono's message box buttons carry no DialogResult: they are known by their text.
        Dim pick As Button = buttons.FirstOrDefault(Function(b) IsButton(b, want))
        If pick Is Nothing Then pick = buttons.FirstOrDefault(Function(b) IsButton(b, DialogResult.OK))
        If pick Is Nothing Then pick = buttons.FirstOrDefault()
        If pick IsNot Nothing Then
            pick.PerformClick()
        Else
            f.DialogResult = want
        End If
    End Sub

    Private Shared Function IsButton(ByVal b As Button, ByVal r As DialogResult) As Boolean
        Return b.DialogResult = r OrElse String.Equals(b.Text.Replace("&", ""), r.ToString(), StringComparison.OrdinalIgnoreCase)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        mTimer.Stop()
        mTimer.Dispose()
    End Sub
End Class
