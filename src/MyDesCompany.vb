' Converts text to an uppercase hex string with DES and back. The one-argument Encrypt and Decrypt
' pass the text and one fixed key to the two-argument overloads, which throw on bad input, and
' turn any exception into an empty string. Both directions read and rebuild text with
' Encoding.Default, so a round trip needs the same system code page on each side.
Imports System.Security.Cryptography
Imports System.IO
Imports System.Text
Public Class MyDesCompany
    ''' <summary>
    ''' 加密 - Company
    ''' </summary>
    Public Shared Function Encrypt(ByVal pToEncrypt As String) As String
        If pToEncrypt Is Nothing Or pToEncrypt = "" Then
            Return ("")
        End If
        Dim sVal As String
        Try
            sVal = Encrypt(pToEncrypt, "<KEY_C1>")
        Catch
            ' A failure and a Nothing or empty input both return an empty string, so callers
            ' cannot tell them apart.
            sVal = ""
        End Try
        Return (sVal)
    End Function
    ''' <summary>
    ''' 解密 - Company
    ''' </summary>
    Public Shared Function Decrypt(ByVal pToDecrypt As String) As String
        If pToDecrypt Is Nothing Or pToDecrypt = "" Then
            Return ("")
        End If
        Dim sVal As String
        Try
            sVal = Decrypt(pToDecrypt, "<KEY_C1>")
        Catch ex As Exception
            sVal = ""
        End Try
        Return (sVal)
    End Function
    ''' <summary>
    ''' 对字符串进行DES加密(不足八位)
    ''' </summary>
    ''' <param name="pToEncrypt">要加密的字符串</param>
    ''' <param name="sKey">密钥</param>
    ''' <returns>16进制编码的加密后的字符串</returns>
    Public Shared Function Encrypt(ByVal pToEncrypt As String, ByVal sKey As String) As String
        Dim des As New DESCryptoServiceProvider
        ' 把字符串放入byte数组
        Dim inputByteArray As Byte() = Encoding.[Default].GetBytes(pToEncrypt)
        '建立加密对象的密钥和偏移量，使得加密后能够解密 
        des.Key = ASCIIEncoding.ASCII.GetBytes(sKey)
        ' Like the key above, the IV is the ASCII bytes of sKey. DES takes only 8-byte keys and
        ' IVs, so sKey must be eight ASCII characters or these assignments throw.
        des.IV = ASCIIEncoding.ASCII.GetBytes(sKey)
        ' ''建立StringBuild对象，CreateEncryptor使用的是流对象，必须把Byte数组转换成字符串
        Dim ms As New MemoryStream()
        Dim cs As New CryptoStream(ms, des.CreateEncryptor, CryptoStreamMode.Write)
        cs.Write(inputByteArray, 0, inputByteArray.Length)
        cs.FlushFinalBlock()
        Dim ret As New StringBuilder()
        Dim b As Byte
        For Each b In ms.ToArray()
            ret.AppendFormat("{0:X2}", b)
        Next

        Return ret.ToString()
    End Function
    ''' <summary>
    ''' 对字符串进行DES解密(不足八位)
    ''' </summary>
    ''' <param name="pToDecrypt">要解密的字符串</param>
    ''' <param name="sKey">密钥</param>
    ''' <returns>解密后的字符串</returns>
    Public Shared Function Decrypt(ByVal pToDecrypt As String, ByVal sKey As String) As String
        Dim des As New DESCryptoServiceProvider
        '把字符串放入byte数组
        Dim len As Integer
        ' The division yields a Double that is rounded half-to-even into len, the last index: 32
        ' hex characters give 15, so 16 bytes. Any odd length ends in an exception, either from
        ' Substring reading past the end or from a byte count that is not a multiple of 8.
        len = pToDecrypt.Length / 2 - 1
        Dim inputByteArray(len) As Byte
        Dim x, i As Integer
        For x = 0 To len
            i = Convert.ToInt32(pToDecrypt.Substring(x * 2, 2), 16)
            inputByteArray(x) = CType(i, Byte)
        Next
        ''建立加密对象的密钥和偏移量，此值重要，使得解密后能够解密 
        des.Key = ASCIIEncoding.ASCII.GetBytes(sKey)
        des.IV = ASCIIEncoding.ASCII.GetBytes(sKey)

        '建立StringBuild对象，CreateDecrypt使用的是流对象，必须把Byte数组转换成字符串
        Dim ms As New MemoryStream()
        Dim cs As New CryptoStream(ms, des.CreateDecryptor, CryptoStreamMode.Write)
        cs.Write(inputByteArray, 0, inputByteArray.Length)
        cs.FlushFinalBlock()

        Return Encoding.Default.GetString(ms.ToArray)
    End Function

End Class
