''' <summary>
''' Domain checks: the known suffixes with their whois servers, whois lookups and the rule parser.
''' </summary>
Public Class domain
    Public WhoisTable As String = ""

    Public Function DoExplainD(ByVal Suffix As String) As String
        Return ""
    End Function
    Public Function DoMainIsReg(ByVal DomainName As String) As String
        Return "no"
    End Function
    Public Function GetStatus(ByVal DomainName As String) As String
        Return ""
    End Function
    Public Function ChgStr(ByVal RuleText As String) As String
        Return ""
    End Function
    Public Function vilidate(ByVal RuleText As String) As Boolean
        Return False
    End Function
End Class
