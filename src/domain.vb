''' <summary>
''' Domain checks: the known suffixes with their whois servers, whois lookups and the rule parser.
''' </summary>
Public Class domain
    ''' <summary>
    ''' 后缀表 |后缀,whois服务器,未注册时的回答,说明|…|，调用者从下标 1 读到 UBound-1。
    ''' </summary>
    Private thisWhoisTable As String = "|com,whois.verisign-grs.com,No match for,国际顶级域名" &
        "|net,whois.verisign-grs.com,No match for,网络服务机构" &
        "|org,whois.pir.org,NOT FOUND,非营利组织" &
        "|cn,whois.cnnic.cn,No matching record,中国国家顶级域名" &
        "|com.cn,whois.cnnic.cn,No matching record,中国商业机构" &
        "|net.cn,whois.cnnic.cn,No matching record,中国网络机构" &
        "|org.cn,whois.cnnic.cn,No matching record,中国非营利组织" &
        "|cc,ccwhois.verisign-grs.com,No match for,商业公司" &
        "|tv,tvwhois.verisign-grs.com,No match for,电视媒体" &
        "|info,whois.afilias.net,NOT FOUND,信息服务" &
        "|biz,whois.nic.biz,Not found,商业机构" &
        "|mobi,whois.dotmobiregistry.net,NOT FOUND,手机网站" &
        "|me,whois.nic.me,NOT FOUND,个人网站" &
        "|asia,whois.nic.asia,NOT FOUND,亚洲地区|"

    Public ReadOnly Property WhoisTable() As String
        Get
            ' The table is returned raw, with its leading and trailing "|". A reader must skip the
            ' empty first and last pieces, as FindEntry does.
            Return thisWhoisTable
        End Get
    End Property

    ''' <summary>后缀的中文说明，没有则为空。</summary>
    Public Function DoExplainD(ByVal Suffix As String) As String
        ' An entry holds, in order, the suffix, the whois server, the not-registered phrase and
        ' the description. Index 3 is the description, and an unknown suffix gives "".
        Dim Entry As String() = FindEntry(Suffix)
        If Entry Is Nothing Then Return ""
        Return Entry(3)
    End Function

    ''' <summary>
    ''' 查询是否注册：未注册返回 no；已注册返回 更新|注册|到期，取不到的日期写 UPERR、CRERR、EXERR。
    ''' 查询失败返回空。
    ''' </summary>
    Public Function DoMainIsReg(ByVal DomainName As String) As String
        Dim Entry As String() = FindEntry(DomainName)
        ' An unknown suffix and a failed lookup both give "", so a caller sees the same answer for
        ' both.
        If Entry Is Nothing Then Return ""
        Dim Answer As String = AskWhois(Entry(1), DomainName)
        If Answer = "" Then Return ""
        ' The name counts as free when the server's not-registered phrase for that suffix appears
        ' anywhere in its answer.
        If InStr(Answer, Entry(2)) > 0 Then Return "no"
        Dim UpTime As String = ReadDate(Answer, {"Updated Date:"}, "UPERR")
        ' The labels are tried on each line in turn. The first line that starts with any label and
        ' holds a readable date wins, so answers that write "Registration Time:" still fill the
        ' creation date.
        Dim CrTime As String = ReadDate(Answer, {"Creation Date:", "Registration Time:"}, "CRERR")
        Dim ExTime As String = ReadDate(Answer, {"Registry Expiry Date:", "Expiration Date:", "Expiration Time:"}, "EXERR")
        ' If the answer has no readable expiry line, the result ends in "|EXERR". The other two
        ' fields are filled or marked independently.
        Return UpTime & "|" & CrTime & "|" & ExTime
    End Function

    ''' <summary>
    ''' whois 里的状态（如 pendingDelete），多个用逗号隔开；域名已不在注册中时为空。
    ''' </summary>
    Public Function GetStatus(ByVal DomainName As String) As String
        Dim Entry As String() = FindEntry(DomainName)
        ' There are three markers: "err" for an unknown suffix or a failed lookup, "" for a name
        ' that is not registered, and "unknown" (set below) for a registered name with no status
        ' line.
        If Entry Is Nothing Then Return "err"
        Dim Answer As String = AskWhois(Entry(1), DomainName)
        If Answer = "" Then Return "err"
        If InStr(Answer, Entry(2)) > 0 Then Return ""
        Dim Status As String = ""
        ' Removing CR before splitting on LF gives clean lines whether the server ends lines with
        ' CRLF or LF.
        For Each Line As String In Split(Replace(Answer, vbCr, ""), vbLf)
            Line = Trim(Line)
            If Line.StartsWith("Domain Status:", StringComparison.OrdinalIgnoreCase) Then
                '状态后面可能跟着说明网址，只取第一个词
                Dim Value As String = Trim(Mid(Line, Len("Domain Status:") + 1))
                If InStr(Value, " ") > 0 Then Value = Strings.Left(Value, InStr(Value, " ") - 1)
                ' Each status line adds one value, so two lines give "first,second".
                If Status = "" Then Status = Value Else Status = Status & "," & Value
            End If
        Next
        If Status = "" Then Status = "unknown"
        Return Status
    End Function

    ''' <summary>
    ''' 把规则 [163,baidu][0,1,…][.com, 或 a,b|c|.com, 变成 163,baidu|0,1,…|.com：
    ''' 方括号和竖线分组，逗号分项，去掉空项和空组。
    ''' </summary>
    Public Function ChgStr(ByVal RuleText As String) As String
        Dim Rstr As String = RuleText
        ' Example: "[163,baidu][0,1]" becomes "|163,baidu||0,1|". Splitting that gives "",
        ' "163,baidu", "", "0,1" and "". The empty groups are dropped, so the result is
        ' "163,baidu|0,1". Full-width commas and spaces are normalised first.
        Rstr = Replace(Rstr, "[", "|")
        Rstr = Replace(Rstr, "]", "|")
        Rstr = Replace(Rstr, "，", ",")
        Rstr = Replace(Rstr, " ", "")
        Dim Groups As New List(Of String)
        For Each Group As String In Split(Rstr, "|")
            ' Empty items are removed inside a group, so "a,,b" becomes "a,b". A group left with
            ' no items is dropped whole.
            Dim Parts As String() = Split(Group, ",").Where(Function(P) P <> "").ToArray()
            If Parts.Length > 0 Then Groups.Add(String.Join(",", Parts))
        Next
        Return String.Join("|", Groups)
    End Function

    ''' <summary>
    ''' ChgStr 的结果能否生成域名：至少两组，只有字母、数字、- 和 .，最后一组全是 .后缀。
    ''' </summary>
    Public Function validate(ByVal RuleText As String) As Boolean
        Dim Groups As String() = Split(RuleText, "|")
        ' An empty text splits into one empty group (UBound 0), so it fails here like any
        ' single-group rule.
        If UBound(Groups) < 1 Then Return False
        For Each Group As String In Groups
            If Group = "" Then Return False
            For Each Part As String In Split(Group, ",")
                If Part = "" OrElse Not Text.RegularExpressions.Regex.IsMatch(Part, "^[A-Za-z0-9.-]+$") Then Return False
            Next
        Next
        ' Only the last group must be suffixes. "a|.com,net" fails on "net", while ".com" in an
        ' earlier group is allowed.
        For Each Part As String In Split(Groups(UBound(Groups)), ",")
            If Not Part.StartsWith(".") Then Return False
        Next
        Return True
    End Function

    ''' <summary>名称或后缀对应的表项（最长的后缀优先），没有则为 Nothing。</summary>
    Private Function FindEntry(ByVal DomainName As String) As String()
        Dim Found As String() = Nothing
        ' The leading "." lets a bare suffix match too: "cn" becomes ".cn". It also stops "abccom"
        ' matching "com", because ".abccom" does not end with ".com".
        Dim Name As String = "." & LCase(Trim(DomainName))
        Dim TableArr As String() = Split(thisWhoisTable, "|")
        ' Indices 1 to UBound-1 skip the empty pieces before the first "|" and after the last one.
        For i As Integer = 1 To UBound(TableArr) - 1
            Dim Entry As String() = Split(TableArr(i), ",")
            ' The longest matching suffix wins. "a.com.cn" matches both "cn" and "com.cn", and the
            ' "com.cn" entry is kept.
            If Name.EndsWith("." & Entry(0)) AndAlso (Found Is Nothing OrElse Len(Entry(0)) > Len(Found(0))) Then Found = Entry
        Next
        Return Found
    End Function

    ''' <summary>
    ''' 向 whois 服务器的 43 端口发送域名并读完回答；设置了 DOASS_WHOIS=host:port 时一律问它。失败返回空。
    ''' </summary>
    Private Function AskWhois(ByVal Server As String, ByVal DomainName As String) As String
        Dim Host As String = Server
        Dim Port As Integer = 43
        Dim Setting As String = Environment.GetEnvironmentVariable("DOASS_WHOIS")
        If Setting <> "" Then
            ' The setting is split at its last ":", so the port is whatever follows the final
            ' colon.
            Host = Strings.Left(Setting, InStrRev(Setting, ":") - 1)
            Port = CInt(Mid(Setting, InStrRev(Setting, ":") + 1))
        End If
        Try
            Using Client As New Net.Sockets.TcpClient(Host, Port)
                ' If no data arrives for 15 seconds, the read throws, and the Catch below turns
                ' that into "".
                Client.ReceiveTimeout = 15000
                Dim Stream As Net.Sockets.NetworkStream = Client.GetStream()
                ' The query is the name ended by CRLF. A whois server closes the connection after
                ' answering, which lets ReadToEnd return the whole answer.
                Dim Query As Byte() = Text.Encoding.ASCII.GetBytes(Trim(DomainName) & vbCrLf)
                Stream.Write(Query, 0, Query.Length)
                Using Reader As New IO.StreamReader(Stream, Text.Encoding.UTF8)
                    Return Reader.ReadToEnd()
                End Using
            End Using
        Catch ex As Exception
            ' Any failure (connecting, writing or timing out) gives "", which DoMainIsReg and
            ' GetStatus treat as a failed lookup.
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' 找到第一行以某个标签开头的日期，转成 CDate 能读的 yyyy-MM-dd HH:mm:ss；找不到返回 ErrMark。
    ''' </summary>
    Private Function ReadDate(ByVal Answer As String, ByVal Labels As String(), ByVal ErrMark As String) As String
        For Each Line As String In Split(Replace(Answer, vbCr, ""), vbLf)
            Line = Trim(Line)
            For Each Label As String In Labels
                If Line.StartsWith(Label, StringComparison.OrdinalIgnoreCase) Then
                    Dim Value As String = Trim(Mid(Line, Len(Label) + 1))
                    Dim DateValue As Date
                    ' A date with an offset or "Z" is converted to UTC. A line whose value does
                    ' not parse is skipped, and later lines can still match.
                    If Date.TryParse(Value, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.AdjustToUniversal, DateValue) Then
                        Return Format(DateValue, "yyyy-MM-dd HH:mm:ss")
                    End If
                End If
            Next
        Next
        Return ErrMark
    End Function
End Class
