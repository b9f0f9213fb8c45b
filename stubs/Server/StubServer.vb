Imports System.Collections.Specialized
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

''' <summary>One HTTP request as the proxy received it.</summary>
Public Class StubRequest
    Public Host As String
    Public Path As String
    Public Query As NameValueCollection
    Public Form As NameValueCollection
End Class

''' <summary>
''' Stand-in for the maker's web service and the outside sites: a small HTTP proxy on loopback that
''' answers every request itself from Store, and a whois server on a second port.
''' </summary>
Public Module StubServer
    Public ReadOnly GB2312 As Encoding = Encoding.GetEncoding("GB2312")
    Private HttpListener As TcpListener
    Private WhoisListener As TcpListener

    Public Sub Start(ByVal HttpPort As Integer, ByVal WhoisPort As Integer)
        Store.Load(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data"))
        HttpListener = Listen(HttpPort, AddressOf ServeHttp)
        WhoisListener = Listen(WhoisPort, AddressOf ServeWhois)
    End Sub

    Private Function Listen(ByVal Port As Integer, ByVal Serve As Action(Of TcpClient)) As TcpListener
        Dim Listener As New TcpListener(IPAddress.Loopback, Port)
        Listener.Start()
        Dim Loop1 As New Threading.Thread(Sub()
                                              Do
                                                  Dim Client As TcpClient = Listener.AcceptTcpClient()
                                                  Threading.ThreadPool.QueueUserWorkItem(Sub()
                                                                                             ' A connection that ends early or breaks is dropped.
                                                                                             Try
                                                                                                 Serve(Client)
                                                                                             Catch ex As Exception
                                                                                             End Try
                                                                                         End Sub)
                                              Loop
                                          End Sub)
        Loop1.IsBackground = True
        Loop1.Start()
        Return Listener
    End Function

    Private Function ReadLine(ByVal Stream As IO.Stream) As String
        Dim Bytes As New List(Of Byte)
        Do
            Dim B As Integer = Stream.ReadByte()
            If B < 0 OrElse B = 10 Then Exit Do
            If B <> 13 Then Bytes.Add(CByte(B))
        Loop
        Return Encoding.ASCII.GetString(Bytes.ToArray())
    End Function

    Private Sub ServeWhois(ByVal Client As TcpClient)
        Using Client
            Dim Stream As NetworkStream = Client.GetStream()
            Dim Answer As Byte() = Encoding.UTF8.GetBytes(Whois.Answer(ReadLine(Stream).Trim()))
            Stream.Write(Answer, 0, Answer.Length)
        End Using
    End Sub

    Private Sub ServeHttp(ByVal Client As TcpClient)
        Using Client
            Dim Stream As NetworkStream = Client.GetStream()
            ' The method in the request line is never read, so GET and POST are handled alike. The
            ' target must be the absolute URL that a proxy receives, because the host is taken
            ' from that URL and not from a Host header.
            Dim Parts As String() = ReadLine(Stream).Split(" "c)
            Dim Length As Integer = 0
            Do
                Dim Header As String = ReadLine(Stream)
                If Header = "" Then Exit Do
                ' Only Content-Length sizes the body. A chunked body, which HTTP/1.1 allows, is
                ' not read here, so its form fields come out empty.
                If Header.ToLower().StartsWith("content-length:") Then Length = CInt(Header.Substring(15).Trim())
            Loop
            Dim Body(Length - 1) As Byte
            Dim Got As Integer = 0
            While Got < Length
                Got += Stream.Read(Body, Got, Length - Got)
            End While
            Dim Url As New Uri(Parts(1))
            Dim Request As New StubRequest With {
                .Host = Url.Host.ToLower(), .Path = Url.AbsolutePath.ToLower(),
                .Query = Web.HttpUtility.ParseQueryString(Url.Query, GB2312),
                .Form = Web.HttpUtility.ParseQueryString(GB2312.GetString(Body), GB2312)}
            Dim Status As String = "200 OK"
            Dim Content As Byte()
            Try
                Content = Route(Request)
                If Content Is Nothing Then
                    Status = "404 Not Found"
                    Content = GB2312.GetBytes("not found")
                End If
            Catch ex As Exception
                Status = "500 Internal Server Error"
                Content = GB2312.GetBytes(ex.Message)
            End Try
            ' Every answer is labelled GB2312 HTML and closes the connection after one response,
            ' whatever page or site it stands in for. Keep-alive, which HTTP/1.1 clients may
            ' expect, is never offered.
            Dim Head As Byte() = Encoding.ASCII.GetBytes("HTTP/1.1 " & Status & vbCrLf & "Content-Type: text/html; charset=gb2312" & vbCrLf &
                                                          "Content-Length: " & Content.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
            Stream.Write(Head, 0, Head.Length)
            Stream.Write(Content, 0, Content.Length)
        End Using
    End Sub

    ''' <summary>The answer to one request, or Nothing for a page this stand-in does not serve.</summary>
    Public Function Route(ByVal Request As StubRequest) As Byte()
        Dim Page As String = Request.Path.Substring(Request.Path.LastIndexOf("/"c) + 1)
        Select Case Page
            Case "userlogint.asp" : Return Accounts.Login(Request)
            Case "update.html" : Return Accounts.UpdateInfo()
            Case Uri.EscapeDataString("域名助理.exe.manifest").ToLower() : Return Accounts.Manifest()
            Case "update.exe" : Return Accounts.UpdateExe()
            Case "supportsoft.asp" : Return Accounts.Support(Request)
            Case "bootom.asp" : Return Accounts.Status(Request)
            Case "myinfo.asp" : Return Accounts.MyInfo(Request)
            Case "clientreg.asp" : Return Accounts.Register(Request)
            Case "softad.asp" : Return Accounts.Ad()
            Case "mybill.asp", "mydolist.asp", "sendmail.asp"
                Return Portal.Answer(Request, Page)
            Case "deldomain.asp"
                Return DelList.Answer(Request)
            Case "", "s", "search", "piliang.aspx"
                Return Seo.Page(Request)
            Case "userlogin.asp" : Return Service.UserLogin(Request)
            Case "domain_reg.asp" : Return Service.DomainReg(Request)
            Case Baike.Named(Request, "/view/")
                Return Baike.Entry(Request)
            Case Baike.Named(Request, "/api/lemmacnt/")
                Return Baike.ViewCount(Request)
            Case Else
                Return Nothing
        End Select
    End Function

    ''' <summary>A text page as the program's pages are sent: GB2312.</summary>
    Public Function Text(ByVal Content As String) As Byte()
        Return GB2312.GetBytes(Content)
    End Function
End Module
