''' <summary>
''' Stand-in for the registries' whois servers (port 43): answers from Store's registry in the
''' formats the domain class parses: CNNIC's for .cn names, the ICANN one (.com style) for the rest,
''' each registry's "no match" text for a free name. A date the registry lacks is left out.
''' </summary>
Public Module Whois
    Public Function Answer(ByVal Query As String) As String
        Dim Name As String = Query.Trim().ToLower()
        Dim Reg As Registration = Store.Lookup(Name)
        Dim Cnnic As Boolean = Name.EndsWith(".cn")
        If Reg Is Nothing Then
            If Cnnic Then Return "No matching record." & vbCrLf
            Select Case Name.Substring(Name.LastIndexOf("."c) + 1)
                Case "com", "net", "cc", "tv"
                    Return "No match for """ & Name.ToUpper() & """." & vbCrLf & ">>> Last update of whois database: " & IcannDate(Date.UtcNow) & " <<<" & vbCrLf
                Case "biz"
                    Return "Not found: " & Name & vbCrLf
                Case Else
                    Return "NOT FOUND" & vbCrLf
            End Select
        End If
        Dim Lines As New List(Of String)
        If Cnnic Then
            ' CNNIC gives no updated date.
            Lines.Add("Domain Name: " & Name)
            Lines.Add("ROID: " & Name.Replace(".", "") & "-cn")
            Lines.Add("Domain Status: " & Reg.Status)
            Lines.Add("Sponsoring Registrar: Stand-in Registrar")
            Lines.Add("Name Server: ns1." & Name)
            If Reg.Created <> Date.MinValue Then Lines.Add("Registration Time: " & Reg.Created.ToString("yyyy-MM-dd HH:mm:ss"))
            If Reg.Expiry <> Date.MinValue Then Lines.Add("Expiration Time: " & Reg.Expiry.ToString("yyyy-MM-dd HH:mm:ss"))
            Lines.Add("DNSSEC: unsigned")
        Else
            Lines.Add("   Domain Name: " & Name.ToUpper())
            Lines.Add("   Registrar WHOIS Server: whois.registrar.example")
            If Reg.Updated <> Date.MinValue Then Lines.Add("   Updated Date: " & IcannDate(Reg.Updated))
            If Reg.Created <> Date.MinValue Then Lines.Add("   Creation Date: " & IcannDate(Reg.Created))
            If Reg.Expiry <> Date.MinValue Then Lines.Add("   Registry Expiry Date: " & IcannDate(Reg.Expiry))
            Lines.Add("   Registrar: Stand-in Registrar")
            Lines.Add("   Domain Status: " & Reg.Status & " https://icann.org/epp#" & Reg.Status)
            Lines.Add("   Name Server: NS1." & Name.ToUpper())
            Lines.Add(">>> Last update of whois database: " & IcannDate(Date.UtcNow) & " <<<")
        End If
        Return String.Join(vbCrLf, Lines) & vbCrLf
    End Function

    Private Function IcannDate(ByVal Value As Date) As String
        Return Value.ToString("yyyy-MM-dd\THH:mm:ss\Z")
    End Function
End Module
