''' <summary>
''' Checks that each DES helper gives back the text it encrypted, Chinese included, as uppercase hex
''' in 16-digit blocks. Also checks that MD5 and MD5X return fixed hex digests.
''' </summary>
Public Class DesTests
    <Fact>
    Public Sub EachHelperGivesBackWhatItEncrypted()
        Dim plain As String = "公司密钥 Key-01"
        Dim roundTrip = Sub(encrypt As Func(Of String, String), decrypt As Func(Of String, String))
                            Dim hex As String = encrypt(plain)
                            Assert.Matches("^([0-9A-F]{16})+$", hex)
                            Assert.Equal(plain, decrypt(hex))
                        End Sub
        roundTrip(AddressOf MyDesCompany.Encrypt, AddressOf MyDesCompany.Decrypt)
        roundTrip(AddressOf MyDesPass.Encrypt, AddressOf MyDesPass.Decrypt)
        roundTrip(AddressOf MyDesStore.Encrypt, AddressOf MyDesStore.Decrypt)
        ' MyDesTel takes a key made by _key from an id, while MyDesTelNew takes the id string
        ' itself.
        Dim key As String = MyDesTel._key("10001")
        Assert.Equal(plain, MyDesTel.Decrypt(MyDesTel.Encrypt(plain, key), key))
        Assert.Equal("13800138000", MyDesTelNew.DecryptTel(MyDesTelNew.EncryptTel("13800138000", "10001"), "10001"))
    End Sub

    <Fact>
    Public Sub MD5GivesTheStandardHexWithItsLeadingZeros()
        ' This digest starts with 0, so a formatter that drops leading zeros would yield 31 digits
        ' and fail.
        Assert.Equal("0cc175b9c0f1b6a831c399e269772661", MD5("a", 32))
        ' With 16, MD5 returns the middle 16 of the 32 digits: the empty string's
        ' d41d8cd98f00b204e9800998ecf8427e gives 8f00b204e9800998.
        Assert.Equal("8f00b204e9800998", MD5("", 16))
        Assert.Equal("06d49632c9dc9bcb62aeaef99612ba6b", MD5X("1", 32))
    End Sub
End Class
