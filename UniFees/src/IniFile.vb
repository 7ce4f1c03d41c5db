Public Class IniFile
    Public PathName As String
    Private Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileString" (ByVal section As String, ByVal key As String, ByVal val As String, ByVal filePath As String) As Long
    Private Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileString" (ByVal section As String, ByVal key As String, ByVal def As String, ByVal retVal As System.Text.StringBuilder, ByVal size As Integer, ByVal filePath As String) As Integer
    Public Sub New(ByVal Path As String)
        PathName = Path
    End Sub

    Public Function ReadKey(ByVal KeyName As String) As String
        'Hàm đọc giá trị của key. Trả về chuỗi rỗng nếu file không tồn tại
        If System.IO.File.Exists(PathName) Then
            ' Only the EVRENIA_SERVER section is read, and surrounding spaces are trimmed from
            ' the value.
            ReadKey = ReadValue("EVRENIA_SERVER", KeyName).Trim
        Else
            ReadKey = ""
        End If
    End Function

    Public Sub WriteValue(ByVal section As String, ByVal key As String, ByVal value As String)
        'Ghi vào ini file
        WritePrivateProfileString(section, key, value, PathName)
    End Sub

    Public Function ReadValue(ByVal section As String, ByVal key As String) As String
        'Hàm đọc giá trị của key.
        Dim tmp As System.Text.StringBuilder

        ' Values longer than the 255-character buffer are cut off; a missing key returns "".
        tmp = New System.Text.StringBuilder(255)
        'len is the length of the string returned
        Dim len As Integer = GetPrivateProfileString(section, key, "", tmp, 255, PathName)
        Return tmp.ToString
    End Function
    Sub Rename_file(ByVal path_old As String, ByVal path_new As String)

        ' VB array bounds are inclusive, so this holds 1048577 bytes, but each read uses only
        ' 1048576.
        Dim data(1048576) As Byte

        Dim FileNumber As System.IO.FileStream = New System.IO.FileStream(path_old, IO.FileMode.Open)

        Dim FileNumber1 As System.IO.FileStream = Nothing
        Try

            ' Create overwrites any existing file at the new path.
            FileNumber1 = New System.IO.FileStream(path_new, IO.FileMode.Create)

            Dim number1 As Integer = 0

            Dim number As Integer = 1048576

            number1 = FileNumber.Read(data, 0, number)

            ' Read returns 0 at end of file, which ends the chunked copy.
            Do While number1 > 0
                FileNumber1.Write(data, 0, number1)
                number1 = FileNumber.Read(data, 0, number)
            Loop

        Finally
            FileNumber.Close()

            If FileNumber1 IsNot Nothing Then FileNumber1.Close()
        End Try

        ' The original is deleted only after both streams are closed, so it is no longer held
        ' open.
        Kill(path_old)


    End Sub
End Class
