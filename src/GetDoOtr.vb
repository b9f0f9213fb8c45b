''' <summary>
''' SEO figures of a domain name, read from the sites whose pages the grids open.
''' </summary>
Module GetDoOtr
    Public Function GETOTPR(ByVal DomainName As String) As String
        Return ""
    End Function
    Public Function GETBDPR(ByVal DomainName As String) As String
        Return ""
    End Function
    Public Function GETGGPR(ByVal DomainName As String) As String
        Return ""
    End Function
    Public Function GETBAVAl(ByVal DomainName As String, ByVal PageId As Integer) As String
        Return ""
    End Function
    Public Function vilidate(ByVal Word As String) As Boolean
        Return False
    End Function
End Module
