''' <summary>
''' Stand-in for the maker's account service (userlogin.asp on domainhost.example and
''' domain-service.example: rob list and balance) and its registration page (domain_reg.asp).
''' Answers come from Store and change it: rob lists, balance, registry, domains and bill.
''' </summary>
Public Module Service
    ''' <summary>userlogin.asp?action=getqd|addqd|delqd|u_yue.</summary>
    Public Function UserLogin(ByVal Request As StubRequest) As Byte()
        Dim Q = Request.Query
        SyncLock Store.Lock
            If Q("action") = "u_yue" Then
                '余额（分）
                Dim Found As Account = Nothing
                If Q("userid") Is Nothing OrElse Not Store.Accounts.TryGetValue(Q("userid"), Found) Then Return Text("0")
                Return Text(CStr(Found.Balance))
            End If
            Dim Acc As Account = Store.CheckAccount(Q("userid"), Q("password"))
            Dim Name As String = LCase(Trim(Q("domain")))
            Select Case Q("action")
                Case "getqd"
                    If Acc Is Nothing Then Return Text("")
                    Return Text(RobList(Acc))
                Case "addqd"
                    If Acc Is Nothing Then Return Text("用户名或密码错误")
                    If Name = "" Then Return Text("域名输入为空")
                    If Acc.RobList.Contains(Name) Then Return Text(Name & " 已在抢注列表中")
                    Acc.RobList.Add(Name)
                    Return Text(Name & " 已加入抢注列表")
                Case "delqd"
                    If Acc Is Nothing Then Return Text("")
                    Acc.RobList.Remove(Name)
                    Return Text(RobList(Acc))
                Case Else
                    Return Text("参数错误")
            End Select
        End SyncLock
    End Function

    ''' <summary>`|name|name…`</summary>
    Private Function RobList(ByVal Acc As Account) As String
        Return String.Concat(Acc.RobList.Select(Function(N) "|" & N))
    End Function

    ''' <summary>
    ''' domain_reg.asp?action=softdoreg&amp;userid&amp;password(MD5)&amp;domain&amp;years&amp;dopwd: the
    ''' answer is one of ErrInfo's codes, 1000 when the name is registered and paid for.
    ''' </summary>
    Public Function DomainReg(ByVal Request As StubRequest) As Byte()
        Dim Q = Request.Query
        If Q("action") <> "softdoreg" Then Return Text("2006")
        SyncLock Store.Lock
            If Q("userid") Is Nothing OrElse Not Store.Accounts.ContainsKey(Q("userid")) Then Return Text("841111")
            Dim Acc As Account = Store.CheckAccount(Q("userid"), Q("password"))
            If Acc Is Nothing Then Return Text("841107")
            Dim Name As String = LCase(Trim(Q("domain")))
            If Name = "" Then Return Text("841104")
            Dim Years As Integer = CInt(Val(Q("years")))
            If Years < 1 Then Return Text("841109")
            If Not System.Text.RegularExpressions.Regex.IsMatch(Name, "^[a-z0-9][a-z0-9-]*(\.[a-z]+)+$") Then Return Text("841103")
            Dim Price As Long() = Nothing
            If Not Store.Prices.TryGetValue(Name.Substring(Name.IndexOf("."c) + 1), Price) Then Return Text("841216")
            If Store.Lookup(Name) IsNot Nothing Then Return Text("841105")
            '首年按新注册价，之后按续费价
            Dim Cost As Long = Price(0) + Price(1) * (Years - 1)
            If Acc.Balance < Cost Then Return Text("841201")
            Acc.Balance -= Cost
            Store.Registry(Name) = New Registration With {.Name = Name, .Created = Today, .Updated = Today, .Expiry = Today.AddYears(Years), .Status = "ok"}
            Acc.Domains.Add(Name)
            Acc.Bill.Add(Format(Now, "yyyy-MM-dd HH:mm:ss") & " 注册 " & Name & " " & Years & "年 -" & Format(Cost / 100, "0.00") & "元")
            Return Text("1000")
        End SyncLock
    End Function
End Module
