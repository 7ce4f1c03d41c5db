Imports System.IO
Imports System.Text
Imports System.Security.Cryptography

Public Class EncryptDecrypt

    ''' <summary>
    ''' Derives the 8-byte DES key from the first 8 characters of key, so characters after the
    ''' eighth never change it. The key must be at least 8 characters long, or the GetBytes call
    ''' throws. For "abcdefghij" the key bytes are those of "abcdefgh".
    ''' </summary>
    Public Shared Function GetCryptoKey(ByVal key As String) As Byte()
        Dim buf As Byte() = New Byte(key.Length - 1) {}
        System.Text.Encoding.UTF8.GetBytes(key, 0, 8, buf, 0)
        Dim result As Byte() = New Byte(7) {}
        For i As Integer = 0 To 7
            result(i) = buf(i)
        Next
        Return result
    End Function

    ''' <summary>
    ''' Works like GetCryptoKey, but on the reversed string, so the IV comes from the last 8
    ''' characters in reverse order. For example, "abcdefghij" gives the bytes of "jihgfedc".
    ''' </summary>
    Public Shared Function GetCryptoIV(ByVal key As String) As Byte()
        Dim resStr As String = ""
        Dim chars As Char() = key.ToCharArray()
        Array.Reverse(chars)
        resStr = New String(chars)
        Dim buf As Byte() = New Byte(key.Length - 1) {}
        System.Text.Encoding.UTF8.GetBytes(resStr, 0, 8, buf, 0)
        Dim result As Byte() = New Byte(7) {}
        For i As Integer = 0 To 7
            result(i) = buf(i)
        Next
        Return result
    End Function

    ''' <summary>
    ''' Turns a passphrase into a key and IV. Null input gives Nothing, and empty content gives an
    ''' empty string without using the cipher.
    ''' </summary>
    Public Overloads Shared Function Encrypt(ByVal content As String, ByVal desKey As String) As String
        If content Is Nothing OrElse desKey Is Nothing Then
            Return Nothing
        End If
        If content.Equals("") Then
            Return ""
        End If
        Dim key As Byte() = GetCryptoKey(desKey)
        Dim iv As Byte() = GetCryptoIV(desKey)
        Return Encrypt(key, iv, content)
    End Function

    Public Overloads Shared Function Encrypt(ByVal key As Byte(), ByVal iv As Byte(), ByVal content As String) As String
        If content Is Nothing OrElse key Is Nothing OrElse iv Is Nothing Then
            Return Nothing
        End If
        If content.Equals("") Then
            Return ""
        End If

        Dim des As SymmetricAlgorithm
        des = New DESCryptoServiceProvider()

        des.Key = key
        des.IV = iv
        ' The text is encoded as UTF-8, and Decrypt decodes with UTF-8, so the two must stay
        ' paired.
        Dim b As Byte() = Encoding.UTF8.GetBytes(content)
        Dim desenc As ICryptoTransform = des.CreateEncryptor(des.Key, des.IV)
        Dim ms As MemoryStream = New MemoryStream()
        Dim cs As CryptoStream = New CryptoStream(ms, desenc, CryptoStreamMode.Write)
        cs.Write(b, 0, b.Length)
        ' Writes the final padded block. Without it, the last partial block would be missing from
        ' ms and the ciphertext could not be decrypted.
        cs.FlushFinalBlock()
        cs.Close()
        ' ToArray still works after the CryptoStream has closed ms, so the Base64 result holds the
        ' whole ciphertext.
        Dim ret As String = Convert.ToBase64String(ms.ToArray())
        ms.Close()
        ms.Dispose()
        Return ret
    End Function

    ''' <summary>
    ''' Uses the same passphrase-to-key-and-IV derivation as Encrypt, so only a matching passphrase
    ''' can reverse its output.
    ''' </summary>
    Public Overloads Shared Function Decrypt(ByVal content As String, ByVal desKey As String) As String
        If content Is Nothing OrElse desKey Is Nothing Then
            Return Nothing
        End If
        If content.Equals("") Then
            Return ""
        End If
        Dim key As Byte() = GetCryptoKey(desKey)
        Dim iv As Byte() = GetCryptoIV(desKey)
        Return Decrypt(key, iv, content)
    End Function

    Public Overloads Shared Function Decrypt(ByVal key As Byte(), ByVal iv As Byte(), ByVal content As String) As String
        If content Is Nothing OrElse key Is Nothing OrElse iv Is Nothing Then
            Return Nothing
        End If
        If content.Equals("") Then
            Return ""
        End If

        Dim des As SymmetricAlgorithm
        des = New DESCryptoServiceProvider()

        des.Key = key
        des.IV = iv
        Dim b As Byte()
        ' Content that is not valid Base64 gives Nothing instead of an exception.
        Try
            b = Convert.FromBase64String(content)
        Catch
            Return Nothing
        End Try
        Dim desdec As ICryptoTransform = des.CreateDecryptor(des.Key, des.IV)
        Dim ms As MemoryStream = New MemoryStream()
        Dim cs As CryptoStream = New CryptoStream(ms, desdec, CryptoStreamMode.Write)
        cs.Write(b, 0, b.Length)
        ' Removes the padding. A wrong key, a wrong IV or altered ciphertext throws here, and the
        ' exception is not caught, so it reaches the caller.
        cs.FlushFinalBlock()
        cs.Close()
        cs.Dispose()
        Dim ret As String = Encoding.UTF8.GetString(ms.ToArray())
        ms.Close()
        ms.Dispose()
        Return ret
    End Function
End Class
