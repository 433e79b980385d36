''' <summary>
''' Turns a scrambled bank card string back into its real digits. Input must start with "XXXX", then
''' a head digit, then the payload. An even head digit selects the *0 tables and an odd one the *1
''' tables. First, a mask row chosen by payload length keeps only the characters at '1' positions.
''' Then an order row chosen by the kept length re-sorts those characters and drops the filler. Any
''' length mismatch yields "".
''' </summary>
Module ModuleCrack

    ''' <summary>
    ''' Row n is 12 + n characters long. _getNoByLength picks the row, and makeRealValStr checks
    ''' that the length matches.
    ''' </summary>
    Private gValPatten0() As String = _
    {"100000000100", _
      "1010010010000", _
      "10010110100100", _
      "101100110110100", _
      "1101101101101100", _
      "11111011101110100", _
      "110111011111101100", _
      "1101110111111110100", _
      "11111110111011101100", _
      "111111101111011110100", _
      "1110111101111111101100", _
      "11101111010111111111010", _
      "111111111001111011110110", _
      "1111111110011111011111010", _
      "11110111110011111111110110", _
      "111101111100111111111111010", _
      "1111111111010111110111110110", _
      "11111111110101111110111111010", _
      "111110111101101111111111110110", _
     "1111101111011011111111111111010"}

    Private gValPatten1() As String = _
    {"001000000100", _
      "0010010100100", _
      "00100101101100", _
      "011001101101100", _
      "0111011011011100", _
      "01110111111011100", _
      "011101110111111100", _
      "0111011111111011100", _
      "01111111101110111100", _
      "011110111111110111100", _
      "0111101111011111111100", _
      "01111011110111111011110", _
      "011111111101011110111110", _
      "0111110111011111110111110", _
      "01111101110110111111111110", _
      "011111011101111111110111110", _
      "0111111111011101111101111110", _
      "01111110110111111111101111110", _
      "011111101101111011111111111110", _
    "0111111011011111111111101111110"}

    ''' <summary>
    ''' Row n has the length that _getNoByLength2 maps to n: 2, 4, 6, 8, 10 for rows 0 to 4, then 12
    ''' to 26.
    ''' </summary>
    Private gOrderPatten0() As String = _
    {"AA", _
      "ABAB", _
      "CBCABA", _
      "CDDAABBC", _
      "EABBCCDDEA", _
      "EAFBDEACDFBC", _
      "GCDFBCEAFBDEA", _
      "GCDHDEAEAFBFBC", _
      "IEAFBFBCGCDHDEA", _
      "IEAFBHDEAGCDJFBC", _
      "KGCDJFBCIEAFBHDEA", _
      "KGCDLHDEAIEAFBJFBC", _
      "MIEAFBJFBCKGCDLHDEA", _
      "MIEAFBLHDEAKGCDNJFBC", _
      "OKGCDNJFBCMIEAFBLHDEA", _
      "OKGCDPLHDEAMIEAFBNJFBC", _
      "QMIEAFBNJFBCOKGCDPLHDEA", _
      "QMIEAFBPLHDEAOKGCDRNJFBC", _
      "SOKGCDRNJFBCQMIEAFBPLHDEA", _
     "SOKGCDTPLHDEAQMIEAFBRNJFBC"}

    Private gOrderPatten1() As String = _
    {"AA", _
      "BABA", _
      "ACCBBA", _
      "DDAABBCC", _
      "EABBCCDDEA", _
      "DFBCEAFBDEAC", _
      "EADDGCCFBFBEA", _
      "DHDEAEAFBFBCGC", _
      "EAFBFBGCCHDDIEA", _
      "DJFBCIEAFBHDEAGC", _
      "EAHDDKGCCJFBFBIEA", _
      "DLHDEAIEAFBJFBCKGC", _
      "EAJFBFBKGCCLHDDMIEA", _
      "DNJFBCMIEAFBLHDEAKGC", _
      "EALHDDOKGCCNJFBFBMIEA", _
      "DPLHDEAMIEAFBNJFBCOKGC", _
      "EANJFBFBOKGCCPLHDDQMIEA", _
      "DRNJFBCQMIEAFBPLHDEAOKGC", _
      "EAPLHDDSOKGCCRNJFBFBQMIEA", _
     "DTPLHDEAQMIEAFBRNJFBCSOKGC"}

    Public Function doCrack(ByVal trackSrc As String) As String
        Dim ret As String = ""
        ' Concatenating with "" turns a Nothing argument into an empty string, so .Length below
        ' does not fail.
        trackSrc = "" + trackSrc
        ' Strings shorter than 17 or without the "XXXX" prefix are returned unchanged, not
        ' decoded.
        If trackSrc.Length < 17 Then
            Return trackSrc
        End If
        If trackSrc.Substring(0, 4) <> "XXXX" Then
            Return trackSrc
        Else
            ' The character at index 4 is the head digit. Everything after it is the payload, so
            ' the payload is 12 or more long.
            Return makeRealValStr(trackSrc.Substring(5), trackSrc.Substring(4, 1))
        End If
    End Function

    ' 将 数字 和字母 顺序混淆后的银行卡号，还原回去
    Public Function makeRealValStr(ByVal trackSrc As String, ByVal gHeadKbn As String) As String
        Dim retVal As String = ""
        Dim val As String = ""
        Dim i As Integer
        ' Any head value other than a single digit 0 to 9 returns "".
        If gHeadKbn = "0" Or gHeadKbn = "2" Or gHeadKbn = "4" Or gHeadKbn = "6" Or gHeadKbn = "8" Then
            val = gValPatten0(_getNoByLength(trackSrc))
        ElseIf gHeadKbn = "1" Or gHeadKbn = "3" Or gHeadKbn = "5" Or gHeadKbn = "7" Or gHeadKbn = "9" Then
            val = gValPatten1(_getNoByLength(trackSrc))
        Else
            Return ""
        End If
        ' _getNoByLength falls back to row 0 for lengths outside 12 to 31, so those lengths fail
        ' this check unless the length is 12.
        If trackSrc.Length <> val.Length Then
            Return ""
        End If

        Dim valChar() As Char = val.ToCharArray()
        Dim srcChar() As Char = trackSrc.ToCharArray()

        ' Characters at '1' mask positions are kept in their original order; positions marked '0'
        ' are discarded.
        For i = 0 To valChar.Length - 1
            If valChar(i) = "1" Then
                retVal = retVal + srcChar(i)
            End If
        Next
        Return _orderByStr(retVal, gHeadKbn)
    End Function

    ' 顺序混淆的规则
    ' 例如 ： 1+a,2+b,3+b,4+a
    ' 排列顺序是: 1  3  2  4
    '             +  +  +  +
    '             a  b  b  a
    ' ==== 此时排序后就是:  1+a,2+b,3+b,4+a
    Private Function _orderByStr(ByVal objSrc As String, ByVal gHeadKbn As String) As String
        Dim ret As String = ""
        Dim i As Integer
        Dim val As String = ""
        If gHeadKbn = "0" Or gHeadKbn = "2" Or gHeadKbn = "4" Or gHeadKbn = "6" Or gHeadKbn = "8" Then
            val = gOrderPatten0(_getNoByLength2(objSrc))
        ElseIf gHeadKbn = "1" Or gHeadKbn = "3" Or gHeadKbn = "5" Or gHeadKbn = "7" Or gHeadKbn = "9" Then
            val = gOrderPatten1(_getNoByLength2(objSrc))
        Else
            Return ""
        End If

        Dim objList As New ArrayList
        Dim valChar() As Char = objSrc.ToCharArray()
        Dim orderVal() As Char = val.ToCharArray()
        ' 长度不一致，代表算法出错
        If valChar.Length <> orderVal.Length Then
            Return ""
        End If
        For i = 0 To orderVal.Length - 1
            ' Each entry is the order letter followed by the data character. Sorting groups
            ' entries by letter, and a tie is broken by the data character.
            objList.Add(orderVal(i) & valChar(i))
        Next
        ' For example, order "ABAB" with data "1234" gives A1, B2, A3, B4. Sorting gives A1, A3,
        ' B2, B4. Dropping indexes 0 and 2 leaves "34".
        objList.Sort()
        For i = 0 To objList.Count - 1
            ' Only the six even positions 0 to 10 are dropped. From index 11 on, every sorted
            ' entry is kept.
            If i = 0 Or i = 2 Or i = 4 Or i = 6 Or i = 8 Or i = 10 Then
                '忽略混淆用的"假数据".
            Else
                ' Substring(1) removes the order letter and keeps the data character.
                ret = ret + objList(i).ToString().Substring(1)
            End If
        Next
        Return ret
    End Function

    ' 根据 输入的字符串长度来确定 规则串的行数
    ' 由于es3.do是本地执行,无缓存,所以为了性能,制订了20组映射关规则
    '                      去掉件 XXXX 和gHead后的长度
    '       卡号 位数 0 起始     17 - 4 - 1
    '       卡号 位数 13         
    Private Function _getNoByLength(ByVal src As String) As Integer
        ' Maps lengths 12 to 31 to rows 0 to 19. Any other length gives 0, which the caller's
        ' length check then rejects.
        Dim ret As Integer = 0
        If src.Length = 12 Then ret = 0
        If src.Length = 13 Then ret = 1
        If src.Length = 14 Then ret = 2
        If src.Length = 15 Then ret = 3
        If src.Length = 16 Then ret = 4
        If src.Length = 17 Then ret = 5
        If src.Length = 18 Then ret = 6
        If src.Length = 19 Then ret = 7
        If src.Length = 20 Then ret = 8
        If src.Length = 21 Then ret = 9
        If src.Length = 22 Then ret = 10
        If src.Length = 23 Then ret = 11
        If src.Length = 24 Then ret = 12
        If src.Length = 25 Then ret = 13
        If src.Length = 26 Then ret = 14
        If src.Length = 27 Then ret = 15
        If src.Length = 28 Then ret = 16
        If src.Length = 29 Then ret = 17
        If src.Length = 30 Then ret = 18
        If src.Length = 31 Then ret = 19
        Return ret
    End Function

    ' 根据 输入的字符串长度来确定 规则串的行数
    ' 由于es3.do是本地执行,无缓存,所以为了性能,制订了20组映射关规则
    '                      去掉件 gHead 后的长度
    ' 银行卡 位数 0 起始     18 - 0 - 1
    ' 银行卡 位数 13         
    Private Function _getNoByLength2(ByVal src As String) As Integer
        ' Maps even lengths 2 to 10 to rows 0 to 4, then each length from 12 to 26 to rows 5 to
        ' 19. Other lengths give 0, which only passes the caller's check when the length is 2.
        Dim ret As Integer = 0
        If src.Length = 2 Then ret = 0
        If src.Length = 4 Then ret = 1
        If src.Length = 6 Then ret = 2
        If src.Length = 8 Then ret = 3
        If src.Length = 10 Then ret = 4
        If src.Length = 12 Then ret = 5
        If src.Length = 13 Then ret = 6
        If src.Length = 14 Then ret = 7
        If src.Length = 15 Then ret = 8
        If src.Length = 16 Then ret = 9
        If src.Length = 17 Then ret = 10
        If src.Length = 18 Then ret = 11
        If src.Length = 19 Then ret = 12
        If src.Length = 20 Then ret = 13
        If src.Length = 21 Then ret = 14
        If src.Length = 22 Then ret = 15
        If src.Length = 23 Then ret = 16
        If src.Length = 24 Then ret = 17
        If src.Length = 25 Then ret = 18
        If src.Length = 26 Then ret = 19
        Return ret
    End Function

End Module
