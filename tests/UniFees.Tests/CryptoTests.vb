Imports GarviLin.Client
Imports GarviLin.UniLibrary

Public Class CryptoTests
    <Fact>
    Public Sub EncryptDecrypt_RoundTripsAndPassesThroughNothingAndEmpty()
        Dim cipher As String = EncryptDecrypt.Encrypt("Học phí kỳ 1", "khoa-bi-mat")
        Assert.NotEqual("Học phí kỳ 1", cipher)
        Assert.Equal("Học phí kỳ 1", EncryptDecrypt.Decrypt(cipher, "khoa-bi-mat"))
        Assert.Null(EncryptDecrypt.Encrypt(Nothing, "khoa-bi-mat"))
        Assert.Equal("", EncryptDecrypt.Encrypt("", "khoa-bi-mat"))
        Assert.Null(EncryptDecrypt.Decrypt(Nothing, "khoa-bi-mat"))
        Assert.Equal("", EncryptDecrypt.Decrypt("", "khoa-bi-mat"))
    End Sub

    <Fact>
    Public Sub XCrypto_TellsApartTextsThatDifferInVietnameseLetters()
        Assert.NotEqual(GarviLin.BLL.XCrypto.SHA256("Học phí"), GarviLin.BLL.XCrypto.SHA256("Hộc phí"))
    End Sub

    <Fact>
    Public Sub KCode_EncodeDecode_RoundTrips()
        Dim data As Byte() = System.Text.Encoding.UTF8.GetBytes("Mã SV: 2024001")
        Assert.Equal(data, KCode.Decode(KCode.Encode(CType(data.Clone(), Byte()))))
    End Sub

    <Fact>
    Public Sub KCode_DES_RoundTrips()
        Assert.Equal("Biên lai 0001", KCode.DecryptDES(KCode.EncryptDES("Biên lai 0001")))
    End Sub

    <Fact>
    Public Sub KCode_TripleDES_RoundTrips()
        Dim text As String = "Hóa đơn điện tử số 0000123"
        Assert.Equal(text, KCode.DecryptTripleDES128(KCode.EncryptTripleDES128(text)))
        Assert.Equal(text, KCode.DecryptTripleDES192(KCode.EncryptTripleDES192(text)))
    End Sub
End Class
