''' <summary>
''' Text helpers of the Baike query.
''' </summary>
Module BdGet
    ' 带声调的拼音字母与其本字母，一一对应（ü 写作 v，与 ziyin 表相同）
    Private Const TonedLetters As String = "āáǎàēéěèīíǐìōóǒòūúǔùǖǘǚǜüńňǹḿ"
    Private Const PlainLetters As String = "aaaaeeeeiiiioooouuuuvvvvvnnnm"

    ''' <summary>
    ''' The text between the first StartMark and the next EndMark; "" when either is missing.
    ''' </summary>
    Public Function GetLabel(ByVal Html As String, ByVal StartMark As String, ByVal EndMark As String) As String
        Dim StartPos As Integer = InStr(Html, StartMark)
        If StartPos = 0 Then Return ""
        StartPos = StartPos + Len(StartMark)
        Dim EndPos As Integer = InStr(StartPos, Html, EndMark)
        If EndPos = 0 Then Return ""
        Return Mid(Html, StartPos, EndPos - StartPos)
    End Function
    ''' <summary>
    ''' Length with double-byte characters (anything past ASCII) counted two. Example: "QQ音乐" gives 6.
    ''' </summary>
    Public Function CharacterLen(ByVal Str As String) As Integer
        Dim AllLen As Integer = 0
        For i As Integer = 1 To Len(Str)
            If AscW(Mid(Str, i, 1)) > 127 Then
                AllLen = AllLen + 2
            Else
                AllLen = AllLen + 1
            End If
        Next
        Return AllLen
    End Function
    ''' <summary>
    ''' Joins every combination so far with every reading; both are "|" lists read from index 1.
    ''' Example: "|zhang|chang" and "|cheng" give "|zhangcheng|changcheng". An empty list gives the
    ''' readings themselves.
    ''' </summary>
    Public Function chongzuPY(ByVal PyList As String, ByVal Readings As String) As String
        If PyList = "" Then Return Readings
        Dim OldArr As Array = Split(PyList, "|")
        Dim NewArr As Array = Split(Readings, "|")
        Dim PyStr As String = ""
        For i As Integer = 1 To UBound(OldArr)
            For j As Integer = 1 To UBound(NewArr)
                PyStr = PyStr & "|" & OldArr(i) & NewArr(j)
            Next
        Next
        Return PyStr
    End Function
    ''' <summary>
    ''' A toned pinyin letter or a full-width letter to its plain letter; any other character as it is.
    ''' Example: "ǎ" gives "a", "Ｑ" gives "Q".
    ''' </summary>
    Public Function replaceTS(ByVal OneChar As String) As String
        Dim Code As Integer = AscW(OneChar)
        ' 全角字母 Ａ-Ｚ、ａ-ｚ
        If (Code >= &HFF21 And Code <= &HFF3A) Or (Code >= &HFF41 And Code <= &HFF5A) Then
            Return ChrW(Code - &HFEE0)
        End If
        Dim Pos As Integer = InStr(TonedLetters, OneChar)
        If Pos > 0 Then Return Mid(PlainLetters, Pos, 1)
        Return OneChar
    End Function
End Module
