''' <summary>
''' Stand-in for the SEO sites GetDoOtr reads: www.aizhan.com/baidu/ (百度权重), pr.aizhan.com (PR),
''' www.baidu.com/s (收录; wd=domain:X 反链), www.google.com.hk/search (q=site:X 收录) and
''' www.icpchaxun.com/piliang.aspx (备案). Figures come from data/seo.txt; a name not there gets the
''' site's "nothing found" page.
''' </summary>
Public Module Seo
    ''' <summary>The page of one of those sites, or Nothing for another host.</summary>
    Public Function Page(ByVal Request As StubRequest) As Byte()
        Select Case Request.Host
            Case "www.aizhan.com"
                Dim Name As String = Request.Path.Replace("/baidu/", "").Trim("/"c)
                Dim Row As String() = Figures(Name)
                If Row Is Nothing Then Return Text("<div class=""box"">暂无 " & Name & " 的百度权重数据</div>")
                Return Text("<div class=""box"">" & Name & " 百度权重：<span>" & Row(1) & "</span></div>")
            Case "pr.aizhan.com"
                Dim Name As String = Request.Query("url")
                Dim Row As String() = Figures(Name)
                If Row Is Nothing Then Return Text("<div class=""box"">暂无 " & Name & " 的PR数据</div>")
                Return Text("<div class=""box"">" & Name & " 的Google PR值：<span>" & Row(2) & "</span></div>")
            Case "www.baidu.com"
                Dim Words As String = Request.Query("wd")
                Dim Row As String() = Figures(Words.Replace("domain:", ""))
                If Row Is Nothing Then Return Text("<div class=""nors"">抱歉，没有找到与" & ChrW(&H201C) & Words & ChrW(&H201D) & "相关的网页。</div>")
                Return Text("<div class=""nums"">百度为您找到相关结果约" & Format(CLng(Row(If(Words.StartsWith("domain:"), 4, 3))), "#,##0") & "个</div>")
            Case "www.google.com.hk"
                Dim Words As String = Request.Query("q")
                Dim Row As String() = Figures(Words.Replace("site:", ""))
                If Row Is Nothing Then Return Text("<p>找不到和您查询的" & ChrW(&H201C) & Words & ChrW(&H201D) & "相符的内容或信息。</p>")
                Return Text("<div id=""resultStats"">找到约 " & Format(CLng(Row(5)), "#,##0") & " 条结果</div>")
            Case "www.icpchaxun.com"
                Dim Name As String = Request.Query("domains")
                Dim Row As String() = Figures(Name)
                If Row Is Nothing Then Return Text("<p>没有查询到 " & Name & " 的备案信息</p>")
                Return Text("<table><tr><th>域名</th><th>备案号</th></tr><tr><td>" & Name & "</td><td class=""icp"">" & Row(6) & "</td></tr></table>")
        End Select
        Return Nothing
    End Function

    ''' <summary>The row of seo.txt for a name (www. or not), or Nothing.</summary>
    Private Function Figures(ByVal Name As String) As String()
        Name = LCase(Name)
        If Name.StartsWith("www.") Then Name = Name.Substring(4)
        Return Store.Rows("seo.txt").FirstOrDefault(Function(R) R(0) = Name)
    End Function
End Module
