Imports System.Collections.Specialized
Imports System.Configuration
Imports System.Net
Imports System.Text
Imports GarviLin.UniLibrary.Entity

''' <summary>
''' Posts usage logs to the vendor's log service (an outside server; appSettings "LogServiceUrl" of the program's
''' config). The log is only a notice: when the service cannot be reached the program goes on.
''' </summary>
Public Class PushNotification
    Public ServiceUrl As String = ConfigurationManager.AppSettings("LogServiceUrl")

    ''' <summary>Posts the log's fields as a form; returns the service's answer, "" when it was not sent.</summary>
    Public Function postDataSendLogNguoidung(ByVal obj As LogNguoiDung) As String
        If String.IsNullOrEmpty(ServiceUrl) OrElse obj Is Nothing Then Return ""
        Dim fields As New NameValueCollection
        For Each p As Reflection.PropertyInfo In GetType(LogNguoiDung).GetProperties()
            fields.Add(p.Name, CStr(If(p.GetValue(obj, Nothing), "")))
        Next
        Try
            Using wc As New WebClient With {.Encoding = Encoding.UTF8}
                Return Encoding.UTF8.GetString(wc.UploadValues(ServiceUrl, "POST", fields))
            End Using
        Catch ex As WebException
            Return ""
        End Try
    End Function
End Class
