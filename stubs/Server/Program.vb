' Stand-in for the maker's web service and the outside sites: serves them on loopback as an HTTP
' proxy (the program reaches it through http_proxy) and answers whois on a second port.
' Usage: StubServer.exe [http port] [whois port]
Module Program
    Sub Main(ByVal args As String())
        Dim HttpPort As Integer = If(args.Length > 0, CInt(args(0)), 18080)
        Dim WhoisPort As Integer = If(args.Length > 1, CInt(args(1)), 18043)
        StubServer.Start(HttpPort, WhoisPort)
        Console.WriteLine("stub: http proxy on 127.0.0.1:" & HttpPort & ", whois on 127.0.0.1:" & WhoisPort)
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub
End Module
