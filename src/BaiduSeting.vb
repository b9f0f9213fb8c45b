''' <summary>
''' Settings panel of the Baike query.
''' </summary>
Public Class BaiduSeting
    Inherits UserControl
    Public _ChaPara As String = ""
End Class
