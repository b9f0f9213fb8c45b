''' <summary>
''' Stand-in for the portal's account pages (portal.example/cilent120501/): the bill (mybill.asp),
''' the domain list (mydolist.asp) and the mail page (sendmail.asp) of the account in the query
''' (userid and MD5 password), made from the account's data.
''' </summary>
Public Module Portal
    ''' <summary>Mails each account has sent through sendmail.asp.</summary>
    Private Mails As New Dictionary(Of String, List(Of String))(StringComparer.OrdinalIgnoreCase)

    Public Function Answer(ByVal Request As StubRequest, ByVal Page As String) As Byte()
        Dim Acc As Account = CheckAccount(Request.Query("userid"), Request.Query("password"))
        If Acc Is Nothing Then Return Text(Html("请先登录", "<p>用户名或密码错误</p>"))
        Dim Body As New System.Text.StringBuilder
        SyncLock Store.Lock
            Select Case Page
                Case "mybill.asp"
                    Body.Append("<p>账户余额：" & (Acc.Balance / 100).ToString("0.00") & " 元</p>")
                    Body.Append(Bullets(Acc.Bill))
                    Return Text(Html("我的账单", Body.ToString()))
                Case "mydolist.asp"
                    Body.Append(Bullets(Acc.Domains))
                    Return Text(Html("我的域名", Body.ToString()))
                Case Else
                    If Not Mails.ContainsKey(Acc.UserId) Then Mails(Acc.UserId) = New List(Of String)
                    Dim Content As String = Request.Form("content")
                    If Content <> "" Then
                        Mails(Acc.UserId).Add(Request.Form("title") & "：" & Content)
                        Body.Append("<p>发送成功</p>")
                    End If
                    Body.Append("<form method=""post"" action=""sendmail.asp?userid=" & Acc.UserId & "&password=" & Request.Query("password") & """>")
                    Body.Append("<p>标题：<input name=""title""></p><p><textarea name=""content""></textarea></p><input type=""submit"" value=""发送""></form>")
                    Body.Append("<p>已发送：</p>" & Bullets(Mails(Acc.UserId)))
                    Return Text(Html("发送邮件", Body.ToString()))
            End Select
        End SyncLock
    End Function

    Private Function Bullets(ByVal Items As List(Of String)) As String
        Return "<ul>" & String.Concat(Items.Select(Function(I) "<li>" & Web.HttpUtility.HtmlEncode(I) & "</li>")) & "</ul>"
    End Function

    Private Function Html(ByVal Title As String, ByVal Body As String) As String
        Return "<html><head><meta charset=""gb2312""><title>" & Title & "</title></head><body><h3>" & Title & "</h3>" & Body & "</body></html>"
    End Function
End Module
