Imports System.Reflection

''' <summary>
''' While a test runs form code, closes every message box (MsgBox, MessageBox.Show, Thongbao) that opens
''' on the test's thread, records its text and answers it. Usage:
'''   Using box As New MsgBoxCloser(DialogResult.No)   ' answers: first box No, later ones Yes/OK
'''       frm.cmdDelete.PerformClick()
'''       Assert.Contains("xóa", box.LastText)
'''   End Using
''' Each box takes the next answer given (default Yes); a box without that button gets OK (or its only button).
''' Other modal dialogs (ShowDialog: frmReportView, pickers ...) are closed too (DialogResult Cancel) and
''' their type names recorded in Dialogs; set OnDialog to look at or drive such a dialog first (if it
''' closes the dialog itself, the closer leaves it). Forms the test opened with Show() are left alone.
''' </summary>
Public NotInheritable Class MsgBoxCloser
    Implements IDisposable

    ''' <summary>Texts of the boxes closed so far, in order.</summary>
    Public ReadOnly Texts As New List(Of String)
    ''' <summary>Captions of the boxes closed so far, in order.</summary>
    Public ReadOnly Titles As New List(Of String)
    ''' <summary>Type names of the other modal dialogs closed so far.</summary>
    Public ReadOnly Dialogs As New List(Of String)
    ''' <summary>Called once with each other modal dialog when it is shown, before it is closed.</summary>
    Public Property OnDialog As Action(Of Form)
    Private ReadOnly mAnswers As New Queue(Of DialogResult)
    Private ReadOnly mSeen As New HashSet(Of Form)
    ' Mono does not fire a timer again while its Tick runs, so a handler that blocks (OnDialog opening
    ' a message box) gets a fresh timer for the nested modal loop.
    Private ReadOnly mTimers As New List(Of Timer)

    Public Sub New(ByVal ParamArray answers() As DialogResult)
        For Each a As DialogResult In answers
            mAnswers.Enqueue(a)
        Next
        StartTimer()
    End Sub

    Private Sub StartTimer()
        Dim t As New Timer With {.Interval = 40}
        AddHandler t.Tick, AddressOf mTimer_Tick
        mTimers.Add(t)
        t.Start()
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

    Private Sub mTimer_Tick(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Visible OrElse Not f.Modal OrElse mSeen.Contains(f) Then Continue For
            mSeen.Add(f)
            If f.GetType().Name = "MessageBoxForm" Then
                Answer(f)
            Else
                Dialogs.Add(f.GetType().Name)
                If OnDialog IsNot Nothing Then
                    StartTimer()
                    OnDialog.Invoke(f)
                End If
                If Not f.IsDisposed AndAlso f.Visible Then f.DialogResult = DialogResult.Cancel
            End If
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
        For Each t As Timer In mTimers
            t.Stop()
            t.Dispose()
        Next
    End Sub
End Class
