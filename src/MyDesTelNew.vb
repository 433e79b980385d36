''' <summary>
''' Encrypts phone numbers with DES into uppercase hex and back, keyed per company. EncryptTel and
''' DecryptTel derive an eight-character key from the numeric company id via _key, call Encrypt or
''' Decrypt, and return an empty string for empty input or any exception.
''' </summary>
Public Class MyDesTelNew
    '手机号码加解密
    Public Shared Function EncryptTel(ByVal pToEncrypt As String, ByVal pCompId As String) As String
        If pToEncrypt Is Nothing Or pToEncrypt = "" Then
            Return ""
        End If
        ' A non-numeric or overflowing id, or a bad cipher text, is swallowed here and reported as
        ' an empty string.
        Try
            Return Encrypt(pToEncrypt, _key(pCompId))
        Catch
            Return ""
        End Try
    End Function
    Public Shared Function DecryptTel(ByVal pToDecrypt As String, ByVal pCompId As String) As String
        If pToDecrypt Is Nothing Or pToDecrypt = "" Then
            Return ""
        End If
        Try
            Return Decrypt(pToDecrypt, _key(pCompId))
        Catch
            Return ""
        End Try
    End Function
    Public Shared Function Encrypt(ByVal pToEncrypt As String, ByVal sKey As String) As String
        '转换成DES加密字符串
        Dim des As New System.Security.Cryptography.DESCryptoServiceProvider()
        Dim inputByteArray() As Byte = System.Text.Encoding.Default.GetBytes(pToEncrypt)
        '建立加密对象的密钥和偏移量
        '使得输入密码必须输入英文文本
        des.Key = System.Text.ASCIIEncoding.ASCII.GetBytes(sKey)
        ' The key bytes double as the IV, so equal numbers under one id encrypt identically.
        des.IV = System.Text.ASCIIEncoding.ASCII.GetBytes(sKey)
        Dim ms As New System.IO.MemoryStream()
        Dim cs As New System.Security.Cryptography.CryptoStream(ms, des.CreateEncryptor(), System.Security.Cryptography.CryptoStreamMode.Write)
        cs.Write(inputByteArray, 0, inputByteArray.Length)
        cs.FlushFinalBlock()

        '加密后
        Dim s As New System.Text.StringBuilder
        ' Each byte becomes two uppercase hex digits; the default PKCS7 padding turns an 11-byte
        ' number into 16 bytes, giving 32 characters.
        For Each b As Byte In ms.ToArray
            s.AppendFormat("{0:X2}", b)
        Next
        Return s.ToString()
    End Function
    Public Shared Function Decrypt(ByVal pToDecrypt As String, ByVal sKey As String) As String
        '将十六进制字符串解密成字符串
        Dim des As New System.Security.Cryptography.DESCryptoServiceProvider()
        ' The upper bound length/2 - 1 gives one byte per hex pair, so 32 characters make 16
        ' bytes.
        Dim ibs(CInt(pToDecrypt.Length / 2.0 - 1.0)) As Byte
        For I As Integer = 0 To ibs.Length - 1
            Dim iX As Integer = Convert.ToInt32(pToDecrypt.Substring(I * 2, 2), 16)
            ibs(I) = CByte(iX)
        Next
        des.Key = System.Text.ASCIIEncoding.ASCII.GetBytes(sKey)
        des.IV = System.Text.ASCIIEncoding.ASCII.GetBytes(sKey)
        Dim Ms As New System.IO.MemoryStream()
        Dim Cs As New System.Security.Cryptography.CryptoStream(Ms, des.CreateDecryptor(), System.Security.Cryptography.CryptoStreamMode.Write)
        Cs.Write(ibs, 0, ibs.Length)
        Cs.FlushFinalBlock()

        Return System.Text.Encoding.Default.GetString(Ms.ToArray())
    End Function
    Public Shared Function _key(ByVal sKey As String) As String
        '修正密钥
        _key = CStr(((((Integer.Parse(sKey) * 7) + 1) * 3) + 7) Mod 100000)
        _key = "00000" & _key
        _key = _key.Substring(_key.Length - 5)
        ' No replacement character is a digit, so the order of these steps does not matter.
        _key = _key.Replace("0", "#")
        _key = _key.Replace("1", "$")
        _key = _key.Replace("2", "A")
        _key = _key.Replace("3", "C")
        _key = _key.Replace("4", "*")
        _key = _key.Replace("5", "Y")
        _key = _key.Replace("6", "K")
        _key = _key.Replace("7", "M")
        _key = _key.Replace("8", "%")
        _key = _key.Replace("9", "X")
        Return _key & "@!&"
    End Function
End Class
