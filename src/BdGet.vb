''' <summary>
''' Text helpers of the Baike query.
''' </summary>
Module BdGet
    Public Function GetLabel(ByVal Html As String, ByVal StartMark As String, ByVal EndMark As String) As String
        Return ""
    End Function
    Public Function CharacterLen(ByVal Text As String) As Integer
        Return 0
    End Function
    Public Function chongzuPY(ByVal PyList As String, ByVal Readings As String) As String
        Return ""
    End Function
    Public Function replaceTS(ByVal OneChar As String) As String
        Return OneChar
    End Function
End Module
