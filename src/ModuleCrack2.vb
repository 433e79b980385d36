''' <summary>
''' Decodes a string made of 4-character groups into one output character per group. Only the third
''' and fourth characters of each group are read, as a hex byte. A rotating offset is added to each
''' byte.
''' </summary>
Module ModuleCrack2

    '解密
    Public Function doCrack(ByVal src As String) As String
        Dim ret As String = ""
        Dim i As Integer
        Dim v1 As Byte
        Dim v2 As Byte
        Dim v3 As Byte
        Dim ops As Byte = 1
        '如果规则串中有半角空格，则视为非法的，直接完整返回。
        If (src.IndexOf(" ") <> -1) Then
            Return src.Trim()
        End If

        '字符太少无法解密,直接返回,或者长度校验失败，认为解密失败，直接返回
        If src.Length < 4 Or src.Length Mod 4 <> 0 Then
            Return src
        End If

        ops = 1
        For i = 0 To src.Length - 4 Step 4
            v2 = _getByteVal(src.Substring(i + 2, 1))
            v3 = _getByteVal(src.Substring(i + 3, 1))
            ' The offset runs 1 to 7, then 0, then repeats. For "..41" in the first group: 4*16 +
            ' 1 + 1 = 66, giving Chr(66) "B". Mod 256 wraps sums above 255.
            v1 = (v2 * 16 + v3 + ops) Mod 256
            ' Each character is prepended, so the last group ends up first.
            ret = Chr(v1) + ret
            ops = ops + 1
            If ops > 7 Then
                ops = 0
            End If
        Next
        Return ret
    End Function

    ' 把16进制字符串转成数值.
    Private Function _getByteVal(ByVal str As String) As Byte
        If str = "0" Then Return 0
        If str = "1" Then Return 1
        If str = "2" Then Return 2
        If str = "3" Then Return 3
        If str = "4" Then Return 4
        If str = "5" Then Return 5
        If str = "6" Then Return 6
        If str = "7" Then Return 7
        If str = "8" Then Return 8
        If str = "9" Then Return 9
        If str = "A" Or str = "a" Then Return 10
        If str = "B" Or str = "b" Then Return 11
        If str = "C" Or str = "c" Then Return 12
        If str = "D" Or str = "d" Then Return 13
        If str = "E" Or str = "e" Then Return 14
        If str = "F" Or str = "f" Then Return 15
        ' Any character that is not a hex digit counts as 0.
        Return 0
    End Function

End Module
