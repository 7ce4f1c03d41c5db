' Stand-in for the outside servers that the program talks to over HTTP (the SMS gateway of frmSendSMS, the
' usage-log service of PushNotification): it listens on 127.0.0.1:<port> and records every request it gets
' as one file in a folder, then answers 200 "OK". Nothing is sent on.
Imports System.IO
Imports System.Net
Imports System.Text

''' <summary>
''' Records each request as &lt;folder&gt;/&lt;yyyyMMdd-HHmmss-fff&gt;-&lt;n&gt;.txt: the line "METHOD path?query", the
''' line "Content-Type: ...", an empty line, then the body as UTF-8 text.
''' </summary>
Public Class Recorder
    Implements IDisposable

    Private ReadOnly mListener As New HttpListener
    Private mCount As Integer
    Public ReadOnly Property Folder As String

    Public Sub New(ByVal port As Integer, ByVal folder As String)
        Me.Folder = folder
        Directory.CreateDirectory(folder)
        mListener.Prefixes.Add("http://127.0.0.1:" & port & "/")
    End Sub

    Public Sub Start()
        mListener.Start()
        mListener.BeginGetContext(AddressOf OnRequest, Nothing)
    End Sub

    Private Sub OnRequest(ByVal ar As IAsyncResult)
        Dim ctx As HttpListenerContext
        Try
            ctx = mListener.EndGetContext(ar)
        Catch ex As Exception
            Return   ' stopped
        End Try
        mListener.BeginGetContext(AddressOf OnRequest, Nothing)
        Dim body As String
        Using r As New StreamReader(ctx.Request.InputStream, Encoding.UTF8)
            body = r.ReadToEnd()
        End Using
        Dim n As Integer = Threading.Interlocked.Increment(mCount)
        File.WriteAllText(Path.Combine(Folder, Now.ToString("yyyyMMdd-HHmmss-fff") & "-" & n.ToString("0000") & ".txt"),
            ctx.Request.HttpMethod & " " & ctx.Request.Url.PathAndQuery & vbLf & "Content-Type: " & ctx.Request.ContentType & vbLf & vbLf & body, Encoding.UTF8)
        Dim ok() As Byte = Encoding.UTF8.GetBytes("OK")
        ctx.Response.StatusCode = 200
        ctx.Response.OutputStream.Write(ok, 0, ok.Length)
        ctx.Response.Close()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If mListener.IsListening Then mListener.Stop()
        mListener.Close()
    End Sub
End Class

''' <summary>LocalServer.exe [port (8765)] [folder (./requests)]: runs until Enter is pressed or the process ends.</summary>
Public Module Program
    Public Sub Main(ByVal args() As String)
        Dim port As Integer = If(args.Length > 0, CInt(args(0)), 8765)
        Dim folder As String = If(args.Length > 1, args(1), Path.Combine(Environment.CurrentDirectory, "requests"))
        Using rec As New Recorder(port, folder)
            rec.Start()
            Console.WriteLine("Recording requests to http://127.0.0.1:" & port & "/ in " & folder)
            If Console.IsInputRedirected Then
                Threading.Thread.Sleep(Threading.Timeout.Infinite)
            Else
                Console.ReadLine()
            End If
        End Using
    End Sub
End Module
