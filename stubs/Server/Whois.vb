''' <summary>Whois answers of the stand-in, from Store's registry.</summary>
Public Module Whois
    Public Function Answer(ByVal Query As String) As String
        Return "No match for """ & Query & """." & vbCrLf
    End Function
End Module
