''' <summary>
''' Picker of the pinyin and English queries.
''' </summary>
Public Class otherSet
    Inherits UserControl
    Public _SelStr As String = ""
    Public _SelType As Integer = 0
End Class
