Imports GarviLin.BLL.Business
Imports System
Imports System.Security.Cryptography
Imports System.Text
Namespace Global.GarviLin.BLL
''' <summary>
''' Computes one-way digests of text. Each public function creates a hash object for its algorithm
''' and passes it with the input to HashData. HashData encodes the text as UTF-8, hashes those bytes
''' in one call and returns the digest as Base64. The functions hold no shared state and may be
''' called in any order.
''' </summary>
Public Class XCrypto
    Private Shared Function HashData(ByVal algo As HashAlgorithm, ByVal data As String) As String
        ' Passing Nothing throws.
        Dim bytes As Byte() = System.Text.Encoding.UTF8.GetBytes(data)
        ' Because the text is first converted to UTF-8 bytes, equal strings always produce equal
        ' digests for the same algorithm.
        Dim hash As Byte() = algo.ComputeHash(bytes)
        ' Base64 of the digest: 16 bytes give 24 characters, 20 give 28, 32 give 44, 64 give 88.
        Return Convert.ToBase64String(hash, 0, hash.Length)
    End Function

    Public Shared Function SHA(ByVal txt As String) As String
        Dim sha1 As New SHA1CryptoServiceProvider()
        Return HashData(sha1, txt)
    End Function

    ''' <summary>
    ''' MD5 yields a 16-byte digest, so the returned Base64 string is 24 characters long and ends in
    ''' two padding signs.
    ''' </summary>
    Public Shared Function MD5(ByVal txt As String) As String
        Dim md5Provider As New MD5CryptoServiceProvider()
        Return HashData(md5Provider, txt)
    End Function

    Public Shared Function SHA256(ByVal txt As String) As String
        Dim sha256Provider As New SHA256Managed
        Return HashData(sha256Provider, txt)
    End Function

    Public Shared Function SHA384(ByVal txt As String) As String
        Dim sha384Provider As New SHA384Managed
        Return HashData(sha384Provider, txt)
    End Function

    Public Shared Function SHA512(ByVal txt As String) As String
        Dim sha512Provider As New SHA512Managed
        Return HashData(sha512Provider, txt)
    End Function
End Class
End Namespace
