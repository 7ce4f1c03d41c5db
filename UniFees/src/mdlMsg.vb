''' <summary>Message boxes of the program.</summary>
Public Module mdlMsg
    ''' <summary>
    ''' Shows a message and returns the button pressed. The alignment is accepted for the callers'
    ''' sake; the standard message box lays out its text itself.
    ''' </summary>
    Public Function Thongbao(ByVal msg As String, Optional ByVal style As MsgBoxStyle = MsgBoxStyle.Information,
                             Optional ByVal title As String = "Thông báo",
                             Optional ByVal align As ContentAlignment = ContentAlignment.MiddleLeft) As MsgBoxResult
        If title = "" Then title = "Thông báo"
        Return MsgBox(msg, style, title)
    End Function
End Module
